Partial Class frmEditPoints
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lstCoordinates As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents XXX As System.Windows.Forms.NumericUpDown
    Friend WithEvents YYY As System.Windows.Forms.NumericUpDown
    Friend WithEvents InkPicture1 As Microsoft.Ink.InkPicture
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lstCoordinates = New System.Windows.Forms.CheckedListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.XXX = New System.Windows.Forms.NumericUpDown
        Me.YYY = New System.Windows.Forms.NumericUpDown
        Me.InkPicture1 = New Microsoft.Ink.InkPicture
        Me.Button2 = New System.Windows.Forms.Button
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.Button3 = New System.Windows.Forms.Button
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        CType(Me.XXX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YYY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstCoordinates
        '
        Me.lstCoordinates.Location = New System.Drawing.Point(8, 32)
        Me.lstCoordinates.Name = "lstCoordinates"
        Me.lstCoordinates.Size = New System.Drawing.Size(120, 259)
        Me.lstCoordinates.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(144, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "X Coordinate"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(256, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Y Coordinate"
        '
        'XXX
        '
        Me.XXX.Location = New System.Drawing.Point(144, 32)
        Me.XXX.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.XXX.Name = "XXX"
        Me.XXX.Size = New System.Drawing.Size(96, 20)
        Me.XXX.TabIndex = 7
        '
        'YYY
        '
        Me.YYY.Location = New System.Drawing.Point(256, 32)
        Me.YYY.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.YYY.Name = "YYY"
        Me.YYY.Size = New System.Drawing.Size(96, 20)
        Me.YYY.TabIndex = 8
        '
        'InkPicture1
        '
        Me.InkPicture1.EditingMode = Microsoft.Ink.InkOverlayEditingMode.Select
        Me.InkPicture1.Location = New System.Drawing.Point(144, 64)
        Me.InkPicture1.MarginX = -2147483648
        Me.InkPicture1.MarginY = -2147483648
        Me.InkPicture1.Name = "InkPicture1"
        Me.InkPicture1.Size = New System.Drawing.Size(488, 352)
        Me.InkPicture1.TabIndex = 9
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(16, 400)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(96, 24)
        Me.Button2.TabIndex = 10
        Me.Button2.Text = "Save Stroke"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(544, 32)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(80, 20)
        Me.NumericUpDown1.TabIndex = 11
        Me.NumericUpDown1.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDown1.Visible = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(432, 32)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(104, 24)
        Me.Button3.TabIndex = 13
        Me.Button3.Text = "Scale the drawing"
        Me.Button3.Visible = False
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(56, 8)
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(72, 20)
        Me.NumericUpDown2.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 16)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Stroke #"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(16, 336)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 40)
        Me.Button1.TabIndex = 16
        Me.Button1.Text = "Send back to page"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(16, 376)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(96, 24)
        Me.Button4.TabIndex = 17
        Me.Button4.Text = "Join Strokes"
        '
        'frmEditPoints
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(640, 429)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.NumericUpDown2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.InkPicture1)
        Me.Controls.Add(Me.YYY)
        Me.Controls.Add(Me.XXX)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstCoordinates)
        Me.Name = "frmEditPoints"
        Me.Text = "Edit Stroke Points"
        CType(Me.XXX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.YYY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
