Option Strict Off
Option Explicit On

''' <summary>
''' Asks for a user name and password; OK stores them in EnteredUsername and EnteredPassword.
''' </summary>
Friend Class frmUserAndPassword
    Inherits System.Windows.Forms.Form

    Private txtUser As New TextBox
    Private txtPassword As New TextBox
    Private WithEvents btnOK As New Button
    Private btnCancel As New Button

    Public Sub New()
        Me.Text = "User Name and Password"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(320, 130)
        Dim lblUser As New Label With {.Text = "User Name", .Left = 10, .Top = 14, .Width = 90}
        Dim lblPassword As New Label With {.Text = "Password", .Left = 10, .Top = 48, .Width = 90}
        txtUser.SetBounds(105, 10, 200, 24)
        txtPassword.SetBounds(105, 44, 200, 24)
        txtPassword.UseSystemPasswordChar = True
        btnOK.SetBounds(150, 90, 75, 28)
        btnOK.Text = "OK"
        btnCancel.SetBounds(230, 90, 75, 28)
        btnCancel.Text = "Cancel"
        ' Cancel closes the dialog without touching EnteredUsername or EnteredPassword, so they
        ' keep whatever they held before.
        btnCancel.DialogResult = DialogResult.Cancel
        ' btnOK has no DialogResult set, so Enter and clicks both go through btnOK_Click, which
        ' stores the values before closing.
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
        Me.Controls.AddRange(New Control() {lblUser, lblPassword, txtUser, txtPassword, btnOK, btnCancel})
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' These are not members of this form; they are assigned only here, and only when OK is
        ' chosen.
        EnteredUsername = txtUser.Text
        EnteredPassword = txtPassword.Text
        ' Setting DialogResult closes the modal dialog, after both values have been stored.
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
