/*
 * Shows one quote status record in a form and lets the user add, edit, delete and save it through
 * the inherited toolbar handlers. The id given to the constructor is kept in u, and RefreshData
 * loads that record from the business logic layer and binds it to bsQuoteStatus.
 * BindDataToControls and GetDataFromControls copy the nine editor values between the entity and
 * the controls in both directions. Each save, edit or delete also writes an audit line that names
 * the status description.
 */
using System;
using System.Windows.Forms;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    public partial class CRUDQuoteStatus : BaseCRUD
    {
        private BusinessEntities.QuoteStatus _QuoteStatus;
        public BusinessEntities.QuoteStatus QuoteStatus
        { 
            // Lazy getter: it never returns null, so code below can read fields without checks.
            get
            {
                // After btnClose sets the field to null, the next read creates a new empty entity
                // here.
                if (_QuoteStatus == null)
                {
                    _QuoteStatus = new BusinessEntities.QuoteStatus();
                }
                return _QuoteStatus;
            }
            set { _QuoteStatus = value; }
        }

        public CRUDQuoteStatus(int id)
        {
            InitializeComponent();
            // RefreshData later passes this id to FindByID.
            this.u = id;
        }

        private void CRUDQuoteStatus_Load(object sender, EventArgs e)
        {
            LoadForm();
        }

        public override void RefreshData()
        {
            QuoteStatus = BusinessLogicLayer.QuoteStatus.FindByID(u);
            // This line reads through the getter, so if FindByID returned null, an empty
            // QuoteStatus is bound instead of null.
            bsQuoteStatus.DataSource = QuoteStatus;
        }

        #region Add, Edit, Delete, Save
        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            AddRecord();
            // Id 0 opens a second form of this type as a modal dialog, and the using block
            // disposes it once the dialog closes.
            using (CRUDQuoteStatus aCRUDQuoteStatus = new CRUDQuoteStatus(0))
            {
                aCRUDQuoteStatus.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            EditRecord();
            // The designer starts every editor read-only, so editing needs this call to unlock
            // them.
            LockControls(false);
            Utils.UpdateAudit("Edit Quote Status: " + QuoteStatus.Description);
        }

        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            DeleteRecord();
            // Button2 makes "No" the default, so pressing Enter does not delete.
            if (MessageBox.Show(
                "Are you sure you want to delete this Quote Status?",
                "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // Delete, audit and close run only when the user confirms; any other answer leaves
                // the record and the form as they are.
                BusinessLogicLayer.QuoteStatus.Delete(QuoteStatus);
                Utils.UpdateAudit("Delete Quote Status: " + QuoteStatus.Description);
                CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Controls are copied into the entity first, so the save sees the user's edits.
            GetDataFromControls();
            // A property can't be passed by ref, so the entity goes through this local variable.
            BusinessEntities.QuoteStatus aQuoteStatus = QuoteStatus;
            BusinessLogicLayer.QuoteStatus.Save(ref aQuoteStatus);
            Utils.UpdateAudit("Save Quote Status: " + QuoteStatus.Description);
            Save();
        }

        protected override void btnClose_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            QuoteStatus = null;
            CloseForm();
        }
        #endregion

        #region Form events
        /// <summary>
        /// True makes all nine editors read-only and false unlocks them, before the base class does
        /// its own locking.
        /// </summary>
        protected override void LockControls(bool boolLock)
        {
            spinID.Properties.ReadOnly = boolLock;
            txtStatusCode.Properties.ReadOnly = boolLock;
            txtDescription.Properties.ReadOnly = boolLock;
            chkIsActive.Properties.ReadOnly = boolLock;
            chkOpenQuotesList.Properties.ReadOnly = boolLock;
            ceBackColor1.Properties.ReadOnly = boolLock;
            ceBackColor2.Properties.ReadOnly = boolLock;
            ceForeColor.Properties.ReadOnly = boolLock;
            feFont.Properties.ReadOnly = boolLock;
            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            spinID.EditValue = QuoteStatus.ID;
            txtStatusCode.Text = QuoteStatus.StatusCode;
            txtDescription.Text = QuoteStatus.Description;
            chkIsActive.Checked = QuoteStatus.IsActive;
            chkOpenQuotesList.Checked = QuoteStatus.OpenQuotesList;
            ceBackColor1.Text = QuoteStatus.BackColor1;
            ceBackColor2.Text = QuoteStatus.BackColor2;
            ceForeColor.Text = QuoteStatus.ForeColor;
            feFont.Text = QuoteStatus.Font;
     
            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            // SpinEdit holds a decimal, so it is converted to int here, for example 1m becomes 1.
            QuoteStatus.ID = Convert.ToInt32(spinID.EditValue);
            QuoteStatus.StatusCode = txtStatusCode.Text;
            QuoteStatus.Description = txtDescription.Text;
            QuoteStatus.IsActive = Convert.ToBoolean(chkIsActive.Checked);
            QuoteStatus.OpenQuotesList = Convert.ToBoolean(chkOpenQuotesList.Checked);
            QuoteStatus.BackColor1 = ceBackColor1.Text;
            QuoteStatus.BackColor2 = ceBackColor2.Text;
            QuoteStatus.ForeColor = ceForeColor.Text;
            QuoteStatus.Font = feFont.Text;
            // FontStyle is set to an empty string on every read, whatever value the entity held
            // before.
            QuoteStatus.FontStyle = string.Empty;
            base.GetDataFromControls();
        }
        #endregion Form events
    }
}
