/*
 * Shows and saves one stock transfer, a quantity of one stock item moved from one location to
 * another. On load the form brings its data in, and a new record gets today's date. RefreshData
 * loads the transfer, the stock item list and the location list into binding sources that feed the
 * lookup editors. BindDataToControls and GetDataFromControls copy values between the StockTransfer
 * entity and the editors. Saving first writes the transfer record. It then reverses any quantities
 * an earlier version of the transfer had applied, and applies the new quantity to the per-location
 * stock rows.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessLogicLayer;

using DevExpress.XtraEditors;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Views.Grid;

namespace NorlaVio.UserInterface
{
    public partial class CRUDStockTransfer : BaseCRUD
    {
        #region Variables

        /// <summary>
        /// When non-zero, RefreshData puts this stock item onto the loaded transfer, and the return
        /// form opened from Save receives it.
        /// </summary>
        private int StockID;
        private StockTransfer _StockTransfer;
        private List<StockItem> stockItems;
        private List<Location> locations;

        #endregion

        #region Properties
		
		/// <summary>
		/// The getter creates an empty StockTransfer when none is held, so callers never see null,
		/// even if a lookup set it to null.
		/// </summary>
		public StockTransfer StockTransfer
        {
            get {
                if (_StockTransfer == null)
                {
                    _StockTransfer = new StockTransfer();
                }
                return _StockTransfer; }
            set { _StockTransfer = value; }
        }

        #endregion

        #region Methods

        public CRUDStockTransfer(int id)
        {
            this.InitializeComponent();
            u = id;
        }

        /// <summary>
        /// Used when the form is opened for a known stock item; stockID is applied in RefreshData,
        /// not here.
        /// </summary>
        public CRUDStockTransfer(int id, int stockID)
        {
            this.InitializeComponent();
            u = id;
            StockID = stockID;
        }

        #endregion

        #region "Base Methods"

        private void CRUDStockTransfer_Load(object sender, EventArgs e)
        {         
            this.LoadForm();

            // An ID of 0 marks a record that has not been saved, so only new transfers get today's
            // date filled in.
            if (StockTransfer.ID == 0)
            {
                this.dateActivityDate.DateTime = DateTime.Now;
            }
        }

        public override void RefreshData()
        {
            // Assigning through the property keeps the never-null rule: a null lookup result
            // becomes a fresh, unsaved transfer.
            StockTransfer = StockTransfers.FindByID(u);

            if (StockID != 0)
            {
                StockTransfer.StockItemID = StockID;
            }
            
            stockItems = StockItems.Find();
            locations = Locations.Find();

            // The lookups show their display text only after bsLocations and bsStockItems hold the
            // full lists.
            bsStockTransfer.DataSource = StockTransfer;
            bsLocations.DataSource = locations;
            bsStockItems.DataSource = stockItems;

            Employee e = Employees.FindByID(GlobalVars.gintUserID);

            // This shows the logged-in user's AKA; GetDataFromControls always saves EmpID as that
            // same user, whatever the box shows.
            this.txtEmployee.Text = e.AKA;
        }

        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            AddRecord();

            using (CRUDStockTransfer f = new CRUDStockTransfer(0))
            {
                f.ShowDialog();
            }
        }        

        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            EditRecord();

            Utils.UpdateAudit("Edit Stock Transfer: " + StockTransfer.StockCode);
        }

        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            DeleteRecord();

            if (XtraMessageBox.Show("Are you sure you want to delete this Stock Transfer?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                if (StockTransfers.Delete(StockTransfer))
                {
                    Utils.UpdateAudit("Delete Stock Transfer: " + StockTransfer.StockCode);
                }
                CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // The return prompt appears only when the destination's displayed name is exactly
            // "External Supplier". Only Yes opens the return form; No falls through to the
            // save and Cancel leaves without saving.
            DialogResult returnAnswer = this.xcbToLocation.Text == "External Supplier" ? XtraMessageBox.Show("Is this item being returned? Do you need to raise " +
                                                                                        "a Return Allowance number?", "Returned item?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Asterisk)
                                                                                        : DialogResult.No;
            if (returnAnswer == DialogResult.Cancel)
            {
                return;
            }
            if (returnAnswer == DialogResult.Yes)
            {
                using (CRUDReturnApproval f = new CRUDReturnApproval(0, StockID))
                {
                    f.ShowDialog();
                }
            }

            // The old values must be taken before GetDataFromControls overwrites the entity, or
            // the earlier stock movement could not be undone.
            bool isExisting = StockTransfer.ID != 0;
            int oldItemID = StockTransfer.StockItemID;
            int oldFromID = StockTransfer.FromLocation;
            int oldToID = StockTransfer.ToLocation;
            decimal oldQty = StockTransfer.QtyTransferred;
            GetDataFromControls();
            StockTransfer transfer = StockTransfer;
            if (StockTransfers.Save(ref transfer))
            {
                Utils.UpdateAudit("Save Stock Transfer: " + StockTransfer.StockCode);
            }
            else
            {
                // If the transfer record fails to save, no stock location row is touched.
                return;
            }

            if (isExisting)
            {
                // Undoes the earlier movement: the quantity goes back to the old source and is
                // taken off the old destination. Example: an earlier move of 5 from A to B, edited
                // to 3 from A to C, gives A +5 and B −5 here, then A −3 and C +3 below. In the end
                // A is down 3, B is back to where it was and C is up 3.
                AdjustStockLocation(oldItemID, oldFromID, oldQty);
                AdjustStockLocation(oldItemID, oldToID, -oldQty);
            }

            //update the stock - remove from FromLocation and add to ToLocation
            List<StockLocation> fromStock = StockLocations.FindBy(StockLocationFields.LocationID, "=", Convert.ToInt32(xcbFromLocation.EditValue), StockLocationFields.StockItemID, "=", Convert.ToInt32(xcbStockItem.EditValue));
            // Only the first matching row is changed. If the source has no row for this item,
            // nothing is subtracted.
            if (fromStock.Count > 0)
            {
                StockLocation sFromStock = fromStock[0];

                sFromStock.Qty = sFromStock.Qty - Convert.ToDecimal(this.spinQtyTransferred.Text);
                if (StockLocations.Save(ref sFromStock))
                {
                     Utils.UpdateAudit("Save Stock Location: " + sFromStock.ID, GlobalVars.gintUserID);
                }
                sFromStock = null;
            }

            List<StockLocation> toStock = StockLocations.FindBy(StockLocationFields.LocationID, "=", Convert.ToInt32(xcbToLocation.EditValue), StockLocationFields.StockItemID, "=", Convert.ToInt32(xcbStockItem.EditValue));

            // Unlike the source, a missing destination row is created holding the transferred
            // quantity.
            if (toStock.Count > 0)
            {
                StockLocation sToStock = toStock[0];
                sToStock.Qty = sToStock.Qty + Convert.ToDecimal(this.spinQtyTransferred.Text);
                if (StockLocations.Save(ref sToStock))
                {
                    Utils.UpdateAudit("Save Stock Location: " + sToStock.ID, GlobalVars.gintUserID);
                }
                sToStock = null;
            }
            else
            {
                StockLocation sToStock = new StockLocation();
                sToStock.StockItemID = Convert.ToInt32(xcbStockItem.EditValue);
                sToStock.LocationID = Convert.ToInt32(xcbToLocation.EditValue);
                sToStock.Qty = Convert.ToDecimal(this.spinQtyTransferred.Text);
                if (StockLocations.Save(ref sToStock))
                {
                    Utils.UpdateAudit("Save Stock Location: " + sToStock.ID, GlobalVars.gintUserID);
                }
                sToStock = null;
            }
            Save();
        }

        #endregion

        #region "Custom Methods"
        
        protected override void LockControls(bool boolLock)
        {
            // txtEmployee is not in this list, so it stays read-only as the designer sets it.
            xcbStockItem.Properties.ReadOnly = boolLock;
            spinQtyTransferred.Properties.ReadOnly = boolLock;
            xcbFromLocation.Properties.ReadOnly = boolLock;
            xcbToLocation.Properties.ReadOnly = boolLock;
            dateActivityDate.Properties.ReadOnly = boolLock;            
            txtActivityType.Properties.ReadOnly = boolLock;

            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
	          // The lookups take raw IDs; the matching row in their binding source supplies the
	          // text shown.
	          this.xcbStockItem.EditValue = StockTransfer.StockItemID;
	          this.spinQtyTransferred.EditValue = Convert.ToDecimal(StockTransfer.QtyTransferred);
	          this.xcbFromLocation.EditValue = StockTransfer.FromLocation;
	          this.xcbToLocation.EditValue = StockTransfer.ToLocation;
	          this.dateActivityDate.EditValue = StockTransfer.ActivityDate;	          
	          this.txtActivityType.Text = StockTransfer.ActivityType;
	
            base.BindDataToControls();
        }
         
        protected override void GetDataFromControls()
        {
	          // Convert.ToInt32 turns a null EditValue into 0, so an empty lookup saves ID 0
	          // instead of throwing.
	          StockTransfer.StockItemID = Convert.ToInt32(this.xcbStockItem.EditValue);
	          StockTransfer.QtyTransferred = Convert.ToDecimal(this.spinQtyTransferred.EditValue);
	          StockTransfer.FromLocation = Convert.ToInt32(this.xcbFromLocation.EditValue);
	          StockTransfer.ToLocation = Convert.ToInt32(this.xcbToLocation.EditValue);
	          // A null date converts to DateTime.MinValue.
	          StockTransfer.ActivityDate = Convert.ToDateTime(this.dateActivityDate.EditValue);
             StockTransfer.EmpID = GlobalVars.gintUserID;
	          StockTransfer.ActivityType = this.txtActivityType.Text;

            base.GetDataFromControls();
        }

        /// <summary>
        /// Adds change, which may be negative, to the first stock row for this item and location,
        /// and writes an audit entry when the save succeeds. If no such row exists, the call does
        /// nothing.
        /// </summary>
        private void AdjustStockLocation(int stockItemID, int locationID, decimal change)
        {
            List<StockLocation> stock = StockLocations.FindBy(StockLocationFields.LocationID, "=", locationID, StockLocationFields.StockItemID, "=", stockItemID);
            if (stock.Count > 0)
            {
                StockLocation sStock = stock[0];
                sStock.Qty = sStock.Qty + change;
                if (StockLocations.Save(ref sStock))
                {
                    Utils.UpdateAudit("Save Stock Location: " + sStock.ID, GlobalVars.gintUserID);
                }
            }
        }

        #endregion
    }
}
