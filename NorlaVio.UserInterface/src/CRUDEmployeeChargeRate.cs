/*
 * Shows one employee charge rate, a name and a rate, fetched by the id given to the constructor.
 * Loading goes through the base class's LoadForm, and the toolbar buttons drive add, edit, delete
 * and save. The entity is copied into the editors by BindDataToControls and read back by
 * GetDataFromControls before each save. LockControls switches both editors between read-only and
 * editable, and a successful save or a confirmed delete adds an audit entry.
 */
using System;
using DevExpress.XtraBars;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
	public partial class CRUDEmployeeChargeRate : BaseCRUD
	{
        private NorlaVio.BusinessEntities.EmployeeChargeRate _ChargeRate;
        public NorlaVio.BusinessEntities.EmployeeChargeRate ChargeRate
        {
            get
            {
                // Created on first read when nothing has been loaded, so callers never get null.
                if(_ChargeRate == null)
                {
                    _ChargeRate = new NorlaVio.BusinessEntities.EmployeeChargeRate();
                }
                return _ChargeRate;
            }
            set
            {
                _ChargeRate = value;
            }
        }
        public CRUDEmployeeChargeRate(int id)
		{
			this.InitializeComponent();
            // The id is kept so RefreshData can look the record up later.
            this.u = id;
        }

        private void CRUDEmployeeChargeRate_Load(object sender, EventArgs e)
        {
            LoadForm();
        }

        public override void RefreshData()
        {
            // Also updates the binding source, so it follows the newly fetched record.
            this.ChargeRate = EmployeeChargeRates.FindByID(this.u);
            this.bsChargeRate.DataSource = this.ChargeRate;
        }

        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            this.AddRecord();
            // Adding opens a second instance with id 0 as a modal dialog, disposed once it closes.
            using (CRUDEmployeeChargeRate cRUDProject = new CRUDEmployeeChargeRate(0))
            {
                cRUDProject.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            this.EditRecord();
            Utils.UpdateAudit("Edit Charge Rate: " + this.ChargeRate.ID);
        }

        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            this.DeleteRecord();
            // Button2 makes No the default, so pressing Enter does not delete.
            if (XtraMessageBox.Show("Are you sure you want to delete this Charge Rate?", "Are you sure", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button2) == System.Windows.Forms.DialogResult.Yes)
            {
                EmployeeChargeRates.Delete(this.ChargeRate);
                Utils.UpdateAudit("Delete Employee Charge Rate: " + this.ChargeRate.ChargeName);
                this.CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            this.GetDataFromControls();
            // Save takes the entity by ref, so it is passed through a local variable.
            NorlaVio.BusinessEntities.EmployeeChargeRate chargeRate = this.ChargeRate;
            if (EmployeeChargeRates.Save(ref chargeRate))
            {
                // The audit entry is written only when Save returns true, but base Save runs
                // either way.
                Utils.UpdateAudit("Save Charge Rate: " + this.ChargeRate.ChargeName);
            }
            this.Save();
        }

        protected override void LockControls(bool boolLock)
        {
            this.txtChargeName.Properties.ReadOnly = boolLock;
            this.spinChargingRate.Properties.ReadOnly = boolLock;
            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            this.txtChargeName.Text = this.ChargeRate.ChargeName;
            // Convert.ToDecimal turns a null rate into 0.
            this.spinChargingRate.EditValue = Convert.ToDecimal(this.ChargeRate.ChargingRate);
            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            this.ChargeRate.ChargeName = this.txtChargeName.Text;
            // A null EditValue is stored as 0.
            this.ChargeRate.ChargingRate = Convert.ToDecimal(this.spinChargingRate.EditValue);
            base.GetDataFromControls();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (this.components != null))
            {
                this.components.Dispose();
            }
            base.Dispose(disposing);
        }
	}
}
