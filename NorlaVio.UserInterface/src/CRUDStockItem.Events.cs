using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraReports.UI;
using DevExpress.XtraRichEdit;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    public partial class CRUDStockItem : DevExpress.XtraEditors.XtraForm
    {
        private void txtRRP_Leave(object sender, EventArgs e)
        {
            // If there was no Selling price in Sell Price, default it from RRP.
            // If its a new Stock Item default Average Selling to Sell Price

            if (spinSellPrice.Text.Trim() == "0.00")
                spinSellPrice.Text = spinRRPPrice.Text.ToString();

            // Average Selling is only seeded for a new item; an existing item keeps its history.
            if (boolNew)
                spinAverageSellprice.Text = spinSellPrice.Text;
        }

        private void txtSellPrice_Leave(object sender, EventArgs e)
        {
            // Single & evaluates both sides, so the Text check runs even when boolNew is false; it
            // has no side effects.
            if ((boolNew) & (spinSellPrice.Text.Trim() != string.Empty))
                spinAverageSellprice.Text = spinSellPrice.Text;
        }

        private void btnTransferIn_Click(object sender, EventArgs e)
        {
            DevExpress.XtraEditors.XtraMessageBox.Show("This module is not registered on this system.", "Unavailable");
        }

        private void btnTransferOut_Click(object sender, EventArgs e)
        {
            DevExpress.XtraEditors.XtraMessageBox.Show("This module is not registered on this system.", "Unavailable");
        }

        private void btnDeleteBarcode_Click(object sender, EventArgs e)
        {
            string message;

            // Ask if user really wants to delete this barcode
            message = "Are you sure you wish to Delete the selected BarCode?";

            DevExpress.XtraEditors.XtraMessageBox.Show(message, "Delete BarCode", MessageBoxButtons.YesNo,
            MessageBoxIcon.Question, MessageBoxDefaultButton.Button2);

        }

        private void txtNewBarCode_Leave(object sender, EventArgs e)
        {
        }

        private void txtBarCode_Leave(object sender, EventArgs e)
        {
        }

        private void chkOnSpecial_CheckedChanged(object sender, EventArgs e)
        {
            // If this item is on the Web, Mark it for updating at close
            if (spinSpecialPrice.Text.Trim() != string.Empty)
                SetWebUpdateFlag();
        }

        private void xcbCategory_EditValueChanged(object sender, EventArgs e)
        {
            // If this item is on the Web, Mark it for updating at close
            SetWebUpdateFlag();
        }

        private void txtWebPrice_EditValueChanged(object sender, EventArgs e)
        {
            //Web Price and Website Price are the same thing
            spinWebSitePrice.Text = spinWebPrice.Text.Trim();
            // This handler and the Website Price handler each set the other field's text, so a
            // change in one fires the other's EditValueChanged. It stops once the text set is the
            // same as the text already there.
            SetWebUpdateFlag();
        }

        private void txtWebSitePrice_EditValueChanged(object sender, EventArgs e)
        {
            //Web Price and Website Price are the same thing
            spinWebPrice.Text = spinWebSitePrice.Text.Trim();
            SetWebUpdateFlag();
        }

        private void memoFullDescription_EditValueChanged(object sender, EventArgs e)
        {
            SetWebUpdateFlag();
        }

        private static  void SetWebUpdateFlag()
        {
            // Both flags are global, so once set the web update stays pending across forms until
            // something else clears it.
            if (GlobalVars.gboolWebModule)   // Only bother if we actually have a Web module installed
                 GlobalVars.gboolWebUpdate = true;  // List price has changed - may need to update the web
        }

        private bool CheckMandatory()
        {
            // Check that the necessary information has been entered
            if (string.IsNullOrEmpty(txtStockCode.Text))
            {
                XtraMessageBox.Show("A Stock Code is required", "Small problem");
                txtStockCode.Focus();	// Move it to the field
                return false;
            }

            // The check uses the trimmed length but Substring cuts the untrimmed text, so leading
            // spaces count toward the 50 characters. This rule truncates and goes on, while the
            // description rules stop the save.
            if (txtStockCode.Text.Trim().Length > 50)
            {
                XtraMessageBox.Show("Stock Code will be truncated to fit", "Please note");
                txtStockCode.Text = txtStockCode.Text.Substring(0, 50);
            }

            if (txtProductDesc.Text.Trim() == string.Empty)
            {
                XtraMessageBox.Show("A Product Description must be entered.", "Small Problem");
                txtProductDesc.Focus();
                return false;
            }

            if (txtProductDesc.Text.Trim().Length > 250)
            {
                XtraMessageBox.Show("A maximum of 250 characters is allowed for the  description. Please reduce the number of characters used.", "Small Problem");
                txtProductDesc.Focus();
                return false;
            }

            if (txtPrintDesc.Text.Trim().Length > 25)
            {
                XtraMessageBox.Show("A maximum of 25 characters is allowed for the print description. Please reduce the number of characters used.", "Small Problem");
                txtPrintDesc.Focus();
                return false;
            }


            if (spinSellPrice.Text.Trim() == string.Empty)
            {
                XtraMessageBox.Show("A Sell Price must be entered for this Product.", "Small Problem");
                spinSellPrice.Focus();
                return false;
            }

            if (xcbSellUnits.Text.Trim() == string.Empty)
            {
                XtraMessageBox.Show("A Sell Unit is required for this Product.", "Small Problem");
                xcbSellUnits.Focus();
                return false;
            }

            if (chkOnSpecial.CheckState == CheckState.Checked)
            {
                // Text that is not a number, such as an empty Special price, is treated as missing
                // and shows the message.
                if (!decimal.TryParse(spinSpecialPrice.Text, out decimal specialPrice) || specialPrice <= 0.00M)
                {
                    XtraMessageBox.Show("You have indicated this product is on special, but have not entered a Special price. Please enter a Special price greater than zero.", "Small Problem");
                    spinSpecialPrice.Focus();
                    return false;
                }
            }

            if (chkDisplayOnWeb.CheckState == CheckState.Checked)
            {
                // Same conversion rule as the Special price: an empty Web price fails validation.
                if (!decimal.TryParse(spinWebPrice.Text, out decimal webPrice) || webPrice <= 0.00M)
                {
                    XtraMessageBox.Show("You have indicated this is a web product, but have not entered a Web price. Please enter a Web price greater than zero.", "Small Problem");
                    spinWebPrice.Focus();
                    return false;
                }
            }
            if (chkDisplayOnWeb.CheckState == CheckState.Checked &&  xcbWebCategory.EditValue is null)
            {
                XtraMessageBox.Show("You have indicated this is a web product, but have not entered a Web category. Please enter a Web category.", "Small Problem");
                xcbWebCategory.Focus();
                return false;
            }


            // Max 250 chars
            if (txtSupplierCode.Text.Trim().Length > 250)
            {
                XtraMessageBox.Show("A maximum of 250 characters is allowed for the Supplier product code. Please reduce the number of characters used.", "Small Problem");
                txtSupplierCode.Focus();
                return false;
            }


            if (dteLastPurchased.Text.Trim() == string.Empty)
            {
                // Empty dates are filled with a date twelve years back instead of being left
                // blank, so the save always carries a value. This changes the form even when a
                // later check fails.
                dteLastPurchased.DateTime = System.DateTime.Today.AddYears(-12);
             }

            if (dteLastSold.Text.Trim() == string.Empty)
            {
                dteLastSold.DateTime =  System.DateTime.Today.AddYears(-12);
             }
            return true;
        }

        private static void UpdateWeb(Product p)
        {
        }

        private void spinOnHandQty_EditValueChanged(object sender, System.EventArgs e)
        {
           CalcStockFigures();
        }

        private void spinProductCost_EditValueChanged(object sender, EventArgs e)
        {
            CalcStockFigures();
        }


        private void xcbSupplier_Closed(object sender, DevExpress.XtraEditors.Controls.ClosedEventArgs e)
        {
        }

        private void spinOnHandQty_Leave(object sender, EventArgs e)
        {
              CalcStockFigures();
        }

        private void txtProductDesc_Leave(object sender, EventArgs e)
        {
            // If the print is empty and ProductDesc is longer than 25 chars, use the first 25 chars and prompt the user
            // to ensure that the description makes sense
            if (txtProductDesc.Text.Trim() != string.Empty)
            {
                // Print description is at most 25 characters, matching the limit checked in
                // CheckMandatory; an existing print description is never overwritten.
                if (txtPrintDesc.Text.Trim() == string.Empty)
                    if (txtProductDesc.Text.Length > 25)
                    {
                        txtPrintDesc.Text = txtProductDesc.Text.Substring(0, 25);
                    }
                    else
                        txtPrintDesc.Text = txtProductDesc.Text;

           }
        }

        private void gvwPurchaseOrders_DoubleClick(object sender, System.EventArgs e)
        {
            int intPOrderID;

            // Double clicks can come from other senders; only a grid view has a focused row to
            // read the ID from.
            if (sender is BaseView == false)		    // Only interested in GridCells
                return;

            // Convert.ToInt32 of a null cell value gives 0, which would open the form as a new
            // purchase order.
            intPOrderID = System.Convert.ToInt32(gvwPurchaseOrders.GetFocusedRowCellValue("ID"));
            // Open the Purchase Order screen for editing
            using (CRUDPurchaseOrder Form = new CRUDPurchaseOrder(intPOrderID))
            {
                Form.ShowDialog();
            }

            // Refresh the stock Item - required as the serial number could have been cancelled in the Purchase order
            RefreshData();
        }

        private void btnCopy_ItemClick(object sender, ItemClickEventArgs e)
        {
            // This is the same object as StockItem, not a copy, so its ID and StockCode are kept
            // and put back after the save. Saving with ID 0 gets a new ID back
            // through the ref parameter, which the new form then opens.
            var originalID = StockItem.ID;
            var originalStockCode = StockItem.StockCode;
            var newStockItem = StockItem;
            newStockItem.ID = 0;
            newStockItem.StockCode = string.Empty;
            StockItems.Save(ref newStockItem);
            var newID = newStockItem.ID;
            StockItem.ID = originalID;
            StockItem.StockCode = originalStockCode;

            using (var frmStockItem = new CRUDStockItem(newID))
            {
                frmStockItem.ShowDialog();
            }

        }

        private void spinAdjustPercentage_Leave(object sender, EventArgs e)
        {
            if (spinAdjustPercentage.Value != 0.00M)
            {
                // Treats the percentage as a fraction of cost, not a whole number: cost 10.00 with
                // 0.25 gives 10.00 + 2.50 = 12.50. A value of zero leaves the sell price as it is.
                spinSellPrice.Value = spinProductCost.Value + (spinProductCost.Value * spinAdjustPercentage.Value);
            }
        }

        private void gvwSerials_DoubleClick(object sender, EventArgs e)
        {
            int intPOrderID;

            if (sender is BaseView == false)		    // Only interested in GridCells
                return;

            intPOrderID = System.Convert.ToInt32(gvwSerials.GetFocusedRowCellValue("ID"));
            // Open the Stock Serial screen for editing
            using (CRUDStockSerial Form = new CRUDStockSerial(intPOrderID))
            {
                Form.ShowDialog();
            }

            // Refresh the stock Item
            RefreshData();
        }

        private void btnAddSerial_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Opens with ID 0 and this item's ID to create a new serial. Unlike the edit path, the
            // grids are not refreshed afterwards.
            using (CRUDStockSerial Form = new CRUDStockSerial(0, intID))
            {
                Form.ShowDialog();
            }
        }

        #region "Suppliers"
        private void txtSupplierCode_Leave(object sender, EventArgs e)
        {
            // Copy SupplierCode into StockCode when the field is empty
            if (txtStockCode.Text == string.Empty)
                txtStockCode.Text = txtSupplierCode.Text;
        }


        private void btnSupplier_Click(object sender, EventArgs e)
        {
            if (String.IsNullOrEmpty(xcbSupplier.Text) == false)
            {
                // EditValue is the supplier item's ID, not the supplier's ID; the supplier ID
                // comes from the row that is found.
                var supplierItem = SupplierItems.FindByID(System.Convert.ToInt32(xcbSupplier.EditValue));

                // A SupplierID of zero or less is taken as not found.
                if (supplierItem.SupplierID > 0)
                {
                    using (CRUDSupplier ST = new CRUDSupplier(supplierItem.SupplierID))
                        ST.ShowDialog();
                }
                else
                {
                    XtraMessageBox.Show("This supplier could not be found", "Small problem");

                }
            }
        }


        private void btnAddSupplier_ItemClick(object sender, ItemClickEventArgs e)
        {
            using (CRUDSupplierItem Form = new CRUDSupplierItem(0, 0, StockItem.ID))
            {
                Form.ShowDialog();
            }

            // Refresh the display to update the grids
            RefreshData();
        }

        private void xcbSupplier_Leave(object sender, EventArgs e)
        {
            // Find the Supplier in Supplier Files
            GetItemDetailsFromSupplier();
        }

        /// <summary>
        /// Runs on both Leave and EditValueChanged, so a single pick may look up the supplier twice
        /// and overwrite txtSupplierCode each time.
        /// </summary>
        private void xcbSupplier_EditValueChanged(object sender, EventArgs e)
        {
            // Find the Supplier in Supplier Files
             GetItemDetailsFromSupplier();
        }


        private void btnBrowseSuppliers_ItemClick(object sender, ItemClickEventArgs e)
        {
            using (BrowseSupplierItems Form = new BrowseSupplierItems(StockItem.ID))
            {
                Form.ShowDialog();
            }

            // Refresh the display to update the grids
            RefreshData();
        }

        private void GetItemDetailsFromSupplier()
        {
            if (String.IsNullOrEmpty(xcbSupplier.Text) == false)
            {
                var row =  SupplierItems.FindByID(System.Convert.ToInt32(xcbSupplier.EditValue));
                // Rows with no supplier leave the supplier name and code fields untouched.
                if (row.SupplierID > 0)
                {
                    Supplier = Suppliers.FindByID(row.SupplierID);
                    if (Supplier != null)
                    {
                        txtSupplier.Text = Supplier.SupplierName;
                    }
                    txtSupplierCode.Text = row.SupplierStockCode;
                }

            }
        }

        private void btnPOrder_ItemClick(object sender, ItemClickEventArgs e)
        {

            // An order always asks for at least one unit; the re-order quantity is used only when
            // positive.
            int intOrderQty = 1;
            if (StockItem.ReOrderQty > 0)
                intOrderQty =  System.Convert.ToInt32( StockItem.ReOrderQty);

            // launch the purchase order form, with this mode, supplier, itemID and orderqty passed.
            using (CRUDPurchaseOrder FormPO = new CRUDPurchaseOrder(0, StockItem.SupplierID, StockItem.ID, intOrderQty) )
            {
                FormPO.ShowDialog();
            }
        }
        #endregion



        private void btnTransferStock_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Not modal and not disposed here, unlike the other forms, so this form is not
            // refreshed when the transfer is saved.
            CRUDStockTransfer Form = new CRUDStockTransfer(0, intID);
            Form.Show();
        }

        private void gvwTransfers_DoubleClick(object sender, EventArgs e)
        {
              int id;

              if (sender is BaseView == false)
                  return;

              id = System.Convert.ToInt32(gvwTransfers.GetFocusedRowCellValue("ID"));
              using (CRUDStockTransfer Form = new CRUDStockTransfer(id))
              {
                  Form.ShowDialog();
              }
              RefreshData();
        }

        private void xcbLocations_Leave(object sender, EventArgs e)
        {
            // This shows every time focus leaves the field, whether or not the location changed.
            XtraMessageBox.Show(@"Changing the default location will not transfer stock to the new default location. Please click on ""Transfer Stock"" to transfer stock", "Default Stock Location changed", MessageBoxButtons.OK, MessageBoxIcon.Information);
        }

        private void xcbAltProducts_Leave(object sender, EventArgs e)
        {
            // if the user selects an alternative stock item, make the goto button visible
            if (string.IsNullOrWhiteSpace(xcbAltProducts.Text) == false)
                btnAltItem.Visible = true;

        }

        private void btnAltItem_Click(object sender, EventArgs e)
        {
            // the value in the LookupEdit is the ProductID of the Alt product, it is not a Product object.
            int productID = System.Convert.ToInt32(xcbAltProducts.EditValue);

            using (CRUDStockItem frm = new CRUDStockItem(productID) )
            {
                frm.ShowDialog();
            }

        }

        private void btnAddMSDS_Click(object sender, EventArgs e)
        {
            // Check that this Stock Item is not already in the MSDS Register
            var msds = MSDSRegisters.FindBy(MSDSRegisterFields.StockID, StockItem.ID);
            // Only the first register entry is opened, even when more than one matches.
            if (msds.Count > 0)
            {
                if (XtraMessageBox.Show("This stock item has already been included in the MSDS Register. Do you want to view the entry?",
                    "Note", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                {
                    using (var frmMSDS = new CRUDMSDSRegister(msds[0].ID))
                    {
                        frmMSDS.ShowDialog();
                    }
                }
            }
            else
            {
                using (var frmMSDS = new CRUDMSDSRegister(0, StockItem.ID))
                {
                    frmMSDS.ShowDialog();
                }
            }
        }

        private void spinLocationRow_EditValueChanged(object sender, EventArgs e)
        {
            // Any change to row, bin or bay marks the stock as moved, including changes made while
            // loading values into the form.
            stockMoved = true;
        }

        private void spinLocationBin_EditValueChanged(object sender, EventArgs e)
        {
            stockMoved = true;
        }

        private void txtLocationBay_EditValueChanged(object sender, EventArgs e)
        {
            stockMoved = true;
        }

        private void btnRA_ItemClick(object sender, ItemClickEventArgs e)
        {
            using (var frmRARequest = new CRUDReturnApproval(0, StockItem.ID))
            {
                frmRARequest.ShowDialog();
            }

        }

        private void btnStockLabel_ItemClick(object sender, ItemClickEventArgs e)
        {
            var reportDoc = new rptStockLabel(StockItem.ID);
            reportDoc.ShowPreviewDialog();
        }

        protected override void Dispose(bool disposing)
        {
            // components is the designer container; the base class disposes the rest of the form.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
    }
}
