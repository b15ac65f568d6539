/*
 * Edits one SOP record, chosen by the ID given to the constructor. RefreshData fetches that SOP
 * and fills the binding sources behind the client, prerequisite-SOP and employee lookups and the
 * training grid. BindDataToControls copies SOP fields into the editors, and GetDataFromControls
 * copies them back before the save handler persists the record through the business layer and
 * writes an audit entry. The document list is fetched only when the SOP already has a document or
 * when the document dropdown button is pressed. Double-clicking a training row opens that training
 * in its own dialog, then reloads all data.
 */
using System;
using System.Windows.Forms;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;

using System.Collections.Generic;
using DevExpress.XtraEditors.Controls;

namespace NorlaVio.UserInterface
{
    public partial class CRUDSOP : NorlaVio.UserInterface.BaseCRUD
    {
        private int intID;
        private SOP _SOP;

        List<Customer> clients;
        List<BusinessEntities.DocManagement> docs;
        List<SOP> SOPs;
        List<Training> trainings;
        List<Employee> employees;

        /// <summary>
        /// Lazily creates an empty SOP, so reads before RefreshData get a blank record rather than
        /// null.
        /// </summary>
        public SOP SOP
        {
            get
            {
                if (_SOP == null)
                {
                    _SOP = new SOP();
                }
                return _SOP;
            }
            set
            {
                _SOP = value;
            }
        }

        #region CONSTRUCTORS

        /// <summary>
        /// The ID is only stored here; nothing is loaded until RefreshData runs.
        /// </summary>
        public CRUDSOP(int id)
        {
            InitializeComponent();
            intID = id;
        }

        #endregion

        private void CRUDSOP_Load(object sender, EventArgs e)
        {
        }

        #region DATA MANIPULATION

        /// <summary>
        /// The grid is bound to every record returned by Trainings.Find, not only those for this
        /// SOP. Documents load here only when DocID is above 0. With DocID 0, bsDocs keeps its
        /// design-time type source and the lookup shows its empty NullText.
        /// </summary>
        public override void RefreshData()
        {
            SOP = BusinessLogicLayer.SOPs.FindByID(intID);

            clients = Customers.Find();
            SOPs = BusinessLogicLayer.SOPs.Find();
            trainings = BusinessLogicLayer.Trainings.Find();
            employees = BusinessLogicLayer.Employees.Find();

            bsSOP.DataSource = SOP;
            bsCLient.DataSource = clients;
            bsSOPs.DataSource = SOPs;
            bsEmployees.DataSource = employees;
            bsTraining.DataSource = trainings;

            if (SOP.DocID > 0) { docs = BusinessLogicLayer.DocManagement.Find(); bsDocs.DataSource = docs; }
        }

        #endregion

        #region BUTTON EVENT HANDLERS

        protected override void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            AddRecord();
            // After AddRecord, a second instance with ID 0 opens as a modal dialog and is disposed
            // when it closes.
            using (CRUDSOP frm = new CRUDSOP(0))
            {
                frm.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
        {
            EditRecord();
            Utils.UpdateAudit("Edit SOP: " + SOP.ID);
        }

        protected override void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (XtraMessageBox.Show("Are you sure you want to delete this SOP?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // The audit entry is written only if Delete returns true; the form closes with OK
                // in both cases.
                if (BusinessLogicLayer.SOPs.Delete(SOP)) Utils.UpdateAudit("Delete SOP: " + SOP.ID);
                DialogResult = DialogResult.OK;
                CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, ItemClickEventArgs e)
        {
            GetDataFromControls();

            // A property cannot be passed by ref, so the SOP is copied to a local first.
            SOP sop = SOP;
            if (BusinessLogicLayer.SOPs.Save(ref sop))
                Utils.UpdateAudit("Save SOP: " + SOP.ID);
            Save();
        }

        #endregion
       
        #region Controls

        protected override void LockControls(bool boolLock)
        {
            txtTitle.Properties.ReadOnly = boolLock;
            txtSOPNum.Properties.ReadOnly = boolLock;
            xcbDocs.Properties.ReadOnly = boolLock;
            spinRenewalPeriod.Properties.ReadOnly = boolLock;
            spinClientID.Properties.ReadOnly = boolLock;
            xcbDocs.Properties.ReadOnly = boolLock;
            xcbPreSOP.Properties.ReadOnly = boolLock;

            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            txtTitle.Text = SOP.Title;
            txtSOPNum.Text = SOP.SOPNum;
            xcbDocs.EditValue = SOP.PreRequisite;
            spinRenewalPeriod.EditValue = SOP.RenewalPeriod;
            spinClientID.EditValue = SOP.ClientID;
            xcbDocs.EditValue = SOP.DocID;
            xcbPreSOP.EditValue = SOP.PreRequisite;

            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            SOP.Title = txtTitle.Text;
            SOP.SOPNum = txtSOPNum.Text;
            // Convert.ToInt32 turns a null EditValue into 0. For example, a cleared client lookup
            // stores ClientID 0.
            SOP.RenewalPeriod = Convert.ToInt32(spinRenewalPeriod.EditValue);
            SOP.ClientID = Convert.ToInt32(spinClientID.EditValue);
            SOP.DocID = Convert.ToInt32(xcbDocs.EditValue);
            SOP.PreRequisite = Convert.ToInt32(xcbPreSOP.EditValue);

            base.GetDataFromControls();
        }
        #endregion

        private void gvw_DoubleClick(object sender, System.EventArgs e)
        {
            DevExpress.XtraGrid.Views.Base.BaseView view = sender as DevExpress.XtraGrid.Views.Base.BaseView;
            if (view != null)
            {
                // Reads the ID of the focused row; the modal dialog must close before RefreshData
                // reloads every list.
                int id = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                using (CRUDTraining frm = new CRUDTraining(id))
                {
                    frm.ShowDialog();
                }
                RefreshData();
            }
        }

        private void btnDoc_Click(object sender, System.EventArgs e)
        {
            // A null document selection converts to 0, and that 0 is passed to CRUDDoc.
            int id = Convert.ToInt32(xcbDocs.EditValue);
            using (CRUDDoc frm = new CRUDDoc(id))
            {
                frm.ShowDialog();
            }
        }

        private void xcbDocs_ButtonClick(object sender, ButtonPressedEventArgs e)
        {
            // The list is fetched at most once; if RefreshData already loaded it because DocID was
            // above 0, it is not fetched again.
            if (docs == null)
            {
                docs = BusinessLogicLayer.DocManagement.Find();
                bsDocs.DataSource = docs;
            }
        }
    }
}
