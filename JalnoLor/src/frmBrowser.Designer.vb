<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBrowser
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
        Me.components = New System.ComponentModel.Container
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.LastLocationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EnterLocationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 24)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(778, 492)
        Me.WebBrowser1.TabIndex = 0
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 4800
        Me.SerialPort1.DtrEnable = True
        Me.SerialPort1.PortName = "COM2"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LastLocationToolStripMenuItem, Me.EnterLocationToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(778, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'LastLocationToolStripMenuItem
        '
        Me.LastLocationToolStripMenuItem.Name = "LastLocationToolStripMenuItem"
        Me.LastLocationToolStripMenuItem.Size = New System.Drawing.Size(89, 20)
        Me.LastLocationToolStripMenuItem.Text = "Last Location"
        '
        'EnterLocationToolStripMenuItem
        '
        Me.EnterLocationToolStripMenuItem.Name = "EnterLocationToolStripMenuItem"
        Me.EnterLocationToolStripMenuItem.Size = New System.Drawing.Size(95, 20)
        Me.EnterLocationToolStripMenuItem.Text = "Enter Location"
        '
        'frmBrowser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(778, 516)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmBrowser"
        Me.Text = "Directions"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents LastLocationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnterLocationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
