Partial Class frmHover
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents InkPicture1 As Microsoft.Ink.InkPicture
    Friend WithEvents HoverTimer As System.Windows.Forms.Timer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.InkPicture1 = New Microsoft.Ink.InkPicture
        Me.HoverTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Button1 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'InkPicture1
        '
        Me.InkPicture1.BackColor = System.Drawing.Color.White
        Me.InkPicture1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.InkPicture1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InkPicture1.Location = New System.Drawing.Point(0, 0)
        Me.InkPicture1.MarginX = -2147483648
        Me.InkPicture1.MarginY = -2147483648
        Me.InkPicture1.Name = "InkPicture1"
        Me.InkPicture1.Size = New System.Drawing.Size(672, 273)
        Me.InkPicture1.TabIndex = 0
        '
        'HoverTimer
        '
        Me.HoverTimer.Interval = 600
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Location = New System.Drawing.Point(648, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(24, 24)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "X"
        '
        'frmHover
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(672, 273)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.InkPicture1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmHover"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "frmHover"
        Me.ResumeLayout(False)

    End Sub

End Class
