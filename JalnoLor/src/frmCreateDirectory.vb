Option Strict Off
Option Explicit On
Imports System.IO

''' <summary>
''' Creates a folder under Path; closes with OK when it was made.
''' </summary>
Friend Class frmCreateDirectory
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Folder the new one is made in; the caller sets it before showing the dialog. Path.Combine
    ''' with an empty Path returns just the typed name, so the folder is then created relative to
    ''' the current directory.
    ''' </summary>
    Public Path As String = ""
    Private txtName As New Microsoft.Ink.InkEdit
    Private WithEvents btnOK As New Button
    Private btnCancel As New Button

    Public Sub New()
        Me.Text = "New Folder"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(360, 100)
        txtName.SetBounds(10, 10, 340, 40)
        txtName.Multiline = False
        txtName.Factoid = "(!IS_FILE_FILENAME)"
        btnOK.SetBounds(190, 62, 75, 28)
        btnOK.Text = "Create"
        btnCancel.SetBounds(275, 62, 75, 28)
        btnCancel.Text = "Cancel"
        btnCancel.DialogResult = DialogResult.Cancel
        ' btnOK has no DialogResult of its own, so Enter only runs btnOK_Click, and the dialog
        ' stays open until that handler sets OK.
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
        Me.Controls.AddRange(New Control() {txtName, btnOK, btnCancel})
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Dim sName As String = Trim(txtName.Text)
        ' The invalid characters include the path separators, so only a single folder name is
        ' accepted and "a\b" is rejected.
        If Len(sName) = 0 OrElse sName.IndexOfAny(IO.Path.GetInvalidFileNameChars()) >= 0 Then
            MsgBox("Please enter a valid folder name.", MsgBoxStyle.Exclamation, "New Folder")
            Exit Sub
        End If
        Try
            ' CreateDirectory also succeeds when the folder already exists, so an existing name
            ' still closes with OK; any exception is shown and the dialog stays open.
            Directory.CreateDirectory(IO.Path.Combine(Path, sName))
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "New Folder")
        End Try
    End Sub

End Class
