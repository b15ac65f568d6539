/*
 * Edits one job cause record in a form derived from BaseCRUD. The constructor stores the requested
 * id, and loading hands off to LoadForm. RefreshData fetches the entity by that id and points the
 * binding source at it. BindDataToControls and GetDataFromControls copy CauseCode and Description
 * between the entity and the two text boxes, and LockControls toggles whether those boxes can be
 * typed in. The add, delete, edit and save toolbar handlers each call the matching base step. Add
 * and edit first check the EditJobCauseResponses permission, and edit, delete and save also write
 * an audit entry.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using NorlaVio.Presentation.PE;
using NorlaVio.Presentation.PL;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using DevExpress.XtraEditors;

namespace NorlaVio.UserInterface
{
    public partial class CRUDJobCause : BaseCRUD
    {
        private NorlaVio.BusinessEntities.JobCauses _JobCause;

        /// <summary>
        /// Never returns null: the first read, or a read after null was assigned, creates an empty
        /// JobCauses, so the bind and read-back methods can run before any record is loaded.
        /// </summary>
        public NorlaVio.BusinessEntities.JobCauses JobCause
        {
            get
            {
                if (_JobCause == null)
                {
                    _JobCause = new NorlaVio.BusinessEntities.JobCauses();
                }
                return _JobCause;
            }
            set { _JobCause = value; }
        }

        
        public CRUDJobCause(Int32 id)
            : base()
        {
            InitializeComponent();

            // The id is kept in u, which RefreshData passes to FindByID.
            this.u = id;
        }

        #region "Events"

        private void CRUDJobCause_Load(object sender, EventArgs e)
        {
            LoadForm();
        }


        #endregion


        #region Methods

        public override void RefreshData()
        {
            // If FindByID gives back null, the setter stores it and the getter on the next line
            // supplies a new empty entity, so the binding source never receives null.
            JobCause = NorlaVio.BusinessLogicLayer.JobCauses.FindByID(u);
            bsJobCause.DataSource = JobCause;
        }

        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            AddRecord();

            // AddRecord runs before this check, so it happens whether or not the user holds
            // EditJobCauseResponses; a user without that permission gets a message and this form
            // is closed.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.EditJobCauseResponses))
            {
                // A separate instance built with id 0 is shown modally, and the using block
                // disposes it once the dialog closes.
                using (CRUDJobCause f = new CRUDJobCause(0))
                {
                    f.ShowDialog();
                }
            }
            else
            {
                XtraMessageBox.Show(string.Format("You do not have permission to do this.{0}Please contact your system administrator",Environment.NewLine), "Small problem");
                CloseForm();
            }
        }

        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.EditJobCauseResponses))
            {
                EditRecord();
                // Passing false clears ReadOnly on both text boxes so the loaded values can be
                // changed.
                LockControls(false);
                Utils.UpdateAudit("Edit Job Category: " + JobCause.Description);
            }
            else
            {
                XtraMessageBox.Show(string.Format("You do not have permission to do this.{0}Please contact your system administrator", Environment.NewLine), "Small problem");
            }
        }

        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // DeleteRecord is called before the prompt, so it runs even when the user answers No.
            DeleteRecord();
            // Button2 is the default, so pressing Enter answers No.
            if (XtraMessageBox.Show
            (
                          "Are you sure you want to delete this Job Cause?",
                          "Are you sure",
                          MessageBoxButtons.YesNo,
                          MessageBoxIcon.Question,
                          MessageBoxDefaultButton.Button2
            ) == DialogResult.Yes)
            {

                NorlaVio.BusinessLogicLayer.JobCauses.Delete(JobCause);
                // The audit text is built from the in-memory entity after the delete call, and the
                // form closes only on a Yes answer.
                Utils.UpdateAudit("Delete Job Cause: " + JobCause.Description);
                CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // The controls are copied into JobCause first so the save sees the user's edits.
            GetDataFromControls();

            // A property cannot be passed by ref, so the entity goes through a local.
            NorlaVio.BusinessEntities.JobCauses q = JobCause;

            NorlaVio.BusinessLogicLayer.JobCauses.Save(ref q);
            Utils.UpdateAudit("Save Job Cause " + JobCause.Description);
            Save();
        }

        protected override void LockControls(Boolean boolLock)
        {
            // True makes both boxes read-only and false makes them editable; the base override is
            // called afterwards.
            txtCauseCode.Properties.ReadOnly = boolLock;
            txtJobCause.Properties.ReadOnly = boolLock;
            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            // This mirrors GetDataFromControls, moving the same two fields in the other direction.
            txtCauseCode.Text = JobCause.CauseCode;
            txtJobCause.Text = JobCause.Description;

            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            JobCause.CauseCode = txtCauseCode.Text;
            JobCause.Description = txtJobCause.Text;

            base.GetDataFromControls();
        }
        #endregion
    }
}
