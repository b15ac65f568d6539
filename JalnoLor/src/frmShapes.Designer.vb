Partial Class frmShapes
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.InkPicture1 = New Microsoft.Ink.InkPicture
        Me.SuspendLayout()
        '
        'InkPicture1
        '
        Me.InkPicture1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.InkPicture1.Location = New System.Drawing.Point(2, 2)
        Me.InkPicture1.MarginX = -2147483648
        Me.InkPicture1.MarginY = -2147483648
        Me.InkPicture1.Name = "InkPicture1"
        Me.InkPicture1.Size = New System.Drawing.Size(728, 457)
        Me.InkPicture1.TabIndex = 0
        '
        'frmShapes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(732, 460)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.InkPicture1})
        Me.Name = "frmShapes"
        Me.Text = "Shapes"
        Me.ResumeLayout(False)

    End Sub

End Class
