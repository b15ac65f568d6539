/*
 * Lets the user pick a source and a destination location, list the stock items held at the
 * destination, and open a stock-item browser for the transfer. RefreshData fills three binding
 * sources from the business layer. The two location pickers and the destination grid read from
 * those sources. Picking a destination, or stopping a transfer, reloads the grid through
 * RefreshStoreItems. Start Transfer passes this form and both location IDs to a modal
 * BrowseStockItems dialog.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using DevExpress.XtraBars;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    public partial class BulkTransfer : BaseForm
    {
        private List<StockLocation> stockLocations;
        private List<Location> locations;
        private List<StockItem> stockItems;
        private List<StockItem> toStockItems;

        #region Constructors

		public BulkTransfer() 
			: base()
		{
			this.InitializeComponent();
		}
		
		#endregion       

        #region Event Handlers

        /// <summary>
        /// The three base bar buttons are hidden after LoadForm runs, so this form offers no
        /// refresh, save or print from the bar.
        /// </summary>
        private void BulkTransfer_Load(object sender, EventArgs e)
        {
            this.LoadForm();

            btnRefresh.Visibility = BarItemVisibility.Never;
            btnSave.Visibility = BarItemVisibility.Never;
            btnPrint.Visibility = BarItemVisibility.Never;
        }

        #endregion

        #region Overriden Methods

        public override void RefreshData()
        {
            stockLocations = StockLocations.Find();
            locations = Locations.Find();
            stockItems = StockItems.Find();

            bsStores.DataSource = stockLocations;
            bsLocations.DataSource = locations;
            bsStockItems.DataSource = stockItems;
        }

        protected override void BindDataToControls()
        {
            // Both pickers start at 0 before the base binding runs. btnTransfer_Click checks the
            // pickers' Text, not this 0, to decide whether a location was chosen.
            xcbFromLocation.EditValue = 0;
            xcbToLocation.EditValue = 0;

            base.BindDataToControls();
        }

        #endregion


        private void btnTransfer_Click(object sender, EventArgs e)
        {
            // The buttons are swapped before the check, so Stop Transfer stays showing even when
            // the message box reports a missing location.
            btnTransfer.Visible = false;
            btnStopTransfer.Visible = true;
            if (!String.IsNullOrEmpty(xcbFromLocation.Text) && !String.IsNullOrEmpty(xcbToLocation.Text))
            {
                // ShowDialog blocks until the dialog closes. The From and To IDs are read once
                // here, so changing a picker afterwards does not affect the open dialog.
                BrowseStockItems frm = new BrowseStockItems(this, Convert.ToInt32(xcbFromLocation.EditValue), Convert.ToInt32(xcbToLocation.EditValue));
                frm.ShowDialog();
            }
            else
            {
                DevExpress.XtraEditors.XtraMessageBox.Show("Please select both To and From store locations.", "Small Problem");
            }
        }

        private void btnStopTransfer_Click(object sender, EventArgs e)
        {
            btnStopTransfer.Visible = false;
            btnTransfer.Visible = true;
            RefreshStoreItems();
        }

        private void xcbToLocation_EditValueChanged(object sender, EventArgs e)
        {
            RefreshStoreItems();
        }

        public void RefreshStoreItems()
        {
            // Convert.ToInt32 turns a null EditValue into 0, so a cleared To picker queries items
            // whose stock location is 0. Each call replaces the list the grid shows.
            toStockItems = StockItems.FindBy(Constants.StockItemFields.StockLocation, Convert.ToInt32(xcbToLocation.EditValue));
            bsToStockItems.DataSource = toStockItems;
        }
    }
}
