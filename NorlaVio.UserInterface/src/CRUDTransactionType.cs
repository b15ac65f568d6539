/*
 * Shows one transaction type in a dialog with a group box and a description box, and overrides the
 * BaseCRUD toolbar handlers for add, edit, delete and save. RefreshData fetches the record for
 * RecordID through TransactionTypes.FindByID and points bsTransactionType at it.
 * BindDataToControls moves the group and description strings into the two editors, and
 * GetDataFromControls moves them back; nothing is bound automatically. Edit, successful delete and
 * successful save each record an audit line holding the description.
 */
using System;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using DevExpress.XtraBars;

namespace NorlaVio.UserInterface
{
	public partial class CRUDTransactionType : BaseCRUD
	{
        /// <summary>
        /// Backing field; null until the property is first read or assigned.
        /// </summary>
        private TransactionType _TransactionType;

        #region properties
        public TransactionType TransactionType
        {
            get
            {
                // Creates an empty TransactionType on demand, so callers such as the audit calls
                // never see null.
                if (_TransactionType == null)
                    _TransactionType = new TransactionType();
                return _TransactionType;
            }
            set
            {
                _TransactionType = value;
            }
        }
        #endregion!properties

        #region constructor
		public CRUDTransactionType(int id)
		{
			InitializeComponent();
            // Holds the key that RefreshData looks up; a value of 0 is what btnAdd_ItemClick
            // supplies.
            this.RecordID = id;
		}
        #endregion!constructor

		#region methods - base
        public override void RefreshData()
        {
            // A null lookup result is turned into an empty TransactionType when the getter is read
            // on the next line.
            this.TransactionType = TransactionTypes.FindByID(this.RecordID);
            this.bsTransactionType.DataSource = this.TransactionType;
        }
		#endregion!methods - base

        #region events
		private void CRUDTransactionType_Load(object sender, EventArgs e)
		{
            this.LoadForm();
		}
        #endregion!events

        #region toolbar events
        protected override void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            this.AddRecord();
            // A fresh modal form with id 0; using disposes it as soon as the dialog closes.
            using (CRUDTransactionType x = new CRUDTransactionType(0))
            {
                x.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
        {
            this.EditRecord();
            this.LockControls(false);
            // The audit line is written before any edits are made, so it holds the stored
            // description.
            Utils.UpdateAudit("Edit Transaction Type " + this.TransactionType.TransactionTypeDescrip);
        }

        protected override void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            this.DeleteRecord();
            // DeleteRecord is called before the user confirms. No is the default button, so only
            // an explicit Yes continues.
            if (XtraMessageBox.Show("Are you sure you want to delete this Transaction Type?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // A failed delete skips the audit line, yet CloseForm still runs.
                if (TransactionTypes.Delete(this.TransactionType))
                {
                    
                    Utils.UpdateAudit("DELETE Transaction Type: " + this.TransactionType.TransactionTypeDescrip);
                }
                this.CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Copies the editor text into the entity; without it TransactionTypes.Save would
            // receive the values loaded at refresh.
            this.GetDataFromControls();
            TransactionType x = TransactionType; //storing object so we can access updated ID value after save.
            if (TransactionTypes.Save(ref x))
            {
                // Uses x as returned through ref, which TransactionTypes.Save may replace.
                Utils.UpdateAudit("Save Transaction Type: " + x.TransactionTypeDescrip);
            }
            // Called after the save attempt whatever its result.
            this.Save();
        }

        protected override void LockControls(bool boolLock)
        {
            // Both editors follow the same flag: true locks them and false unlocks them, before
            // the base class handles its own controls.
            this.txtTransactionTypeGroup.Properties.ReadOnly = boolLock;
            this.txtTransactionTypeDescrip.Properties.ReadOnly = boolLock;
            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            // The designer starts these boxes with placeholder text, which this call overwrites.
            this.txtTransactionTypeGroup.Text = this.TransactionType.TransactionTypeGroup;
            this.txtTransactionTypeDescrip.Text = this.TransactionType.TransactionTypeDescrip;
            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            // Text is copied as typed; these assignments do no trimming or validation.
            this.TransactionType.TransactionTypeGroup = this.txtTransactionTypeGroup.Text;
            this.TransactionType.TransactionTypeDescrip = this.txtTransactionTypeDescrip.Text;
            base.GetDataFromControls();
        }
        #endregion!toolbar events
	}
}
