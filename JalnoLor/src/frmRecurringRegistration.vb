Option Strict Off
Option Explicit On

''' <summary>
''' Tells how long the registration lasts (Label1 is set by Splash).
''' </summary>
Friend Class frmRecurringRegistration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Friend so other code can set the message before the form is shown; it has a fixed 380x50
    ''' area.
    ''' </summary>
    Friend Label1 As New Label
    Private btnOK As New Button

    Public Sub New()
        Me.Text = "Registration"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(400, 110)
        Label1.SetBounds(10, 10, 380, 50)
        btnOK.SetBounds(315, 72, 75, 28)
        btnOK.Text = "OK"
        ' With this DialogResult, clicking or pressing Enter closes a modal dialog without any
        ' handler.
        btnOK.DialogResult = DialogResult.OK
        Me.AcceptButton = btnOK
        Me.Controls.AddRange(New Control() {Label1, btnOK})
    End Sub

End Class
