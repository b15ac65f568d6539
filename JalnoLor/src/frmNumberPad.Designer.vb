<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNumberPad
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
        Me.btn11 = New System.Windows.Forms.Button
        Me.btn12 = New System.Windows.Forms.Button
        Me.btn13 = New System.Windows.Forms.Button
        Me.btn14 = New System.Windows.Forms.Button
        Me.btn10 = New System.Windows.Forms.Button
        Me.btn15 = New System.Windows.Forms.Button
        Me.btn0 = New System.Windows.Forms.Button
        Me.btn9 = New System.Windows.Forms.Button
        Me.btn8 = New System.Windows.Forms.Button
        Me.btn7 = New System.Windows.Forms.Button
        Me.btn6 = New System.Windows.Forms.Button
        Me.btn5 = New System.Windows.Forms.Button
        Me.btn4 = New System.Windows.Forms.Button
        Me.btn3 = New System.Windows.Forms.Button
        Me.btn2 = New System.Windows.Forms.Button
        Me.btn1 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.lblColon = New System.Windows.Forms.Label
        Me.btnUpdateTime = New System.Windows.Forms.Button
        Me.rbAM = New System.Windows.Forms.RadioButton
        Me.rbPM = New System.Windows.Forms.RadioButton
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn11
        '
        Me.btn11.BackColor = System.Drawing.Color.CornflowerBlue
        Me.btn11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn11.Location = New System.Drawing.Point(142, 177)
        Me.btn11.Name = "btn11"
        Me.btn11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btn11.Size = New System.Drawing.Size(61, 54)
        Me.btn11.TabIndex = 212
        Me.btn11.TabStop = False
        Me.btn11.Tag = "="
        Me.btn11.Text = "="
        Me.btn11.UseVisualStyleBackColor = False
        '
        'btn12
        '
        Me.btn12.BackColor = System.Drawing.Color.CornflowerBlue
        Me.btn12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn12.Location = New System.Drawing.Point(209, 177)
        Me.btn12.Name = "btn12"
        Me.btn12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btn12.Size = New System.Drawing.Size(61, 54)
        Me.btn12.TabIndex = 211
        Me.btn12.TabStop = False
        Me.btn12.Tag = "-"
        Me.btn12.Text = "-"
        Me.btn12.UseVisualStyleBackColor = False
        '
        'btn13
        '
        Me.btn13.BackColor = System.Drawing.Color.CornflowerBlue
        Me.btn13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn13.Location = New System.Drawing.Point(209, 120)
        Me.btn13.Name = "btn13"
        Me.btn13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btn13.Size = New System.Drawing.Size(61, 54)
        Me.btn13.TabIndex = 210
        Me.btn13.TabStop = False
        Me.btn13.Tag = "+"
        Me.btn13.Text = "+"
        Me.btn13.UseVisualStyleBackColor = False
        '
        'btn14
        '
        Me.btn14.BackColor = System.Drawing.Color.CornflowerBlue
        Me.btn14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn14.Location = New System.Drawing.Point(209, 61)
        Me.btn14.Name = "btn14"
        Me.btn14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btn14.Size = New System.Drawing.Size(61, 54)
        Me.btn14.TabIndex = 209
        Me.btn14.TabStop = False
        Me.btn14.Tag = "*"
        Me.btn14.Text = "*"
        Me.btn14.UseVisualStyleBackColor = False
        '
        'btn10
        '
        Me.btn10.BackColor = System.Drawing.Color.CornflowerBlue
        Me.btn10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn10.Location = New System.Drawing.Point(75, 177)
        Me.btn10.Name = "btn10"
        Me.btn10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btn10.Size = New System.Drawing.Size(61, 54)
        Me.btn10.TabIndex = 208
        Me.btn10.TabStop = False
        Me.btn10.Tag = "."
        Me.btn10.Text = ","
        Me.btn10.UseVisualStyleBackColor = False
        '
        'btn15
        '
        Me.btn15.BackColor = System.Drawing.Color.CornflowerBlue
        Me.btn15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn15.Location = New System.Drawing.Point(209, 3)
        Me.btn15.Name = "btn15"
        Me.btn15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btn15.Size = New System.Drawing.Size(61, 54)
        Me.btn15.TabIndex = 207
        Me.btn15.TabStop = False
        Me.btn15.Tag = "\"
        Me.btn15.Text = "\"
        Me.btn15.UseVisualStyleBackColor = False
        '
        'btn0
        '
        Me.btn0.BackColor = System.Drawing.Color.CornflowerBlue
        Me.btn0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn0.Location = New System.Drawing.Point(4, 177)
        Me.btn0.Name = "btn0"
        Me.btn0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btn0.Size = New System.Drawing.Size(61, 54)
        Me.btn0.TabIndex = 206
        Me.btn0.TabStop = False
        Me.btn0.Tag = "0"
        Me.btn0.Text = "0"
        Me.btn0.UseVisualStyleBackColor = False
        '
        'btn9
        '
        Me.btn9.BackColor = System.Drawing.Color.CornflowerBlue
        Me.btn9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn9.Location = New System.Drawing.Point(143, 3)
        Me.btn9.Name = "btn9"
        Me.btn9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btn9.Size = New System.Drawing.Size(61, 54)
        Me.btn9.TabIndex = 205
        Me.btn9.TabStop = False
        Me.btn9.Tag = "9"
        Me.btn9.Text = "9"
        Me.btn9.UseVisualStyleBackColor = False
        '
        'btn8
        '
        Me.btn8.BackColor = System.Drawing.Color.CornflowerBlue
        Me.btn8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn8.Location = New System.Drawing.Point(74, 3)
        Me.btn8.Name = "btn8"
        Me.btn8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btn8.Size = New System.Drawing.Size(61, 54)
        Me.btn8.TabIndex = 204
        Me.btn8.TabStop = False
        Me.btn8.Tag = "8"
        Me.btn8.Text = "8"
        Me.btn8.UseVisualStyleBackColor = False
        '
        'btn7
        '
        Me.btn7.BackColor = System.Drawing.Color.CornflowerBlue
        Me.btn7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn7.Location = New System.Drawing.Point(4, 3)
        Me.btn7.Name = "btn7"
        Me.btn7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btn7.Size = New System.Drawing.Size(61, 54)
        Me.btn7.TabIndex = 203
        Me.btn7.TabStop = False
        Me.btn7.Tag = "7"
        Me.btn7.Text = "7"
        Me.btn7.UseVisualStyleBackColor = False
        '
        'btn6
        '
        Me.btn6.BackColor = System.Drawing.Color.CornflowerBlue
        Me.btn6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn6.Location = New System.Drawing.Point(142, 61)
        Me.btn6.Name = "btn6"
        Me.btn6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btn6.Size = New System.Drawing.Size(61, 54)
        Me.btn6.TabIndex = 202
        Me.btn6.TabStop = False
        Me.btn6.Text = "6"
        Me.btn6.UseVisualStyleBackColor = False
        '
        'btn5
        '
        Me.btn5.BackColor = System.Drawing.Color.CornflowerBlue
        Me.btn5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn5.Location = New System.Drawing.Point(75, 61)
        Me.btn5.Name = "btn5"
        Me.btn5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btn5.Size = New System.Drawing.Size(61, 54)
        Me.btn5.TabIndex = 201
        Me.btn5.TabStop = False
        Me.btn5.Tag = "5"
        Me.btn5.Text = "5"
        Me.btn5.UseVisualStyleBackColor = False
        '
        'btn4
        '
        Me.btn4.BackColor = System.Drawing.Color.CornflowerBlue
        Me.btn4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn4.Location = New System.Drawing.Point(4, 61)
        Me.btn4.Name = "btn4"
        Me.btn4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btn4.Size = New System.Drawing.Size(61, 54)
        Me.btn4.TabIndex = 200
        Me.btn4.TabStop = False
        Me.btn4.Tag = "4"
        Me.btn4.Text = "4"
        Me.btn4.UseVisualStyleBackColor = False
        '
        'btn3
        '
        Me.btn3.BackColor = System.Drawing.Color.CornflowerBlue
        Me.btn3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn3.Location = New System.Drawing.Point(142, 120)
        Me.btn3.Name = "btn3"
        Me.btn3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btn3.Size = New System.Drawing.Size(61, 54)
        Me.btn3.TabIndex = 199
        Me.btn3.TabStop = False
        Me.btn3.Text = "3"
        Me.btn3.UseVisualStyleBackColor = False
        '
        'btn2
        '
        Me.btn2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.btn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn2.Location = New System.Drawing.Point(75, 120)
        Me.btn2.Name = "btn2"
        Me.btn2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btn2.Size = New System.Drawing.Size(61, 54)
        Me.btn2.TabIndex = 198
        Me.btn2.TabStop = False
        Me.btn2.Tag = "2"
        Me.btn2.Text = "2"
        Me.btn2.UseVisualStyleBackColor = False
        '
        'btn1
        '
        Me.btn1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.btn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn1.Location = New System.Drawing.Point(4, 120)
        Me.btn1.Name = "btn1"
        Me.btn1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btn1.Size = New System.Drawing.Size(61, 54)
        Me.btn1.TabIndex = 197
        Me.btn1.TabStop = False
        Me.btn1.Tag = "1"
        Me.btn1.Text = "1"
        Me.btn1.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(3, 235)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Button1.Size = New System.Drawing.Size(62, 55)
        Me.Button1.TabIndex = 213
        Me.Button1.TabStop = False
        Me.Button1.Text = "Bksp"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(75, 235)
        Me.Button2.Name = "Button2"
        Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Button2.Size = New System.Drawing.Size(61, 55)
        Me.Button2.TabIndex = 214
        Me.Button2.TabStop = False
        Me.Button2.Text = "Done"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(142, 235)
        Me.Button3.Name = "Button3"
        Me.Button3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Button3.Size = New System.Drawing.Size(61, 55)
        Me.Button3.TabIndex = 215
        Me.Button3.TabStop = False
        Me.Button3.Text = "Del"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TextBox4)
        Me.Panel1.Controls.Add(Me.TextBox3)
        Me.Panel1.Controls.Add(Me.TextBox2)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.lblColon)
        Me.Panel1.Location = New System.Drawing.Point(2, 293)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(152, 40)
        Me.Panel1.TabIndex = 216
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.Black
        Me.TextBox4.Font = New System.Drawing.Font("Arial", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.ForeColor = System.Drawing.Color.Lime
        Me.TextBox4.Location = New System.Drawing.Point(114, 3)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(35, 32)
        Me.TextBox4.TabIndex = 3
        Me.TextBox4.Text = "4"
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.Black
        Me.TextBox3.Font = New System.Drawing.Font("Arial", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.ForeColor = System.Drawing.Color.Lime
        Me.TextBox3.Location = New System.Drawing.Point(77, 3)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(35, 32)
        Me.TextBox3.TabIndex = 2
        Me.TextBox3.Text = "3"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.Black
        Me.TextBox2.Font = New System.Drawing.Font("Arial", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.Lime
        Me.TextBox2.Location = New System.Drawing.Point(39, 3)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(35, 32)
        Me.TextBox2.TabIndex = 1
        Me.TextBox2.Text = "9"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.Black
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Yellow
        Me.TextBox1.Location = New System.Drawing.Point(3, 3)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(35, 32)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Text = "0"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblColon
        '
        Me.lblColon.AutoSize = True
        Me.lblColon.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColon.Location = New System.Drawing.Point(69, 3)
        Me.lblColon.Name = "lblColon"
        Me.lblColon.Size = New System.Drawing.Size(16, 24)
        Me.lblColon.TabIndex = 4
        Me.lblColon.Text = ":"
        Me.lblColon.Visible = False
        '
        'btnUpdateTime
        '
        Me.btnUpdateTime.BackColor = System.Drawing.Color.CornflowerBlue
        Me.btnUpdateTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateTime.Location = New System.Drawing.Point(143, 177)
        Me.btnUpdateTime.Name = "btnUpdateTime"
        Me.btnUpdateTime.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnUpdateTime.Size = New System.Drawing.Size(61, 54)
        Me.btnUpdateTime.TabIndex = 217
        Me.btnUpdateTime.TabStop = False
        Me.btnUpdateTime.Text = "Now"
        Me.btnUpdateTime.UseVisualStyleBackColor = False
        '
        'rbAM
        '
        Me.rbAM.AutoSize = True
        Me.rbAM.Checked = True
        Me.rbAM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbAM.Location = New System.Drawing.Point(155, 296)
        Me.rbAM.Name = "rbAM"
        Me.rbAM.Size = New System.Drawing.Size(47, 20)
        Me.rbAM.TabIndex = 218
        Me.rbAM.TabStop = True
        Me.rbAM.Text = "am"
        Me.rbAM.UseVisualStyleBackColor = True
        '
        'rbPM
        '
        Me.rbPM.AutoSize = True
        Me.rbPM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPM.Location = New System.Drawing.Point(155, 313)
        Me.rbPM.Name = "rbPM"
        Me.rbPM.Size = New System.Drawing.Size(47, 20)
        Me.rbPM.TabIndex = 219
        Me.rbPM.Text = "pm"
        Me.rbPM.UseVisualStyleBackColor = True
        '
        'frmNumberPad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(208, 334)
        Me.Controls.Add(Me.rbPM)
        Me.Controls.Add(Me.rbAM)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btn11)
        Me.Controls.Add(Me.btn12)
        Me.Controls.Add(Me.btn13)
        Me.Controls.Add(Me.btn14)
        Me.Controls.Add(Me.btn10)
        Me.Controls.Add(Me.btn15)
        Me.Controls.Add(Me.btn0)
        Me.Controls.Add(Me.btn9)
        Me.Controls.Add(Me.btn8)
        Me.Controls.Add(Me.btn7)
        Me.Controls.Add(Me.btn6)
        Me.Controls.Add(Me.btn5)
        Me.Controls.Add(Me.btn4)
        Me.Controls.Add(Me.btn3)
        Me.Controls.Add(Me.btn2)
        Me.Controls.Add(Me.btn1)
        Me.Controls.Add(Me.btnUpdateTime)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(318, 438)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(158, 217)
        Me.Name = "frmNumberPad"
        Me.RightToLeftLayout = True
        Me.ShowIcon = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Number Pad"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn11 As System.Windows.Forms.Button
    Friend WithEvents btn12 As System.Windows.Forms.Button
    Friend WithEvents btn13 As System.Windows.Forms.Button
    Friend WithEvents btn14 As System.Windows.Forms.Button
    Friend WithEvents btn10 As System.Windows.Forms.Button
    Friend WithEvents btn15 As System.Windows.Forms.Button
    Friend WithEvents btn0 As System.Windows.Forms.Button
    Friend WithEvents btn9 As System.Windows.Forms.Button
    Friend WithEvents btn8 As System.Windows.Forms.Button
    Friend WithEvents btn7 As System.Windows.Forms.Button
    Friend WithEvents btn6 As System.Windows.Forms.Button
    Friend WithEvents btn5 As System.Windows.Forms.Button
    Friend WithEvents btn4 As System.Windows.Forms.Button
    Friend WithEvents btn3 As System.Windows.Forms.Button
    Friend WithEvents btn2 As System.Windows.Forms.Button
    Friend WithEvents btn1 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents btnUpdateTime As System.Windows.Forms.Button
    Friend WithEvents rbAM As System.Windows.Forms.RadioButton
    Friend WithEvents rbPM As System.Windows.Forms.RadioButton
    Friend WithEvents lblColon As System.Windows.Forms.Label
End Class
