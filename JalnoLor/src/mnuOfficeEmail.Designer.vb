<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mnuOfficeEmail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.rbOutlook = New System.Windows.Forms.RadioButton()
        Me.rbYahoo = New System.Windows.Forms.RadioButton()
        Me.PanelYahoo = New System.Windows.Forms.Panel()
        Me.rbrocketmailcom = New System.Windows.Forms.RadioButton()
        Me.rbymailcom = New System.Windows.Forms.RadioButton()
        Me.rbyahoocom = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtOfficeEmail = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PanelYahoo.SuspendLayout()
        Me.SuspendLayout()
        '
        'rbOutlook
        '
        Me.rbOutlook.AutoSize = True
        Me.rbOutlook.Checked = True
        Me.rbOutlook.Location = New System.Drawing.Point(23, 85)
        Me.rbOutlook.Name = "rbOutlook"
        Me.rbOutlook.Size = New System.Drawing.Size(111, 17)
        Me.rbOutlook.TabIndex = 1
        Me.rbOutlook.TabStop = True
        Me.rbOutlook.Text = "Microsoft Outlook "
        Me.rbOutlook.UseVisualStyleBackColor = True
        '
        'rbYahoo
        '
        Me.rbYahoo.AutoSize = True
        Me.rbYahoo.Location = New System.Drawing.Point(23, 108)
        Me.rbYahoo.Name = "rbYahoo"
        Me.rbYahoo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbYahoo.Size = New System.Drawing.Size(101, 17)
        Me.rbYahoo.TabIndex = 2
        Me.rbYahoo.Text = "Yahoo Mail Plus"
        Me.rbYahoo.UseVisualStyleBackColor = True
        '
        'PanelYahoo
        '
        Me.PanelYahoo.Controls.Add(Me.rbrocketmailcom)
        Me.PanelYahoo.Controls.Add(Me.rbymailcom)
        Me.PanelYahoo.Controls.Add(Me.rbyahoocom)
        Me.PanelYahoo.Controls.Add(Me.Label3)
        Me.PanelYahoo.Controls.Add(Me.txtPassword)
        Me.PanelYahoo.Controls.Add(Me.Label1)
        Me.PanelYahoo.Controls.Add(Me.txtUserName)
        Me.PanelYahoo.Location = New System.Drawing.Point(7, 131)
        Me.PanelYahoo.Name = "PanelYahoo"
        Me.PanelYahoo.Size = New System.Drawing.Size(331, 101)
        Me.PanelYahoo.TabIndex = 4
        '
        'rbrocketmailcom
        '
        Me.rbrocketmailcom.AutoSize = True
        Me.rbrocketmailcom.Location = New System.Drawing.Point(212, 46)
        Me.rbrocketmailcom.Name = "rbrocketmailcom"
        Me.rbrocketmailcom.Size = New System.Drawing.Size(107, 17)
        Me.rbrocketmailcom.TabIndex = 7
        Me.rbrocketmailcom.Text = "@rocketmail.com"
        Me.rbrocketmailcom.UseVisualStyleBackColor = True
        '
        'rbymailcom
        '
        Me.rbymailcom.AutoSize = True
        Me.rbymailcom.Location = New System.Drawing.Point(212, 27)
        Me.rbymailcom.Name = "rbymailcom"
        Me.rbymailcom.Size = New System.Drawing.Size(82, 17)
        Me.rbymailcom.TabIndex = 6
        Me.rbymailcom.Text = "@ymail.com"
        Me.rbymailcom.UseVisualStyleBackColor = True
        '
        'rbyahoocom
        '
        Me.rbyahoocom.AutoSize = True
        Me.rbyahoocom.Checked = True
        Me.rbyahoocom.Location = New System.Drawing.Point(212, 10)
        Me.rbyahoocom.Name = "rbyahoocom"
        Me.rbyahoocom.Size = New System.Drawing.Size(88, 17)
        Me.rbyahoocom.TabIndex = 5
        Me.rbyahoocom.TabStop = True
        Me.rbyahoocom.Text = "@yahoo.com"
        Me.rbyahoocom.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Password"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(15, 73)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(193, 20)
        Me.txtPassword.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "User Name"
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(15, 27)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(193, 20)
        Me.txtUserName.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(59, 241)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(196, 37)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Save && Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Default Email Address"
        '
        'txtOfficeEmail
        '
        Me.txtOfficeEmail.Location = New System.Drawing.Point(20, 25)
        Me.txtOfficeEmail.Name = "txtOfficeEmail"
        Me.txtOfficeEmail.Size = New System.Drawing.Size(271, 20)
        Me.txtOfficeEmail.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(111, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Outbound Email Client"
        '
        'mnuOfficeEmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(350, 290)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtOfficeEmail)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.PanelYahoo)
        Me.Controls.Add(Me.rbYahoo)
        Me.Controls.Add(Me.rbOutlook)
        Me.Name = "mnuOfficeEmail"
        Me.Text = "Configure Email"
        Me.PanelYahoo.ResumeLayout(False)
        Me.PanelYahoo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rbOutlook As System.Windows.Forms.RadioButton
    Friend WithEvents rbYahoo As System.Windows.Forms.RadioButton
    Friend WithEvents PanelYahoo As System.Windows.Forms.Panel
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtOfficeEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents rbymailcom As System.Windows.Forms.RadioButton
    Friend WithEvents rbyahoocom As System.Windows.Forms.RadioButton
    Friend WithEvents rbrocketmailcom As System.Windows.Forms.RadioButton
End Class
