<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPic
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
    Friend WithEvents LargeIcons As System.Windows.Forms.ImageList
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents tbBlack As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbHilighter As System.Windows.Forms.ToolBarButton
    Friend WithEvents Eraser As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbRed As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbPurple As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbCyan As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbBlue As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbGreen As System.Windows.Forms.ToolBarButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPic))
        Me.InkPicture1 = New Microsoft.Ink.InkPicture()
        Me.LargeIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolBar1 = New System.Windows.Forms.ToolBar()
        Me.tbBlack = New System.Windows.Forms.ToolBarButton()
        Me.tbBlue = New System.Windows.Forms.ToolBarButton()
        Me.tbRed = New System.Windows.Forms.ToolBarButton()
        Me.tbGreen = New System.Windows.Forms.ToolBarButton()
        Me.tbPurple = New System.Windows.Forms.ToolBarButton()
        Me.tbCyan = New System.Windows.Forms.ToolBarButton()
        Me.tbHilighter = New System.Windows.Forms.ToolBarButton()
        Me.Eraser = New System.Windows.Forms.ToolBarButton()
        Me.SuspendLayout()
        '
        'InkPicture1
        '
        Me.InkPicture1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.InkPicture1.Location = New System.Drawing.Point(0, 48)
        Me.InkPicture1.MarginX = -2147483648
        Me.InkPicture1.MarginY = -2147483648
        Me.InkPicture1.Name = "InkPicture1"
        Me.InkPicture1.Size = New System.Drawing.Size(794, 530)
        Me.InkPicture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.InkPicture1.TabIndex = 0
        '
        'LargeIcons
        '
        Me.LargeIcons.ImageSize = New System.Drawing.Size(32, 32)
        Me.LargeIcons.ImageStream = CType(resources.GetObject("LargeIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.LargeIcons.TransparentColor = System.Drawing.Color.Transparent
        '
        'ToolBar1
        '
        Me.ToolBar1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbBlack, Me.tbBlue, Me.tbRed, Me.tbGreen, Me.tbPurple, Me.tbCyan, Me.tbHilighter, Me.Eraser})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(20, 20)
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.LargeIcons
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(794, 45)
        Me.ToolBar1.TabIndex = 6
        Me.ToolBar1.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'tbBlack
        '
        Me.tbBlack.ImageIndex = 5
        Me.tbBlack.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbBlack.Tag = "Black"
        Me.tbBlack.ToolTipText = "Black Pen"
        '
        'tbBlue
        '
        Me.tbBlue.ImageIndex = 3
        Me.tbBlue.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbBlue.Tag = "Blue"
        Me.tbBlue.ToolTipText = "Blue Pen"
        '
        'tbRed
        '
        Me.tbRed.ImageIndex = 4
        Me.tbRed.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbRed.Tag = "Red"
        Me.tbRed.ToolTipText = "Red Pen"
        '
        'tbGreen
        '
        Me.tbGreen.ImageIndex = 2
        Me.tbGreen.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbGreen.Tag = "Green"
        Me.tbGreen.ToolTipText = "Green Pen"
        '
        'tbPurple
        '
        Me.tbPurple.ImageIndex = 1
        Me.tbPurple.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbPurple.Tag = "Purple"
        Me.tbPurple.ToolTipText = "Purple Pen"
        '
        'tbCyan
        '
        Me.tbCyan.ImageIndex = 0
        Me.tbCyan.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbCyan.Tag = "Cyan"
        Me.tbCyan.ToolTipText = "Cyan Pen"
        '
        'tbHilighter
        '
        Me.tbHilighter.ImageIndex = 11
        Me.tbHilighter.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbHilighter.Tag = "HiLighter"
        Me.tbHilighter.ToolTipText = "Hi Lighter"
        '
        'Eraser
        '
        Me.Eraser.ImageIndex = 6
        Me.Eraser.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.Eraser.Tag = "Eraser"
        Me.Eraser.Text = "Eraser"
        Me.Eraser.ToolTipText = "Eraser"
        '
        'frmPic
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(794, 578)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.InkPicture1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmPic"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Picture Viewer"
        Me.ResumeLayout(False)

    End Sub

End Class
