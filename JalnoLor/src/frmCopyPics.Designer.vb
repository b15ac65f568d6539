Partial Friend Class frmCopyPics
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPicDir As System.Windows.Forms.TextBox
    Friend WithEvents btnPicDir As System.Windows.Forms.Button
    Friend WithEvents txtUploadDir As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnUploadDir As System.Windows.Forms.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPicDir = New System.Windows.Forms.TextBox
        Me.btnPicDir = New System.Windows.Forms.Button
        Me.txtUploadDir = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnUploadDir = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(320, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Picture Directory"
        '
        'txtPicDir
        '
        Me.txtPicDir.Location = New System.Drawing.Point(16, 40)
        Me.txtPicDir.Name = "txtPicDir"
        Me.txtPicDir.ReadOnly = True
        Me.txtPicDir.Size = New System.Drawing.Size(544, 20)
        Me.txtPicDir.TabIndex = 2
        Me.txtPicDir.Text = ""
        '
        'btnPicDir
        '
        Me.btnPicDir.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPicDir.Location = New System.Drawing.Point(568, 40)
        Me.btnPicDir.Name = "btnPicDir"
        Me.btnPicDir.Size = New System.Drawing.Size(25, 20)
        Me.btnPicDir.TabIndex = 12
        Me.btnPicDir.Text = "..."
        '
        'txtUploadDir
        '
        Me.txtUploadDir.Location = New System.Drawing.Point(16, 104)
        Me.txtUploadDir.Name = "txtUploadDir"
        Me.txtUploadDir.ReadOnly = True
        Me.txtUploadDir.Size = New System.Drawing.Size(544, 20)
        Me.txtUploadDir.TabIndex = 14
        Me.txtUploadDir.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(384, 16)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Upload Directory (Include the completed Inspection forms  in this directory)"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(184, 144)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(152, 40)
        Me.Button1.TabIndex = 16
        Me.Button1.Text = "Move Pictures"
        '
        'btnUploadDir
        '
        Me.btnUploadDir.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUploadDir.Location = New System.Drawing.Point(568, 104)
        Me.btnUploadDir.Name = "btnUploadDir"
        Me.btnUploadDir.Size = New System.Drawing.Size(25, 20)
        Me.btnUploadDir.TabIndex = 15
        Me.btnUploadDir.Text = "..."
        Me.btnUploadDir.Visible = False
        '
        'frmCopyPics
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(616, 198)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnUploadDir)
        Me.Controls.Add(Me.txtUploadDir)
        Me.Controls.Add(Me.txtPicDir)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnPicDir)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmCopyPics"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Move Inspection Pictures"
        Me.ResumeLayout(False)

    End Sub

End Class
