<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOutlookIntegration
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboFullName = New System.Windows.Forms.ComboBox
        Me.cboJobTitle = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboCompanyName = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboBusStreet = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboBusCity = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboBusState = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboBusZip = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cboBusPhone = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cboMobile = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.cboPhone = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cboZip = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.cboState = New System.Windows.Forms.ComboBox
        Me.cboStreet = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.cboCity = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cboEmailAddress = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cboNotes = New System.Windows.Forms.ComboBox
        Me.chkShowDialog = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label23 = New System.Windows.Forms.Label
        Me.cboAllDayEvent = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.cboMeetingNotes = New System.Windows.Forms.ComboBox
        Me.cboMinutesDuration = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.btnAppointmentScript = New System.Windows.Forms.Button
        Me.cboSubject = New System.Windows.Forms.ComboBox
        Me.chkShowAppointment = New System.Windows.Forms.CheckBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.cboLocation = New System.Windows.Forms.ComboBox
        Me.cboEndDate = New System.Windows.Forms.ComboBox
        Me.cboStartDate = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Contact Name Field"
        '
        'cboFullName
        '
        Me.cboFullName.FormattingEnabled = True
        Me.cboFullName.Location = New System.Drawing.Point(121, 4)
        Me.cboFullName.Name = "cboFullName"
        Me.cboFullName.Size = New System.Drawing.Size(190, 21)
        Me.cboFullName.TabIndex = 1
        '
        'cboJobTitle
        '
        Me.cboJobTitle.FormattingEnabled = True
        Me.cboJobTitle.Location = New System.Drawing.Point(121, 39)
        Me.cboJobTitle.Name = "cboJobTitle"
        Me.cboJobTitle.Size = New System.Drawing.Size(190, 21)
        Me.cboJobTitle.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Job Title Field"
        '
        'cboCompanyName
        '
        Me.cboCompanyName.FormattingEnabled = True
        Me.cboCompanyName.Location = New System.Drawing.Point(135, 23)
        Me.cboCompanyName.Name = "cboCompanyName"
        Me.cboCompanyName.Size = New System.Drawing.Size(190, 21)
        Me.cboCompanyName.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Company Name Field"
        '
        'cboBusStreet
        '
        Me.cboBusStreet.FormattingEnabled = True
        Me.cboBusStreet.Location = New System.Drawing.Point(135, 58)
        Me.cboBusStreet.Name = "cboBusStreet"
        Me.cboBusStreet.Size = New System.Drawing.Size(190, 21)
        Me.cboBusStreet.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Street Address Field"
        '
        'cboBusCity
        '
        Me.cboBusCity.FormattingEnabled = True
        Me.cboBusCity.Location = New System.Drawing.Point(135, 93)
        Me.cboBusCity.Name = "cboBusCity"
        Me.cboBusCity.Size = New System.Drawing.Size(190, 21)
        Me.cboBusCity.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 101)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "City Field"
        '
        'cboBusState
        '
        Me.cboBusState.FormattingEnabled = True
        Me.cboBusState.Location = New System.Drawing.Point(135, 128)
        Me.cboBusState.Name = "cboBusState"
        Me.cboBusState.Size = New System.Drawing.Size(190, 21)
        Me.cboBusState.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "State Field"
        '
        'cboBusZip
        '
        Me.cboBusZip.FormattingEnabled = True
        Me.cboBusZip.Location = New System.Drawing.Point(135, 163)
        Me.cboBusZip.Name = "cboBusZip"
        Me.cboBusZip.Size = New System.Drawing.Size(190, 21)
        Me.cboBusZip.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 171)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Zip Code Field"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboBusPhone)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cboBusZip)
        Me.GroupBox1.Controls.Add(Me.cboCompanyName)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cboBusState)
        Me.GroupBox1.Controls.Add(Me.cboBusStreet)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cboBusCity)
        Me.GroupBox1.Location = New System.Drawing.Point(-3, 79)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(341, 233)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Business/Company Info"
        '
        'cboBusPhone
        '
        Me.cboBusPhone.FormattingEnabled = True
        Me.cboBusPhone.Location = New System.Drawing.Point(135, 200)
        Me.cboBusPhone.Name = "cboBusPhone"
        Me.cboBusPhone.Size = New System.Drawing.Size(190, 21)
        Me.cboBusPhone.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 208)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(93, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Telephone # Field"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cboMobile)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.cboPhone)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.cboZip)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.cboState)
        Me.GroupBox2.Controls.Add(Me.cboStreet)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.cboCity)
        Me.GroupBox2.Location = New System.Drawing.Point(368, 79)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(341, 233)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Personal/Home Info"
        '
        'cboMobile
        '
        Me.cboMobile.FormattingEnabled = True
        Me.cboMobile.Location = New System.Drawing.Point(134, 200)
        Me.cboMobile.Name = "cboMobile"
        Me.cboMobile.Size = New System.Drawing.Size(190, 21)
        Me.cboMobile.TabIndex = 17
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(19, 208)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(97, 13)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "Mobile Phone Field"
        '
        'cboPhone
        '
        Me.cboPhone.FormattingEnabled = True
        Me.cboPhone.Location = New System.Drawing.Point(134, 163)
        Me.cboPhone.Name = "cboPhone"
        Me.cboPhone.Size = New System.Drawing.Size(190, 21)
        Me.cboPhone.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(19, 171)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(93, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Telephone # Field"
        '
        'cboZip
        '
        Me.cboZip.FormattingEnabled = True
        Me.cboZip.Location = New System.Drawing.Point(134, 126)
        Me.cboZip.Name = "cboZip"
        Me.cboZip.Size = New System.Drawing.Size(190, 21)
        Me.cboZip.TabIndex = 13
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(19, 134)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(75, 13)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Zip Code Field"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(19, 29)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(101, 13)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Street Address Field"
        '
        'cboState
        '
        Me.cboState.FormattingEnabled = True
        Me.cboState.Location = New System.Drawing.Point(134, 91)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(190, 21)
        Me.cboState.TabIndex = 11
        '
        'cboStreet
        '
        Me.cboStreet.FormattingEnabled = True
        Me.cboStreet.Location = New System.Drawing.Point(134, 21)
        Me.cboStreet.Name = "cboStreet"
        Me.cboStreet.Size = New System.Drawing.Size(190, 21)
        Me.cboStreet.TabIndex = 7
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(19, 99)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(57, 13)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "State Field"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(19, 64)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(49, 13)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "City Field"
        '
        'cboCity
        '
        Me.cboCity.FormattingEnabled = True
        Me.cboCity.Location = New System.Drawing.Point(134, 56)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(190, 21)
        Me.cboCity.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(365, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(98, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Email Address Field"
        '
        'cboEmailAddress
        '
        Me.cboEmailAddress.FormattingEnabled = True
        Me.cboEmailAddress.Location = New System.Drawing.Point(502, 4)
        Me.cboEmailAddress.Name = "cboEmailAddress"
        Me.cboEmailAddress.Size = New System.Drawing.Size(190, 21)
        Me.cboEmailAddress.TabIndex = 5
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(365, 43)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 13)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "Contact Notes Field"
        '
        'cboNotes
        '
        Me.cboNotes.FormattingEnabled = True
        Me.cboNotes.Location = New System.Drawing.Point(502, 39)
        Me.cboNotes.Name = "cboNotes"
        Me.cboNotes.Size = New System.Drawing.Size(190, 21)
        Me.cboNotes.TabIndex = 17
        '
        'chkShowDialog
        '
        Me.chkShowDialog.AutoSize = True
        Me.chkShowDialog.Location = New System.Drawing.Point(9, 326)
        Me.chkShowDialog.Name = "chkShowDialog"
        Me.chkShowDialog.Size = New System.Drawing.Size(298, 17)
        Me.chkShowDialog.TabIndex = 18
        Me.chkShowDialog.Text = "After creating the Contact display it in Outlook immediately"
        Me.chkShowDialog.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(291, 349)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(145, 27)
        Me.Button1.TabIndex = 19
        Me.Button1.Text = "Create Script"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(723, 417)
        Me.TabControl1.TabIndex = 20
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.cboFullName)
        Me.TabPage1.Controls.Add(Me.chkShowDialog)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.cboJobTitle)
        Me.TabPage1.Controls.Add(Me.cboNotes)
        Me.TabPage1.Controls.Add(Me.cboEmailAddress)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(715, 391)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Add a Contact to Outlook"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.cboAllDayEvent)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.cboMeetingNotes)
        Me.TabPage2.Controls.Add(Me.cboMinutesDuration)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.btnAppointmentScript)
        Me.TabPage2.Controls.Add(Me.cboSubject)
        Me.TabPage2.Controls.Add(Me.chkShowAppointment)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.cboLocation)
        Me.TabPage2.Controls.Add(Me.cboEndDate)
        Me.TabPage2.Controls.Add(Me.cboStartDate)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(715, 391)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Add an Appointment to Outlook"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(382, 146)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(71, 13)
        Me.Label23.TabIndex = 34
        Me.Label23.Text = "All Day Event"
        '
        'cboAllDayEvent
        '
        Me.cboAllDayEvent.FormattingEnabled = True
        Me.cboAllDayEvent.Location = New System.Drawing.Point(519, 142)
        Me.cboAllDayEvent.Name = "cboAllDayEvent"
        Me.cboAllDayEvent.Size = New System.Drawing.Size(190, 21)
        Me.cboAllDayEvent.TabIndex = 35
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(23, 109)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(76, 13)
        Me.Label21.TabIndex = 32
        Me.Label21.Text = "Meeting Notes"
        '
        'cboMeetingNotes
        '
        Me.cboMeetingNotes.FormattingEnabled = True
        Me.cboMeetingNotes.Location = New System.Drawing.Point(138, 105)
        Me.cboMeetingNotes.Name = "cboMeetingNotes"
        Me.cboMeetingNotes.Size = New System.Drawing.Size(190, 21)
        Me.cboMeetingNotes.TabIndex = 33
        '
        'cboMinutesDuration
        '
        Me.cboMinutesDuration.FormattingEnabled = True
        Me.cboMinutesDuration.Location = New System.Drawing.Point(519, 105)
        Me.cboMinutesDuration.Name = "cboMinutesDuration"
        Me.cboMinutesDuration.Size = New System.Drawing.Size(190, 21)
        Me.cboMinutesDuration.TabIndex = 31
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(382, 109)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(87, 13)
        Me.Label22.TabIndex = 30
        Me.Label22.Text = "Minutes Duration"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(23, 39)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(43, 13)
        Me.Label17.TabIndex = 20
        Me.Label17.Text = "Subject"
        '
        'btnAppointmentScript
        '
        Me.btnAppointmentScript.Location = New System.Drawing.Point(274, 199)
        Me.btnAppointmentScript.Name = "btnAppointmentScript"
        Me.btnAppointmentScript.Size = New System.Drawing.Size(145, 27)
        Me.btnAppointmentScript.TabIndex = 29
        Me.btnAppointmentScript.Text = "Create Script"
        Me.btnAppointmentScript.UseVisualStyleBackColor = True
        '
        'cboSubject
        '
        Me.cboSubject.FormattingEnabled = True
        Me.cboSubject.Location = New System.Drawing.Point(138, 31)
        Me.cboSubject.Name = "cboSubject"
        Me.cboSubject.Size = New System.Drawing.Size(190, 21)
        Me.cboSubject.TabIndex = 21
        '
        'chkShowAppointment
        '
        Me.chkShowAppointment.AutoSize = True
        Me.chkShowAppointment.Location = New System.Drawing.Point(26, 155)
        Me.chkShowAppointment.Name = "chkShowAppointment"
        Me.chkShowAppointment.Size = New System.Drawing.Size(320, 17)
        Me.chkShowAppointment.TabIndex = 28
        Me.chkShowAppointment.Text = "After creating the Appointment display it in Outlook immediately"
        Me.chkShowAppointment.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(23, 74)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 13)
        Me.Label18.TabIndex = 22
        Me.Label18.Text = "Location"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(382, 72)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(99, 13)
        Me.Label19.TabIndex = 26
        Me.Label19.Text = "End Date and Time"
        '
        'cboLocation
        '
        Me.cboLocation.FormattingEnabled = True
        Me.cboLocation.Location = New System.Drawing.Point(138, 68)
        Me.cboLocation.Name = "cboLocation"
        Me.cboLocation.Size = New System.Drawing.Size(190, 21)
        Me.cboLocation.TabIndex = 23
        '
        'cboEndDate
        '
        Me.cboEndDate.FormattingEnabled = True
        Me.cboEndDate.Location = New System.Drawing.Point(519, 68)
        Me.cboEndDate.Name = "cboEndDate"
        Me.cboEndDate.Size = New System.Drawing.Size(190, 21)
        Me.cboEndDate.TabIndex = 27
        '
        'cboStartDate
        '
        Me.cboStartDate.FormattingEnabled = True
        Me.cboStartDate.Location = New System.Drawing.Point(519, 31)
        Me.cboStartDate.Name = "cboStartDate"
        Me.cboStartDate.Size = New System.Drawing.Size(190, 21)
        Me.cboStartDate.TabIndex = 25
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(382, 35)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(102, 13)
        Me.Label20.TabIndex = 24
        Me.Label20.Text = "Start Date and Time"
        '
        'frmOutlookIntegration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(780, 515)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "frmOutlookIntegration"
        Me.Text = "Outlook Integration Wizard"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboFullName As System.Windows.Forms.ComboBox
    Friend WithEvents cboJobTitle As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboCompanyName As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboBusStreet As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboBusCity As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboBusState As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboBusZip As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboBusPhone As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cboPhone As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboZip As System.Windows.Forms.ComboBox
    Friend WithEvents cboEmailAddress As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents cboStreet As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cboCity As System.Windows.Forms.ComboBox
    Friend WithEvents cboMobile As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboNotes As System.Windows.Forms.ComboBox
    Friend WithEvents chkShowDialog As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnAppointmentScript As System.Windows.Forms.Button
    Friend WithEvents cboSubject As System.Windows.Forms.ComboBox
    Friend WithEvents chkShowAppointment As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cboLocation As System.Windows.Forms.ComboBox
    Friend WithEvents cboEndDate As System.Windows.Forms.ComboBox
    Friend WithEvents cboStartDate As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cboMeetingNotes As System.Windows.Forms.ComboBox
    Friend WithEvents cboMinutesDuration As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cboAllDayEvent As System.Windows.Forms.ComboBox
End Class
