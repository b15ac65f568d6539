Partial Friend Class Toolbox6
    Inherits Form

#Region " Windows Form Designer generated code "

    <DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Label59.Location = New System.Drawing.Point(113, 66)
        Label59.Name = "Label59"
        Label59.Size = New System.Drawing.Size(18, 17)
        Label59.TabIndex = 32
        Label60.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Label60.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label60.Location = New System.Drawing.Point(113, 42)
        Label60.Name = "Label60"
        Label60.Size = New System.Drawing.Size(18, 17)
        Label60.TabIndex = 31
        Label63.BackColor = System.Drawing.Color.Green
        Label63.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label63.Location = New System.Drawing.Point(88, 90)
        Label63.Name = "Label63"
        Label63.Size = New System.Drawing.Size(18, 17)
        Label63.TabIndex = 28
        Label65.BackColor = System.Drawing.Color.Lime
        Label65.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label65.Location = New System.Drawing.Point(88, 66)
        Label65.Name = "Label65"
        Label65.Size = New System.Drawing.Size(18, 17)
        Label65.TabIndex = 26
        Label66.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Label66.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label66.Location = New System.Drawing.Point(88, 42)
        Label66.Name = "Label66"
        Label66.Size = New System.Drawing.Size(18, 17)
        Label66.TabIndex = 25
        Label45.BackColor = System.Drawing.Color.Olive
        Label45.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label45.Location = New System.Drawing.Point(62, 90)
        Label45.Name = "Label45"
        Label45.Size = New System.Drawing.Size(18, 17)
        Label45.TabIndex = 22
        Label47.BackColor = System.Drawing.Color.Yellow
        Label47.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label47.Location = New System.Drawing.Point(62, 66)
        Label47.Name = "Label47"
        Label47.Size = New System.Drawing.Size(18, 17)
        Label47.TabIndex = 20
        Label48.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Label48.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label48.Location = New System.Drawing.Point(62, 42)
        Label48.Name = "Label48"
        Label48.Size = New System.Drawing.Size(18, 17)
        Label48.TabIndex = 19
        Label51.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label51.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label51.Location = New System.Drawing.Point(37, 90)
        Label51.Name = "Label51"
        Label51.Size = New System.Drawing.Size(18, 17)
        Label51.TabIndex = 16
        Label53.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Label53.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label53.Location = New System.Drawing.Point(37, 66)
        Label53.Name = "Label53"
        Label53.Size = New System.Drawing.Size(18, 17)
        Label53.TabIndex = 14
        Label54.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Label54.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label54.Location = New System.Drawing.Point(37, 42)
        Label54.Name = "Label54"
        Label54.Size = New System.Drawing.Size(18, 17)
        Label54.TabIndex = 13
        Label39.BackColor = System.Drawing.Color.Maroon
        Label39.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label39.Location = New System.Drawing.Point(12, 90)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(18, 17)
        Label39.TabIndex = 10
        Label42.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Label42.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label42.Location = New System.Drawing.Point(12, 42)
        Label42.Name = "Label42"
        Label42.Size = New System.Drawing.Size(18, 17)
        Label42.TabIndex = 7
        Label37.BackColor = System.Drawing.Color.Black
        Label37.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label37.Location = New System.Drawing.Point(138, 17)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(18, 18)
        Label37.TabIndex = 5
        Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label36.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label36.Location = New System.Drawing.Point(113, 17)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(18, 18)
        Label36.TabIndex = 4
        Label35.BackColor = System.Drawing.Color.Gray
        Label35.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label35.Location = New System.Drawing.Point(88, 17)
        Label35.Name = "Label35"
        Label35.Size = New System.Drawing.Size(18, 18)
        Label35.TabIndex = 3
        Label34.BackColor = System.Drawing.Color.Silver
        Label34.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label34.Location = New System.Drawing.Point(62, 17)
        Label34.Name = "Label34"
        Label34.Size = New System.Drawing.Size(18, 18)
        Label34.TabIndex = 2
        Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Label33.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label33.Location = New System.Drawing.Point(37, 17)
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(18, 18)
        Label33.TabIndex = 1
        Label32.BackColor = System.Drawing.Color.White
        Label32.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label32.Location = New System.Drawing.Point(12, 17)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(18, 18)
        Label32.TabIndex = 0
        lblColorSelecter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblColorSelecter.Location = New System.Drawing.Point(134, 14)
        lblColorSelecter.Name = "lblColorSelecter"
        lblColorSelecter.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        lblColorSelecter.Size = New System.Drawing.Size(24, 23)
        lblColorSelecter.TabIndex = 56
        Label117.Location = New System.Drawing.Point(572, 74)
        Label117.Name = "Label117"
        Label117.Size = New System.Drawing.Size(81, 28)
        Label117.TabIndex = 167
        Label117.Text = "Line Thickness"
        Label117.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        txtLineWidth.Location = New System.Drawing.Point(588, 111)
        txtLineWidth.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        txtLineWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        txtLineWidth.Name = "txtLineWidth"
        txtLineWidth.Size = New System.Drawing.Size(60, 20)
        txtLineWidth.TabIndex = 168
        txtLineWidth.Value = New Decimal(New Integer() {1, 0, 0, 0})
        cboLineStyle.Items.AddRange(New Object() {"Solid", "Dash", "Dot", "Dash Dot", "Dash Dot Dot", "Custom"})
        cboLineStyle.Location = New System.Drawing.Point(566, 37)
        cboLineStyle.Name = "cboLineStyle"
        cboLineStyle.Size = New System.Drawing.Size(93, 21)
        cboLineStyle.TabIndex = 164
        cboLineStyle.Text = "Solid"
        Label4.Location = New System.Drawing.Point(569, 18)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(79, 14)
        Label4.TabIndex = 169
        Label4.Text = "Line Style"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        PanelVertLines.Controls.Add(GroupBox19)
        PanelVertLines.Controls.Add(GroupBox21)
        PanelVertLines.Location = New System.Drawing.Point(8, 170)
        PanelVertLines.Name = "PanelVertLines"
        PanelVertLines.Size = New System.Drawing.Size(329, 143)
        PanelVertLines.TabIndex = 21
        GroupBox19.Controls.Add(Label145)
        GroupBox19.Controls.Add(txtVLinesYCoordinateTop)
        GroupBox19.Controls.Add(rbVLinesCursor)
        GroupBox19.Controls.Add(rbVLinesYCoordinateTop)
        GroupBox19.Controls.Add(rbVLinesSnapTop)
        GroupBox19.Location = New System.Drawing.Point(5, 2)
        GroupBox19.Name = "GroupBox19"
        GroupBox19.Size = New System.Drawing.Size(138, 140)
        GroupBox19.TabIndex = 16
        GroupBox19.TabStop = False
        GroupBox19.Text = "Top of Line"
        Label145.Location = New System.Drawing.Point(23, 82)
        Label145.Name = "Label145"
        Label145.Size = New System.Drawing.Size(25, 21)
        Label145.TabIndex = 18
        Label145.Text = "Y="
        txtVLinesYCoordinateTop.Enabled = False
        txtVLinesYCoordinateTop.Location = New System.Drawing.Point(52, 80)
        txtVLinesYCoordinateTop.Name = "txtVLinesYCoordinateTop"
        txtVLinesYCoordinateTop.Size = New System.Drawing.Size(58, 20)
        txtVLinesYCoordinateTop.TabIndex = 17
        rbVLinesCursor.FlatStyle = System.Windows.Forms.FlatStyle.System
        rbVLinesCursor.Location = New System.Drawing.Point(5, 100)
        rbVLinesCursor.Name = "rbVLinesCursor"
        rbVLinesCursor.Size = New System.Drawing.Size(129, 37)
        rbVLinesCursor.TabIndex = 16
        rbVLinesCursor.Text = "Start top of line at cursor location"
        rbVLinesYCoordinateTop.FlatStyle = System.Windows.Forms.FlatStyle.System
        rbVLinesYCoordinateTop.Location = New System.Drawing.Point(5, 50)
        rbVLinesYCoordinateTop.Name = "rbVLinesYCoordinateTop"
        rbVLinesYCoordinateTop.Size = New System.Drawing.Size(131, 30)
        rbVLinesYCoordinateTop.TabIndex = 15
        rbVLinesYCoordinateTop.Text = "Start at a specific Y Coordinate"
        rbVLinesSnapTop.Checked = True
        rbVLinesSnapTop.FlatStyle = System.Windows.Forms.FlatStyle.System
        rbVLinesSnapTop.Location = New System.Drawing.Point(5, 16)
        rbVLinesSnapTop.Name = "rbVLinesSnapTop"
        rbVLinesSnapTop.Size = New System.Drawing.Size(126, 31)
        rbVLinesSnapTop.TabIndex = 14
        rbVLinesSnapTop.TabStop = True
        rbVLinesSnapTop.Text = "Start at closest upper line"
        GroupBox21.Controls.Add(Label118)
        GroupBox21.Controls.Add(chkSnapToBottomLine)
        GroupBox21.Controls.Add(Label149)
        GroupBox21.Controls.Add(txtVLinesYCoordinateBottom)
        GroupBox21.Controls.Add(rbVLinesYCoordinateBottom)
        GroupBox21.Controls.Add(rbVLinesSnapBottom)
        GroupBox21.Location = New System.Drawing.Point(148, 2)
        GroupBox21.Name = "GroupBox21"
        GroupBox21.Size = New System.Drawing.Size(178, 140)
        GroupBox21.TabIndex = 19
        GroupBox21.TabStop = False
        GroupBox21.Text = "Bottom of Line"
        Label118.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label118.Location = New System.Drawing.Point(98, 88)
        Label118.Name = "Label118"
        Label118.Size = New System.Drawing.Size(68, 14)
        Label118.TabIndex = 22
        Label118.Text = "(Right Click)"
        chkSnapToBottomLine.Checked = True
        chkSnapToBottomLine.CheckState = System.Windows.Forms.CheckState.Checked
        chkSnapToBottomLine.Enabled = False
        chkSnapToBottomLine.FlatStyle = System.Windows.Forms.FlatStyle.System
        chkSnapToBottomLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkSnapToBottomLine.Location = New System.Drawing.Point(25, 106)
        chkSnapToBottomLine.Name = "chkSnapToBottomLine"
        chkSnapToBottomLine.Size = New System.Drawing.Size(145, 30)
        chkSnapToBottomLine.TabIndex = 19
        chkSnapToBottomLine.Text = "Get Y Coordinate of next lower line"
        Label149.Location = New System.Drawing.Point(26, 85)
        Label149.Name = "Label149"
        Label149.Size = New System.Drawing.Size(26, 21)
        Label149.TabIndex = 18
        Label149.Text = "Y="
        txtVLinesYCoordinateBottom.Enabled = False
        txtVLinesYCoordinateBottom.Location = New System.Drawing.Point(55, 83)
        txtVLinesYCoordinateBottom.Name = "txtVLinesYCoordinateBottom"
        txtVLinesYCoordinateBottom.Size = New System.Drawing.Size(41, 20)
        txtVLinesYCoordinateBottom.TabIndex = 17
        rbVLinesYCoordinateBottom.FlatStyle = System.Windows.Forms.FlatStyle.System
        rbVLinesYCoordinateBottom.Location = New System.Drawing.Point(8, 50)
        rbVLinesYCoordinateBottom.Name = "rbVLinesYCoordinateBottom"
        rbVLinesYCoordinateBottom.Size = New System.Drawing.Size(162, 31)
        rbVLinesYCoordinateBottom.TabIndex = 15
        rbVLinesYCoordinateBottom.Text = "End new line a Y Coordinate (Below)"
        rbVLinesSnapBottom.Checked = True
        rbVLinesSnapBottom.FlatStyle = System.Windows.Forms.FlatStyle.System
        rbVLinesSnapBottom.Location = New System.Drawing.Point(8, 16)
        rbVLinesSnapBottom.Name = "rbVLinesSnapBottom"
        rbVLinesSnapBottom.Size = New System.Drawing.Size(158, 32)
        rbVLinesSnapBottom.TabIndex = 14
        rbVLinesSnapBottom.TabStop = True
        rbVLinesSnapBottom.Text = "End new line at closest lower line"
        gbFormatLines.Controls.Add(Label115)
        gbFormatLines.Controls.Add(txtLineSpace)
        gbFormatLines.Controls.Add(Label114)
        gbFormatLines.Controls.Add(btnMakeLineSpacingEqual)
        gbFormatLines.Controls.Add(rbSelectHorizontalLines)
        gbFormatLines.Controls.Add(rbSelectVerticalLines)
        gbFormatLines.Controls.Add(rbSelectAllLines)
        gbFormatLines.Location = New System.Drawing.Point(347, 164)
        gbFormatLines.Name = "gbFormatLines"
        gbFormatLines.Size = New System.Drawing.Size(315, 141)
        gbFormatLines.TabIndex = 166
        gbFormatLines.TabStop = False
        gbFormatLines.Text = "Format Lines"
        gbFormatLines.Visible = False
        Label115.Location = New System.Drawing.Point(197, 90)
        Label115.Name = "Label115"
        Label115.Size = New System.Drawing.Size(80, 17)
        Label115.TabIndex = 7
        Label115.Text = "Pixels Apart"
        txtLineSpace.Location = New System.Drawing.Point(144, 84)
        txtLineSpace.Name = "txtLineSpace"
        txtLineSpace.Size = New System.Drawing.Size(48, 20)
        txtLineSpace.TabIndex = 6
        txtLineSpace.Text = "50"
        Label114.Location = New System.Drawing.Point(7, 89)
        Label114.Name = "Label114"
        Label114.Size = New System.Drawing.Size(137, 15)
        Label114.TabIndex = 5
        Label114.Text = "Space Selected Lines"
        btnMakeLineSpacingEqual.Location = New System.Drawing.Point(158, 16)
        btnMakeLineSpacingEqual.Name = "btnMakeLineSpacingEqual"
        btnMakeLineSpacingEqual.Size = New System.Drawing.Size(149, 60)
        btnMakeLineSpacingEqual.TabIndex = 3
        btnMakeLineSpacingEqual.Text = "Make the Spacing of the Selected Lines Equal"
        rbSelectHorizontalLines.Location = New System.Drawing.Point(8, 60)
        rbSelectHorizontalLines.Name = "rbSelectHorizontalLines"
        rbSelectHorizontalLines.Size = New System.Drawing.Size(134, 22)
        rbSelectHorizontalLines.TabIndex = 2
        rbSelectHorizontalLines.Text = "Select Horizontal"
        rbSelectVerticalLines.Location = New System.Drawing.Point(8, 38)
        rbSelectVerticalLines.Name = "rbSelectVerticalLines"
        rbSelectVerticalLines.Size = New System.Drawing.Size(149, 22)
        rbSelectVerticalLines.TabIndex = 1
        rbSelectVerticalLines.Text = "Select Vertical"
        rbSelectAllLines.Checked = True
        rbSelectAllLines.Location = New System.Drawing.Point(8, 17)
        rbSelectAllLines.Name = "rbSelectAllLines"
        rbSelectAllLines.Size = New System.Drawing.Size(143, 22)
        rbSelectAllLines.TabIndex = 0
        rbSelectAllLines.TabStop = True
        rbSelectAllLines.Text = "Select All Lines"
        gbRectLocation.Controls.Add(btnRectH)
        gbRectLocation.Controls.Add(btnRectW)
        gbRectLocation.Controls.Add(btnRectY)
        gbRectLocation.Controls.Add(Label84)
        gbRectLocation.Controls.Add(txtRectH)
        gbRectLocation.Controls.Add(txtRectX)
        gbRectLocation.Controls.Add(Label85)
        gbRectLocation.Controls.Add(txtRectW)
        gbRectLocation.Controls.Add(Label86)
        gbRectLocation.Controls.Add(txtRectY)
        gbRectLocation.Controls.Add(Label87)
        gbRectLocation.Controls.Add(btnRectX)
        gbRectLocation.Location = New System.Drawing.Point(672, 170)
        gbRectLocation.Name = "gbRectLocation"
        gbRectLocation.Size = New System.Drawing.Size(173, 120)
        gbRectLocation.TabIndex = 155
        gbRectLocation.TabStop = False
        gbRectLocation.Text = "Location && Size"
        btnRectH.FlatStyle = System.Windows.Forms.FlatStyle.System
        btnRectH.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnRectH.Location = New System.Drawing.Point(96, 92)
        btnRectH.Name = "btnRectH"
        btnRectH.Size = New System.Drawing.Size(65, 19)
        btnRectH.TabIndex = 112
        btnRectH.Text = "Update H"
        btnRectW.FlatStyle = System.Windows.Forms.FlatStyle.System
        btnRectW.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnRectW.Location = New System.Drawing.Point(96, 69)
        btnRectW.Name = "btnRectW"
        btnRectW.Size = New System.Drawing.Size(65, 19)
        btnRectW.TabIndex = 111
        btnRectW.Text = "Update W"
        btnRectY.FlatStyle = System.Windows.Forms.FlatStyle.System
        btnRectY.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnRectY.Location = New System.Drawing.Point(96, 46)
        btnRectY.Name = "btnRectY"
        btnRectY.Size = New System.Drawing.Size(65, 19)
        btnRectY.TabIndex = 110
        btnRectY.Text = "Update Y"
        Label84.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label84.Location = New System.Drawing.Point(8, 21)
        Label84.Name = "Label84"
        Label84.Size = New System.Drawing.Size(18, 18)
        Label84.TabIndex = 96
        Label84.Text = "X"
        txtRectH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtRectH.Location = New System.Drawing.Point(31, 88)
        txtRectH.Name = "txtRectH"
        txtRectH.Size = New System.Drawing.Size(65, 20)
        txtRectH.TabIndex = 103
        txtRectH.Text = "1000"
        txtRectX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtRectX.Location = New System.Drawing.Point(31, 18)
        txtRectX.Name = "txtRectX"
        txtRectX.Size = New System.Drawing.Size(65, 20)
        txtRectX.TabIndex = 97
        txtRectX.Text = "50"
        Label85.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label85.Location = New System.Drawing.Point(8, 92)
        Label85.Name = "Label85"
        Label85.Size = New System.Drawing.Size(29, 19)
        Label85.TabIndex = 102
        Label85.Text = "H"
        txtRectW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtRectW.Location = New System.Drawing.Point(31, 65)
        txtRectW.Name = "txtRectW"
        txtRectW.Size = New System.Drawing.Size(65, 20)
        txtRectW.TabIndex = 101
        txtRectW.Text = "750"
        Label86.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label86.Location = New System.Drawing.Point(7, 69)
        Label86.Name = "Label86"
        Label86.Size = New System.Drawing.Size(29, 19)
        Label86.TabIndex = 100
        Label86.Text = "W"
        txtRectY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtRectY.Location = New System.Drawing.Point(31, 42)
        txtRectY.Name = "txtRectY"
        txtRectY.Size = New System.Drawing.Size(65, 20)
        txtRectY.TabIndex = 99
        txtRectY.Text = "50"
        Label87.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label87.Location = New System.Drawing.Point(8, 46)
        Label87.Name = "Label87"
        Label87.Size = New System.Drawing.Size(29, 19)
        Label87.TabIndex = 98
        Label87.Text = "Y"
        btnRectX.FlatStyle = System.Windows.Forms.FlatStyle.System
        btnRectX.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnRectX.Location = New System.Drawing.Point(96, 23)
        btnRectX.Name = "btnRectX"
        btnRectX.Size = New System.Drawing.Size(65, 19)
        btnRectX.TabIndex = 109
        btnRectX.Text = "Update X"
        chkDoNotPrintShape.FlatStyle = System.Windows.Forms.FlatStyle.System
        chkDoNotPrintShape.Location = New System.Drawing.Point(672, 129)
        chkDoNotPrintShape.Name = "chkDoNotPrintShape"
        chkDoNotPrintShape.Size = New System.Drawing.Size(134, 19)
        chkDoNotPrintShape.TabIndex = 190
        chkDoNotPrintShape.Text = "Do not Print"
        gbBarCode.Controls.Add(rbBarCodeViewCode)
        gbBarCode.Controls.Add(rbBarCodeViewText)
        gbBarCode.Controls.Add(Label31)
        gbBarCode.Controls.Add(txtBarCode)
        gbBarCode.Location = New System.Drawing.Point(7, 304)
        gbBarCode.Name = "gbBarCode"
        gbBarCode.Size = New System.Drawing.Size(238, 111)
        gbBarCode.TabIndex = 143
        gbBarCode.TabStop = False
        gbBarCode.Text = "Bar Code"
        gbBarCode.Visible = False
        rbBarCodeViewCode.AutoSize = True
        rbBarCodeViewCode.Location = New System.Drawing.Point(116, 21)
        rbBarCodeViewCode.Name = "rbBarCodeViewCode"
        rbBarCodeViewCode.Size = New System.Drawing.Size(76, 17)
        rbBarCodeViewCode.TabIndex = 3
        rbBarCodeViewCode.TabStop = True
        rbBarCodeViewCode.Text = "View Code"
        rbBarCodeViewCode.UseVisualStyleBackColor = True
        rbBarCodeViewText.AutoSize = True
        rbBarCodeViewText.Location = New System.Drawing.Point(13, 20)
        rbBarCodeViewText.Name = "rbBarCodeViewText"
        rbBarCodeViewText.Size = New System.Drawing.Size(72, 17)
        rbBarCodeViewText.TabIndex = 2
        rbBarCodeViewText.TabStop = True
        rbBarCodeViewText.Text = "View Text"
        rbBarCodeViewText.UseVisualStyleBackColor = True
        Label31.Location = New System.Drawing.Point(6, 46)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(161, 57)
        Label31.TabIndex = 1
        Label31.Text = "Index of Element that contains the value to be displayed in the bar code"
        txtBarCode.Location = New System.Drawing.Point(178, 63)
        txtBarCode.Name = "txtBarCode"
        txtBarCode.Size = New System.Drawing.Size(51, 20)
        txtBarCode.TabIndex = 0
        cboFont.ItemHeight = 13
        cboFont.Location = New System.Drawing.Point(275, 2)
        cboFont.MaxDropDownItems = 20
        cboFont.Name = "cboFont"
        cboFont.Size = New System.Drawing.Size(192, 21)
        cboFont.TabIndex = 188
        btnNewFont.FlatStyle = System.Windows.Forms.FlatStyle.System
        btnNewFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnNewFont.Location = New System.Drawing.Point(472, 2)
        btnNewFont.Name = "btnNewFont"
        btnNewFont.Size = New System.Drawing.Size(22, 21)
        btnNewFont.TabIndex = 189
        btnNewFont.Text = "..."
        ToolTip1.SetToolTip(btnNewFont, "Open Font Dialog")
        gbButton2.Controls.Add(Label68)
        gbButton2.Controls.Add(zoomPercent)
        gbButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        gbButton2.Location = New System.Drawing.Point(24, 265)
        gbButton2.Name = "gbButton2"
        gbButton2.Size = New System.Drawing.Size(287, 40)
        gbButton2.TabIndex = 197
        gbButton2.TabStop = False
        gbButton2.Visible = False
        Label68.AutoSize = True
        Label68.Location = New System.Drawing.Point(8, 13)
        Label68.Name = "Label68"
        Label68.Size = New System.Drawing.Size(123, 13)
        Label68.TabIndex = 198
        Label68.Text = "Quick Zoom Percentage"
        zoomPercent.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        zoomPercent.Location = New System.Drawing.Point(163, 10)
        zoomPercent.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        zoomPercent.Name = "zoomPercent"
        zoomPercent.Size = New System.Drawing.Size(84, 20)
        zoomPercent.TabIndex = 197
        chkRequired.FlatStyle = System.Windows.Forms.FlatStyle.System
        chkRequired.Location = New System.Drawing.Point(10, 365)
        chkRequired.Name = "chkRequired"
        chkRequired.Size = New System.Drawing.Size(109, 18)
        chkRequired.TabIndex = 140
        chkRequired.Text = "Required Field"
        Panel3.Controls.Add(rbSelect)
        Panel3.Controls.Add(rbCreate)
        Panel3.Location = New System.Drawing.Point(-6, 92)
        Panel3.Name = "Panel3"
        Panel3.Size = New System.Drawing.Size(77, 59)
        Panel3.TabIndex = 185
        rbSelect.FlatStyle = System.Windows.Forms.FlatStyle.System
        rbSelect.Location = New System.Drawing.Point(10, 35)
        rbSelect.Name = "rbSelect"
        rbSelect.Size = New System.Drawing.Size(67, 17)
        rbSelect.TabIndex = 173
        rbSelect.Tag = "723, 124"
        rbSelect.Text = "Edit"
        ToolTip1.SetToolTip(rbSelect, "Edit Object Mode")
        rbCreate.Checked = True
        rbCreate.FlatStyle = System.Windows.Forms.FlatStyle.System
        rbCreate.Location = New System.Drawing.Point(10, 10)
        rbCreate.Name = "rbCreate"
        rbCreate.Size = New System.Drawing.Size(69, 18)
        rbCreate.TabIndex = 174
        rbCreate.TabStop = True
        rbCreate.Tag = "723, 124"
        rbCreate.Text = "Create"
        ToolTip1.SetToolTip(rbCreate, "Create New Object Mode")
        lblCursorLocation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblCursorLocation.Location = New System.Drawing.Point(10, 166)
        lblCursorLocation.Name = "lblCursorLocation"
        lblCursorLocation.Size = New System.Drawing.Size(62, 41)
        lblCursorLocation.TabIndex = 182
        lblCursorLocation.Text = "x=1234:y=2342"
        lblControlName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblControlName.Location = New System.Drawing.Point(0, 222)
        lblControlName.Name = "lblControlName"
        lblControlName.Size = New System.Drawing.Size(66, 25)
        lblControlName.TabIndex = 183
        Label40.BackColor = System.Drawing.Color.White
        Label40.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label40.Location = New System.Drawing.Point(115, 99)
        Label40.Name = "Label40"
        Label40.Size = New System.Drawing.Size(15, 15)
        Label40.TabIndex = 62
        Label41.BackColor = System.Drawing.Color.Red
        Label41.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label41.Location = New System.Drawing.Point(10, 57)
        Label41.Name = "Label41"
        Label41.Size = New System.Drawing.Size(15, 15)
        Label41.TabIndex = 8
        PanelCaptions.Controls.Add(gbNewText)
        PanelCaptions.Controls.Add(btnConvert)
        PanelCaptions.Controls.Add(chkDoNotPrintText)
        PanelCaptions.Controls.Add(GroupBox14)
        PanelCaptions.Controls.Add(PanelEditText)
        PanelCaptions.Controls.Add(lblWhite)
        PanelCaptions.Controls.Add(lblGray)
        PanelCaptions.Controls.Add(lblCaptionBlack)
        PanelCaptions.Controls.Add(lblCaptionColor)
        PanelCaptions.Controls.Add(lblCustomColor3)
        PanelCaptions.Controls.Add(lblCustomColor2)
        PanelCaptions.Controls.Add(lblCustomColor1)
        PanelCaptions.Controls.Add(gbFormatCaptions)
        PanelCaptions.Controls.Add(rbSelectedFont)
        PanelCaptions.Controls.Add(rbAutoSize)
        PanelCaptions.Controls.Add(RadioButton1)
        PanelCaptions.Location = New System.Drawing.Point(68, 505)
        PanelCaptions.Name = "PanelCaptions"
        PanelCaptions.Size = New System.Drawing.Size(845, 147)
        PanelCaptions.TabIndex = 187
        gbNewText.Controls.Add(txtCaptions)
        gbNewText.Location = New System.Drawing.Point(440, 5)
        gbNewText.Name = "gbNewText"
        gbNewText.Size = New System.Drawing.Size(408, 138)
        gbNewText.TabIndex = 148
        gbNewText.TabStop = False
        gbNewText.Text = "Type or paste new captions here <Enter> between each line"
        txtCaptions.HideSelection = False
        txtCaptions.Location = New System.Drawing.Point(6, 18)
        txtCaptions.Multiline = True
        txtCaptions.Name = "txtCaptions"
        txtCaptions.ScrollBars = System.Windows.Forms.ScrollBars.Both
        txtCaptions.Size = New System.Drawing.Size(397, 111)
        txtCaptions.TabIndex = 7
        txtCaptions.WordWrap = False
        btnConvert.Location = New System.Drawing.Point(286, 117)
        btnConvert.Name = "btnConvert"
        btnConvert.Size = New System.Drawing.Size(148, 25)
        btnConvert.TabIndex = 191
        btnConvert.Text = "Convert to Hyperlink"
        ToolTip1.SetToolTip(btnConvert, "Convert the selected captions to Hypertext links.")
        btnConvert.UseVisualStyleBackColor = True
        chkDoNotPrintText.FlatStyle = System.Windows.Forms.FlatStyle.System
        chkDoNotPrintText.Location = New System.Drawing.Point(191, 120)
        chkDoNotPrintText.Name = "chkDoNotPrintText"
        chkDoNotPrintText.Size = New System.Drawing.Size(105, 18)
        chkDoNotPrintText.TabIndex = 190
        chkDoNotPrintText.Text = "Do not Print"
        GroupBox14.Controls.Add(rbFitText)
        GroupBox14.Controls.Add(Label112)
        GroupBox14.Controls.Add(Label111)
        GroupBox14.Controls.Add(Label110)
        GroupBox14.Controls.Add(Label109)
        GroupBox14.Controls.Add(rbStacked)
        GroupBox14.Controls.Add(rbTextHorizontal)
        GroupBox14.Controls.Add(rbTextTopToBottom)
        GroupBox14.Controls.Add(rbTextRotateCustom)
        GroupBox14.Controls.Add(txtCaptionAngle)
        GroupBox14.Controls.Add(rbTextBottomToTop)
        GroupBox14.Controls.Add(Label6)
        GroupBox14.Controls.Add(rbStretch)
        GroupBox14.Location = New System.Drawing.Point(5, 0)
        GroupBox14.Name = "GroupBox14"
        GroupBox14.Size = New System.Drawing.Size(195, 105)
        GroupBox14.TabIndex = 147
        GroupBox14.TabStop = False
        GroupBox14.Text = "Caption Orientation"
        rbFitText.FlatStyle = System.Windows.Forms.FlatStyle.System
        rbFitText.Location = New System.Drawing.Point(88, 80)
        rbFitText.Name = "rbFitText"
        rbFitText.Size = New System.Drawing.Size(75, 19)
        rbFitText.TabIndex = 153
        rbFitText.Text = "Fit in Box"
        Label112.Location = New System.Drawing.Point(170, 82)
        Label112.Name = "Label112"
        Label112.Size = New System.Drawing.Size(23, 17)
        Label112.TabIndex = 152
        Label112.Text = "K"
        Label111.Location = New System.Drawing.Point(170, 65)
        Label111.Name = "Label111"
        Label111.Size = New System.Drawing.Size(23, 22)
        Label111.TabIndex = 151
        Label111.Text = "C"
        Label110.Location = New System.Drawing.Point(170, 46)
        Label110.Name = "Label110"
        Label110.Size = New System.Drawing.Size(23, 22)
        Label110.TabIndex = 150
        Label110.Text = "A"
        Label109.Location = New System.Drawing.Point(170, 29)
        Label109.Name = "Label109"
        Label109.Size = New System.Drawing.Size(23, 22)
        Label109.TabIndex = 149
        Label109.Text = "T"
        rbStacked.FlatStyle = System.Windows.Forms.FlatStyle.System
        rbStacked.Location = New System.Drawing.Point(151, 7)
        rbStacked.Name = "rbStacked"
        rbStacked.Size = New System.Drawing.Size(39, 25)
        rbStacked.TabIndex = 148
        rbStacked.Text = "S"
        rbTextHorizontal.Checked = True
        rbTextHorizontal.FlatStyle = System.Windows.Forms.FlatStyle.System
        rbTextHorizontal.Location = New System.Drawing.Point(6, 18)
        rbTextHorizontal.Name = "rbTextHorizontal"
        rbTextHorizontal.Size = New System.Drawing.Size(119, 19)
        rbTextHorizontal.TabIndex = 2
        rbTextHorizontal.TabStop = True
        rbTextHorizontal.Text = "Horizontal Text"
        rbTextTopToBottom.FlatStyle = System.Windows.Forms.FlatStyle.System
        rbTextTopToBottom.Location = New System.Drawing.Point(6, 37)
        rbTextTopToBottom.Name = "rbTextTopToBottom"
        rbTextTopToBottom.Size = New System.Drawing.Size(114, 18)
        rbTextTopToBottom.TabIndex = 3
        rbTextTopToBottom.Text = "Top to Bottom"
        rbTextRotateCustom.FlatStyle = System.Windows.Forms.FlatStyle.System
        rbTextRotateCustom.Location = New System.Drawing.Point(6, 59)
        rbTextRotateCustom.Name = "rbTextRotateCustom"
        rbTextRotateCustom.Size = New System.Drawing.Size(62, 18)
        rbTextRotateCustom.TabIndex = 5
        rbTextRotateCustom.Text = "Angle"
        txtCaptionAngle.Location = New System.Drawing.Point(103, 55)
        txtCaptionAngle.Name = "txtCaptionAngle"
        txtCaptionAngle.Size = New System.Drawing.Size(41, 20)
        txtCaptionAngle.TabIndex = 0
        rbTextBottomToTop.Location = New System.Drawing.Point(7, 115)
        rbTextBottomToTop.Name = "rbTextBottomToTop"
        rbTextBottomToTop.Size = New System.Drawing.Size(112, 19)
        rbTextBottomToTop.TabIndex = 4
        rbTextBottomToTop.Text = "Bottom to Top"
        rbTextBottomToTop.Visible = False
        Label6.Location = New System.Drawing.Point(70, 61)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(38, 20)
        Label6.TabIndex = 147
        Label6.Text = "1-90"
        rbStretch.FlatStyle = System.Windows.Forms.FlatStyle.System
        rbStretch.Location = New System.Drawing.Point(6, 81)
        rbStretch.Name = "rbStretch"
        rbStretch.Size = New System.Drawing.Size(74, 18)
        rbStretch.TabIndex = 3
        rbStretch.Text = "Stretch"
        PanelEditText.Controls.Add(gbCaptionEdit)
        PanelEditText.Controls.Add(GroupBox5)
        PanelEditText.Location = New System.Drawing.Point(438, 2)
        PanelEditText.Name = "PanelEditText"
        PanelEditText.Size = New System.Drawing.Size(457, 142)
        PanelEditText.TabIndex = 159
        gbCaptionEdit.Controls.Add(chkJoinCaptions)
        gbCaptionEdit.Controls.Add(txtCaption)
        gbCaptionEdit.Location = New System.Drawing.Point(5, 2)
        gbCaptionEdit.Name = "gbCaptionEdit"
        gbCaptionEdit.Size = New System.Drawing.Size(399, 50)
        gbCaptionEdit.TabIndex = 158
        gbCaptionEdit.TabStop = False
        gbCaptionEdit.Text = "Caption Edit Box"
        chkJoinCaptions.AutoSize = True
        chkJoinCaptions.Location = New System.Drawing.Point(320, 18)
        chkJoinCaptions.Name = "chkJoinCaptions"
        chkJoinCaptions.Size = New System.Drawing.Size(45, 17)
        chkJoinCaptions.TabIndex = 158
        chkJoinCaptions.Text = "Join"
        chkJoinCaptions.UseVisualStyleBackColor = True
        txtCaption.Location = New System.Drawing.Point(7, 18)
        txtCaption.Name = "txtCaption"
        txtCaption.Size = New System.Drawing.Size(305, 20)
        txtCaption.TabIndex = 157
        GroupBox5.Controls.Add(btnCaptH)
        GroupBox5.Controls.Add(Label122)
        GroupBox5.Controls.Add(txtCaptionW)
        GroupBox5.Controls.Add(txtCaptionH)
        GroupBox5.Controls.Add(Label123)
        GroupBox5.Controls.Add(btnCaptW)
        GroupBox5.Controls.Add(btnCaptionY)
        GroupBox5.Controls.Add(Label12)
        GroupBox5.Controls.Add(txtCaptionX)
        GroupBox5.Controls.Add(txtCaptionY)
        GroupBox5.Controls.Add(Label14)
        GroupBox5.Controls.Add(btnCaptionX)
        GroupBox5.Location = New System.Drawing.Point(4, 59)
        GroupBox5.Name = "GroupBox5"
        GroupBox5.Size = New System.Drawing.Size(400, 79)
        GroupBox5.TabIndex = 155
        GroupBox5.TabStop = False
        GroupBox5.Text = "Size and Location"
        btnCaptH.FlatStyle = System.Windows.Forms.FlatStyle.System
        btnCaptH.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnCaptH.Location = New System.Drawing.Point(314, 46)
        btnCaptH.Name = "btnCaptH"
        btnCaptH.Size = New System.Drawing.Size(76, 26)
        btnCaptH.TabIndex = 160
        btnCaptH.Text = "Update H"
        Label122.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label122.Location = New System.Drawing.Point(205, 21)
        Label122.Name = "Label122"
        Label122.Size = New System.Drawing.Size(27, 18)
        Label122.TabIndex = 155
        Label122.Text = "W"
        txtCaptionW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtCaptionW.Location = New System.Drawing.Point(234, 17)
        txtCaptionW.Name = "txtCaptionW"
        txtCaptionW.Size = New System.Drawing.Size(76, 20)
        txtCaptionW.TabIndex = 156
        txtCaptionW.Text = "0"
        txtCaptionH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtCaptionH.Location = New System.Drawing.Point(234, 46)
        txtCaptionH.Name = "txtCaptionH"
        txtCaptionH.Size = New System.Drawing.Size(76, 20)
        txtCaptionH.TabIndex = 158
        txtCaptionH.Text = "0"
        Label123.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label123.Location = New System.Drawing.Point(205, 48)
        Label123.Name = "Label123"
        Label123.Size = New System.Drawing.Size(24, 19)
        Label123.TabIndex = 157
        Label123.Text = "H"
        btnCaptW.FlatStyle = System.Windows.Forms.FlatStyle.System
        btnCaptW.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnCaptW.Location = New System.Drawing.Point(314, 17)
        btnCaptW.Name = "btnCaptW"
        btnCaptW.Size = New System.Drawing.Size(76, 26)
        btnCaptW.TabIndex = 159
        btnCaptW.Text = "Update W"
        btnCaptionY.FlatStyle = System.Windows.Forms.FlatStyle.System
        btnCaptionY.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnCaptionY.Location = New System.Drawing.Point(116, 50)
        btnCaptionY.Name = "btnCaptionY"
        btnCaptionY.Size = New System.Drawing.Size(78, 24)
        btnCaptionY.TabIndex = 154
        btnCaptionY.Text = "Update Y"
        Label12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label12.Location = New System.Drawing.Point(7, 21)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(18, 18)
        Label12.TabIndex = 149
        Label12.Text = "X"
        txtCaptionX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtCaptionX.Location = New System.Drawing.Point(31, 17)
        txtCaptionX.Name = "txtCaptionX"
        txtCaptionX.Size = New System.Drawing.Size(83, 20)
        txtCaptionX.TabIndex = 150
        txtCaptionX.Text = "0"
        txtCaptionY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtCaptionY.Location = New System.Drawing.Point(31, 48)
        txtCaptionY.Name = "txtCaptionY"
        txtCaptionY.Size = New System.Drawing.Size(83, 20)
        txtCaptionY.TabIndex = 152
        txtCaptionY.Text = "0"
        Label14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label14.Location = New System.Drawing.Point(7, 52)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(24, 18)
        Label14.TabIndex = 151
        Label14.Text = "Y"
        btnCaptionX.FlatStyle = System.Windows.Forms.FlatStyle.System
        btnCaptionX.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnCaptionX.Location = New System.Drawing.Point(116, 18)
        btnCaptionX.Name = "btnCaptionX"
        btnCaptionX.Size = New System.Drawing.Size(78, 25)
        btnCaptionX.TabIndex = 153
        btnCaptionX.Text = "Update X"
        lblWhite.BackColor = System.Drawing.Color.White
        lblWhite.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lblWhite.Location = New System.Drawing.Point(71, 112)
        lblWhite.Name = "lblWhite"
    End Sub 'InitializeComponentPart4

#End Region

End Class
