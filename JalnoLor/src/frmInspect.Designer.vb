Option Compare Text

Partial Class frmInspect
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

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboLocation As System.Windows.Forms.ComboBox
    Friend WithEvents tvMaster As System.Windows.Forms.TreeView
    Friend WithEvents btnAddPoint As System.Windows.Forms.Button
    Friend WithEvents btnAddLocation As System.Windows.Forms.Button
    Friend WithEvents btnAddInvestigationPoint As System.Windows.Forms.Button
    Friend WithEvents btnClearNodes As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents cboClient As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnClient As System.Windows.Forms.Button
    Friend WithEvents cboProject As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboModel As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnProject As System.Windows.Forms.Button
    Friend WithEvents btnModel As System.Windows.Forms.Button
    Friend WithEvents btnInvestigation As System.Windows.Forms.Button
    Friend WithEvents cboInvestigation As System.Windows.Forms.ComboBox
    Friend WithEvents cboFloor As System.Windows.Forms.ComboBox
    Friend WithEvents btnFloor As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents chkTestMode As System.Windows.Forms.CheckBox
    Friend WithEvents btnReloadCodes As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents btnMakeTemplate As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmInspect))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnMakeTemplate = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnReloadCodes = New System.Windows.Forms.Button
        Me.btnAddInvestigationPoint = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnFloor = New System.Windows.Forms.Button
        Me.cboFloor = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnInvestigation = New System.Windows.Forms.Button
        Me.cboInvestigation = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnModel = New System.Windows.Forms.Button
        Me.cboModel = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnProject = New System.Windows.Forms.Button
        Me.cboProject = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnClient = New System.Windows.Forms.Button
        Me.cboClient = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnClearNodes = New System.Windows.Forms.Button
        Me.btnAddPoint = New System.Windows.Forms.Button
        Me.btnAddLocation = New System.Windows.Forms.Button
        Me.cboLocation = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkTestMode = New System.Windows.Forms.CheckBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tvMaster = New System.Windows.Forms.TreeView
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnMakeTemplate)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.btnReloadCodes)
        Me.Panel1.Controls.Add(Me.btnAddInvestigationPoint)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnFloor)
        Me.Panel1.Controls.Add(Me.cboFloor)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.btnInvestigation)
        Me.Panel1.Controls.Add(Me.cboInvestigation)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.btnModel)
        Me.Panel1.Controls.Add(Me.cboModel)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.btnProject)
        Me.Panel1.Controls.Add(Me.cboProject)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.btnClient)
        Me.Panel1.Controls.Add(Me.cboClient)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.btnClearNodes)
        Me.Panel1.Controls.Add(Me.btnAddPoint)
        Me.Panel1.Controls.Add(Me.btnAddLocation)
        Me.Panel1.Controls.Add(Me.cboLocation)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.chkTestMode)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(455, 203)
        Me.Panel1.TabIndex = 0
        '
        'btnMakeTemplate
        '
        Me.btnMakeTemplate.Location = New System.Drawing.Point(385, 165)
        Me.btnMakeTemplate.Name = "btnMakeTemplate"
        Me.btnMakeTemplate.Size = New System.Drawing.Size(61, 32)
        Me.btnMakeTemplate.TabIndex = 29
        Me.btnMakeTemplate.Text = "Make Template"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(221, 165)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(60, 32)
        Me.Button2.TabIndex = 28
        Me.Button2.Text = "Print Checklist"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(281, 165)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(53, 32)
        Me.Button1.TabIndex = 27
        Me.Button1.Text = "Reset Form"
        '
        'btnReloadCodes
        '
        Me.btnReloadCodes.Location = New System.Drawing.Point(334, 165)
        Me.btnReloadCodes.Name = "btnReloadCodes"
        Me.btnReloadCodes.Size = New System.Drawing.Size(51, 32)
        Me.btnReloadCodes.TabIndex = 26
        Me.btnReloadCodes.Text = "Reload Codes"
        '
        'btnAddInvestigationPoint
        '
        Me.btnAddInvestigationPoint.Location = New System.Drawing.Point(4, 165)
        Me.btnAddInvestigationPoint.Name = "btnAddInvestigationPoint"
        Me.btnAddInvestigationPoint.Size = New System.Drawing.Size(77, 32)
        Me.btnAddInvestigationPoint.TabIndex = 0
        Me.btnAddInvestigationPoint.Text = "<<<   Add to Check Point"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(162, 165)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(59, 32)
        Me.btnSave.TabIndex = 24
        Me.btnSave.Text = "Select Address"
        '
        'btnFloor
        '
        Me.btnFloor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFloor.Location = New System.Drawing.Point(373, 107)
        Me.btnFloor.Name = "btnFloor"
        Me.btnFloor.Size = New System.Drawing.Size(76, 20)
        Me.btnFloor.TabIndex = 23
        Me.btnFloor.Text = "Add Floor"
        '
        'cboFloor
        '
        Me.cboFloor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFloor.Location = New System.Drawing.Point(88, 107)
        Me.cboFloor.Name = "cboFloor"
        Me.cboFloor.Size = New System.Drawing.Size(284, 24)
        Me.cboFloor.TabIndex = 22
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 111)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 17)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Floor"
        '
        'btnInvestigation
        '
        Me.btnInvestigation.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInvestigation.Location = New System.Drawing.Point(423, 82)
        Me.btnInvestigation.Name = "btnInvestigation"
        Me.btnInvestigation.Size = New System.Drawing.Size(25, 20)
        Me.btnInvestigation.TabIndex = 20
        Me.btnInvestigation.Text = "..."
        '
        'cboInvestigation
        '
        Me.cboInvestigation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboInvestigation.Location = New System.Drawing.Point(88, 82)
        Me.cboInvestigation.Name = "cboInvestigation"
        Me.cboInvestigation.Size = New System.Drawing.Size(331, 24)
        Me.cboInvestigation.TabIndex = 19
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 85)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 17)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Inspect. Type"
        '
        'btnModel
        '
        Me.btnModel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnModel.Location = New System.Drawing.Point(423, 57)
        Me.btnModel.Name = "btnModel"
        Me.btnModel.Size = New System.Drawing.Size(25, 20)
        Me.btnModel.TabIndex = 17
        Me.btnModel.Text = "..."
        '
        'cboModel
        '
        Me.cboModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboModel.Location = New System.Drawing.Point(88, 57)
        Me.cboModel.Name = "cboModel"
        Me.cboModel.Size = New System.Drawing.Size(331, 24)
        Me.cboModel.TabIndex = 16
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 17)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Floor Plan"
        '
        'btnProject
        '
        Me.btnProject.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProject.Location = New System.Drawing.Point(423, 32)
        Me.btnProject.Name = "btnProject"
        Me.btnProject.Size = New System.Drawing.Size(25, 20)
        Me.btnProject.TabIndex = 14
        Me.btnProject.Text = "..."
        '
        'cboProject
        '
        Me.cboProject.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboProject.Location = New System.Drawing.Point(88, 32)
        Me.cboProject.Name = "cboProject"
        Me.cboProject.Size = New System.Drawing.Size(331, 24)
        Me.cboProject.TabIndex = 13
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 17)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Project"
        '
        'btnClient
        '
        Me.btnClient.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClient.Location = New System.Drawing.Point(423, 7)
        Me.btnClient.Name = "btnClient"
        Me.btnClient.Size = New System.Drawing.Size(25, 20)
        Me.btnClient.TabIndex = 11
        Me.btnClient.Text = "..."
        '
        'cboClient
        '
        Me.cboClient.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboClient.Location = New System.Drawing.Point(88, 7)
        Me.cboClient.Name = "cboClient"
        Me.cboClient.Size = New System.Drawing.Size(331, 24)
        Me.cboClient.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 17)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Client"
        '
        'btnClearNodes
        '
        Me.btnClearNodes.Location = New System.Drawing.Point(81, 165)
        Me.btnClearNodes.Name = "btnClearNodes"
        Me.btnClearNodes.Size = New System.Drawing.Size(81, 32)
        Me.btnClearNodes.TabIndex = 7
        Me.btnClearNodes.Text = "Clear All Check Marks"
        '
        'btnAddPoint
        '
        Me.btnAddPoint.Location = New System.Drawing.Point(293, 162)
        Me.btnAddPoint.Name = "btnAddPoint"
        Me.btnAddPoint.Size = New System.Drawing.Size(70, 32)
        Me.btnAddPoint.TabIndex = 6
        Me.btnAddPoint.Text = "Add Check Point"
        Me.btnAddPoint.Visible = False
        '
        'btnAddLocation
        '
        Me.btnAddLocation.Location = New System.Drawing.Point(372, 135)
        Me.btnAddLocation.Name = "btnAddLocation"
        Me.btnAddLocation.Size = New System.Drawing.Size(76, 21)
        Me.btnAddLocation.TabIndex = 5
        Me.btnAddLocation.Text = "Add Room"
        '
        'cboLocation
        '
        Me.cboLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLocation.Location = New System.Drawing.Point(87, 133)
        Me.cboLocation.Name = "cboLocation"
        Me.cboLocation.Size = New System.Drawing.Size(283, 24)
        Me.cboLocation.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 140)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Room"
        '
        'chkTestMode
        '
        Me.chkTestMode.Location = New System.Drawing.Point(210, 170)
        Me.chkTestMode.Name = "chkTestMode"
        Me.chkTestMode.Size = New System.Drawing.Size(86, 17)
        Me.chkTestMode.TabIndex = 25
        Me.chkTestMode.Text = "Test Mode"
        Me.chkTestMode.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'tvMaster
        '
        Me.tvMaster.CheckBoxes = True
        Me.tvMaster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvMaster.ImageIndex = -1
        Me.tvMaster.Location = New System.Drawing.Point(0, 203)
        Me.tvMaster.Name = "tvMaster"
        Me.tvMaster.SelectedImageIndex = -1
        Me.tvMaster.Size = New System.Drawing.Size(455, 384)
        Me.tvMaster.TabIndex = 3
        '
        'frmInspect
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(455, 587)
        Me.Controls.Add(Me.tvMaster)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "frmInspect"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Create Inspections"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
