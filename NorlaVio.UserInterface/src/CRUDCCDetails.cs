/*
 * Shows one card-details record and lets the user edit, save or delete it; the record id comes in
 * through the constructor. RefreshData fetches that record by id, plus the active customers for
 * the customer lookup, and binds both. BindDataToControls copies the entity's fields into the
 * editors, and GetDataFromControls copies them back before a save. Editors start read-only, and
 * Edit unlocks them through LockControls.
 */
using System;
using System.Windows.Forms;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.UserInterface
{
    public partial class CRUDCCDetails : BaseCRUD
    {
  
        #region PUBLIC_PROPERTIES
        /// <summary>
        /// Reading this property never returns null: a null field, including one assigned through
        /// the setter, is replaced by a new empty entity.
        /// </summary>
        public NorlaVio.BusinessEntities.CCDetails CCDetails {
          get {
            if(this._CCDetails==null){ this._CCDetails = new NorlaVio.BusinessEntities.CCDetails(); }
            return _CCDetails;
          }
          set { _CCDetails = value; }
        }
        #endregion

        #region CONSTRUCTORS

        /// <summary>
        /// The Add button passes 0 here. The id is kept in intID so RefreshData can look the record
        /// up.
        /// </summary>
        public CRUDCCDetails(int id)
        {
            InitializeComponent();
            this.intID = id;
        }

        #endregion

        #region EVENT HANDLERS

        private void CRUDCCDetails_Load(object sender, EventArgs e)
        {
           this.LoadForm();
        }

        #endregion

        #region PUBLIC METHODS
        public override void RefreshData()
        {
          // Only customers with Active set to true are offered in the lookup.
          CCDetails = BusinessLogicLayer.CCDetails.FindByID(this.intID);
          customers = BusinessLogicLayer.Customers.FindBy(CustomerFields.Active,true);
          this.bsCCDetails.DataSource = CCDetails;
          this.bsCustomers.DataSource = customers;
        }

        #endregion

        #region PROTECTED METHODS

        /// <summary>
        /// Opens a separate modal instance with id 0. The using block disposes it once the dialog
        /// closes, and this form's own record is left untouched.
        /// </summary>
        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
          base.AddRecord();
          using (CRUDCCDetails crudCCDetails = new CRUDCCDetails(0))
          {
              crudCCDetails.ShowDialog();
          }
        }
 
        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            base.EditRecord();
            // The designer makes every editor read-only, so editing needs this unlock.
            LockControls(false);
            Utils.UpdateAudit("Edit CCDetails: " + CCDetails.CCName);
        }
           
        protected override  void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            base.DeleteRecord();
            // Button2 (No) is the default, so pressing Enter does not delete.
            if (MessageBox.Show("Are you sure you want to delete this CCDetails?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
              BusinessLogicLayer.CCDetails.Delete(CCDetails);
              // The audit text uses the CCName still held in memory after the delete.
              Utils.UpdateAudit("Delete CCDetails: " + CCDetails.CCName);
              base.CloseForm();
            }
        }

        protected override  void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            this.GetDataFromControls();
            // A property cannot be passed by ref, hence the local. If Save assigns a new object to
            // tmp, this method does not read it back.
            NorlaVio.BusinessEntities.CCDetails tmp = CCDetails;
            BusinessLogicLayer.CCDetails.Save(ref tmp);
            Utils.UpdateAudit("Save CCDetails: " + CCDetails.CCName);

            base.Save();
        }
        #endregion

        #region PRIVATE_METHODS

        protected override void LockControls(bool boolLock)
        {
          xcbCustomer.Properties.ReadOnly = boolLock;
          cbCCType.Properties.ReadOnly = boolLock;
          txtCCName.Properties.ReadOnly = boolLock;
          txtCCNumber.Properties.ReadOnly = boolLock;
          txtCCExpiry.Properties.ReadOnly = boolLock;
          txtCCRefNum.Properties.ReadOnly = boolLock;
        
          base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            // The lookup's ValueMember is "ID", so setting the id makes it show that customer's
            // MainName.
            this.xcbCustomer.EditValue = CCDetails.CustomerID;
            this.cbCCType.Text = CCDetails.CCType;
            this.txtCCName.Text = CCDetails.CCName;
            this.txtCCNumber.Text = CCDetails.CCNumber;
            this.txtCCExpiry.Text = CCDetails.CCExpiry;
            this.txtCCRefNum.Text = CCDetails.CCRefNum;

          base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
              // Convert.ToInt32 turns a null EditValue into 0.
              CCDetails.CustomerID = Convert.ToInt32(this.xcbCustomer.EditValue);
              CCDetails.CCType = this.cbCCType.Text;
              CCDetails.CCName = this.txtCCName.Text;
              CCDetails.CCNumber = this.txtCCNumber.Text;
              CCDetails.CCExpiry = this.txtCCExpiry.Text;
              CCDetails.CCRefNum = this.txtCCRefNum.Text;

            base.GetDataFromControls();
        }
        #endregion
    }
}
