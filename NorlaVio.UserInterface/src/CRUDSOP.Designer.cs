namespace NorlaVio.UserInterface
{
    partial class CRUDSOP : BaseCRUD
    {
        /// <summary> 
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.BindingSource bsSOP;
        private DevExpress.XtraEditors.TextEdit txtTitle;
        private DevExpress.XtraEditors.TextEdit txtSOPNum;
        private DevExpress.XtraEditors.SpinEdit spinRenewalPeriod;
        private DevExpress.XtraEditors.LabelControl lblTitle;
        private DevExpress.XtraEditors.LabelControl lblSOPNum;
        private DevExpress.XtraEditors.LabelControl lblRenewalPeriod;
        private DevExpress.XtraEditors.LabelControl lblClientID;
        private DevExpress.XtraEditors.LookUpEdit xcbDocs;
        private DevExpress.XtraEditors.LookUpEdit spinClientID;
        private System.Windows.Forms.BindingSource bsCLient;
        private System.Windows.Forms.BindingSource bsDocs;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private DevExpress.XtraEditors.LabelControl labelControl3;
        private DevExpress.XtraEditors.LookUpEdit xcbPreSOP;
        private System.Windows.Forms.BindingSource bsSOPs;
        private DevExpress.XtraGrid.GridControl xdg;
        private System.Windows.Forms.BindingSource bsTraining;
        private DevExpress.XtraGrid.Views.Grid.GridView gvw;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEmployees;
        private System.Windows.Forms.BindingSource bsEmployees;
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn gridColumn1;
        private DevExpress.XtraGrid.Columns.GridColumn colDateCommenced;
        private DevExpress.XtraGrid.Columns.GridColumn colDateCompleted;
        private DevExpress.XtraGrid.Columns.GridColumn colTrainingCode;
        private DevExpress.XtraGrid.Columns.GridColumn colTrainingLevel;
        private DevExpress.XtraGrid.Columns.GridColumn colAssessmentIssued;
        private DevExpress.XtraGrid.Columns.GridColumn colAssessor;
        private DevExpress.XtraGrid.Columns.GridColumn colDocID;
        private DevExpress.XtraEditors.SimpleButton btnDoc;

        /// <summary> 
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsSOP = new System.Windows.Forms.BindingSource(this.components);
            this.txtTitle = new DevExpress.XtraEditors.TextEdit();
            this.txtSOPNum = new DevExpress.XtraEditors.TextEdit();
            this.spinRenewalPeriod = new DevExpress.XtraEditors.SpinEdit();
            this.lblTitle = new DevExpress.XtraEditors.LabelControl();
            this.lblSOPNum = new DevExpress.XtraEditors.LabelControl();
            this.lblRenewalPeriod = new DevExpress.XtraEditors.LabelControl();
            this.lblClientID = new DevExpress.XtraEditors.LabelControl();
            this.spinClientID = new DevExpress.XtraEditors.LookUpEdit();
            this.bsCLient = new System.Windows.Forms.BindingSource(this.components);
            this.xcbDocs = new DevExpress.XtraEditors.LookUpEdit();
            this.bsDocs = new System.Windows.Forms.BindingSource(this.components);
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            this.xcbPreSOP = new DevExpress.XtraEditors.LookUpEdit();
            this.bsSOPs = new System.Windows.Forms.BindingSource(this.components);
            this.xdg = new DevExpress.XtraGrid.GridControl();
            this.bsTraining = new System.Windows.Forms.BindingSource(this.components);
            this.gvw = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.gridColumn1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupEmployees = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsEmployees = new System.Windows.Forms.BindingSource(this.components);
            this.colDateCommenced = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDateCompleted = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colTrainingCode = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colTrainingLevel = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colAssessmentIssued = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colAssessor = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDocID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.btnDoc = new DevExpress.XtraEditors.SimpleButton();
            ((System.ComponentModel.ISupportInitialize)(this.bsSOP)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTitle.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSOPNum.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinRenewalPeriod.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinClientID.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCLient)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDocs.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbPreSOP.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSOPs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTraining)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmployees)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).BeginInit();
            this.SuspendLayout();
            // 
            // bsSOP
            // 
            this.bsSOP.DataSource = typeof(NorlaVio.BusinessEntities.SOP);
            // 
            // txtTitle
            // 
            this.txtTitle.EditValue = "";
            this.txtTitle.Location = new System.Drawing.Point(104, 47);
            this.txtTitle.Name = "txtTitle";
            this.txtTitle.Properties.ReadOnly = true;
            this.txtTitle.Size = new System.Drawing.Size(427, 20);
            this.txtTitle.TabIndex = 1;
            // 
            // txtSOPNum
            // 
            this.txtSOPNum.EditValue = "";
            this.txtSOPNum.Location = new System.Drawing.Point(104, 99);
            this.txtSOPNum.Name = "txtSOPNum";
            this.txtSOPNum.Properties.ReadOnly = true;
            this.txtSOPNum.Size = new System.Drawing.Size(100, 20);
            this.txtSOPNum.TabIndex = 2;
            // 
            // spinRenewalPeriod
            // 
            this.spinRenewalPeriod.EditValue = new decimal(new int[] {
            12,
            0,
            0,
            0});
            this.spinRenewalPeriod.Location = new System.Drawing.Point(404, 100);
            this.spinRenewalPeriod.Name = "spinRenewalPeriod";
            this.spinRenewalPeriod.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinRenewalPeriod.Properties.IsFloatValue = false;
            this.spinRenewalPeriod.Properties.Mask.EditMask = "N00";
            this.spinRenewalPeriod.Properties.ReadOnly = true;
            this.spinRenewalPeriod.Size = new System.Drawing.Size(63, 20);
            this.spinRenewalPeriod.TabIndex = 3;
            // 
            // lblTitle
            // 
            this.lblTitle.Location = new System.Drawing.Point(73, 50);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Size = new System.Drawing.Size(27, 13);
            this.lblTitle.TabIndex = 2;
            this.lblTitle.Text = "Title: ";
            // 
            // lblSOPNum
            // 
            this.lblSOPNum.Location = new System.Drawing.Point(49, 102);
            this.lblSOPNum.Name = "lblSOPNum";
            this.lblSOPNum.Size = new System.Drawing.Size(51, 13);
            this.lblSOPNum.TabIndex = 3;
            this.lblSOPNum.Text = "SOP Num: ";
            // 
            // lblRenewalPeriod
            // 
            this.lblRenewalPeriod.Location = new System.Drawing.Point(319, 103);
            this.lblRenewalPeriod.Name = "lblRenewalPeriod";
            this.lblRenewalPeriod.Size = new System.Drawing.Size(81, 13);
            this.lblRenewalPeriod.TabIndex = 4;
            this.lblRenewalPeriod.Text = "Renewal Period: ";
            // 
            // lblClientID
            // 
            this.lblClientID.Location = new System.Drawing.Point(66, 128);
            this.lblClientID.Name = "lblClientID";
            this.lblClientID.Size = new System.Drawing.Size(34, 13);
            this.lblClientID.TabIndex = 5;
            this.lblClientID.Text = "Client: ";
            // 
            // spinClientID
            // 
            this.spinClientID.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinClientID.Location = new System.Drawing.Point(104, 125);
            this.spinClientID.Name = "spinClientID";
            this.spinClientID.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.spinClientID.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ClientCode", "Client Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("MainName", "Main Name", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.spinClientID.Properties.DataSource = this.bsCLient;
            this.spinClientID.Properties.DisplayMember = "MainName";
            this.spinClientID.Properties.DropDownRows = 20;
            this.spinClientID.Properties.NullText = "";
            this.spinClientID.Properties.PopupWidth = 275;
            this.spinClientID.Properties.ReadOnly = true;
            this.spinClientID.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.spinClientID.Properties.ValueMember = "ID";
            this.spinClientID.Size = new System.Drawing.Size(246, 20);
            this.spinClientID.TabIndex = 4;
            // 
            // bsCLient
            // 
            this.bsCLient.DataSource = typeof(NorlaVio.BusinessEntities.Customer);
            // 
            // xcbDocs
            // 
            this.xcbDocs.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbDocs.Location = new System.Drawing.Point(104, 155);
            this.xcbDocs.Name = "xcbDocs";
            this.xcbDocs.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbDocs.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("FileType", "File Type", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("DocTitle", "Doc Title", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Revision", "Revision", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbDocs.Properties.DataSource = this.bsDocs;
            this.xcbDocs.Properties.DisplayMember = "DocTitle";
            this.xcbDocs.Properties.DropDownRows = 20;
            this.xcbDocs.Properties.NullText = "";
            this.xcbDocs.Properties.PopupWidth = 350;
            this.xcbDocs.Properties.ReadOnly = true;
            this.xcbDocs.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbDocs.Properties.ValueMember = "ID";
            this.xcbDocs.Size = new System.Drawing.Size(439, 20);
            this.xcbDocs.TabIndex = 4;
            this.xcbDocs.ButtonClick += new DevExpress.XtraEditors.Controls.ButtonPressedEventHandler(this.xcbDocs_ButtonClick);
            // 
            // bsDocs
            // 
            this.bsDocs.DataSource = typeof(NorlaVio.BusinessEntities.DocManagement);
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(473, 103);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(43, 13);
            this.labelControl2.TabIndex = 4;
            this.labelControl2.Text = "(months)";
            // 
            // labelControl3
            // 
            this.labelControl3.Location = new System.Drawing.Point(32, 75);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(68, 13);
            this.labelControl3.TabIndex = 2;
            this.labelControl3.Text = "Pre-requisite: ";
            // 
            // xcbPreSOP
            // 
            this.xcbPreSOP.EditValue = "";
            this.xcbPreSOP.Location = new System.Drawing.Point(104, 71);
            this.xcbPreSOP.Name = "xcbPreSOP";
            this.xcbPreSOP.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbPreSOP.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("SOPNum", "SOP Num", 60, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Title", "Title", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbPreSOP.Properties.DataSource = this.bsSOPs;
            this.xcbPreSOP.Properties.DisplayMember = "Title";
            this.xcbPreSOP.Properties.DropDownRows = 30;
            this.xcbPreSOP.Properties.NullText = "";
            this.xcbPreSOP.Properties.PopupWidth = 250;
            this.xcbPreSOP.Properties.ReadOnly = true;
            this.xcbPreSOP.Properties.ValueMember = "ID";
            this.xcbPreSOP.Size = new System.Drawing.Size(427, 20);
            this.xcbPreSOP.TabIndex = 1;
            // 
            // bsSOPs
            // 
            this.bsSOPs.DataSource = typeof(NorlaVio.BusinessEntities.SOP);
            // 
            // xdg
            // 
            this.xdg.DataSource = this.bsTraining;
            this.xdg.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.xdg.Location = new System.Drawing.Point(0, 185);
            this.xdg.MainView = this.gvw;
            this.xdg.Name = "xdg";
            this.xdg.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupEmployees});
            this.xdg.Size = new System.Drawing.Size(595, 501);
            this.xdg.TabIndex = 10;
            this.xdg.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvw});
            // 
            // bsTraining
            // 
            this.bsTraining.DataSource = typeof(NorlaVio.BusinessEntities.Training);
            // 
            // gvw
            // 
            this.gvw.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(195)))), ((int)(((byte)(143)))), ((int)(((byte)(62)))));
            this.gvw.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(195)))), ((int)(((byte)(143)))), ((int)(((byte)(62)))));
            this.gvw.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.White;
            this.gvw.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvw.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvw.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvw.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(230)))), ((int)(((byte)(189)))), ((int)(((byte)(125)))));
            this.gvw.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(230)))), ((int)(((byte)(189)))), ((int)(((byte)(125)))));
            this.gvw.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.White;
            this.gvw.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvw.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvw.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvw.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(247)))), ((int)(((byte)(219)))));
            this.gvw.Appearance.Empty.BackColor2 = System.Drawing.Color.White;
            this.gvw.Appearance.Empty.Options.UseBackColor = true;
            this.gvw.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(247)))), ((int)(((byte)(219)))));
            this.gvw.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvw.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvw.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(195)))), ((int)(((byte)(143)))), ((int)(((byte)(62)))));
            this.gvw.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(195)))), ((int)(((byte)(143)))), ((int)(((byte)(62)))));
            this.gvw.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.White;
            this.gvw.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvw.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvw.Appearance.FilterCloseButton.Options.UseForeColor = true;
            this.gvw.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(166)))), ((int)(((byte)(93)))));
            this.gvw.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.White;
            this.gvw.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White;
            this.gvw.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvw.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvw.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(129)))), ((int)(((byte)(120)))), ((int)(((byte)(88)))));
            this.gvw.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvw.Appearance.FocusedCell.BackColor = System.Drawing.Color.White;
            this.gvw.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.FocusedCell.Options.UseBackColor = true;
            this.gvw.Appearance.FocusedCell.Options.UseForeColor = true;
            this.gvw.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(164)))), ((int)(((byte)(136)))), ((int)(((byte)(91)))));
            this.gvw.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
            this.gvw.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvw.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvw.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(195)))), ((int)(((byte)(143)))), ((int)(((byte)(62)))));
            this.gvw.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(195)))), ((int)(((byte)(143)))), ((int)(((byte)(62)))));
            this.gvw.Appearance.FooterPanel.ForeColor = System.Drawing.Color.White;
            this.gvw.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvw.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvw.Appearance.FooterPanel.Options.UseForeColor = true;
            this.gvw.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(195)))), ((int)(((byte)(143)))), ((int)(((byte)(62)))));
            this.gvw.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(195)))), ((int)(((byte)(143)))), ((int)(((byte)(62)))));
            this.gvw.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvw.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvw.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(230)))), ((int)(((byte)(189)))), ((int)(((byte)(125)))));
            this.gvw.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(230)))), ((int)(((byte)(189)))), ((int)(((byte)(125)))));
            this.gvw.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvw.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvw.Appearance.GroupFooter.Options.UseForeColor = true;
            this.gvw.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(166)))), ((int)(((byte)(93)))));
            this.gvw.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White;
            this.gvw.Appearance.GroupPanel.ForeColor = System.Drawing.Color.White;
            this.gvw.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvw.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvw.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(230)))), ((int)(((byte)(189)))), ((int)(((byte)(125)))));
            this.gvw.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(230)))), ((int)(((byte)(189)))), ((int)(((byte)(125)))));
            this.gvw.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvw.Appearance.GroupRow.Options.UseBorderColor = true;
            this.gvw.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvw.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(166)))), ((int)(((byte)(93)))));
            this.gvw.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(128)))), ((int)(((byte)(64)))), ((int)(((byte)(0)))));
            this.gvw.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(166)))), ((int)(((byte)(93)))));
            this.gvw.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvw.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvw.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvw.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvw.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvw.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvw.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvw.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(196)))), ((int)(((byte)(172)))), ((int)(((byte)(134)))));
            this.gvw.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(245)))), ((int)(((byte)(234)))), ((int)(((byte)(216)))));
            this.gvw.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvw.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvw.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(169)))), ((int)(((byte)(107)))));
            this.gvw.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvw.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(234)))), ((int)(((byte)(224)))), ((int)(((byte)(190)))));
            this.gvw.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.OddRow.Options.UseBackColor = true;
            this.gvw.Appearance.OddRow.Options.UseForeColor = true;
            this.gvw.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(252)))), ((int)(((byte)(237)))));
            this.gvw.Appearance.Preview.Font = new System.Drawing.Font("Verdana", 7.5F);
            this.gvw.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(129)))), ((int)(((byte)(120)))), ((int)(((byte)(88)))));
            this.gvw.Appearance.Preview.Options.UseBackColor = true;
            this.gvw.Appearance.Preview.Options.UseFont = true;
            this.gvw.Appearance.Preview.Options.UseForeColor = true;
            this.gvw.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(247)))), ((int)(((byte)(219)))));
            this.gvw.Appearance.Row.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.Row.Options.UseBackColor = true;
            this.gvw.Appearance.Row.Options.UseForeColor = true;
            this.gvw.Appearance.RowSeparator.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(247)))), ((int)(((byte)(219)))));
            this.gvw.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.White;
            this.gvw.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvw.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(187)))), ((int)(((byte)(159)))), ((int)(((byte)(114)))));
            this.gvw.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
            this.gvw.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvw.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvw.Appearance.TopNewRow.BackColor = System.Drawing.Color.White;
            this.gvw.Appearance.TopNewRow.Options.UseBackColor = true;
            this.gvw.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(169)))), ((int)(((byte)(107)))));
            this.gvw.Appearance.VertLine.Options.UseBackColor = true;
            this.gvw.ColumnPanelRowHeight = 40;
            this.gvw.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID,
            this.gridColumn1,
            this.colDateCommenced,
            this.colDateCompleted,
            this.colTrainingCode,
            this.colTrainingLevel,
            this.colAssessmentIssued,
            this.colAssessor,
            this.colDocID});
            this.gvw.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvw.GridControl = this.xdg;
            this.gvw.Name = "gvw";
            this.gvw.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvw.OptionsBehavior.Editable = false;
            this.gvw.OptionsView.ColumnAutoWidth = false;
            this.gvw.OptionsView.EnableAppearanceEvenRow = true;
            this.gvw.OptionsView.EnableAppearanceOddRow = true;
            this.gvw.OptionsView.ShowFooter = true;
            this.gvw.DoubleClick += new System.EventHandler(this.gvw_DoubleClick);
            // 
            // colID
            // 
            this.colID.FieldName = "ID";
            this.colID.Name = "colID";
            // 
            // gridColumn1
            // 
            this.gridColumn1.Caption = "Employee";
            this.gridColumn1.ColumnEdit = this.lupEmployees;
            this.gridColumn1.FieldName = "EmpID";
            this.gridColumn1.Name = "gridColumn1";
            this.gridColumn1.Visible = true;
            this.gridColumn1.VisibleIndex = 0;
            this.gridColumn1.Width = 116;
            // 
            // lupEmployees
            // 
            this.lupEmployees.AutoHeight = false;
            this.lupEmployees.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupEmployees.DataSource = this.bsEmployees;
            this.lupEmployees.DisplayMember = "AKA";
            this.lupEmployees.DropDownRows = 20;
            this.lupEmployees.Name = "lupEmployees";
            this.lupEmployees.NullText = "";
            this.lupEmployees.ValueMember = "ID";
            // 
            // bsEmployees
            // 
            this.bsEmployees.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // 
            // colDateCommenced
            // 
            this.colDateCommenced.FieldName = "DateCommenced";
            this.colDateCommenced.Name = "colDateCommenced";
            this.colDateCommenced.Visible = true;
            this.colDateCommenced.VisibleIndex = 1;
            this.colDateCommenced.Width = 100;
            // 
            // colDateCompleted
            // 
            this.colDateCompleted.FieldName = "DateCompleted";
            this.colDateCompleted.Name = "colDateCompleted";
            this.colDateCompleted.Visible = true;
            this.colDateCompleted.VisibleIndex = 2;
            this.colDateCompleted.Width = 87;
            // 
            // colTrainingCode
            // 
            this.colTrainingCode.FieldName = "TrainingCode";
            this.colTrainingCode.Name = "colTrainingCode";
            this.colTrainingCode.Visible = true;
            this.colTrainingCode.VisibleIndex = 3;
            this.colTrainingCode.Width = 64;
            // 
            // colTrainingLevel
            // 
            this.colTrainingLevel.FieldName = "TrainingLevel";
            this.colTrainingLevel.Name = "colTrainingLevel";
            this.colTrainingLevel.Visible = true;
            this.colTrainingLevel.VisibleIndex = 4;
            this.colTrainingLevel.Width = 52;
            // 
            // colAssessmentIssued
            // 
            this.colAssessmentIssued.FieldName = "AssessmentIssued";
            this.colAssessmentIssued.Name = "colAssessmentIssued";
            this.colAssessmentIssued.Visible = true;
            this.colAssessmentIssued.VisibleIndex = 5;
            this.colAssessmentIssued.Width = 95;
            // 
            // colAssessor
            // 
            this.colAssessor.FieldName = "Assessor";
            this.colAssessor.Name = "colAssessor";
            this.colAssessor.Visible = true;
            this.colAssessor.VisibleIndex = 6;
            this.colAssessor.Width = 112;
            // 
            // colDocID
            // 
            this.colDocID.FieldName = "DocID";
            this.colDocID.Name = "colDocID";
            this.colDocID.Visible = true;
            this.colDocID.VisibleIndex = 7;
            // 
            // btnDoc
            // 
            this.btnDoc.Location = new System.Drawing.Point(69, 152);
            this.btnDoc.Name = "btnDoc";
            this.btnDoc.Size = new System.Drawing.Size(32, 23);
            this.btnDoc.TabIndex = 15;
            this.btnDoc.Text = "Doc: ";
            this.btnDoc.Click += new System.EventHandler(this.btnDoc_Click);
            // 
            // CRUDSOP
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(595, 686);
            this.ControlBox = false;
            this.Controls.Add(this.btnDoc);
            this.Controls.Add(this.xdg);
            this.Controls.Add(this.labelControl3);
            this.Controls.Add(this.txtTitle);
            this.Controls.Add(this.lblTitle);
            this.Controls.Add(this.txtSOPNum);
            this.Controls.Add(this.lblSOPNum);
            this.Controls.Add(this.spinRenewalPeriod);
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.lblRenewalPeriod);
            this.Controls.Add(this.lblClientID);
            this.Controls.Add(this.xcbDocs);
            this.Controls.Add(this.spinClientID);
            this.Controls.Add(this.xcbPreSOP);
            this.Name = "CRUDSOP";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "SOP Details";
            this.Load += new System.EventHandler(this.CRUDSOP_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsSOP)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTitle.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSOPNum.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinRenewalPeriod.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinClientID.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCLient)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDocs.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbPreSOP.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSOPs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTraining)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmployees)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion
    }
}
