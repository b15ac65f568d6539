<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSalesForce
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs the base Dispose even if disposing the component list throws, so
        ' the window handle is still released.
        Try
            ' When disposing is False the call comes from the finalizer and managed objects must
            ' not be touched. InitializeComponent never assigns components, so it stays Nothing
            ' unless a designer component is added.
            If disposing AndAlso components IsNot Nothing Then
                ' Only the designer container is disposed here; the controls added to Me.Controls
                ' are disposed by the base Form.Dispose that the Finally block calls.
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
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabLoginSettings = New System.Windows.Forms.TabPage
        Me.btnUploadNow = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtUploadsAvailable = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.txtURL = New System.Windows.Forms.TextBox
        Me.txtSecurityToken = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tabDownload = New System.Windows.Forms.TabPage
        Me.chkMyLeads = New System.Windows.Forms.CheckBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.cboOtherSFObjects = New System.Windows.Forms.ComboBox
        Me.chkMyOther = New System.Windows.Forms.CheckBox
        Me.chkMyEvals = New System.Windows.Forms.CheckBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.btnDownloadCheckedRecords = New System.Windows.Forms.Button
        Me.chkMyTasks = New System.Windows.Forms.CheckBox
        Me.chkMyOpportunities = New System.Windows.Forms.CheckBox
        Me.chkMyEvents = New System.Windows.Forms.CheckBox
        Me.chkMyContacts = New System.Windows.Forms.CheckBox
        Me.chkMyAccount = New System.Windows.Forms.CheckBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkPromptBeforeUpload = New System.Windows.Forms.CheckBox
        Me.chkAutoUpload = New System.Windows.Forms.CheckBox
        Me.TabControl1.SuspendLayout()
        Me.tabLoginSettings.SuspendLayout()
        Me.tabDownload.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabLoginSettings)
        Me.TabControl1.Controls.Add(Me.tabDownload)
        Me.TabControl1.Location = New System.Drawing.Point(9, 7)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(343, 369)
        Me.TabControl1.TabIndex = 0
        '
        'tabLoginSettings
        '
        Me.tabLoginSettings.Controls.Add(Me.GroupBox1)
        Me.tabLoginSettings.Controls.Add(Me.Button1)
        Me.tabLoginSettings.Controls.Add(Me.txtURL)
        Me.tabLoginSettings.Controls.Add(Me.txtSecurityToken)
        Me.tabLoginSettings.Controls.Add(Me.txtPassword)
        Me.tabLoginSettings.Controls.Add(Me.txtUserName)
        Me.tabLoginSettings.Controls.Add(Me.Label4)
        Me.tabLoginSettings.Controls.Add(Me.Label3)
        Me.tabLoginSettings.Controls.Add(Me.Label2)
        Me.tabLoginSettings.Controls.Add(Me.Label1)
        Me.tabLoginSettings.Location = New System.Drawing.Point(4, 22)
        Me.tabLoginSettings.Name = "tabLoginSettings"
        Me.tabLoginSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.tabLoginSettings.Size = New System.Drawing.Size(335, 343)
        Me.tabLoginSettings.TabIndex = 0
        Me.tabLoginSettings.Text = "Login/Upload Settings"
        Me.tabLoginSettings.UseVisualStyleBackColor = True
        '
        'btnUploadNow
        '
        Me.btnUploadNow.Location = New System.Drawing.Point(218, 70)
        Me.btnUploadNow.Name = "btnUploadNow"
        Me.btnUploadNow.Size = New System.Drawing.Size(85, 26)
        Me.btnUploadNow.TabIndex = 13
        Me.btnUploadNow.Text = "Upload Now"
        Me.btnUploadNow.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 77)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(155, 13)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Current # of Records to Upload"
        '
        'txtUploadsAvailable
        '
        Me.txtUploadsAvailable.Location = New System.Drawing.Point(171, 74)
        Me.txtUploadsAvailable.Name = "txtUploadsAvailable"
        Me.txtUploadsAvailable.Size = New System.Drawing.Size(41, 20)
        Me.txtUploadsAvailable.TabIndex = 11
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(70, 305)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(179, 28)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Save Settings"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtURL
        '
        Me.txtURL.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtURL.Location = New System.Drawing.Point(9, 159)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(320, 26)
        Me.txtURL.TabIndex = 7
        '
        'txtSecurityToken
        '
        Me.txtSecurityToken.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSecurityToken.Location = New System.Drawing.Point(9, 112)
        Me.txtSecurityToken.Name = "txtSecurityToken"
        Me.txtSecurityToken.Size = New System.Drawing.Size(320, 26)
        Me.txtSecurityToken.TabIndex = 6
        '
        'txtPassword
        '
        Me.txtPassword.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(9, 66)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(320, 26)
        Me.txtPassword.TabIndex = 5
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'txtUserName
        '
        Me.txtUserName.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserName.Location = New System.Drawing.Point(9, 21)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(320, 26)
        Me.txtUserName.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 142)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(199, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "URL (Needed if working in the SandBox)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Password"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Security Token"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "User Name"
        '
        'tabDownload
        '
        Me.tabDownload.Controls.Add(Me.chkMyLeads)
        Me.tabDownload.Controls.Add(Me.Label18)
        Me.tabDownload.Controls.Add(Me.Button2)
        Me.tabDownload.Controls.Add(Me.Label17)
        Me.tabDownload.Controls.Add(Me.cboOtherSFObjects)
        Me.tabDownload.Controls.Add(Me.chkMyOther)
        Me.tabDownload.Controls.Add(Me.chkMyEvals)
        Me.tabDownload.Controls.Add(Me.Label16)
        Me.tabDownload.Controls.Add(Me.Label15)
        Me.tabDownload.Controls.Add(Me.ProgressBar1)
        Me.tabDownload.Controls.Add(Me.btnDownloadCheckedRecords)
        Me.tabDownload.Controls.Add(Me.chkMyTasks)
        Me.tabDownload.Controls.Add(Me.chkMyOpportunities)
        Me.tabDownload.Controls.Add(Me.chkMyEvents)
        Me.tabDownload.Controls.Add(Me.chkMyContacts)
        Me.tabDownload.Controls.Add(Me.chkMyAccount)
        Me.tabDownload.Controls.Add(Me.Label13)
        Me.tabDownload.Controls.Add(Me.Label12)
        Me.tabDownload.Controls.Add(Me.Label11)
        Me.tabDownload.Controls.Add(Me.Label10)
        Me.tabDownload.Controls.Add(Me.Label8)
        Me.tabDownload.Controls.Add(Me.Label6)
        Me.tabDownload.Controls.Add(Me.Label5)
        Me.tabDownload.Location = New System.Drawing.Point(4, 22)
        Me.tabDownload.Name = "tabDownload"
        Me.tabDownload.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDownload.Size = New System.Drawing.Size(335, 343)
        Me.tabDownload.TabIndex = 1
        Me.tabDownload.Text = "Download Data from Internet"
        Me.tabDownload.UseVisualStyleBackColor = True
        '
        'chkMyLeads
        '
        Me.chkMyLeads.AutoSize = True
        Me.chkMyLeads.Checked = True
        Me.chkMyLeads.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMyLeads.Location = New System.Drawing.Point(231, 150)
        Me.chkMyLeads.Name = "chkMyLeads"
        Me.chkMyLeads.Size = New System.Drawing.Size(15, 14)
        Me.chkMyLeads.TabIndex = 32
        Me.chkMyLeads.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(26, 151)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(31, 13)
        Me.Label18.TabIndex = 31
        Me.Label18.Text = "Lead"
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(192, 237)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(137, 21)
        Me.Button2.TabIndex = 30
        Me.Button2.Text = "Describe this Object"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(28, 222)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(128, 13)
        Me.Label17.TabIndex = 29
        Me.Label17.Text = "Other SalesForce Objects"
        '
        'cboOtherSFObjects
        '
        Me.cboOtherSFObjects.FormattingEnabled = True
        Me.cboOtherSFObjects.Location = New System.Drawing.Point(28, 236)
        Me.cboOtherSFObjects.Name = "cboOtherSFObjects"
        Me.cboOtherSFObjects.Size = New System.Drawing.Size(137, 21)
        Me.cboOtherSFObjects.TabIndex = 28
        '
        'chkMyOther
        '
        Me.chkMyOther.AutoSize = True
        Me.chkMyOther.Checked = True
        Me.chkMyOther.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMyOther.Location = New System.Drawing.Point(171, 241)
        Me.chkMyOther.Name = "chkMyOther"
        Me.chkMyOther.Size = New System.Drawing.Size(15, 14)
        Me.chkMyOther.TabIndex = 26
        Me.chkMyOther.UseVisualStyleBackColor = True
        '
        'chkMyEvals
        '
        Me.chkMyEvals.AutoSize = True
        Me.chkMyEvals.Checked = True
        Me.chkMyEvals.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMyEvals.Location = New System.Drawing.Point(231, 100)
        Me.chkMyEvals.Name = "chkMyEvals"
        Me.chkMyEvals.Size = New System.Drawing.Size(15, 14)
        Me.chkMyEvals.TabIndex = 24
        Me.chkMyEvals.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(26, 99)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(71, 13)
        Me.Label16.TabIndex = 23
        Me.Label16.Text = "Eval Request"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 295)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(316, 13)
        Me.Label15.TabIndex = 22
        Me.Label15.Text = "Download Progress"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(3, 311)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(329, 21)
        Me.ProgressBar1.TabIndex = 21
        '
        'btnDownloadCheckedRecords
        '
        Me.btnDownloadCheckedRecords.Location = New System.Drawing.Point(73, 262)
        Me.btnDownloadCheckedRecords.Name = "btnDownloadCheckedRecords"
        Me.btnDownloadCheckedRecords.Size = New System.Drawing.Size(207, 30)
        Me.btnDownloadCheckedRecords.TabIndex = 19
        Me.btnDownloadCheckedRecords.Text = "Download Checked Records"
        Me.btnDownloadCheckedRecords.UseVisualStyleBackColor = True
        '
        'chkMyTasks
        '
        Me.chkMyTasks.AutoSize = True
        Me.chkMyTasks.Checked = True
        Me.chkMyTasks.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMyTasks.Location = New System.Drawing.Point(231, 198)
        Me.chkMyTasks.Name = "chkMyTasks"
        Me.chkMyTasks.Size = New System.Drawing.Size(15, 14)
        Me.chkMyTasks.TabIndex = 17
        Me.chkMyTasks.UseVisualStyleBackColor = True
        '
        'chkMyOpportunities
        '
        Me.chkMyOpportunities.AutoSize = True
        Me.chkMyOpportunities.Checked = True
        Me.chkMyOpportunities.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMyOpportunities.Location = New System.Drawing.Point(231, 174)
        Me.chkMyOpportunities.Name = "chkMyOpportunities"
        Me.chkMyOpportunities.Size = New System.Drawing.Size(15, 14)
        Me.chkMyOpportunities.TabIndex = 15
        Me.chkMyOpportunities.UseVisualStyleBackColor = True
        '
        'chkMyEvents
        '
        Me.chkMyEvents.AutoSize = True
        Me.chkMyEvents.Checked = True
        Me.chkMyEvents.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMyEvents.Location = New System.Drawing.Point(231, 126)
        Me.chkMyEvents.Name = "chkMyEvents"
        Me.chkMyEvents.Size = New System.Drawing.Size(15, 14)
        Me.chkMyEvents.TabIndex = 13
        Me.chkMyEvents.UseVisualStyleBackColor = True
        '
        'chkMyContacts
        '
        Me.chkMyContacts.AutoSize = True
        Me.chkMyContacts.Checked = True
        Me.chkMyContacts.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMyContacts.Location = New System.Drawing.Point(231, 76)
        Me.chkMyContacts.Name = "chkMyContacts"
        Me.chkMyContacts.Size = New System.Drawing.Size(15, 14)
        Me.chkMyContacts.TabIndex = 11
        Me.chkMyContacts.UseVisualStyleBackColor = True
        '
        'chkMyAccount
        '
        Me.chkMyAccount.AutoSize = True
        Me.chkMyAccount.Checked = True
        Me.chkMyAccount.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMyAccount.Location = New System.Drawing.Point(231, 55)
        Me.chkMyAccount.Name = "chkMyAccount"
        Me.chkMyAccount.Size = New System.Drawing.Size(15, 14)
        Me.chkMyAccount.TabIndex = 9
        Me.chkMyAccount.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(26, 198)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(31, 13)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Task"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(26, 175)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(61, 13)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "Opportunity"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(26, 125)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(35, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Event"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(26, 76)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 13)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Contact"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(197, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "from Sales Force"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(192, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Download Records"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(26, 53)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Account"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkPromptBeforeUpload)
        Me.GroupBox1.Controls.Add(Me.btnUploadNow)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtUploadsAvailable)
        Me.GroupBox1.Controls.Add(Me.chkAutoUpload)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 194)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(320, 105)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Sales Force Upload Settings"
        '
        'chkPromptBeforeUpload
        '
        Me.chkPromptBeforeUpload.AutoSize = True
        Me.chkPromptBeforeUpload.Location = New System.Drawing.Point(13, 44)
        Me.chkPromptBeforeUpload.Name = "chkPromptBeforeUpload"
        Me.chkPromptBeforeUpload.Size = New System.Drawing.Size(215, 17)
        Me.chkPromptBeforeUpload.TabIndex = 14
        Me.chkPromptBeforeUpload.Text = "Prompt to upload when application ends"
        Me.chkPromptBeforeUpload.UseVisualStyleBackColor = True
        '
        'chkAutoUpload
        '
        Me.chkAutoUpload.AutoSize = True
        Me.chkAutoUpload.Location = New System.Drawing.Point(13, 20)
        Me.chkAutoUpload.Name = "chkAutoUpload"
        Me.chkAutoUpload.Size = New System.Drawing.Size(217, 17)
        Me.chkAutoUpload.TabIndex = 9
        Me.chkAutoUpload.Text = "Prompt to upload when application starts"
        Me.chkAutoUpload.UseVisualStyleBackColor = True
        '
        'frmSalesForce
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(355, 379)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "frmSalesForce"
        Me.Text = "Sales Force Management"
        Me.TabControl1.ResumeLayout(False)
        Me.tabLoginSettings.ResumeLayout(False)
        Me.tabLoginSettings.PerformLayout()
        Me.tabDownload.ResumeLayout(False)
        Me.tabDownload.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    ''' <summary>
    ''' WithEvents lets the code file attach handlers with Handles clauses, so renaming a field here
    ''' breaks those clauses.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    ''' <summary>
    ''' Both tab pages sit at (4, 22) with size 335 by 343 inside TabControl1, and SelectedIndex 0
    ''' makes this login page the one shown first.
    ''' </summary>
    Friend WithEvents tabLoginSettings As System.Windows.Forms.TabPage
    Friend WithEvents tabDownload As System.Windows.Forms.TabPage
    ''' <summary>
    ''' On the login page the tab order runs user name 4, password 5, token 6, URL 7, then Save
    ''' Settings 8, matching the fields' top-to-bottom positions at y 21, 66, 112 and 159.
    ''' </summary>
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    Friend WithEvents txtSecurityToken As System.Windows.Forms.TextBox
    ''' <summary>
    ''' UseSystemPasswordChar only masks what is drawn on screen; the Text property still returns
    ''' the typed password unmasked.
    ''' </summary>
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' Every download check box starts checked, so all record types are selected until the user
    ''' clears some.
    ''' </summary>
    Friend WithEvents chkMyTasks As System.Windows.Forms.CheckBox
    Friend WithEvents chkMyOpportunities As System.Windows.Forms.CheckBox
    Friend WithEvents chkMyEvents As System.Windows.Forms.CheckBox
    Friend WithEvents chkMyContacts As System.Windows.Forms.CheckBox
    Friend WithEvents chkMyAccount As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnDownloadCheckedRecords As System.Windows.Forms.Button
    ''' <summary>
    ''' No Minimum or Maximum is set, so the bar keeps the WinForms defaults of 0 and 100, and any
    ''' progress value must fall inside that range.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chkMyEvals As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cboOtherSFObjects As System.Windows.Forms.ComboBox
    Friend WithEvents chkMyOther As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Button2 starts with Enabled = False, so its Click event cannot fire until code sets Enabled
    ''' to True.
    ''' </summary>
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' chkMyLeads has TabIndex 32, the highest on the download page. It is therefore reached last
    ''' by Tab, even though its y of 150 places it between Events (126) and Opportunities (174).
    ''' </summary>
    Friend WithEvents chkMyLeads As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtUploadsAvailable As System.Windows.Forms.TextBox
    Friend WithEvents btnUploadNow As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' GroupBox1 sits at (9, 194) on the login tab, and the upload controls inside it use
    ''' coordinates relative to the box, not to the tab.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkPromptBeforeUpload As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Unlike the download check boxes, both upload prompt boxes start unchecked because no Checked
    ''' value is set.
    ''' </summary>
    Friend WithEvents chkAutoUpload As System.Windows.Forms.CheckBox

End Class
