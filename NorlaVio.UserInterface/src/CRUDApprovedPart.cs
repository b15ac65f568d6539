/*
 * Shows and edits one approved part, the link between a piece of equipment and a stock item, in a
 * dialog built on BaseCRUD. RefreshData loads the record by recordID, along with the full
 * equipment and stock item lists that feed the two lookup editors. BindDataToControls puts the
 * record's two IDs into the editors, and GetDataFromControls reads them back before saving. The
 * toolbar handlers mix calls to the base class with data-layer calls and audit entries.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using DevExpress.XtraBars;

namespace NorlaVio.UserInterface
{
    public partial class CRUDApprovedPart : BaseCRUD
    {
        #region class members

        private ApprovedPart _ApprovedPart = null;
        /// <summary>
        /// The getter creates an empty ApprovedPart on first read, so it never returns null.
        /// </summary>
        public ApprovedPart ApprovedPart
        {
            get
            {
                if (_ApprovedPart == null)
                { _ApprovedPart = new ApprovedPart(); }

                return _ApprovedPart;
            }
            set
            {
                _ApprovedPart = value;
            }
        }

        List<Equipment> equipment;
        List<StockItem> stockItems;
        #endregion

        #region constructor

        public CRUDApprovedPart(int id)
        {
            InitializeComponent();

            // RefreshData uses recordID to look up the record.
            recordID = id;
        }
        #endregion

        #region main form

        private void CRUDApprovedPart_Load(object sender, EventArgs e)
        {
            LoadForm();
        }

        #endregion

        #region abstract methods

        public override void RefreshData()
        {
            ApprovedPart = ApprovedParts.FindByID(recordID);
            equipment = Equipments.Find();
            stockItems = StockItems.Find();
            // If FindByID returned null, reading the property here creates and binds a fresh empty
            // ApprovedPart.
            bsApprovedPart.DataSource = ApprovedPart;
            bsEquipment.DataSource = equipment;
            bsStockItems.DataSource = stockItems;
        }

        protected override void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            AddRecord();
            // Opens a second modal copy for a new record with id 0; the using block disposes it
            // once it closes.
            using (CRUDApprovedPart cApprovedPart = new CRUDApprovedPart(0))
            { cApprovedPart.ShowDialog(); }
            
        }
        protected override void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
        {
            EditRecord();
            LockControls(false);
            Utils.UpdateAudit("Edit Approved Part: " + ApprovedPart.ID);
        }
        protected override void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            DeleteRecord();

            // No is the default button, so pressing Enter does not delete.
            if (DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to delete this Approved Part?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                if (ApprovedParts.Delete(ApprovedPart))
                { Utils.UpdateAudit("Delete Approved Part: " + ApprovedPart.EquipmentID + " - " + ApprovedPart.StockItemID); }

                // Runs after any Yes, even when Delete returns false and no audit is written.
                CloseForm();
            }
        }
        protected override void btnSave_ItemClick(object sender, ItemClickEventArgs e)
        {
            GetDataFromControls();
            // A property cannot be passed by ref, so a local copy is handed to Save.
            ApprovedPart approvedPart = ApprovedPart;
            if (ApprovedParts.Save(ref approvedPart))
            { Utils.UpdateAudit("Save Approved Part: " + ApprovedPart.ID); }
            Save();
        }
               
        protected override void LockControls(bool boolLock)
        {
            xcbStockItems.Properties.ReadOnly = boolLock;
            xcbEquipment.Properties.ReadOnly = boolLock;            
            base.LockControls(boolLock);
        }

        
        protected override void BindDataToControls()
        {
            // The editors' ValueMember is "ID", so these IDs select rows that show Description and
            // Descrip.
            xcbStockItems.EditValue = ApprovedPart.StockItemID;
            xcbEquipment.EditValue = ApprovedPart.EquipmentID ;
            
            base.BindDataToControls();
        }

        
        protected override void GetDataFromControls()
        {
            // A null EditValue converts to 0.
            ApprovedPart.StockItemID = Convert.ToInt32(xcbStockItems.EditValue);
            ApprovedPart.EquipmentID = Convert.ToInt32(xcbEquipment.EditValue);
                                   
            base.GetDataFromControls();
        }

        #endregion
    }
}
