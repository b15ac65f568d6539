<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPhrases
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
    Friend WithEvents tvPhrases As System.Windows.Forms.TreeView

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Private WithEvents ManagePhrases As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tvPhrases = New System.Windows.Forms.TreeView
        Me.ManagePhrases = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuUp = New System.Windows.Forms.MenuItem
        Me.mnuDown = New System.Windows.Forms.MenuItem
        Me.mnuAlpha = New System.Windows.Forms.MenuItem
        Me.mnuRename = New System.Windows.Forms.MenuItem
        Me.btnAddPhrase = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtNewPhrase = New System.Windows.Forms.TextBox
        Me.mnualphagroups = New System.Windows.Forms.MenuItem
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        'tvPhrases
        Me.tvPhrases.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tvPhrases.ContextMenu = Me.ManagePhrases
        Me.tvPhrases.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvPhrases.HideSelection = False
        Me.tvPhrases.LabelEdit = True
        Me.tvPhrases.Location = New System.Drawing.Point(0, 32)
        Me.tvPhrases.Name = "tvPhrases"
        Me.tvPhrases.Size = New System.Drawing.Size(440, 288)
        Me.tvPhrases.TabIndex = 0
        'ManagePhrases
        Me.ManagePhrases.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3, Me.mnuUp, Me.mnuDown, Me.mnualphagroups, Me.mnuAlpha, Me.mnuRename})
        'MenuItem1
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Add Phrase"
        'MenuItem2
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "Delete Phrase"
        'MenuItem3
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "New Phrase Group"
        'mnuUp
        Me.mnuUp.Index = 3
        Me.mnuUp.Text = "Move Up"
        'mnuDown
        Me.mnuDown.Index = 4
        Me.mnuDown.Text = "Move Down"
        'mnuAlpha
        Me.mnuAlpha.Index = 6
        Me.mnuAlpha.Text = "Alphabetize  Items in Group"
        'mnuRename
        Me.mnuRename.Index = 7
        Me.mnuRename.Text = "Rename "
        'btnAddPhrase
        Me.btnAddPhrase.Location = New System.Drawing.Point(8, 4)
        Me.btnAddPhrase.Name = "btnAddPhrase"
        Me.btnAddPhrase.Size = New System.Drawing.Size(96, 24)
        Me.btnAddPhrase.TabIndex = 1
        Me.btnAddPhrase.Text = "Add Phrase"
        'Panel1
        Me.Panel1.Controls.Add(Me.txtNewPhrase)
        Me.Panel1.Controls.Add(Me.btnAddPhrase)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(440, 32)
        Me.Panel1.TabIndex = 2
        'txtNewPhrase
        Me.txtNewPhrase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNewPhrase.Location = New System.Drawing.Point(112, 5)
        Me.txtNewPhrase.Name = "txtNewPhrase"
        Me.txtNewPhrase.Size = New System.Drawing.Size(320, 20)
        Me.txtNewPhrase.TabIndex = 2
        'mnualphagroups
        Me.mnualphagroups.Index = 5
        Me.mnualphagroups.Text = "Alphabetize Groups"
        'frmPhrases
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(440, 321)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.tvPhrases)
        Me.Name = "frmPhrases"
        Me.Text = "Common Phrases"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtNewPhrase As System.Windows.Forms.TextBox
    Friend WithEvents btnAddPhrase As System.Windows.Forms.Button
    Friend WithEvents mnuUp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDown As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAlpha As System.Windows.Forms.MenuItem
    Friend WithEvents mnualphagroups As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRename As System.Windows.Forms.MenuItem
End Class
