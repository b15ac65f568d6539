Imports System.IO
Imports System.ComponentModel
Imports System.Text
Imports System.Data.OleDb
Imports System.ServiceProcess

Partial Class Toolbox6
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Toolbox6))
        '
        'lblWhite
        '
        Me.lblWhite.Size = New System.Drawing.Size(21, 21)
        Me.lblWhite.TabIndex = 150
        '
        'lblGray
        '
        Me.lblGray.BackColor = System.Drawing.Color.Gray
        Me.lblGray.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGray.Location = New System.Drawing.Point(43, 112)
        Me.lblGray.Name = "lblGray"
        Me.lblGray.Size = New System.Drawing.Size(22, 21)
        Me.lblGray.TabIndex = 149
        '
        'lblCaptionBlack
        '
        Me.lblCaptionBlack.BackColor = System.Drawing.Color.Black
        Me.lblCaptionBlack.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCaptionBlack.Location = New System.Drawing.Point(13, 112)
        Me.lblCaptionBlack.Name = "lblCaptionBlack"
        Me.lblCaptionBlack.Size = New System.Drawing.Size(22, 21)
        Me.lblCaptionBlack.TabIndex = 148
        '
        'lblCaptionColor
        '
        Me.lblCaptionColor.BackColor = System.Drawing.Color.Black
        Me.lblCaptionColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCaptionColor.ForeColor = System.Drawing.Color.Black
        Me.lblCaptionColor.Location = New System.Drawing.Point(11, 110)
        Me.lblCaptionColor.Name = "lblCaptionColor"
        Me.lblCaptionColor.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblCaptionColor.Size = New System.Drawing.Size(26, 25)
        Me.lblCaptionColor.TabIndex = 153
        '
        'lblCustomColor3
        '
        Me.lblCustomColor3.BackColor = System.Drawing.Color.Blue
        Me.lblCustomColor3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCustomColor3.Location = New System.Drawing.Point(160, 112)
        Me.lblCustomColor3.Name = "lblCustomColor3"
        Me.lblCustomColor3.Size = New System.Drawing.Size(21, 21)
        Me.lblCustomColor3.TabIndex = 156
        '
        'lblCustomColor2
        '
        Me.lblCustomColor2.BackColor = System.Drawing.Color.Lime
        Me.lblCustomColor2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCustomColor2.Location = New System.Drawing.Point(132, 112)
        Me.lblCustomColor2.Name = "lblCustomColor2"
        Me.lblCustomColor2.Size = New System.Drawing.Size(22, 21)
        Me.lblCustomColor2.TabIndex = 155
        '
        'lblCustomColor1
        '
        Me.lblCustomColor1.BackColor = System.Drawing.Color.Red
        Me.lblCustomColor1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCustomColor1.Location = New System.Drawing.Point(102, 112)
        Me.lblCustomColor1.Name = "lblCustomColor1"
        Me.lblCustomColor1.Size = New System.Drawing.Size(22, 21)
        Me.lblCustomColor1.TabIndex = 154
        '
        'gbFormatCaptions
        '
        Me.gbFormatCaptions.Controls.Add(Me.btnJoinCaptions)
        Me.gbFormatCaptions.Controls.Add(Me.btnAlignCaptionsLefts)
        Me.gbFormatCaptions.Controls.Add(Me.btnAlignCaptionsTops)
        Me.gbFormatCaptions.Location = New System.Drawing.Point(13, 153)
        Me.gbFormatCaptions.Name = "gbFormatCaptions"
        Me.gbFormatCaptions.Size = New System.Drawing.Size(225, 142)
        Me.gbFormatCaptions.TabIndex = 149
        Me.gbFormatCaptions.TabStop = False
        Me.gbFormatCaptions.Text = "Format Captions"
        Me.gbFormatCaptions.Visible = False
        '
        'btnJoinCaptions
        '
        Me.btnJoinCaptions.Location = New System.Drawing.Point(7, 35)
        Me.btnJoinCaptions.Name = "btnJoinCaptions"
        Me.btnJoinCaptions.Size = New System.Drawing.Size(211, 27)
        Me.btnJoinCaptions.TabIndex = 4
        Me.btnJoinCaptions.Text = "Join Selected Captions"
        '
        'btnAlignCaptionsLefts
        '
        Me.btnAlignCaptionsLefts.Location = New System.Drawing.Point(6, 106)
        Me.btnAlignCaptionsLefts.Name = "btnAlignCaptionsLefts"
        Me.btnAlignCaptionsLefts.Size = New System.Drawing.Size(214, 27)
        Me.btnAlignCaptionsLefts.TabIndex = 3
        Me.btnAlignCaptionsLefts.Text = "Align Lefts of Selected Captions"
        '
        'btnAlignCaptionsTops
        '
        Me.btnAlignCaptionsTops.Location = New System.Drawing.Point(7, 69)
        Me.btnAlignCaptionsTops.Name = "btnAlignCaptionsTops"
        Me.btnAlignCaptionsTops.Size = New System.Drawing.Size(211, 28)
        Me.btnAlignCaptionsTops.TabIndex = 2
        Me.btnAlignCaptionsTops.Text = "Align Tops of Selected Captions"
        '
        'rbSelectedFont
        '
        Me.rbSelectedFont.Checked = True
        Me.rbSelectedFont.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbSelectedFont.Location = New System.Drawing.Point(209, 83)
        Me.rbSelectedFont.Name = "rbSelectedFont"
        Me.rbSelectedFont.Size = New System.Drawing.Size(174, 35)
        Me.rbSelectedFont.TabIndex = 130
        Me.rbSelectedFont.TabStop = True
        Me.rbSelectedFont.Text = "Use Selected Font when creating new captions"
        '
        'rbAutoSize
        '
        Me.rbAutoSize.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbAutoSize.Location = New System.Drawing.Point(210, 46)
        Me.rbAutoSize.Name = "rbAutoSize"
        Me.rbAutoSize.Size = New System.Drawing.Size(175, 30)
        Me.rbAutoSize.TabIndex = 131
        Me.rbAutoSize.Text = "Auto Size Font From Size of Creation Box"
        '
        'RadioButton1
        '
        Me.RadioButton1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioButton1.Location = New System.Drawing.Point(211, 46)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(175, 30)
        Me.RadioButton1.TabIndex = 131
        Me.RadioButton1.Text = "Auto Size Font From Size of Creation Box"
        '
        'PanelPictures
        '
        Me.PanelPictures.Controls.Add(Me.chkWebDraw)
        Me.PanelPictures.Controls.Add(Me.GroupBox1)
        Me.PanelPictures.Controls.Add(Me.chkTiledBackground)
        Me.PanelPictures.Controls.Add(Me.chkDoNotPrintImage)
        Me.PanelPictures.Controls.Add(Me.txtAutoDirectory)
        Me.PanelPictures.Controls.Add(Me.rbAutoAddImageatRuntime)
        Me.PanelPictures.Controls.Add(Me.btnSelectDirectory)
        Me.PanelPictures.Controls.Add(Me.rbImageCapture)
        Me.PanelPictures.Controls.Add(Me.rbImageRuntime)
        Me.PanelPictures.Controls.Add(Me.rbAddFromFile)
        Me.PanelPictures.Location = New System.Drawing.Point(10, 304)
        Me.PanelPictures.Name = "PanelPictures"
        Me.PanelPictures.Size = New System.Drawing.Size(885, 146)
        Me.PanelPictures.TabIndex = 190
        Me.PanelPictures.TabStop = False
        Me.PanelPictures.Text = "Logos && Pictures"
        '
        'chkWebDraw
        '
        Me.chkWebDraw.AutoSize = True
        Me.chkWebDraw.Location = New System.Drawing.Point(681, 118)
        Me.chkWebDraw.Name = "chkWebDraw"
        Me.chkWebDraw.Size = New System.Drawing.Size(77, 17)
        Me.chkWebDraw.TabIndex = 193
        Me.chkWebDraw.Text = "Web Draw"
        Me.chkWebDraw.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnImageH)
        Me.GroupBox1.Controls.Add(Me.Label67)
        Me.GroupBox1.Controls.Add(Me.txtImageW)
        Me.GroupBox1.Controls.Add(Me.txtImageH)
        Me.GroupBox1.Controls.Add(Me.Label73)
        Me.GroupBox1.Controls.Add(Me.btnImageW)
        Me.GroupBox1.Controls.Add(Me.btnImageY)
        Me.GroupBox1.Controls.Add(Me.Label74)
        Me.GroupBox1.Controls.Add(Me.txtImageX)
        Me.GroupBox1.Controls.Add(Me.txtImageY)
        Me.GroupBox1.Controls.Add(Me.Label76)
        Me.GroupBox1.Controls.Add(Me.btnImageX)
        Me.GroupBox1.Location = New System.Drawing.Point(489, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(374, 81)
        Me.GroupBox1.TabIndex = 192
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Size and Location"
        '
        'btnImageH
        '
        Me.btnImageH.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnImageH.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImageH.Location = New System.Drawing.Point(287, 46)
        Me.btnImageH.Name = "btnImageH"
        Me.btnImageH.Size = New System.Drawing.Size(75, 26)
        Me.btnImageH.TabIndex = 160
        Me.btnImageH.Text = "Update H"
        '
        'Label67
        '
        Me.Label67.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(192, 21)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(18, 18)
        Me.Label67.TabIndex = 155
        Me.Label67.Text = "W"
        '
        'txtImageW
        '
        Me.txtImageW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImageW.Location = New System.Drawing.Point(221, 17)
        Me.txtImageW.Name = "txtImageW"
        Me.txtImageW.Size = New System.Drawing.Size(60, 20)
        Me.txtImageW.TabIndex = 156
        Me.txtImageW.Text = "0"
        '
        'txtImageH
        '
        Me.txtImageH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImageH.Location = New System.Drawing.Point(221, 46)
        Me.txtImageH.Name = "txtImageH"
        Me.txtImageH.Size = New System.Drawing.Size(60, 20)
        Me.txtImageH.TabIndex = 158
        Me.txtImageH.Text = "0"
        '
        'Label73
        '
        Me.Label73.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(192, 48)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(24, 19)
        Me.Label73.TabIndex = 157
        Me.Label73.Text = "H"
        '
        'btnImageW
        '
        Me.btnImageW.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnImageW.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImageW.Location = New System.Drawing.Point(287, 17)
        Me.btnImageW.Name = "btnImageW"
        Me.btnImageW.Size = New System.Drawing.Size(75, 26)
        Me.btnImageW.TabIndex = 159
        Me.btnImageW.Text = "Update W"
        '
        'btnImageY
        '
        Me.btnImageY.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnImageY.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImageY.Location = New System.Drawing.Point(96, 50)
        Me.btnImageY.Name = "btnImageY"
        Me.btnImageY.Size = New System.Drawing.Size(78, 24)
        Me.btnImageY.TabIndex = 154
        Me.btnImageY.Text = "Update Y"
        '
        'Label74
        '
        Me.Label74.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(7, 21)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(18, 18)
        Me.Label74.TabIndex = 149
        Me.Label74.Text = "X"
        '
        'txtImageX
        '
        Me.txtImageX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImageX.Location = New System.Drawing.Point(31, 17)
        Me.txtImageX.Name = "txtImageX"
        Me.txtImageX.Size = New System.Drawing.Size(60, 20)
        Me.txtImageX.TabIndex = 150
        Me.txtImageX.Text = "0"
        '
        'txtImageY
        '
        Me.txtImageY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImageY.Location = New System.Drawing.Point(31, 48)
        Me.txtImageY.Name = "txtImageY"
        Me.txtImageY.Size = New System.Drawing.Size(60, 20)
        Me.txtImageY.TabIndex = 152
        Me.txtImageY.Text = "0"
        '
        'Label76
        '
        Me.Label76.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(7, 52)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(24, 18)
        Me.Label76.TabIndex = 151
        Me.Label76.Text = "Y"
        '
        'btnImageX
        '
        Me.btnImageX.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnImageX.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImageX.Location = New System.Drawing.Point(96, 18)
        Me.btnImageX.Name = "btnImageX"
        Me.btnImageX.Size = New System.Drawing.Size(78, 25)
        Me.btnImageX.TabIndex = 153
        Me.btnImageX.Text = "Update X"
        '
        'chkTiledBackground
        '
        Me.chkTiledBackground.AutoSize = True
        Me.chkTiledBackground.Location = New System.Drawing.Point(482, 117)
        Me.chkTiledBackground.Name = "chkTiledBackground"
        Me.chkTiledBackground.Size = New System.Drawing.Size(146, 17)
        Me.chkTiledBackground.TabIndex = 191
        Me.chkTiledBackground.Text = "Use as Tiled Background"
        Me.chkTiledBackground.UseVisualStyleBackColor = True
        '
        'chkDoNotPrintImage
        '
        Me.chkDoNotPrintImage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDoNotPrintImage.Location = New System.Drawing.Point(781, 118)
        Me.chkDoNotPrintImage.Name = "chkDoNotPrintImage"
        Me.chkDoNotPrintImage.Size = New System.Drawing.Size(91, 16)
        Me.chkDoNotPrintImage.TabIndex = 190
        Me.chkDoNotPrintImage.Text = "Do not Print"
        '
        'txtAutoDirectory
        '
        Me.txtAutoDirectory.Enabled = False
        Me.txtAutoDirectory.Location = New System.Drawing.Point(154, 102)
        Me.txtAutoDirectory.Multiline = True
        Me.txtAutoDirectory.Name = "txtAutoDirectory"
        Me.txtAutoDirectory.Size = New System.Drawing.Size(318, 39)
        Me.txtAutoDirectory.TabIndex = 6
        '
        'rbAutoAddImageatRuntime
        '
        Me.rbAutoAddImageatRuntime.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbAutoAddImageatRuntime.Location = New System.Drawing.Point(12, 58)
        Me.rbAutoAddImageatRuntime.Name = "rbAutoAddImageatRuntime"
        Me.rbAutoAddImageatRuntime.Size = New System.Drawing.Size(449, 19)
        Me.rbAutoAddImageatRuntime.TabIndex = 5
        Me.rbAutoAddImageatRuntime.Text = "Create a location to import pictures automatically from disk at runtime"
        '
        'btnSelectDirectory
        '
        Me.btnSelectDirectory.Enabled = False
        Me.btnSelectDirectory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelectDirectory.Location = New System.Drawing.Point(10, 102)
        Me.btnSelectDirectory.Name = "btnSelectDirectory"
        Me.btnSelectDirectory.Size = New System.Drawing.Size(134, 39)
        Me.btnSelectDirectory.TabIndex = 4
        Me.btnSelectDirectory.Text = "Select Directory to get Pictures from"
        '
        'rbImageCapture
        '
        Me.rbImageCapture.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbImageCapture.Location = New System.Drawing.Point(12, 37)
        Me.rbImageCapture.Name = "rbImageCapture"
        Me.rbImageCapture.Size = New System.Drawing.Size(455, 20)
        Me.rbImageCapture.TabIndex = 1
        Me.rbImageCapture.Text = "Capture Logo/ Picture from Background Scanned Image"
        '
        'rbImageRuntime
        '
        Me.rbImageRuntime.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbImageRuntime.Location = New System.Drawing.Point(12, 76)
        Me.rbImageRuntime.Name = "rbImageRuntime"
        Me.rbImageRuntime.Size = New System.Drawing.Size(431, 27)
        Me.rbImageRuntime.TabIndex = 0
        Me.rbImageRuntime.Text = "Create a location to import pictures manually at runtime"
        '
        'rbAddFromFile
        '
        Me.rbAddFromFile.Checked = True
        Me.rbAddFromFile.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbAddFromFile.Location = New System.Drawing.Point(12, 16)
        Me.rbAddFromFile.Name = "rbAddFromFile"
        Me.rbAddFromFile.Size = New System.Drawing.Size(145, 23)
        Me.rbAddFromFile.TabIndex = 2
        Me.rbAddFromFile.TabStop = True
        Me.rbAddFromFile.Text = "Add from disk file"
        '
        'gbSelectAll
        '
        Me.gbSelectAll.Controls.Add(Me.Label49)
        Me.gbSelectAll.Controls.Add(Me.chkSelectImages)
        Me.gbSelectAll.Controls.Add(Me.chkSelectRect)
        Me.gbSelectAll.Controls.Add(Me.chkSelectLines)
        Me.gbSelectAll.Controls.Add(Me.chkSelectCaptions)
        Me.gbSelectAll.Controls.Add(Me.chkSelectData)
        Me.gbSelectAll.Location = New System.Drawing.Point(67, 655)
        Me.gbSelectAll.Name = "gbSelectAll"
        Me.gbSelectAll.Size = New System.Drawing.Size(835, 135)
        Me.gbSelectAll.TabIndex = 191
        Me.gbSelectAll.TabStop = False
        Me.gbSelectAll.Text = "Select All"
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(173, 46)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(624, 56)
        Me.Label49.TabIndex = 5
        Me.Label49.Text = resources.GetString("Label49.Text")
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkSelectImages
        '
        Me.chkSelectImages.Checked = True
        Me.chkSelectImages.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSelectImages.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSelectImages.Location = New System.Drawing.Point(11, 110)
        Me.chkSelectImages.Name = "chkSelectImages"
        Me.chkSelectImages.Size = New System.Drawing.Size(143, 20)
        Me.chkSelectImages.TabIndex = 4
        Me.chkSelectImages.Text = "Select Images"
        '
        'chkSelectRect
        '
        Me.chkSelectRect.Checked = True
        Me.chkSelectRect.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSelectRect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSelectRect.Location = New System.Drawing.Point(12, 84)
        Me.chkSelectRect.Name = "chkSelectRect"
        Me.chkSelectRect.Size = New System.Drawing.Size(142, 21)
        Me.chkSelectRect.TabIndex = 3
        Me.chkSelectRect.Text = "Select Shapes"
        '
        'chkSelectLines
        '
        Me.chkSelectLines.Checked = True
        Me.chkSelectLines.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSelectLines.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSelectLines.Location = New System.Drawing.Point(12, 62)
        Me.chkSelectLines.Name = "chkSelectLines"
        Me.chkSelectLines.Size = New System.Drawing.Size(142, 21)
        Me.chkSelectLines.TabIndex = 2
        Me.chkSelectLines.Text = "Select Lines"
        '
        'chkSelectCaptions
        '
        Me.chkSelectCaptions.Checked = True
        Me.chkSelectCaptions.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSelectCaptions.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSelectCaptions.Location = New System.Drawing.Point(12, 42)
        Me.chkSelectCaptions.Name = "chkSelectCaptions"
        Me.chkSelectCaptions.Size = New System.Drawing.Size(142, 20)
        Me.chkSelectCaptions.TabIndex = 1
        Me.chkSelectCaptions.Text = "Select Captions"
        '
        'chkSelectData
        '
        Me.chkSelectData.Checked = True
        Me.chkSelectData.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSelectData.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSelectData.Location = New System.Drawing.Point(12, 20)
        Me.chkSelectData.Name = "chkSelectData"
        Me.chkSelectData.Size = New System.Drawing.Size(142, 20)
        Me.chkSelectData.TabIndex = 0
        Me.chkSelectData.Text = "Select Data Fields"
        '
        'gbAlias
        '
        Me.gbAlias.Controls.Add(Me.Label125)
        Me.gbAlias.Controls.Add(Me.btnEnd)
        Me.gbAlias.Controls.Add(Me.btnEnd2)
        Me.gbAlias.Controls.Add(Me.chkend2)
        Me.gbAlias.Controls.Add(Me.chkend)
        Me.gbAlias.Controls.Add(Me.chkright)
        Me.gbAlias.Controls.Add(Me.chkmiddle)
        Me.gbAlias.Controls.Add(Me.chkleft)
        Me.gbAlias.Controls.Add(Me.txtEnd2)
        Me.gbAlias.Controls.Add(Me.txtEnd)
        Me.gbAlias.Controls.Add(Me.btnRight)
        Me.gbAlias.Controls.Add(Me.btnMiddle)
        Me.gbAlias.Controls.Add(Me.btnLeft)
        Me.gbAlias.Controls.Add(Me.txtRight)
        Me.gbAlias.Controls.Add(Me.txtMiddle)
        Me.gbAlias.Controls.Add(Me.txtLeft)
        Me.gbAlias.Controls.Add(Me.Label124)
        Me.gbAlias.Location = New System.Drawing.Point(953, 310)
        Me.gbAlias.Name = "gbAlias"
        Me.gbAlias.Size = New System.Drawing.Size(209, 135)
        Me.gbAlias.TabIndex = 194
        Me.gbAlias.TabStop = False
        Me.gbAlias.Text = "Advanced Alias Creation"
        Me.gbAlias.Visible = False
        '
        'Label125
        '
        Me.Label125.Location = New System.Drawing.Point(7, 87)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(177, 18)
        Me.Label125.TabIndex = 174
        Me.Label125.Text = "Set to Zero"
        '
        'btnEnd
        '
        Me.btnEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnd.Location = New System.Drawing.Point(133, 108)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(27, 21)
        Me.btnEnd.TabIndex = 18
        Me.btnEnd.Text = "0"
        '
        'btnEnd2
        '
        Me.btnEnd2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnd2.Location = New System.Drawing.Point(172, 108)
        Me.btnEnd2.Name = "btnEnd2"
        Me.btnEnd2.Size = New System.Drawing.Size(26, 21)
        Me.btnEnd2.TabIndex = 17
        Me.btnEnd2.Text = "0"
        '
        'chkend2
        '
        Me.chkend2.Location = New System.Drawing.Point(174, 69)
        Me.chkend2.Name = "chkend2"
        Me.chkend2.Size = New System.Drawing.Size(24, 16)
        Me.chkend2.TabIndex = 16
        '
        'chkend
        '
        Me.chkend.Location = New System.Drawing.Point(134, 69)
        Me.chkend.Name = "chkend"
        Me.chkend.Size = New System.Drawing.Size(24, 16)
        Me.chkend.TabIndex = 15
        '
        'chkright
        '
        Me.chkright.Location = New System.Drawing.Point(95, 69)
        Me.chkright.Name = "chkright"
        Me.chkright.Size = New System.Drawing.Size(24, 16)
        Me.chkright.TabIndex = 14
        '
        'chkmiddle
        '
        Me.chkmiddle.Location = New System.Drawing.Point(55, 69)
        Me.chkmiddle.Name = "chkmiddle"
        Me.chkmiddle.Size = New System.Drawing.Size(24, 16)
        Me.chkmiddle.TabIndex = 13
        '
        'chkleft
        '
        Me.chkleft.Location = New System.Drawing.Point(16, 69)
        Me.chkleft.Name = "chkleft"
        Me.chkleft.Size = New System.Drawing.Size(24, 16)
        Me.chkleft.TabIndex = 12
        '
        'txtEnd2
        '
        Me.txtEnd2.Location = New System.Drawing.Point(166, 25)
        Me.txtEnd2.Name = "txtEnd2"
        Me.txtEnd2.Size = New System.Drawing.Size(39, 20)
        Me.txtEnd2.TabIndex = 11
        '
        'txtEnd
        '
        Me.txtEnd.Location = New System.Drawing.Point(126, 25)
        Me.txtEnd.Name = "txtEnd"
        Me.txtEnd.Size = New System.Drawing.Size(40, 20)
        Me.txtEnd.TabIndex = 10
        '
        'btnRight
        '
        Me.btnRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRight.Location = New System.Drawing.Point(96, 108)
        Me.btnRight.Name = "btnRight"
        Me.btnRight.Size = New System.Drawing.Size(26, 21)
        Me.btnRight.TabIndex = 7
        Me.btnRight.Text = "0"
        '
        'btnMiddle
        '
        Me.btnMiddle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMiddle.Location = New System.Drawing.Point(54, 108)
        Me.btnMiddle.Name = "btnMiddle"
        Me.btnMiddle.Size = New System.Drawing.Size(26, 21)
        Me.btnMiddle.TabIndex = 6
        Me.btnMiddle.Text = "0"
        '
        'btnLeft
        '
        Me.btnLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLeft.Location = New System.Drawing.Point(8, 108)
        Me.btnLeft.Name = "btnLeft"
        Me.btnLeft.Size = New System.Drawing.Size(27, 21)
        Me.btnLeft.TabIndex = 5
        Me.btnLeft.Text = "0"
        '
        'txtRight
        '
        Me.txtRight.Location = New System.Drawing.Point(86, 25)
        Me.txtRight.Name = "txtRight"
        Me.txtRight.Size = New System.Drawing.Size(40, 20)
        Me.txtRight.TabIndex = 4
        '
        'txtMiddle
        '
        Me.txtMiddle.Location = New System.Drawing.Point(47, 25)
        Me.txtMiddle.Name = "txtMiddle"
        Me.txtMiddle.Size = New System.Drawing.Size(39, 20)
        Me.txtMiddle.TabIndex = 2
        '
        'txtLeft
        '
        Me.txtLeft.Location = New System.Drawing.Point(7, 25)
        Me.txtLeft.Name = "txtLeft"
        Me.txtLeft.Size = New System.Drawing.Size(40, 20)
        Me.txtLeft.TabIndex = 0
        '
        'Label124
        '
        Me.Label124.Location = New System.Drawing.Point(7, 52)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(177, 18)
        Me.Label124.TabIndex = 173
        Me.Label124.Text = "Auto Increment"
        '
        'btnAlias
        '
        Me.btnAlias.Location = New System.Drawing.Point(1046, 179)
        Me.btnAlias.Name = "btnAlias"
        Me.btnAlias.Size = New System.Drawing.Size(30, 24)
        Me.btnAlias.TabIndex = 193
        Me.btnAlias.Text = "..."
        '
        'lblColor
        '
        Me.lblColor.BackColor = System.Drawing.Color.Black
        Me.lblColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor.Location = New System.Drawing.Point(953, 11)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(15, 15)
        Me.lblColor.TabIndex = 192
        Me.lblColor.Visible = False
        '
        'rbImages
        '
        Me.rbImages.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbImages.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbImages.Image = CType(resources.GetObject("rbImages.Image"), System.Drawing.Image)
        Me.rbImages.Location = New System.Drawing.Point(31, 30)
        Me.rbImages.Name = "rbImages"
        Me.rbImages.Size = New System.Drawing.Size(31, 30)
        Me.rbImages.TabIndex = 181
        Me.ToolTip1.SetToolTip(Me.rbImages, "Pictue/ Logo Tool")
        '
        'rbRect
        '
        Me.rbRect.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbRect.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbRect.Image = CType(resources.GetObject("rbRect.Image"), System.Drawing.Image)
        Me.rbRect.Location = New System.Drawing.Point(0, 60)
        Me.rbRect.Name = "rbRect"
        Me.rbRect.Size = New System.Drawing.Size(31, 30)
        Me.rbRect.TabIndex = 180
        Me.ToolTip1.SetToolTip(Me.rbRect, "Shape Tool")
        '
        'rbLines
        '
        Me.rbLines.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbLines.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbLines.Image = CType(resources.GetObject("rbLines.Image"), System.Drawing.Image)
        Me.rbLines.Location = New System.Drawing.Point(31, 0)
        Me.rbLines.Name = "rbLines"
        Me.rbLines.Size = New System.Drawing.Size(31, 30)
        Me.rbLines.TabIndex = 179
        Me.ToolTip1.SetToolTip(Me.rbLines, "Line Tool")
        '
        'rbCaptions
        '
        Me.rbCaptions.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbCaptions.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbCaptions.Image = CType(resources.GetObject("rbCaptions.Image"), System.Drawing.Image)
        Me.rbCaptions.Location = New System.Drawing.Point(0, 30)
        Me.rbCaptions.Name = "rbCaptions"
        Me.rbCaptions.Size = New System.Drawing.Size(31, 30)
        Me.rbCaptions.TabIndex = 178
        Me.ToolTip1.SetToolTip(Me.rbCaptions, "Caption Tool")
        '
        'rbFilltexts
        '
        Me.rbFilltexts.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbFilltexts.BackColor = System.Drawing.Color.Red
        Me.rbFilltexts.Checked = True
        Me.rbFilltexts.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbFilltexts.Image = CType(resources.GetObject("rbFilltexts.Image"), System.Drawing.Image)
        Me.rbFilltexts.Location = New System.Drawing.Point(0, 0)
        Me.rbFilltexts.Name = "rbFilltexts"
        Me.rbFilltexts.Size = New System.Drawing.Size(31, 30)
        Me.rbFilltexts.TabIndex = 177
        Me.rbFilltexts.TabStop = True
        Me.ToolTip1.SetToolTip(Me.rbFilltexts, "Data Field Tool")
        Me.rbFilltexts.UseVisualStyleBackColor = False
        '
        'rbAll
        '
        Me.rbAll.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbAll.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbAll.Image = CType(resources.GetObject("rbAll.Image"), System.Drawing.Image)
        Me.rbAll.Location = New System.Drawing.Point(31, 60)
        Me.rbAll.Name = "rbAll"
        Me.rbAll.Size = New System.Drawing.Size(31, 30)
        Me.rbAll.TabIndex = 184
        Me.ToolTip1.SetToolTip(Me.rbAll, "Select All Object Tool")
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Location = New System.Drawing.Point(948, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(38, 189)
        Me.Panel1.TabIndex = 196
        Me.Panel1.Visible = False
        '
        'rbFocus
        '
        Me.rbFocus.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbFocus.Location = New System.Drawing.Point(10, 9)
        Me.rbFocus.Name = "rbFocus"
        Me.rbFocus.Size = New System.Drawing.Size(19, 19)
        Me.rbFocus.TabIndex = 197
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Picture Files|*.bmp;*.jpg;*.jpeg;*.gif;*.tif;*.ico"
        Me.OpenFileDialog1.Title = "Select an Image for the Button"
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Button2.ImageIndex = 2
        Me.Button2.ImageList = Me.ImageList1
        Me.Button2.Location = New System.Drawing.Point(948, 2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(29, 28)
        Me.Button2.TabIndex = 195
        '
        'Panel5
        '
        Me.Panel5.Location = New System.Drawing.Point(0, 150)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(32, 10)
        Me.Panel5.TabIndex = 198
        '
        'Toolbox6
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(979, 163)
        Me.Controls.Add(Me.PanelPictures)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.PanelFields)
        Me.Controls.Add(Me.PanelCaptions)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.gbAlias)
        Me.Controls.Add(Me.btnAlias)
        Me.Controls.Add(Me.gbButton2)
        Me.Controls.Add(Me.lblColor)
        Me.Controls.Add(Me.gbSelectAll)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.rbImages)
        Me.Controls.Add(Me.rbRect)
        Me.Controls.Add(Me.rbLines)
        Me.Controls.Add(Me.rbCaptions)
        Me.Controls.Add(Me.rbFilltexts)
        Me.Controls.Add(Me.rbAll)
        Me.Controls.Add(Me.lblCursorLocation)
        Me.Controls.Add(Me.lblControlName)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.rbFocus)
        Me.Controls.Add(Me.chkRequired)
        Me.Controls.Add(Me.cboFont)
        Me.Controls.Add(Me.btnNewFont)
        Me.Controls.Add(Me.gbBarCode)
        Me.Controls.Add(Me.PanelLines)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Toolbox6"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Form Designer Toolbox"
        Me.PanelFields.ResumeLayout(False)
        Me.PanelFields.PerformLayout()
        Me.GBTreeList.ResumeLayout(False)
        Me.GBTreeList.PerformLayout()
        Me.gbShortList.ResumeLayout(False)
        Me.gbShortList.PerformLayout()
        Me.GBDate.ResumeLayout(False)
        Me.GBDate.PerformLayout()
        Me.gbCheckBox.ResumeLayout(False)
        Me.gbCheckBox.PerformLayout()
        Me.pnlRadioCheck.ResumeLayout(False)
        CType(Me.nudHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSpacing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNumberToCreate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mumericPermissions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbFormula.ResumeLayout(False)
        Me.gbFormula.PerformLayout()
        CType(Me.DecimalPlaces, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBButton.ResumeLayout(False)
        Me.GBButton.PerformLayout()
        Me.gbText.ResumeLayout(False)
        Me.gbText.PerformLayout()
        Me.gbHyperLink.ResumeLayout(False)
        Me.gbHyperLink.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.gbMergeParagraph.ResumeLayout(False)
        Me.gbMergeParagraph.PerformLayout()
        Me.GBTime.ResumeLayout(False)
        Me.GBTime.PerformLayout()
        Me.gbAutoFormat.ResumeLayout(False)
        Me.gbAutoFormat.PerformLayout()
        Me.gbFootNote.ResumeLayout(False)
        Me.gbFootNote.PerformLayout()
        Me.gbPictureNumber.ResumeLayout(False)
        Me.gbPictureNumber.PerformLayout()
        Me.gbCircle.ResumeLayout(False)
        Me.gbCircle.PerformLayout()
        Me.GBSignature.ResumeLayout(False)
        Me.GBSignature.PerformLayout()
        Me.gbCopyData.ResumeLayout(False)
        Me.gbCopyData.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbUpDown.ResumeLayout(False)
        Me.gbLeftRight.ResumeLayout(False)
        Me.gbMasterIndex.ResumeLayout(False)
        Me.gbMasterIndex.PerformLayout()
        Me.gbInvisible.ResumeLayout(False)
        Me.gbInvisible.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.gbCreateFields.ResumeLayout(False)
        Me.gbAliasEditor.ResumeLayout(False)
        Me.gbAliasEditor.PerformLayout()
        Me.GBCombo.ResumeLayout(False)
        Me.GBCombo.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.PanelLines.ResumeLayout(False)
        Me.gbShapes.ResumeLayout(False)
        Me.PanelHorizontalLines.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.gbLineLocation.ResumeLayout(False)
        Me.gbLineLocation.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        CType(Me.txtLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelVertLines.ResumeLayout(False)
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.gbFormatLines.ResumeLayout(False)
        Me.gbFormatLines.PerformLayout()
        Me.gbRectLocation.ResumeLayout(False)
        Me.gbRectLocation.PerformLayout()
        Me.gbBarCode.ResumeLayout(False)
        Me.gbBarCode.PerformLayout()
        Me.gbButton2.ResumeLayout(False)
        Me.gbButton2.PerformLayout()
        CType(Me.zoomPercent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.PanelCaptions.ResumeLayout(False)
        Me.gbNewText.ResumeLayout(False)
        Me.gbNewText.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.PanelEditText.ResumeLayout(False)
        Me.gbCaptionEdit.ResumeLayout(False)
        Me.gbCaptionEdit.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.gbFormatCaptions.ResumeLayout(False)
        Me.PanelPictures.ResumeLayout(False)
        Me.PanelPictures.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbSelectAll.ResumeLayout(False)
        Me.gbAlias.ResumeLayout(False)
        Me.gbAlias.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
