<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClipPicture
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
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb4 As System.Windows.Forms.RadioButton
    Friend WithEvents rb5 As System.Windows.Forms.RadioButton
    Friend WithEvents rb6 As System.Windows.Forms.RadioButton
    Friend WithEvents rb7 As System.Windows.Forms.RadioButton
    Friend WithEvents rb8 As System.Windows.Forms.RadioButton
    Friend WithEvents rb9 As System.Windows.Forms.RadioButton
    Friend WithEvents rb10 As System.Windows.Forms.RadioButton
    Friend WithEvents rb11 As System.Windows.Forms.RadioButton
    Friend WithEvents PaintTimer As System.Windows.Forms.Timer
    Friend WithEvents rb12 As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmClipPicture))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rb11 = New System.Windows.Forms.RadioButton()
        Me.rb10 = New System.Windows.Forms.RadioButton()
        Me.rb9 = New System.Windows.Forms.RadioButton()
        Me.rb8 = New System.Windows.Forms.RadioButton()
        Me.rb7 = New System.Windows.Forms.RadioButton()
        Me.rb6 = New System.Windows.Forms.RadioButton()
        Me.rb5 = New System.Windows.Forms.RadioButton()
        Me.rb4 = New System.Windows.Forms.RadioButton()
        Me.rb3 = New System.Windows.Forms.RadioButton()
        Me.rb2 = New System.Windows.Forms.RadioButton()
        Me.rb1 = New System.Windows.Forms.RadioButton()
        Me.rb12 = New System.Windows.Forms.RadioButton()
        Me.PaintTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(3, 46)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(379, 296)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.rb11)
        Me.Panel1.Controls.Add(Me.rb10)
        Me.Panel1.Controls.Add(Me.rb9)
        Me.Panel1.Controls.Add(Me.rb8)
        Me.Panel1.Controls.Add(Me.rb7)
        Me.Panel1.Controls.Add(Me.rb6)
        Me.Panel1.Controls.Add(Me.rb5)
        Me.Panel1.Controls.Add(Me.rb4)
        Me.Panel1.Controls.Add(Me.rb3)
        Me.Panel1.Controls.Add(Me.rb2)
        Me.Panel1.Controls.Add(Me.rb1)
        Me.Panel1.Controls.Add(Me.rb12)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(392, 43)
        Me.Panel1.TabIndex = 1
        '
        'rb11
        '
        Me.rb11.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb11.BackColor = System.Drawing.Color.White
        Me.rb11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb11.ForeColor = System.Drawing.Color.Red
        Me.rb11.Image = CType(resources.GetObject("rb11.Image"), System.Drawing.Image)
        Me.rb11.Location = New System.Drawing.Point(323, 4)
        Me.rb11.Name = "rb11"
        Me.rb11.Size = New System.Drawing.Size(32, 32)
        Me.rb11.TabIndex = 17
        Me.rb11.Text = "11"
        Me.rb11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rb10
        '
        Me.rb10.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb10.BackColor = System.Drawing.Color.White
        Me.rb10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb10.ForeColor = System.Drawing.Color.Red
        Me.rb10.Image = CType(resources.GetObject("rb10.Image"), System.Drawing.Image)
        Me.rb10.Location = New System.Drawing.Point(291, 4)
        Me.rb10.Name = "rb10"
        Me.rb10.Size = New System.Drawing.Size(32, 32)
        Me.rb10.TabIndex = 16
        Me.rb10.Text = "10"
        Me.rb10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rb9
        '
        Me.rb9.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb9.BackColor = System.Drawing.Color.White
        Me.rb9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb9.ForeColor = System.Drawing.Color.Red
        Me.rb9.Image = CType(resources.GetObject("rb9.Image"), System.Drawing.Image)
        Me.rb9.Location = New System.Drawing.Point(259, 4)
        Me.rb9.Name = "rb9"
        Me.rb9.Size = New System.Drawing.Size(32, 32)
        Me.rb9.TabIndex = 15
        Me.rb9.Text = "9"
        Me.rb9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rb8
        '
        Me.rb8.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb8.BackColor = System.Drawing.Color.White
        Me.rb8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb8.ForeColor = System.Drawing.Color.Red
        Me.rb8.Image = CType(resources.GetObject("rb8.Image"), System.Drawing.Image)
        Me.rb8.Location = New System.Drawing.Point(227, 4)
        Me.rb8.Name = "rb8"
        Me.rb8.Size = New System.Drawing.Size(32, 32)
        Me.rb8.TabIndex = 14
        Me.rb8.Text = "8"
        Me.rb8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rb7
        '
        Me.rb7.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb7.BackColor = System.Drawing.Color.White
        Me.rb7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb7.ForeColor = System.Drawing.Color.Red
        Me.rb7.Image = CType(resources.GetObject("rb7.Image"), System.Drawing.Image)
        Me.rb7.Location = New System.Drawing.Point(195, 4)
        Me.rb7.Name = "rb7"
        Me.rb7.Size = New System.Drawing.Size(32, 32)
        Me.rb7.TabIndex = 13
        Me.rb7.Text = "7"
        Me.rb7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rb6
        '
        Me.rb6.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb6.BackColor = System.Drawing.Color.White
        Me.rb6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb6.ForeColor = System.Drawing.Color.Red
        Me.rb6.Image = CType(resources.GetObject("rb6.Image"), System.Drawing.Image)
        Me.rb6.Location = New System.Drawing.Point(163, 4)
        Me.rb6.Name = "rb6"
        Me.rb6.Size = New System.Drawing.Size(32, 32)
        Me.rb6.TabIndex = 12
        Me.rb6.Text = "6"
        Me.rb6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rb5
        '
        Me.rb5.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb5.BackColor = System.Drawing.Color.White
        Me.rb5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb5.ForeColor = System.Drawing.Color.Red
        Me.rb5.Image = CType(resources.GetObject("rb5.Image"), System.Drawing.Image)
        Me.rb5.Location = New System.Drawing.Point(131, 4)
        Me.rb5.Name = "rb5"
        Me.rb5.Size = New System.Drawing.Size(32, 32)
        Me.rb5.TabIndex = 11
        Me.rb5.Text = "5"
        Me.rb5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rb4
        '
        Me.rb4.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb4.BackColor = System.Drawing.Color.White
        Me.rb4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb4.ForeColor = System.Drawing.Color.Red
        Me.rb4.Image = CType(resources.GetObject("rb4.Image"), System.Drawing.Image)
        Me.rb4.Location = New System.Drawing.Point(99, 4)
        Me.rb4.Name = "rb4"
        Me.rb4.Size = New System.Drawing.Size(32, 32)
        Me.rb4.TabIndex = 10
        Me.rb4.Text = "4"
        Me.rb4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rb3
        '
        Me.rb3.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb3.BackColor = System.Drawing.Color.White
        Me.rb3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb3.ForeColor = System.Drawing.Color.Red
        Me.rb3.Image = CType(resources.GetObject("rb3.Image"), System.Drawing.Image)
        Me.rb3.Location = New System.Drawing.Point(67, 4)
        Me.rb3.Name = "rb3"
        Me.rb3.Size = New System.Drawing.Size(32, 32)
        Me.rb3.TabIndex = 9
        Me.rb3.Text = "3"
        Me.rb3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rb2
        '
        Me.rb2.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb2.BackColor = System.Drawing.Color.White
        Me.rb2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb2.ForeColor = System.Drawing.Color.Red
        Me.rb2.Image = CType(resources.GetObject("rb2.Image"), System.Drawing.Image)
        Me.rb2.Location = New System.Drawing.Point(35, 4)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(32, 32)
        Me.rb2.TabIndex = 8
        Me.rb2.Text = "2"
        Me.rb2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rb1
        '
        Me.rb1.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb1.BackColor = System.Drawing.Color.White
        Me.rb1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb1.ForeColor = System.Drawing.Color.Red
        Me.rb1.Image = CType(resources.GetObject("rb1.Image"), System.Drawing.Image)
        Me.rb1.Location = New System.Drawing.Point(3, 4)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(32, 32)
        Me.rb1.TabIndex = 7
        Me.rb1.Text = "1"
        Me.rb1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rb12
        '
        Me.rb12.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb12.BackColor = System.Drawing.Color.White
        Me.rb12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb12.ForeColor = System.Drawing.Color.Red
        Me.rb12.Image = CType(resources.GetObject("rb12.Image"), System.Drawing.Image)
        Me.rb12.Location = New System.Drawing.Point(355, 4)
        Me.rb12.Name = "rb12"
        Me.rb12.Size = New System.Drawing.Size(32, 32)
        Me.rb12.TabIndex = 18
        Me.rb12.Text = "12"
        Me.rb12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PaintTimer
        '
        '
        'frmClipPicture
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(392, 352)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmClipPicture"
        Me.Text = "Location"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
