/*
 * Shows one injury response record in a form whose editors start read-only, building on the shared
 * BaseCRUD form's toolbar handlers. The load handler calls LoadForm, and RefreshData fetches the
 * record by the Id given to the constructor and binds it. BindDataToControls copies entity fields
 * into the editors and GetDataFromControls copies them back. Saving first pulls editor values into
 * the entity, then persists it and audits only on success. Deleting asks for confirmation and also
 * audits only a successful delete.
 */
using System;
using DevExpress.XtraBars;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;


namespace NorlaVio.UserInterface
{
    public partial class CRUDInjuryResponse : NorlaVio.UserInterface.BaseCRUD
    {
        private NorlaVio.BusinessEntities.InjuryResponse _InjuryResponse;

        /// <summary>
        /// The getter creates an empty entity when none is set, so reads made before RefreshData
        /// runs never see null.
        /// </summary>
        public NorlaVio.BusinessEntities.InjuryResponse InjuryResponse
        {
            get
            {
                if ((_InjuryResponse == null))
                {
                    _InjuryResponse = new NorlaVio.BusinessEntities.InjuryResponse();
                }

                return _InjuryResponse;
            }
            set
            {
                _InjuryResponse = value;
            }
        }

        public CRUDInjuryResponse(int id)
        {
            InitializeComponent();
            // RefreshData passes this Id to FindByID; the add button passes 0.
            this.Id = id;
        }

        private void CRUDInjuryResponse_Load(object sender, EventArgs e)
        {
            this.LoadForm();
        }

        public override void RefreshData()
        {

            this.InjuryResponse = InjuryResponses.FindByID(this.Id);
            // Points the binding source at the fetched instance; at design time it held only the
            // entity type.
            this.bsInjuryResponse.DataSource = this.InjuryResponse;
        }

        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            this.AddRecord();

            // Add opens a separate modal form with Id 0 and disposes it once the dialog closes.
            using (CRUDInjuryResponse crud = new CRUDInjuryResponse(0))
            {
                crud.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            this.EditRecord();

            Utils.UpdateAudit("Edit Injury Response: " + this.InjuryResponse.Description);
        }

        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            this.DeleteRecord();

            // Button2 makes No the default, so pressing Enter keeps the record.
            if (System.Windows.Forms.MessageBox.Show("Are you sure you want to delete this Injury Response?", "Are you sure", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button2) == System.Windows.Forms.DialogResult.Yes)
            {
                if(NorlaVio.BusinessLogicLayer.InjuryResponses.Delete(this.InjuryResponse))
                {
                    Utils.UpdateAudit("Delete Injury Response: " + this.InjuryResponse.Description);
                }
                this.CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            this.GetDataFromControls();

            // Save takes the entity by ref, so a local is passed; the property is not reassigned
            // from it afterwards.
            NorlaVio.BusinessEntities.InjuryResponse injuryResponse = this.InjuryResponse;
            if (InjuryResponses.Save(ref injuryResponse))
            {
                Utils.UpdateAudit("Save Injury Response: " + this.InjuryResponse.Description);
            }

            this.Save();
        }

        protected override void LockControls(bool boolLock)
        {
            this.txtDescription.Properties.ReadOnly = boolLock;
            this.chkIsActive.Properties.ReadOnly = boolLock;

            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            this.txtDescription.Text = this.InjuryResponse.Description;
            this.chkIsActive.Checked = this.InjuryResponse.IsActive;

            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            this.InjuryResponse.Description = this.txtDescription.Text;
            this.InjuryResponse.IsActive = Convert.ToBoolean(this.chkIsActive.Checked);

            base.GetDataFromControls();
        }

    }
}
