/*
 * Lets a user view, add, edit and delete one stock location record, which pairs a stock item with
 * a location and a quantity, on top of the shared BaseCRUD form. RefreshData loads the record for
 * the id given to the constructor, along with the stock item and location lists that feed the two
 * lookups. BindDataToControls copies the record into the editors, and GetDataFromControls copies
 * the editor values back before a save. All three editors start read-only, and LockControls
 * switches them together.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using NorlaVio.BusinessEntities;



namespace NorlaVio.UserInterface
{
    public partial class CRUDStockLocation : BaseCRUD
    {

        #region Fields (3)

        /// <summary>
        /// Backing field for the StockLocation property; it may be null until the getter first
        /// runs.
        /// </summary>
        private StockLocation _StockLocation;
        private List<StockItem> stockItems;
        private List<Location> locations;
        #endregion Fields

        #region Properties (1)

        public StockLocation StockLocation
        {
            get
            {
                // The getter never returns null: when the field is empty, including after
                // RefreshData stores a null lookup result, it creates a blank entity and keeps it.
                if (_StockLocation == null)
                    _StockLocation = new StockLocation();

                return _StockLocation;
            }
            set {
                _StockLocation = value;
            }
        }


        #endregion Properties

        #region Constructors (1)

        public CRUDStockLocation(int id)
        {
            InitializeComponent();
            this.id = id;
        }

        #endregion Constructors

        #region Methods (9)

        // Protected Methods (7)

        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            base.AddRecord();

            // An id of 0 opens the form for a new record; it is shown modally and disposed once it
            // closes.
            using (CRUDStockLocation form = new CRUDStockLocation(0))
            {
                form.ShowDialog();
            }
        }

        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            base.DeleteRecord();

            // Button2 makes No the default, so pressing Enter does not delete the record.
            if (DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to delete this Stock Location?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                if (BusinessLogicLayer.StockLocations.Delete(StockLocation))
                {
                    // The audit entry is written only when the delete reports success, but the
                    // form closes either way once the user confirms.
                    BusinessLogicLayer.Utils.UpdateAudit("Delete Stock Location: " + StockLocation.LocationID);
                }

                base.CloseForm();
            }
        }

        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            base.EditRecord();
            BusinessLogicLayer.Utils.UpdateAudit("Edit Stock Location: " + StockLocation.LocationID);
        }

        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // The editor values must be copied into the entity before it is passed to Save.
            GetDataFromControls();

            StockLocation customer = StockLocation;

            BusinessLogicLayer.StockLocations.Save(ref customer);

            BusinessLogicLayer.Utils.UpdateAudit("Save Stock Location: " + StockLocation.LocationID);
            base.Save();
        }

        protected override void BindDataToControls()
        {
            xcbStockItems.EditValue = StockLocation.StockItemID;
            xcbLocations.EditValue = StockLocation.LocationID;
            spinQty.EditValue = Convert.ToDecimal(StockLocation.Qty);
            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            // Convert turns a null EditValue into 0, so a cleared lookup gives an ID of 0 instead
            // of throwing.
            StockLocation.StockItemID = Convert.ToInt32(xcbStockItems.EditValue);
            StockLocation.LocationID = Convert.ToInt32(xcbLocations.EditValue);
            StockLocation.Qty = Convert.ToDecimal(spinQty.EditValue);
            base.GetDataFromControls();
        }

        protected override void LockControls(bool boolLock)
        {
            // Passing true makes all three editors read-only, and false unlocks them all.
            this.xcbStockItems.Properties.ReadOnly = boolLock;
            this.xcbLocations.Properties.ReadOnly = boolLock;
            this.spinQty.Properties.ReadOnly = boolLock;

            base.LockControls(boolLock);
        }

        private void CRUDStockLocation_Load(object sender, EventArgs e)
        {
            base.LoadForm();
        }

        public override void RefreshData()
        {
            // When FindByID gives null, the StockLocation getter supplies an empty entity instead.
            StockLocation = BusinessLogicLayer.StockLocations.FindByID(id);
            stockItems = BusinessLogicLayer.StockItems.Find();
            locations = BusinessLogicLayer.Locations.Find();
            bsStockLocation.DataSource = StockLocation;
            bsStockItems.DataSource = stockItems;
            bsLocations.DataSource = locations;
        }


        #endregion Methods
    }
}
