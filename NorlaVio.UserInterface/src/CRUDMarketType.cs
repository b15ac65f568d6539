/*
 * Shows one market type record, chosen by the ID passed to the constructor, in a dialog whose
 * toolbar handlers override those of BaseCRUD. RefreshData looks the record up by ID and gives it
 * to the binding source. BindDataToControls and GetDataFromControls copy the description between
 * the entity and the single text editor. Edit, save and delete each call a base-class step, and
 * where the business layer reports success they write an audit message naming the description. The
 * MarketType property is the state all handlers share.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;
using DevExpress.XtraBars;

namespace NorlaVio.UserInterface
{
    public partial class CRUDMarketType : BaseCRUD
    {


        NorlaVio.BusinessEntities.MarketType _MarketType;

        public NorlaVio.BusinessEntities.MarketType MarketType
        {
            get
            {
                // Creates an empty entity on demand, so this property never returns null, even
                // before RefreshData runs.
                if (_MarketType == null)
                {
                    _MarketType = new BusinessEntities.MarketType();
                }
                return _MarketType;
            }
            set { _MarketType = value; }
        }



        public CRUDMarketType(int id)
        {

            InitializeComponent();

            this.ID = id;

        }

        private void CRUDMarketType_Load(object sender, EventArgs e)
        {
            base.LoadForm();
        }

        public override void RefreshData()
        {

            // If FindByID returns null, the getter on the next line substitutes an empty
            // MarketType, so the binding source is never given null.
            this.MarketType = MarketTypes.FindByID(this.ID);
            this.bsMarketType.DataSource = this.MarketType;

        }

        #region "BaseCRUD"
        protected override void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            // After the base step, a separate modal instance of this form is opened with ID 0 and
            // disposed when it closes.
            base.AddRecord();

            //Create a new record for MarketType 
            using (CRUDMarketType form = new CRUDMarketType(0)) { form.ShowDialog(); }
        }

        protected override void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
        {
            base.EditRecord();

            this.LockControls(false);
            string strMsg = @"Edit Market Type: " + this.MarketType.Description;
            Utils.UpdateAudit(strMsg);
        }

        protected override void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            base.DeleteRecord();

            // Button2 makes No the default answer. After Yes the form closes even when Delete
            // fails; only the audit entry depends on success.
            if (DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to delete this Market Type?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == System.Windows.Forms.DialogResult.Yes)
            {
                if (MarketTypes.Delete(this.MarketType))
                {
                    //Delete was successfull
                    string strMsg = "DELETE Market Type: " + this.MarketType.Description;
                    Utils.UpdateAudit(strMsg);
                }

                base.CloseForm();
            }

        }

        protected override void btnSave_ItemClick(object sender, ItemClickEventArgs e)
        {

            this.GetDataFromControls();

            MarketType objMarketType = this.MarketType;

            // The entity is passed by ref, so Save may replace it, and the audit message reads the
            // returned object. base.Save runs whether or not saving succeeded.
            if (MarketTypes.Save(ref objMarketType))
            {

                string strMsg = "Save Market Type: " + objMarketType.Description;
                Utils.UpdateAudit(strMsg);

            }

            base.Save();
        }

        protected override void LockControls(bool boolLock)
        {

            // Locking makes the only editor read-only; the edit handler passes false to unlock it.
            this.txtMarketType.Properties.ReadOnly = boolLock;

            base.LockControls(boolLock);
        }

        #endregion

        #region Bind data with UI controls



        protected override void BindDataToControls()
        {
            //set Description
            this.txtMarketType.Text = this.MarketType.Description;

            base.BindDataToControls();

        }
        #endregion


        protected override void GetDataFromControls()
        {

            // Reverses BindDataToControls; the save handler calls this first so the entity holds
            // the typed text.
            this.MarketType.Description = this.txtMarketType.Text;

            base.GetDataFromControls();
        }



    }
}
