/*
 * Shows one risk assessment record for viewing and editing, with lookup combos for its project,
 * job, asset and assessor and a spin editor for its score. The constructor stores the record ID.
 * RefreshData loads that record and the four lookup lists, then hands them to binding sources.
 * BindDataToControls copies the record into the editors, and GetDataFromControls copies the
 * editors back before a save. The ribbon handlers call the matching BaseCRUD step, act on the
 * record through RiskAssessments and write an audit line. LockControls switches every editor
 * between read-only and editable together.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Edit form for one risk assessment that links a date, project, job, asset and assessor;
    /// BaseCRUD drives the add, edit, save and delete flow.
    /// </summary>
    public class CRUDRiskAssessment : BaseCRUD
    {
        #region Variables
        /// <summary>
        /// Backing field for the record being edited; RefreshData replaces it, and every handler
        /// reads it through the property.
        /// </summary>
        private RiskAssessment _RiskAssessment;

        /// <summary>
        /// These lists serve only as data sources for the lookup combos; this form never edits
        /// them.
        /// </summary>
        List<Equipment> assets;
        List<Project> projects;
        List<Job> jobs;
        List<Employee> employees;

        #endregion Variables

        #region Properties
        public RiskAssessment RiskAssessment
        {
            get
            {
                // Lazily creates an empty record, so this property never returns null; if FindByID
                // yields null, the next read gives a fresh blank record instead.
                if (_RiskAssessment == null)
                    _RiskAssessment = new RiskAssessment();

                return _RiskAssessment;
            }
            set
            {
                // A null value is accepted here; the getter then supplies a blank record on the
                // next read.
                _RiskAssessment = value;
            }
        }
        #endregion Properties

        #region Constructor
        public CRUDRiskAssessment(int id)
        {
            InitializeComponent();
            // RefreshData reads this ID to load the record.
            this.ID = id;
        }
        #endregion Constructor

        #region Events
        /// <summary>
        /// Wired to Load in InitializeComponent; LoadForm belongs to BaseCRUD.
        /// </summary>
        private void CRUDRiskAssessment_Load(object sender, EventArgs e)
        {
            LoadForm();
        }
        #endregion Events

        #region Methods

        /// <summary>
        /// The record is loaded and bound first, then each lookup list is attached to its binding
        /// source so the combos can show descriptions for the stored IDs.
        /// </summary>
        public override void RefreshData()
        {
            //Get one
            RiskAssessment = RiskAssessments.FindByID(ID);

            //Get others
            assets = Equipments.Find();
            projects = Projects.Find();
            jobs = Jobs.Find();
            employees = Employees.Find();


            //Bind all to tables
            this.bsRiskAssessment.DataSource = RiskAssessment;
            this.bsJobs.DataSource = jobs;
            this.bsAssets.DataSource = assets;
            this.bsProjects.DataSource = projects;
            this.bsAssessors.DataSource = employees;

        }

        /// <summary>
        /// Runs the base add step first; nothing from the calculator dialog is read back into this
        /// form.
        /// </summary>
        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            base.AddRecord();
            // The calculator opens modally with 0 and is disposed when its dialog closes.
            using (RiskCalculator cr = new RiskCalculator(0))
            {
                cr.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            base.EditRecord();
            // Each action writes an audit entry keyed by the assessment date.
            Utils.UpdateAudit("Edit Risk Assessment: " + RiskAssessment.AssessmentDate);
        }

        /// <summary>
        /// base.DeleteRecord runs before the confirmation, so it happens even when the user answers
        /// No.
        /// </summary>
        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            base.DeleteRecord();

            // Button2 makes "No" the default, so pressing Enter does not delete.
            if (XtraMessageBox.Show("Are you sure you want to delete this Risk Assessment?", "Are you sure",MessageBoxButtons.YesNo,MessageBoxIcon.Question,MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                RiskAssessments.Delete(RiskAssessment);
                // The audit text is read from the in-memory object, which still holds its date
                // after the delete.
                Utils.UpdateAudit("Delete Risk Assessment: " + RiskAssessment.AssessmentDate);

                // Reached only after a confirmed delete; answering No leaves the form open.
                base.CloseForm();
            }
        }

        /// <summary>
        /// GetDataFromControls must run before Save, or the values bound when the record was loaded
        /// would be saved instead of the user's edits.
        /// </summary>
        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            //Get data from controls
            GetDataFromControls();

            //Save data
            RiskAssessment riskAssessment = RiskAssessment;
            // Save takes the record by reference, so it may hand back a different instance; the
            // audit entry is written only when Save returns true, but base.Save runs either way.
            if (RiskAssessments.Save(ref riskAssessment))
            {
                // The date comes from the RiskAssessment property, not from the local
                // riskAssessment, so if Save swapped the instance the audit still uses the record
                // held before the call.
                Utils.UpdateAudit("Save Risk Assessment: " + RiskAssessment.AssessmentDate);
            }

            // Saved
            base.Save();
        }

        /// <summary>
        /// The designer starts every editor read-only; this toggles them together when editing
        /// begins or ends.
        /// </summary>
        protected override void LockControls(bool boolLock)
        {
            dateAssessmentDate.Properties.ReadOnly = boolLock;
            xcbProjects.Properties.ReadOnly = boolLock;
            xcbJobs.Properties.ReadOnly = boolLock;
            xcbAssets.Properties.ReadOnly = boolLock;
            xcbAssessors.Properties.ReadOnly = boolLock;
            
            spinRiskRating.Properties.ReadOnly = boolLock;

            // The base lock is applied only after this form's editors have been set.
            base.LockControls(boolLock);
        }

        /// <summary>
        /// Copies one field into each editor; GetDataFromControls does the reverse, and the two
        /// must cover the same fields.
        /// </summary>
        protected override void BindDataToControls()
        {
            //Bind each control to the appropriate property
            dateAssessmentDate.EditValue = RiskAssessment.AssessmentDate;
            // These values match against each lookup's ValueMember "ID"; an ID with no matching
            // row shows as blank because NullText is empty.
            xcbProjects.EditValue = RiskAssessment.ProjectID;
            xcbJobs.EditValue = RiskAssessment.JobID;
            xcbAssets.EditValue = RiskAssessment.AssetID;
            xcbAssessors.EditValue = RiskAssessment.AssessorID;
            // The spin editor has IsFloatValue false and mask N00, so the score shows with no
            // decimal places.
            spinRiskRating.EditValue = RiskAssessment.RiskScore;

            base.BindDataToControls();
        }

        /// <summary>
        /// A null date EditValue becomes DateTime.MinValue through Convert.ToDateTime rather than
        /// throwing.
        /// </summary>
        protected override void GetDataFromControls()
        {
            //Get data from control and assign it to the respected property
            RiskAssessment.AssessmentDate = Convert.ToDateTime(dateAssessmentDate.EditValue);
            // Convert.ToInt32 turns a null EditValue into 0, so an empty lookup is stored as ID 0
            // rather than failing.
            RiskAssessment.ProjectID = Convert.ToInt32(xcbProjects.EditValue);
            RiskAssessment.JobID = Convert.ToInt32(xcbJobs.EditValue);
            RiskAssessment.AssetID = Convert.ToInt32(xcbAssets.EditValue);
            RiskAssessment.AssessorID = Convert.ToInt32(xcbAssessors.EditValue);
            // An empty spin editor is stored as a score of 0.
            RiskAssessment.RiskScore = Convert.ToDecimal(spinRiskRating.EditValue);

            base.GetDataFromControls();
        }

        #endregion Methods

        #region Designer generated code
        /// <summary>
        /// Disposing the container also disposes every binding source created with it in
        /// InitializeComponent.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Every editor starts read-only, and each lookup starts with an EditValue of 1 until
        /// BindDataToControls overwrites it. Each lookup's ID column is hidden while still serving
        /// as ValueMember. The assessor lookup filters as the user types and sorts by its AKA
        /// column.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsRiskAssessment = new System.Windows.Forms.BindingSource(this.components);
            this.dateAssessmentDate = new DevExpress.XtraEditors.DateEdit();
            this.spinRiskRating = new DevExpress.XtraEditors.SpinEdit();
            this.lblAssessmentDate = new DevExpress.XtraEditors.LabelControl();
            this.lblProjectID = new DevExpress.XtraEditors.LabelControl();
            this.lblJobID = new DevExpress.XtraEditors.LabelControl();
            this.lblAssetID = new DevExpress.XtraEditors.LabelControl();
            this.lblRiskRating = new DevExpress.XtraEditors.LabelControl();
            this.xcbProjects = new DevExpress.XtraEditors.LookUpEdit();
            this.bsProjects = new System.Windows.Forms.BindingSource(this.components);
            this.xcbJobs = new DevExpress.XtraEditors.LookUpEdit();
            this.bsJobs = new System.Windows.Forms.BindingSource(this.components);
            this.xcbAssets = new DevExpress.XtraEditors.LookUpEdit();
            this.bsAssets = new System.Windows.Forms.BindingSource(this.components);
            this.xcbAssessors = new DevExpress.XtraEditors.LookUpEdit();
            this.labelControl13 = new DevExpress.XtraEditors.LabelControl();
            this.bsAssessors = new System.Windows.Forms.BindingSource(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.bsRiskAssessment)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateAssessmentDate.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateAssessmentDate.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinRiskRating.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbProjects.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjects)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbJobs.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbAssets.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsAssets)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbAssessors.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsAssessors)).BeginInit();
            this.SuspendLayout();
            // 
            // bsRiskAssessment
            // 
            this.bsRiskAssessment.DataSource = typeof(NorlaVio.BusinessEntities.RiskAssessment);
            // 
            // dateAssessmentDate
            // 
            this.dateAssessmentDate.EditValue = null;
            this.dateAssessmentDate.Location = new System.Drawing.Point(115, 45);
            this.dateAssessmentDate.Name = "dateAssessmentDate";
            this.dateAssessmentDate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dateAssessmentDate.Properties.ReadOnly = true;
            this.dateAssessmentDate.Properties.VistaTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dateAssessmentDate.Size = new System.Drawing.Size(100, 20);
            this.dateAssessmentDate.TabIndex = 0;
            // 
            // spinRiskRating
            // 
            this.spinRiskRating.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinRiskRating.Location = new System.Drawing.Point(115, 171);
            this.spinRiskRating.Name = "spinRiskRating";
            this.spinRiskRating.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinRiskRating.Properties.IsFloatValue = false;
            this.spinRiskRating.Properties.Mask.EditMask = "N00";
            this.spinRiskRating.Properties.ReadOnly = true;
            this.spinRiskRating.Size = new System.Drawing.Size(60, 20);
            this.spinRiskRating.TabIndex = 5;
            // 
            // lblAssessmentDate
            // 
            this.lblAssessmentDate.Location = new System.Drawing.Point(20, 48);
            this.lblAssessmentDate.Name = "lblAssessmentDate";
            this.lblAssessmentDate.Size = new System.Drawing.Size(90, 13);
            this.lblAssessmentDate.TabIndex = 2;
            this.lblAssessmentDate.Text = "Assessment Date: ";
            // 
            // lblProjectID
            // 
            this.lblProjectID.Location = new System.Drawing.Point(69, 73);
            this.lblProjectID.Name = "lblProjectID";
            this.lblProjectID.Size = new System.Drawing.Size(41, 13);
            this.lblProjectID.TabIndex = 3;
            this.lblProjectID.Text = "Project: ";
            // 
            // lblJobID
            // 
            this.lblJobID.Location = new System.Drawing.Point(86, 98);
            this.lblJobID.Name = "lblJobID";
            this.lblJobID.Size = new System.Drawing.Size(24, 13);
            this.lblJobID.TabIndex = 4;
            this.lblJobID.Text = "Job: ";
            // 
            // lblAssetID
            // 
            this.lblAssetID.Location = new System.Drawing.Point(76, 123);
            this.lblAssetID.Name = "lblAssetID";
            this.lblAssetID.Size = new System.Drawing.Size(34, 13);
            this.lblAssetID.TabIndex = 5;
            this.lblAssetID.Text = "Asset: ";
            // 
            // lblRiskRating
            // 
            this.lblRiskRating.Location = new System.Drawing.Point(50, 174);
            this.lblRiskRating.Name = "lblRiskRating";
            this.lblRiskRating.Size = new System.Drawing.Size(60, 13);
            this.lblRiskRating.TabIndex = 6;
            this.lblRiskRating.Text = "Risk Rating: ";
            // 
            // xcbProjects
            // 
            this.xcbProjects.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbProjects.Location = new System.Drawing.Point(115, 70);
            this.xcbProjects.Name = "xcbProjects";
            this.xcbProjects.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbProjects.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ProjectNum", "Project Num", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("DateRaised", "Date Raised", 75, DevExpress.Utils.FormatType.DateTime, "d/MM/yyyy", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbProjects.Properties.DataSource = this.bsProjects;
            this.xcbProjects.Properties.DisplayMember = "Description";
            this.xcbProjects.Properties.DropDownRows = 20;
            this.xcbProjects.Properties.NullText = "";
            this.xcbProjects.Properties.PopupWidth = 300;
            this.xcbProjects.Properties.ReadOnly = true;
            this.xcbProjects.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbProjects.Properties.ValueMember = "ID";
            this.xcbProjects.Size = new System.Drawing.Size(232, 20);
            this.xcbProjects.TabIndex = 1;
            // 
            // bsProjects
            // 
            this.bsProjects.DataSource = typeof(NorlaVio.BusinessEntities.Project);
            // 
            // xcbJobs
            // 
            this.xcbJobs.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbJobs.Location = new System.Drawing.Point(115, 95);
            this.xcbJobs.Name = "xcbJobs";
            this.xcbJobs.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbJobs.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("JobNum", "Job Num", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Descrip", "Descrip", 225, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbJobs.Properties.DataSource = this.bsJobs;
            this.xcbJobs.Properties.DisplayMember = "Descrip";
            this.xcbJobs.Properties.DropDownRows = 20;
            this.xcbJobs.Properties.NullText = "";
            this.xcbJobs.Properties.PopupWidth = 300;
            this.xcbJobs.Properties.ReadOnly = true;
            this.xcbJobs.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbJobs.Properties.ValueMember = "ID";
            this.xcbJobs.Size = new System.Drawing.Size(232, 20);
            this.xcbJobs.TabIndex = 2;
            // 
            // bsJobs
            // 
            this.bsJobs.DataSource = typeof(NorlaVio.BusinessEntities.Job);
            // 
            // xcbAssets
            // 
            this.xcbAssets.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbAssets.Location = new System.Drawing.Point(115, 120);
            this.xcbAssets.Name = "xcbAssets";
            this.xcbAssets.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbAssets.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("PlantID", "Plant ID", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Descrip", "Descrip", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Brand", "Brand", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Model", "Model", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Active", "Active", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("LastContact", "Last Contact", 75, DevExpress.Utils.FormatType.DateTime, "d/MM/yyyy", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("NextContact", "Next Contact", 75, DevExpress.Utils.FormatType.DateTime, "d/MM/yyyy", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbAssets.Properties.DataSource = this.bsAssets;
            this.xcbAssets.Properties.DisplayMember = "Descrip";
            this.xcbAssets.Properties.NullText = "";
            this.xcbAssets.Properties.PopupWidth = 550;
            this.xcbAssets.Properties.ReadOnly = true;
            this.xcbAssets.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbAssets.Properties.ValueMember = "ID";
            this.xcbAssets.Size = new System.Drawing.Size(232, 20);
            this.xcbAssets.TabIndex = 3;
            // 
            // bsAssets
            // 
            this.bsAssets.DataSource = typeof(NorlaVio.BusinessEntities.Equipment);
            // 
            // xcbAssessors
            // 
            this.xcbAssessors.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbAssessors.Location = new System.Drawing.Point(115, 145);
            this.xcbAssessors.Name = "xcbAssessors";
            this.xcbAssessors.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
            this.xcbAssessors.Properties.Appearance.Options.UseFont = true;
            this.xcbAssessors.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbAssessors.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", 150, "Name"),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Surname", 75, "Surname"),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("FirstNames", 75, "First Name")});
            this.xcbAssessors.Properties.DataSource = this.bsAssessors;
            this.xcbAssessors.Properties.DisplayMember = "AKA";
            this.xcbAssessors.Properties.DropDownRows = 20;
            this.xcbAssessors.Properties.NullText = "";
            this.xcbAssessors.Properties.PopupWidth = 300;
            this.xcbAssessors.Properties.ReadOnly = true;
            this.xcbAssessors.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoFilter;
            this.xcbAssessors.Properties.SortColumnIndex = 1;
            this.xcbAssessors.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbAssessors.Properties.ValueMember = "ID";
            this.xcbAssessors.Size = new System.Drawing.Size(184, 22);
            this.xcbAssessors.TabIndex = 4;
            // 
            // labelControl13
            // 
            this.labelControl13.Location = new System.Drawing.Point(60, 150);
            this.labelControl13.Name = "labelControl13";
            this.labelControl13.Size = new System.Drawing.Size(50, 13);
            this.labelControl13.TabIndex = 15;
            this.labelControl13.Text = "Assessor: ";
            // 
            // bsAssessors
            // 
            this.bsAssessors.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // 
            // CRUDRiskAssessment
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(392, 205);
            this.ControlBox = false;
            this.Controls.Add(this.xcbAssessors);
            this.Controls.Add(this.labelControl13);
            this.Controls.Add(this.dateAssessmentDate);
            this.Controls.Add(this.lblAssessmentDate);
            this.Controls.Add(this.lblProjectID);
            this.Controls.Add(this.lblJobID);
            this.Controls.Add(this.lblAssetID);
            this.Controls.Add(this.spinRiskRating);
            this.Controls.Add(this.lblRiskRating);
            this.Controls.Add(this.xcbProjects);
            this.Controls.Add(this.xcbJobs);
            this.Controls.Add(this.xcbAssets);
            this.Name = "CRUDRiskAssessment";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Risk Assessment Details";
            this.Load += new System.EventHandler(this.CRUDRiskAssessment_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsRiskAssessment)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateAssessmentDate.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateAssessmentDate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinRiskRating.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbProjects.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjects)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbJobs.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbAssets.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsAssets)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbAssessors.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsAssessors)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }
        #endregion

        #region Variables
        /// <summary>
        /// RefreshData sets this to the current record; no editor here uses it as its DataSource.
        /// </summary>
        private BindingSource bsRiskAssessment;
        private DevExpress.XtraEditors.DateEdit dateAssessmentDate;
        private DevExpress.XtraEditors.SpinEdit spinRiskRating;
        private DevExpress.XtraEditors.LabelControl lblAssessmentDate;
        private DevExpress.XtraEditors.LabelControl lblProjectID;
        private DevExpress.XtraEditors.LabelControl lblJobID;
        private DevExpress.XtraEditors.LabelControl lblAssetID;
        private DevExpress.XtraEditors.LabelControl lblRiskRating;

        private System.ComponentModel.IContainer components;
        private LookUpEdit xcbProjects;
        private LookUpEdit xcbJobs;
        private LookUpEdit xcbAssets;
        private BindingSource bsProjects;
        private BindingSource bsJobs;
        private BindingSource bsAssets;
        /// <summary>
        /// Unlike the other combos, this one uses a 10-point Tahoma font, which is why it is 22
        /// pixels high.
        /// </summary>
        private DevExpress.XtraEditors.LookUpEdit xcbAssessors;
        private DevExpress.XtraEditors.LabelControl labelControl13;
        private BindingSource bsAssessors;
        #endregion Variables
    }
}
