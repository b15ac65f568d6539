' Sets up a two-column violations list with sample rows and fills ListBox1 with a fixed set of
' violation entries. AddRow turns a "|@|"-delimited string into one list row.
Option Compare Text

Partial Class frmViolations

    Private Sub frmViolations_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddColumn("Violation", 100)
        AddColumn("Observations", 300)

        AddRow("Food on Floor Section 9.978345" & "|@|" & "The floor was really dirty")
        AddRow("Dirty Utensils Section 9.66678")

        ListBox1.Items.Add("Food on Floor Section 9.978345")
        ListBox1.Items.Add("Water on Floor Section 9.978346")
        ListBox1.Items.Add("Trash on Floor Section 9.978347")
        ListBox1.Items.Add("Unknown on Floor Section 9.978348")
        ListBox1.Items.Add("Dirty Utensils Section 9.66678")
        ListBox1.Items.Add("Dirty Pots Section 9.66679")
        ListBox1.Items.Add("Dirty Plates Section 9.66680")
        ListBox1.Items.Add("Dirty Pans Section 9.66681")

    End Sub

    Public Sub AddColumn(ByVal sColumn As String, ByVal iWidth As Integer)
        ListView1.Columns.Add(sColumn, iWidth, HorizontalAlignment.Left)
    End Sub

    ''' <summary>
    ''' The first piece of the split becomes the item text, and each later piece becomes the next
    ''' subitem.
    ''' </summary>
    Public Sub AddRow(ByVal sRow As String)

        Dim objRow As ListViewItem
        Dim i As Integer


        Dim str() As String

        ' For "Food on Floor Section 9.978345|@|The floor was really dirty", str has 2 pieces, so
        ' the row gets a Violation cell and an Observations cell. A string with no delimiter gives
        ' a row with only the first column.
        str = Split(sRow, "|@|")
        objRow = New ListViewItem(str(0))

        For i = 1 To UBound(str)
            objRow.SubItems.Add(str(i))
        Next


        ListView1.Items.Add(objRow)

    End Sub

End Class
