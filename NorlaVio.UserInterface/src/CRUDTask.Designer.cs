namespace NorlaVio.UserInterface
{
    partial class CRUDTask
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsTask = new System.Windows.Forms.BindingSource(this.components);
            this.dateStartDateTime = new DevExpress.XtraEditors.DateEdit();
            this.dateEndDateTime = new DevExpress.XtraEditors.DateEdit();
            this.spinDuration = new DevExpress.XtraEditors.SpinEdit();
            this.txtTaskContact = new DevExpress.XtraEditors.TextEdit();
            this.chkCharge = new DevExpress.XtraEditors.CheckEdit();
            this.chkInvoiced = new DevExpress.XtraEditors.CheckEdit();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl4 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl5 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl6 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl7 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl8 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl9 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl10 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl11 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl14 = new DevExpress.XtraEditors.LabelControl();
            this.bsJobs = new System.Windows.Forms.BindingSource(this.components);
            this.xcbEmployee = new DevExpress.XtraEditors.LookUpEdit();
            this.bsEmployee = new System.Windows.Forms.BindingSource(this.components);
            this.xcbTaskType = new DevExpress.XtraEditors.LookUpEdit();
            this.bsTaskType = new System.Windows.Forms.BindingSource(this.components);
            this.xcbTaskStatus = new DevExpress.XtraEditors.LookUpEdit();
            this.bsTaskStatuses = new System.Windows.Forms.BindingSource(this.components);
            this.xcbEquipment = new DevExpress.XtraEditors.LookUpEdit();
            this.bsEquipment = new System.Windows.Forms.BindingSource(this.components);
            this.txtDetails = new DevExpress.XtraEditors.MemoEdit();
            this.grpParts = new DevExpress.XtraEditors.GroupControl();
            this.labelControl13 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl12 = new DevExpress.XtraEditors.LabelControl();
            this.datePartsOrdered = new DevExpress.XtraEditors.DateEdit();
            this.datePartsReceived = new DevExpress.XtraEditors.DateEdit();
            this.spinTaskNum = new DevExpress.XtraEditors.SpinEdit();
            this.xcbGLAccount = new DevExpress.XtraEditors.LookUpEdit();
            this.bsGLAccounts = new System.Windows.Forms.BindingSource(this.components);
            this.chkPartsRequired = new DevExpress.XtraEditors.CheckEdit();
            this.bsProjects = new System.Windows.Forms.BindingSource(this.components);
            this.grpJobProject = new DevExpress.XtraEditors.GroupControl();
            this.labelControl15 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.xcbProjects = new DevExpress.XtraEditors.LookUpEdit();
            this.xcbJobNum = new DevExpress.XtraEditors.LookUpEdit();
            this.btnScheduleTask = new DevExpress.XtraEditors.SimpleButton();
            this.xcbStock = new DevExpress.XtraEditors.LookUpEdit();
            this.bsStocks = new System.Windows.Forms.BindingSource(this.components);
            this.labelControl16 = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.bsTask)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStartDateTime.Properties.CalendarTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStartDateTime.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEndDateTime.Properties.CalendarTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEndDateTime.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinDuration.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTaskContact.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCharge.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkInvoiced.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEmployee.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployee)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbTaskType.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTaskType)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbTaskStatus.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTaskStatuses)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEquipment.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipment)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDetails.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpParts)).BeginInit();
            this.grpParts.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.datePartsOrdered.Properties.CalendarTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.datePartsOrdered.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.datePartsReceived.Properties.CalendarTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.datePartsReceived.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinTaskNum.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbGLAccount.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsGLAccounts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkPartsRequired.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjects)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpJobProject)).BeginInit();
            this.grpJobProject.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xcbProjects.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbJobNum.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbStock.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStocks)).BeginInit();
            this.SuspendLayout();
            // 
            // bsTask
            // 
            this.bsTask.DataSource = typeof(NorlaVio.BusinessEntities.Task);
            // 
            // dateStartDateTime
            // 
            this.dateStartDateTime.EditValue = null;
            this.dateStartDateTime.Location = new System.Drawing.Point(611, 49);
            this.dateStartDateTime.Name = "dateStartDateTime";
            this.dateStartDateTime.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dateStartDateTime.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dateStartDateTime.Properties.CalendarTimeProperties.CloseUpKey = new DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F4);
            this.dateStartDateTime.Properties.CalendarTimeProperties.PopupBorderStyle = DevExpress.XtraEditors.Controls.PopupBorderStyles.Default;
            this.dateStartDateTime.Size = new System.Drawing.Size(100, 20);
            this.dateStartDateTime.TabIndex = 6;
            this.dateStartDateTime.EditValueChanged += new System.EventHandler(this.dateStartDateTime_EditValueChanged);
            // 
            // dateEndDateTime
            // 
            this.dateEndDateTime.EditValue = null;
            this.dateEndDateTime.Location = new System.Drawing.Point(611, 75);
            this.dateEndDateTime.Name = "dateEndDateTime";
            this.dateEndDateTime.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dateEndDateTime.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dateEndDateTime.Properties.CalendarTimeProperties.CloseUpKey = new DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F4);
            this.dateEndDateTime.Properties.CalendarTimeProperties.PopupBorderStyle = DevExpress.XtraEditors.Controls.PopupBorderStyles.Default;
            this.dateEndDateTime.Size = new System.Drawing.Size(100, 20);
            this.dateEndDateTime.TabIndex = 7;
            // 
            // spinDuration
            // 
            this.spinDuration.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinDuration.Location = new System.Drawing.Point(611, 101);
            this.spinDuration.Name = "spinDuration";
            this.spinDuration.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinDuration.Properties.DisplayFormat.FormatString = "d";
            this.spinDuration.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.spinDuration.Properties.Mask.EditMask = "N00";
            this.spinDuration.Size = new System.Drawing.Size(100, 20);
            this.spinDuration.TabIndex = 8;
            // 
            // txtTaskContact
            // 
            this.txtTaskContact.EditValue = "";
            this.txtTaskContact.Location = new System.Drawing.Point(87, 158);
            this.txtTaskContact.Name = "txtTaskContact";
            this.txtTaskContact.Properties.MaxLength = 50;
            this.txtTaskContact.Size = new System.Drawing.Size(413, 20);
            this.txtTaskContact.TabIndex = 11;
            // 
            // chkCharge
            // 
            this.chkCharge.Location = new System.Drawing.Point(85, 280);
            this.chkCharge.Name = "chkCharge";
            this.chkCharge.Properties.Caption = "Charge?";
            this.chkCharge.Size = new System.Drawing.Size(82, 19);
            this.chkCharge.TabIndex = 13;
            // 
            // chkInvoiced
            // 
            this.chkInvoiced.Location = new System.Drawing.Point(173, 280);
            this.chkInvoiced.Name = "chkInvoiced";
            this.chkInvoiced.Properties.Caption = "Invoiced?";
            this.chkInvoiced.Size = new System.Drawing.Size(100, 19);
            this.chkInvoiced.TabIndex = 14;
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(94, 53);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(40, 13);
            this.labelControl2.TabIndex = 26;
            this.labelControl2.Text = "Task #: ";
            // 
            // labelControl3
            // 
            this.labelControl3.Location = new System.Drawing.Point(41, 218);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(39, 13);
            this.labelControl3.TabIndex = 26;
            this.labelControl3.Text = "Details: ";
            // 
            // labelControl4
            // 
            this.labelControl4.Location = new System.Drawing.Point(571, 53);
            this.labelControl4.Name = "labelControl4";
            this.labelControl4.Size = new System.Drawing.Size(31, 13);
            this.labelControl4.TabIndex = 26;
            this.labelControl4.Text = "Start: ";
            // 
            // labelControl5
            // 
            this.labelControl5.Location = new System.Drawing.Point(577, 79);
            this.labelControl5.Name = "labelControl5";
            this.labelControl5.Size = new System.Drawing.Size(25, 13);
            this.labelControl5.TabIndex = 26;
            this.labelControl5.Text = "End: ";
            // 
            // labelControl6
            // 
            this.labelControl6.Location = new System.Drawing.Point(554, 105);
            this.labelControl6.Name = "labelControl6";
            this.labelControl6.Size = new System.Drawing.Size(48, 13);
            this.labelControl6.TabIndex = 26;
            this.labelControl6.Text = "Duration: ";
            // 
            // labelControl7
            // 
            this.labelControl7.Location = new System.Drawing.Point(320, 105);
            this.labelControl7.Name = "labelControl7";
            this.labelControl7.Size = new System.Drawing.Size(53, 13);
            this.labelControl7.TabIndex = 26;
            this.labelControl7.Text = "Employee: ";
            // 
            // labelControl8
            // 
            this.labelControl8.Location = new System.Drawing.Point(317, 53);
            this.labelControl8.Name = "labelControl8";
            this.labelControl8.Size = new System.Drawing.Size(56, 13);
            this.labelControl8.TabIndex = 26;
            this.labelControl8.Text = "Task Type: ";
            // 
            // labelControl9
            // 
            this.labelControl9.Location = new System.Drawing.Point(335, 79);
            this.labelControl9.Name = "labelControl9";
            this.labelControl9.Size = new System.Drawing.Size(38, 13);
            this.labelControl9.TabIndex = 26;
            this.labelControl9.Text = "Status: ";
            // 
            // labelControl10
            // 
            this.labelControl10.Location = new System.Drawing.Point(316, 131);
            this.labelControl10.Name = "labelControl10";
            this.labelControl10.Size = new System.Drawing.Size(57, 13);
            this.labelControl10.TabIndex = 26;
            this.labelControl10.Text = "Equipment: ";
            // 
            // labelControl11
            // 
            this.labelControl11.Location = new System.Drawing.Point(36, 161);
            this.labelControl11.Name = "labelControl11";
            this.labelControl11.Size = new System.Drawing.Size(45, 13);
            this.labelControl11.TabIndex = 26;
            this.labelControl11.Text = "Contact: ";
            // 
            // labelControl14
            // 
            this.labelControl14.Location = new System.Drawing.Point(284, 283);
            this.labelControl14.Name = "labelControl14";
            this.labelControl14.Size = new System.Drawing.Size(65, 13);
            this.labelControl14.TabIndex = 26;
            this.labelControl14.Text = "G/L Account: ";
            // 
            // bsJobs
            // 
            this.bsJobs.DataSource = typeof(NorlaVio.BusinessEntities.Job);
            // 
            // xcbEmployee
            // 
            this.xcbEmployee.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbEmployee.Location = new System.Drawing.Point(379, 101);
            this.xcbEmployee.Name = "xcbEmployee";
            this.xcbEmployee.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbEmployee.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Surname", "Surname", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("FirstNames", "First Names", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", "AKA", 80, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbEmployee.Properties.DataSource = this.bsEmployee;
            this.xcbEmployee.Properties.DisplayMember = "AKA";
            this.xcbEmployee.Properties.DropDownRows = 15;
            this.xcbEmployee.Properties.NullText = "";
            this.xcbEmployee.Properties.PopupWidth = 220;
            this.xcbEmployee.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbEmployee.Properties.ValueMember = "ID";
            this.xcbEmployee.Size = new System.Drawing.Size(146, 20);
            this.xcbEmployee.TabIndex = 4;
            // 
            // bsEmployee
            // 
            this.bsEmployee.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // 
            // xcbTaskType
            // 
            this.xcbTaskType.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbTaskType.Location = new System.Drawing.Point(379, 49);
            this.xcbTaskType.Name = "xcbTaskType";
            this.xcbTaskType.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbTaskType.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbTaskType.Properties.DataSource = this.bsTaskType;
            this.xcbTaskType.Properties.DisplayMember = "Description";
            this.xcbTaskType.Properties.DropDownRows = 15;
            this.xcbTaskType.Properties.NullText = "";
            this.xcbTaskType.Properties.PopupWidth = 150;
            this.xcbTaskType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbTaskType.Properties.ValueMember = "ID";
            this.xcbTaskType.Size = new System.Drawing.Size(146, 20);
            this.xcbTaskType.TabIndex = 2;
            // 
            // bsTaskType
            // 
            this.bsTaskType.DataSource = typeof(NorlaVio.BusinessEntities.TaskType);
            // 
            // xcbTaskStatus
            // 
            this.xcbTaskStatus.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbTaskStatus.Location = new System.Drawing.Point(379, 75);
            this.xcbTaskStatus.Name = "xcbTaskStatus";
            this.xcbTaskStatus.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbTaskStatus.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("StatusCode", "Status Code", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("TaskStatus", "Task Status", 80, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbTaskStatus.Properties.DataSource = this.bsTaskStatuses;
            this.xcbTaskStatus.Properties.DisplayMember = "TaskStatus";
            this.xcbTaskStatus.Properties.DropDownRows = 15;
            this.xcbTaskStatus.Properties.NullText = "";
            this.xcbTaskStatus.Properties.PopupWidth = 150;
            this.xcbTaskStatus.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbTaskStatus.Properties.ValueMember = "ID";
            this.xcbTaskStatus.Size = new System.Drawing.Size(146, 20);
            this.xcbTaskStatus.TabIndex = 3;
            // 
            // bsTaskStatuses
            // 
            this.bsTaskStatuses.DataSource = typeof(NorlaVio.BusinessEntities.TaskStatuses);
            // 
            // xcbEquipment
            // 
            this.xcbEquipment.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbEquipment.Location = new System.Drawing.Point(379, 128);
            this.xcbEquipment.Name = "xcbEquipment";
            this.xcbEquipment.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbEquipment.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("PlantID", "Plant ID", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Descrip", "Descrip", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbEquipment.Properties.DataSource = this.bsEquipment;
            this.xcbEquipment.Properties.DisplayMember = "PlantID";
            this.xcbEquipment.Properties.DropDownRows = 15;
            this.xcbEquipment.Properties.NullText = "";
            this.xcbEquipment.Properties.PopupWidth = 200;
            this.xcbEquipment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbEquipment.Properties.ValueMember = "ID";
            this.xcbEquipment.Size = new System.Drawing.Size(146, 20);
            this.xcbEquipment.TabIndex = 5;
            // 
            // bsEquipment
            // 
            this.bsEquipment.DataSource = typeof(NorlaVio.BusinessEntities.Equipment);
            // 
            // txtDetails
            // 
            this.txtDetails.EditValue = "";
            this.txtDetails.Location = new System.Drawing.Point(87, 215);
            this.txtDetails.Name = "txtDetails";
            this.txtDetails.Size = new System.Drawing.Size(413, 57);
            this.txtDetails.TabIndex = 12;
            this.txtDetails.UseOptimizedRendering = true;
            // 
            // grpParts
            // 
            this.grpParts.Controls.Add(this.labelControl13);
            this.grpParts.Controls.Add(this.labelControl12);
            this.grpParts.Controls.Add(this.datePartsOrdered);
            this.grpParts.Controls.Add(this.datePartsReceived);
            this.grpParts.Location = new System.Drawing.Point(519, 166);
            this.grpParts.LookAndFeel.UseDefaultLookAndFeel = false;
            this.grpParts.Name = "grpParts";
            this.grpParts.Size = new System.Drawing.Size(181, 77);
            this.grpParts.TabIndex = 10;
            this.grpParts.Text = "Parts";
            this.grpParts.Visible = false;
            // 
            // labelControl13
            // 
            this.labelControl13.Location = new System.Drawing.Point(11, 53);
            this.labelControl13.Name = "labelControl13";
            this.labelControl13.Size = new System.Drawing.Size(51, 13);
            this.labelControl13.TabIndex = 30;
            this.labelControl13.Text = "Received: ";
            // 
            // labelControl12
            // 
            this.labelControl12.Location = new System.Drawing.Point(15, 27);
            this.labelControl12.Name = "labelControl12";
            this.labelControl12.Size = new System.Drawing.Size(47, 13);
            this.labelControl12.TabIndex = 31;
            this.labelControl12.Text = "Ordered: ";
            // 
            // datePartsOrdered
            // 
            this.datePartsOrdered.EditValue = null;
            this.datePartsOrdered.Location = new System.Drawing.Point(67, 25);
            this.datePartsOrdered.Name = "datePartsOrdered";
            this.datePartsOrdered.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.datePartsOrdered.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.datePartsOrdered.Properties.CalendarTimeProperties.CloseUpKey = new DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F4);
            this.datePartsOrdered.Properties.CalendarTimeProperties.PopupBorderStyle = DevExpress.XtraEditors.Controls.PopupBorderStyles.Default;
            this.datePartsOrdered.Size = new System.Drawing.Size(100, 20);
            this.datePartsOrdered.TabIndex = 1;
            // 
            // datePartsReceived
            // 
            this.datePartsReceived.EditValue = null;
            this.datePartsReceived.Location = new System.Drawing.Point(67, 49);
            this.datePartsReceived.Name = "datePartsReceived";
            this.datePartsReceived.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.datePartsReceived.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.datePartsReceived.Properties.CalendarTimeProperties.CloseUpKey = new DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F4);
            this.datePartsReceived.Properties.CalendarTimeProperties.PopupBorderStyle = DevExpress.XtraEditors.Controls.PopupBorderStyles.Default;
            this.datePartsReceived.Size = new System.Drawing.Size(100, 20);
            this.datePartsReceived.TabIndex = 2;
            // 
            // spinTaskNum
            // 
            this.spinTaskNum.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinTaskNum.Location = new System.Drawing.Point(140, 49);
            this.spinTaskNum.Name = "spinTaskNum";
            this.spinTaskNum.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinTaskNum.Properties.IsFloatValue = false;
            this.spinTaskNum.Properties.Mask.EditMask = "d";
            this.spinTaskNum.Size = new System.Drawing.Size(54, 20);
            this.spinTaskNum.TabIndex = 0;
            // 
            // xcbGLAccount
            // 
            this.xcbGLAccount.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbGLAccount.Location = new System.Drawing.Point(352, 279);
            this.xcbGLAccount.Name = "xcbGLAccount";
            this.xcbGLAccount.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbGLAccount.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("GLCode", "GL Code", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("GLDescrip", "GL Descrip", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbGLAccount.Properties.DataSource = this.bsGLAccounts;
            this.xcbGLAccount.Properties.DisplayMember = "GLDescrip";
            this.xcbGLAccount.Properties.DropDownRows = 20;
            this.xcbGLAccount.Properties.NullText = "";
            this.xcbGLAccount.Properties.PopupWidth = 200;
            this.xcbGLAccount.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbGLAccount.Properties.ValueMember = "ID";
            this.xcbGLAccount.Size = new System.Drawing.Size(146, 20);
            this.xcbGLAccount.TabIndex = 15;
            // 
            // bsGLAccounts
            // 
            this.bsGLAccounts.DataSource = typeof(NorlaVio.BusinessEntities.GLAccount);
            // 
            // chkPartsRequired
            // 
            this.chkPartsRequired.Location = new System.Drawing.Point(609, 129);
            this.chkPartsRequired.Name = "chkPartsRequired";
            this.chkPartsRequired.Properties.Caption = "Parts Required?";
            this.chkPartsRequired.Size = new System.Drawing.Size(100, 19);
            this.chkPartsRequired.TabIndex = 9;
            this.chkPartsRequired.CheckedChanged += new System.EventHandler(this.chkPartsRequired_CheckedChanged);
            // 
            // bsProjects
            // 
            this.bsProjects.DataSource = typeof(NorlaVio.BusinessEntities.Project);
            // 
            // grpJobProject
            // 
            this.grpJobProject.Controls.Add(this.labelControl15);
            this.grpJobProject.Controls.Add(this.labelControl1);
            this.grpJobProject.Controls.Add(this.xcbProjects);
            this.grpJobProject.Controls.Add(this.xcbJobNum);
            this.grpJobProject.Location = new System.Drawing.Point(87, 76);
            this.grpJobProject.LookAndFeel.UseDefaultLookAndFeel = false;
            this.grpJobProject.Name = "grpJobProject";
            this.grpJobProject.Size = new System.Drawing.Size(210, 77);
            this.grpJobProject.TabIndex = 1;
            this.grpJobProject.Text = "Job/Project";
            // 
            // labelControl15
            // 
            this.labelControl15.Location = new System.Drawing.Point(7, 55);
            this.labelControl15.Name = "labelControl15";
            this.labelControl15.Size = new System.Drawing.Size(41, 13);
            this.labelControl15.TabIndex = 29;
            this.labelControl15.Text = "Project: ";
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(23, 29);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(24, 13);
            this.labelControl1.TabIndex = 30;
            this.labelControl1.Text = "Job: ";
            // 
            // xcbProjects
            // 
            this.xcbProjects.EditValue = "JobNum";
            this.xcbProjects.Location = new System.Drawing.Point(53, 51);
            this.xcbProjects.Name = "xcbProjects";
            this.xcbProjects.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbProjects.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ProjectNum", "Project Num", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("DateRaised", "Date Raised", 100, DevExpress.Utils.FormatType.DateTime, "d/MM/yyyy", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("POValue", "PO Value", 75, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("TargetCompletion", "Target Completion", 100, DevExpress.Utils.FormatType.DateTime, "d/MM/yyyy", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("GLCode", "G/L Code", 20, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Default)});
            this.xcbProjects.Properties.DataSource = this.bsProjects;
            this.xcbProjects.Properties.DisplayMember = "ProjectNum";
            this.xcbProjects.Properties.DropDownRows = 15;
            this.xcbProjects.Properties.NullText = "";
            this.xcbProjects.Properties.PopupWidth = 575;
            this.xcbProjects.Properties.ValueMember = "ID";
            this.xcbProjects.Size = new System.Drawing.Size(146, 20);
            this.xcbProjects.TabIndex = 1;
            this.xcbProjects.Closed += new DevExpress.XtraEditors.Controls.ClosedEventHandler(this.xcbProjects_Closed);
            // 
            // xcbJobNum
            // 
            this.xcbJobNum.EditValue = "JobNum";
            this.xcbJobNum.Location = new System.Drawing.Point(53, 25);
            this.xcbJobNum.Name = "xcbJobNum";
            this.xcbJobNum.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbJobNum.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("JobNum", "Job Num", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Descrip", "Descrip", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbJobNum.Properties.DataSource = this.bsJobs;
            this.xcbJobNum.Properties.DisplayMember = "JobNum";
            this.xcbJobNum.Properties.DropDownRows = 15;
            this.xcbJobNum.Properties.NullText = "";
            this.xcbJobNum.Properties.PopupWidth = 200;
            this.xcbJobNum.Properties.ValueMember = "ID";
            this.xcbJobNum.Size = new System.Drawing.Size(146, 20);
            this.xcbJobNum.TabIndex = 0;
            // 
            // btnScheduleTask
            // 
            this.btnScheduleTask.Location = new System.Drawing.Point(552, 276);
            this.btnScheduleTask.Name = "btnScheduleTask";
            this.btnScheduleTask.Size = new System.Drawing.Size(134, 23);
            this.btnScheduleTask.TabIndex = 27;
            this.btnScheduleTask.Text = "Add to Schedule";
            this.btnScheduleTask.Visible = false;
            this.btnScheduleTask.Click += new System.EventHandler(this.btnScheduleTask_Click);
            // 
            // xcbStock
            // 
            this.xcbStock.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbStock.Location = new System.Drawing.Point(87, 191);
            this.xcbStock.Name = "xcbStock";
            this.xcbStock.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbStock.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("SellPrice", "Price", 75, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ProductCost", "Cost", 75, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far)});
            this.xcbStock.Properties.DataSource = this.bsStocks;
            this.xcbStock.Properties.DisplayMember = "Description";
            this.xcbStock.Properties.DropDownRows = 20;
            this.xcbStock.Properties.NullText = "";
            this.xcbStock.Properties.PopupWidth = 300;
            this.xcbStock.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbStock.Properties.ValueMember = "ID";
            this.xcbStock.Size = new System.Drawing.Size(413, 20);
            this.xcbStock.TabIndex = 2;
            this.xcbStock.Closed += new DevExpress.XtraEditors.Controls.ClosedEventHandler(this.xcbStock_Closed);
            // 
            // bsStocks
            // 
            this.bsStocks.DataSource = typeof(NorlaVio.BusinessEntities.StockItem);
            // 
            // labelControl16
            // 
            this.labelControl16.Location = new System.Drawing.Point(25, 194);
            this.labelControl16.Name = "labelControl16";
            this.labelControl16.Size = new System.Drawing.Size(58, 13);
            this.labelControl16.TabIndex = 26;
            this.labelControl16.Text = "Stock Task: ";
            // 
            // CRUDTask
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(729, 312);
            this.ControlBox = false;
            this.Controls.Add(this.btnScheduleTask);
            this.Controls.Add(this.grpJobProject);
            this.Controls.Add(this.chkPartsRequired);
            this.Controls.Add(this.grpParts);
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.labelControl14);
            this.Controls.Add(this.labelControl11);
            this.Controls.Add(this.labelControl10);
            this.Controls.Add(this.labelControl9);
            this.Controls.Add(this.labelControl16);
            this.Controls.Add(this.labelControl8);
            this.Controls.Add(this.labelControl7);
            this.Controls.Add(this.labelControl6);
            this.Controls.Add(this.labelControl5);
            this.Controls.Add(this.labelControl4);
            this.Controls.Add(this.labelControl3);
            this.Controls.Add(this.dateStartDateTime);
            this.Controls.Add(this.dateEndDateTime);
            this.Controls.Add(this.spinDuration);
            this.Controls.Add(this.txtTaskContact);
            this.Controls.Add(this.chkCharge);
            this.Controls.Add(this.chkInvoiced);
            this.Controls.Add(this.xcbEmployee);
            this.Controls.Add(this.xcbStock);
            this.Controls.Add(this.xcbTaskType);
            this.Controls.Add(this.xcbTaskStatus);
            this.Controls.Add(this.xcbEquipment);
            this.Controls.Add(this.txtDetails);
            this.Controls.Add(this.spinTaskNum);
            this.Controls.Add(this.xcbGLAccount);
            this.Name = "CRUDTask";
            this.Text = "Task Details";
            this.Load += new System.EventHandler(this.CRUDTask_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsTask)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStartDateTime.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStartDateTime.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEndDateTime.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEndDateTime.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinDuration.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTaskContact.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCharge.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkInvoiced.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEmployee.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployee)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbTaskType.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTaskType)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbTaskStatus.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTaskStatuses)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEquipment.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipment)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDetails.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpParts)).EndInit();
            this.grpParts.ResumeLayout(false);
            this.grpParts.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.datePartsOrdered.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.datePartsOrdered.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.datePartsReceived.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.datePartsReceived.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinTaskNum.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbGLAccount.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsGLAccounts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkPartsRequired.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjects)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpJobProject)).EndInit();
            this.grpJobProject.ResumeLayout(false);
            this.grpJobProject.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xcbProjects.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbJobNum.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbStock.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStocks)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.BindingSource bsTask;
        private DevExpress.XtraEditors.DateEdit dateStartDateTime;
        private DevExpress.XtraEditors.DateEdit dateEndDateTime;
        private DevExpress.XtraEditors.SpinEdit spinDuration;
        private DevExpress.XtraEditors.TextEdit txtTaskContact;
        private DevExpress.XtraEditors.CheckEdit chkCharge;
        private DevExpress.XtraEditors.CheckEdit chkInvoiced;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private DevExpress.XtraEditors.LabelControl labelControl14;
        private DevExpress.XtraEditors.LabelControl labelControl11;
        private DevExpress.XtraEditors.LabelControl labelControl10;
        private DevExpress.XtraEditors.LabelControl labelControl9;
        private DevExpress.XtraEditors.LabelControl labelControl8;
        private DevExpress.XtraEditors.LabelControl labelControl7;
        private DevExpress.XtraEditors.LabelControl labelControl6;
        private DevExpress.XtraEditors.LabelControl labelControl5;
        private DevExpress.XtraEditors.LabelControl labelControl4;
        private DevExpress.XtraEditors.LabelControl labelControl3;
        private DevExpress.XtraEditors.GroupControl grpParts;
        private DevExpress.XtraEditors.LabelControl labelControl13;
        private DevExpress.XtraEditors.LabelControl labelControl12;
        private DevExpress.XtraEditors.DateEdit datePartsOrdered;
        private DevExpress.XtraEditors.DateEdit datePartsReceived;
        private DevExpress.XtraEditors.LookUpEdit xcbEmployee;
        private DevExpress.XtraEditors.LookUpEdit xcbTaskType;
        private DevExpress.XtraEditors.LookUpEdit xcbTaskStatus;
        private DevExpress.XtraEditors.LookUpEdit xcbEquipment;
        private DevExpress.XtraEditors.MemoEdit txtDetails;
        private DevExpress.XtraEditors.SpinEdit spinTaskNum;
        private System.Windows.Forms.BindingSource bsTaskStatuses;
        private System.Windows.Forms.BindingSource bsTaskType;
        private System.Windows.Forms.BindingSource bsEmployee;
        private System.Windows.Forms.BindingSource bsJobs;
        private System.Windows.Forms.BindingSource bsEquipment;
        private DevExpress.XtraEditors.LookUpEdit xcbGLAccount;
        private System.Windows.Forms.BindingSource bsGLAccounts;
        private DevExpress.XtraEditors.CheckEdit chkPartsRequired;
        private System.Windows.Forms.BindingSource bsProjects;
        private DevExpress.XtraEditors.GroupControl grpJobProject;
        private DevExpress.XtraEditors.LabelControl labelControl15;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        private DevExpress.XtraEditors.LookUpEdit xcbProjects;
        private DevExpress.XtraEditors.LookUpEdit xcbJobNum;
        private DevExpress.XtraEditors.SimpleButton btnScheduleTask;
        private DevExpress.XtraEditors.LookUpEdit xcbStock;
        private System.Windows.Forms.BindingSource bsStocks;
        private DevExpress.XtraEditors.LabelControl labelControl16;
    }
}
