Partial Class Toolbox6
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Toolbox6))
        Me.Label2.Size = New System.Drawing.Size(134, 18)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Master Index Table #"
        Me.txtmasterForms.Location = New System.Drawing.Point(138, 72)
        Me.txtmasterForms.Multiline = True
        Me.txtmasterForms.Name = "txtmasterForms"
        Me.txtmasterForms.Size = New System.Drawing.Size(77, 24)
        Me.txtmasterForms.TabIndex = 25
        Me.Label13.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label13.Location = New System.Drawing.Point(10, 76)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(127, 17)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Forms to Display"
        Me.gbInvisible.Controls.Add(Me.Label3)
        Me.gbInvisible.Controls.Add(Me.txtFormula2)
        Me.gbInvisible.Controls.Add(Me.txtInvisibleDataValue)
        Me.gbInvisible.Location = New System.Drawing.Point(582, 240)
        Me.gbInvisible.Name = "gbInvisible"
        Me.gbInvisible.Size = New System.Drawing.Size(238, 115)
        Me.gbInvisible.TabIndex = 134
        Me.gbInvisible.TabStop = False
        Me.gbInvisible.Text = "Invisible Data Value"
        Me.gbInvisible.Visible = False
        Me.Label3.Location = New System.Drawing.Point(10, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 19)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Default Value"
        Me.txtFormula2.Location = New System.Drawing.Point(7, 65)
        Me.txtFormula2.Multiline = True
        Me.txtFormula2.Name = "txtFormula2"
        Me.txtFormula2.Size = New System.Drawing.Size(222, 37)
        Me.txtFormula2.TabIndex = 1
        Me.txtFormula2.Visible = False
        Me.txtInvisibleDataValue.Location = New System.Drawing.Point(10, 37)
        Me.txtInvisibleDataValue.Name = "txtInvisibleDataValue"
        Me.txtInvisibleDataValue.Size = New System.Drawing.Size(222, 20)
        Me.txtInvisibleDataValue.TabIndex = 0
        Me.Label46.Location = New System.Drawing.Point(473, 122)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(79, 39)
        Me.Label46.TabIndex = 184
        Me.Label46.Text = "Validation Message"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Panel2.Controls.Add(Me.Label126)
        Me.Panel2.Controls.Add(Me.txtDataX)
        Me.Panel2.Controls.Add(Me.txtDataH)
        Me.Panel2.Controls.Add(Me.txtDataW)
        Me.Panel2.Controls.Add(Me.txtDataY)
        Me.Panel2.Controls.Add(Me.lblY)
        Me.Panel2.Controls.Add(Me.lblX)
        Me.Panel2.Controls.Add(Me.lblH)
        Me.Panel2.Controls.Add(Me.lblW)
        Me.Panel2.Controls.Add(Me.btnDataH)
        Me.Panel2.Controls.Add(Me.btnDataW)
        Me.Panel2.Controls.Add(Me.btnDataY)
        Me.Panel2.Controls.Add(Me.btnDataX)
        Me.Panel2.Location = New System.Drawing.Point(718, 2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(158, 115)
        Me.Panel2.TabIndex = 173
        Me.Label126.Location = New System.Drawing.Point(10, 0)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(115, 15)
        Me.Label126.TabIndex = 113
        Me.Label126.Text = "Group Alignment"
        Me.txtDataX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataX.Location = New System.Drawing.Point(28, 17)
        Me.txtDataX.Name = "txtDataX"
        Me.txtDataX.Size = New System.Drawing.Size(58, 20)
        Me.txtDataX.TabIndex = 97
        Me.txtDataX.Text = "0"
        Me.txtDataH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataH.Location = New System.Drawing.Point(28, 87)
        Me.txtDataH.Name = "txtDataH"
        Me.txtDataH.Size = New System.Drawing.Size(58, 20)
        Me.txtDataH.TabIndex = 103
        Me.txtDataH.Text = "0"
        Me.txtDataW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataW.Location = New System.Drawing.Point(28, 63)
        Me.txtDataW.Name = "txtDataW"
        Me.txtDataW.Size = New System.Drawing.Size(58, 20)
        Me.txtDataW.TabIndex = 101
        Me.txtDataW.Text = "0"
        Me.txtDataY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataY.Location = New System.Drawing.Point(28, 40)
        Me.txtDataY.Name = "txtDataY"
        Me.txtDataY.Size = New System.Drawing.Size(58, 20)
        Me.txtDataY.TabIndex = 99
        Me.txtDataY.Text = "0"
        Me.lblY.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblY.Location = New System.Drawing.Point(6, 45)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(17, 16)
        Me.lblY.TabIndex = 98
        Me.lblY.Text = "Y"
        Me.lblX.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblX.Location = New System.Drawing.Point(6, 22)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(17, 16)
        Me.lblX.TabIndex = 96
        Me.lblX.Text = "X"
        Me.lblH.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblH.Location = New System.Drawing.Point(6, 91)
        Me.lblH.Name = "lblH"
        Me.lblH.Size = New System.Drawing.Size(17, 16)
        Me.lblH.TabIndex = 102
        Me.lblH.Text = "H"
        Me.lblW.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblW.Location = New System.Drawing.Point(5, 68)
        Me.lblW.Name = "lblW"
        Me.lblW.Size = New System.Drawing.Size(17, 16)
        Me.lblW.TabIndex = 100
        Me.lblW.Text = "W"
        Me.btnDataH.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDataH.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDataH.Location = New System.Drawing.Point(86, 87)
        Me.btnDataH.Name = "btnDataH"
        Me.btnDataH.Size = New System.Drawing.Size(65, 23)
        Me.btnDataH.TabIndex = 112
        Me.btnDataH.Text = "Update H"
        Me.btnDataW.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDataW.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDataW.Location = New System.Drawing.Point(86, 63)
        Me.btnDataW.Name = "btnDataW"
        Me.btnDataW.Size = New System.Drawing.Size(65, 24)
        Me.btnDataW.TabIndex = 111
        Me.btnDataW.Text = "Update W"
        Me.btnDataY.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDataY.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDataY.Location = New System.Drawing.Point(86, 40)
        Me.btnDataY.Name = "btnDataY"
        Me.btnDataY.Size = New System.Drawing.Size(65, 23)
        Me.btnDataY.TabIndex = 110
        Me.btnDataY.Text = "Update Y"
        Me.btnDataX.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDataX.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDataX.Location = New System.Drawing.Point(86, 17)
        Me.btnDataX.Name = "btnDataX"
        Me.btnDataX.Size = New System.Drawing.Size(65, 23)
        Me.btnDataX.TabIndex = 109
        Me.btnDataX.Text = "Update X"
        Me.chkAuto.Checked = True
        Me.chkAuto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAuto.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAuto.ForeColor = System.Drawing.Color.Black
        Me.chkAuto.Location = New System.Drawing.Point(202, 46)
        Me.chkAuto.Name = "chkAuto"
        Me.chkAuto.Size = New System.Drawing.Size(67, 29)
        Me.chkAuto.TabIndex = 144
        Me.chkAuto.Text = "Auto Select"
        Me.gbCreateFields.Controls.Add(Me.CheckBox2)
        Me.gbCreateFields.Controls.Add(Me.CheckBox1)
        Me.gbCreateFields.Location = New System.Drawing.Point(718, 9)
        Me.gbCreateFields.Name = "gbCreateFields"
        Me.gbCreateFields.Size = New System.Drawing.Size(158, 93)
        Me.gbCreateFields.TabIndex = 180
        Me.gbCreateFields.TabStop = False
        Me.gbCreateFields.Text = "Creation Options"
        Me.gbCreateFields.Visible = False
        Me.CheckBox2.Location = New System.Drawing.Point(10, 46)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(134, 37)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Text = "Use Captions for Field Names"
        Me.CheckBox1.Location = New System.Drawing.Point(10, 18)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(144, 28)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Captions on the left"
        Me.gbAliasEditor.Controls.Add(Me.Label44)
        Me.gbAliasEditor.Controls.Add(Me.txtTextLocation)
        Me.gbAliasEditor.Controls.Add(Me.Label38)
        Me.gbAliasEditor.Controls.Add(Me.txtReplace)
        Me.gbAliasEditor.Controls.Add(Me.Label24)
        Me.gbAliasEditor.Controls.Add(Me.btnReplace)
        Me.gbAliasEditor.Controls.Add(Me.txtSearch)
        Me.gbAliasEditor.Location = New System.Drawing.Point(719, 0)
        Me.gbAliasEditor.Name = "gbAliasEditor"
        Me.gbAliasEditor.Size = New System.Drawing.Size(163, 115)
        Me.gbAliasEditor.TabIndex = 181
        Me.gbAliasEditor.TabStop = False
        Me.gbAliasEditor.Text = "Field Name Editor"
        Me.gbAliasEditor.Visible = False
        Me.Label44.Location = New System.Drawing.Point(96, 18)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(58, 19)
        Me.Label44.TabIndex = 8
        Me.Label44.Text = "Location"
        Me.txtTextLocation.Location = New System.Drawing.Point(96, 37)
        Me.txtTextLocation.Name = "txtTextLocation"
        Me.txtTextLocation.Size = New System.Drawing.Size(58, 20)
        Me.txtTextLocation.TabIndex = 7
        Me.Label38.Location = New System.Drawing.Point(86, 55)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(68, 28)
        Me.Label38.TabIndex = 6
        Me.Label38.Text = "Replace Text"
        Me.txtReplace.Location = New System.Drawing.Point(86, 87)
        Me.txtReplace.Name = "txtReplace"
        Me.txtReplace.Size = New System.Drawing.Size(68, 20)
        Me.txtReplace.TabIndex = 5
        Me.Label24.Location = New System.Drawing.Point(10, 55)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(67, 28)
        Me.Label24.TabIndex = 4
        Me.Label24.Text = "Search Text"
        Me.btnReplace.Location = New System.Drawing.Point(10, 18)
        Me.btnReplace.Name = "btnReplace"
        Me.btnReplace.Size = New System.Drawing.Size(76, 28)
        Me.btnReplace.TabIndex = 3
        Me.btnReplace.Text = "Replace "
        Me.txtSearch.Location = New System.Drawing.Point(10, 87)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(67, 20)
        Me.txtSearch.TabIndex = 2
        Me.Label62.Location = New System.Drawing.Point(-2, 28)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(46, 19)
        Me.Label62.TabIndex = 193
        Me.Label62.Text = "Name"
        Me.Label10.Location = New System.Drawing.Point(-6, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(38, 15)
        Me.Label10.TabIndex = 142
        Me.Label10.Text = "Field"
        Me.GBCombo.Controls.Add(Me.rbSpace)
        Me.GBCombo.Controls.Add(Me.rbComma)
        Me.GBCombo.Controls.Add(Me.rbCRLF)
        Me.GBCombo.Controls.Add(Me.GroupBox4)
        Me.GBCombo.Controls.Add(Me.chkMultiSelect)
        Me.GBCombo.Controls.Add(Me.txtText)
        Me.GBCombo.Controls.Add(Me.Label30)
        Me.GBCombo.Controls.Add(Me.txtCode2)
        Me.GBCombo.Controls.Add(Me.Label29)
        Me.GBCombo.Controls.Add(Me.txtCode1)
        Me.GBCombo.Controls.Add(Me.Label28)
        Me.GBCombo.Controls.Add(Me.GroupBox7)
        Me.GBCombo.Controls.Add(Me.cboPicklistStatic)
        Me.GBCombo.Controls.Add(Me.chkEnableOther)
        Me.GBCombo.Controls.Add(Me.Button1)
        Me.GBCombo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GBCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBCombo.Location = New System.Drawing.Point(436, 0)
        Me.GBCombo.Name = "GBCombo"
        Me.GBCombo.Size = New System.Drawing.Size(277, 119)
        Me.GBCombo.TabIndex = 90
        Me.GBCombo.TabStop = False
        Me.GBCombo.Text = "Pick List"
        Me.rbSpace.AutoSize = True
        Me.rbSpace.Location = New System.Drawing.Point(5, 97)
        Me.rbSpace.Name = "rbSpace"
        Me.rbSpace.Size = New System.Drawing.Size(56, 17)
        Me.rbSpace.TabIndex = 36
        Me.rbSpace.Text = "Space"
        Me.ToolTip1.SetToolTip(Me.rbSpace, "Insert a ""Space"" between items when selecting multiple items.")
        Me.rbSpace.UseVisualStyleBackColor = True
        Me.rbComma.AutoSize = True
        Me.rbComma.Location = New System.Drawing.Point(5, 78)
        Me.rbComma.Name = "rbComma"
        Me.rbComma.Size = New System.Drawing.Size(60, 17)
        Me.rbComma.TabIndex = 35
        Me.rbComma.Text = "Comma"
        Me.ToolTip1.SetToolTip(Me.rbComma, "Insert a ""Comma"" between items when selecting multiple items.")
        Me.rbComma.UseVisualStyleBackColor = True
        Me.rbCRLF.AutoSize = True
        Me.rbCRLF.Checked = True
        Me.rbCRLF.Location = New System.Drawing.Point(5, 60)
        Me.rbCRLF.Name = "rbCRLF"
        Me.rbCRLF.Size = New System.Drawing.Size(52, 17)
        Me.rbCRLF.TabIndex = 34
        Me.rbCRLF.TabStop = True
        Me.rbCRLF.Text = "CRLF"
        Me.ToolTip1.SetToolTip(Me.rbCRLF, "Insert a ""Carriage Return/Line Feed"" between items when selecting multiple items.")
        Me.rbCRLF.UseVisualStyleBackColor = True
        Me.GroupBox4.Controls.Add(Me.chkDisplayCode)
        Me.GroupBox4.Controls.Add(Me.chkDisplayText)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(77, 60)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(77, 55)
        Me.GroupBox4.TabIndex = 26
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Drop Down"
        Me.chkDisplayCode.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisplayCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDisplayCode.Location = New System.Drawing.Point(10, 16)
        Me.chkDisplayCode.Name = "chkDisplayCode"
        Me.chkDisplayCode.Size = New System.Drawing.Size(57, 19)
        Me.chkDisplayCode.TabIndex = 13
        Me.chkDisplayCode.Text = "Code"
        Me.chkDisplayText.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisplayText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDisplayText.Location = New System.Drawing.Point(10, 33)
        Me.chkDisplayText.Name = "chkDisplayText"
        Me.chkDisplayText.Size = New System.Drawing.Size(57, 19)
        Me.chkDisplayText.TabIndex = 14
        Me.chkDisplayText.Text = "Text"
        Me.chkMultiSelect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMultiSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMultiSelect.Location = New System.Drawing.Point(1, 40)
        Me.chkMultiSelect.Name = "chkMultiSelect"
        Me.chkMultiSelect.Size = New System.Drawing.Size(99, 19)
        Me.chkMultiSelect.TabIndex = 15
        Me.chkMultiSelect.Text = "Multi-Select"
        Me.ToolTip1.SetToolTip(Me.chkMultiSelect, "Allow multiple selections in the box.")
        Me.txtText.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtText.Location = New System.Drawing.Point(233, 95)
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(31, 18)
        Me.txtText.TabIndex = 33
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(231, 80)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(39, 19)
        Me.Label30.TabIndex = 32
        Me.Label30.Text = "Text"
        Me.txtCode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode2.Location = New System.Drawing.Point(233, 60)
        Me.txtCode2.Name = "txtCode2"
        Me.txtCode2.Size = New System.Drawing.Size(31, 18)
        Me.txtCode2.TabIndex = 31
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(229, 45)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(48, 18)
        Me.Label29.TabIndex = 30
        Me.Label29.Text = "Code2"
        Me.txtCode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode1.Location = New System.Drawing.Point(233, 24)
        Me.txtCode1.Name = "txtCode1"
        Me.txtCode1.Size = New System.Drawing.Size(31, 18)
        Me.txtCode1.TabIndex = 29
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(229, 9)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(48, 18)
        Me.Label28.TabIndex = 28
        Me.Label28.Text = "Code1"
        Me.GroupBox7.Controls.Add(Me.chkFormCode)
        Me.GroupBox7.Controls.Add(Me.chkFormText)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(156, 60)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(74, 55)
        Me.GroupBox7.TabIndex = 27
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Form"
        Me.chkFormCode.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkFormCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFormCode.Location = New System.Drawing.Point(10, 16)
        Me.chkFormCode.Name = "chkFormCode"
        Me.chkFormCode.Size = New System.Drawing.Size(64, 19)
        Me.chkFormCode.TabIndex = 22
        Me.chkFormCode.Text = "Code"
        Me.chkFormText.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkFormText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFormText.Location = New System.Drawing.Point(10, 33)
        Me.chkFormText.Name = "chkFormText"
        Me.chkFormText.Size = New System.Drawing.Size(61, 19)
        Me.chkFormText.TabIndex = 23
        Me.chkFormText.Text = "Text"
        Me.cboPicklistStatic.DropDownWidth = 175
        Me.cboPicklistStatic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPicklistStatic.ItemHeight = 13
        Me.cboPicklistStatic.Location = New System.Drawing.Point(6, 16)
        Me.cboPicklistStatic.MaxDropDownItems = 20
        Me.cboPicklistStatic.Name = "cboPicklistStatic"
        Me.cboPicklistStatic.Size = New System.Drawing.Size(182, 21)
        Me.cboPicklistStatic.TabIndex = 7
        Me.chkEnableOther.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEnableOther.Location = New System.Drawing.Point(100, 41)
        Me.chkEnableOther.Name = "chkEnableOther"
        Me.chkEnableOther.Size = New System.Drawing.Size(133, 19)
        Me.chkEnableOther.TabIndex = 21
        Me.chkEnableOther.Text = "Allow new entrys"
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(194, 17)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(28, 22)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "..."
        Me.PanelLines.Controls.Add(Me.gbShapes)
        Me.PanelLines.Controls.Add(Me.PanelHorizontalLines)
        Me.PanelLines.Controls.Add(Me.gbLineLocation)
        Me.PanelLines.Controls.Add(Me.rbVLine)
        Me.PanelLines.Controls.Add(Me.rbDiagonalLine)
        Me.PanelLines.Controls.Add(Me.rbHLine)
        Me.PanelLines.Controls.Add(Me.GroupBox9)
        Me.PanelLines.Controls.Add(Me.Label117)
        Me.PanelLines.Controls.Add(Me.txtLineWidth)
        Me.PanelLines.Controls.Add(Me.cboLineStyle)
        Me.PanelLines.Controls.Add(Me.Label4)
        Me.PanelLines.Controls.Add(Me.PanelVertLines)
        Me.PanelLines.Controls.Add(Me.gbFormatLines)
        Me.PanelLines.Controls.Add(Me.gbRectLocation)
        Me.PanelLines.Controls.Add(Me.chkDoNotPrintShape)
        Me.PanelLines.Location = New System.Drawing.Point(63, 1)
        Me.PanelLines.Name = "PanelLines"
        Me.PanelLines.Size = New System.Drawing.Size(845, 295)
        Me.PanelLines.TabIndex = 186
        Me.gbShapes.Controls.Add(Me.chkAutoFillToLines)
        Me.gbShapes.Controls.Add(Me.rbRoundRect)
        Me.gbShapes.Controls.Add(Me.btnMakeBorder)
        Me.gbShapes.Controls.Add(Me.rbStar)
        Me.gbShapes.Controls.Add(Me.rbOval)
        Me.gbShapes.Controls.Add(Me.chkPolygon)
        Me.gbShapes.Controls.Add(Me.RadioButton2)
        Me.gbShapes.Controls.Add(Me.rbPolyLine)
        Me.gbShapes.Controls.Add(Me.chkFillShape)
        Me.gbShapes.Location = New System.Drawing.Point(340, 146)
        Me.gbShapes.Name = "gbShapes"
        Me.gbShapes.Size = New System.Drawing.Size(322, 143)
        Me.gbShapes.TabIndex = 158
        Me.gbShapes.TabStop = False
        Me.gbShapes.Text = "Shapes"
        Me.gbShapes.Visible = False
        Me.chkAutoFillToLines.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAutoFillToLines.Location = New System.Drawing.Point(10, 42)
        Me.chkAutoFillToLines.Name = "chkAutoFillToLines"
        Me.chkAutoFillToLines.Size = New System.Drawing.Size(132, 21)
        Me.chkAutoFillToLines.TabIndex = 164
        Me.chkAutoFillToLines.Text = "Auto Fill to Lines"
        Me.rbRoundRect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbRoundRect.Location = New System.Drawing.Point(160, 30)
        Me.rbRoundRect.Name = "rbRoundRect"
        Me.rbRoundRect.Size = New System.Drawing.Size(150, 22)
        Me.rbRoundRect.TabIndex = 163
        Me.rbRoundRect.Text = " Rounded Rectangle"
        Me.btnMakeBorder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnMakeBorder.Location = New System.Drawing.Point(5, 83)
        Me.btnMakeBorder.Name = "btnMakeBorder"
        Me.btnMakeBorder.Size = New System.Drawing.Size(127, 50)
        Me.btnMakeBorder.TabIndex = 162
        Me.btnMakeBorder.Text = "Make Outside Border Rectangle"
        Me.rbStar.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbStar.Location = New System.Drawing.Point(160, 92)
        Me.rbStar.Name = "rbStar"
        Me.rbStar.Size = New System.Drawing.Size(58, 22)
        Me.rbStar.TabIndex = 161
        Me.rbStar.Text = "Star"
        Me.rbOval.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbOval.Location = New System.Drawing.Point(160, 72)
        Me.rbOval.Name = "rbOval"
        Me.rbOval.Size = New System.Drawing.Size(60, 21)
        Me.rbOval.TabIndex = 160
        Me.rbOval.Text = "Oval"
        Me.chkPolygon.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkPolygon.Location = New System.Drawing.Point(160, 51)
        Me.chkPolygon.Name = "chkPolygon"
        Me.chkPolygon.Size = New System.Drawing.Size(79, 22)
        Me.chkPolygon.TabIndex = 159
        Me.chkPolygon.Text = "Polygon"
        Me.RadioButton2.Checked = True
        Me.RadioButton2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioButton2.Location = New System.Drawing.Point(160, 9)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(111, 22)
        Me.RadioButton2.TabIndex = 158
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Rectangle"
        Me.rbPolyLine.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbPolyLine.Location = New System.Drawing.Point(160, 113)
        Me.rbPolyLine.Name = "rbPolyLine"
        Me.rbPolyLine.Size = New System.Drawing.Size(139, 22)
        Me.rbPolyLine.TabIndex = 157
        Me.rbPolyLine.Text = "Connected Lines"
        Me.chkFillShape.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkFillShape.Location = New System.Drawing.Point(8, 18)
        Me.chkFillShape.Name = "chkFillShape"
        Me.chkFillShape.Size = New System.Drawing.Size(102, 22)
        Me.chkFillShape.TabIndex = 156
        Me.chkFillShape.Text = "Fill Shape"
        Me.PanelHorizontalLines.Controls.Add(Me.GroupBox6)
        Me.PanelHorizontalLines.Controls.Add(Me.GroupBox8)
        Me.PanelHorizontalLines.Location = New System.Drawing.Point(233, 0)
        Me.PanelHorizontalLines.Name = "PanelHorizontalLines"
        Me.PanelHorizontalLines.Size = New System.Drawing.Size(329, 143)
        Me.PanelHorizontalLines.TabIndex = 20
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.txtXCoordinateLeft)
        Me.GroupBox6.Controls.Add(Me.rbHLineCursorLeft)
        Me.GroupBox6.Controls.Add(Me.rbHLineXLeft)
        Me.GroupBox6.Controls.Add(Me.rbHLineSnapLeft)
        Me.GroupBox6.Location = New System.Drawing.Point(4, 2)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(140, 140)
        Me.GroupBox6.TabIndex = 16
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Left Side of Line"
        Me.Label19.Location = New System.Drawing.Point(28, 85)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(25, 21)
        Me.Label19.TabIndex = 18
        Me.Label19.Text = "X="
        Me.txtXCoordinateLeft.Enabled = False
        Me.txtXCoordinateLeft.Location = New System.Drawing.Point(55, 81)
        Me.txtXCoordinateLeft.Name = "txtXCoordinateLeft"
        Me.txtXCoordinateLeft.Size = New System.Drawing.Size(54, 20)
        Me.txtXCoordinateLeft.TabIndex = 17
        Me.rbHLineCursorLeft.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbHLineCursorLeft.Location = New System.Drawing.Point(4, 104)
        Me.rbHLineCursorLeft.Name = "rbHLineCursorLeft"
        Me.rbHLineCursorLeft.Size = New System.Drawing.Size(115, 30)
        Me.rbHLineCursorLeft.TabIndex = 16
        Me.rbHLineCursorLeft.Text = "Start line at  cursor location"
        Me.rbHLineXLeft.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbHLineXLeft.Location = New System.Drawing.Point(5, 47)
        Me.rbHLineXLeft.Name = "rbHLineXLeft"
        Me.rbHLineXLeft.Size = New System.Drawing.Size(133, 33)
        Me.rbHLineXLeft.TabIndex = 15
        Me.rbHLineXLeft.Text = "Start at a specific X Coordinate"
        Me.rbHLineSnapLeft.Checked = True
        Me.rbHLineSnapLeft.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbHLineSnapLeft.Location = New System.Drawing.Point(5, 15)
        Me.rbHLineSnapLeft.Name = "rbHLineSnapLeft"
        Me.rbHLineSnapLeft.Size = New System.Drawing.Size(131, 30)
        Me.rbHLineSnapLeft.TabIndex = 14
        Me.rbHLineSnapLeft.TabStop = True
        Me.rbHLineSnapLeft.Text = "Start at closest line to the left"
        Me.GroupBox8.Controls.Add(Me.Label106)
        Me.GroupBox8.Controls.Add(Me.chkSnapToRightLine)
        Me.GroupBox8.Controls.Add(Me.Label25)
        Me.GroupBox8.Controls.Add(Me.txtXCoordinateRight)
        Me.GroupBox8.Controls.Add(Me.rbHLineXRight)
        Me.GroupBox8.Controls.Add(Me.rbHLineSnapRight)
        Me.GroupBox8.Location = New System.Drawing.Point(149, 2)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(179, 140)
        Me.GroupBox8.TabIndex = 19
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Right Side of Line"
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.Location = New System.Drawing.Point(98, 89)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(83, 17)
        Me.Label106.TabIndex = 21
        Me.Label106.Text = "(Right Click)"
        Me.chkSnapToRightLine.Checked = True
        Me.chkSnapToRightLine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSnapToRightLine.Enabled = False
        Me.chkSnapToRightLine.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSnapToRightLine.Location = New System.Drawing.Point(24, 104)
        Me.chkSnapToRightLine.Name = "chkSnapToRightLine"
        Me.chkSnapToRightLine.Size = New System.Drawing.Size(150, 33)
        Me.chkSnapToRightLine.TabIndex = 20
        Me.chkSnapToRightLine.Text = "Get X coordinate of next line on right"
        Me.Label25.Location = New System.Drawing.Point(23, 87)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(23, 20)
        Me.Label25.TabIndex = 18
        Me.Label25.Text = "X="
        Me.txtXCoordinateRight.Enabled = False
        Me.txtXCoordinateRight.Location = New System.Drawing.Point(47, 83)
        Me.txtXCoordinateRight.Name = "txtXCoordinateRight"
        Me.txtXCoordinateRight.Size = New System.Drawing.Size(47, 20)
        Me.txtXCoordinateRight.TabIndex = 17
        Me.rbHLineXRight.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbHLineXRight.Location = New System.Drawing.Point(5, 48)
        Me.rbHLineXRight.Name = "rbHLineXRight"
        Me.rbHLineXRight.Size = New System.Drawing.Size(164, 34)
        Me.rbHLineXRight.TabIndex = 15
        Me.rbHLineXRight.Text = "End new line at X Coordinate"
        Me.rbHLineSnapRight.Checked = True
        Me.rbHLineSnapRight.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbHLineSnapRight.Location = New System.Drawing.Point(5, 16)
        Me.rbHLineSnapRight.Name = "rbHLineSnapRight"
        Me.rbHLineSnapRight.Size = New System.Drawing.Size(168, 32)
        Me.rbHLineSnapRight.TabIndex = 14
        Me.rbHLineSnapRight.TabStop = True
        Me.rbHLineSnapRight.Text = "End new line at closest line to the right"
        Me.gbLineLocation.Controls.Add(Me.btnUpdateY2)
        Me.gbLineLocation.Controls.Add(Me.txtLineY2)
        Me.gbLineLocation.Controls.Add(Me.Label11)
        Me.gbLineLocation.Controls.Add(Me.btnHLineX2)
        Me.gbLineLocation.Controls.Add(Me.btnHLineY)
        Me.gbLineLocation.Controls.Add(Me.Label80)
        Me.gbLineLocation.Controls.Add(Me.txtLineX)
        Me.gbLineLocation.Controls.Add(Me.txtLineX2)
        Me.gbLineLocation.Controls.Add(Me.Label82)
        Me.gbLineLocation.Controls.Add(Me.txtLineY)
        Me.gbLineLocation.Controls.Add(Me.Label83)
        Me.gbLineLocation.Controls.Add(Me.btnHLineX)
        Me.gbLineLocation.Location = New System.Drawing.Point(662, 2)
        Me.gbLineLocation.Name = "gbLineLocation"
        Me.gbLineLocation.Size = New System.Drawing.Size(173, 125)
        Me.gbLineLocation.TabIndex = 154
        Me.gbLineLocation.TabStop = False
        Me.gbLineLocation.Text = "Line End Points"
        Me.btnUpdateY2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUpdateY2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateY2.Location = New System.Drawing.Point(96, 95)
        Me.btnUpdateY2.Name = "btnUpdateY2"
        Me.btnUpdateY2.Size = New System.Drawing.Size(67, 25)
        Me.btnUpdateY2.TabIndex = 114
        Me.btnUpdateY2.Text = "Update Y2"
        Me.txtLineY2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLineY2.Location = New System.Drawing.Point(35, 95)
        Me.txtLineY2.Name = "txtLineY2"
        Me.txtLineY2.Size = New System.Drawing.Size(61, 20)
        Me.txtLineY2.TabIndex = 113
        Me.txtLineY2.Text = "0"
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 93)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(30, 19)
        Me.Label11.TabIndex = 112
        Me.Label11.Text = "Y2"
        Me.btnHLineX2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHLineX2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHLineX2.Location = New System.Drawing.Point(96, 69)
        Me.btnHLineX2.Name = "btnHLineX2"
        Me.btnHLineX2.Size = New System.Drawing.Size(67, 26)
        Me.btnHLineX2.TabIndex = 111
        Me.btnHLineX2.Text = "Update X2"
        Me.btnHLineY.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHLineY.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHLineY.Location = New System.Drawing.Point(96, 44)
        Me.btnHLineY.Name = "btnHLineY"
        Me.btnHLineY.Size = New System.Drawing.Size(67, 25)
        Me.btnHLineY.TabIndex = 110
        Me.btnHLineY.Text = "Update Y"
        Me.Label80.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(6, 18)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(24, 19)
        Me.Label80.TabIndex = 96
        Me.Label80.Text = "X"
        Me.txtLineX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLineX.Location = New System.Drawing.Point(35, 18)
        Me.txtLineX.Name = "txtLineX"
        Me.txtLineX.Size = New System.Drawing.Size(61, 20)
        Me.txtLineX.TabIndex = 97
        Me.txtLineX.Text = "0"
        Me.txtLineX2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLineX2.Location = New System.Drawing.Point(35, 69)
        Me.txtLineX2.Name = "txtLineX2"
        Me.txtLineX2.Size = New System.Drawing.Size(61, 20)
        Me.txtLineX2.TabIndex = 101
        Me.txtLineX2.Text = "0"
        Me.Label82.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(6, 69)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(30, 19)
        Me.Label82.TabIndex = 100
        Me.Label82.Text = "X2"
        Me.txtLineY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLineY.Location = New System.Drawing.Point(35, 44)
        Me.txtLineY.Name = "txtLineY"
        Me.txtLineY.Size = New System.Drawing.Size(61, 20)
        Me.txtLineY.TabIndex = 99
        Me.txtLineY.Text = "0"
        Me.Label83.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(6, 45)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(30, 18)
        Me.Label83.TabIndex = 98
        Me.Label83.Text = "Y"
        Me.btnHLineX.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHLineX.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHLineX.Location = New System.Drawing.Point(96, 18)
        Me.btnHLineX.Name = "btnHLineX"
        Me.btnHLineX.Size = New System.Drawing.Size(67, 26)
        Me.btnHLineX.TabIndex = 109
        Me.btnHLineX.Text = "Update X"
        Me.rbVLine.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbVLine.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbVLine.Image = CType(resources.GetObject("rbVLine.Image"), System.Drawing.Image)
        Me.rbVLine.Location = New System.Drawing.Point(4, 32)
        Me.rbVLine.Name = "rbVLine"
        Me.rbVLine.Size = New System.Drawing.Size(31, 30)
        Me.rbVLine.TabIndex = 157
        Me.rbDiagonalLine.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbDiagonalLine.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbDiagonalLine.Image = CType(resources.GetObject("rbDiagonalLine.Image"), System.Drawing.Image)
        Me.rbDiagonalLine.Location = New System.Drawing.Point(4, 62)
        Me.rbDiagonalLine.Name = "rbDiagonalLine"
        Me.rbDiagonalLine.Size = New System.Drawing.Size(31, 30)
        Me.rbDiagonalLine.TabIndex = 165
        Me.rbHLine.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbHLine.BackColor = System.Drawing.Color.Red
        Me.rbHLine.Checked = True
        Me.rbHLine.Image = CType(resources.GetObject("rbHLine.Image"), System.Drawing.Image)
        Me.rbHLine.Location = New System.Drawing.Point(4, 2)
        Me.rbHLine.Name = "rbHLine"
        Me.rbHLine.Size = New System.Drawing.Size(31, 30)
        Me.rbHLine.TabIndex = 156
        Me.rbHLine.TabStop = True
        Me.rbHLine.UseVisualStyleBackColor = False
        Me.GroupBox9.Controls.Add(Me.Label79)
        Me.GroupBox9.Controls.Add(Me.Label15)
        Me.GroupBox9.Controls.Add(Me.Label43)
        Me.GroupBox9.Controls.Add(Me.Label5)
        Me.GroupBox9.Controls.Add(Me.Label95)
        Me.GroupBox9.Controls.Add(Me.Label75)
        Me.GroupBox9.Controls.Add(Me.Label77)
        Me.GroupBox9.Controls.Add(Me.Label78)
        Me.GroupBox9.Controls.Add(Me.Label69)
        Me.GroupBox9.Controls.Add(Me.Label71)
        Me.GroupBox9.Controls.Add(Me.Label72)
        Me.GroupBox9.Controls.Add(Me.Label57)
        Me.GroupBox9.Controls.Add(Me.Label59)
        Me.GroupBox9.Controls.Add(Me.Label60)
        Me.GroupBox9.Controls.Add(Me.Label63)
        Me.GroupBox9.Controls.Add(Me.Label65)
        Me.GroupBox9.Controls.Add(Me.Label66)
        Me.GroupBox9.Controls.Add(Me.Label45)
        Me.GroupBox9.Controls.Add(Me.Label47)
        Me.GroupBox9.Controls.Add(Me.Label48)
        Me.GroupBox9.Controls.Add(Me.Label51)
        Me.GroupBox9.Controls.Add(Me.Label53)
        Me.GroupBox9.Controls.Add(Me.Label54)
        Me.GroupBox9.Controls.Add(Me.Label39)
        Me.GroupBox9.Controls.Add(Me.Label42)
        Me.GroupBox9.Controls.Add(Me.Label37)
        Me.GroupBox9.Controls.Add(Me.Label36)
        Me.GroupBox9.Controls.Add(Me.Label35)
        Me.GroupBox9.Controls.Add(Me.Label34)
        Me.GroupBox9.Controls.Add(Me.Label33)
        Me.GroupBox9.Controls.Add(Me.Label32)
        Me.GroupBox9.Controls.Add(Me.lblColorSelecter)
        Me.GroupBox9.Location = New System.Drawing.Point(40, 2)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(190, 140)
        Me.GroupBox9.TabIndex = 20
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Color"
        Me.Label79.BackColor = System.Drawing.Color.Red
        Me.Label79.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label79.Location = New System.Drawing.Point(12, 66)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(18, 17)
        Me.Label79.TabIndex = 64
        Me.Label15.Location = New System.Drawing.Point(8, 115)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(99, 18)
        Me.Label15.TabIndex = 63
        Me.Label15.Text = "Custom Colors"
        Me.Label43.BackColor = System.Drawing.Color.White
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label43.Location = New System.Drawing.Point(113, 114)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(18, 18)
        Me.Label43.TabIndex = 61
        Me.ToolTip1.SetToolTip(Me.Label43, "Double Click this box to select a custom color")
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(163, 114)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(18, 18)
        Me.Label5.TabIndex = 57
        Me.Label95.BackColor = System.Drawing.Color.White
        Me.Label95.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label95.Location = New System.Drawing.Point(163, 17)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(18, 18)
        Me.Label95.TabIndex = 48
        Me.Label75.BackColor = System.Drawing.Color.Purple
        Me.Label75.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label75.Location = New System.Drawing.Point(163, 90)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(18, 17)
        Me.Label75.TabIndex = 46
        Me.Label77.BackColor = System.Drawing.Color.Magenta
        Me.Label77.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label77.Location = New System.Drawing.Point(163, 66)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(18, 17)
        Me.Label77.TabIndex = 44
        Me.Label78.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label78.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label78.Location = New System.Drawing.Point(163, 42)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(18, 17)
        Me.Label78.TabIndex = 43
        Me.Label69.BackColor = System.Drawing.Color.Navy
        Me.Label69.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label69.Location = New System.Drawing.Point(138, 90)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(18, 17)
        Me.Label69.TabIndex = 40
        Me.Label71.BackColor = System.Drawing.Color.Blue
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label71.Location = New System.Drawing.Point(138, 66)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(18, 17)
        Me.Label71.TabIndex = 38
        Me.Label72.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label72.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label72.Location = New System.Drawing.Point(138, 42)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(18, 17)
        Me.Label72.TabIndex = 37
        Me.Label57.BackColor = System.Drawing.Color.Teal
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label57.Location = New System.Drawing.Point(113, 90)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(18, 17)
        Me.Label57.TabIndex = 34
        Me.Label59.BackColor = System.Drawing.Color.Aqua
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    End Sub

End Class
