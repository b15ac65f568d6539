Option Strict Off
Option Explicit On

''' <summary>
''' Start-up tips. Unticking "Show tips at start" saves the setting ShowTips = False.
''' </summary>
Friend Class frmTips
    Inherits System.Windows.Forms.Form

    Private lblTip As New Label
    Private WithEvents chkShow As New CheckBox
    Private btnClose As New Button

    Public Sub New()
        Me.Text = "Tips"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(420, 150)
        lblTip.SetBounds(10, 10, 400, 80)
        lblTip.Text = "Open a form from the Templates tree, write in its fields with the pen, and save it as a document."
        chkShow.SetBounds(10, 110, 200, 24)
        chkShow.Text = "Show tips at start"
        ' The WithEvents handler is already attached here and the default is unchecked, so this
        ' line raises CheckedChanged and saves ShowTips = True each time the form is built.
        chkShow.Checked = True
        btnClose.SetBounds(335, 110, 75, 28)
        btnClose.Text = "Close"
        ' Close needs no handler: its DialogResult closes the form when it is shown modally.
        btnClose.DialogResult = DialogResult.OK
        Me.AcceptButton = btnClose
        Me.Controls.AddRange(New Control() {lblTip, chkShow, btnClose})
    End Sub

    Private Sub chkShow_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkShow.CheckedChanged
        ' CStr of a Boolean stores the text "True" or "False", and code reading the setting must
        ' compare against those strings.
        SaveSetting("JalnoLor", "Options", "ShowTips", CStr(chkShow.Checked))
    End Sub

End Class
