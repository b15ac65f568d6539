Option Strict Off
Option Explicit On

''' <summary>
''' Asks for one line of text (InkInputBox). GetResponse shows the question modally; InputResult is
''' the text entered, or "" when the dialog was cancelled.
''' </summary>
Friend Class frmUserInput
    Inherits System.Windows.Forms.Form

    Private WithEvents lblPrompt As New Label
    Private WithEvents txtInput As New Microsoft.Ink.InkEdit
    Private WithEvents btnOK As New Button
    Private WithEvents btnCancel As New Button
    Public InputResult As String = ""

    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(400, 130)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        lblPrompt.SetBounds(10, 10, 380, 20)
        txtInput.SetBounds(10, 35, 380, 40)
        txtInput.Multiline = False
        btnOK.SetBounds(230, 90, 75, 28)
        btnOK.Text = "OK"
        btnOK.DialogResult = DialogResult.OK
        btnCancel.SetBounds(315, 90, 75, 28)
        btnCancel.Text = "Cancel"
        btnCancel.DialogResult = DialogResult.Cancel
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
        Me.Controls.AddRange(New Control() {lblPrompt, txtInput, btnOK, btnCancel})
    End Sub

    ''' <summary>
    ''' sInputscope is the factoid of the handwriting box, e.g. "(!IS_FILE_FILENAME)".
    ''' </summary>
    Public Sub GetResponse(ByVal sLabel As String, ByVal sTitle As String, ByVal sInputscope As String, ByVal sDefault As String)
        lblPrompt.Text = sLabel
        Me.Text = sTitle
        txtInput.Factoid = sInputscope
        txtInput.Text = sDefault
        InputResult = ""
        If Me.ShowDialog() = DialogResult.OK Then InputResult = txtInput.Text
    End Sub

End Class
