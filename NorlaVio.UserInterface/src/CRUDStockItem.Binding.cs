/*
 * Moves a stock item between the StockItem entity and the form's editors, and handles the toolbar
 * actions for saving, deleting, printing and closing. BindDataToControls copies the entity into
 * the controls and then recomputes the stock value label, while GetDataFromControls copies the
 * edited values back. Saving runs CheckMandatory, copies the controls into the entity, saves it,
 * reloads and rebinds, and then calls LockControls(true) to return the form to view mode.
 * LockControls switches the listed editors between read-only and editable and swaps which toolbar
 * buttons are visible.
 */
using System;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    public partial class CRUDStockItem : DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// Fills each editor from StockItem. Integer fields go through Convert.ToDecimal because a
        /// spin editor's Value is decimal, and lookups take the raw ID as their EditValue.
        /// </summary>
        private void BindDataToControls()
        {
            // The ID is shown here but GetDataFromControls never writes it back, so editing the
            // form cannot change the entity's key.
            spinID.Value = Convert.ToDecimal(StockItem.ID);
            txtPrintDesc.Text = StockItem.PrintDesc;
            txtBarCode.Text = StockItem.BarCode;
            chkActive.Checked = StockItem.IsActive;
            picProductImage.Image = StockItem.ProductImage;
            chkDisplayOnWeb.Checked = StockItem.DisplayOnWeb;
            spinWebID.Value = Convert.ToDecimal(StockItem.WebID);
            chkUpdateToWeb.Checked = StockItem.UpdateToWeb;
            memoFullDesc.Text = StockItem.FullDesc;
            xcbDepartments.EditValue = StockItem.DeptID;
            xcbCategories.EditValue = StockItem.CategoryID;
            txtSupplierCode.Text = StockItem.SupplierItemCode;
            spinProductCost.Value = StockItem.ProductCost;
            spinLastCost.Value = StockItem.LastCost;
            spinAverageCost.Value = StockItem.AverageCost;
            spinSellBuyUnits.Value = StockItem.SellBuyUnits;
            xcbBuyUnits.EditValue = StockItem.BuyUnit;
            xcbSellUnits.EditValue = StockItem.SellUnit;
            chkTrackStock.Checked = StockItem.TrackStock;
            chkAutoReOrder.Checked = StockItem.AutoReOrder;
            spinOnHandQty.Value = StockItem.OnHandQty;
            spinOnOrderQty.Value = StockItem.OnOrderQty;
            spinReOrderQty.Value = StockItem.ReOrderQty;
            spinReOrderLevel.Value = Convert.ToDecimal(StockItem.ReOrderLevel);
            chkSoldByWeight.Checked = StockItem.SoldByWeight;
            chkOnSpecial.Checked = StockItem.OnSpecial;
            chkAutoAdjustPrice.Checked = StockItem.AutoAdjustPrice;
            spinRRPPrice.Value = StockItem.RRPPrice;
            spinSellPrice.Value = StockItem.SellPrice;
            spinPrice4.Value = StockItem.Price4;
            spinPrice5.Value = StockItem.Price5;
            spinPrice6.Value = StockItem.Price6;
            spinDiscountPrice.Value = StockItem.DiscountPrice;
            spinSpecialPrice.Value = StockItem.SpecialPrice;
            spinWebPrice.Value = StockItem.WebPrice;
            spinTotalPurchased.Value = StockItem.TotalPurchased;
            spinAverageSellprice.Value = StockItem.AverageSellprice;
            dteLastPurchased.DateTime = StockItem.LastPurchased;
            dteLastSold.DateTime = StockItem.LastSold;
            spinTotalSold.Value = StockItem.TotalSold;
            chkExtras.Checked = StockItem.Extras;
            chkCountDown.Checked = StockItem.CountDown;
            spinCountDownNum.Value = Convert.ToDecimal(StockItem.CountDownNum);
            memoComments.Text = StockItem.Comments;
            xcbGroups.EditValue = StockItem.GroupID;
            txtModel.Text = StockItem.Model;
            txtBrand.Text = StockItem.Brand;
            txtStockCode.Text = StockItem.StockCode;
            txtSize.Text = StockItem.Size;
            spinAdjustPrice.Value = StockItem.AdjustPrice;
            spinLinkQty.Value = StockItem.LinkQty;
            xcbLinkedProducts.EditValue = StockItem.LinkedProductID;
            xcbAreas.EditValue = StockItem.AreaID;
            xcbStockType.EditValue = StockItem.TypeID;
            spinAdjustPercentage.Value = StockItem.AdjustPercentage;
            xcbLocations.EditValue = StockItem.StockLocation;
            txtProductDesc.Text = StockItem.Description;
            xcbAltProducts.EditValue = StockItem.AlternativeItem;
            dteUseBy.DateTime = StockItem.UseByDate;
            spinLocationRow.Value = Convert.ToDecimal(StockItem.LocationRow);
            spinLocationBin.Value = Convert.ToDecimal(StockItem.LocationBin);
            txtLocationBay.Text = StockItem.LocationBay;
            spinReservedQty.Value = StockItem.ReservedQty;
            spinLeadTime.Value = Convert.ToDecimal(StockItem.LeadTime);
            // The entity stores whether tax applies, while the check box shows the opposite, so
            // Tax true shows unticked; GetDataFromControls inverts it back.
            chkNoGST.Checked = !StockItem.Tax;
            // Website price shows the same WebPrice value as spinWebPrice, but GetDataFromControls
            // reads only spinWebPrice.
            spinWebSitePrice.Value = StockItem.WebPrice;
            // Runs last so the value label uses the on-hand quantity and cost that were just
            // loaded.
            CalcStockFigures();
        }

        /// <summary>
        /// Copies the editors back into StockItem, trimming all text. Lookups and spins that hold
        /// integer fields go through Convert.ToInt32. ID is left as it is, so a save keeps the
        /// item's identity.
        /// </summary>
        private void GetDataFromControls()
        {
            StockItem.PrintDesc = txtPrintDesc.Text.Trim();
            StockItem.BarCode = txtBarCode.Text.Trim();
            StockItem.IsActive = chkActive.Checked;
            StockItem.ProductImage = picProductImage.Image;
            StockItem.DisplayOnWeb = chkDisplayOnWeb.Checked;
            // Convert.ToInt32 of a decimal rounds to the nearest whole number and sends halves to
            // the even neighbour, so 2.5 is stored as 2 and 3.5 as 4.
            StockItem.WebID = Convert.ToInt32(spinWebID.Value);
            StockItem.UpdateToWeb = chkUpdateToWeb.Checked;
            StockItem.FullDesc = memoFullDesc.Text.Trim();
            // Convert.ToInt32 of a null EditValue gives 0, so a lookup with nothing chosen is
            // saved as ID 0; the same applies to every lookup below.
            StockItem.DeptID = Convert.ToInt32(xcbDepartments.EditValue);
            StockItem.CategoryID = Convert.ToInt32(xcbCategories.EditValue);
            StockItem.SupplierItemCode = txtSupplierCode.Text.Trim();
            StockItem.ProductCost = spinProductCost.Value;
            StockItem.LastCost = spinLastCost.Value;
            StockItem.AverageCost = spinAverageCost.Value;
            StockItem.SellBuyUnits = spinSellBuyUnits.Value;
            StockItem.BuyUnit = Convert.ToInt32(xcbBuyUnits.EditValue);
            StockItem.SellUnit = Convert.ToInt32(xcbSellUnits.EditValue);
            StockItem.TrackStock = chkTrackStock.Checked;
            StockItem.AutoReOrder = chkAutoReOrder.Checked;
            StockItem.OnHandQty = spinOnHandQty.Value;
            StockItem.OnOrderQty = spinOnOrderQty.Value;
            StockItem.ReOrderQty = spinReOrderQty.Value;
            StockItem.ReOrderLevel = Convert.ToInt32(spinReOrderLevel.Value);
            StockItem.SoldByWeight = chkSoldByWeight.Checked;
            StockItem.OnSpecial = chkOnSpecial.Checked;
            StockItem.AutoAdjustPrice = chkAutoAdjustPrice.Checked;
            StockItem.RRPPrice = spinRRPPrice.Value;
            StockItem.SellPrice = spinSellPrice.Value;
            StockItem.Price4 = spinPrice4.Value;
            StockItem.Price5 = spinPrice5.Value;
            StockItem.Price6 = spinPrice6.Value;
            StockItem.DiscountPrice = spinDiscountPrice.Value;
            StockItem.SpecialPrice = spinSpecialPrice.Value;
            StockItem.WebPrice = spinWebPrice.Value;
            StockItem.TotalPurchased = spinTotalPurchased.Value;
            StockItem.AverageSellprice = spinAverageSellprice.Value;
            StockItem.LastPurchased = dteLastPurchased.DateTime;
            StockItem.LastSold = dteLastSold.DateTime;
            StockItem.TotalSold = spinTotalSold.Value;
            StockItem.Extras = chkExtras.Checked;
            StockItem.CountDown = chkCountDown.Checked;
            StockItem.CountDownNum = Convert.ToInt32(spinCountDownNum.Value);
            StockItem.Comments = memoComments.Text.Trim();
            StockItem.GroupID = Convert.ToInt32(xcbGroups.EditValue);
            StockItem.Model = txtModel.Text.Trim();
            StockItem.Brand = txtBrand.Text.Trim();
            StockItem.StockCode = txtStockCode.Text.Trim();
            StockItem.Size = txtSize.Text.Trim();
            StockItem.AdjustPrice = spinAdjustPrice.Value;
            StockItem.LinkQty = spinLinkQty.Value;
            StockItem.LinkedProductID = Convert.ToInt32(xcbLinkedProducts.EditValue);
            StockItem.AreaID = Convert.ToInt32(xcbAreas.EditValue);
            StockItem.TypeID = Convert.ToInt32(xcbStockType.EditValue);
            StockItem.AdjustPercentage = spinAdjustPercentage.Value;
            StockItem.StockLocation = Convert.ToInt32(xcbLocations.EditValue);
            StockItem.Description = txtProductDesc.Text.Trim();
            StockItem.AlternativeItem = Convert.ToInt32(xcbAltProducts.EditValue);
            StockItem.UseByDate = dteUseBy.DateTime;
            StockItem.LocationRow = Convert.ToInt32(spinLocationRow.Value);
            StockItem.LocationBin = Convert.ToInt32(spinLocationBin.Value);
            StockItem.LocationBay = txtLocationBay.Text.Trim();
            StockItem.ReservedQty = spinReservedQty.Value;
            StockItem.LeadTime = Convert.ToInt32(spinLeadTime.Value);
            // Reverses the inversion done when binding: ticking No GST stores Tax as false.
            StockItem.Tax = !chkNoGST.Checked;
        }

        /// <summary>
        /// The stock value shown beside the cost: on-hand quantity times product cost.
        /// </summary>
        private void CalcStockFigures()
        {
            // The currency format follows the current culture, so 12 on hand at a cost of 3.50
            // shows 42.00 with the local currency symbol.
            lblTotalValue.Text = string.Format("{0:c}", spinOnHandQty.Value * spinProductCost.Value);
        }

        /// <summary>
        /// True is view mode (New and Edit shown), false is edit mode (Save shown).
        /// </summary>
        private void LockControls(bool boolLock)
        {
            txtPrintDesc.Properties.ReadOnly = boolLock;
            txtBarCode.Properties.ReadOnly = boolLock;
            chkActive.Properties.ReadOnly = boolLock;
            picProductImage.Properties.ReadOnly = boolLock;
            chkDisplayOnWeb.Properties.ReadOnly = boolLock;
            spinWebID.Properties.ReadOnly = boolLock;
            chkUpdateToWeb.Properties.ReadOnly = boolLock;
            memoFullDesc.Properties.ReadOnly = boolLock;
            xcbDepartments.Properties.ReadOnly = boolLock;
            xcbCategories.Properties.ReadOnly = boolLock;
            txtSupplierCode.Properties.ReadOnly = boolLock;
            spinProductCost.Properties.ReadOnly = boolLock;
            spinLastCost.Properties.ReadOnly = boolLock;
            spinAverageCost.Properties.ReadOnly = boolLock;
            spinSellBuyUnits.Properties.ReadOnly = boolLock;
            xcbBuyUnits.Properties.ReadOnly = boolLock;
            xcbSellUnits.Properties.ReadOnly = boolLock;
            chkTrackStock.Properties.ReadOnly = boolLock;
            chkAutoReOrder.Properties.ReadOnly = boolLock;
            spinOnHandQty.Properties.ReadOnly = boolLock;
            spinOnOrderQty.Properties.ReadOnly = boolLock;
            spinReOrderQty.Properties.ReadOnly = boolLock;
            spinReOrderLevel.Properties.ReadOnly = boolLock;
            chkSoldByWeight.Properties.ReadOnly = boolLock;
            chkOnSpecial.Properties.ReadOnly = boolLock;
            chkNoGST.Properties.ReadOnly = boolLock;
            chkAutoAdjustPrice.Properties.ReadOnly = boolLock;
            spinRRPPrice.Properties.ReadOnly = boolLock;
            spinSellPrice.Properties.ReadOnly = boolLock;
            spinPrice4.Properties.ReadOnly = boolLock;
            spinPrice5.Properties.ReadOnly = boolLock;
            spinPrice6.Properties.ReadOnly = boolLock;
            spinDiscountPrice.Properties.ReadOnly = boolLock;
            spinSpecialPrice.Properties.ReadOnly = boolLock;
            spinWebPrice.Properties.ReadOnly = boolLock;
            // Web category and supplier name are locked and unlocked here even though the two
            // binding methods neither fill nor read them.
            xcbWebCategory.Properties.ReadOnly = boolLock;
            spinWebSitePrice.Properties.ReadOnly = boolLock;
            spinTotalPurchased.Properties.ReadOnly = boolLock;
            spinAverageSellprice.Properties.ReadOnly = boolLock;
            dteLastPurchased.Properties.ReadOnly = boolLock;
            dteLastSold.Properties.ReadOnly = boolLock;
            spinTotalSold.Properties.ReadOnly = boolLock;
            chkExtras.Properties.ReadOnly = boolLock;
            chkCountDown.Properties.ReadOnly = boolLock;
            spinCountDownNum.Properties.ReadOnly = boolLock;
            memoComments.Properties.ReadOnly = boolLock;
            xcbGroups.Properties.ReadOnly = boolLock;
            txtModel.Properties.ReadOnly = boolLock;
            txtBrand.Properties.ReadOnly = boolLock;
            txtStockCode.Properties.ReadOnly = boolLock;
            txtSize.Properties.ReadOnly = boolLock;
            spinAdjustPrice.Properties.ReadOnly = boolLock;
            spinLinkQty.Properties.ReadOnly = boolLock;
            xcbLinkedProducts.Properties.ReadOnly = boolLock;
            xcbAreas.Properties.ReadOnly = boolLock;
            xcbStockType.Properties.ReadOnly = boolLock;
            spinAdjustPercentage.Properties.ReadOnly = boolLock;
            txtSupplier.Properties.ReadOnly = boolLock;
            xcbLocations.Properties.ReadOnly = boolLock;
            txtProductDesc.Properties.ReadOnly = boolLock;
            xcbAltProducts.Properties.ReadOnly = boolLock;
            dteUseBy.Properties.ReadOnly = boolLock;
            spinLocationRow.Properties.ReadOnly = boolLock;
            spinLocationBin.Properties.ReadOnly = boolLock;
            txtLocationBay.Properties.ReadOnly = boolLock;
            spinReservedQty.Properties.ReadOnly = boolLock;
            spinLeadTime.Properties.ReadOnly = boolLock;
            // New and Edit are shown in view mode and Save in edit mode, so the two sets are never
            // visible together.
            if (boolLock)
            {
                this.btnNew.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
                this.btnEdit.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
                this.btnSave.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            }
            else
            {
                this.btnNew.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
                this.btnEdit.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
                this.btnSave.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
            }
        }

        /// <summary>
        /// The mandatory check comes first so that nothing is copied or saved when a check fails.
        /// CheckMandatory can also rewrite controls, for example by truncating the stock code or
        /// filling empty dates, and those changes are then copied into the entity.
        /// </summary>
        private void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (CheckMandatory())
            {
                GetDataFromControls();
                // Save takes the entity by ref, so the local receives whatever Save puts back, and
                // the new ID is read from that local.
                StockItem stockItem = StockItem;
                StockItems.Save(ref stockItem);
                // intID and boolNew are updated before RefreshData, so a newly created item is
                // treated as an existing one from here on. This also means txtRRP_Leave no longer
                // seeds the average sell price.
                intID = stockItem.ID;
                boolNew = false;
                // The audit entry names the item by the stock code after the save.
                Utils.UpdateAudit("Save Stock Item: " + StockItem.StockCode, GlobalVars.gintUserID);
                RefreshData();
                // Rebinding after the refresh shows the values as saved, and it recomputes the
                // stock value label.
                BindDataToControls();
                LockControls(true);

                // The preference decides whether the form closes after a save. The close happens
                // only after the rebind and lock, and DialogResult is not set here, unlike in the
                // delete and close handlers.
                if (Convert.ToBoolean(NorlaVio_Prefs.GetField(Constants.NorlaVio_PrefFields.CloseAfterSaving)))
                    this.Close();
            }
        }

        private void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // The question defaults to No (Button2), so pressing Enter does not delete the item.
            if (XtraMessageBox.Show("Are you sure you want to delete this stock item?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                StockItems.Delete(StockItem);
                // The audit entry reads StockCode from the in-memory entity, which still holds its
                // values after the delete.
                Utils.UpdateAudit("Delete Stock Item: " + StockItem.StockCode, GlobalVars.gintUserID);
                // OK tells the caller the item was deleted, which differs from the Cancel set by
                // the Close button.
                this.DialogResult = DialogResult.OK;
                this.Close();
            }
        }

        private void btnPrint_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Previews a report built with no arguments, not one tied to this item. The using
            // block disposes the report once the preview dialog closes.
            using (rptStockList report = new rptStockList())
            {
                report.ShowPreviewDialog();
            }
        }

        private void btnClose_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Cancel tells the caller that nothing was deleted. Edits that were not saved are
            // simply dropped.
            this.DialogResult = DialogResult.Cancel;
            this.Close();
        }

        /// <summary>
        /// Recomputes the value label from the current on-hand quantity and product cost after
        /// focus leaves the cost field.
        /// </summary>
        private void txtProductCost_Leave(object sender, EventArgs e)
        {
            CalcStockFigures();
        }

        /// <summary>
        /// CalcStockFigures reads only on-hand quantity and product cost, so this recompute shows
        /// the same figure unless one of those two has changed.
        /// </summary>
        private void txtTotalPurchased_Leave(object sender, EventArgs e)
        {
            CalcStockFigures();
        }

        /// <summary>
        /// Changing the buy unit leads to the same recompute from on-hand quantity and cost.
        /// </summary>
        private void xcbBuyUnits_EditValueChanged(object sender, EventArgs e)
        {
            CalcStockFigures();
        }
    }
}
