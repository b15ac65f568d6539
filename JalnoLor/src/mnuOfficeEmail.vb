' Collects e-mail client settings on a small form and copies them into fields of ABC.MDIForm when
' Button1 is clicked, then closes. Load picks Outlook and locks the Yahoo options, and the Yahoo
' radio button alone toggles the Yahoo credentials panel.
Option Strict Off
Option Explicit On
Friend Class mnuOfficeEmail

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub rbYahoo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbYahoo.CheckedChanged
        PanelYahoo.Enabled = rbYahoo.Checked
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Set before each group of assignments so the error box shows how far the copy got.
        Dim LineNumber As Integer

        Try
            LineNumber = 10
            If rbOutlook.Checked Then
                ABC.MDIForm.EmailClient = "Outlook"
            Else
                ABC.MDIForm.EmailClient = "Yahoo"
            End If
            LineNumber = 15
            ABC.MDIForm.YahooUserName = txtUserName.Text
            ABC.MDIForm.YahooPassword = txtPassword.Text
            ABC.MDIForm.OfficeEmail = txtOfficeEmail.Text
            LineNumber = 20
            ' Rocketmail is the fallback when neither other domain button is checked.
            If rbyahoocom.Checked Then
                ABC.MDIForm.YahooDomain = "@yahoo.com"
            Else
                If rbymailcom.Checked Then
                    ABC.MDIForm.YahooDomain = "@ymail.com"
                Else
                    ABC.MDIForm.YahooDomain = "@rocketmail.com"
                End If
            End If
            LineNumber = 30

        Catch ex As Exception
            MsgBox("Error at line " & CStr(LineNumber) & " - " & ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Information, "Error")
        End Try
        ' Closes even after an error, so fields set before the failure keep their new values.
        Close()

    End Sub

    Private Sub mnuOfficeEmail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rbOutlook.Checked = True
        rbYahoo.Enabled = False
        PanelYahoo.Enabled = False
    End Sub
End Class
