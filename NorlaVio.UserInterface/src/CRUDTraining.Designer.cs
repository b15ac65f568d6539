namespace NorlaVio.UserInterface
{
    partial class CRUDTraining
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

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
            this.bsTraining = new System.Windows.Forms.BindingSource(this.components);
            this.dateDateCommenced = new DevExpress.XtraEditors.DateEdit();
            this.dateDateCompleted = new DevExpress.XtraEditors.DateEdit();
            this.txtTrainingCode = new DevExpress.XtraEditors.TextEdit();
            this.txtTrainingLevel = new DevExpress.XtraEditors.TextEdit();
            this.dateAssessmentIssued = new DevExpress.XtraEditors.DateEdit();
            this.txtAssessor = new DevExpress.XtraEditors.TextEdit();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl4 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl5 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl6 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl7 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl8 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl9 = new DevExpress.XtraEditors.LabelControl();
            this.xcbEmployees = new DevExpress.XtraEditors.LookUpEdit();
            this.bsEmployees = new System.Windows.Forms.BindingSource(this.components);
            this.memoNotes = new DevExpress.XtraEditors.MemoEdit();
            this.xcbSOP = new DevExpress.XtraEditors.LookUpEdit();
            this.bsSOPs = new System.Windows.Forms.BindingSource(this.components);
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl10 = new DevExpress.XtraEditors.LabelControl();
            this.dteRenewal = new DevExpress.XtraEditors.DateEdit();
            this.btnOpenDoc = new DevExpress.XtraEditors.SimpleButton();
            this.btnUpload = new DevExpress.XtraEditors.SimpleButton();
            this.xcbDocs = new DevExpress.XtraEditors.LookUpEdit();
            this.bsDocs = new System.Windows.Forms.BindingSource(this.components);
            this.labelControl11 = new DevExpress.XtraEditors.LabelControl();
            this.chkCompetent = new DevExpress.XtraEditors.CheckEdit();
            this.chkAuthorised = new DevExpress.XtraEditors.CheckEdit();
            this.labelControl12 = new DevExpress.XtraEditors.LabelControl();
            this.txtAuthorisedBy = new DevExpress.XtraEditors.TextEdit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTraining)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateDateCommenced.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateDateCommenced.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateDateCompleted.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateDateCompleted.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTrainingCode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTrainingLevel.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateAssessmentIssued.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateAssessmentIssued.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAssessor.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEmployees.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoNotes.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSOP.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSOPs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteRenewal.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteRenewal.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDocs.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCompetent.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAuthorised.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAuthorisedBy.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsTraining
            // 
            this.bsTraining.DataSource = typeof(NorlaVio.BusinessEntities.Training);
            // 
            // dateDateCommenced
            // 
            this.dateDateCommenced.EditValue = null;
            this.dateDateCommenced.Location = new System.Drawing.Point(128, 135);
            this.dateDateCommenced.MenuManager = this.v;
            this.dateDateCommenced.Name = "dateDateCommenced";
            this.dateDateCommenced.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dateDateCommenced.Properties.ReadOnly = true;
            this.dateDateCommenced.Properties.VistaTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dateDateCommenced.Size = new System.Drawing.Size(126, 20);
            this.dateDateCommenced.TabIndex = 4;
            // 
            // dateDateCompleted
            // 
            this.dateDateCompleted.EditValue = null;
            this.dateDateCompleted.Location = new System.Drawing.Point(128, 162);
            this.dateDateCompleted.MenuManager = this.v;
            this.dateDateCompleted.Name = "dateDateCompleted";
            this.dateDateCompleted.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dateDateCompleted.Properties.ReadOnly = true;
            this.dateDateCompleted.Properties.VistaTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dateDateCompleted.Size = new System.Drawing.Size(126, 20);
            this.dateDateCompleted.TabIndex = 6;
            // 
            // txtTrainingCode
            // 
            this.txtTrainingCode.EditValue = "";
            this.txtTrainingCode.Location = new System.Drawing.Point(128, 109);
            this.txtTrainingCode.MenuManager = this.v;
            this.txtTrainingCode.Name = "txtTrainingCode";
            this.txtTrainingCode.Properties.ReadOnly = true;
            this.txtTrainingCode.Size = new System.Drawing.Size(177, 20);
            this.txtTrainingCode.TabIndex = 2;
            // 
            // txtTrainingLevel
            // 
            this.txtTrainingLevel.EditValue = "";
            this.txtTrainingLevel.Location = new System.Drawing.Point(393, 110);
            this.txtTrainingLevel.MenuManager = this.v;
            this.txtTrainingLevel.Name = "txtTrainingLevel";
            this.txtTrainingLevel.Properties.ReadOnly = true;
            this.txtTrainingLevel.Size = new System.Drawing.Size(100, 20);
            this.txtTrainingLevel.TabIndex = 3;
            // 
            // dateAssessmentIssued
            // 
            this.dateAssessmentIssued.EditValue = null;
            this.dateAssessmentIssued.Location = new System.Drawing.Point(393, 135);
            this.dateAssessmentIssued.MenuManager = this.v;
            this.dateAssessmentIssued.Name = "dateAssessmentIssued";
            this.dateAssessmentIssued.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dateAssessmentIssued.Properties.ReadOnly = true;
            this.dateAssessmentIssued.Properties.VistaTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dateAssessmentIssued.Size = new System.Drawing.Size(100, 20);
            this.dateAssessmentIssued.TabIndex = 5;
            this.dateAssessmentIssued.EditValueChanged += new System.EventHandler(this.dateAssessmentIssued_EditValueChanged);
            // 
            // txtAssessor
            // 
            this.txtAssessor.EditValue = "";
            this.txtAssessor.Location = new System.Drawing.Point(128, 192);
            this.txtAssessor.MenuManager = this.v;
            this.txtAssessor.Name = "txtAssessor";
            this.txtAssessor.Properties.ReadOnly = true;
            this.txtAssessor.Size = new System.Drawing.Size(220, 20);
            this.txtAssessor.TabIndex = 8;
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(69, 54);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(53, 13);
            this.labelControl2.TabIndex = 13;
            this.labelControl2.Text = "Employee: ";
            // 
            // labelControl3
            // 
            this.labelControl3.Location = new System.Drawing.Point(16, 139);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(106, 13);
            this.labelControl3.TabIndex = 13;
            this.labelControl3.Text = "Training Commenced: ";
            // 
            // labelControl4
            // 
            this.labelControl4.Location = new System.Drawing.Point(23, 166);
            this.labelControl4.Name = "labelControl4";
            this.labelControl4.Size = new System.Drawing.Size(99, 13);
            this.labelControl4.TabIndex = 13;
            this.labelControl4.Text = "Training Completed: ";
            // 
            // labelControl5
            // 
            this.labelControl5.Location = new System.Drawing.Point(49, 113);
            this.labelControl5.Name = "labelControl5";
            this.labelControl5.Size = new System.Drawing.Size(73, 13);
            this.labelControl5.TabIndex = 13;
            this.labelControl5.Text = "Training Code: ";
            // 
            // labelControl6
            // 
            this.labelControl6.Location = new System.Drawing.Point(316, 113);
            this.labelControl6.Name = "labelControl6";
            this.labelControl6.Size = new System.Drawing.Size(73, 13);
            this.labelControl6.TabIndex = 13;
            this.labelControl6.Text = "Training Level: ";
            // 
            // labelControl7
            // 
            this.labelControl7.Location = new System.Drawing.Point(288, 139);
            this.labelControl7.Name = "labelControl7";
            this.labelControl7.Size = new System.Drawing.Size(99, 13);
            this.labelControl7.TabIndex = 13;
            this.labelControl7.Text = "Assessment Issued: ";
            // 
            // labelControl8
            // 
            this.labelControl8.Location = new System.Drawing.Point(72, 196);
            this.labelControl8.Name = "labelControl8";
            this.labelControl8.Size = new System.Drawing.Size(50, 13);
            this.labelControl8.TabIndex = 13;
            this.labelControl8.Text = "Assessor: ";
            // 
            // labelControl9
            // 
            this.labelControl9.Location = new System.Drawing.Point(87, 273);
            this.labelControl9.Name = "labelControl9";
            this.labelControl9.Size = new System.Drawing.Size(35, 13);
            this.labelControl9.TabIndex = 13;
            this.labelControl9.Text = "Notes: ";
            // 
            // xcbEmployees
            // 
            this.xcbEmployees.Location = new System.Drawing.Point(128, 50);
            this.xcbEmployees.MenuManager = this.v;
            this.xcbEmployees.Name = "xcbEmployees";
            this.xcbEmployees.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbEmployees.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", 250, "Name"),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("EmpCode", "Emp Code", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbEmployees.Properties.DataSource = this.bsEmployees;
            this.xcbEmployees.Properties.DisplayMember = "AKA";
            this.xcbEmployees.Properties.NullText = "";
            this.xcbEmployees.Properties.PopupWidth = 250;
            this.xcbEmployees.Properties.ReadOnly = true;
            this.xcbEmployees.Properties.ValueMember = "ID";
            this.xcbEmployees.Size = new System.Drawing.Size(220, 20);
            this.xcbEmployees.TabIndex = 0;
            // 
            // bsEmployees
            // 
            this.bsEmployees.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // 
            // memoNotes
            // 
            this.memoNotes.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.memoNotes.Location = new System.Drawing.Point(128, 270);
            this.memoNotes.MenuManager = this.v;
            this.memoNotes.Name = "memoNotes";
            this.memoNotes.Properties.ReadOnly = true;
            this.memoNotes.Size = new System.Drawing.Size(364, 162);
            this.memoNotes.TabIndex = 15;
            // 
            // xcbSOP
            // 
            this.xcbSOP.Location = new System.Drawing.Point(128, 80);
            this.xcbSOP.Name = "xcbSOP";
            this.xcbSOP.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbSOP.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Title", "Title", 250, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("SOPNum", "SOP Num", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbSOP.Properties.DataSource = this.bsSOPs;
            this.xcbSOP.Properties.DisplayMember = "Title";
            this.xcbSOP.Properties.DropDownRows = 20;
            this.xcbSOP.Properties.NullText = "";
            this.xcbSOP.Properties.PopupWidth = 250;
            this.xcbSOP.Properties.ReadOnly = true;
            this.xcbSOP.Properties.ValueMember = "ID";
            this.xcbSOP.Size = new System.Drawing.Size(367, 20);
            this.xcbSOP.TabIndex = 1;
            // 
            // bsSOPs
            // 
            this.bsSOPs.DataSource = typeof(NorlaVio.BusinessEntities.SOP);
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(95, 85);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(27, 13);
            this.labelControl1.TabIndex = 13;
            this.labelControl1.Text = "SOP: ";
            // 
            // labelControl10
            // 
            this.labelControl10.Location = new System.Drawing.Point(316, 165);
            this.labelControl10.Name = "labelControl10";
            this.labelControl10.Size = new System.Drawing.Size(71, 13);
            this.labelControl10.TabIndex = 19;
            this.labelControl10.Text = "Renewal Date:";
            // 
            // dteRenewal
            // 
            this.dteRenewal.EditValue = null;
            this.dteRenewal.Location = new System.Drawing.Point(393, 161);
            this.dteRenewal.MenuManager = this.v;
            this.dteRenewal.Name = "dteRenewal";
            this.dteRenewal.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dteRenewal.Properties.ReadOnly = true;
            this.dteRenewal.Properties.VistaTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteRenewal.Size = new System.Drawing.Size(100, 20);
            this.dteRenewal.TabIndex = 7;
            // 
            // btnOpenDoc
            // 
            this.btnOpenDoc.Appearance.BackColor = System.Drawing.Color.SandyBrown;
            this.btnOpenDoc.Appearance.BackColor2 = System.Drawing.Color.SandyBrown;
            this.btnOpenDoc.Appearance.Options.UseBackColor = true;
            this.btnOpenDoc.Location = new System.Drawing.Point(84, 244);
            this.btnOpenDoc.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat;
            this.btnOpenDoc.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnOpenDoc.Name = "btnOpenDoc";
            this.btnOpenDoc.Size = new System.Drawing.Size(36, 20);
            this.btnOpenDoc.TabIndex = 14;
            this.btnOpenDoc.Text = "Doc:";
            this.btnOpenDoc.Click += new System.EventHandler(this.btnOpenDoc_Click);
            // 
            // btnUpload
            // 
            this.btnUpload.Location = new System.Drawing.Point(424, 244);
            this.btnUpload.Name = "btnUpload";
            this.btnUpload.Size = new System.Drawing.Size(71, 20);
            this.btnUpload.TabIndex = 13;
            this.btnUpload.Text = "Upload Doc";
            this.btnUpload.Visible = false;
            this.btnUpload.Click += new System.EventHandler(this.btnUpload_Click);
            // 
            // xcbDocs
            // 
            this.xcbDocs.Location = new System.Drawing.Point(128, 244);
            this.xcbDocs.Name = "xcbDocs";
            this.xcbDocs.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbDocs.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("DateIn", "Date In", 46, DevExpress.Utils.FormatType.DateTime, "d/MM/yyyy", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("DocTitle", "Doc Title", 250, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Revision", "Revision", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("DocUsed", "Doc Used", 55, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbDocs.Properties.DataSource = this.bsDocs;
            this.xcbDocs.Properties.DisplayMember = "DocTitle";
            this.xcbDocs.Properties.DropDownRows = 20;
            this.xcbDocs.Properties.NullText = "";
            this.xcbDocs.Properties.PopupWidth = 450;
            this.xcbDocs.Properties.ReadOnly = true;
            this.xcbDocs.Properties.ValueMember = "ID";
            this.xcbDocs.Size = new System.Drawing.Size(290, 20);
            this.xcbDocs.TabIndex = 12;
            // 
            // bsDocs
            // 
            this.bsDocs.DataSource = typeof(NorlaVio.BusinessEntities.DocManagement);
            // 
            // labelControl11
            // 
            this.labelControl11.Location = new System.Drawing.Point(95, 245);
            this.labelControl11.Name = "labelControl11";
            this.labelControl11.Size = new System.Drawing.Size(22, 13);
            this.labelControl11.TabIndex = 27;
            this.labelControl11.Text = "Doc:";
            // 
            // chkCompetent
            // 
            this.chkCompetent.Location = new System.Drawing.Point(355, 193);
            this.chkCompetent.MenuManager = this.v;
            this.chkCompetent.Name = "chkCompetent";
            this.chkCompetent.Properties.Caption = "Competent?";
            this.chkCompetent.Properties.ReadOnly = true;
            this.chkCompetent.Size = new System.Drawing.Size(88, 18);
            this.chkCompetent.TabIndex = 10;
            // 
            // chkAuthorised
            // 
            this.chkAuthorised.Location = new System.Drawing.Point(355, 219);
            this.chkAuthorised.MenuManager = this.v;
            this.chkAuthorised.Name = "chkAuthorised";
            this.chkAuthorised.Properties.Caption = "Authorised?";
            this.chkAuthorised.Properties.ReadOnly = true;
            this.chkAuthorised.Size = new System.Drawing.Size(88, 18);
            this.chkAuthorised.TabIndex = 11;
            // 
            // labelControl12
            // 
            this.labelControl12.Location = new System.Drawing.Point(48, 221);
            this.labelControl12.Name = "labelControl12";
            this.labelControl12.Size = new System.Drawing.Size(74, 13);
            this.labelControl12.TabIndex = 34;
            this.labelControl12.Text = "Authorised By: ";
            // 
            // txtAuthorisedBy
            // 
            this.txtAuthorisedBy.EditValue = "";
            this.txtAuthorisedBy.Location = new System.Drawing.Point(128, 218);
            this.txtAuthorisedBy.MenuManager = this.v;
            this.txtAuthorisedBy.Name = "txtAuthorisedBy";
            this.txtAuthorisedBy.Properties.ReadOnly = true;
            this.txtAuthorisedBy.Size = new System.Drawing.Size(220, 20);
            this.txtAuthorisedBy.TabIndex = 9;
            // 
            // CRUDTraining
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(498, 435);
            this.ControlBox = false;
            this.Controls.Add(this.chkAuthorised);
            this.Controls.Add(this.labelControl12);
            this.Controls.Add(this.txtAuthorisedBy);
            this.Controls.Add(this.chkCompetent);
            this.Controls.Add(this.btnOpenDoc);
            this.Controls.Add(this.labelControl11);
            this.Controls.Add(this.btnUpload);
            this.Controls.Add(this.xcbDocs);
            this.Controls.Add(this.labelControl10);
            this.Controls.Add(this.dteRenewal);
            this.Controls.Add(this.memoNotes);
            this.Controls.Add(this.xcbSOP);
            this.Controls.Add(this.xcbEmployees);
            this.Controls.Add(this.labelControl9);
            this.Controls.Add(this.labelControl8);
            this.Controls.Add(this.labelControl7);
            this.Controls.Add(this.labelControl6);
            this.Controls.Add(this.labelControl5);
            this.Controls.Add(this.labelControl4);
            this.Controls.Add(this.labelControl3);
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.dateDateCommenced);
            this.Controls.Add(this.dateDateCompleted);
            this.Controls.Add(this.txtTrainingCode);
            this.Controls.Add(this.txtTrainingLevel);
            this.Controls.Add(this.dateAssessmentIssued);
            this.Controls.Add(this.txtAssessor);
            this.MinimizeBox = false;
            this.Name = "CRUDTraining";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Training Details";
            this.Load += new System.EventHandler(this.CRUDTraining_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsTraining)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateDateCommenced.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateDateCommenced.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateDateCompleted.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateDateCompleted.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTrainingCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTrainingLevel.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateAssessmentIssued.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateAssessmentIssued.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAssessor.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEmployees.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoNotes.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSOP.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSOPs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteRenewal.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteRenewal.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDocs.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCompetent.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAuthorised.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAuthorisedBy.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.BindingSource bsTraining;
        private DevExpress.XtraEditors.DateEdit dateDateCommenced;
        private DevExpress.XtraEditors.DateEdit dateDateCompleted;
        private DevExpress.XtraEditors.TextEdit txtTrainingCode;
        private DevExpress.XtraEditors.TextEdit txtTrainingLevel;
        private DevExpress.XtraEditors.DateEdit dateAssessmentIssued;
        private DevExpress.XtraEditors.TextEdit txtAssessor;
        private DevExpress.XtraEditors.MemoEdit memoNotes;
        private DevExpress.XtraEditors.LookUpEdit xcbEmployees;
        private System.Windows.Forms.BindingSource bsEmployees;
        private DevExpress.XtraEditors.LabelControl labelControl9;
        private DevExpress.XtraEditors.LabelControl labelControl8;
        private DevExpress.XtraEditors.LabelControl labelControl7;
        private DevExpress.XtraEditors.LabelControl labelControl6;
        private DevExpress.XtraEditors.LabelControl labelControl5;
        private DevExpress.XtraEditors.LabelControl labelControl4;
        private DevExpress.XtraEditors.LabelControl labelControl3;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private DevExpress.XtraEditors.LookUpEdit xcbSOP;
        private System.Windows.Forms.BindingSource bsSOPs;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        private DevExpress.XtraEditors.LabelControl labelControl10;
        private DevExpress.XtraEditors.DateEdit dteRenewal;
        private DevExpress.XtraEditors.SimpleButton btnOpenDoc;
        private DevExpress.XtraEditors.SimpleButton btnUpload;
        private DevExpress.XtraEditors.LookUpEdit xcbDocs;
        private DevExpress.XtraEditors.LabelControl labelControl11;
        private System.Windows.Forms.BindingSource bsDocs;
        private DevExpress.XtraEditors.CheckEdit chkCompetent;
        private DevExpress.XtraEditors.CheckEdit chkAuthorised;
        private DevExpress.XtraEditors.LabelControl labelControl12;
        private DevExpress.XtraEditors.TextEdit txtAuthorisedBy;

    }
}
