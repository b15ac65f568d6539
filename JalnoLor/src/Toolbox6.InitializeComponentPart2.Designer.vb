Partial Class Toolbox6
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Toolbox6))
        Me.btnImageBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnImageBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImageBrowse.Location = New System.Drawing.Point(67, 18)
        Me.btnImageBrowse.Name = "btnImageBrowse"
        Me.btnImageBrowse.Size = New System.Drawing.Size(58, 47)
        Me.btnImageBrowse.TabIndex = 11
        Me.btnImageBrowse.Text = "Select Image"
        '
        'btnScript
        '
        Me.btnScript.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnScript.Location = New System.Drawing.Point(5, 18)
        Me.btnScript.Name = "btnScript"
        Me.btnScript.Size = New System.Drawing.Size(57, 47)
        Me.btnScript.TabIndex = 7
        Me.btnScript.Text = "Script Editor"
        '
        'rtbScript
        '
        Me.rtbScript.Location = New System.Drawing.Point(336, -9)
        Me.rtbScript.Name = "rtbScript"
        Me.rtbScript.Size = New System.Drawing.Size(38, 37)
        Me.rtbScript.TabIndex = 5
        Me.rtbScript.Text = ""
        Me.rtbScript.Visible = False
        Me.rtbScript.WordWrap = False
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(5, 65)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(57, 18)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Caption"
        '
        'txtButtonCaption
        '
        Me.txtButtonCaption.AcceptsReturn = True
        Me.txtButtonCaption.Location = New System.Drawing.Point(5, 83)
        Me.txtButtonCaption.Name = "txtButtonCaption"
        Me.txtButtonCaption.Size = New System.Drawing.Size(116, 20)
        Me.txtButtonCaption.TabIndex = 3
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(229, 7)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(28, 20)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.Text = "125"
        Me.TextBox1.Visible = False
        '
        'gbText
        '
        Me.gbText.Controls.Add(Me.chkCoerce)
        Me.gbText.Controls.Add(Me.chkDisableShortcuts)
        Me.gbText.Controls.Add(Me.chkLearningAlphabetize)
        Me.gbText.Controls.Add(Me.txtLearningFilter)
        Me.gbText.Controls.Add(Me.cboDictionary)
        Me.gbText.Controls.Add(Me.lblLearnFieldFilter)
        Me.gbText.Controls.Add(Me.Label103)
        Me.gbText.Controls.Add(Me.cboFactoid)
        Me.gbText.Controls.Add(Me.btnInputScope)
        Me.gbText.Controls.Add(Me.chkLearning)
        Me.gbText.Controls.Add(Me.lblFactoidDesc)
        Me.gbText.Location = New System.Drawing.Point(29, 295)
        Me.gbText.Name = "gbText"
        Me.gbText.Size = New System.Drawing.Size(278, 119)
        Me.gbText.TabIndex = 115
        Me.gbText.TabStop = False
        Me.gbText.Text = "Handwriting Recognition Tool"
        '
        'chkCoerce
        '
        Me.chkCoerce.AutoSize = True
        Me.chkCoerce.Location = New System.Drawing.Point(154, 93)
        Me.chkCoerce.Name = "chkCoerce"
        Me.chkCoerce.Size = New System.Drawing.Size(60, 17)
        Me.chkCoerce.TabIndex = 37
        Me.chkCoerce.Text = "Coerce"
        Me.chkCoerce.UseVisualStyleBackColor = True
        '
        'chkDisableShortcuts
        '
        Me.chkDisableShortcuts.AutoSize = True
        Me.chkDisableShortcuts.Location = New System.Drawing.Point(8, 93)
        Me.chkDisableShortcuts.Name = "chkDisableShortcuts"
        Me.chkDisableShortcuts.Size = New System.Drawing.Size(109, 17)
        Me.chkDisableShortcuts.TabIndex = 38
        Me.chkDisableShortcuts.Text = "Disable Shortcuts"
        Me.chkDisableShortcuts.UseVisualStyleBackColor = True
        '
        'chkLearningAlphabetize
        '
        Me.chkLearningAlphabetize.AutoSize = True
        Me.chkLearningAlphabetize.Location = New System.Drawing.Point(142, 69)
        Me.chkLearningAlphabetize.Name = "chkLearningAlphabetize"
        Me.chkLearningAlphabetize.Size = New System.Drawing.Size(87, 17)
        Me.chkLearningAlphabetize.TabIndex = 36
        Me.chkLearningAlphabetize.Text = "Alphabetized"
        Me.chkLearningAlphabetize.UseVisualStyleBackColor = True
        '
        'txtLearningFilter
        '
        Me.txtLearningFilter.Location = New System.Drawing.Point(124, 92)
        Me.txtLearningFilter.Name = "txtLearningFilter"
        Me.txtLearningFilter.Size = New System.Drawing.Size(108, 20)
        Me.txtLearningFilter.TabIndex = 34
        Me.txtLearningFilter.Visible = False
        '
        'cboDictionary
        '
        Me.cboDictionary.DropDownWidth = 111
        Me.cboDictionary.Items.AddRange(New Object() {"OneChar", "Number", "Digit", "Percent", "Date", "Time", "UpperChar", "Email"})
        Me.cboDictionary.Location = New System.Drawing.Point(96, 45)
        Me.cboDictionary.Name = "cboDictionary"
        Me.cboDictionary.Size = New System.Drawing.Size(158, 21)
        Me.cboDictionary.TabIndex = 29
        '
        'lblLearnFieldFilter
        '
        Me.lblLearnFieldFilter.AutoSize = True
        Me.lblLearnFieldFilter.Location = New System.Drawing.Point(7, 96)
        Me.lblLearnFieldFilter.Name = "lblLearnFieldFilter"
        Me.lblLearnFieldFilter.Size = New System.Drawing.Size(98, 13)
        Me.lblLearnFieldFilter.TabIndex = 35
        Me.lblLearnFieldFilter.Text = "Learning Field Filter"
        '
        'Label103
        '
        Me.Label103.Location = New System.Drawing.Point(4, 51)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(73, 15)
        Me.Label103.TabIndex = 30
        Me.Label103.Text = "Dictionary"
        '
        'cboFactoid
        '
        Me.cboFactoid.DropDownWidth = 150
        Me.cboFactoid.Location = New System.Drawing.Point(2, 16)
        Me.cboFactoid.MaxDropDownItems = 25
        Me.cboFactoid.Name = "cboFactoid"
        Me.cboFactoid.Size = New System.Drawing.Size(223, 21)
        Me.cboFactoid.TabIndex = 27
        '
        'btnInputScope
        '
        Me.btnInputScope.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInputScope.Location = New System.Drawing.Point(227, 16)
        Me.btnInputScope.Name = "btnInputScope"
        Me.btnInputScope.Size = New System.Drawing.Size(28, 22)
        Me.btnInputScope.TabIndex = 32
        Me.btnInputScope.Text = "..."
        Me.btnInputScope.Visible = False
        '
        'chkLearning
        '
        Me.chkLearning.AutoSize = True
        Me.chkLearning.Location = New System.Drawing.Point(8, 70)
        Me.chkLearning.Name = "chkLearning"
        Me.chkLearning.Size = New System.Drawing.Size(92, 17)
        Me.chkLearning.TabIndex = 33
        Me.chkLearning.Text = "Learning Field"
        Me.chkLearning.UseVisualStyleBackColor = True
        '
        'lblFactoidDesc
        '
        Me.lblFactoidDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFactoidDesc.Location = New System.Drawing.Point(5, 40)
        Me.lblFactoidDesc.Name = "lblFactoidDesc"
        Me.lblFactoidDesc.Size = New System.Drawing.Size(249, 26)
        Me.lblFactoidDesc.TabIndex = 31
        Me.lblFactoidDesc.Text = "Input Scope Description"
        Me.lblFactoidDesc.UseMnemonic = False
        Me.lblFactoidDesc.Visible = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(205, 5)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(23, 24)
        Me.Button5.TabIndex = 0
        Me.Button5.Text = "?"
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Visible = False
        '
        'gbHyperLink
        '
        Me.gbHyperLink.Controls.Add(Me.txtHyperCaption)
        Me.gbHyperLink.Controls.Add(Me.txtHyperLink)
        Me.gbHyperLink.Controls.Add(Me.Label56)
        Me.gbHyperLink.Controls.Add(Me.Label52)
        Me.gbHyperLink.Location = New System.Drawing.Point(388, 179)
        Me.gbHyperLink.Name = "gbHyperLink"
        Me.gbHyperLink.Size = New System.Drawing.Size(271, 163)
        Me.gbHyperLink.TabIndex = 190
        Me.gbHyperLink.TabStop = False
        Me.gbHyperLink.Text = "HyperLink"
        '
        'txtHyperCaption
        '
        Me.txtHyperCaption.Location = New System.Drawing.Point(80, 17)
        Me.txtHyperCaption.Name = "txtHyperCaption"
        Me.txtHyperCaption.Size = New System.Drawing.Size(181, 20)
        Me.txtHyperCaption.TabIndex = 0
        '
        'txtHyperLink
        '
        Me.txtHyperLink.AcceptsReturn = True
        Me.txtHyperLink.AcceptsTab = True
        Me.txtHyperLink.Location = New System.Drawing.Point(10, 59)
        Me.txtHyperLink.Multiline = True
        Me.txtHyperLink.Name = "txtHyperLink"
        Me.txtHyperLink.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtHyperLink.Size = New System.Drawing.Size(251, 99)
        Me.txtHyperLink.TabIndex = 2
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(10, 40)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(281, 20)
        Me.Label56.TabIndex = 3
        Me.Label56.Text = "Picture/~Tool tip/Page #/File to open"
        Me.ToolTip1.SetToolTip(Me.Label56, resources.GetString("Label56.ToolTip"))
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(10, 23)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(67, 20)
        Me.Label52.TabIndex = 1
        Me.Label52.Text = "Caption"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Button4)
        Me.Panel4.Controls.Add(Me.ListBox1)
        Me.Panel4.Location = New System.Drawing.Point(293, 256)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(399, 156)
        Me.Panel4.TabIndex = 203
        Me.Panel4.Visible = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(359, 8)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(33, 34)
        Me.Button4.TabIndex = 1
        Me.Button4.Text = "..."
        Me.Button4.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(4, 10)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(354, 56)
        Me.ListBox1.TabIndex = 0
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(-1, 5)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(41, 22)
        Me.Button3.TabIndex = 34
        Me.Button3.Text = "Field"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(792, 120)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 202
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'Label70
        '
        Me.Label70.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(809, 120)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(72, 20)
        Me.Label70.TabIndex = 201
        Me.Label70.Text = "Transparent"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(44, 24)
        Me.txtName.Multiline = True
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(158, 22)
        Me.txtName.TabIndex = 200
        Me.ToolTip1.SetToolTip(Me.txtName, "Field Name or Alias")
        '
        'gbMergeParagraph
        '
        Me.gbMergeParagraph.Controls.Add(Me.Label61)
        Me.gbMergeParagraph.Controls.Add(Me.cboMergeFields)
        Me.gbMergeParagraph.Controls.Add(Me.txtMergeParagraph)
        Me.gbMergeParagraph.Location = New System.Drawing.Point(434, 189)
        Me.gbMergeParagraph.Name = "gbMergeParagraph"
        Me.gbMergeParagraph.Size = New System.Drawing.Size(446, 113)
        Me.gbMergeParagraph.TabIndex = 191
        Me.gbMergeParagraph.TabStop = False
        Me.gbMergeParagraph.Text = "Text Merge"
        Me.gbMergeParagraph.Visible = False
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(10, 20)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(104, 18)
        Me.Label61.TabIndex = 172
        Me.Label61.Text = "Fields to Insert"
        '
        'cboMergeFields
        '
        Me.cboMergeFields.Location = New System.Drawing.Point(124, 12)
        Me.cboMergeFields.Name = "cboMergeFields"
        Me.cboMergeFields.Size = New System.Drawing.Size(248, 21)
        Me.cboMergeFields.TabIndex = 171
        '
        'txtMergeParagraph
        '
        Me.txtMergeParagraph.Location = New System.Drawing.Point(5, 40)
        Me.txtMergeParagraph.Multiline = True
        Me.txtMergeParagraph.Name = "txtMergeParagraph"
        Me.txtMergeParagraph.Size = New System.Drawing.Size(396, 64)
        Me.txtMergeParagraph.TabIndex = 169
        '
        'GBTime
        '
        Me.GBTime.Controls.Add(Me.chkNow)
        Me.GBTime.Controls.Add(Me.rb12Hour)
        Me.GBTime.Controls.Add(Me.rb24HourColon)
        Me.GBTime.Controls.Add(Me.rb24Hour)
        Me.GBTime.Location = New System.Drawing.Point(576, 275)
        Me.GBTime.Name = "GBTime"
        Me.GBTime.Size = New System.Drawing.Size(238, 118)
        Me.GBTime.TabIndex = 199
        Me.GBTime.TabStop = False
        Me.GBTime.Text = "Time"
        '
        'chkNow
        '
        Me.chkNow.Location = New System.Drawing.Point(14, 16)
        Me.chkNow.Name = "chkNow"
        Me.chkNow.Size = New System.Drawing.Size(215, 19)
        Me.chkNow.TabIndex = 3
        Me.chkNow.Text = "Default to Now"
        '
        'rb12Hour
        '
        Me.rb12Hour.AutoSize = True
        Me.rb12Hour.Location = New System.Drawing.Point(14, 90)
        Me.rb12Hour.Name = "rb12Hour"
        Me.rb12Hour.Size = New System.Drawing.Size(148, 17)
        Me.rb12Hour.TabIndex = 2
        Me.rb12Hour.TabStop = True
        Me.rb12Hour.Text = "12 Hour format (10:00 pm)"
        Me.rb12Hour.UseVisualStyleBackColor = True
        '
        'rb24HourColon
        '
        Me.rb24HourColon.AutoSize = True
        Me.rb24HourColon.Location = New System.Drawing.Point(14, 65)
        Me.rb24HourColon.Name = "rb24HourColon"
        Me.rb24HourColon.Size = New System.Drawing.Size(164, 17)
        Me.rb24HourColon.TabIndex = 1
        Me.rb24HourColon.TabStop = True
        Me.rb24HourColon.Text = "24 Hr format w/ colon (22:00)"
        Me.rb24HourColon.UseVisualStyleBackColor = True
        '
        'rb24Hour
        '
        Me.rb24Hour.AutoSize = True
        Me.rb24Hour.Location = New System.Drawing.Point(14, 39)
        Me.rb24Hour.Name = "rb24Hour"
        Me.rb24Hour.Size = New System.Drawing.Size(128, 17)
        Me.rb24Hour.TabIndex = 0
        Me.rb24Hour.TabStop = True
        Me.rb24Hour.Text = "24 Hour format (2200)"
        Me.rb24Hour.UseVisualStyleBackColor = True
        '
        'gbAutoFormat
        '
        Me.gbAutoFormat.Controls.Add(Me.lblSpecialColor)
        Me.gbAutoFormat.Controls.Add(Me.Label64)
        Me.gbAutoFormat.Controls.Add(Me.txtSpecialText)
        Me.gbAutoFormat.Controls.Add(Me.chkColor)
        Me.gbAutoFormat.Controls.Add(Me.chkBold)
        Me.gbAutoFormat.Location = New System.Drawing.Point(267, 33)
        Me.gbAutoFormat.Name = "gbAutoFormat"
        Me.gbAutoFormat.Size = New System.Drawing.Size(162, 80)
        Me.gbAutoFormat.TabIndex = 198
        Me.gbAutoFormat.TabStop = False
        Me.gbAutoFormat.Text = "       Auto Format Settings"
        '
        'lblSpecialColor
        '
        Me.lblSpecialColor.AutoSize = True
        Me.lblSpecialColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpecialColor.ForeColor = System.Drawing.Color.Blue
        Me.lblSpecialColor.Location = New System.Drawing.Point(115, 60)
        Me.lblSpecialColor.Name = "lblSpecialColor"
        Me.lblSpecialColor.Size = New System.Drawing.Size(36, 13)
        Me.lblSpecialColor.TabIndex = 4
        Me.lblSpecialColor.Text = "Color"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(6, 16)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(66, 13)
        Me.Label64.TabIndex = 3
        Me.Label64.Text = "Special Text"
        '
        'txtSpecialText
        '
        Me.txtSpecialText.Location = New System.Drawing.Point(7, 33)
        Me.txtSpecialText.Name = "txtSpecialText"
        Me.txtSpecialText.Size = New System.Drawing.Size(149, 20)
        Me.txtSpecialText.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtSpecialText, "Place text you want to have special formatting in this box separated by commas(,)" & _
                "")
        '
        'chkColor
        '
        Me.chkColor.AutoSize = True
        Me.chkColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkColor.ForeColor = System.Drawing.Color.Blue
        Me.chkColor.Location = New System.Drawing.Point(90, 59)
        Me.chkColor.Name = "chkColor"
        Me.chkColor.Size = New System.Drawing.Size(15, 14)
        Me.chkColor.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.chkColor, "Make the search text a specific color")
        Me.chkColor.UseVisualStyleBackColor = True
        '
        'chkBold
        '
        Me.chkBold.AutoSize = True
        Me.chkBold.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBold.Location = New System.Drawing.Point(7, 59)
        Me.chkBold.Name = "chkBold"
        Me.chkBold.Size = New System.Drawing.Size(51, 17)
        Me.chkBold.TabIndex = 0
        Me.chkBold.Text = "Bold"
        Me.ToolTip1.SetToolTip(Me.chkBold, "Make the search text Bold automatically")
        Me.chkBold.UseVisualStyleBackColor = True
        '
        'gbFootNote
        '
        Me.gbFootNote.Controls.Add(Me.rbCircle)
        Me.gbFootNote.Controls.Add(Me.rbSquare)
        Me.gbFootNote.Controls.Add(Me.rbDiamond)
        Me.gbFootNote.Controls.Add(Me.rbDownTriangle)
        Me.gbFootNote.Controls.Add(Me.rbUpTriangle)
        Me.gbFootNote.Controls.Add(Me.rbX)
        Me.gbFootNote.Controls.Add(Me.rbAsterisk)
        Me.gbFootNote.Controls.Add(Me.rbMinus)
        Me.gbFootNote.Controls.Add(Me.rbPlus)
        Me.gbFootNote.Controls.Add(Me.rbLabel)
        Me.gbFootNote.Controls.Add(Me.txtFootNote)
        Me.gbFootNote.Location = New System.Drawing.Point(289, 233)
        Me.gbFootNote.Name = "gbFootNote"
        Me.gbFootNote.Size = New System.Drawing.Size(245, 116)
        Me.gbFootNote.TabIndex = 167
        Me.gbFootNote.TabStop = False
        Me.gbFootNote.Text = "Foot Note"
        Me.gbFootNote.Visible = False
        '
        'rbCircle
        '
        Me.rbCircle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCircle.Image = CType(resources.GetObject("rbCircle.Image"), System.Drawing.Image)
        Me.rbCircle.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbCircle.Location = New System.Drawing.Point(187, 12)
        Me.rbCircle.Name = "rbCircle"
        Me.rbCircle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbCircle.Size = New System.Drawing.Size(52, 30)
        Me.rbCircle.TabIndex = 11
        Me.rbCircle.TabStop = True
        Me.rbCircle.UseVisualStyleBackColor = True
        '
        'rbSquare
        '
        Me.rbSquare.Image = CType(resources.GetObject("rbSquare.Image"), System.Drawing.Image)
        Me.rbSquare.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbSquare.Location = New System.Drawing.Point(188, 78)
        Me.rbSquare.Name = "rbSquare"
        Me.rbSquare.Size = New System.Drawing.Size(52, 30)
        Me.rbSquare.TabIndex = 10
        Me.rbSquare.TabStop = True
        Me.rbSquare.UseVisualStyleBackColor = True
        '
        'rbDiamond
        '
        Me.rbDiamond.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDiamond.Image = CType(resources.GetObject("rbDiamond.Image"), System.Drawing.Image)
        Me.rbDiamond.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbDiamond.Location = New System.Drawing.Point(125, 78)
        Me.rbDiamond.Name = "rbDiamond"
        Me.rbDiamond.Size = New System.Drawing.Size(51, 30)
        Me.rbDiamond.TabIndex = 9
        Me.rbDiamond.TabStop = True
        Me.rbDiamond.UseVisualStyleBackColor = True
        '
        'rbDownTriangle
        '
        Me.rbDownTriangle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDownTriangle.Image = CType(resources.GetObject("rbDownTriangle.Image"), System.Drawing.Image)
        Me.rbDownTriangle.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbDownTriangle.Location = New System.Drawing.Point(122, 46)
        Me.rbDownTriangle.Name = "rbDownTriangle"
        Me.rbDownTriangle.Size = New System.Drawing.Size(52, 30)
        Me.rbDownTriangle.TabIndex = 8
        Me.rbDownTriangle.TabStop = True
        Me.rbDownTriangle.UseVisualStyleBackColor = True
        '
        'rbUpTriangle
        '
        Me.rbUpTriangle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbUpTriangle.Image = CType(resources.GetObject("rbUpTriangle.Image"), System.Drawing.Image)
        Me.rbUpTriangle.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbUpTriangle.Location = New System.Drawing.Point(187, 46)
        Me.rbUpTriangle.Name = "rbUpTriangle"
        Me.rbUpTriangle.Size = New System.Drawing.Size(52, 30)
        Me.rbUpTriangle.TabIndex = 7
        Me.rbUpTriangle.TabStop = True
        Me.rbUpTriangle.UseVisualStyleBackColor = True
        '
        'rbX
        '
        Me.rbX.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbX.Location = New System.Drawing.Point(67, 78)
        Me.rbX.Name = "rbX"
        Me.rbX.Size = New System.Drawing.Size(52, 30)
        Me.rbX.TabIndex = 6
        Me.rbX.TabStop = True
        Me.rbX.Text = "x"
        Me.rbX.UseVisualStyleBackColor = True
        '
        'rbAsterisk
        '
        Me.rbAsterisk.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbAsterisk.Image = CType(resources.GetObject("rbAsterisk.Image"), System.Drawing.Image)
        Me.rbAsterisk.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbAsterisk.Location = New System.Drawing.Point(67, 46)
        Me.rbAsterisk.Name = "rbAsterisk"
        Me.rbAsterisk.Size = New System.Drawing.Size(52, 30)
        Me.rbAsterisk.TabIndex = 5
        Me.rbAsterisk.TabStop = True
        Me.rbAsterisk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbAsterisk.UseVisualStyleBackColor = True
        '
        'rbMinus
        '
        Me.rbMinus.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbMinus.Location = New System.Drawing.Point(10, 78)
        Me.rbMinus.Name = "rbMinus"
        Me.rbMinus.Size = New System.Drawing.Size(51, 30)
        Me.rbMinus.TabIndex = 4
        Me.rbMinus.TabStop = True
        Me.rbMinus.Text = "-"
        Me.rbMinus.UseVisualStyleBackColor = True
        '
        'rbPlus
        '
        Me.rbPlus.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPlus.Location = New System.Drawing.Point(10, 46)
        Me.rbPlus.Name = "rbPlus"
        Me.rbPlus.Size = New System.Drawing.Size(51, 30)
        Me.rbPlus.TabIndex = 3
        Me.rbPlus.TabStop = True
        Me.rbPlus.Text = "+"
        Me.rbPlus.UseVisualStyleBackColor = True
        '
        'rbLabel
        '
        Me.rbLabel.AutoSize = True
        Me.rbLabel.Location = New System.Drawing.Point(8, 17)
        Me.rbLabel.Name = "rbLabel"
        Me.rbLabel.Size = New System.Drawing.Size(51, 17)
        Me.rbLabel.TabIndex = 2
        Me.rbLabel.TabStop = True
        Me.rbLabel.Text = "Label"
        Me.rbLabel.UseVisualStyleBackColor = True
        '
        'txtFootNote
        '
        Me.txtFootNote.Location = New System.Drawing.Point(73, 15)
        Me.txtFootNote.Name = "txtFootNote"
        Me.txtFootNote.Size = New System.Drawing.Size(111, 20)
        Me.txtFootNote.TabIndex = 0
        '
        'chk3D
        '
        Me.chk3D.AutoSize = True
        Me.chk3D.Location = New System.Drawing.Point(792, 140)
        Me.chk3D.Name = "chk3D"
        Me.chk3D.Size = New System.Drawing.Size(15, 14)
        Me.chk3D.TabIndex = 195
        Me.chk3D.UseVisualStyleBackColor = True
        '
        'lbl3D
        '
        Me.lbl3D.Location = New System.Drawing.Point(813, 140)
        Me.lbl3D.Name = "lbl3D"
        Me.lbl3D.Size = New System.Drawing.Size(30, 19)
        Me.lbl3D.TabIndex = 194
        Me.lbl3D.Text = "3D"
        '
        'gbPictureNumber
        '
        Me.gbPictureNumber.Controls.Add(Me.Label121)
        Me.gbPictureNumber.Controls.Add(Me.txtImageIndex)
        Me.gbPictureNumber.Controls.Add(Me.Label120)
        Me.gbPictureNumber.Controls.Add(Me.txtCameraDirectory)
        Me.gbPictureNumber.Location = New System.Drawing.Point(13, 181)
        Me.gbPictureNumber.Name = "gbPictureNumber"
        Me.gbPictureNumber.Size = New System.Drawing.Size(238, 116)
        Me.gbPictureNumber.TabIndex = 169
        Me.gbPictureNumber.TabStop = False
        Me.gbPictureNumber.Text = "Photo Number"
        '
        'Label121
        '
        Me.Label121.Location = New System.Drawing.Point(10, 76)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(124, 37)
        Me.Label121.TabIndex = 7
        Me.Label121.Text = "Display Photo in this Image Element "
        '
        'txtImageIndex
        '
        Me.txtImageIndex.Location = New System.Drawing.Point(144, 83)
        Me.txtImageIndex.Name = "txtImageIndex"
        Me.txtImageIndex.Size = New System.Drawing.Size(86, 20)
        Me.txtImageIndex.TabIndex = 6
        '
        'Label120
        '
        Me.Label120.Location = New System.Drawing.Point(8, 16)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(198, 20)
        Me.Label120.TabIndex = 3
        Me.Label120.Text = "Image Directory"
        '
        'txtCameraDirectory
        '
        Me.txtCameraDirectory.Location = New System.Drawing.Point(8, 36)
        Me.txtCameraDirectory.Multiline = True
        Me.txtCameraDirectory.Name = "txtCameraDirectory"
        Me.txtCameraDirectory.Size = New System.Drawing.Size(220, 37)
        Me.txtCameraDirectory.TabIndex = 2
        '
        'cboControlType
        '
        Me.cboControlType.ItemHeight = 13
        Me.cboControlType.Items.AddRange(New Object() {"Text_Plain = 0", "Text_Title = 1", "Text_Caps = 2", "Integer = 3", "Single = 4", "Check = 5", "Radio = 6", "Combo = 7", "Date = 8", "DateTime = 9", "Time = 10", "SSN = 11", "Phone = 12", "Zip = 13", "Signature = 14", "LastName = 15", "FirstName = 16", "Age = 17", "CaseMNI = 18", "CaseMPI = 19", "CaseMLI = 20", "CaseMVI = 21", "CaseMBI = 22", "TextInk = 23", "PicInk = 24", "Button= 25", "Personnel = 26", "MultiLinebox = 27", "Invisible = 28", "Query = 29", "Offense = 30", "ShortList = 31", "DataList = 32", "Bubble = 33", "MonthYear = 34", "CreditCard = 35", "Barcode = 36", "ICDCode = 37", "Circle = 38", "MonthOnly = 39", "DayOnly = 40", "YearOnly = 41", "StreetName = 42", "BusinessName = 43", "Wrapping Text = 44", "FootNote = 45", "DLNumber = 46", "Height = 47", "License" & _
        " Plate = 48", "DataCombo = 49", "oPhotoNumber = 50", "oCurrency = 51", "oHyperlink = 52", "oRegionLink = 53", "oMergeParagraph = 54", "oRichText = 55"})
        Me.cboControlType.Location = New System.Drawing.Point(44, 46)
        Me.cboControlType.MaxDropDownItems = 24
        Me.cboControlType.Name = "cboControlType"
        Me.cboControlType.Size = New System.Drawing.Size(155, 21)
        Me.cboControlType.TabIndex = 86
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(-1, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 18)
        Me.Label1.TabIndex = 88
        Me.Label1.Text = "Type"
        '
        'chkEnableExport
        '
        Me.chkEnableExport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEnableExport.Location = New System.Drawing.Point(4, 140)
        Me.chkEnableExport.Name = "chkEnableExport"
        Me.chkEnableExport.Size = New System.Drawing.Size(106, 18)
        Me.chkEnableExport.TabIndex = 192
        Me.chkEnableExport.Text = "Import/Export"
        '
        'gbCircle
        '
        Me.gbCircle.Controls.Add(Me.txtCircleLabel)
        Me.gbCircle.Location = New System.Drawing.Point(593, 181)
        Me.gbCircle.Name = "gbCircle"
        Me.gbCircle.Size = New System.Drawing.Size(237, 119)
        Me.gbCircle.TabIndex = 2
        Me.gbCircle.TabStop = False
        Me.gbCircle.Text = "Circle Label"
        '
        'txtCircleLabel
        '
        Me.txtCircleLabel.Location = New System.Drawing.Point(11, 23)
        Me.txtCircleLabel.Name = "txtCircleLabel"
        Me.txtCircleLabel.Size = New System.Drawing.Size(219, 20)
        Me.txtCircleLabel.TabIndex = 169
        '
        'GBSignature
        '
        Me.GBSignature.Controls.Add(Me.chkYellowHighLight)
        Me.GBSignature.Controls.Add(Me.txtFieldsToLock)
        Me.GBSignature.Controls.Add(Me.Label22)
        Me.GBSignature.Controls.Add(Me.chkLockBinder)
        Me.GBSignature.Controls.Add(Me.chkLockPage)
        Me.GBSignature.Controls.Add(Me.chkCanUnlock)
        Me.GBSignature.Controls.Add(Me.chkAdminUnLock)
        Me.GBSignature.Location = New System.Drawing.Point(590, 212)
        Me.GBSignature.Name = "GBSignature"
        Me.GBSignature.Size = New System.Drawing.Size(238, 116)
        Me.GBSignature.TabIndex = 107
        Me.GBSignature.TabStop = False
        Me.GBSignature.Text = "Signature"
        '
        'chkYellowHighLight
        '
        Me.chkYellowHighLight.Location = New System.Drawing.Point(10, 92)
        Me.chkYellowHighLight.Name = "chkYellowHighLight"
        Me.chkYellowHighLight.Size = New System.Drawing.Size(212, 19)
        Me.chkYellowHighLight.TabIndex = 11
        Me.chkYellowHighLight.Text = "Highlight field in yellow"
        '
        'txtFieldsToLock
        '
        Me.txtFieldsToLock.Location = New System.Drawing.Point(10, 69)
        Me.txtFieldsToLock.Name = "txtFieldsToLock"
        Me.txtFieldsToLock.Size = New System.Drawing.Size(214, 20)
        Me.txtFieldsToLock.TabIndex = 10
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(7, 53)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(223, 19)
        Me.Label22.TabIndex = 9
        Me.Label22.Text = "Lock these Fields only when signed"
        '
        'chkLockBinder
        '
        Me.chkLockBinder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLockBinder.Location = New System.Drawing.Point(127, 115)
        Me.chkLockBinder.Name = "chkLockBinder"
        Me.chkLockBinder.Size = New System.Drawing.Size(100, 19)
        Me.chkLockBinder.TabIndex = 7
        Me.chkLockBinder.Text = "Lock Binder"
        Me.chkLockBinder.Visible = False
        '
        'chkLockPage
        '
        Me.chkLockPage.Location = New System.Drawing.Point(8, 16)
        Me.chkLockPage.Name = "chkLockPage"
        Me.chkLockPage.Size = New System.Drawing.Size(197, 19)
        Me.chkLockPage.TabIndex = 6
        Me.chkLockPage.Text = "Lock page when signed"
        '
        'chkCanUnlock
        '
        Me.chkCanUnlock.Location = New System.Drawing.Point(8, 35)
        Me.chkCanUnlock.Name = "chkCanUnlock"
        Me.chkCanUnlock.Size = New System.Drawing.Size(216, 18)
        Me.chkCanUnlock.TabIndex = 5
        Me.chkCanUnlock.Text = "Eraser of signature can unlock"
        '
        'chkAdminUnLock
        '
        Me.chkAdminUnLock.Location = New System.Drawing.Point(11, 115)
        Me.chkAdminUnLock.Name = "chkAdminUnLock"
        Me.chkAdminUnLock.Size = New System.Drawing.Size(144, 19)
        Me.chkAdminUnLock.TabIndex = 8
        Me.chkAdminUnLock.Text = "Admin Can Unlocked"
        Me.chkAdminUnLock.Visible = False
        '
        'chkNoPrint
        '
        Me.chkNoPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoPrint.Location = New System.Drawing.Point(4, 123)
        Me.chkNoPrint.Name = "chkNoPrint"
        Me.chkNoPrint.Size = New System.Drawing.Size(94, 19)
        Me.chkNoPrint.TabIndex = 189
        Me.chkNoPrint.Text = "Do not Print"
        '
        'lblftBackcolor
        '
        Me.lblftBackcolor.BackColor = System.Drawing.Color.LightGray
        Me.lblftBackcolor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblftBackcolor.Location = New System.Drawing.Point(764, 118)
        Me.lblftBackcolor.Name = "lblftBackcolor"
        Me.lblftBackcolor.Size = New System.Drawing.Size(18, 17)
        Me.lblftBackcolor.TabIndex = 188
        Me.ToolTip1.SetToolTip(Me.lblftBackcolor, "Double Click this box to select a custom color")
        '
        'lblBackColor
        '
        Me.lblBackColor.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackColor.Location = New System.Drawing.Point(706, 119)
        Me.lblBackColor.Name = "lblBackColor"
        Me.lblBackColor.Size = New System.Drawing.Size(67, 17)
        Me.lblBackColor.TabIndex = 187
        Me.lblBackColor.Text = "Backcolor"
        '
        'lblForeColor
        '
        Me.lblForeColor.BackColor = System.Drawing.Color.Black
        Me.lblForeColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblForeColor.ForeColor = System.Drawing.Color.Black
        Me.lblForeColor.Location = New System.Drawing.Point(764, 137)
        Me.lblForeColor.Name = "lblForeColor"
        Me.lblForeColor.Size = New System.Drawing.Size(18, 18)
        Me.lblForeColor.TabIndex = 186
        Me.ToolTip1.SetToolTip(Me.lblForeColor, "Double Click this box to select a custom color")
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.[Regular], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(706, 138)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(67, 18)
        Me.Label50.TabIndex = 185
        Me.Label50.Text = "Forecolor"
        '
        'txtValidation
        '
        Me.txtValidation.Location = New System.Drawing.Point(543, 131)
        Me.txtValidation.Name = "txtValidation"
        Me.txtValidation.Size = New System.Drawing.Size(155, 20)
        Me.txtValidation.TabIndex = 183
        '
        'gbCopyData
        '
        Me.gbCopyData.Controls.Add(Me.txtShortListDefault)
        Me.gbCopyData.Controls.Add(Me.NumericUpDown1)
        Me.gbCopyData.Controls.Add(Me.Label8)
        Me.gbCopyData.Controls.Add(Me.Label108)
        Me.gbCopyData.Controls.Add(Me.Label107)
        Me.gbCopyData.Controls.Add(Me.txtCopyData)
        Me.gbCopyData.Location = New System.Drawing.Point(103, 119)
        Me.gbCopyData.Name = "gbCopyData"
        Me.gbCopyData.Size = New System.Drawing.Size(371, 41)
        Me.gbCopyData.TabIndex = 179
        '
        'txtShortListDefault
        '
        Me.txtShortListDefault.Location = New System.Drawing.Point(68, 10)
        Me.txtShortListDefault.Name = "txtShortListDefault"
        Me.txtShortListDefault.Size = New System.Drawing.Size(57, 20)
        Me.txtShortListDefault.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtShortListDefault, "Default Text for the field when the Page loads")
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(319, 10)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(47, 20)
        Me.NumericUpDown1.TabIndex = 178
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(253, 1)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 40)
        Me.Label8.TabIndex = 177
        Me.Label8.Text = "Max Length"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label108
        '
        Me.Label108.Location = New System.Drawing.Point(5, 3)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(57, 38)
        Me.Label108.TabIndex = 1
        Me.Label108.Text = "Default  Value"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label107
        '
        Me.Label107.Location = New System.Drawing.Point(147, 1)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(57, 42)
        Me.Label107.TabIndex = 1
        Me.Label107.Text = "Copy data to"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCopyData
        '
        Me.txtCopyData.Location = New System.Drawing.Point(214, 10)
        Me.txtCopyData.Name = "txtCopyData"
        Me.txtCopyData.Size = New System.Drawing.Size(33, 20)
        Me.txtCopyData.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtCopyData, "Copy Text from this field to another (place index of second field in this box) ")
        '
        'txtAddToAlias
        '
        Me.txtAddToAlias.Location = New System.Drawing.Point(259, 65)
        Me.txtAddToAlias.Name = "txtAddToAlias"
        Me.txtAddToAlias.Size = New System.Drawing.Size(19, 20)
        Me.txtAddToAlias.TabIndex = 175
        Me.txtAddToAlias.Visible = False
        '
        'txtAlias
        '
        Me.txtAlias.Location = New System.Drawing.Point(44, 2)
        Me.txtAlias.Multiline = True
        Me.txtAlias.Name = "txtAlias"
        Me.txtAlias.Size = New System.Drawing.Size(158, 22)
        Me.txtAlias.TabIndex = 141
        Me.ToolTip1.SetToolTip(Me.txtAlias, "Field Name or Alias")
        '
        'chkWrapText
        '
        Me.chkWrapText.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkWrapText.Location = New System.Drawing.Point(4, 89)
        Me.chkWrapText.Name = "chkWrapText"
        Me.chkWrapText.Size = New System.Drawing.Size(106, 18)
        Me.chkWrapText.TabIndex = 145
        Me.chkWrapText.Text = "Wrap Text"
        '
        'chkLocked
        '
        Me.chkLocked.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLocked.Location = New System.Drawing.Point(4, 107)
        Me.chkLocked.Name = "chkLocked"
        Me.chkLocked.Size = New System.Drawing.Size(100, 18)
        Me.chkLocked.TabIndex = 106
        Me.chkLocked.Text = "Locked field"
        '
        'chkComb
        '
        Me.chkComb.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkComb.Location = New System.Drawing.Point(4, 71)
        Me.chkComb.Name = "chkComb"
        Me.chkComb.Size = New System.Drawing.Size(66, 19)
        Me.chkComb.TabIndex = 95
        Me.chkComb.Text = "Comb"
        '
        'txtRadioGroup
        '
        Me.txtRadioGroup.Location = New System.Drawing.Point(153, 92)
        Me.txtRadioGroup.Name = "txtRadioGroup"
        Me.txtRadioGroup.Size = New System.Drawing.Size(43, 20)
        Me.txtRadioGroup.TabIndex = 87
        '
        'lblRadioGroup
        '
        Me.lblRadioGroup.Location = New System.Drawing.Point(149, 76)
        Me.lblRadioGroup.Name = "lblRadioGroup"
        Me.lblRadioGroup.Size = New System.Drawing.Size(95, 14)
        Me.lblRadioGroup.TabIndex = 85
        Me.lblRadioGroup.Text = "Radio Group"
        '
        'chkAutoRadio
        '
        Me.chkAutoRadio.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAutoRadio.Location = New System.Drawing.Point(201, 97)
        Me.chkAutoRadio.Name = "chkAutoRadio"
        Me.chkAutoRadio.Size = New System.Drawing.Size(19, 16)
        Me.chkAutoRadio.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.chkAutoRadio, "Select this check box to increment the Radio Group for each Group of Fields")
        '
        'Label7
        '
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(220, 97)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 13)
        Me.Label7.TabIndex = 172
        Me.Label7.Text = "Auto"
        Me.ToolTip1.SetToolTip(Me.Label7, "Select this check box to increment the Radio Group for each Group of Fields")
        '
        'gbUpDown
        '
        Me.gbUpDown.Controls.Add(Me.rbDown)
        Me.gbUpDown.Controls.Add(Me.rbVCenter)
        Me.gbUpDown.Controls.Add(Me.rbUp)
        Me.gbUpDown.Location = New System.Drawing.Point(354, 32)
        Me.gbUpDown.Name = "gbUpDown"
        Me.gbUpDown.Size = New System.Drawing.Size(77, 65)
        Me.gbUpDown.TabIndex = 131
        Me.gbUpDown.TabStop = False
        '
        'rbDown
        '
        Me.rbDown.Checked = True
        Me.rbDown.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbDown.Location = New System.Drawing.Point(7, 43)
        Me.rbDown.Name = "rbDown"
        Me.rbDown.Size = New System.Drawing.Size(67, 18)
        Me.rbDown.TabIndex = 2
        Me.rbDown.TabStop = True
        Me.rbDown.Text = "Down"
        '
        'rbVCenter
        '
        Me.rbVCenter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbVCenter.Location = New System.Drawing.Point(7, 25)
        Me.rbVCenter.Name = "rbVCenter"
        Me.rbVCenter.Size = New System.Drawing.Size(67, 19)
        Me.rbVCenter.TabIndex = 1
        Me.rbVCenter.Text = "Center"
        '
        'rbUp
        '
        Me.rbUp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbUp.Location = New System.Drawing.Point(7, 8)
        Me.rbUp.Name = "rbUp"
        Me.rbUp.Size = New System.Drawing.Size(48, 19)
        Me.rbUp.TabIndex = 0
        Me.rbUp.Text = "Up"
        '
        'gbLeftRight
        '
        Me.gbLeftRight.Controls.Add(Me.rbRight)
        Me.gbLeftRight.Controls.Add(Me.rbHCenter)
        Me.gbLeftRight.Controls.Add(Me.rbLeft)
        Me.gbLeftRight.Location = New System.Drawing.Point(271, 32)
        Me.gbLeftRight.Name = "gbLeftRight"
        Me.gbLeftRight.Size = New System.Drawing.Size(77, 65)
        Me.gbLeftRight.TabIndex = 132
        Me.gbLeftRight.TabStop = False
        '
        'rbRight
        '
        Me.rbRight.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbRight.Location = New System.Drawing.Point(6, 44)
        Me.rbRight.Name = "rbRight"
        Me.rbRight.Size = New System.Drawing.Size(67, 18)
        Me.rbRight.TabIndex = 2
        Me.rbRight.Text = "Right"
        '
        'rbHCenter
        '
        Me.rbHCenter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbHCenter.Location = New System.Drawing.Point(6, 27)
        Me.rbHCenter.Name = "rbHCenter"
        Me.rbHCenter.Size = New System.Drawing.Size(67, 18)
        Me.rbHCenter.TabIndex = 1
        Me.rbHCenter.Text = "Center"
        '
        'rbLeft
        '
        Me.rbLeft.Checked = True
        Me.rbLeft.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbLeft.Location = New System.Drawing.Point(7, 9)
        Me.rbLeft.Name = "rbLeft"
        Me.rbLeft.Size = New System.Drawing.Size(65, 19)
        Me.rbLeft.TabIndex = 0
        Me.rbLeft.TabStop = True
        Me.rbLeft.Text = "Left"
        '
        'cbFullBorder
        '
        Me.cbFullBorder.Location = New System.Drawing.Point(125, 120)
        Me.cbFullBorder.Name = "cbFullBorder"
        Me.cbFullBorder.Size = New System.Drawing.Size(96, 18)
        Me.cbFullBorder.TabIndex = 138
        Me.cbFullBorder.Text = "Full Border"
        Me.cbFullBorder.Visible = False
        '
        'gbMasterIndex
        '
        Me.gbMasterIndex.Controls.Add(Me.chkAutoFillPersonell)
        Me.gbMasterIndex.Controls.Add(Me.txtPersonelID)
        Me.gbMasterIndex.Controls.Add(Me.Label23)
        Me.gbMasterIndex.Controls.Add(Me.txtMasterIndexDisplayCol)
        Me.gbMasterIndex.Controls.Add(Me.Label18)
        Me.gbMasterIndex.Controls.Add(Me.txtMasterTableNumber)
        Me.gbMasterIndex.Controls.Add(Me.Label2)
        Me.gbMasterIndex.Controls.Add(Me.txtmasterForms)
        Me.gbMasterIndex.Controls.Add(Me.Label13)
        Me.gbMasterIndex.Location = New System.Drawing.Point(302, 188)
        Me.gbMasterIndex.Name = "gbMasterIndex"
        Me.gbMasterIndex.Size = New System.Drawing.Size(238, 115)
        Me.gbMasterIndex.TabIndex = 119
        Me.gbMasterIndex.TabStop = False
        Me.gbMasterIndex.Text = "Master Index Combo"
        '
        'chkAutoFillPersonell
        '
        Me.chkAutoFillPersonell.Location = New System.Drawing.Point(149, 138)
        Me.chkAutoFillPersonell.Name = "chkAutoFillPersonell"
        Me.chkAutoFillPersonell.Size = New System.Drawing.Size(85, 30)
        Me.chkAutoFillPersonell.TabIndex = 169
        Me.chkAutoFillPersonell.Text = "Auto Fill Personell"
        '
        'txtPersonelID
        '
        Me.txtPersonelID.Location = New System.Drawing.Point(98, 138)
        Me.txtPersonelID.Name = "txtPersonelID"
        Me.txtPersonelID.Size = New System.Drawing.Size(46, 20)
        Me.txtPersonelID.TabIndex = 31
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(12, 148)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(86, 18)
        Me.Label23.TabIndex = 30
        Me.Label23.Text = "PersonelID #"
        '
        'txtMasterIndexDisplayCol
        '
        Me.txtMasterIndexDisplayCol.Location = New System.Drawing.Point(65, 45)
        Me.txtMasterIndexDisplayCol.Name = "txtMasterIndexDisplayCol"
        Me.txtMasterIndexDisplayCol.Size = New System.Drawing.Size(123, 20)
        Me.txtMasterIndexDisplayCol.TabIndex = 27
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(10, 40)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(67, 35)
        Me.Label18.TabIndex = 26
        Me.Label18.Text = "Display Column"
        '
        'txtMasterTableNumber
        '
        Me.txtMasterTableNumber.Location = New System.Drawing.Point(144, 16)
        Me.txtMasterTableNumber.Name = "txtMasterTableNumber"
        Me.txtMasterTableNumber.Size = New System.Drawing.Size(43, 20)
        Me.txtMasterTableNumber.TabIndex = 23
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 20)
        Me.Label2.Name = "Label2"
    End Sub
End Class
