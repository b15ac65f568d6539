/*
 * Shows and edits one job category record in a dialog built on BaseCRUD. RefreshData loads the
 * category by ID and the full job type list into two binding sources. BindDataToControls copies
 * the description and job type into the editors, and GetDataFromControls copies them back before
 * saving. The editors start read-only until the edit button unlocks them. Edit, save and delete
 * each write an audit entry that names the category's description.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

using NorlaVio.BusinessEntities;

using DevExpress.XtraBars;
using DevExpress.XtraWizard;

namespace NorlaVio.UserInterface
{
    public class CRUDJobCategory : BaseCRUD
    {
        #region Properties

        private JobCategory _JobCategory;
        /// <summary>
        /// When the field is null, the getter creates an empty JobCategory, so it returns an object
        /// even before anything is loaded or after null is assigned.
        /// </summary>
        public JobCategory JobCategory
        {
            get
            {
                if (_JobCategory == null)
                {
                    _JobCategory = new JobCategory();
                }

                return _JobCategory;
            }
            set { _JobCategory = value; }
        }

        #region Optimization

        /// <summary>
        /// Rows for the job type lookup, reloaded on every RefreshData.
        /// </summary>
        private List<JobType> jobTypes;
     
        #endregion

        #endregion

        private IContainer components;
        private BindingSource bsJobCategory;
        private DevExpress.XtraEditors.TextEdit txtDescription;
        private DevExpress.XtraEditors.LabelControl lblDescription;
        private DevExpress.XtraEditors.LabelControl lblJobType;
        private DevExpress.XtraEditors.LookUpEdit xcbJobTypes;
        private BindingSource bsJobTypes;


        public CRUDJobCategory(Int32 id)
        {
            InitializeComponent();

            this.ID = id;
        }

        private void CRUDJobCategory_Load(object sender, EventArgs e)
        {
            LoadForm();
        }

        public override void RefreshData()
        {
            // Both sources are loaded together so the lookup can match JobType against each row's
            // ID (ValueMember) and display its Description.
            JobCategory = BusinessLogicLayer.JobCategorys.FindByID(this.ID);
            jobTypes = BusinessLogicLayer.JobTypes.Find();

            bsJobCategory.DataSource = JobCategory;
            bsJobTypes.DataSource = jobTypes;
        }

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsJobCategory = new System.Windows.Forms.BindingSource(this.components);
            this.txtDescription = new DevExpress.XtraEditors.TextEdit();
            this.lblDescription = new DevExpress.XtraEditors.LabelControl();
            this.lblJobType = new DevExpress.XtraEditors.LabelControl();
            this.xcbJobTypes = new DevExpress.XtraEditors.LookUpEdit();
            this.bsJobTypes = new System.Windows.Forms.BindingSource(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.bsJobCategory)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbJobTypes.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobTypes)).BeginInit();
            this.SuspendLayout();
            // 
            // txtDescription
            // 
            this.txtDescription.EditValue = "Description";
            this.txtDescription.Location = new System.Drawing.Point(84, 45);
            this.txtDescription.MenuManager = this.barManager;
            this.txtDescription.Name = "txtDescription";
            this.txtDescription.Properties.ReadOnly = true;
            this.txtDescription.Size = new System.Drawing.Size(256, 20);
            this.txtDescription.TabIndex = 1;
            // 
            // lblDescription
            // 
            this.lblDescription.Location = new System.Drawing.Point(20, 48);
            this.lblDescription.Name = "lblDescription";
            this.lblDescription.Size = new System.Drawing.Size(60, 13);
            this.lblDescription.TabIndex = 2;
            this.lblDescription.Text = "Description: ";
            // 
            // lblJobType
            // 
            this.lblJobType.Location = new System.Drawing.Point(29, 73);
            this.lblJobType.Name = "lblJobType";
            this.lblJobType.Size = new System.Drawing.Size(51, 13);
            this.lblJobType.TabIndex = 3;
            this.lblJobType.Text = "Job Type: ";
            // 
            // xcbJobTypes
            // 
            this.xcbJobTypes.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbJobTypes.Location = new System.Drawing.Point(84, 70);
            this.xcbJobTypes.MenuManager = this.barManager;
            this.xcbJobTypes.Name = "xcbJobTypes";
            this.xcbJobTypes.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbJobTypes.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Job Type", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbJobTypes.Properties.DataSource = this.bsJobTypes;
            this.xcbJobTypes.Properties.DisplayMember = "Description";
            this.xcbJobTypes.Properties.NullText = "";
            this.xcbJobTypes.Properties.ReadOnly = true;
            this.xcbJobTypes.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbJobTypes.Properties.ValueMember = "ID";
            this.xcbJobTypes.Size = new System.Drawing.Size(184, 20);
            this.xcbJobTypes.TabIndex = 2;
            // 
            // bsJobTypes
            // 
            this.bsJobTypes.DataSource = typeof(NorlaVio.BusinessEntities.JobCategory);
            // 
            // CRUDJobCategory
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(393, 125);
            this.ControlBox = false;
            this.Controls.Add(this.txtDescription);
            this.Controls.Add(this.lblDescription);
            this.Controls.Add(this.lblJobType);
            this.Controls.Add(this.xcbJobTypes);
            this.Name = "CRUDJobCategory";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Job Category Details";
            this.Load += new System.EventHandler(this.CRUDJobCategory_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsJobCategory)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbJobTypes.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobTypes)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #region Actions

        protected override void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            base.AddRecord();

            // Adding opens a separate modal instance with ID 0 instead of reusing this form; the
            // using block disposes it once the dialog closes.
            using (CRUDJobCategory pop = new CRUDJobCategory(0))
            {
                pop.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
        {
            base.EditRecord();
            this.LockControls(false);

            BusinessLogicLayer.Utils.UpdateAudit("Edit Job Category: " + JobCategory.Description);
        }

        protected override void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            base.DeleteRecord();

            // The default button is No (Button2), so pressing Enter does not delete; the delete,
            // audit and close steps run only on Yes.
            if (DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to delete this Job Category?",
                "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                BusinessLogicLayer.JobCategorys.Delete(JobCategory);

                BusinessLogicLayer.Utils.UpdateAudit("Delete Job Category: " + JobCategory.Description);

                base.CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, ItemClickEventArgs e)
        {
            this.GetDataFromControls();

            // A property cannot be passed by ref, so the object goes through a local variable.
            JobCategory groupData = JobCategory;

            BusinessLogicLayer.JobCategorys.Save(ref groupData);
            
            BusinessLogicLayer.Utils.UpdateAudit("Save Job Category: " + JobCategory.Description);

            base.Save();
        }

        #endregion

        #region Controls Manipulation

        /// <summary>
        /// True makes both editors read-only and false makes them editable.
        /// </summary>
        protected override void LockControls(Boolean boolLock)
        {
            this.txtDescription.Properties.ReadOnly = boolLock;
            this.xcbJobTypes.Properties.ReadOnly = boolLock;
            
            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            this.txtDescription.Text = JobCategory.Description;
            // Giving EditValue the JobType integer selects the lookup row whose ID matches it.
            this.xcbJobTypes.EditValue = JobCategory.JobType;

            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            JobCategory.Description = this.txtDescription.Text;
            // A null EditValue converts to 0, and the designer's decimal 1 converts to 1.
            JobCategory.JobType = Convert.ToInt32(this.xcbJobTypes.EditValue);
            
            base.GetDataFromControls();
        }

        #endregion

        #region Dispose

        /// <summary>
        /// Disposes the designer container, which owns both binding sources.
        /// </summary>
        protected override void Dispose(bool disposing)
		{
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
		}

        #endregion 
    }
}
