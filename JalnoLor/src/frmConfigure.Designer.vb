Partial Class frmConfigure
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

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
    Friend WithEvents chkDatabaseData As System.Windows.Forms.CheckBox
    Friend WithEvents txtPageOffset As System.Windows.Forms.TextBox
    Friend WithEvents lblpageOffset As System.Windows.Forms.Label
    Friend WithEvents btnDone As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtLinkFK As System.Windows.Forms.TextBox
    Friend WithEvents lblLinkFK As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtLinkTable As System.Windows.Forms.TextBox
    Friend WithEvents txtLinkField As System.Windows.Forms.TextBox
    Friend WithEvents txtLinkTableIndex As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtLinkTableIndex2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtLinkField2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtLinkTable2 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtLinkFK2 As System.Windows.Forms.TextBox
    Friend WithEvents chkAlwaysGetData As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.chkDatabaseData = New System.Windows.Forms.CheckBox()
        Me.txtPageOffset = New System.Windows.Forms.TextBox()
        Me.lblpageOffset = New System.Windows.Forms.Label()
        Me.btnDone = New System.Windows.Forms.Button()
        Me.txtLinkFK = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtLinkTableIndex = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtLinkField = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtLinkTable = New System.Windows.Forms.TextBox()
        Me.lblLinkFK = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtLinkTableIndex2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtLinkField2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtLinkTable2 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtLinkFK2 = New System.Windows.Forms.TextBox()
        Me.chkAlwaysGetData = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkDatabaseData
        '
        Me.chkDatabaseData.Location = New System.Drawing.Point(24, 16)
        Me.chkDatabaseData.Name = "chkDatabaseData"
        Me.chkDatabaseData.Size = New System.Drawing.Size(192, 16)
        Me.chkDatabaseData.TabIndex = 1
        Me.chkDatabaseData.Text = "Get data from Database"
        '
        'txtPageOffset
        '
        Me.txtPageOffset.Location = New System.Drawing.Point(24, 72)
        Me.txtPageOffset.Name = "txtPageOffset"
        Me.txtPageOffset.Size = New System.Drawing.Size(56, 20)
        Me.txtPageOffset.TabIndex = 3
        Me.txtPageOffset.Text = ""
        '
        'lblpageOffset
        '
        Me.lblpageOffset.Location = New System.Drawing.Point(24, 48)
        Me.lblpageOffset.Name = "lblpageOffset"
        Me.lblpageOffset.Size = New System.Drawing.Size(112, 16)
        Me.lblpageOffset.TabIndex = 4
        Me.lblpageOffset.Text = "Page Offset"
        '
        'btnDone
        '
        Me.btnDone.Location = New System.Drawing.Point(17, 326)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(128, 32)
        Me.btnDone.TabIndex = 6
        Me.btnDone.Text = "Done"
        '
        'txtLinkFK
        '
        Me.txtLinkFK.Location = New System.Drawing.Point(108, 37)
        Me.txtLinkFK.Name = "txtLinkFK"
        Me.txtLinkFK.Size = New System.Drawing.Size(157, 20)
        Me.txtLinkFK.TabIndex = 7
        Me.txtLinkFK.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label3, Me.txtLinkTableIndex, Me.Label2, Me.txtLinkField, Me.Label1, Me.txtLinkTable, Me.lblLinkFK, Me.txtLinkFK})
        Me.GroupBox1.Location = New System.Drawing.Point(24, 106)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(288, 174)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "One to Many Link"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(13, 134)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 16)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "LinkTableIndex"
        '
        'txtLinkTableIndex
        '
        Me.txtLinkTableIndex.Location = New System.Drawing.Point(107, 134)
        Me.txtLinkTableIndex.Name = "txtLinkTableIndex"
        Me.txtLinkTableIndex.Size = New System.Drawing.Size(157, 20)
        Me.txtLinkTableIndex.TabIndex = 13
        Me.txtLinkTableIndex.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(13, 105)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 16)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "LinkField"
        '
        'txtLinkField
        '
        Me.txtLinkField.Location = New System.Drawing.Point(107, 105)
        Me.txtLinkField.Name = "txtLinkField"
        Me.txtLinkField.Size = New System.Drawing.Size(157, 20)
        Me.txtLinkField.TabIndex = 11
        Me.txtLinkField.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(14, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 16)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "LinkTable"
        '
        'txtLinkTable
        '
        Me.txtLinkTable.Location = New System.Drawing.Point(108, 70)
        Me.txtLinkTable.Name = "txtLinkTable"
        Me.txtLinkTable.Size = New System.Drawing.Size(157, 20)
        Me.txtLinkTable.TabIndex = 9
        Me.txtLinkTable.Text = ""
        '
        'lblLinkFK
        '
        Me.lblLinkFK.Location = New System.Drawing.Point(14, 37)
        Me.lblLinkFK.Name = "lblLinkFK"
        Me.lblLinkFK.Size = New System.Drawing.Size(84, 16)
        Me.lblLinkFK.TabIndex = 8
        Me.lblLinkFK.Text = "LinkFK"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label4, Me.txtLinkTableIndex2, Me.Label5, Me.txtLinkField2, Me.Label6, Me.txtLinkTable2, Me.Label7, Me.txtLinkFK2})
        Me.GroupBox2.Location = New System.Drawing.Point(323, 107)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(288, 174)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Many to Many Link"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(13, 134)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 16)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "LinkTableIndex"
        '
        'txtLinkTableIndex2
        '
        Me.txtLinkTableIndex2.Location = New System.Drawing.Point(107, 134)
        Me.txtLinkTableIndex2.Name = "txtLinkTableIndex2"
        Me.txtLinkTableIndex2.Size = New System.Drawing.Size(157, 20)
        Me.txtLinkTableIndex2.TabIndex = 13
        Me.txtLinkTableIndex2.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(13, 105)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 16)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "LinkField"
        '
        'txtLinkField2
        '
        Me.txtLinkField2.Location = New System.Drawing.Point(107, 105)
        Me.txtLinkField2.Name = "txtLinkField2"
        Me.txtLinkField2.Size = New System.Drawing.Size(157, 20)
        Me.txtLinkField2.TabIndex = 11
        Me.txtLinkField2.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(14, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 16)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "LinkTable"
        '
        'txtLinkTable2
        '
        Me.txtLinkTable2.Location = New System.Drawing.Point(108, 70)
        Me.txtLinkTable2.Name = "txtLinkTable2"
        Me.txtLinkTable2.Size = New System.Drawing.Size(157, 20)
        Me.txtLinkTable2.TabIndex = 9
        Me.txtLinkTable2.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(14, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 16)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "LinkFK"
        '
        'txtLinkFK2
        '
        Me.txtLinkFK2.Location = New System.Drawing.Point(108, 37)
        Me.txtLinkFK2.Name = "txtLinkFK2"
        Me.txtLinkFK2.Size = New System.Drawing.Size(157, 20)
        Me.txtLinkFK2.TabIndex = 7
        Me.txtLinkFK2.Text = ""
        '
        'chkAlwaysGetData
        '
        Me.chkAlwaysGetData.Location = New System.Drawing.Point(209, 20)
        Me.chkAlwaysGetData.Name = "chkAlwaysGetData"
        Me.chkAlwaysGetData.Size = New System.Drawing.Size(207, 16)
        Me.chkAlwaysGetData.TabIndex = 13
        Me.chkAlwaysGetData.Text = "Always get data from Database"
        '
        'frmConfigure
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(651, 368)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkAlwaysGetData, Me.GroupBox2, Me.GroupBox1, Me.btnDone, Me.lblpageOffset, Me.txtPageOffset, Me.chkDatabaseData})
        Me.Name = "frmConfigure"
        Me.Text = "Configure Table"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
