namespace NorlaVio.UserInterface {
    partial class CRUDPhoneCall {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing) {
            if (disposing && (components != null)) {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent() {
            this.components = new System.ComponentModel.Container();
            this.txtNotes = new DevExpress.XtraEditors.MemoEdit();
            this.xcbReferred = new DevExpress.XtraEditors.LookUpEdit();
            this.bsEmployees = new System.Windows.Forms.BindingSource(this.components);
            this.xcbEmployees = new DevExpress.XtraEditors.LookUpEdit();
            this.xcbJobs = new DevExpress.XtraEditors.LookUpEdit();
            this.bsJobs = new System.Windows.Forms.BindingSource(this.components);
            this.xcbCustomers = new DevExpress.XtraEditors.LookUpEdit();
            this.bsCustomers = new System.Windows.Forms.BindingSource(this.components);
            this.bsCallStatus = new System.Windows.Forms.BindingSource(this.components);
            this.xcbCallStatus = new DevExpress.XtraEditors.LookUpEdit();
            this.timeCall = new DevExpress.XtraEditors.TimeEdit();
            this.labelControl10 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl8 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl7 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl6 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl5 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl4 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl11 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.dateCallDate = new DevExpress.XtraEditors.DateEdit();
            this.chkCallIn = new DevExpress.XtraEditors.CheckEdit();
            this.txtCallParty = new DevExpress.XtraEditors.TextEdit();
            this.txtPhoneNumber = new DevExpress.XtraEditors.TextEdit();
            this.spinDuration = new DevExpress.XtraEditors.SpinEdit();
            this.btnConvertToJob = new DevExpress.XtraBars.BarButtonItem();
            this.lblJob = new DevExpress.XtraEditors.LabelControl();
            this.lblStatus = new DevExpress.XtraEditors.LabelControl();
            this.Timer = new System.Windows.Forms.Timer(this.components);
            this.btnEmail = new DevExpress.XtraEditors.SimpleButton();
            this.bsPhoneCall = new System.Windows.Forms.BindingSource(this.components);
            this.btnHoldCall = new DevExpress.XtraEditors.SimpleButton();
            this.xcbCallPriority = new DevExpress.XtraEditors.LookUpEdit();
            this.bsPriorities = new System.Windows.Forms.BindingSource(this.components);
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.xcbProjects = new DevExpress.XtraEditors.LookUpEdit();
            this.bsProjects = new System.Windows.Forms.BindingSource(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.txtNotes.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbReferred.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEmployees.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbJobs.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCustomers.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCustomers)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCallStatus)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCallStatus.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.timeCall.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateCallDate.Properties.CalendarTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateCallDate.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCallIn.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCallParty.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPhoneNumber.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinDuration.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsPhoneCall)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCallPriority.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsPriorities)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbProjects.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjects)).BeginInit();
            this.SuspendLayout();
            // 
            // txtNotes
            // 
            this.txtNotes.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
                        | System.Windows.Forms.AnchorStyles.Left)
                        | System.Windows.Forms.AnchorStyles.Right)));
            this.txtNotes.Location = new System.Drawing.Point(103, 266);
            this.txtNotes.Name = "txtNotes";
            this.txtNotes.Properties.ReadOnly = true;
            this.txtNotes.Size = new System.Drawing.Size(439, 97);
            this.txtNotes.TabIndex = 11;
            this.txtNotes.UseOptimizedRendering = true;
            // 
            // xcbReferred
            // 
            this.xcbReferred.Location = new System.Drawing.Point(103, 229);
            this.xcbReferred.Name = "xcbReferred";
            this.xcbReferred.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbReferred.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("EmpCode", "Emp Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", "AKA", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Email", 100, "Email")});
            this.xcbReferred.Properties.DataSource = this.bsEmployees;
            this.xcbReferred.Properties.DisplayMember = "AKA";
            this.xcbReferred.Properties.DropDownRows = 12;
            this.xcbReferred.Properties.NullText = "";
            this.xcbReferred.Properties.PopupWidth = 300;
            this.xcbReferred.Properties.ReadOnly = true;
            this.xcbReferred.Properties.ValueMember = "ID";
            this.xcbReferred.Size = new System.Drawing.Size(128, 20);
            this.xcbReferred.TabIndex = 10;
            this.xcbReferred.Closed += new DevExpress.XtraEditors.Controls.ClosedEventHandler(this.xcbReferred_Closed);
            // 
            // bsEmployees
            // 
            this.bsEmployees.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // 
            // xcbEmployees
            // 
            this.xcbEmployees.Location = new System.Drawing.Point(103, 204);
            this.xcbEmployees.Name = "xcbEmployees";
            this.xcbEmployees.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbEmployees.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("EmpCode", "Emp Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", "AKA", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbEmployees.Properties.DataSource = this.bsEmployees;
            this.xcbEmployees.Properties.DisplayMember = "AKA";
            this.xcbEmployees.Properties.DropDownRows = 12;
            this.xcbEmployees.Properties.NullText = "";
            this.xcbEmployees.Properties.PopupWidth = 300;
            this.xcbEmployees.Properties.ReadOnly = true;
            this.xcbEmployees.Properties.ValueMember = "ID";
            this.xcbEmployees.Size = new System.Drawing.Size(128, 20);
            this.xcbEmployees.TabIndex = 9;
            // 
            // xcbJobs
            // 
            this.xcbJobs.Location = new System.Drawing.Point(357, 179);
            this.xcbJobs.Name = "xcbJobs";
            this.xcbJobs.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbJobs.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("JobNum", "Job Num", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("JobIn", "Job In", 100, DevExpress.Utils.FormatType.DateTime, "d/MM/yyyy", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Descrip", 200, "Description")});
            this.xcbJobs.Properties.DataSource = this.bsJobs;
            this.xcbJobs.Properties.DisplayMember = "JobNum";
            this.xcbJobs.Properties.DropDownRows = 50;
            this.xcbJobs.Properties.NullText = "";
            this.xcbJobs.Properties.PopupWidth = 450;
            this.xcbJobs.Properties.ReadOnly = true;
            this.xcbJobs.Properties.ValueMember = "ID";
            this.xcbJobs.Size = new System.Drawing.Size(128, 20);
            this.xcbJobs.TabIndex = 12;
            // 
            // bsJobs
            // 
            this.bsJobs.DataSource = typeof(NorlaVio.BusinessEntities.Job);
            // 
            // xcbCustomers
            // 
            this.xcbCustomers.Location = new System.Drawing.Point(103, 130);
            this.xcbCustomers.Name = "xcbCustomers";
            this.xcbCustomers.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbCustomers.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("MainName", "Main Name", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CustCode", "Cust Code", 60, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Surname", "Surname", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("FirstNames", "First Names", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Addr1", "Addr1", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Suburb", "Suburb", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("State", "State", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Country", "Country", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("WorkPhone", "Work Phone", 75, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("HomePhone", "Home Phone", 75, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbCustomers.Properties.DataSource = this.bsCustomers;
            this.xcbCustomers.Properties.DisplayMember = "MainName";
            this.xcbCustomers.Properties.DropDownRows = 50;
            this.xcbCustomers.Properties.NullText = "";
            this.xcbCustomers.Properties.PopupWidth = 750;
            this.xcbCustomers.Properties.ReadOnly = true;
            this.xcbCustomers.Properties.ValueMember = "ID";
            this.xcbCustomers.Size = new System.Drawing.Size(311, 20);
            this.xcbCustomers.TabIndex = 6;
            this.xcbCustomers.Closed += new DevExpress.XtraEditors.Controls.ClosedEventHandler(this.xcbCustomers_Closed);
            // 
            // bsCustomers
            // 
            this.bsCustomers.DataSource = typeof(NorlaVio.BusinessEntities.Customer);
            // 
            // bsCallStatus
            // 
            this.bsCallStatus.DataSource = typeof(NorlaVio.BusinessEntities.PhoneStatus);
            // 
            // xcbCallStatus
            // 
            this.xcbCallStatus.Location = new System.Drawing.Point(103, 105);
            this.xcbCallStatus.Name = "xcbCallStatus";
            this.xcbCallStatus.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbCallStatus.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("StatusCode", "Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbCallStatus.Properties.DataSource = this.bsCallStatus;
            this.xcbCallStatus.Properties.DisplayMember = "Description";
            this.xcbCallStatus.Properties.DropDownRows = 20;
            this.xcbCallStatus.Properties.NullText = "";
            this.xcbCallStatus.Properties.PopupWidth = 200;
            this.xcbCallStatus.Properties.ReadOnly = true;
            this.xcbCallStatus.Properties.ValueMember = "ID";
            this.xcbCallStatus.Size = new System.Drawing.Size(159, 20);
            this.xcbCallStatus.TabIndex = 4;
            // 
            // timeCall
            // 
            this.timeCall.EditValue = new System.DateTime(2011, 7, 29, 0, 0, 0, 0);
            this.timeCall.Location = new System.Drawing.Point(103, 77);
            this.timeCall.Name = "timeCall";
            this.timeCall.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.timeCall.Properties.CloseUpKey = new DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F4);
            this.timeCall.Properties.PopupBorderStyle = DevExpress.XtraEditors.Controls.PopupBorderStyles.Default;
            this.timeCall.Properties.ReadOnly = true;
            this.timeCall.Size = new System.Drawing.Size(100, 20);
            this.timeCall.TabIndex = 2;
            // 
            // labelControl10
            // 
            this.labelControl10.Location = new System.Drawing.Point(64, 268);
            this.labelControl10.Name = "labelControl10";
            this.labelControl10.Size = new System.Drawing.Size(35, 13);
            this.labelControl10.TabIndex = 34;
            this.labelControl10.Text = "Notes: ";
            // 
            // labelControl8
            // 
            this.labelControl8.Location = new System.Drawing.Point(310, 108);
            this.labelControl8.Name = "labelControl8";
            this.labelControl8.Size = new System.Drawing.Size(41, 13);
            this.labelControl8.TabIndex = 33;
            this.labelControl8.Text = "Priority: ";
            // 
            // labelControl7
            // 
            this.labelControl7.Location = new System.Drawing.Point(303, 80);
            this.labelControl7.Name = "labelControl7";
            this.labelControl7.Size = new System.Drawing.Size(48, 13);
            this.labelControl7.TabIndex = 32;
            this.labelControl7.Text = "Duration: ";
            // 
            // labelControl6
            // 
            this.labelControl6.Location = new System.Drawing.Point(33, 233);
            this.labelControl6.Name = "labelControl6";
            this.labelControl6.Size = new System.Drawing.Size(65, 13);
            this.labelControl6.TabIndex = 31;
            this.labelControl6.Text = "Referred To: ";
            // 
            // labelControl5
            // 
            this.labelControl5.Location = new System.Drawing.Point(46, 208);
            this.labelControl5.Name = "labelControl5";
            this.labelControl5.Size = new System.Drawing.Size(51, 13);
            this.labelControl5.TabIndex = 35;
            this.labelControl5.Text = "Taken By: ";
            // 
            // labelControl4
            // 
            this.labelControl4.Location = new System.Drawing.Point(20, 182);
            this.labelControl4.Name = "labelControl4";
            this.labelControl4.Size = new System.Drawing.Size(77, 13);
            this.labelControl4.TabIndex = 27;
            this.labelControl4.Text = "Phone Number: ";
            // 
            // labelControl3
            // 
            this.labelControl3.Location = new System.Drawing.Point(64, 133);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(33, 13);
            this.labelControl3.TabIndex = 36;
            this.labelControl3.Text = "Party: ";
            // 
            // labelControl11
            // 
            this.labelControl11.Location = new System.Drawing.Point(69, 81);
            this.labelControl11.Name = "labelControl11";
            this.labelControl11.Size = new System.Drawing.Size(29, 13);
            this.labelControl11.TabIndex = 28;
            this.labelControl11.Text = "Time: ";
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(48, 55);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(50, 13);
            this.labelControl2.TabIndex = 29;
            this.labelControl2.Text = "Call Date: ";
            // 
            // dateCallDate
            // 
            this.dateCallDate.EditValue = null;
            this.dateCallDate.Location = new System.Drawing.Point(103, 51);
            this.dateCallDate.Name = "dateCallDate";
            this.dateCallDate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dateCallDate.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dateCallDate.Properties.CalendarTimeProperties.CloseUpKey = new DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F4);
            this.dateCallDate.Properties.CalendarTimeProperties.PopupBorderStyle = DevExpress.XtraEditors.Controls.PopupBorderStyles.Default;
            this.dateCallDate.Properties.ReadOnly = true;
            this.dateCallDate.Size = new System.Drawing.Size(100, 20);
            this.dateCallDate.TabIndex = 0;
            this.dateCallDate.TabStop = false;
            // 
            // chkCallIn
            // 
            this.chkCallIn.EditValue = true;
            this.chkCallIn.Location = new System.Drawing.Point(355, 54);
            this.chkCallIn.Name = "chkCallIn";
            this.chkCallIn.Properties.Caption = "Incoming Call";
            this.chkCallIn.Size = new System.Drawing.Size(100, 19);
            this.chkCallIn.TabIndex = 1;
            // 
            // txtCallParty
            // 
            this.txtCallParty.EditValue = "";
            this.txtCallParty.Location = new System.Drawing.Point(103, 154);
            this.txtCallParty.Name = "txtCallParty";
            this.txtCallParty.Properties.ReadOnly = true;
            this.txtCallParty.Size = new System.Drawing.Size(311, 20);
            this.txtCallParty.TabIndex = 7;
            // 
            // txtPhoneNumber
            // 
            this.txtPhoneNumber.EditValue = "";
            this.txtPhoneNumber.Location = new System.Drawing.Point(103, 178);
            this.txtPhoneNumber.Name = "txtPhoneNumber";
            this.txtPhoneNumber.Properties.ReadOnly = true;
            this.txtPhoneNumber.Size = new System.Drawing.Size(100, 20);
            this.txtPhoneNumber.TabIndex = 8;
            // 
            // spinDuration
            // 
            this.spinDuration.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinDuration.Location = new System.Drawing.Point(357, 78);
            this.spinDuration.Name = "spinDuration";
            this.spinDuration.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinDuration.Properties.IsFloatValue = false;
            this.spinDuration.Properties.Mask.EditMask = "N00";
            this.spinDuration.Properties.ReadOnly = true;
            this.spinDuration.Size = new System.Drawing.Size(57, 20);
            this.spinDuration.TabIndex = 3;
            this.spinDuration.TabStop = false;
            // 
            // btnConvertToJob
            // 
            this.btnConvertToJob.Caption = "Convert To Job";
            this.btnConvertToJob.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Work16;
            this.btnConvertToJob.Id = 4;
            this.btnConvertToJob.Name = "btnConvertToJob";
            this.btnConvertToJob.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnConvertToJob_ItemClick);
            // 
            // lblJob
            // 
            this.lblJob.Location = new System.Drawing.Point(327, 182);
            this.lblJob.Name = "lblJob";
            this.lblJob.Size = new System.Drawing.Size(24, 13);
            this.lblJob.TabIndex = 35;
            this.lblJob.Text = "Job: ";
            // 
            // lblStatus
            // 
            this.lblStatus.Location = new System.Drawing.Point(61, 107);
            this.lblStatus.Name = "lblStatus";
            this.lblStatus.Size = new System.Drawing.Size(38, 13);
            this.lblStatus.TabIndex = 35;
            this.lblStatus.Text = "Status: ";
            // 
            // Timer
            // 
            this.Timer.Interval = 1000;
            this.Timer.Tick += new System.EventHandler(this.Timer_Tick);
            // 
            // btnEmail
            // 
            this.btnEmail.Image = global::NorlaVio.UserInterface.Properties.Resources.mail_16x16;
            this.btnEmail.Location = new System.Drawing.Point(235, 232);
            this.btnEmail.Margin = new System.Windows.Forms.Padding(1);
            this.btnEmail.Name = "btnEmail";
            this.btnEmail.Size = new System.Drawing.Size(21, 16);
            this.btnEmail.TabIndex = 12;
            this.btnEmail.Visible = false;
            this.btnEmail.Click += new System.EventHandler(this.btnEmail_Click);
            // 
            // bsPhoneCall
            // 
            this.bsPhoneCall.DataSource = typeof(NorlaVio.BusinessEntities.PhoneCall);
            // 
            // btnHoldCall
            // 
            this.btnHoldCall.Appearance.BackColor = System.Drawing.Color.PaleGreen;
            this.btnHoldCall.Appearance.BackColor2 = System.Drawing.Color.MediumSeaGreen;
            this.btnHoldCall.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnHoldCall.Appearance.Options.UseBackColor = true;
            this.btnHoldCall.Location = new System.Drawing.Point(233, 50);
            this.btnHoldCall.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnHoldCall.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnHoldCall.Name = "btnHoldCall";
            this.btnHoldCall.Size = new System.Drawing.Size(102, 23);
            this.btnHoldCall.TabIndex = 14;
            this.btnHoldCall.Text = "Hold";
            this.btnHoldCall.Click += new System.EventHandler(this.btnHoldCall_Click);
            // 
            // xcbCallPriority
            // 
            this.xcbCallPriority.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbCallPriority.Location = new System.Drawing.Point(357, 104);
            this.xcbCallPriority.Name = "xcbCallPriority";
            this.xcbCallPriority.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.xcbCallPriority.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("StatusCode", "Status Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbCallPriority.Properties.DataSource = this.bsPriorities;
            this.xcbCallPriority.Properties.DisplayMember = "Description";
            this.xcbCallPriority.Properties.NullText = "";
            this.xcbCallPriority.Properties.ReadOnly = true;
            this.xcbCallPriority.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbCallPriority.Properties.ValueMember = "ID";
            this.xcbCallPriority.Size = new System.Drawing.Size(185, 20);
            this.xcbCallPriority.TabIndex = 5;
            // 
            // bsPriorities
            // 
            this.bsPriorities.DataSource = typeof(NorlaVio.BusinessEntities.PhonePriority);
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(310, 208);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(41, 13);
            this.labelControl1.TabIndex = 35;
            this.labelControl1.Text = "Project: ";
            // 
            // xcbProjects
            // 
            this.xcbProjects.Location = new System.Drawing.Point(357, 204);
            this.xcbProjects.Name = "xcbProjects";
            this.xcbProjects.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbProjects.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ProjectNum", "Project Num", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("DateRaised", "Date Raised", 75, DevExpress.Utils.FormatType.DateTime, "d/MM/yyyy", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ContactName", "Contact Name", 100, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far)});
            this.xcbProjects.Properties.DataSource = this.bsProjects;
            this.xcbProjects.Properties.DisplayMember = "Description";
            this.xcbProjects.Properties.DropDownRows = 50;
            this.xcbProjects.Properties.NullText = "";
            this.xcbProjects.Properties.PopupWidth = 450;
            this.xcbProjects.Properties.ReadOnly = true;
            this.xcbProjects.Properties.ValueMember = "ID";
            this.xcbProjects.Size = new System.Drawing.Size(185, 20);
            this.xcbProjects.TabIndex = 13;
            // 
            // bsProjects
            // 
            this.bsProjects.DataSource = typeof(NorlaVio.BusinessEntities.Project);
            // 
            // CRUDPhoneCall
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(547, 363);
            this.ControlBox = false;
            this.Controls.Add(this.btnHoldCall);
            this.Controls.Add(this.btnEmail);
            this.Controls.Add(this.txtNotes);
            this.Controls.Add(this.xcbReferred);
            this.Controls.Add(this.xcbCustomers);
            this.Controls.Add(this.xcbCallStatus);
            this.Controls.Add(this.xcbProjects);
            this.Controls.Add(this.xcbJobs);
            this.Controls.Add(this.xcbEmployees);
            this.Controls.Add(this.timeCall);
            this.Controls.Add(this.labelControl10);
            this.Controls.Add(this.labelControl8);
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.labelControl7);
            this.Controls.Add(this.lblJob);
            this.Controls.Add(this.lblStatus);
            this.Controls.Add(this.labelControl6);
            this.Controls.Add(this.labelControl5);
            this.Controls.Add(this.labelControl4);
            this.Controls.Add(this.labelControl3);
            this.Controls.Add(this.labelControl11);
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.dateCallDate);
            this.Controls.Add(this.chkCallIn);
            this.Controls.Add(this.txtCallParty);
            this.Controls.Add(this.txtPhoneNumber);
            this.Controls.Add(this.spinDuration);
            this.Controls.Add(this.xcbCallPriority);
            this.Name = "CRUDPhoneCall";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Phone Call";
            this.Load += new System.EventHandler(this.CRUDPhoneCall_Load);
            ((System.ComponentModel.ISupportInitialize)(this.txtNotes.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbReferred.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEmployees.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbJobs.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCustomers.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCustomers)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCallStatus)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCallStatus.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.timeCall.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateCallDate.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateCallDate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCallIn.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCallParty.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPhoneNumber.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinDuration.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsPhoneCall)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCallPriority.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsPriorities)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbProjects.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjects)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        public DevExpress.XtraEditors.MemoEdit txtNotes;
        private DevExpress.XtraEditors.LookUpEdit xcbReferred;
        public DevExpress.XtraEditors.LookUpEdit xcbEmployees;
        private DevExpress.XtraEditors.TimeEdit timeCall;
        private DevExpress.XtraEditors.LabelControl labelControl10;
        private DevExpress.XtraEditors.LabelControl labelControl8;
        private DevExpress.XtraEditors.LabelControl labelControl7;
        private DevExpress.XtraEditors.LabelControl labelControl6;
        private DevExpress.XtraEditors.LabelControl labelControl5;
        private DevExpress.XtraEditors.LabelControl labelControl4;
        private DevExpress.XtraEditors.LabelControl labelControl3;
        private DevExpress.XtraEditors.LabelControl labelControl11;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private DevExpress.XtraEditors.LabelControl lblStatus;
        private DevExpress.XtraEditors.DateEdit dateCallDate;
        private DevExpress.XtraEditors.CheckEdit chkCallIn;
        private DevExpress.XtraEditors.TextEdit txtCallParty;
        private DevExpress.XtraEditors.TextEdit txtPhoneNumber;
        private DevExpress.XtraEditors.SpinEdit spinDuration;
        private System.Windows.Forms.BindingSource bsCallStatus;
        private System.Windows.Forms.BindingSource bsPhoneCall;
        private System.Windows.Forms.BindingSource bsEmployees;
        private DevExpress.XtraBars.BarButtonItem btnConvertToJob;
        public DevExpress.XtraEditors.LookUpEdit xcbJobs;
        private System.Windows.Forms.BindingSource bsJobs;
        private DevExpress.XtraEditors.LabelControl lblJob;
        private System.Windows.Forms.Timer Timer;
        private DevExpress.XtraEditors.SimpleButton btnHoldCall;
        private DevExpress.XtraEditors.SimpleButton btnEmail;
        public DevExpress.XtraEditors.LookUpEdit xcbCustomers;
        private System.Windows.Forms.BindingSource bsCustomers;
        public DevExpress.XtraEditors.LookUpEdit xcbCallStatus;
        private DevExpress.XtraEditors.LookUpEdit xcbCallPriority;
        private System.Windows.Forms.BindingSource bsPriorities;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        public DevExpress.XtraEditors.LookUpEdit xcbProjects;
        private System.Windows.Forms.BindingSource bsProjects;
    }
}
