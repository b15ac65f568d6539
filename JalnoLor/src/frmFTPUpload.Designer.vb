Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFTPUpload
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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboCaseWorker As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboPatientname As System.Windows.Forms.ComboBox
    Friend WithEvents cboPatientNumber As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents rbComputer As System.Windows.Forms.RadioButton
    Friend WithEvents rbServer As System.Windows.Forms.RadioButton
    Friend WithEvents FromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkFromDate As System.Windows.Forms.CheckBox
    Friend WithEvents chkToDate As System.Windows.Forms.CheckBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnUploadDownload As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboCaseWorker = New System.Windows.Forms.ComboBox
        Me.rbComputer = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkToDate = New System.Windows.Forms.CheckBox
        Me.chkFromDate = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ToDate = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.FromDate = New System.Windows.Forms.DateTimePicker
        Me.cboPatientNumber = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboPatientname = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.rbServer = New System.Windows.Forms.RadioButton
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnUploadDownload = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(184, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Case Worker"
        '
        'cboCaseWorker
        '
        Me.cboCaseWorker.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCaseWorker.Location = New System.Drawing.Point(8, 32)
        Me.cboCaseWorker.Name = "cboCaseWorker"
        Me.cboCaseWorker.Size = New System.Drawing.Size(200, 21)
        Me.cboCaseWorker.TabIndex = 1
        '
        'rbComputer
        '
        Me.rbComputer.Checked = True
        Me.rbComputer.Location = New System.Drawing.Point(8, 8)
        Me.rbComputer.Name = "rbComputer"
        Me.rbComputer.Size = New System.Drawing.Size(128, 16)
        Me.rbComputer.TabIndex = 2
        Me.rbComputer.TabStop = True
        Me.rbComputer.Text = "From this Computer"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkToDate)
        Me.GroupBox1.Controls.Add(Me.chkFromDate)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.ToDate)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.FromDate)
        Me.GroupBox1.Controls.Add(Me.cboPatientNumber)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cboPatientname)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cboCaseWorker)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(216, 224)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filter by:"
        '
        'chkToDate
        '
        Me.chkToDate.Location = New System.Drawing.Point(10, 192)
        Me.chkToDate.Name = "chkToDate"
        Me.chkToDate.Size = New System.Drawing.Size(20, 20)
        Me.chkToDate.TabIndex = 11
        '
        'chkFromDate
        '
        Me.chkFromDate.Location = New System.Drawing.Point(10, 154)
        Me.chkFromDate.Name = "chkFromDate"
        Me.chkFromDate.Size = New System.Drawing.Size(20, 20)
        Me.chkFromDate.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Location = New System.Drawing.Point(8, 176)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(184, 16)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "To Date"
        '
        'ToDate
        '
        Me.ToDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.ToDate.Location = New System.Drawing.Point(32, 192)
        Me.ToDate.Name = "ToDate"
        Me.ToDate.ShowUpDown = True
        Me.ToDate.Size = New System.Drawing.Size(176, 20)
        Me.ToDate.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Location = New System.Drawing.Point(8, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(184, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "From Date"
        '
        'FromDate
        '
        Me.FromDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FromDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.FromDate.Location = New System.Drawing.Point(32, 152)
        Me.FromDate.Name = "FromDate"
        Me.FromDate.ShowUpDown = True
        Me.FromDate.Size = New System.Drawing.Size(176, 20)
        Me.FromDate.TabIndex = 6
        '
        'cboPatientNumber
        '
        Me.cboPatientNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPatientNumber.Location = New System.Drawing.Point(8, 112)
        Me.cboPatientNumber.Name = "cboPatientNumber"
        Me.cboPatientNumber.Size = New System.Drawing.Size(200, 21)
        Me.cboPatientNumber.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(8, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(192, 24)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Patient #"
        '
        'cboPatientname
        '
        Me.cboPatientname.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboPatientname.Location = New System.Drawing.Point(8, 72)
        Me.cboPatientname.Name = "cboPatientname"
        Me.cboPatientname.Size = New System.Drawing.Size(200, 21)
        Me.cboPatientname.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(8, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(192, 24)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Patient Name"
        '
        'rbServer
        '
        Me.rbServer.Location = New System.Drawing.Point(8, 24)
        Me.rbServer.Name = "rbServer"
        Me.rbServer.Size = New System.Drawing.Size(120, 16)
        Me.rbServer.TabIndex = 3
        Me.rbServer.Text = "From this Server"
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(232, 8)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(536, 304)
        Me.ListView1.TabIndex = 5
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Member Name"
        Me.ColumnHeader1.Width = 148
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Member #"
        Me.ColumnHeader2.Width = 88
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Case Worker"
        Me.ColumnHeader3.Width = 140
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Date Modified"
        Me.ColumnHeader4.Width = 149
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(128, 272)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 32)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Filter Files"
        '
        'btnUploadDownload
        '
        Me.btnUploadDownload.Location = New System.Drawing.Point(8, 272)
        Me.btnUploadDownload.Name = "btnUploadDownload"
        Me.btnUploadDownload.Size = New System.Drawing.Size(104, 32)
        Me.btnUploadDownload.TabIndex = 7
        Me.btnUploadDownload.Text = "Upload Files"
        '
        'frmFTPUpload
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(776, 317)
        Me.Controls.Add(Me.btnUploadDownload)
        Me.Controls.Add(Me.rbServer)
        Me.Controls.Add(Me.rbComputer)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ListView1)
        Me.Name = "frmFTPUpload"
        Me.Text = "View Files"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
