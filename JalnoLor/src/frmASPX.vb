''' <summary>
''' Gathers page options from this form's text boxes and checkboxes and passes them, with the short
''' name of frmxml.MyFileName, to frmxml.CreateWebFormASP. Checking the signature-background box
''' disables and clears the grid-page and login options.
''' </summary>
Public Class frmASPX

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtURL.TextChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor
        'create a web page.
        frmxml.aspxForm = Me
        frmxml.CreateWebFormASP(GetShortFilename(frmxml.MyFileName), txtTitle.Text, chkRequireLogin.Checked, chkDownloadButton.Checked, chkViewPage.Checked, chkGridPage.Checked, txtEmail.Text, txtURL.Text, "", chkSignatureClear.Checked, chkSignatureBackground.Checked)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmASPX_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub chkSignatureBackground_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSignatureBackground.CheckedChanged
        chkGridPage.Enabled = Not chkSignatureBackground.Checked
        chkRequireLogin.Enabled = Not chkSignatureBackground.Checked
        ' Disabled boxes are also cleared so they cannot reach CreateWebFormASP. Unchecking the
        ' background box re-enables them but leaves them unchecked.
        If Not chkGridPage.Enabled Then
            chkGridPage.Checked = False
        End If
        If Not chkRequireLogin.Enabled Then
            chkRequireLogin.Checked = False
        End If
    End Sub
End Class
