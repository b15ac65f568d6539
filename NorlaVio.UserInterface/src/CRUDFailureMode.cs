/*
 * Shows and edits one failure mode, with its code and description, on top of BaseCRUD. The
 * constructor stores the record ID, loading the form calls LoadForm, and RefreshData fetches the
 * record by that ID and binds it. Edit unlocks the two text boxes. Save copies the text into the
 * entity, saves it through the business layer, logs an audit entry and calls the base Save. Delete
 * asks for confirmation, deletes the record, logs on success and closes the form.
 */
#region

using System;
using System.Windows.Forms;
using NorlaVio.BusinessEntities;

#endregion


namespace NorlaVio.UserInterface
{
    public partial class CRUDFailureMode : BaseCRUD
    {
        #region Private data members

        /// <summary>
        /// The getter never returns null: on first read, or after null is assigned, it creates an
        /// empty FailureMode.
        /// </summary>
        private FailureMode _FailureMode;

        #endregion


        #region Properties

        public FailureMode FailureMode
        {
            get
            {
                if (_FailureMode == null)
                {
                    _FailureMode = new FailureMode();
                }
                return _FailureMode;
            }

            set { _FailureMode = value; }
        }

        #endregion


        #region Constructor

        public CRUDFailureMode(int id)
        {
            InitializeComponent();
            // RefreshData reads this inherited ID to choose the record to load.
            intID = id;
        }

        #endregion

        #region Form Events

        protected void CRUDFailureMode_Load(object sender, EventArgs e)
        {
            LoadForm();
        }

        #endregion

        #region OverRide Methods

        public override void RefreshData()
        {
            // If FindByID yields null, the getter on the next line substitutes an empty
            // FailureMode, so the binding source always gets an object.
            FailureMode = BusinessLogicLayer.FailureModes.FindByID(intID);
            bsFailureMode.DataSource = FailureMode;
        }

        #region Record Management

        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            AddRecord();
            // A second instance is opened as a modal dialog with ID 0, and this form stays open
            // beneath it until that dialog closes.
            using (var aFrm = new CRUDFailureMode(0))
            {
                aFrm.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            EditRecord();
            LockControls(false);

            // The audit entry is recorded when editing begins, not when it is saved.
            BusinessLogicLayer.Utils.UpdateAudit("Edit Failure Mode: " + FailureMode.Description);
        }

        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            DeleteRecord();

            // Button2 makes No the default, so pressing Enter does not delete.
            if (DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to delete this Failure Mode?",
                                                           "Are you sure", MessageBoxButtons.YesNo,
                                                           MessageBoxIcon.Question,
                                                           MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                if (BusinessLogicLayer.FailureModes.Delete(FailureMode))
                {
                    BusinessLogicLayer.Utils.UpdateAudit("Delete Failure Mode: " + FailureMode.Description);
                }

                // The form closes only after Yes; on No it stays open with the record unchanged.
                CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            GetDataFromControls();
            // A property cannot be passed by ref, so the reference is copied into a local first.
            FailureMode Item = FailureMode;
            BusinessLogicLayer.FailureModes.Save(ref Item);

            BusinessLogicLayer.Utils.UpdateAudit("Save Failure Mode: " + FailureMode.Description);
            Save();
        }

        #endregion

        #region Methods

        /// <summary>
        /// The designer starts both text boxes read-only; this method toggles them before the base
        /// handles its own controls.
        /// </summary>
        protected override void LockControls(bool boolLock)
        {
            txtFailureCode.Properties.ReadOnly = boolLock;
            txtDescription.Properties.ReadOnly = boolLock;

            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            // This mirrors GetDataFromControls field for field, so a field added to one method
            // needs adding to the other.
            txtFailureCode.Text = FailureMode.FailureCode;
            txtDescription.Text = FailureMode.Description;

            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            FailureMode.FailureCode = txtFailureCode.Text;
            FailureMode.Description = txtDescription.Text;

            base.GetDataFromControls();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #endregion

        #endregion
    }
}
