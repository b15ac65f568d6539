<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelp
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
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel7 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel8 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel9 As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel10 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel11 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel13 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel12 As System.Windows.Forms.LinkLabel
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel
        Me.Label3 = New System.Windows.Forms.Label
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel
        Me.Label4 = New System.Windows.Forms.Label
        Me.LinkLabel8 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel9 = New System.Windows.Forms.LinkLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LinkLabel13 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel12 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel11 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel10 = New System.Windows.Forms.LinkLabel
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LinkLabel1
        '
        Me.LinkLabel1.LinkArea = New System.Windows.Forms.LinkArea(20, 15)
        Me.LinkLabel1.Location = New System.Drawing.Point(16, 143)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(208, 24)
        Me.LinkLabel1.TabIndex = 0
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Get Online Help for Building a Form"
        Me.LinkLabel1.UseCompatibleTextRendering = True
        '
        'LinkLabel2
        '
        Me.LinkLabel2.LinkArea = New System.Windows.Forms.LinkArea(20, 18)
        Me.LinkLabel2.Location = New System.Drawing.Point(16, 167)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(208, 24)
        Me.LinkLabel2.TabIndex = 1
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Get Online Help for Filling out a Form"
        Me.LinkLabel2.UseCompatibleTextRendering = True
        '
        'LinkLabel3
        '
        Me.LinkLabel3.LinkArea = New System.Windows.Forms.LinkArea(25, 13)
        Me.LinkLabel3.Location = New System.Drawing.Point(16, 246)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(256, 24)
        Me.LinkLabel3.TabIndex = 2
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Download Upgrade for the Form Designer"
        Me.LinkLabel3.UseCompatibleTextRendering = True
        Me.LinkLabel3.Visible = False
        '
        'LinkLabel4
        '
        Me.LinkLabel4.LinkArea = New System.Windows.Forms.LinkArea(25, 11)
        Me.LinkLabel4.Location = New System.Drawing.Point(16, 270)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(256, 24)
        Me.LinkLabel4.TabIndex = 3
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "Download Upgrade for the Form Filler"
        Me.LinkLabel4.UseCompatibleTextRendering = True
        Me.LinkLabel4.Visible = False
        '
        'LinkLabel5
        '
        Me.LinkLabel5.LinkArea = New System.Windows.Forms.LinkArea(25, 23)
        Me.LinkLabel5.Location = New System.Drawing.Point(16, 294)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(264, 24)
        Me.LinkLabel5.TabIndex = 4
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "Download Upgrade for the Printer Conversion Tool"
        Me.LinkLabel5.UseCompatibleTextRendering = True
        Me.LinkLabel5.Visible = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 119)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 24)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Online Help"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 222)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Upgrades"
        Me.Label2.Visible = False
        '
        'LinkLabel6
        '
        Me.LinkLabel6.LinkArea = New System.Windows.Forms.LinkArea(0, 8)
        Me.LinkLabel6.Location = New System.Drawing.Point(16, 343)
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel6.Size = New System.Drawing.Size(264, 24)
        Me.LinkLabel6.TabIndex = 7
        Me.LinkLabel6.TabStop = True
        Me.LinkLabel6.Text = "Purchase Additional Copies "
        Me.LinkLabel6.UseCompatibleTextRendering = True
        Me.LinkLabel6.Visible = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 319)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Purchase"
        Me.Label3.Visible = False
        '
        'LinkLabel7
        '
        Me.LinkLabel7.Location = New System.Drawing.Point(24, 93)
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.Size = New System.Drawing.Size(200, 16)
        Me.LinkLabel7.TabIndex = 9
        Me.LinkLabel7.TabStop = True
        Me.LinkLabel7.Text = "Designer Help Manual"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 16)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "User Manuals"
        '
        'LinkLabel8
        '
        Me.LinkLabel8.Location = New System.Drawing.Point(24, 69)
        Me.LinkLabel8.Name = "LinkLabel8"
        Me.LinkLabel8.Size = New System.Drawing.Size(200, 16)
        Me.LinkLabel8.TabIndex = 11
        Me.LinkLabel8.TabStop = True
        Me.LinkLabel8.Text = "Client Help Manual"
        '
        'LinkLabel9
        '
        Me.LinkLabel9.LinkArea = New System.Windows.Forms.LinkArea(0, 10)
        Me.LinkLabel9.Location = New System.Drawing.Point(16, 191)
        Me.LinkLabel9.Name = "LinkLabel9"
        Me.LinkLabel9.Size = New System.Drawing.Size(207, 24)
        Me.LinkLabel9.TabIndex = 12
        Me.LinkLabel9.TabStop = True
        Me.LinkLabel9.Text = "Contact Us"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LinkLabel12)
        Me.Panel1.Controls.Add(Me.LinkLabel11)
        Me.Panel1.Controls.Add(Me.LinkLabel10)
        Me.Panel1.Location = New System.Drawing.Point(245, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(264, 200)
        Me.Panel1.TabIndex = 13
        '
        'LinkLabel13
        '
        Me.LinkLabel13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel13.LinkArea = New System.Windows.Forms.LinkArea(0, 32)
        Me.LinkLabel13.Location = New System.Drawing.Point(11, 11)
        Me.LinkLabel13.Name = "LinkLabel13"
        Me.LinkLabel13.Size = New System.Drawing.Size(228, 24)
        Me.LinkLabel13.TabIndex = 14
        Me.LinkLabel13.TabStop = True
        Me.LinkLabel13.Text = "Download JalnoLor Forms"
        Me.LinkLabel13.UseCompatibleTextRendering = True
        '
        'LinkLabel12
        '
        Me.LinkLabel12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel12.LinkArea = New System.Windows.Forms.LinkArea(0, 10)
        Me.LinkLabel12.Location = New System.Drawing.Point(24, 114)
        Me.LinkLabel12.Name = "LinkLabel12"
        Me.LinkLabel12.Size = New System.Drawing.Size(237, 24)
        Me.LinkLabel12.TabIndex = 13
        Me.LinkLabel12.TabStop = True
        Me.LinkLabel12.Text = "Contact Us"
        '
        'LinkLabel11
        '
        Me.LinkLabel11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel11.Location = New System.Drawing.Point(24, 64)
        Me.LinkLabel11.Name = "LinkLabel11"
        Me.LinkLabel11.Size = New System.Drawing.Size(100, 16)
        Me.LinkLabel11.TabIndex = 1
        Me.LinkLabel11.TabStop = True
        Me.LinkLabel11.Text = "Upgrade Matrix"
        '
        'LinkLabel10
        '
        Me.LinkLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel10.Location = New System.Drawing.Point(24, 16)
        Me.LinkLabel10.Name = "LinkLabel10"
        Me.LinkLabel10.Size = New System.Drawing.Size(160, 16)
        Me.LinkLabel10.TabIndex = 0
        Me.LinkLabel10.TabStop = True
        Me.LinkLabel10.Text = "Tutorials"
        '
        'frmHelp
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(235, 216)
        Me.Controls.Add(Me.LinkLabel13)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.LinkLabel9)
        Me.Controls.Add(Me.LinkLabel8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LinkLabel7)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LinkLabel6)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LinkLabel5)
        Me.Controls.Add(Me.LinkLabel4)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Name = "frmHelp"
        Me.Text = "Online Help"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
