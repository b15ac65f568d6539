' Lists search hits in a list view and, when the user picks one, copies that row's values into the
' main form frmxml. Callers add the columns with AddColumn first and then the rows with AddRow,
' whose fields are split on "|@|", so column order must match field order. Selecting a row clears
' frmxml, sends each non-empty cell to frmxml.AddDataByAliasName keyed by its column header, and
' then redraws the panel. Text comparison is case-insensitive throughout the file.
Option Compare Text
Friend Class frmSearchResults
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()


    End Sub

    Private Sub frmSearchResults_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public Sub AddColumn(ByVal sColumn As String, ByVal iWidth As Integer)
        Me.ListView1.Columns.Add(sColumn, iWidth, HorizontalAlignment.Left)
    End Sub


    Public Sub AddRow(ByVal sRow As String)
        Dim aColumns() As String = Split(sRow, "|@|")
        Dim oItem As New ListViewItem(aColumns(0))
        ' The loop stops at UBound - 1, so the last split part is not added; for example
        ' "a|@|b|@|c|@|" splits into four parts and gives item "a" with subitems "b" and "c".
        For i As Integer = 1 To UBound(aColumns) - 1
            oItem.SubItems.Add(aColumns(i))
        Next
        Me.ListView1.Items.Add(oItem)
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Try
            'get the index of the selected item
            If Me.ListView1.SelectedItems.Count = 0 Then Exit Sub
            'clear the form so the data will not be joined together
            frmxml.ClearTheForm(True, False)

            For i As Integer = 0 To Me.ListView1.SelectedItems(0).SubItems.Count - 1
                Dim sData As String, sAliasName As String
                sData = Me.ListView1.SelectedItems(0).SubItems(i).Text
                If Len(sData) > 0 Then
                    ' The column header text serves as the alias name, so headers passed to
                    ' AddColumn must match the alias names frmxml uses.
                    sAliasName = Me.ListView1.Columns(i).Text
                    frmxml.AddDataByAliasName(sData, sAliasName)
                End If
            Next
            Try
                ' In keyboard mode with the input box shown, the box is reloaded from aFillText at
                ' the index held in DownArrow.Tag, so it shows the value that was just filled in;
                ' errors here are ignored.
                If frmxml.InkMode = ClientAssembly.Ink_Mode.KeyBoard Then

                    If frmxml.InputText.Visible Then


                        If IsNumeric(frmxml.DownArrow.Tag) Then
                            Dim iNum As Integer = frmxml.DownArrow.Tag
                            frmxml.InputText.Text = frmxml.aFillText(iNum).sText
                        End If



                    End If
                End If
            Catch ex As Exception

            End Try

            frmxml.JustSearchedForData = True

            frmxml.Panel1.Refresh()
        Catch ex As Exception
            ' Both the normal path and the error path set the flag and redraw, so the panel
            ' refreshes even when a copy fails.
            frmxml.JustSearchedForData = True
            frmxml.Panel1.Refresh()
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

End Class
