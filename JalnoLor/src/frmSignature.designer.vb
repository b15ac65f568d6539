Partial Class frmSignature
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
    Friend WithEvents gbInkArea As System.Windows.Forms.GroupBox
    Friend WithEvents txtResults As System.Windows.Forms.TextBox
    Friend WithEvents cmdDone As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.gbInkArea = New System.Windows.Forms.GroupBox
        Me.txtResults = New System.Windows.Forms.TextBox
        Me.cmdDone = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'gbInkArea
        '
        Me.gbInkArea.Location = New System.Drawing.Point(5, 0)
        Me.gbInkArea.Name = "gbInkArea"
        Me.gbInkArea.Size = New System.Drawing.Size(760, 96)
        Me.gbInkArea.TabIndex = 1
        Me.gbInkArea.TabStop = False
        Me.gbInkArea.Text = "Sign Here"
        '
        'txtResults
        '
        Me.txtResults.BackColor = System.Drawing.SystemColors.Window
        Me.txtResults.Location = New System.Drawing.Point(8, 192)
        Me.txtResults.Name = "txtResults"
        Me.txtResults.ReadOnly = True
        Me.txtResults.Size = New System.Drawing.Size(576, 20)
        Me.txtResults.TabIndex = 2
        Me.txtResults.Text = ""
        Me.txtResults.Visible = False
        '
        'cmdDone
        '
        Me.cmdDone.Location = New System.Drawing.Point(8, 104)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.Size = New System.Drawing.Size(72, 24)
        Me.cmdDone.TabIndex = 3
        Me.cmdDone.Text = "Done"
        '
        'frmSignature
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(778, 136)
        Me.Controls.Add(Me.cmdDone)
        Me.Controls.Add(Me.txtResults)
        Me.Controls.Add(Me.gbInkArea)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSignature"
        Me.Text = "Signature"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
