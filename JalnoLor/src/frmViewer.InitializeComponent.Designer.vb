Partial Friend Class frmViewer
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmViewer))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.btnOutlook = New System.Windows.Forms.Button
        Me.btnAddPage = New System.Windows.Forms.Button
        Me.pnlPages = New System.Windows.Forms.Panel
        Me.txtPageNumber = New System.Windows.Forms.TextBox
        Me.btnNextPage = New System.Windows.Forms.Button
        Me.btnPreviousPage = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnUpload = New System.Windows.Forms.Button
        Me.btnImportData = New System.Windows.Forms.Button
        Me.btnFillOut = New System.Windows.Forms.Button
        Me.BtnExport = New System.Windows.Forms.Button
        Me.btnZoomOut = New System.Windows.Forms.Button
        Me.btnZoomIn = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnPrevious = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New Microsoft.Ink.InkPicture
        Me.pnlRight = New System.Windows.Forms.Panel
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.pnlLeft = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtFilter = New System.Windows.Forms.TextBox
        Me.lblFilter = New System.Windows.Forms.Label
        Me.btnFilter = New System.Windows.Forms.Button
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.ExpTree1 = New ExpTreeLib.ExpTree
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.Modified = New System.Windows.Forms.ColumnHeader
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label6 = New System.Windows.Forms.Label
        Me.pnlBottom.SuspendLayout()
        Me.pnlPages.SuspendLayout()
        Me.pnlRight.SuspendLayout()
        Me.pnlLeft.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'pnlBottom
        '
        Me.pnlBottom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlBottom.Controls.Add(Me.btnOutlook)
        Me.pnlBottom.Controls.Add(Me.btnAddPage)
        Me.pnlBottom.Controls.Add(Me.pnlPages)
        Me.pnlBottom.Controls.Add(Me.Label3)
        Me.pnlBottom.Controls.Add(Me.btnUpload)
        Me.pnlBottom.Controls.Add(Me.btnImportData)
        Me.pnlBottom.Controls.Add(Me.btnFillOut)
        Me.pnlBottom.Controls.Add(Me.BtnExport)
        Me.pnlBottom.Controls.Add(Me.btnZoomOut)
        Me.pnlBottom.Controls.Add(Me.btnZoomIn)
        Me.pnlBottom.Controls.Add(Me.btnNext)
        Me.pnlBottom.Controls.Add(Me.btnPrevious)
        Me.pnlBottom.Controls.Add(Me.Label2)
        Me.pnlBottom.Controls.Add(Me.Label1)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 409)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(564, 48)
        Me.pnlBottom.TabIndex = 1
        '
        'btnOutlook
        '
        Me.btnOutlook.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOutlook.Image = CType(resources.GetObject("btnOutlook.Image"), System.Drawing.Image)
        Me.btnOutlook.Location = New System.Drawing.Point(360, 8)
        Me.btnOutlook.Name = "btnOutlook"
        Me.btnOutlook.Size = New System.Drawing.Size(32, 32)
        Me.btnOutlook.TabIndex = 60
        Me.ToolTip1.SetToolTip(Me.btnOutlook, "Email the selected forms using outlook")
        '
        'btnAddPage
        '
        Me.btnAddPage.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAddPage.Image = CType(resources.GetObject("btnAddPage.Image"), System.Drawing.Image)
        Me.btnAddPage.Location = New System.Drawing.Point(520, 8)
        Me.btnAddPage.Name = "btnAddPage"
        Me.btnAddPage.Size = New System.Drawing.Size(32, 32)
        Me.btnAddPage.TabIndex = 59
        Me.ToolTip1.SetToolTip(Me.btnAddPage, "Add this page to working form")
        '
        'pnlPages
        '
        Me.pnlPages.BackColor = System.Drawing.SystemColors.Control
        Me.pnlPages.Controls.Add(Me.txtPageNumber)
        Me.pnlPages.Controls.Add(Me.btnNextPage)
        Me.pnlPages.Controls.Add(Me.btnPreviousPage)
        Me.pnlPages.Controls.Add(Me.Label5)
        Me.pnlPages.Enabled = False
        Me.pnlPages.Location = New System.Drawing.Point(424, 0)
        Me.pnlPages.Name = "pnlPages"
        Me.pnlPages.Size = New System.Drawing.Size(88, 40)
        Me.pnlPages.TabIndex = 58
        '
        'txtPageNumber
        '
        Me.txtPageNumber.Location = New System.Drawing.Point(28, 16)
        Me.txtPageNumber.Name = "txtPageNumber"
        Me.txtPageNumber.Size = New System.Drawing.Size(24, 20)
        Me.txtPageNumber.TabIndex = 53
        Me.txtPageNumber.Text = "1"
        '
        'btnNextPage
        '
        Me.btnNextPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNextPage.Image = CType(resources.GetObject("btnNextPage.Image"), System.Drawing.Image)
        Me.btnNextPage.Location = New System.Drawing.Point(56, 8)
        Me.btnNextPage.Name = "btnNextPage"
        Me.btnNextPage.Size = New System.Drawing.Size(24, 32)
        Me.btnNextPage.TabIndex = 56
        '
        'btnPreviousPage
        '
        Me.btnPreviousPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviousPage.Image = CType(resources.GetObject("btnPreviousPage.Image"), System.Drawing.Image)
        Me.btnPreviousPage.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPreviousPage.Location = New System.Drawing.Point(0, 6)
        Me.btnPreviousPage.Name = "btnPreviousPage"
        Me.btnPreviousPage.Size = New System.Drawing.Size(24, 32)
        Me.btnPreviousPage.TabIndex = 55
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Location = New System.Drawing.Point(24, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 16)
        Me.Label5.TabIndex = 54
        Me.Label5.Text = "Page"
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(312, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(4, 32)
        Me.Label3.TabIndex = 21
        '
        'btnUpload
        '
        Me.btnUpload.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUpload.Image = CType(resources.GetObject("btnUpload.Image"), System.Drawing.Image)
        Me.btnUpload.Location = New System.Drawing.Point(328, 8)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(32, 32)
        Me.btnUpload.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.btnUpload, "Upload selected files")
        '
        'btnImportData
        '
        Me.btnImportData.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnImportData.ImageIndex = 10
        Me.btnImportData.ImageList = Me.ImageList1
        Me.btnImportData.Location = New System.Drawing.Point(232, 8)
        Me.btnImportData.Name = "btnImportData"
        Me.btnImportData.Size = New System.Drawing.Size(32, 32)
        Me.btnImportData.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.btnImportData, "Export Data to Current Page")
        '
        'btnFillOut
        '
        Me.btnFillOut.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnFillOut.ImageIndex = 11
        Me.btnFillOut.ImageList = Me.ImageList1
        Me.btnFillOut.Location = New System.Drawing.Point(264, 8)
        Me.btnFillOut.Name = "btnFillOut"
        Me.btnFillOut.Size = New System.Drawing.Size(32, 32)
        Me.btnFillOut.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.btnFillOut, "Fill Out Form")
        '
        'BtnExport
        '
        Me.BtnExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnExport.ImageIndex = 8
        Me.BtnExport.ImageList = Me.ImageList1
        Me.BtnExport.Location = New System.Drawing.Point(200, 8)
        Me.BtnExport.Name = "BtnExport"
        Me.BtnExport.Size = New System.Drawing.Size(32, 32)
        Me.BtnExport.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.BtnExport, "Export To XML for Access and Excel")
        '
        'btnZoomOut
        '
        Me.btnZoomOut.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnZoomOut.ImageIndex = 3
        Me.btnZoomOut.ImageList = Me.ImageList1
        Me.btnZoomOut.Location = New System.Drawing.Point(136, 8)
        Me.btnZoomOut.Name = "btnZoomOut"
        Me.btnZoomOut.Size = New System.Drawing.Size(32, 32)
        Me.btnZoomOut.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.btnZoomOut, "Zoom Out")
        '
        'btnZoomIn
        '
        Me.btnZoomIn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnZoomIn.ImageIndex = 2
        Me.btnZoomIn.ImageList = Me.ImageList1
        Me.btnZoomIn.Location = New System.Drawing.Point(104, 8)
        Me.btnZoomIn.Name = "btnZoomIn"
        Me.btnZoomIn.Size = New System.Drawing.Size(32, 32)
        Me.btnZoomIn.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.btnZoomIn, "Zoom In")
        '
        'btnNext
        '
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnNext.ImageIndex = 1
        Me.btnNext.ImageList = Me.ImageList1
        Me.btnNext.Location = New System.Drawing.Point(40, 8)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(32, 32)
        Me.btnNext.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.btnNext, "Next")
        '
        'btnPrevious
        '
        Me.btnPrevious.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPrevious.ImageIndex = 0
        Me.btnPrevious.ImageList = Me.ImageList1
        Me.btnPrevious.Location = New System.Drawing.Point(8, 8)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(32, 32)
        Me.btnPrevious.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.btnPrevious, "Previous")
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(184, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(4, 32)
        Me.Label2.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(88, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(4, 32)
        Me.Label1.TabIndex = 8
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(-32, 0)
        Me.Panel1.MarginX = Integer.MinValue
        Me.Panel1.MarginY = Integer.MinValue
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(850, 1100)
        Me.Panel1.TabIndex = 0
        '
        'pnlRight
        '
        Me.pnlRight.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlRight.Controls.Add(Me.VScrollBar1)
        Me.pnlRight.Controls.Add(Me.pnlBottom)
        Me.pnlRight.Controls.Add(Me.Panel1)
        Me.pnlRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlRight.Location = New System.Drawing.Point(248, 0)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(568, 461)
        Me.pnlRight.TabIndex = 2
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.VScrollBar1.Location = New System.Drawing.Point(540, 0)
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(24, 409)
        Me.VScrollBar1.TabIndex = 2
        '
        'pnlLeft
        '
        Me.pnlLeft.Controls.Add(Me.Panel2)
        Me.pnlLeft.Controls.Add(Me.Splitter1)
        Me.pnlLeft.Controls.Add(Me.ExpTree1)
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeft.Location = New System.Drawing.Point(0, 0)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(240, 461)
        Me.pnlLeft.TabIndex = 3
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblFilter)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.txtFilter)
        Me.Panel2.Controls.Add(Me.btnFilter)
        Me.Panel2.Controls.Add(Me.ListView1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 200)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(240, 261)
        Me.Panel2.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(240, 16)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Ex: ""This is a Phrase""  These are Words"
        '
        'txtFilter
        '
        Me.txtFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilter.Location = New System.Drawing.Point(4, 40)
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtFilter.Size = New System.Drawing.Size(198, 20)
        Me.txtFilter.TabIndex = 21
        Me.txtFilter.Text = ""
        '
        'lblFilter
        '
        Me.lblFilter.Location = New System.Drawing.Point(54, 8)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(184, 16)
        Me.lblFilter.TabIndex = 20
        Me.lblFilter.Text = "for Words or Phrases (use quotes) "
        '
        'btnFilter
        '
        Me.btnFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFilter.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnFilter.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFilter.ImageIndex = 12
        Me.btnFilter.ImageList = Me.ImageList1
        Me.btnFilter.Location = New System.Drawing.Point(210, 40)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(24, 24)
        Me.btnFilter.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.btnFilter, "Fill Out Form")
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(0, 72)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(239, 184)
        Me.ListView1.SmallImageList = Me.ImageList1
        Me.ListView1.TabIndex = 2
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 250
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Size"
        Me.ColumnHeader2.Width = 125
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Type"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Date Modified"
        Me.ColumnHeader4.Width = 200
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 192)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(240, 8)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'ExpTree1
        '
        Me.ExpTree1.AllowDrop = True
        Me.ExpTree1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExpTree1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ExpTree1.Location = New System.Drawing.Point(0, 0)
        Me.ExpTree1.Name = "ExpTree1"
        Me.ExpTree1.ShowRootLines = False
        Me.ExpTree1.Size = New System.Drawing.Size(240, 192)
        Me.ExpTree1.StartUpDirectory = ExpTreeLib.ExpTree.StartDir.MyComputer
        Me.ExpTree1.TabIndex = 0
        '
        'Splitter2
        '
        Me.Splitter2.Location = New System.Drawing.Point(240, 0)
        Me.Splitter2.MinSize = 100
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(8, 461)
        Me.Splitter2.TabIndex = 4
        Me.Splitter2.TabStop = False
        '
        'Modified
        '
        Me.Modified.Text = "Modified"
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 16)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Search"
        '
        'frmViewer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(816, 461)
        Me.Controls.Add(Me.pnlRight)
        Me.Controls.Add(Me.Splitter2)
        Me.Controls.Add(Me.pnlLeft)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmViewer"
        Me.Text = "File Search and Viewer"
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlPages.ResumeLayout(False)
        Me.pnlRight.ResumeLayout(False)
        Me.pnlLeft.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
