Option Strict Off
Option Explicit On

''' <summary>
''' Lists customers found in QuickBooks: AddColumn adds a column, AddRow a row whose cells are
''' separated by "|@|".
''' </summary>
Friend Class frmCustomer
    Inherits System.Windows.Forms.Form

    Private lvCustomers As New ListView

    Public Sub New()
        Me.Text = "Customers"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(800, 400)
        lvCustomers.Dock = DockStyle.Fill
        lvCustomers.View = View.Details
        lvCustomers.FullRowSelect = True
        Me.Controls.Add(lvCustomers)
    End Sub

    Public Sub AddColumn(ByVal sHeader As String, ByVal iWidth As Integer)
        lvCustomers.Columns.Add(sHeader, iWidth)
    End Sub

    Public Sub AddRow(ByVal sRow As String)
        Dim aCells() As String = Split(sRow, "|@|")
        Dim lvi As New ListViewItem(aCells(0))
        For i As Integer = 1 To UBound(aCells)
            lvi.SubItems.Add(aCells(i))
        Next
        lvCustomers.Items.Add(lvi)
    End Sub

End Class
