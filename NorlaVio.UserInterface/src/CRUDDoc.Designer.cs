namespace NorlaVio.UserInterface
{
    partial class CRUDDoc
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
            DevExpress.Utils.SuperToolTip superToolTip1 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem1 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem1 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip2 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem2 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem2 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip3 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem3 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem3 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip4 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem4 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem4 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip5 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem5 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem5 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem1 = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem6 = new DevExpress.Utils.ToolTipTitleItem();
            this.btnEmailToApprover = new DevExpress.XtraEditors.SimpleButton();
            this.btnEmailToSupervisor = new DevExpress.XtraEditors.SimpleButton();
            this.label5 = new System.Windows.Forms.Label();
            this.chkActive = new DevExpress.XtraEditors.CheckEdit();
            this.btnOpenDoc = new DevExpress.XtraEditors.SimpleButton();
            this.xcbChangedBy = new DevExpress.XtraEditors.LookUpEdit();
            this.bsEmployees = new System.Windows.Forms.BindingSource(this.components);
            this.xcbDocGroup = new DevExpress.XtraEditors.LookUpEdit();
            this.bsDocGroups = new System.Windows.Forms.BindingSource(this.components);
            this.xcbDocCategory = new DevExpress.XtraEditors.LookUpEdit();
            this.bsDocCategories = new System.Windows.Forms.BindingSource(this.components);
            this.xcbDocType = new DevExpress.XtraEditors.LookUpEdit();
            this.bsDocTypes = new System.Windows.Forms.BindingSource(this.components);
            this.xcbSupervisor = new DevExpress.XtraEditors.LookUpEdit();
            this.txtDocID = new DevExpress.XtraEditors.TextEdit();
            this.btnDocPath = new DevExpress.XtraEditors.ButtonEdit();
            this.grpLinks = new DevExpress.XtraEditors.GroupControl();
            this.btnEmailToClient = new DevExpress.XtraEditors.SimpleButton();
            this.btnEmailToPerson = new DevExpress.XtraEditors.SimpleButton();
            this.xcbMSDS = new DevExpress.XtraEditors.LookUpEdit();
            this.bsMSDS = new System.Windows.Forms.BindingSource(this.components);
            this.label13 = new System.Windows.Forms.Label();
            this.xcbStockItems = new DevExpress.XtraEditors.LookUpEdit();
            this.bsStockItems = new System.Windows.Forms.BindingSource(this.components);
            this.label12 = new System.Windows.Forms.Label();
            this.xcbSupplier = new DevExpress.XtraEditors.LookUpEdit();
            this.bsSuppliers = new System.Windows.Forms.BindingSource(this.components);
            this.label10 = new System.Windows.Forms.Label();
            this.xcbSOPs = new DevExpress.XtraEditors.LookUpEdit();
            this.bsSOPs = new System.Windows.Forms.BindingSource(this.components);
            this.label15 = new System.Windows.Forms.Label();
            this.xcbTraining = new DevExpress.XtraEditors.LookUpEdit();
            this.bsTraining = new System.Windows.Forms.BindingSource(this.components);
            this.lblTraining = new System.Windows.Forms.Label();
            this.xcbTimeSheets = new DevExpress.XtraEditors.LookUpEdit();
            this.bsTimeSheets = new System.Windows.Forms.BindingSource(this.components);
            this.label9 = new System.Windows.Forms.Label();
            this.xcbPreStarts = new DevExpress.XtraEditors.LookUpEdit();
            this.bsPreStarts = new System.Windows.Forms.BindingSource(this.components);
            this.label8 = new System.Windows.Forms.Label();
            this.xcbQuotes = new DevExpress.XtraEditors.LookUpEdit();
            this.bsQuotes = new System.Windows.Forms.BindingSource(this.components);
            this.label18 = new System.Windows.Forms.Label();
            this.xcbPOs = new DevExpress.XtraEditors.LookUpEdit();
            this.bsPOrders = new System.Windows.Forms.BindingSource(this.components);
            this.label11 = new System.Windows.Forms.Label();
            this.xcbEmployees = new DevExpress.XtraEditors.LookUpEdit();
            this.lblEmployee = new System.Windows.Forms.Label();
            this.xcbCertifications = new DevExpress.XtraEditors.LookUpEdit();
            this.bsCertifications = new System.Windows.Forms.BindingSource(this.components);
            this.label14 = new System.Windows.Forms.Label();
            this.xcbEquipType = new DevExpress.XtraEditors.LookUpEdit();
            this.bsEquipTypes = new System.Windows.Forms.BindingSource(this.components);
            this.label1 = new System.Windows.Forms.Label();
            this.xcbProjects = new DevExpress.XtraEditors.LookUpEdit();
            this.bsProjects = new System.Windows.Forms.BindingSource(this.components);
            this.xcbJobType = new DevExpress.XtraEditors.LookUpEdit();
            this.bsJobType = new System.Windows.Forms.BindingSource(this.components);
            this.xcbJob = new DevExpress.XtraEditors.LookUpEdit();
            this.bsJobs = new System.Windows.Forms.BindingSource(this.components);
            this.xcbEquipment = new DevExpress.XtraEditors.LookUpEdit();
            this.bsEquipment = new System.Windows.Forms.BindingSource(this.components);
            this.xcbCustomer = new DevExpress.XtraEditors.LookUpEdit();
            this.bsCustomers = new System.Windows.Forms.BindingSource(this.components);
            this.customerIDLabel = new System.Windows.Forms.Label();
            this.equipIDLabel = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.jobIDLabel = new System.Windows.Forms.Label();
            this.jobTypeIDLabel = new System.Windows.Forms.Label();
            this.docIDLabel = new System.Windows.Forms.Label();
            this.label7 = new System.Windows.Forms.Label();
            this.dateInLabel = new System.Windows.Forms.Label();
            this.dteReview = new DevExpress.XtraEditors.DateEdit();
            this.dteDateIn = new DevExpress.XtraEditors.DateEdit();
            this.docTypeLabel = new System.Windows.Forms.Label();
            this.txtTitle = new DevExpress.XtraEditors.TextEdit();
            this.txtFileType = new DevExpress.XtraEditors.TextEdit();
            this.label6 = new System.Windows.Forms.Label();
            this.docPathLabel = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.label16 = new System.Windows.Forms.Label();
            this.revisionLabel = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.txtRFIDTag = new DevExpress.XtraEditors.TextEdit();
            this.txtRevision = new DevExpress.XtraEditors.TextEdit();
            this.supervisorLabel = new System.Windows.Forms.Label();
            this.changeDateLabel = new System.Windows.Forms.Label();
            this.dteApprovedDate = new DevExpress.XtraEditors.DateEdit();
            this.changedByLabel = new System.Windows.Forms.Label();
            this.ofdDocs = new System.Windows.Forms.OpenFileDialog();
            this.saveFileDialog = new System.Windows.Forms.SaveFileDialog();
            this.bsDocs = new System.Windows.Forms.BindingSource(this.components);
            this.btnEmailAll = new DevExpress.XtraBars.BarButtonItem();
            this.txtTags = new DevExpress.XtraEditors.TextEdit();
            this.label17 = new System.Windows.Forms.Label();
            this.btnTemplate = new DevExpress.XtraEditors.SimpleButton();
            ((System.ComponentModel.ISupportInitialize)(this.chkActive.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbChangedBy.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDocGroup.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocGroups)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDocCategory.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocCategories)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDocType.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSupervisor.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDocID.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnDocPath.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpLinks)).BeginInit();
            this.grpLinks.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xcbMSDS.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsMSDS)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbStockItems.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockItems)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSupplier.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSuppliers)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSOPs.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSOPs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbTraining.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTraining)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbTimeSheets.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTimeSheets)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbPreStarts.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsPreStarts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbQuotes.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsQuotes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbPOs.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsPOrders)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEmployees.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCertifications.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCertifications)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEquipType.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbProjects.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjects)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbJobType.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobType)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbJob.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEquipment.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipment)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCustomer.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCustomers)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteReview.Properties.CalendarTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteReview.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteDateIn.Properties.CalendarTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteDateIn.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTitle.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFileType.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtRFIDTag.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtRevision.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteApprovedDate.Properties.CalendarTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteApprovedDate.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTags.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // btnEmailToApprover
            // 
            this.btnEmailToApprover.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnEmailToApprover.Enabled = false;
            this.btnEmailToApprover.Image = global::NorlaVio.UserInterface.Properties.Resources.email;
            this.btnEmailToApprover.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnEmailToApprover.Location = new System.Drawing.Point(463, 126);
            this.btnEmailToApprover.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnEmailToApprover.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnEmailToApprover.Name = "btnEmailToApprover";
            this.btnEmailToApprover.Size = new System.Drawing.Size(18, 18);
            toolTipTitleItem1.Text = "Email";
            toolTipItem1.LeftIndent = 6;
            toolTipItem1.Text = "Email this Customer";
            superToolTip1.Items.Add(toolTipTitleItem1);
            superToolTip1.Items.Add(toolTipItem1);
            this.btnEmailToApprover.SuperTip = superToolTip1;
            this.btnEmailToApprover.TabIndex = 92;
            this.btnEmailToApprover.Click += new System.EventHandler(this.btnEmailToPerson_Click);
            // 
            // btnEmailToSupervisor
            // 
            this.btnEmailToSupervisor.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnEmailToSupervisor.Enabled = false;
            this.btnEmailToSupervisor.Image = global::NorlaVio.UserInterface.Properties.Resources.email;
            this.btnEmailToSupervisor.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnEmailToSupervisor.Location = new System.Drawing.Point(463, 99);
            this.btnEmailToSupervisor.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnEmailToSupervisor.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnEmailToSupervisor.Name = "btnEmailToSupervisor";
            this.btnEmailToSupervisor.Size = new System.Drawing.Size(18, 18);
            toolTipTitleItem2.Text = "Email";
            toolTipItem2.LeftIndent = 6;
            toolTipItem2.Text = "Email this Customer";
            superToolTip2.Items.Add(toolTipTitleItem2);
            superToolTip2.Items.Add(toolTipItem2);
            this.btnEmailToSupervisor.SuperTip = superToolTip2;
            this.btnEmailToSupervisor.TabIndex = 91;
            this.btnEmailToSupervisor.Click += new System.EventHandler(this.btnEmailToPerson_Click);
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.Location = new System.Drawing.Point(39, 159);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(55, 13);
            this.label5.TabIndex = 90;
            this.label5.Text = "Doc Title: ";
            // 
            // chkActive
            // 
            this.chkActive.Location = new System.Drawing.Point(783, 127);
            this.chkActive.Name = "chkActive";
            this.chkActive.Properties.Caption = "Active?";
            this.chkActive.Properties.ReadOnly = true;
            this.chkActive.Size = new System.Drawing.Size(75, 19);
            this.chkActive.TabIndex = 12;
            // 
            // btnOpenDoc
            // 
            this.btnOpenDoc.Appearance.BackColor = System.Drawing.Color.OrangeRed;
            this.btnOpenDoc.Appearance.ForeColor = System.Drawing.Color.White;
            this.btnOpenDoc.Appearance.Options.UseBackColor = true;
            this.btnOpenDoc.Appearance.Options.UseForeColor = true;
            this.btnOpenDoc.Location = new System.Drawing.Point(785, 44);
            this.btnOpenDoc.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
            this.btnOpenDoc.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnOpenDoc.Name = "btnOpenDoc";
            this.btnOpenDoc.Size = new System.Drawing.Size(136, 43);
            this.btnOpenDoc.TabIndex = 17;
            this.btnOpenDoc.Text = "Open Doc";
            this.btnOpenDoc.Click += new System.EventHandler(this.btnOpenDoc_Click);
            // 
            // xcbChangedBy
            // 
            this.xcbChangedBy.Location = new System.Drawing.Point(297, 126);
            this.xcbChangedBy.Name = "xcbChangedBy";
            this.xcbChangedBy.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbChangedBy.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", "AKA", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbChangedBy.Properties.DataSource = this.bsEmployees;
            this.xcbChangedBy.Properties.DisplayMember = "AKA";
            this.xcbChangedBy.Properties.NullText = "";
            this.xcbChangedBy.Properties.PopupWidth = 250;
            this.xcbChangedBy.Properties.ReadOnly = true;
            this.xcbChangedBy.Properties.ValueMember = "ID";
            this.xcbChangedBy.Size = new System.Drawing.Size(163, 20);
            this.xcbChangedBy.TabIndex = 7;
            // 
            // bsEmployees
            // 
            this.bsEmployees.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // 
            // xcbDocGroup
            // 
            this.xcbDocGroup.Location = new System.Drawing.Point(570, 98);
            this.xcbDocGroup.Name = "xcbDocGroup";
            this.xcbDocGroup.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbDocGroup.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbDocGroup.Properties.DataSource = this.bsDocGroups;
            this.xcbDocGroup.Properties.DisplayMember = "Description";
            this.xcbDocGroup.Properties.NullText = "";
            this.xcbDocGroup.Properties.PopupWidth = 250;
            this.xcbDocGroup.Properties.ReadOnly = true;
            this.xcbDocGroup.Properties.ValueMember = "ID";
            this.xcbDocGroup.Size = new System.Drawing.Size(186, 20);
            this.xcbDocGroup.TabIndex = 10;
            // 
            // bsDocGroups
            // 
            this.bsDocGroups.DataSource = typeof(NorlaVio.BusinessEntities.DocGroup);
            // 
            // xcbDocCategory
            // 
            this.xcbDocCategory.Location = new System.Drawing.Point(570, 71);
            this.xcbDocCategory.Name = "xcbDocCategory";
            this.xcbDocCategory.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbDocCategory.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbDocCategory.Properties.DataSource = this.bsDocCategories;
            this.xcbDocCategory.Properties.DisplayMember = "Description";
            this.xcbDocCategory.Properties.NullText = "";
            this.xcbDocCategory.Properties.PopupWidth = 250;
            this.xcbDocCategory.Properties.ReadOnly = true;
            this.xcbDocCategory.Properties.ValueMember = "ID";
            this.xcbDocCategory.Size = new System.Drawing.Size(186, 20);
            this.xcbDocCategory.TabIndex = 9;
            // 
            // bsDocCategories
            // 
            this.bsDocCategories.DataSource = typeof(NorlaVio.BusinessEntities.DocCategory);
            // 
            // xcbDocType
            // 
            this.xcbDocType.Location = new System.Drawing.Point(570, 44);
            this.xcbDocType.Name = "xcbDocType";
            this.xcbDocType.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbDocType.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbDocType.Properties.DataSource = this.bsDocTypes;
            this.xcbDocType.Properties.DisplayMember = "Description";
            this.xcbDocType.Properties.NullText = "";
            this.xcbDocType.Properties.PopupWidth = 250;
            this.xcbDocType.Properties.ReadOnly = true;
            this.xcbDocType.Properties.ValueMember = "ID";
            this.xcbDocType.Size = new System.Drawing.Size(186, 20);
            this.xcbDocType.TabIndex = 8;
            this.xcbDocType.EditValueChanged += new System.EventHandler(this.xcbDocType_EditValueChanged);
            // 
            // bsDocTypes
            // 
            this.bsDocTypes.DataSource = typeof(NorlaVio.BusinessEntities.DocType);
            // 
            // xcbSupervisor
            // 
            this.xcbSupervisor.Location = new System.Drawing.Point(297, 98);
            this.xcbSupervisor.Name = "xcbSupervisor";
            this.xcbSupervisor.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbSupervisor.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("EmpCode", "Emp Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", "AKA", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Active", "Active", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbSupervisor.Properties.DataSource = this.bsEmployees;
            this.xcbSupervisor.Properties.DisplayMember = "AKA";
            this.xcbSupervisor.Properties.NullText = "";
            this.xcbSupervisor.Properties.PopupWidth = 250;
            this.xcbSupervisor.Properties.ReadOnly = true;
            this.xcbSupervisor.Properties.ValueMember = "ID";
            this.xcbSupervisor.Size = new System.Drawing.Size(163, 20);
            this.xcbSupervisor.TabIndex = 6;
            // 
            // txtDocID
            // 
            this.txtDocID.Location = new System.Drawing.Point(99, 44);
            this.txtDocID.Name = "txtDocID";
            this.txtDocID.Properties.ReadOnly = true;
            this.txtDocID.Size = new System.Drawing.Size(100, 20);
            this.txtDocID.TabIndex = 0;
            // 
            // btnDocPath
            // 
            this.btnDocPath.Location = new System.Drawing.Point(99, 182);
            this.btnDocPath.Name = "btnDocPath";
            this.btnDocPath.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.btnDocPath.Properties.ReadOnly = true;
            this.btnDocPath.Size = new System.Drawing.Size(822, 20);
            this.btnDocPath.TabIndex = 14;
            this.btnDocPath.Click += new System.EventHandler(this.btnDocPath_Click);
            // 
            // grpLinks
            // 
            this.grpLinks.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left)));
            this.grpLinks.Controls.Add(this.btnEmailToClient);
            this.grpLinks.Controls.Add(this.btnEmailToPerson);
            this.grpLinks.Controls.Add(this.xcbMSDS);
            this.grpLinks.Controls.Add(this.label13);
            this.grpLinks.Controls.Add(this.xcbStockItems);
            this.grpLinks.Controls.Add(this.label12);
            this.grpLinks.Controls.Add(this.xcbSupplier);
            this.grpLinks.Controls.Add(this.label10);
            this.grpLinks.Controls.Add(this.xcbSOPs);
            this.grpLinks.Controls.Add(this.label15);
            this.grpLinks.Controls.Add(this.xcbTraining);
            this.grpLinks.Controls.Add(this.lblTraining);
            this.grpLinks.Controls.Add(this.xcbTimeSheets);
            this.grpLinks.Controls.Add(this.label9);
            this.grpLinks.Controls.Add(this.xcbPreStarts);
            this.grpLinks.Controls.Add(this.label8);
            this.grpLinks.Controls.Add(this.xcbQuotes);
            this.grpLinks.Controls.Add(this.label18);
            this.grpLinks.Controls.Add(this.xcbPOs);
            this.grpLinks.Controls.Add(this.label11);
            this.grpLinks.Controls.Add(this.xcbEmployees);
            this.grpLinks.Controls.Add(this.lblEmployee);
            this.grpLinks.Controls.Add(this.xcbCertifications);
            this.grpLinks.Controls.Add(this.label14);
            this.grpLinks.Controls.Add(this.xcbEquipType);
            this.grpLinks.Controls.Add(this.label1);
            this.grpLinks.Controls.Add(this.xcbProjects);
            this.grpLinks.Controls.Add(this.xcbJobType);
            this.grpLinks.Controls.Add(this.xcbJob);
            this.grpLinks.Controls.Add(this.xcbEquipment);
            this.grpLinks.Controls.Add(this.xcbCustomer);
            this.grpLinks.Controls.Add(this.customerIDLabel);
            this.grpLinks.Controls.Add(this.equipIDLabel);
            this.grpLinks.Controls.Add(this.label4);
            this.grpLinks.Controls.Add(this.jobIDLabel);
            this.grpLinks.Controls.Add(this.jobTypeIDLabel);
            this.grpLinks.Location = new System.Drawing.Point(77, 245);
            this.grpLinks.Name = "grpLinks";
            this.grpLinks.Size = new System.Drawing.Size(844, 252);
            this.grpLinks.TabIndex = 16;
            this.grpLinks.Text = "Links";
            // 
            // btnEmailToClient
            // 
            this.btnEmailToClient.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnEmailToClient.Enabled = false;
            this.btnEmailToClient.Image = global::NorlaVio.UserInterface.Properties.Resources.email;
            this.btnEmailToClient.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnEmailToClient.Location = new System.Drawing.Point(377, 26);
            this.btnEmailToClient.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnEmailToClient.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnEmailToClient.Name = "btnEmailToClient";
            this.btnEmailToClient.Size = new System.Drawing.Size(18, 18);
            toolTipTitleItem3.Text = "Email";
            toolTipItem3.LeftIndent = 6;
            toolTipItem3.Text = "Email this Customer";
            superToolTip3.Items.Add(toolTipTitleItem3);
            superToolTip3.Items.Add(toolTipItem3);
            this.btnEmailToClient.SuperTip = superToolTip3;
            this.btnEmailToClient.TabIndex = 17;
            this.btnEmailToClient.Click += new System.EventHandler(this.btnEmailToClient_Click);
            // 
            // btnEmailToPerson
            // 
            this.btnEmailToPerson.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnEmailToPerson.Enabled = false;
            this.btnEmailToPerson.Image = global::NorlaVio.UserInterface.Properties.Resources.email;
            this.btnEmailToPerson.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnEmailToPerson.Location = new System.Drawing.Point(815, 26);
            this.btnEmailToPerson.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnEmailToPerson.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnEmailToPerson.Name = "btnEmailToPerson";
            this.btnEmailToPerson.Size = new System.Drawing.Size(18, 18);
            toolTipTitleItem4.Text = "Email";
            toolTipItem4.LeftIndent = 6;
            toolTipItem4.Text = "Email this Customer";
            superToolTip4.Items.Add(toolTipTitleItem4);
            superToolTip4.Items.Add(toolTipItem4);
            this.btnEmailToPerson.SuperTip = superToolTip4;
            this.btnEmailToPerson.TabIndex = 18;
            this.btnEmailToPerson.Click += new System.EventHandler(this.btnEmailToPerson_Click);
            // 
            // xcbMSDS
            // 
            this.xcbMSDS.Location = new System.Drawing.Point(544, 121);
            this.xcbMSDS.Name = "xcbMSDS";
            this.xcbMSDS.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbMSDS.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("StockID", "Stock ID", 50, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("IssueDate", "Issue Date", 75, DevExpress.Utils.FormatType.DateTime, "d/MM/yyyy", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("EmergencyPhone", "Emergency Phone", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Approved", "Approved", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ApprovalDate", "Approval Date", 75, DevExpress.Utils.FormatType.DateTime, "d/MM/yyyy", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbMSDS.Properties.DataSource = this.bsMSDS;
            this.xcbMSDS.Properties.DisplayMember = "ID";
            this.xcbMSDS.Properties.DropDownRows = 20;
            this.xcbMSDS.Properties.NullText = "";
            this.xcbMSDS.Properties.PopupWidth = 450;
            this.xcbMSDS.Properties.ReadOnly = true;
            this.xcbMSDS.Properties.ValueMember = "ID";
            this.xcbMSDS.Size = new System.Drawing.Size(269, 20);
            this.xcbMSDS.TabIndex = 12;
            // 
            // bsMSDS
            // 
            this.bsMSDS.DataSource = typeof(NorlaVio.BusinessEntities.MSDSRegister);
            // 
            // label13
            // 
            this.label13.AutoSize = true;
            this.label13.Location = new System.Drawing.Point(499, 125);
            this.label13.Name = "label13";
            this.label13.Size = new System.Drawing.Size(41, 13);
            this.label13.TabIndex = 45;
            this.label13.Text = "MSDS: ";
            // 
            // xcbStockItems
            // 
            this.xcbStockItems.Location = new System.Drawing.Point(544, 97);
            this.xcbStockItems.Name = "xcbStockItems";
            this.xcbStockItems.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbStockItems.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemNum", "Item Num", 50, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsActive", "Is Active", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("StockCode", "Stock Code", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Brand", "Brand", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Model", "Model", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Size", "Size", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbStockItems.Properties.DataSource = this.bsStockItems;
            this.xcbStockItems.Properties.DisplayMember = "Description";
            this.xcbStockItems.Properties.DropDownRows = 30;
            this.xcbStockItems.Properties.NullText = "";
            this.xcbStockItems.Properties.PopupWidth = 650;
            this.xcbStockItems.Properties.ReadOnly = true;
            this.xcbStockItems.Properties.ValueMember = "ID";
            this.xcbStockItems.Size = new System.Drawing.Size(269, 20);
            this.xcbStockItems.TabIndex = 11;
            // 
            // bsStockItems
            // 
            this.bsStockItems.DataSource = typeof(NorlaVio.BusinessEntities.StockItem);
            // 
            // label12
            // 
            this.label12.AutoSize = true;
            this.label12.Location = new System.Drawing.Point(475, 101);
            this.label12.Name = "label12";
            this.label12.Size = new System.Drawing.Size(65, 13);
            this.label12.TabIndex = 45;
            this.label12.Text = "Stock Item: ";
            // 
            // xcbSupplier
            // 
            this.xcbSupplier.Location = new System.Drawing.Point(544, 169);
            this.xcbSupplier.Name = "xcbSupplier";
            this.xcbSupplier.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbSupplier.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("SupplierCode", "Supplier Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("SupplierName", "Supplier Name", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Suburb", "Suburb", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbSupplier.Properties.DataSource = this.bsSuppliers;
            this.xcbSupplier.Properties.DisplayMember = "SupplierName";
            this.xcbSupplier.Properties.DropDownRows = 20;
            this.xcbSupplier.Properties.NullText = "";
            this.xcbSupplier.Properties.PopupWidth = 400;
            this.xcbSupplier.Properties.ReadOnly = true;
            this.xcbSupplier.Properties.ValueMember = "ID";
            this.xcbSupplier.Size = new System.Drawing.Size(269, 20);
            this.xcbSupplier.TabIndex = 14;
            // 
            // bsSuppliers
            // 
            this.bsSuppliers.DataSource = typeof(NorlaVio.BusinessEntities.Supplier);
            // 
            // label10
            // 
            this.label10.AutoSize = true;
            this.label10.Location = new System.Drawing.Point(486, 173);
            this.label10.Name = "label10";
            this.label10.Size = new System.Drawing.Size(52, 13);
            this.label10.TabIndex = 45;
            this.label10.Text = "Supplier: ";
            // 
            // xcbSOPs
            // 
            this.xcbSOPs.Location = new System.Drawing.Point(544, 145);
            this.xcbSOPs.Name = "xcbSOPs";
            this.xcbSOPs.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbSOPs.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Title", "Title", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("SOPNum", "SOP Num", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbSOPs.Properties.DataSource = this.bsSOPs;
            this.xcbSOPs.Properties.DisplayMember = "Title";
            this.xcbSOPs.Properties.DropDownRows = 20;
            this.xcbSOPs.Properties.NullText = "";
            this.xcbSOPs.Properties.PopupWidth = 450;
            this.xcbSOPs.Properties.ReadOnly = true;
            this.xcbSOPs.Properties.ValueMember = "ID";
            this.xcbSOPs.Size = new System.Drawing.Size(269, 20);
            this.xcbSOPs.TabIndex = 13;
            // 
            // bsSOPs
            // 
            this.bsSOPs.DataSource = typeof(NorlaVio.BusinessEntities.SOP);
            // 
            // label15
            // 
            this.label15.AutoSize = true;
            this.label15.Location = new System.Drawing.Point(506, 148);
            this.label15.Name = "label15";
            this.label15.Size = new System.Drawing.Size(34, 13);
            this.label15.TabIndex = 45;
            this.label15.Text = "SOP: ";
            // 
            // xcbTraining
            // 
            this.xcbTraining.Location = new System.Drawing.Point(544, 222);
            this.xcbTraining.Name = "xcbTraining";
            this.xcbTraining.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbTraining.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("DateCommenced", "Date Commenced", 100, DevExpress.Utils.FormatType.DateTime, "d/MM/yyyy", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("RenewalDate", "Renewal Date", 100, DevExpress.Utils.FormatType.DateTime, "d/MM/yyyy", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("TrainingCode", "Training Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("TrainingLevel", "Training Level", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AssessmentIssued", "Assessment Issued", 100, DevExpress.Utils.FormatType.DateTime, "d/MM/yyyy", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbTraining.Properties.DataSource = this.bsTraining;
            this.xcbTraining.Properties.DisplayMember = "TrainingCode";
            this.xcbTraining.Properties.DropDownRows = 20;
            this.xcbTraining.Properties.NullText = "";
            this.xcbTraining.Properties.PopupWidth = 450;
            this.xcbTraining.Properties.ReadOnly = true;
            this.xcbTraining.Properties.ValueMember = "ID";
            this.xcbTraining.Size = new System.Drawing.Size(269, 20);
            this.xcbTraining.TabIndex = 16;
            this.xcbTraining.Visible = false;
            // 
            // bsTraining
            // 
            this.bsTraining.DataSource = typeof(NorlaVio.BusinessEntities.Training);
            // 
            // lblTraining
            // 
            this.lblTraining.AutoSize = true;
            this.lblTraining.Location = new System.Drawing.Point(491, 226);
            this.lblTraining.Name = "lblTraining";
            this.lblTraining.Size = new System.Drawing.Size(49, 13);
            this.lblTraining.TabIndex = 45;
            this.lblTraining.Text = "Training:";
            this.lblTraining.Visible = false;
            // 
            // xcbTimeSheets
            // 
            this.xcbTimeSheets.Location = new System.Drawing.Point(544, 195);
            this.xcbTimeSheets.Name = "xcbTimeSheets";
            this.xcbTimeSheets.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbTimeSheets.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("TimeSheetNum", "Time Sheet Num", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("FormDate", "Form Date", 100, DevExpress.Utils.FormatType.DateTime, "d/MM/yyyy", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbTimeSheets.Properties.DataSource = this.bsTimeSheets;
            this.xcbTimeSheets.Properties.DisplayMember = "TimeSheetNum";
            this.xcbTimeSheets.Properties.DropDownRows = 20;
            this.xcbTimeSheets.Properties.NullText = "";
            this.xcbTimeSheets.Properties.PopupWidth = 250;
            this.xcbTimeSheets.Properties.ReadOnly = true;
            this.xcbTimeSheets.Properties.ValueMember = "ID";
            this.xcbTimeSheets.Size = new System.Drawing.Size(269, 20);
            this.xcbTimeSheets.TabIndex = 15;
            // 
            // bsTimeSheets
            // 
            this.bsTimeSheets.DataSource = typeof(NorlaVio.BusinessEntities.TimeSheet);
            // 
            // label9
            // 
            this.label9.AutoSize = true;
            this.label9.Location = new System.Drawing.Point(476, 198);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(64, 13);
            this.label9.TabIndex = 43;
            this.label9.Text = "Time Sheet:";
            // 
            // xcbPreStarts
            // 
            this.xcbPreStarts.Location = new System.Drawing.Point(105, 121);
            this.xcbPreStarts.Name = "xcbPreStarts";
            this.xcbPreStarts.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbPreStarts.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("PreStartDate", "Date", 100, DevExpress.Utils.FormatType.DateTime, "d/MM/yyyy", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("FormNum", "Form Num", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbPreStarts.Properties.DataSource = this.bsPreStarts;
            this.xcbPreStarts.Properties.DisplayMember = "FormNum";
            this.xcbPreStarts.Properties.DropDownRows = 20;
            this.xcbPreStarts.Properties.NullText = "";
            this.xcbPreStarts.Properties.PopupWidth = 200;
            this.xcbPreStarts.Properties.ReadOnly = true;
            this.xcbPreStarts.Properties.ValueMember = "ID";
            this.xcbPreStarts.Size = new System.Drawing.Size(269, 20);
            this.xcbPreStarts.TabIndex = 4;
            // 
            // bsPreStarts
            // 
            this.bsPreStarts.DataSource = typeof(NorlaVio.BusinessEntities.PreStart);
            // 
            // label8
            // 
            this.label8.AutoSize = true;
            this.label8.Location = new System.Drawing.Point(37, 125);
            this.label8.Name = "label8";
            this.label8.Size = new System.Drawing.Size(64, 13);
            this.label8.TabIndex = 41;
            this.label8.Text = "Inspection: ";
            // 
            // xcbQuotes
            // 
            this.xcbQuotes.Location = new System.Drawing.Point(544, 73);
            this.xcbQuotes.Name = "xcbQuotes";
            this.xcbQuotes.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbQuotes.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("QuoteNum", "Quote Num", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("QuoteName", "Quote Name", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("QuoteDateTime", "Quote Date Time", 100, DevExpress.Utils.FormatType.DateTime, "d/MM/yyyy", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("QuoteValue", "Quote Value", 100, DevExpress.Utils.FormatType.Numeric, "{0:c}", true, DevExpress.Utils.HorzAlignment.Far)});
            this.xcbQuotes.Properties.DataSource = this.bsQuotes;
            this.xcbQuotes.Properties.DisplayMember = "QuoteNum";
            this.xcbQuotes.Properties.DropDownRows = 40;
            this.xcbQuotes.Properties.NullText = "";
            this.xcbQuotes.Properties.PopupWidth = 500;
            this.xcbQuotes.Properties.ReadOnly = true;
            this.xcbQuotes.Properties.ValueMember = "ID";
            this.xcbQuotes.Size = new System.Drawing.Size(269, 20);
            this.xcbQuotes.TabIndex = 10;
            // 
            // bsQuotes
            // 
            this.bsQuotes.DataSource = typeof(NorlaVio.BusinessEntities.Quote);
            // 
            // label18
            // 
            this.label18.AutoSize = true;
            this.label18.Location = new System.Drawing.Point(496, 77);
            this.label18.Name = "label18";
            this.label18.Size = new System.Drawing.Size(44, 13);
            this.label18.TabIndex = 38;
            this.label18.Text = "Quote: ";
            // 
            // xcbPOs
            // 
            this.xcbPOs.Location = new System.Drawing.Point(544, 49);
            this.xcbPOs.Name = "xcbPOs";
            this.xcbPOs.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbPOs.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("PONumber", 100, "Order #"),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("OrderDate", 75, "Date"),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("OrderTotal", 75, "$ Total")});
            this.xcbPOs.Properties.DataSource = this.bsPOrders;
            this.xcbPOs.Properties.DisplayMember = "PONumber";
            this.xcbPOs.Properties.DropDownRows = 20;
            this.xcbPOs.Properties.NullText = "";
            this.xcbPOs.Properties.PopupWidth = 250;
            this.xcbPOs.Properties.ReadOnly = true;
            this.xcbPOs.Properties.ValueMember = "ID";
            this.xcbPOs.Size = new System.Drawing.Size(269, 20);
            this.xcbPOs.TabIndex = 9;
            // 
            // bsPOrders
            // 
            this.bsPOrders.DataSource = typeof(NorlaVio.BusinessEntities.PurchaseOrder);
            // 
            // label11
            // 
            this.label11.AutoSize = true;
            this.label11.Location = new System.Drawing.Point(451, 53);
            this.label11.Name = "label11";
            this.label11.Size = new System.Drawing.Size(89, 13);
            this.label11.TabIndex = 38;
            this.label11.Text = "Purchase Order: ";
            // 
            // xcbEmployees
            // 
            this.xcbEmployees.Location = new System.Drawing.Point(544, 25);
            this.xcbEmployees.Name = "xcbEmployees";
            this.xcbEmployees.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbEmployees.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", "AKA", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbEmployees.Properties.DataSource = this.bsEmployees;
            this.xcbEmployees.Properties.DisplayMember = "AKA";
            this.xcbEmployees.Properties.DropDownRows = 20;
            this.xcbEmployees.Properties.NullText = "";
            this.xcbEmployees.Properties.PopupWidth = 200;
            this.xcbEmployees.Properties.ReadOnly = true;
            this.xcbEmployees.Properties.ValueMember = "ID";
            this.xcbEmployees.Size = new System.Drawing.Size(269, 20);
            this.xcbEmployees.TabIndex = 8;
            // 
            // lblEmployee
            // 
            this.lblEmployee.AutoSize = true;
            this.lblEmployee.Location = new System.Drawing.Point(493, 29);
            this.lblEmployee.Name = "lblEmployee";
            this.lblEmployee.Size = new System.Drawing.Size(47, 13);
            this.lblEmployee.TabIndex = 38;
            this.lblEmployee.Text = "Person: ";
            // 
            // xcbCertifications
            // 
            this.xcbCertifications.Location = new System.Drawing.Point(105, 98);
            this.xcbCertifications.Name = "xcbCertifications";
            this.xcbCertifications.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbCertifications.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CertifName", "Certif Name", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbCertifications.Properties.DataSource = this.bsCertifications;
            this.xcbCertifications.Properties.DisplayMember = "CertifName";
            this.xcbCertifications.Properties.NullText = "";
            this.xcbCertifications.Properties.PopupWidth = 250;
            this.xcbCertifications.Properties.ReadOnly = true;
            this.xcbCertifications.Properties.ValueMember = "ID";
            this.xcbCertifications.Size = new System.Drawing.Size(269, 20);
            this.xcbCertifications.TabIndex = 3;
            // 
            // bsCertifications
            // 
            this.bsCertifications.DataSource = typeof(NorlaVio.BusinessEntities.Certification);
            // 
            // label14
            // 
            this.label14.AutoSize = true;
            this.label14.Location = new System.Drawing.Point(29, 100);
            this.label14.Name = "label14";
            this.label14.Size = new System.Drawing.Size(72, 13);
            this.label14.TabIndex = 36;
            this.label14.Text = "Certification: ";
            // 
            // xcbEquipType
            // 
            this.xcbEquipType.Location = new System.Drawing.Point(105, 73);
            this.xcbEquipType.Name = "xcbEquipType";
            this.xcbEquipType.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbEquipType.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbEquipType.Properties.DataSource = this.bsEquipTypes;
            this.xcbEquipType.Properties.DisplayMember = "Description";
            this.xcbEquipType.Properties.NullText = "";
            this.xcbEquipType.Properties.PopupWidth = 250;
            this.xcbEquipType.Properties.ReadOnly = true;
            this.xcbEquipType.Properties.ValueMember = "ID";
            this.xcbEquipType.Size = new System.Drawing.Size(269, 20);
            this.xcbEquipType.TabIndex = 2;
            // 
            // bsEquipTypes
            // 
            this.bsEquipTypes.DataSource = typeof(NorlaVio.BusinessEntities.EquipmentType);
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(36, 76);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(65, 13);
            this.label1.TabIndex = 36;
            this.label1.Text = "Asset Type:";
            // 
            // xcbProjects
            // 
            this.xcbProjects.Location = new System.Drawing.Point(105, 195);
            this.xcbProjects.Name = "xcbProjects";
            this.xcbProjects.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbProjects.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ProjectNum", "Project #", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("DateRaised", "Date Raised", 100, DevExpress.Utils.FormatType.DateTime, "d/MM/yyyy", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 300, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbProjects.Properties.DataSource = this.bsProjects;
            this.xcbProjects.Properties.DisplayMember = "Description";
            this.xcbProjects.Properties.DropDownRows = 20;
            this.xcbProjects.Properties.NullText = "";
            this.xcbProjects.Properties.PopupWidth = 500;
            this.xcbProjects.Properties.ReadOnly = true;
            this.xcbProjects.Properties.ValueMember = "ID";
            this.xcbProjects.Size = new System.Drawing.Size(269, 20);
            this.xcbProjects.TabIndex = 7;
            // 
            // bsProjects
            // 
            this.bsProjects.DataSource = typeof(NorlaVio.BusinessEntities.Project);
            // 
            // xcbJobType
            // 
            this.xcbJobType.Location = new System.Drawing.Point(105, 169);
            this.xcbJobType.Name = "xcbJobType";
            this.xcbJobType.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbJobType.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("TypeCode", "Code", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("JobTypeID", "JobTypeID", 50, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far)});
            this.xcbJobType.Properties.DataSource = this.bsJobType;
            this.xcbJobType.Properties.DisplayMember = "Description";
            this.xcbJobType.Properties.NullText = "";
            this.xcbJobType.Properties.PopupWidth = 250;
            this.xcbJobType.Properties.ReadOnly = true;
            this.xcbJobType.Properties.ValueMember = "ID";
            this.xcbJobType.Size = new System.Drawing.Size(269, 20);
            this.xcbJobType.TabIndex = 6;
            // 
            // bsJobType
            // 
            this.bsJobType.DataSource = typeof(NorlaVio.BusinessEntities.JobType);
            // 
            // xcbJob
            // 
            this.xcbJob.Location = new System.Drawing.Point(105, 145);
            this.xcbJob.Name = "xcbJob";
            this.xcbJob.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbJob.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("JobNum", "Job #", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Descrip", "Description", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("JobIn", "JobIn", 50, DevExpress.Utils.FormatType.DateTime, "d/MM/yyyy", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("JobID", "JobID", 50, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far)});
            this.xcbJob.Properties.DataSource = this.bsJobs;
            this.xcbJob.Properties.DisplayMember = "JobNum";
            this.xcbJob.Properties.DropDownRows = 15;
            this.xcbJob.Properties.NullText = "";
            this.xcbJob.Properties.PopupWidth = 250;
            this.xcbJob.Properties.ReadOnly = true;
            this.xcbJob.Properties.ValueMember = "ID";
            this.xcbJob.Size = new System.Drawing.Size(269, 20);
            this.xcbJob.TabIndex = 5;
            // 
            // bsJobs
            // 
            this.bsJobs.DataSource = typeof(NorlaVio.BusinessEntities.Job);
            // 
            // xcbEquipment
            // 
            this.xcbEquipment.Location = new System.Drawing.Point(105, 49);
            this.xcbEquipment.Name = "xcbEquipment";
            this.xcbEquipment.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbEquipment.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("PlantID", "Plant ID", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Descrip", "Description", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Brand", "Brand", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Model", "Model", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("EquipID", "EquipID", 50, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far)});
            this.xcbEquipment.Properties.DataSource = this.bsEquipment;
            this.xcbEquipment.Properties.DisplayMember = "PlantID";
            this.xcbEquipment.Properties.DropDownRows = 15;
            this.xcbEquipment.Properties.NullText = "";
            this.xcbEquipment.Properties.PopupWidth = 300;
            this.xcbEquipment.Properties.ReadOnly = true;
            this.xcbEquipment.Properties.ValueMember = "ID";
            this.xcbEquipment.Size = new System.Drawing.Size(269, 20);
            this.xcbEquipment.TabIndex = 1;
            // 
            // bsEquipment
            // 
            this.bsEquipment.DataSource = typeof(NorlaVio.BusinessEntities.Equipment);
            // 
            // xcbCustomer
            // 
            this.xcbCustomer.Location = new System.Drawing.Point(105, 25);
            this.xcbCustomer.Name = "xcbCustomer";
            this.xcbCustomer.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbCustomer.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CustCode", "CustCode", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("MainName", "MainName", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CustomerID", "CustomerID", 50, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far)});
            this.xcbCustomer.Properties.DataSource = this.bsCustomers;
            this.xcbCustomer.Properties.DisplayMember = "MainName";
            this.xcbCustomer.Properties.DropDownRows = 15;
            this.xcbCustomer.Properties.NullText = "";
            this.xcbCustomer.Properties.PopupWidth = 200;
            this.xcbCustomer.Properties.ReadOnly = true;
            this.xcbCustomer.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete;
            this.xcbCustomer.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbCustomer.Properties.ValueMember = "ID";
            this.xcbCustomer.Size = new System.Drawing.Size(269, 20);
            this.xcbCustomer.TabIndex = 0;
            this.xcbCustomer.ProcessNewValue += new DevExpress.XtraEditors.Controls.ProcessNewValueEventHandler(this.xcbCustomer_ProcessNewValue);
            // 
            // bsCustomers
            // 
            this.bsCustomers.DataSource = typeof(NorlaVio.BusinessEntities.Customer);
            // 
            // customerIDLabel
            // 
            this.customerIDLabel.AutoSize = true;
            this.customerIDLabel.Location = new System.Drawing.Point(44, 28);
            this.customerIDLabel.Name = "customerIDLabel";
            this.customerIDLabel.Size = new System.Drawing.Size(57, 13);
            this.customerIDLabel.TabIndex = 28;
            this.customerIDLabel.Text = "Customer:";
            // 
            // equipIDLabel
            // 
            this.equipIDLabel.AutoSize = true;
            this.equipIDLabel.Location = new System.Drawing.Point(60, 53);
            this.equipIDLabel.Name = "equipIDLabel";
            this.equipIDLabel.Size = new System.Drawing.Size(41, 13);
            this.equipIDLabel.TabIndex = 30;
            this.equipIDLabel.Text = "Asset: ";
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Location = new System.Drawing.Point(53, 199);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(48, 13);
            this.label4.TabIndex = 34;
            this.label4.Text = "Project: ";
            // 
            // jobIDLabel
            // 
            this.jobIDLabel.AutoSize = true;
            this.jobIDLabel.Location = new System.Drawing.Point(70, 149);
            this.jobIDLabel.Name = "jobIDLabel";
            this.jobIDLabel.Size = new System.Drawing.Size(31, 13);
            this.jobIDLabel.TabIndex = 32;
            this.jobIDLabel.Text = "Job: ";
            // 
            // jobTypeIDLabel
            // 
            this.jobTypeIDLabel.AutoSize = true;
            this.jobTypeIDLabel.Location = new System.Drawing.Point(46, 173);
            this.jobTypeIDLabel.Name = "jobTypeIDLabel";
            this.jobTypeIDLabel.Size = new System.Drawing.Size(55, 13);
            this.jobTypeIDLabel.TabIndex = 34;
            this.jobTypeIDLabel.Text = "Job Type:";
            // 
            // docIDLabel
            // 
            this.docIDLabel.AutoSize = true;
            this.docIDLabel.Location = new System.Drawing.Point(51, 47);
            this.docIDLabel.Name = "docIDLabel";
            this.docIDLabel.Size = new System.Drawing.Size(43, 13);
            this.docIDLabel.TabIndex = 62;
            this.docIDLabel.Text = "Doc ID:";
            // 
            // label7
            // 
            this.label7.AutoSize = true;
            this.label7.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.label7.Location = new System.Drawing.Point(22, 102);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(72, 13);
            this.label7.TabIndex = 66;
            this.label7.Text = "Review Date:";
            // 
            // dateInLabel
            // 
            this.dateInLabel.AutoSize = true;
            this.dateInLabel.Location = new System.Drawing.Point(31, 73);
            this.dateInLabel.Name = "dateInLabel";
            this.dateInLabel.Size = new System.Drawing.Size(63, 13);
            this.dateInLabel.TabIndex = 65;
            this.dateInLabel.Text = "Issue Date:";
            // 
            // dteReview
            // 
            this.dteReview.EditValue = null;
            this.dteReview.Location = new System.Drawing.Point(99, 98);
            this.dteReview.Name = "dteReview";
            this.dteReview.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dteReview.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteReview.Properties.ReadOnly = true;
            this.dteReview.Size = new System.Drawing.Size(100, 20);
            this.dteReview.TabIndex = 2;
            // 
            // dteDateIn
            // 
            this.dteDateIn.EditValue = null;
            this.dteDateIn.Location = new System.Drawing.Point(99, 70);
            this.dteDateIn.Name = "dteDateIn";
            this.dteDateIn.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dteDateIn.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteDateIn.Properties.ReadOnly = true;
            this.dteDateIn.Size = new System.Drawing.Size(100, 20);
            this.dteDateIn.TabIndex = 1;
            // 
            // docTypeLabel
            // 
            this.docTypeLabel.AutoSize = true;
            this.docTypeLabel.Location = new System.Drawing.Point(236, 47);
            this.docTypeLabel.Name = "docTypeLabel";
            this.docTypeLabel.Size = new System.Drawing.Size(57, 13);
            this.docTypeLabel.TabIndex = 70;
            this.docTypeLabel.Text = "File Type: ";
            // 
            // txtTitle
            // 
            this.txtTitle.Location = new System.Drawing.Point(99, 156);
            this.txtTitle.Name = "txtTitle";
            this.txtTitle.Properties.ReadOnly = true;
            this.txtTitle.Size = new System.Drawing.Size(822, 20);
            this.txtTitle.TabIndex = 13;
            // 
            // txtFileType
            // 
            this.txtFileType.Location = new System.Drawing.Point(297, 44);
            this.txtFileType.Name = "txtFileType";
            this.txtFileType.Properties.ReadOnly = true;
            this.txtFileType.Size = new System.Drawing.Size(62, 20);
            this.txtFileType.TabIndex = 4;
            // 
            // label6
            // 
            this.label6.AutoSize = true;
            this.label6.Location = new System.Drawing.Point(502, 101);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(64, 13);
            this.label6.TabIndex = 79;
            this.label6.Text = "Doc Group: ";
            // 
            // docPathLabel
            // 
            this.docPathLabel.AutoSize = true;
            this.docPathLabel.Location = new System.Drawing.Point(40, 185);
            this.docPathLabel.Name = "docPathLabel";
            this.docPathLabel.Size = new System.Drawing.Size(54, 13);
            this.docPathLabel.TabIndex = 73;
            this.docPathLabel.Text = "Doc Path:";
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new System.Drawing.Point(486, 74);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(80, 13);
            this.label3.TabIndex = 80;
            this.label3.Text = "Doc Category: ";
            // 
            // label16
            // 
            this.label16.AutoSize = true;
            this.label16.Location = new System.Drawing.Point(507, 129);
            this.label16.Name = "label16";
            this.label16.Size = new System.Drawing.Size(59, 13);
            this.label16.TabIndex = 75;
            this.label16.Text = "RFID Tag: ";
            // 
            // revisionLabel
            // 
            this.revisionLabel.AutoSize = true;
            this.revisionLabel.Location = new System.Drawing.Point(242, 74);
            this.revisionLabel.Name = "revisionLabel";
            this.revisionLabel.Size = new System.Drawing.Size(51, 13);
            this.revisionLabel.TabIndex = 77;
            this.revisionLabel.Text = "Revision:";
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(507, 47);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(59, 13);
            this.label2.TabIndex = 81;
            this.label2.Text = "Doc Type: ";
            // 
            // txtRFIDTag
            // 
            this.txtRFIDTag.Location = new System.Drawing.Point(570, 126);
            this.txtRFIDTag.Name = "txtRFIDTag";
            this.txtRFIDTag.Properties.ReadOnly = true;
            this.txtRFIDTag.Size = new System.Drawing.Size(186, 20);
            this.txtRFIDTag.TabIndex = 11;
            this.txtRFIDTag.ToolTip = "Enter any RFID tag number here. (May be left blank)";
            // 
            // txtRevision
            // 
            this.txtRevision.Location = new System.Drawing.Point(297, 71);
            this.txtRevision.Name = "txtRevision";
            this.txtRevision.Properties.ReadOnly = true;
            this.txtRevision.Size = new System.Drawing.Size(100, 20);
            this.txtRevision.TabIndex = 5;
            // 
            // supervisorLabel
            // 
            this.supervisorLabel.AutoSize = true;
            this.supervisorLabel.Location = new System.Drawing.Point(231, 101);
            this.supervisorLabel.Name = "supervisorLabel";
            this.supervisorLabel.Size = new System.Drawing.Size(62, 13);
            this.supervisorLabel.TabIndex = 83;
            this.supervisorLabel.Text = "Supervisor:";
            // 
            // changeDateLabel
            // 
            this.changeDateLabel.AutoSize = true;
            this.changeDateLabel.Location = new System.Drawing.Point(10, 129);
            this.changeDateLabel.Name = "changeDateLabel";
            this.changeDateLabel.Size = new System.Drawing.Size(84, 13);
            this.changeDateLabel.TabIndex = 86;
            this.changeDateLabel.Text = "Approved Date:";
            // 
            // dteApprovedDate
            // 
            this.dteApprovedDate.EditValue = null;
            this.dteApprovedDate.Location = new System.Drawing.Point(99, 126);
            this.dteApprovedDate.Name = "dteApprovedDate";
            this.dteApprovedDate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dteApprovedDate.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteApprovedDate.Properties.ReadOnly = true;
            this.dteApprovedDate.Size = new System.Drawing.Size(100, 20);
            this.dteApprovedDate.TabIndex = 3;
            // 
            // changedByLabel
            // 
            this.changedByLabel.AutoSize = true;
            this.changedByLabel.Location = new System.Drawing.Point(220, 129);
            this.changedByLabel.Name = "changedByLabel";
            this.changedByLabel.Size = new System.Drawing.Size(73, 13);
            this.changedByLabel.TabIndex = 88;
            this.changedByLabel.Text = "Approved By:";
            // 
            // ofdDocs
            // 
            this.ofdDocs.FileName = "ofdDocs";
            // 
            // saveFileDialog
            // 
            this.saveFileDialog.CheckFileExists = true;
            // 
            // bsDocs
            // 
            this.bsDocs.DataSource = typeof(NorlaVio.BusinessEntities.DocManagement);
            // 
            // btnEmailAll
            // 
            this.btnEmailAll.Caption = "Email All";
            this.btnEmailAll.Glyph = global::NorlaVio.UserInterface.Properties.Resources.email;
            this.btnEmailAll.Id = 10;
            this.btnEmailAll.Name = "btnEmailAll";
            this.btnEmailAll.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnEmail_ItemClick);
            // 
            // txtTags
            // 
            this.txtTags.Location = new System.Drawing.Point(99, 208);
            this.txtTags.Name = "txtTags";
            this.txtTags.Properties.ReadOnly = true;
            this.txtTags.Size = new System.Drawing.Size(822, 20);
            toolTipTitleItem5.Text = "Tags";
            toolTipItem5.LeftIndent = 6;
            toolTipItem5.Text = "Enter keywords separated by commas. ";
            toolTipTitleItem6.LeftIndent = 6;
            toolTipTitleItem6.Text = "eg: Tax, Finance, 2011-2012";
            superToolTip5.Items.Add(toolTipTitleItem5);
            superToolTip5.Items.Add(toolTipItem5);
            superToolTip5.Items.Add(toolTipSeparatorItem1);
            superToolTip5.Items.Add(toolTipTitleItem6);
            this.txtTags.SuperTip = superToolTip5;
            this.txtTags.TabIndex = 15;
            // 
            // label17
            // 
            this.label17.AutoSize = true;
            this.label17.Location = new System.Drawing.Point(57, 211);
            this.label17.Name = "label17";
            this.label17.Size = new System.Drawing.Size(37, 13);
            this.label17.TabIndex = 90;
            this.label17.Text = "Tags: ";
            // 
            // btnTemplate
            // 
            this.btnTemplate.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(192)))), ((int)(((byte)(128)))));
            this.btnTemplate.Appearance.BackColor2 = System.Drawing.Color.DarkOrange;
            this.btnTemplate.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnTemplate.Appearance.Options.UseBackColor = true;
            this.btnTemplate.Location = new System.Drawing.Point(785, 90);
            this.btnTemplate.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
            this.btnTemplate.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnTemplate.Name = "btnTemplate";
            this.btnTemplate.Size = new System.Drawing.Size(136, 28);
            this.btnTemplate.TabIndex = 93;
            this.btnTemplate.Text = "Update Template";
            this.btnTemplate.Visible = false;
            this.btnTemplate.Click += new System.EventHandler(this.btnTemplate_Click);
            // 
            // CRUDDoc
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(930, 502);
            this.Controls.Add(this.btnTemplate);
            this.Controls.Add(this.btnEmailToApprover);
            this.Controls.Add(this.btnEmailToSupervisor);
            this.Controls.Add(this.label17);
            this.Controls.Add(this.label5);
            this.Controls.Add(this.chkActive);
            this.Controls.Add(this.btnOpenDoc);
            this.Controls.Add(this.xcbChangedBy);
            this.Controls.Add(this.xcbDocGroup);
            this.Controls.Add(this.xcbDocCategory);
            this.Controls.Add(this.xcbDocType);
            this.Controls.Add(this.xcbSupervisor);
            this.Controls.Add(this.txtDocID);
            this.Controls.Add(this.btnDocPath);
            this.Controls.Add(this.grpLinks);
            this.Controls.Add(this.docIDLabel);
            this.Controls.Add(this.label7);
            this.Controls.Add(this.dateInLabel);
            this.Controls.Add(this.dteReview);
            this.Controls.Add(this.dteDateIn);
            this.Controls.Add(this.docTypeLabel);
            this.Controls.Add(this.txtTags);
            this.Controls.Add(this.txtTitle);
            this.Controls.Add(this.txtFileType);
            this.Controls.Add(this.label6);
            this.Controls.Add(this.docPathLabel);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.label16);
            this.Controls.Add(this.revisionLabel);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.txtRFIDTag);
            this.Controls.Add(this.txtRevision);
            this.Controls.Add(this.supervisorLabel);
            this.Controls.Add(this.changeDateLabel);
            this.Controls.Add(this.dteApprovedDate);
            this.Controls.Add(this.changedByLabel);
            this.Name = "CRUDDoc";
            this.Text = "Document Details";
            this.Load += new System.EventHandler(this.CRUDDoc_Load);
            ((System.ComponentModel.ISupportInitialize)(this.chkActive.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbChangedBy.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDocGroup.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocGroups)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDocCategory.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocCategories)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDocType.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSupervisor.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDocID.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.btnDocPath.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpLinks)).EndInit();
            this.grpLinks.ResumeLayout(false);
            this.grpLinks.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xcbMSDS.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsMSDS)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbStockItems.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockItems)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSupplier.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSuppliers)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSOPs.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSOPs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbTraining.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTraining)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbTimeSheets.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTimeSheets)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbPreStarts.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsPreStarts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbQuotes.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsQuotes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbPOs.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsPOrders)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEmployees.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCertifications.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCertifications)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEquipType.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbProjects.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjects)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbJobType.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobType)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbJob.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEquipment.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipment)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCustomer.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCustomers)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteReview.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteReview.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteDateIn.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteDateIn.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTitle.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFileType.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtRFIDTag.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtRevision.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteApprovedDate.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteApprovedDate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTags.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        protected DevExpress.XtraEditors.SimpleButton btnEmailToApprover;
        protected DevExpress.XtraEditors.SimpleButton btnEmailToSupervisor;
        private System.Windows.Forms.Label label5;
        private DevExpress.XtraEditors.CheckEdit chkActive;
        private DevExpress.XtraEditors.SimpleButton btnOpenDoc;
        private DevExpress.XtraEditors.LookUpEdit xcbChangedBy;
        private DevExpress.XtraEditors.LookUpEdit xcbDocGroup;
        private DevExpress.XtraEditors.LookUpEdit xcbDocCategory;
        private DevExpress.XtraEditors.LookUpEdit xcbDocType;
        private DevExpress.XtraEditors.LookUpEdit xcbSupervisor;
        private DevExpress.XtraEditors.TextEdit txtDocID;
        private DevExpress.XtraEditors.ButtonEdit btnDocPath;
        private DevExpress.XtraEditors.GroupControl grpLinks;
        protected DevExpress.XtraEditors.SimpleButton btnEmailToClient;
        protected DevExpress.XtraEditors.SimpleButton btnEmailToPerson;
        private DevExpress.XtraEditors.LookUpEdit xcbMSDS;
        private System.Windows.Forms.Label label13;
        private DevExpress.XtraEditors.LookUpEdit xcbStockItems;
        private System.Windows.Forms.Label label12;
        private DevExpress.XtraEditors.LookUpEdit xcbSOPs;
        private System.Windows.Forms.Label label15;
        private DevExpress.XtraEditors.LookUpEdit xcbTraining;
        private System.Windows.Forms.Label lblTraining;
        private DevExpress.XtraEditors.LookUpEdit xcbTimeSheets;
        private System.Windows.Forms.Label label9;
        private DevExpress.XtraEditors.LookUpEdit xcbPreStarts;
        private System.Windows.Forms.Label label8;
        private DevExpress.XtraEditors.LookUpEdit xcbPOs;
        private System.Windows.Forms.Label label11;
        private DevExpress.XtraEditors.LookUpEdit xcbEmployees;
        private System.Windows.Forms.Label lblEmployee;
        private DevExpress.XtraEditors.LookUpEdit xcbCertifications;
        private System.Windows.Forms.Label label14;
        private DevExpress.XtraEditors.LookUpEdit xcbEquipType;
        private System.Windows.Forms.Label label1;
        private DevExpress.XtraEditors.LookUpEdit xcbProjects;
        private DevExpress.XtraEditors.LookUpEdit xcbJobType;
        private DevExpress.XtraEditors.LookUpEdit xcbJob;
        private DevExpress.XtraEditors.LookUpEdit xcbEquipment;
        private DevExpress.XtraEditors.LookUpEdit xcbCustomer;
        private System.Windows.Forms.Label customerIDLabel;
        private System.Windows.Forms.Label equipIDLabel;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Label jobIDLabel;
        private System.Windows.Forms.Label jobTypeIDLabel;
        private System.Windows.Forms.Label docIDLabel;
        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.Label dateInLabel;
        private DevExpress.XtraEditors.DateEdit dteReview;
        private DevExpress.XtraEditors.DateEdit dteDateIn;
        private System.Windows.Forms.Label docTypeLabel;
        private DevExpress.XtraEditors.TextEdit txtTitle;
        private DevExpress.XtraEditors.TextEdit txtFileType;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.Label docPathLabel;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Label label16;
        private System.Windows.Forms.Label revisionLabel;
        private System.Windows.Forms.Label label2;
        private DevExpress.XtraEditors.TextEdit txtRFIDTag;
        private DevExpress.XtraEditors.TextEdit txtRevision;
        private System.Windows.Forms.Label supervisorLabel;
        private System.Windows.Forms.Label changeDateLabel;
        private DevExpress.XtraEditors.DateEdit dteApprovedDate;
        private System.Windows.Forms.Label changedByLabel;
        private System.Windows.Forms.BindingSource bsDocGroups;
        private System.Windows.Forms.BindingSource bsMSDS;
        private System.Windows.Forms.BindingSource bsStockItems;
        private System.Windows.Forms.BindingSource bsSOPs;
        private System.Windows.Forms.BindingSource bsTraining;
        private System.Windows.Forms.BindingSource bsTimeSheets;
        private System.Windows.Forms.BindingSource bsPreStarts;
        private System.Windows.Forms.BindingSource bsPOrders;
        private System.Windows.Forms.BindingSource bsEmployees;
        private System.Windows.Forms.BindingSource bsCertifications;
        private System.Windows.Forms.BindingSource bsEquipTypes;
        private System.Windows.Forms.BindingSource bsProjects;
        private System.Windows.Forms.BindingSource bsJobType;
        private System.Windows.Forms.BindingSource bsJobs;
        private System.Windows.Forms.BindingSource bsEquipment;
        private System.Windows.Forms.BindingSource bsCustomers;
        private System.Windows.Forms.OpenFileDialog ofdDocs;
        private System.Windows.Forms.SaveFileDialog saveFileDialog;
        private System.Windows.Forms.BindingSource bsDocs;
        private System.Windows.Forms.BindingSource bsDocTypes;
        private System.Windows.Forms.BindingSource bsDocCategories;
        protected DevExpress.XtraBars.BarButtonItem btnEmailAll;
        private DevExpress.XtraEditors.LookUpEdit xcbSupplier;
        private System.Windows.Forms.BindingSource bsSuppliers;
        private System.Windows.Forms.Label label10;
        private DevExpress.XtraEditors.TextEdit txtTags;
        private System.Windows.Forms.Label label17;
        private DevExpress.XtraEditors.LookUpEdit xcbQuotes;
        private System.Windows.Forms.BindingSource bsQuotes;
        private System.Windows.Forms.Label label18;
        private DevExpress.XtraEditors.SimpleButton btnTemplate;
    }
}
