/*
 * Edits one MSDS register record in a form with read-only editors and lookup lists for stock
 * items, NOHSC hazard classes, documents and suppliers. RefreshData loads the record and the four
 * lists and hands them to binding sources. BindDataToControls copies record fields into the
 * editors, and GetDataFromControls copies them back with type conversion before saving. The
 * toolbar handlers add, edit, delete and save the record, and most of them write an audit entry.
 * The Open Doc button opens the chosen document.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    public partial class CRUDMSDSRegister : BaseCRUD
    {
        /// <summary>
        /// When greater than zero, this replaces the record's StockID in the stock editor on
        /// binding. It stays 0 when the one-argument constructor is used.
        /// </summary>
        int stockItemID;
        private MSDSRegister _MSDSRegister;

        /// <summary>
        /// The getter creates an empty record on first read, so readers never get null. If
        /// RefreshData assigns null from FindByID, the next read yields a fresh empty record.
        /// </summary>
        public MSDSRegister MSDSRegister
        {
            get
            {
                if (_MSDSRegister == null)
                {
                    _MSDSRegister = new MSDSRegister();
                }
                return _MSDSRegister;
            }
            set
            {
                _MSDSRegister = value;
            }
        }

        List<HazardsNOHSC> hazards;
        List<StockItem> stockItems;
        List<BusinessEntities.DocManagement> docs;
        List<Supplier> suppliers;

        public CRUDMSDSRegister(int id)
            : base()
        {
            //
            // The InitializeComponent() call is required for Windows Forms designer support.
            //
            InitializeComponent();

            // RefreshData later passes this id to MSDSRegisters.FindByID.
            u = id;
        }

        public CRUDMSDSRegister(int id, int stockID)
            : base()
        {
            //
            // The InitializeComponent() call is required for Windows Forms designer support.
            //
            InitializeComponent();
            u = id;
            stockItemID = stockID;
        }

        private void CRUDMSDSRegister_Load(object sender, EventArgs e)
        {
            LoadForm();
        }

        public override void RefreshData()
        {
            // The record and all lookup lists are fetched before any binding source is assigned,
            // so the lookups have rows to show the record's IDs against.
            MSDSRegister = MSDSRegisters.FindByID(u);
            hazards = HazardsNOHSCs.Find();
            stockItems = StockItems.Find();
            docs = BusinessLogicLayer.DocManagement.Find();
            suppliers = Suppliers.Find();

            bsMSDSRegister.DataSource = MSDSRegister;
            bsNOHSC.DataSource = hazards;
            bsStock.DataSource = stockItems;
            bsDocs.DataSource = docs;
            bsSupplier.DataSource = suppliers;
        }

        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            AddRecord();
            // A second form is opened modally with id 0, and the using block disposes it when the
            // dialog closes.
            using (CRUDMSDSRegister fEntity = new CRUDMSDSRegister(0))
            {
                fEntity.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            EditRecord();
            Utils.UpdateAudit("Edit MSDS Register: " + MSDSRegister.StockID + " " + MSDSRegister.IssueDate);
        }

        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            DeleteRecord();
            // Button2 makes No the default, so pressing Enter does not delete.
            if (DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to delete this MSDSRegister?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                if (MSDSRegisters.Delete(MSDSRegister))
                {
                    Utils.UpdateAudit("Delete MSDS Register: " + MSDSRegister.StockID + " " + MSDSRegister.IssueDate);
                }
                // The form closes once the user confirms, even if the delete returned false.
                CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            GetDataFromControls();
            // A property cannot be passed by ref, so the record is sent to Save through a local
            // variable.
            MSDSRegister dataToSave = MSDSRegister;
            if (MSDSRegisters.Save(ref dataToSave))
            {
                // The audit entry is written only when Save reports success. Save() below runs in
                // either case.
                Utils.UpdateAudit("Save MSDS Register: " + MSDSRegister.StockID + " " + MSDSRegister.IssueDate);
            }
            Save();
        }

        protected override void LockControls(bool boolLock)
        {
            xcbStock.Properties.ReadOnly = boolLock;
            dateIssueDate.Properties.ReadOnly = boolLock;
            txtEmergencyPhone.Properties.ReadOnly = boolLock;
            xcbNOHSCClass.Properties.ReadOnly = boolLock;
            txtApproved.Properties.ReadOnly = boolLock;
            dateApprovalDate.Properties.ReadOnly = boolLock;
            xcbMSDSDocs.Properties.ReadOnly = boolLock;
            xcbSupplier.Properties.ReadOnly = boolLock;
            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            // For example, a form opened with (0, 42) shows stock item 42 whatever StockID the
            // loaded record holds.
            if (stockItemID > 0)
            {
                xcbStock.EditValue = stockItemID;
            }
            else
            {
                xcbStock.EditValue = MSDSRegister.StockID;
            }
            dateIssueDate.EditValue = MSDSRegister.IssueDate;
            txtEmergencyPhone.Text = MSDSRegister.EmergencyPhone;
            xcbNOHSCClass.EditValue = MSDSRegister.NOHSCClass;
            txtApproved.Text = MSDSRegister.Approved;
            dateApprovalDate.EditValue = MSDSRegister.ApprovalDate;
            xcbMSDSDocs.EditValue = MSDSRegister.MSDSDocs;
	xcbSupplier.EditValue = MSDSRegister.SupplierID;
            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            // Convert.ToInt32 returns 0 for a null EditValue, and Convert.ToDateTime returns
            // DateTime.MinValue. An empty lookup or date is therefore saved as 0 or MinValue, not
            // null.
            MSDSRegister.StockID = Convert.ToInt32(xcbStock.EditValue);
            MSDSRegister.IssueDate = Convert.ToDateTime(dateIssueDate.EditValue);
            MSDSRegister.EmergencyPhone = txtEmergencyPhone.Text;
            MSDSRegister.NOHSCClass = Convert.ToInt32(xcbNOHSCClass.EditValue);
            MSDSRegister.Approved = txtApproved.Text;
            MSDSRegister.ApprovalDate = Convert.ToDateTime(dateApprovalDate.EditValue);
            MSDSRegister.MSDSDocs = Convert.ToInt32(xcbMSDSDocs.EditValue);
	MSDSRegister.SupplierID = Convert.ToInt32(xcbSupplier.EditValue);
            base.GetDataFromControls();
        }

        private void btnOpenDoc_Click(object sender, EventArgs e)
        {
            // A blank text means no document is selected, because NullText is empty, so nothing is
            // opened.
            if (!string.IsNullOrWhiteSpace(xcbMSDSDocs.Text))
            {
                BusinessEntities.DocManagement getDoc = BusinessLogicLayer.DocManagement.FindByID(Convert.ToInt32(xcbMSDSDocs.EditValue));
                if (getDoc != null)
                {
                    // When the gboolSQLExpress flag is set, the stored DocPath is opened directly
                    // through the shell. Otherwise DocManagement.OpenDocument opens it.
                    if (GlobalVars.gboolSQLExpress)
                    {
                        System.Diagnostics.Process.Start(getDoc.DocPath);
                    }
                    else
                    {
                        BusinessLogicLayer.DocManagement.OpenDocument(getDoc, false);
                    }                    
                }
            }
        }
    }
}
