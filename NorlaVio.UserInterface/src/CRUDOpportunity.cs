/*
 * Shows one opportunity record in DevExpress editors and, through button handlers from the base
 * form, lets the user add, edit, save or delete it. RefreshData loads the record by recordID, plus
 * the full employee, equipment, job and customer lists that feed the four lookup editors. Each
 * lookup's selected value is an entity ID. BindDataToControls copies the record's fields into the
 * editors, and GetDataFromControls copies them back before a save. Every editor starts read-only,
 * and LockControls(false) unlocks them for a new record on load or after Edit.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;

namespace NorlaVio.UserInterface
{
    public partial class CRUDOpportunity : BaseCRUD
    {
        /// <summary>
        /// Never returns null. If no record is set, or the setter stored null, the getter creates
        /// an empty Opportunity and keeps it, so later reads see the same object.
        /// </summary>
        public Opportunity Opportunity
        {
            get
            {
                if (_Opportunity == null)
                {
                    _Opportunity = new Opportunity();
                }
                return _Opportunity;
            }
            set
            {
                _Opportunity = value;
            }
        }

        public CRUDOpportunity(int id)
        {
            InitializeComponent();
            this.recordID = id;
        }

        //OVERLOADED CONSTRUCTOR
        public CRUDOpportunity(int id, int custID)
        {
            // customerID preselects the customer when the form opens on a new record; the
            // one-argument constructor leaves it 0.
            InitializeComponent();
            this.recordID = id;
            this.customerID = custID;
        }

        private void CRUDOpportunity_Load(object sender, EventArgs e)
        {
            LoadForm();

            // An ID of 0 marks a new record, so the editors are unlocked and the customer lookup
            // is set to the ID given to the constructor.
            if (Opportunity.ID == 0)
            {
                LockControls(false);
                //SET THE CUSTOMER TO THE ONE PASSED IN BY THE CONSTRUCTOR
                this.xcbCustomers.EditValue = customerID;

            }
        }

        public override void RefreshData()
        {
            this.Opportunity = Opportunitys.FindByID(recordID);

            this.employees = NorlaVio.BusinessLogicLayer.Employees.Find();
            this.equipment = NorlaVio.BusinessLogicLayer.Equipments.Find();
            this.jobs = NorlaVio.BusinessLogicLayer.Jobs.Find();
            this.customers = NorlaVio.BusinessLogicLayer.Customers.Find();

            // These assignments replace the design-time types with live objects, and each lookup
            // matches its EditValue against the ID member of its list.
            bsOpportunity.DataSource = Opportunity;
            bsEmployees.DataSource = employees;
            bsEquipment.DataSource = equipment;
            bsCustomers.DataSource = customers;
            bsJobs.DataSource = jobs;
        }

        protected override void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            AddRecord();
            // Adding opens a separate instance with record ID 0, which its Load handler treats as
            // new; the using block disposes it after the dialog closes.
            using (CRUDOpportunity frm = new CRUDOpportunity(0))
            {
                frm.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
        {
            EditRecord();
            LockControls(false);
            // The audit text carries the customer ID, not the opportunity ID.
            Utils.UpdateAudit("Edit Opportunity: " + Opportunity.CustomerID);
        }

        protected override void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            DeleteRecord();
            if (XtraMessageBox.Show(
                "Are you sure you want to delete this Opportunity?",
                "Are you sure",
                MessageBoxButtons.YesNo,
                MessageBoxIcon.Question,
                MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // Only a successful delete is audited, but the form closes whenever the user
                // answers Yes.
                if (Opportunitys.Delete(Opportunity))
                {
                    Utils.UpdateAudit("Delete Opportunity: " + Opportunity.CustomerID);
                }
                CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, ItemClickEventArgs e)
        {
            GetDataFromControls();
            // Save takes its argument by ref, and a property can't be passed by ref, so the record
            // goes through a local variable.
            Opportunity opportunity = Opportunity;
            if (Opportunitys.Save(ref opportunity))
            {
                Utils.UpdateAudit("Save Opportunity: " + Opportunity.ID.ToString());
            }
            Save();
        }

        protected override void LockControls(bool boolLock)
        {

            // One flag drives every editor: true makes all of them read-only, false makes all of
            // them editable.
            txtOpportunityType.Properties.ReadOnly = boolLock;
            dateVisitDate.Properties.ReadOnly = boolLock;
            memoNotes.Properties.ReadOnly = boolLock;
            dateFollowUpDate.Properties.ReadOnly = boolLock;
            xcbEmployees.Properties.ReadOnly = boolLock;
            xcbCustomers.Properties.ReadOnly = boolLock;
            xcbJobs.Properties.ReadOnly = boolLock;
            xcbEquipment.Properties.ReadOnly = boolLock;

            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            this.txtOpportunityType.Text = Opportunity.OpportunityType;
            this.dateVisitDate.EditValue = Opportunity.VisitDate;
            this.memoNotes.Text = Opportunity.Notes;
            this.dateFollowUpDate.EditValue = Opportunity.FollowUpDate;
            this.xcbEmployees.EditValue = Opportunity.EmpID;
            this.xcbCustomers.EditValue = Opportunity.CustomerID;
            this.xcbJobs.EditValue = Opportunity.JobID;
            this.xcbEquipment.EditValue = Opportunity.EquipID;

            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            Opportunity.OpportunityType = this.txtOpportunityType.Text;
            // Convert turns a null EditValue into DateTime.MinValue or 0, so an empty date or an
            // unselected lookup is stored that way; for example, no job chosen gives JobID 0.
            Opportunity.VisitDate = Convert.ToDateTime(this.dateVisitDate.EditValue);
            Opportunity.FollowUpDate = Convert.ToDateTime(this.dateFollowUpDate.EditValue);
            Opportunity.EmpID = Convert.ToInt32(this.xcbEmployees.EditValue);
            Opportunity.CustomerID = Convert.ToInt32(this.xcbCustomers.EditValue);
            Opportunity.JobID = Convert.ToInt32(this.xcbJobs.EditValue);
            Opportunity.EquipID = Convert.ToInt32(this.xcbEquipment.EditValue);
            Opportunity.Notes = this.memoNotes.Text;
            // ContactID is reset to 0 on every read, since no editor holds a contact.
            Opportunity.ContactID = 0;

            base.GetDataFromControls();
        }

    }
}
