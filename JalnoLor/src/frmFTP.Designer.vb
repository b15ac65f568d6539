Partial Class frmFTP
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFTPSite As System.Windows.Forms.TextBox
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents btnUpload As System.Windows.Forms.Button
	Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSubDirectory As System.Windows.Forms.TextBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblProgress1 As System.Windows.Forms.Label
    Friend WithEvents lblProgress2 As System.Windows.Forms.Label
    Friend WithEvents tvChecklists As System.Windows.Forms.TreeView
    Friend WithEvents btnLANUpdate As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnPrintChecklists As System.Windows.Forms.Button
    Friend WithEvents btnSelectDir As System.Windows.Forms.Button
    Friend WithEvents lblNetworkDir As System.Windows.Forms.Label
    Friend WithEvents rtbLog As System.Windows.Forms.RichTextBox
    Friend WithEvents chkChecklists As System.Windows.Forms.CheckBox
    Friend WithEvents chkUpload As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtFTPSite = New System.Windows.Forms.TextBox
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnUpload = New System.Windows.Forms.Button
        Me.txtSubDirectory = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.lblProgress1 = New System.Windows.Forms.Label
        Me.lblProgress2 = New System.Windows.Forms.Label
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar
        Me.tvChecklists = New System.Windows.Forms.TreeView
        Me.btnLANUpdate = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnPrintChecklists = New System.Windows.Forms.Button
        Me.btnSelectDir = New System.Windows.Forms.Button
        Me.lblNetworkDir = New System.Windows.Forms.Label
        Me.rtbLog = New System.Windows.Forms.RichTextBox
        Me.chkChecklists = New System.Windows.Forms.CheckBox
        Me.chkUpload = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "FTP Site"
        '
        'txtFTPSite
        '
        Me.txtFTPSite.Location = New System.Drawing.Point(8, 24)
        Me.txtFTPSite.Name = "txtFTPSite"
        Me.txtFTPSite.Size = New System.Drawing.Size(296, 20)
        Me.txtFTPSite.TabIndex = 1
        Me.txtFTPSite.Text = ""
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(8, 112)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(296, 20)
        Me.txtUserName.TabIndex = 3
        Me.txtUserName.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "User Name"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(8, 160)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(296, 20)
        Me.txtPassword.TabIndex = 5
        Me.txtPassword.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 144)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Password"
        '
        'btnUpload
        '
        Me.btnUpload.Location = New System.Drawing.Point(160, 192)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(144, 40)
        Me.btnUpload.TabIndex = 6
        Me.btnUpload.Text = "Upload Files using Internet Connection"
        '
        'txtSubDirectory
        '
        Me.txtSubDirectory.Location = New System.Drawing.Point(8, 64)
        Me.txtSubDirectory.Name = "txtSubDirectory"
        Me.txtSubDirectory.Size = New System.Drawing.Size(296, 20)
        Me.txtSubDirectory.TabIndex = 8
        Me.txtSubDirectory.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Sub Directory"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 304)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(624, 24)
        Me.ProgressBar1.TabIndex = 9
        '
        'lblProgress1
        '
        Me.lblProgress1.Location = New System.Drawing.Point(8, 288)
        Me.lblProgress1.Name = "lblProgress1"
        Me.lblProgress1.Size = New System.Drawing.Size(616, 16)
        Me.lblProgress1.TabIndex = 11
        Me.lblProgress1.Text = "0 Files Uploaded"
        '
        'lblProgress2
        '
        Me.lblProgress2.Location = New System.Drawing.Point(8, 240)
        Me.lblProgress2.Name = "lblProgress2"
        Me.lblProgress2.Size = New System.Drawing.Size(616, 16)
        Me.lblProgress2.TabIndex = 12
        Me.lblProgress2.Text = "0 Templates Downloaded"
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(8, 256)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(624, 24)
        Me.ProgressBar2.TabIndex = 13
        '
        'tvChecklists
        '
        Me.tvChecklists.ImageIndex = -1
        Me.tvChecklists.Location = New System.Drawing.Point(8, 336)
        Me.tvChecklists.Name = "tvChecklists"
        Me.tvChecklists.SelectedImageIndex = -1
        Me.tvChecklists.Size = New System.Drawing.Size(624, 80)
        Me.tvChecklists.TabIndex = 14
        '
        'btnLANUpdate
        '
        Me.btnLANUpdate.Location = New System.Drawing.Point(312, 192)
        Me.btnLANUpdate.Name = "btnLANUpdate"
        Me.btnLANUpdate.Size = New System.Drawing.Size(208, 40)
        Me.btnLANUpdate.TabIndex = 21
        Me.btnLANUpdate.Text = "Upload Files using Local Area Connection (LAN)"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(312, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 16)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Network Directory"
        '
        'btnPrintChecklists
        '
        Me.btnPrintChecklists.Location = New System.Drawing.Point(136, 424)
        Me.btnPrintChecklists.Name = "btnPrintChecklists"
        Me.btnPrintChecklists.Size = New System.Drawing.Size(328, 32)
        Me.btnPrintChecklists.TabIndex = 24
        Me.btnPrintChecklists.Text = "Print New Checklists"
        '
        'btnSelectDir
        '
        Me.btnSelectDir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectDir.Location = New System.Drawing.Point(608, 24)
        Me.btnSelectDir.Name = "btnSelectDir"
        Me.btnSelectDir.Size = New System.Drawing.Size(32, 24)
        Me.btnSelectDir.TabIndex = 26
        Me.btnSelectDir.Text = ". . ."
        '
        'lblNetworkDir
        '
        Me.lblNetworkDir.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNetworkDir.Location = New System.Drawing.Point(312, 24)
        Me.lblNetworkDir.Name = "lblNetworkDir"
        Me.lblNetworkDir.Size = New System.Drawing.Size(288, 160)
        Me.lblNetworkDir.TabIndex = 25
        '
        'rtbLog
        '
        Me.rtbLog.AcceptsTab = True
        Me.rtbLog.Location = New System.Drawing.Point(8, 464)
        Me.rtbLog.Name = "rtbLog"
        Me.rtbLog.Size = New System.Drawing.Size(624, 80)
        Me.rtbLog.TabIndex = 27
        Me.rtbLog.Text = ""
        '
        'chkChecklists
        '
        Me.chkChecklists.Checked = True
        Me.chkChecklists.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkChecklists.Location = New System.Drawing.Point(8, 192)
        Me.chkChecklists.Name = "chkChecklists"
        Me.chkChecklists.Size = New System.Drawing.Size(96, 16)
        Me.chkChecklists.TabIndex = 28
        Me.chkChecklists.Text = "Get Checklists"
        '
        'chkUpload
        '
        Me.chkUpload.Checked = True
        Me.chkUpload.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUpload.Location = New System.Drawing.Point(8, 216)
        Me.chkUpload.Name = "chkUpload"
        Me.chkUpload.Size = New System.Drawing.Size(128, 16)
        Me.chkUpload.TabIndex = 29
        Me.chkUpload.Text = "Upload Inspections"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(536, 192)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 40)
        Me.Button1.TabIndex = 30
        Me.Button1.Text = "Cancel"
        '
        'frmFTP
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(648, 550)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.chkUpload)
        Me.Controls.Add(Me.chkChecklists)
        Me.Controls.Add(Me.rtbLog)
        Me.Controls.Add(Me.btnSelectDir)
        Me.Controls.Add(Me.lblNetworkDir)
        Me.Controls.Add(Me.btnPrintChecklists)
        Me.Controls.Add(Me.btnLANUpdate)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.tvChecklists)
        Me.Controls.Add(Me.ProgressBar2)
        Me.Controls.Add(Me.lblProgress2)
        Me.Controls.Add(Me.lblProgress1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.txtSubDirectory)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtUserName)
        Me.Controls.Add(Me.txtFTPSite)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnUpload)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmFTP"
        Me.Text = "Upload files to FTP Site"
        Me.ResumeLayout(False)

    End Sub
End Class
