<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmASPX
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chkRequireLogin = New System.Windows.Forms.CheckBox
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkDownloadButton = New System.Windows.Forms.CheckBox
        Me.chkViewPage = New System.Windows.Forms.CheckBox
        Me.chkGridPage = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtURL = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.chkSignatureClear = New System.Windows.Forms.CheckBox
        Me.chkSignatureBackground = New System.Windows.Forms.CheckBox
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.SuspendLayout()
        '
        'chkRequireLogin
        '
        Me.chkRequireLogin.AutoSize = True
        Me.chkRequireLogin.Location = New System.Drawing.Point(25, 54)
        Me.chkRequireLogin.Name = "chkRequireLogin"
        Me.chkRequireLogin.Size = New System.Drawing.Size(103, 17)
        Me.chkRequireLogin.TabIndex = 0
        Me.chkRequireLogin.Text = "Require a login?"
        Me.chkRequireLogin.UseVisualStyleBackColor = True
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(25, 218)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(247, 20)
        Me.txtEmail.TabIndex = 1
        Me.txtEmail.Text = "forms@company.example"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 199)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(204, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Enter the email address to send copies to."
        '
        'chkDownloadButton
        '
        Me.chkDownloadButton.AutoSize = True
        Me.chkDownloadButton.Location = New System.Drawing.Point(25, 77)
        Me.chkDownloadButton.Name = "chkDownloadButton"
        Me.chkDownloadButton.Size = New System.Drawing.Size(146, 17)
        Me.chkDownloadButton.TabIndex = 3
        Me.chkDownloadButton.Text = "Include Download Button"
        Me.chkDownloadButton.UseVisualStyleBackColor = True
        '
        'chkViewPage
        '
        Me.chkViewPage.AutoSize = True
        Me.chkViewPage.Checked = True
        Me.chkViewPage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkViewPage.Location = New System.Drawing.Point(25, 170)
        Me.chkViewPage.Name = "chkViewPage"
        Me.chkViewPage.Size = New System.Drawing.Size(168, 17)
        Me.chkViewPage.TabIndex = 4
        Me.chkViewPage.Text = "View Web Page after creation"
        Me.chkViewPage.UseVisualStyleBackColor = True
        '
        'chkGridPage
        '
        Me.chkGridPage.AutoSize = True
        Me.chkGridPage.Location = New System.Drawing.Point(25, 100)
        Me.chkGridPage.Name = "chkGridPage"
        Me.chkGridPage.Size = New System.Drawing.Size(155, 17)
        Me.chkGridPage.TabIndex = 5
        Me.chkGridPage.Text = "Include link to ""Grid Page""."
        Me.chkGridPage.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(25, 248)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Submit Redirect URL"
        '
        'txtURL
        '
        Me.txtURL.Location = New System.Drawing.Point(25, 267)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(247, 20)
        Me.txtURL.TabIndex = 7
        Me.txtURL.Text = "http://www.company.example"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(25, 299)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(238, 35)
        Me.Button1.TabIndex = 11
        Me.Button1.Text = "Create ASP Page"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(22, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Page Title"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(22, 28)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(247, 20)
        Me.txtTitle.TabIndex = 12
        Me.txtTitle.Text = "My JalnoLor Form"
        '
        'chkSignatureClear
        '
        Me.chkSignatureClear.AutoSize = True
        Me.chkSignatureClear.Location = New System.Drawing.Point(25, 123)
        Me.chkSignatureClear.Name = "chkSignatureClear"
        Me.chkSignatureClear.Size = New System.Drawing.Size(219, 17)
        Me.chkSignatureClear.TabIndex = 14
        Me.chkSignatureClear.Text = "Include ""Clear"" button for signature fields"
        Me.chkSignatureClear.UseVisualStyleBackColor = True
        '
        'chkSignatureBackground
        '
        Me.chkSignatureBackground.AutoSize = True
        Me.chkSignatureBackground.Location = New System.Drawing.Point(25, 146)
        Me.chkSignatureBackground.Name = "chkSignatureBackground"
        Me.chkSignatureBackground.Size = New System.Drawing.Size(152, 17)
        Me.chkSignatureBackground.TabIndex = 15
        Me.chkSignatureBackground.Text = "Use Ink Only in Text Fields"
        Me.chkSignatureBackground.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(22, 343)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(249, 26)
        Me.ProgressBar1.TabIndex = 16
        '
        'frmASPX
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 376)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.chkSignatureBackground)
        Me.Controls.Add(Me.chkSignatureClear)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtURL)
        Me.Controls.Add(Me.chkGridPage)
        Me.Controls.Add(Me.chkViewPage)
        Me.Controls.Add(Me.chkDownloadButton)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.chkRequireLogin)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmASPX"
        Me.Text = "Create Web Form"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkRequireLogin As System.Windows.Forms.CheckBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkDownloadButton As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewPage As System.Windows.Forms.CheckBox
    Friend WithEvents chkGridPage As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents chkSignatureClear As System.Windows.Forms.CheckBox
    Friend WithEvents chkSignatureBackground As System.Windows.Forms.CheckBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
End Class
