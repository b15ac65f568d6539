' Fills a list view with columns and with rows passed as single strings, optionally coloring each
' subitem by color names given in parallel strings.
Option Compare Text
Public Class frmGrid
    Inherits System.Windows.Forms.Form

    Sub AddColumn(ByVal sColumn As String, ByVal iWidth As Integer)
        ListView1.Columns.Add(sColumn, iWidth, HorizontalAlignment.Left)
    End Sub

    Sub AddRow(ByVal sRow As String, Optional ByVal sColor As String = "", Optional ByVal sBackColor As String = "")
        ' Row delimiter "|@|"
        Dim aryRow() As String = Split(sRow, "|@|")
        Dim arySubItemColor() As String
        Dim arySubItemBackColor() As String
        Dim i As Integer
        Dim oListItem As New ListViewItem(aryRow(0)) 'Add first in group
        ' If no color then just add the elements
        If Len(sColor) = 0 And Len(sBackColor) = 0 Then
            For i = 1 To UBound(aryRow) - 1 ' don't add the last one
                oListItem.SubItems.Add(aryRow(i))
            Next
            ListView1.Items.Add(oListItem) 'Add SubItems to group
        Else
            ' Default color arrays are sized to the row so their indices line up with it; supplied
            ' color strings must have an entry at each subitem index, and index 0 is ignored.
            If Len(sColor) = 0 Then
                ReDim arySubItemColor(UBound(aryRow))
                For i = 1 To UBound(arySubItemColor)
                    arySubItemColor(i) = "Black"
                Next
            Else
                arySubItemColor = Split(sColor, "|@|")
            End If
            If Len(sBackColor) = 0 Then
                ReDim arySubItemBackColor(UBound(aryRow))
                For i = 1 To UBound(arySubItemBackColor)
                    arySubItemBackColor(i) = "White"
                Next
            Else
                arySubItemBackColor = Split(sBackColor, "|@|")
            End If

            ' Without this the item's own colors would override the per-subitem colors.
            oListItem.UseItemStyleForSubItems = False
            For i = 1 To UBound(aryRow) - 1 ' don't add the last one
                oListItem.SubItems.Add(aryRow(i), Color.FromName(arySubItemColor(i)), Color.FromName(arySubItemBackColor(i)), ListView1.Font)
            Next
            ListView1.Items.Add(oListItem)
        End If
    End Sub

    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
    End Sub

End Class
