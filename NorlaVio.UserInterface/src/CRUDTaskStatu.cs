/*
 * Shows and edits one task-status record in a form built on BaseCRUD. The constructor stores the
 * record id, the Load handler runs the base LoadForm, and RefreshData fetches the entity by that
 * id and hands it to the binding source. BindDataToControls copies the entity into four editors,
 * and GetDataFromControls copies them back. The save handler calls GetDataFromControls before
 * passing the entity to the business layer. Save and delete write audit entries only when the
 * business layer reports success.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    public class CRUDTaskStatu : NorlaVio.UserInterface.BaseCRUD
    {
        private NorlaVio.BusinessEntities.TaskStatuses _TaskStatu;

        private IContainer components;
        /// <summary>
        /// The designer sets the entity type as the data source, and RefreshData replaces it with
        /// the loaded instance.
        /// </summary>
        private BindingSource bsTaskStatu;
        private DevExpress.XtraEditors.TextEdit txtStatusCode;
        private DevExpress.XtraEditors.TextEdit txtDescription;
        private DevExpress.XtraEditors.CheckEdit chkIsActive;
        private DevExpress.XtraEditors.CheckEdit chkUpdateJobStatus;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        private DevExpress.XtraEditors.LabelControl labelControl2;


        /// <summary>
        /// Reading never yields null. A null backing field is replaced by a new empty entity, which
        /// is kept for later reads, so assigning null is undone on the next read.
        /// </summary>
        public NorlaVio.BusinessEntities.TaskStatuses TaskStatu
        {
            get
            {
                if (this._TaskStatu == null) { this._TaskStatu = new NorlaVio.BusinessEntities.TaskStatuses(); }
                return this._TaskStatu;
            }
            set { this._TaskStatu = value; }
        }

        /// <summary>
        /// The add handler builds a separate form with id 0.
        /// </summary>
        public CRUDTaskStatu(int id)
        {
            InitializeComponent();
            this.RecordID = id;
        }

        /// <summary>
        /// Wired to the form's Load event in InitializeComponent.
        /// </summary>
        private void CRUDTaskStatu_Load(object sender, EventArgs e)
        {
            base.LoadForm();
        }

        public override void RefreshData()
        {
            // If FindByID returns null, the next read of TaskStatu creates an empty entity, so the
            // binding source never receives null.
            TaskStatu = NorlaVio.BusinessLogicLayer.TaskStatus.FindByID(this.RecordID);
            bsTaskStatu.DataSource = TaskStatu;
        }

        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            base.AddRecord();
            
            // This opens a separate modal instance, which is disposed when it closes. This form's
            // record is left unchanged.
            using (CRUDTaskStatu F = new CRUDTaskStatu(0))
            {
                F.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            base.EditRecord();
            // The audit entry is written on entering edit mode, before anything is saved.
            NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("Edit Task Statu: " + TaskStatu.StatusCode);
        }

        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            base.DeleteRecord();
            // Button2 (No) is the default, so pressing Enter does not delete.
            if (DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to delete this Task status?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // The entity is passed as it stands, without GetDataFromControls, so text typed
                // into the editors but not saved is not copied into it first.
                if (NorlaVio.BusinessLogicLayer.TaskStatus.Delete(TaskStatu))
                {
                   // The delete entry logs the description text. Edit and save log the status
                   // code.
                   NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("DELETE Task Status: " + TaskStatu.TaskStatus);
                }
				
				// The form closes after a Yes answer even when Delete returns false. The audit
				// entry is written only when Delete succeeds.
				base.CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Must run before Save so the entity carries the edited values.
            GetDataFromControls();
            // A property cannot be passed by ref, so the entity goes through a local. If Save
            // replaces it, only p sees the new instance, and TaskStatu keeps the old reference.
            NorlaVio.BusinessEntities.TaskStatuses p = TaskStatu;
            // Save takes the entity by ref and may replace it, so the audit reads p.
            if (NorlaVio.BusinessLogicLayer.TaskStatus.Save(ref p))
            {
                NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("Save Task Status: " + p.StatusCode);
            }
            // This runs whether or not Save succeeded.
            base.Save();
        }

        /// <summary>
        /// A new editor must be added here, in BindDataToControls and in GetDataFromControls.
        /// </summary>
        protected override void LockControls(bool boolLock)
        {
            this.txtStatusCode.Properties.ReadOnly = boolLock;
            this.txtDescription.Properties.ReadOnly = boolLock;
            this.chkIsActive.Properties.ReadOnly = boolLock;
            this.chkUpdateJobStatus.Properties.ReadOnly = boolLock;
            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            this.txtStatusCode.Text = this.TaskStatu.StatusCode;
            // The description editor maps to the entity's TaskStatus field, and
            // GetDataFromControls writes it back to that same field.
            this.txtDescription.Text = this.TaskStatu.TaskStatus;
            this.chkIsActive.Checked = this.TaskStatu.IsActive;
            this.chkUpdateJobStatus.Checked = this.TaskStatu.UpdateJobStatus;
            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            this.TaskStatu.StatusCode = this.txtStatusCode.Text;
            this.TaskStatu.TaskStatus = this.txtDescription.Text;
            this.TaskStatu.IsActive = Convert.ToBoolean(this.chkIsActive.Checked);
            this.TaskStatu.UpdateJobStatus = Convert.ToBoolean(this.chkUpdateJobStatus.Checked);
            base.GetDataFromControls();
        }

        protected override void Dispose(bool disposing)
        {
            // components holds only the binding source created with it. The editors live in the
            // Controls collection and are disposed with the form's child controls.
            if (disposing && (this.components != null))
            {
                this.components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Each editor's Properties sits between BeginInit and EndInit, and layout stays suspended
        /// until every control is added. Tab order runs status code, description, active, then
        /// update job status.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsTaskStatu = new System.Windows.Forms.BindingSource(this.components);
            this.txtStatusCode = new DevExpress.XtraEditors.TextEdit();
            this.txtDescription = new DevExpress.XtraEditors.TextEdit();
            this.chkIsActive = new DevExpress.XtraEditors.CheckEdit();
            this.chkUpdateJobStatus = new DevExpress.XtraEditors.CheckEdit();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.bsTaskStatu)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtStatusCode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkIsActive.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkUpdateJobStatus.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsTaskStatu
            // 
            this.bsTaskStatu.DataSource = typeof(NorlaVio.BusinessEntities.TaskStatuses);
            // 
            // txtStatusCode
            // 
            this.txtStatusCode.EditValue = "";
            this.txtStatusCode.Location = new System.Drawing.Point(107, 54);
            this.txtStatusCode.Name = "txtStatusCode";
            this.txtStatusCode.Size = new System.Drawing.Size(124, 20);
            this.txtStatusCode.TabIndex = 0;
            // 
            // txtDescription
            // 
            this.txtDescription.EditValue = "";
            this.txtDescription.Location = new System.Drawing.Point(107, 80);
            this.txtDescription.Name = "txtDescription";
            this.txtDescription.Size = new System.Drawing.Size(226, 20);
            this.txtDescription.TabIndex = 1;
            // 
            // chkIsActive
            // 
            this.chkIsActive.Location = new System.Drawing.Point(33, 106);
            this.chkIsActive.Name = "chkIsActive";
            this.chkIsActive.Properties.Caption = "Active?";
            this.chkIsActive.Size = new System.Drawing.Size(100, 19);
            this.chkIsActive.TabIndex = 2;
            // 
            // chkUpdateJobStatus
            // 
            this.chkUpdateJobStatus.Location = new System.Drawing.Point(139, 106);
            this.chkUpdateJobStatus.Name = "chkUpdateJobStatus";
            this.chkUpdateJobStatus.Properties.Caption = "Update Job Status?";
            this.chkUpdateJobStatus.Size = new System.Drawing.Size(120, 19);
            this.chkUpdateJobStatus.TabIndex = 3;
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(35, 58);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(66, 13);
            this.labelControl1.TabIndex = 9;
            this.labelControl1.Text = "Status Code: ";
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(35, 84);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(60, 13);
            this.labelControl2.TabIndex = 10;
            this.labelControl2.Text = "Description: ";
            // 
            // CRUDTaskStatu
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(356, 152);
            this.ControlBox = false;
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.txtStatusCode);
            this.Controls.Add(this.txtDescription);
            this.Controls.Add(this.chkIsActive);
            this.Controls.Add(this.chkUpdateJobStatus);
            this.Name = "CRUDTaskStatu";
            this.Text = "Task Status Details";
            this.Load += new System.EventHandler(this.CRUDTaskStatu_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsTaskStatu)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtStatusCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkIsActive.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkUpdateJobStatus.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }
    }
}
