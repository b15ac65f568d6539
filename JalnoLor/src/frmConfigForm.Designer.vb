Partial Class frmConfigForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnDone As System.Windows.Forms.Button
    Friend WithEvents chkMultipleCopies As System.Windows.Forms.CheckBox
    Friend WithEvents chkLandscape As System.Windows.Forms.CheckBox
    Friend WithEvents btnMoveUp As System.Windows.Forms.Button
    Friend WithEvents UpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents LeftRight As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnMoveDown As System.Windows.Forms.Button
    Friend WithEvents btnMoveLeft As System.Windows.Forms.Button
    Friend WithEvents btnMoveRight As System.Windows.Forms.Button
    Friend WithEvents NUDScale As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnScale As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkRequired As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAutoAdd As System.Windows.Forms.CheckBox
    Friend WithEvents txtFilename As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDatafieldIndex As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtEmailAddresses As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboZoom As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkCopyFromLastPage As System.Windows.Forms.CheckBox
    Friend WithEvents txtTableName As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtXMLTags As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtDefaultFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtDefaultSubFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtFormName As System.Windows.Forms.TextBox
    Friend WithEvents chkUseName As System.Windows.Forms.CheckBox
    Friend WithEvents chkImportForm As System.Windows.Forms.CheckBox
    Friend WithEvents chkLockDesign As System.Windows.Forms.CheckBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chkMultipleCopies = New System.Windows.Forms.CheckBox
        Me.btnDone = New System.Windows.Forms.Button
        Me.chkLandscape = New System.Windows.Forms.CheckBox
        Me.btnMoveUp = New System.Windows.Forms.Button
        Me.UpDown = New System.Windows.Forms.NumericUpDown
        Me.LeftRight = New System.Windows.Forms.NumericUpDown
        Me.btnMoveDown = New System.Windows.Forms.Button
        Me.btnMoveLeft = New System.Windows.Forms.Button
        Me.btnMoveRight = New System.Windows.Forms.Button
        Me.NUDScale = New System.Windows.Forms.NumericUpDown
        Me.btnScale = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkRequired = New System.Windows.Forms.CheckBox
        Me.ChkAutoAdd = New System.Windows.Forms.CheckBox
        Me.txtFilename = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDatafieldIndex = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtEmailAddresses = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboZoom = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.chkCopyFromLastPage = New System.Windows.Forms.CheckBox
        Me.txtTableName = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtXMLTags = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.chkLockDesign = New System.Windows.Forms.CheckBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtDefaultFolder = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtDefaultSubFolder = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtFormName = New System.Windows.Forms.TextBox
        Me.chkUseName = New System.Windows.Forms.CheckBox
        Me.chkImportForm = New System.Windows.Forms.CheckBox
        CType(Me.UpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDScale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkMultipleCopies
        '
        Me.chkMultipleCopies.Location = New System.Drawing.Point(404, 133)
        Me.chkMultipleCopies.Name = "chkMultipleCopies"
        Me.chkMultipleCopies.Size = New System.Drawing.Size(168, 24)
        Me.chkMultipleCopies.TabIndex = 1
        Me.chkMultipleCopies.Text = "Multiple Copies in the report"
        Me.chkMultipleCopies.Visible = False
        '
        'btnDone
        '
        Me.btnDone.Location = New System.Drawing.Point(272, 511)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(114, 30)
        Me.btnDone.TabIndex = 2
        Me.btnDone.Text = "Save Configuration"
        '
        'chkLandscape
        '
        Me.chkLandscape.Location = New System.Drawing.Point(405, 158)
        Me.chkLandscape.Name = "chkLandscape"
        Me.chkLandscape.Size = New System.Drawing.Size(172, 19)
        Me.chkLandscape.TabIndex = 3
        Me.chkLandscape.Text = "Landscape Form"
        Me.chkLandscape.Visible = False
        '
        'btnMoveUp
        '
        Me.btnMoveUp.Location = New System.Drawing.Point(283, 6)
        Me.btnMoveUp.Name = "btnMoveUp"
        Me.btnMoveUp.Size = New System.Drawing.Size(104, 24)
        Me.btnMoveUp.TabIndex = 4
        Me.btnMoveUp.Text = "Move All Up"
        '
        'UpDown
        '
        Me.UpDown.Location = New System.Drawing.Point(332, 35)
        Me.UpDown.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.UpDown.Name = "UpDown"
        Me.UpDown.Size = New System.Drawing.Size(55, 20)
        Me.UpDown.TabIndex = 5
        '
        'LeftRight
        '
        Me.LeftRight.Location = New System.Drawing.Point(185, 112)
        Me.LeftRight.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.LeftRight.Name = "LeftRight"
        Me.LeftRight.Size = New System.Drawing.Size(92, 20)
        Me.LeftRight.TabIndex = 6
        '
        'btnMoveDown
        '
        Me.btnMoveDown.Location = New System.Drawing.Point(282, 64)
        Me.btnMoveDown.Name = "btnMoveDown"
        Me.btnMoveDown.Size = New System.Drawing.Size(105, 24)
        Me.btnMoveDown.TabIndex = 7
        Me.btnMoveDown.Text = "Move All Down"
        '
        'btnMoveLeft
        '
        Me.btnMoveLeft.Location = New System.Drawing.Point(9, 112)
        Me.btnMoveLeft.Name = "btnMoveLeft"
        Me.btnMoveLeft.Size = New System.Drawing.Size(104, 24)
        Me.btnMoveLeft.TabIndex = 8
        Me.btnMoveLeft.Text = "Move All Left"
        '
        'btnMoveRight
        '
        Me.btnMoveRight.Location = New System.Drawing.Point(283, 111)
        Me.btnMoveRight.Name = "btnMoveRight"
        Me.btnMoveRight.Size = New System.Drawing.Size(104, 24)
        Me.btnMoveRight.TabIndex = 9
        Me.btnMoveRight.Text = "Move All Right"
        '
        'NUDScale
        '
        Me.NUDScale.Location = New System.Drawing.Point(133, 78)
        Me.NUDScale.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.NUDScale.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NUDScale.Name = "NUDScale"
        Me.NUDScale.Size = New System.Drawing.Size(78, 20)
        Me.NUDScale.TabIndex = 10
        Me.NUDScale.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'btnScale
        '
        Me.btnScale.Location = New System.Drawing.Point(10, 75)
        Me.btnScale.Name = "btnScale"
        Me.btnScale.Size = New System.Drawing.Size(103, 24)
        Me.btnScale.TabIndex = 11
        Me.btnScale.Text = "Scale Form"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(214, 79)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 26)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "%"
        '
        'chkRequired
        '
        Me.chkRequired.Location = New System.Drawing.Point(405, 182)
        Me.chkRequired.Name = "chkRequired"
        Me.chkRequired.Size = New System.Drawing.Size(137, 19)
        Me.chkRequired.TabIndex = 13
        Me.chkRequired.Text = "Required Form"
        Me.chkRequired.Visible = False
        '
        'ChkAutoAdd
        '
        Me.ChkAutoAdd.Location = New System.Drawing.Point(403, 205)
        Me.ChkAutoAdd.Name = "ChkAutoAdd"
        Me.ChkAutoAdd.Size = New System.Drawing.Size(137, 19)
        Me.ChkAutoAdd.TabIndex = 14
        Me.ChkAutoAdd.Text = "Auto Add to Binder"
        Me.ChkAutoAdd.Visible = False
        '
        'txtFilename
        '
        Me.txtFilename.Location = New System.Drawing.Point(9, 260)
        Me.txtFilename.Name = "txtFilename"
        Me.txtFilename.Size = New System.Drawing.Size(128, 20)
        Me.txtFilename.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(9, 242)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(149, 18)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Default File Name"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(145, 262)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 17)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "+"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(161, 240)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(211, 16)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Extra text from Data Entry Field (Index) "
        '
        'txtDatafieldIndex
        '
        Me.txtDatafieldIndex.Location = New System.Drawing.Point(161, 260)
        Me.txtDatafieldIndex.Name = "txtDatafieldIndex"
        Me.txtDatafieldIndex.Size = New System.Drawing.Size(227, 20)
        Me.txtDatafieldIndex.TabIndex = 19
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(4, 584)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(167, 15)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Email addresses to send to"
        Me.Label5.Visible = False
        '
        'txtEmailAddresses
        '
        Me.txtEmailAddresses.Location = New System.Drawing.Point(1, 602)
        Me.txtEmailAddresses.Name = "txtEmailAddresses"
        Me.txtEmailAddresses.Size = New System.Drawing.Size(420, 20)
        Me.txtEmailAddresses.TabIndex = 21
        Me.txtEmailAddresses.Visible = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(107, 16)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Default Zoom Level"
        '
        'cboZoom
        '
        Me.cboZoom.Items.AddRange(New Object() {"50%", "75%", "100%", "125%", "150%", "175%", "200%", "225%", "250%", "300%", "400%", "500%"})
        Me.cboZoom.Location = New System.Drawing.Point(118, 46)
        Me.cboZoom.Name = "cboZoom"
        Me.cboZoom.Size = New System.Drawing.Size(65, 21)
        Me.cboZoom.TabIndex = 24
        Me.cboZoom.Text = "125%"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(266, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 27)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "# of Pixels to Move"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(118, 111)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 37)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "# of Pixels to Move"
        '
        'chkCopyFromLastPage
        '
        Me.chkCopyFromLastPage.Location = New System.Drawing.Point(7, 549)
        Me.chkCopyFromLastPage.Name = "chkCopyFromLastPage"
        Me.chkCopyFromLastPage.Size = New System.Drawing.Size(379, 30)
        Me.chkCopyFromLastPage.TabIndex = 27
        Me.chkCopyFromLastPage.Text = "Copy Data from last Form ( Use same Field Name to link the fields together)"
        Me.chkCopyFromLastPage.Visible = False
        '
        'txtTableName
        '
        Me.txtTableName.Location = New System.Drawing.Point(6, 309)
        Me.txtTableName.Name = "txtTableName"
        Me.txtTableName.Size = New System.Drawing.Size(159, 20)
        Me.txtTableName.TabIndex = 29
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(9, 290)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(137, 15)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "XML Export Table Name"
        '
        'txtXMLTags
        '
        Me.txtXMLTags.Location = New System.Drawing.Point(332, 309)
        Me.txtXMLTags.Name = "txtXMLTags"
        Me.txtXMLTags.Size = New System.Drawing.Size(55, 20)
        Me.txtXMLTags.TabIndex = 30
        Me.txtXMLTags.Visible = False
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(329, 291)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(137, 15)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "User Defined XML Tags"
        Me.Label10.Visible = False
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(115, 352)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(272, 20)
        Me.txtPassword.TabIndex = 32
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(118, 334)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(270, 15)
        Me.Label11.TabIndex = 33
        Me.Label11.Text = "Password to modify the design of the form (Optional)"
        '
        'chkLockDesign
        '
        Me.chkLockDesign.Location = New System.Drawing.Point(11, 339)
        Me.chkLockDesign.Name = "chkLockDesign"
        Me.chkLockDesign.Size = New System.Drawing.Size(89, 32)
        Me.chkLockDesign.TabIndex = 34
        Me.chkLockDesign.Text = "Lock the form design"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(10, 397)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(256, 95)
        Me.ListBox1.TabIndex = 35
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 381)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(92, 13)
        Me.Label12.TabIndex = 36
        Me.Label12.Text = "Linked Sub Forms"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(272, 397)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(115, 24)
        Me.Button1.TabIndex = 37
        Me.Button1.Text = "Add Sub Forms"
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(273, 427)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(115, 27)
        Me.Button2.TabIndex = 38
        Me.Button2.Text = "Remove Sub Form"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(10, 496)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(246, 53)
        Me.Label13.TabIndex = 39
        Me.Label13.Text = "Note: To copy data from form to form use same field names and choose the ""Import" & _
            "/Export"" option in the designer to link the fields together."
        '
        'txtDefaultFolder
        '
        Me.txtDefaultFolder.Location = New System.Drawing.Point(13, 209)
        Me.txtDefaultFolder.Name = "txtDefaultFolder"
        Me.txtDefaultFolder.Size = New System.Drawing.Size(163, 20)
        Me.txtDefaultFolder.TabIndex = 40
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(11, 188)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(171, 18)
        Me.Label14.TabIndex = 41
        Me.Label14.Text = "Default Folder Name (Field Index)"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(191, 188)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(196, 18)
        Me.Label15.TabIndex = 42
        Me.Label15.Text = "Default SubFolder Name (Field Index)"
        '
        'txtDefaultSubFolder
        '
        Me.txtDefaultSubFolder.Location = New System.Drawing.Point(196, 209)
        Me.txtDefaultSubFolder.Name = "txtDefaultSubFolder"
        Me.txtDefaultSubFolder.Size = New System.Drawing.Size(189, 20)
        Me.txtDefaultSubFolder.TabIndex = 43
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(183, 144)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(106, 13)
        Me.Label16.TabIndex = 44
        Me.Label16.Text = "Form Size (In Inches)"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(183, 161)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(35, 13)
        Me.Label17.TabIndex = 45
        Me.Label17.Text = "Width"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(290, 161)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(38, 13)
        Me.Label18.TabIndex = 46
        Me.Label18.Text = "Height"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(227, 160)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(57, 20)
        Me.TextBox1.TabIndex = 47
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(331, 158)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(53, 20)
        Me.TextBox2.TabIndex = 48
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 144)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(133, 13)
        Me.Label19.TabIndex = 49
        Me.Label19.Text = "Form Name (or Field Index)"
        '
        'txtFormName
        '
        Me.txtFormName.Location = New System.Drawing.Point(12, 160)
        Me.txtFormName.Name = "txtFormName"
        Me.txtFormName.Size = New System.Drawing.Size(164, 20)
        Me.txtFormName.TabIndex = 50
        '
        'chkUseName
        '
        Me.chkUseName.Location = New System.Drawing.Point(171, 303)
        Me.chkUseName.Name = "chkUseName"
        Me.chkUseName.Size = New System.Drawing.Size(211, 32)
        Me.chkUseName.TabIndex = 51
        Me.chkUseName.Text = "Use ""Name"" Attrbute instead of ""Field"""
        '
        'chkImportForm
        '
        Me.chkImportForm.Location = New System.Drawing.Point(14, 9)
        Me.chkImportForm.Name = "chkImportForm"
        Me.chkImportForm.Size = New System.Drawing.Size(257, 23)
        Me.chkImportForm.TabIndex = 52
        Me.chkImportForm.Text = "Set as an Import Form to populate other forms"
        Me.chkImportForm.Visible = False
        '
        'frmConfigForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(395, 549)
        Me.Controls.Add(Me.chkImportForm)
        Me.Controls.Add(Me.chkUseName)
        Me.Controls.Add(Me.txtFormName)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtDefaultSubFolder)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtDefaultFolder)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.chkLockDesign)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtXMLTags)
        Me.Controls.Add(Me.txtTableName)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.cboZoom)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtEmailAddresses)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtDatafieldIndex)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtFilename)
        Me.Controls.Add(Me.ChkAutoAdd)
        Me.Controls.Add(Me.chkRequired)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.NUDScale)
        Me.Controls.Add(Me.btnScale)
        Me.Controls.Add(Me.btnMoveRight)
        Me.Controls.Add(Me.btnMoveLeft)
        Me.Controls.Add(Me.btnMoveDown)
        Me.Controls.Add(Me.LeftRight)
        Me.Controls.Add(Me.UpDown)
        Me.Controls.Add(Me.btnMoveUp)
        Me.Controls.Add(Me.chkLandscape)
        Me.Controls.Add(Me.chkMultipleCopies)
        Me.Controls.Add(Me.chkCopyFromLastPage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmConfigForm"
        Me.Text = "Configure the form"
        CType(Me.UpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDScale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
