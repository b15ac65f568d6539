/*
 * Shows the equipment charge rates in a read-only grid that is bound through a binding source and
 * reloaded from the business layer on load, on Refresh, after a delete and after a double-click
 * edit. New opens the edit form without waiting for it, passing ID 0, while a double-click opens
 * it modally for the focused row's ID. Delete asks for confirmation, looks the record up again by
 * the focused row's ID, deletes it and writes an audit entry when the delete succeeds. Set copies
 * the charging rates, in the order Find returns them, into the numbered rate slots of every
 * equipment record and then saves each record.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;

using NorlaVio.BusinessEntities;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;

namespace NorlaVio.UserInterface
{
    public partial class BrowseEquipmentChargeRates : XtraForm
    {
        //===============================================================================
        private int intID;
        public string layoutFile;

        /// <summary>
        /// Holds the list from the latest RefreshData call, which is also the binding source's data
        /// source, so the grid rows and this list are the same objects.
        /// </summary>
        List<EquipmentChargeRate> EquipmentChargeRates;
        //===============================================================================
        public BrowseEquipmentChargeRates()
        {
            InitializeComponent();
        }
        //===============================================================================
        private void BrowseEquipmentChargeRates_Load(object sender, EventArgs e)
        {
            RefreshData();
        }
        //===============================================================================
        private void RefreshData() 
        {
            // Assigning a newly fetched list as the DataSource rebinds the grid, so rows that were
            // added, edited or deleted elsewhere show up here.
            EquipmentChargeRates = BusinessLogicLayer.EquipmentChargeRates.Find();
            bsEquipmentChargeRates.DataSource = EquipmentChargeRates;
        }
        //===============================================================================
        private void btnRefresh_ItemClick(object sender, ItemClickEventArgs e)
        {
            RefreshData();
        }
        //===============================================================================
        private void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            // The form is shown without waiting for it to close, so this handler does not reload
            // the grid afterwards, and new records appear only after Refresh or another reload.
            CRUDEquipmentChargeRate crud = new CRUDEquipmentChargeRate(0);
            crud.Show();
        }
        //===============================================================================
        private void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Button2 makes No the default, so pressing Enter on the prompt does not delete
            // anything.
            if (XtraMessageBox.Show("Are you sure you want to delete this Equipment Charge Rate?",
                                    "Are you sure",
                                    MessageBoxButtons.YesNo,
                                    MessageBoxIcon.Question,
                                    MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // The ID column is not visible, but it is still in the view's columns and the
                // bound data, so its value can be read from the focused row.
                intID = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                EquipmentChargeRate objRate = BusinessLogicLayer.EquipmentChargeRates.FindByID(intID);
                // The audit entry is written only when Delete returns true; the grid is reloaded
                // in either case.
                if (BusinessLogicLayer.EquipmentChargeRates.Delete(objRate))
                {
                    BusinessLogicLayer.Utils.UpdateAudit("DELETE Equip Charge Rate: " + objRate.ChargeName, BusinessLogicLayer.GlobalVars.gintUserID);
                }
                RefreshData();
            }
        }
        //===============================================================================
        private void btnPrint_ItemClick(object sender, ItemClickEventArgs e)
        {
            // The print options are set again on each click, just before the ribbon print preview
            // opens for the grid view.
            gvw.OptionsPrint.AllowCancelPrintExport = true;
            gvw.OptionsPrint.AutoResetPrintDocument = true;
            gvw.OptionsPrint.AutoWidth = false;
            gvw.OptionsPrint.PrintDetails = true;
            gvw.OptionsPrint.PrintFilterInfo = true;
            gvw.OptionsPrint.PrintFooter = true;
            gvw.OptionsPrint.PrintGroupFooter = true;
            gvw.OptionsPrint.PrintHeader = true;
            gvw.OptionsPrint.PrintHorzLines = true;
            gvw.OptionsPrint.ShowPrintExportProgress = true;
            gvw.OptionsPrint.UsePrintStyles = true;
            gvw.ShowRibbonPrintPreview();
        }
        //===============================================================================
        private void btnClose_ItemClick(object sender, ItemClickEventArgs e)
        {
            Dispose(true);
            this.Close();
        }
        //=========================================================================================================
        private void gvw_DoubleClick(object sender, EventArgs e)
        {
            CrudEquipmentChargeRate(sender, e);
        }
        //===========================================================
        private void CrudEquipmentChargeRate(object sender, EventArgs e)
        {
            // The grid view's DoubleClick is wired here, so the sender is the view; any other
            // sender does nothing.
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                int chargeID = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                // ShowDialog blocks until the edit form closes, and the using block disposes it
                // then, so the RefreshData that follows shows any changes that were saved.
                using (CRUDEquipmentChargeRate frm = new CRUDEquipmentChargeRate(chargeID))
                {
                    frm.ShowDialog();
                }
                RefreshData();
            }
        }
        //=============================================================================
        private void btnSetRates_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (XtraMessageBox.Show("Are you sure you want to set all equipment charge rates?" + Environment.NewLine +
                                    "(All charge rates previously set will be over-written by the new rates)",
                                    "Are you sure",
                                    MessageBoxButtons.YesNo,
                                    MessageBoxIcon.Question,
                                    MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                pbRates.Position = 0;
                pbRates.Properties.Step = 1;
                pbRates.Properties.PercentView = true;
                pbRates.Properties.Minimum = 0;

                // Every equipment record and every charge rate is loaded; the loop below changes
                // only these objects in memory until the save loop writes them back.
                List<Equipment> EqArray = BusinessLogicLayer.Equipments.Find();
                List<EquipmentChargeRate> RateArray = BusinessLogicLayer.EquipmentChargeRates.Find();

                pbRates.Properties.Maximum = EqArray.Count;

                // This counter maps each rate's position in RateArray to a slot. For example, with
                // rates of 10, 15 and 20 in that order, every equipment gets ChargeRate1 = 10,
                // ChargeRate2 = 15 and ChargeRate3 = 20, and slots 4 to 8 keep their earlier
                // values.
                Int16 intRateIndex = 1;
                foreach (EquipmentChargeRate objEquipCharge in RateArray)
                {
                    // Each case writes the same rate into one slot on every equipment, so all
                    // equipment end up with identical values in the slots that are set.
                    switch (intRateIndex)
	                {
                        case 1:
                            foreach (Equipment objEquip in EqArray)
                            {
                                objEquip.ChargeRate1 = objEquipCharge.ChargingRate;                                
                            }
                            break;
                        case 2:
                            foreach (Equipment objEquip in EqArray)
                            {
                                objEquip.ChargeRate2 = objEquipCharge.ChargingRate;                                
                            }
                            break;
                        case 3:
                            foreach (Equipment objEquip in EqArray)
                            {
                                objEquip.ChargeRate3 = objEquipCharge.ChargingRate;
                            }
                            break;
                        case 4:
                            foreach (Equipment objEquip in EqArray)
                            {
                                objEquip.ChargeRate4 = objEquipCharge.ChargingRate;                                
                            }
                            break;
                        case 5:
                            foreach (Equipment objEquip in EqArray)
                            {
                                objEquip.ChargeRate5 = objEquipCharge.ChargingRate;                                
                            }
                            break;
                        case 6:
                            foreach (Equipment objEquip in EqArray)
                            {
                                objEquip.ChargeRate6 = objEquipCharge.ChargingRate;                                
                            }
                            break;
                        case 7:
                            foreach (Equipment objEquip in EqArray)
                            {
                                objEquip.ChargeRate7 = objEquipCharge.ChargingRate;                                
                            }
                            break;
                        case 8:
                            foreach (Equipment objEquip in EqArray)
                            {
                                objEquip.ChargeRate8 = objEquipCharge.ChargingRate;                                
                            }
                            break;
	                }


                    pbRates.PerformStep();
                    pbRates.Increment(1);
                    pbRates.Update();

                    intRateIndex += 1;
                    // Only the first eight rates are used and any later ones are ignored. When
                    // RateArray is empty, no slot changes, but every equipment record is still
                    // saved below.
                    if (intRateIndex > 8)
                        break;
                }

                // Each equipment record is then saved once, with all the slots set above.
                for (int i = 0; i < EqArray.Count; i++)
                {
                    Equipment objEquip = EqArray[i];
                    // Save takes its argument by ref, and objEquip is a local variable, so any
                    // object Save assigns back lands in that local and not in EqArray.
                    BusinessLogicLayer.Equipments.Save(ref objEquip);
                }
            }
        }

	}
}
