/*
 * Moves one Equipment entity between the form's editors and handles the form's grid and field
 * events. BindDataToControls copies the stored fields into their editors, renames the charge-rate
 * labels from eqChargeRates and shows the last-update stamp. GetDataFromControls does the reverse:
 * it turns combo and spin values into ints and decimals and stamps the update time and user.
 * CheckMandatory checks or fills in the owner and normalizes the plant id. Double-clicks on the
 * related grids open the detail form for the focused row's ID, and most handlers then call
 * RefreshData. CalcLatLong looks up the address through the Google geocoding XML service and
 * writes the latitude and longitude into the address tab.
 */
#region

using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.IO;
using System.Linq;
using System.Net;
using System.Windows.Forms;
using System.Xml;
using System.Xml.XPath;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.Presentation.PE;

#endregion

namespace NorlaVio.UserInterface
{
    public partial class CRUDEquipment : DevExpress.XtraEditors.XtraForm
    {
        #region Methods

        /// <summary>
        /// Fills every editor from the Equipment field, which must already be loaded. Lookup combos
        /// get the stored id as EditValue, so each combo shows the matching item of whatever list
        /// it is bound to. Dates go into DateTime or EditValue, and numbers go into spin values or
        /// into text through ToString.
        /// </summary>
        private void BindDataToControls()
        {
            // Identification

            chkActive.Checked = Equipment.Active;
            txtPlantID.Text = Equipment.PlantID;
            xcbParents.EditValue = Equipment.ParentID;
            txtSerialNum.Text = Equipment.SerialNum;
            xcbOwners.EditValue = Equipment.CustomerID;
            txtDescrip.Text = Equipment.Descrip;
            txtModel.Text = Equipment.Model;
            txtBrand.Text = Equipment.Brand;
            xcbEquipStatus.EditValue = Equipment.EquipStatus;
            xcbEquipTypes.EditValue = Equipment.EquipType;
            xcbCategory.EditValue = Equipment.EquipCategory;
            xcbDepartments.EditValue = Equipment.Department;
            xcbGroups.EditValue = Equipment.EquipGroup;
            xcbEmployee.EditValue = Equipment.IssuedTo;
            // Capacity is stored as an int and read back in GetDataFromControls with
            // Convert.ToInt32, which rounds to even, so a typed 2.5 is saved as 2 and 3.5 as 4.
            spinCapacity.Value = Equipment.Capacity;
            dteWarrantyExpires.EditValue = Equipment.WarrantyExpireDate;
            chkVehicle.EditValue = Equipment.IsVehicle;
            chkIncludeInReports.Checked = Equipment.IncludeInReports;
            chkIncludeInProjectAssets.Checked = Equipment.IncludeInProjectAssets;
            chkInstallList.Checked = Equipment.InstallCheckList;
            // Written with the current culture. GetDataFromControls reads this text back with
            // Convert.ToInt32, so it has to stay a plain whole number.
            txtWarrantyDuration.Text = Equipment.WarrantyDuration.ToString();
            txtLastJobNum.Text = Equipment.LastJobNum;

            // Cycles
            dteLastContact.DateTime = Equipment.LastContact;
            dteNextContact.DateTime = Equipment.NextContact;
            dteTested.DateTime = Equipment.TestDate;
            dteInspection.DateTime = Equipment.InspectionDate;
            dteCertification.DateTime = Equipment.CertificationDate;
            dteInsurance.DateTime = Equipment.InsuranceDate;
            dtePermit.DateTime = Equipment.PermitDate;
            dteCompliance.DateTime = Equipment.ComplianceDate;
            dteNextService.DateTime = Equipment.ServiceDate;
            dteLastServiced.DateTime = Equipment.LastServiced;
            dteRego.DateTime = Equipment.RegoDate;
            txtRegoNum.Text = Equipment.RegoNum;

            // Notes
            memoNotes.Text = Equipment.Notes;
            memoComments.Text = Equipment.Comments;

            // Address

            txtLong.Text = Equipment.Longtitude;
            txtLat.Text = Equipment.Latitude;

            // Maintenance

            spinCurrentHours.Value = Equipment.CurrentHours;
            spinCurrentKilometres.Value = Equipment.CurrentKilometres;
            spinMaintIntervalHours.Value = Equipment.MaintIntervalHours;
            spinMaintIntervalKilometres.Value = Equipment.MaintIntervalKilometres;
            spinMaintIntervalMonths.Value = Equipment.MaintIntervalMonth;
            spinLastServicedHours.Value = Equipment.LastServicedHours;
            spinLastServicedKlms.Value = Equipment.LastServicedKilometres;
            // The two next-service spins show what Equipments.GetRemainingHours and
            // GetRemainingKilometres return for this entity, not a stored field.
            // GetDataFromControls never reads them back.
            spinNextServiceHours.Value = Equipments.GetRemainingHours(Equipment);
            spinNextServiceKilometres.Value = Equipments.GetRemainingKilometres(Equipment);

            // Financial
            dteAcquired.EditValue = Equipment.AcquireDate;
            dteDestroyed.EditValue = Equipment.DestroyDate;
            // The purchase and sale values are converted to decimal so that the spin editors get a
            // decimal EditValue.
            spinPurchaseValue.EditValue = Convert.ToDecimal(Equipment.PurchaseValue);
            spinSaleValue.EditValue = Convert.ToDecimal(Equipment.SaleValue);
            xcbGLCode.EditValue = Equipment.GLCode;
            txtCostCentre.Text = Equipment.CostCentre;
            txtYearManufactured.Text = Equipment.YearManufactured;
            xcbSuppliers.EditValue = Equipment.SupplierCode;
            txtSupplierInvoice.Text = Equipment.SupplierInvoice;
            dteInvDate.DateTime = Equipment.SupplierInvDate;
            // Registration date and number are bound to both the cycles-tab controls and the
            // vehicle-group controls. The EditValueChanged handlers below copy each pair into the
            // other while the user edits.
            dteRego.DateTime = Equipment.RegoDate;
            txtRegoNum.Text = Equipment.RegoNum;
            dteVehicleRego.DateTime = Equipment.RegoDate;
            txtVehicleRegoNum.Text = Equipment.RegoNum;
            txtEngineNum.Text = Equipment.EngineNum;
            txtVINNum.Text = Equipment.VIN;
            txtChargeRate1.Text = Equipment.ChargeRate1.ToString();
            txtChargeRate2.Text = Equipment.ChargeRate2.ToString();
            txtChargeRate3.Text = Equipment.ChargeRate3.ToString();
            txtChargeRate4.Text = Equipment.ChargeRate4.ToString();
            txtChargeRate5.Text = Equipment.ChargeRate5.ToString();
            txtChargeRate6.Text = Equipment.ChargeRate6.ToString();
            txtChargeRate7.Text = Equipment.ChargeRate7.ToString();
            txtChargeRate8.Text = Equipment.ChargeRate8.ToString();

            // Redefine labels for charge rates as appropriate
           
            int intCount;
            // Holds the results of Controls.Find, which searches nested containers because its
            // second argument is true. Labels inside tab pages and groups are found this way.
            Control[] foundControls;

            // The labels are numbered from 1 while eqChargeRates is indexed from 0, so item 0
            // renames lblChargeRate1 and item 3 renames lblChargeRate4. If eqChargeRates is empty,
            // every label keeps its designer text.
            for (intCount = 0 ; intCount < eqChargeRates.Count ; intCount++)
            {
                foundControls = Controls.Find("lblChargeRate" + (intCount + 1), true);
                // If no label with that number exists, that rate is skipped and the loop goes on.
                if (foundControls != null && foundControls.Length > 0)
                {
                    // Example: a ChargeName of "Hourly" makes the label read "Hourly:".
                    foundControls[0].Text = eqChargeRates[intCount].ChargeName + ":";
                }
                if (intCount > 7)
                {
                    break;
                }
            }

            // Weight
            spinGross.Value = Equipment.WeightGross;
            spinTare.Value = Equipment.WeightTare;

            spinMinHeight.Value = Equipment.HeightMin;
            spinMaxHeight.Value = Equipment.HeightMax;
            spinMinLength.Value = Equipment.LengthMin;
            spinMaxLength.Value = Equipment.LengthMax;
            spinMinWidth.Value = Equipment.WidthMin;
            spinMaxWidth.Value = Equipment.WidthMax;
            spinTotalCosts.Value = Equipment.TotalCosts;
            spinTotalSales.Value = Equipment.TotalSales;

            txtAddress.Text = Equipment.Address;
            txtSuburb.Text = Equipment.Suburb;
            txtState.Text = Equipment.State;
            txtPostCode.Text = Equipment.PostCode;

            // Shows "[ <short date> <user> ]". GetDataFromControls stores the user id number as
            // UpdateUser, so for user 17 the label reads like "[ date 17 ]".
            lblLastUpdated.Text = "[ " + Equipment.Updated.ToShortDateString() + " " + Equipment.UpdateUser + " ]";

            btnMap.Visible = true;
        }

        /// <summary>
        /// Copies the editors back into Equipment before a save. Nothing is validated here, so
        /// CheckMandatory's owner check and plant-id cleanup only reach the entity if that method
        /// has already run. Combo and spin values go through Convert.ToInt32: a null EditValue
        /// becomes 0, and decimals are rounded to even.
        /// </summary>
        private void GetDataFromControls()
        {
            Equipment.PlantID = txtPlantID.Text;
            // If no parent is selected, EditValue is null and ParentID is stored as 0.
            Equipment.ParentID = Convert.ToInt32(xcbParents.EditValue);
            Equipment.SerialNum = txtSerialNum.Text;
            Equipment.CustomerID = Convert.ToInt32(xcbOwners.EditValue);
            // CustomerID and ClientID are both taken from the same owner combo, so the two always
            // match after this method runs.
            Equipment.ClientID = Convert.ToInt32(xcbOwners.EditValue);
            Equipment.Descrip = txtDescrip.Text;
            Equipment.Model = txtModel.Text;
            Equipment.Brand = txtBrand.Text;
            Equipment.IssuedTo = Convert.ToInt32(xcbEmployee.EditValue);
            Equipment.EquipStatus = Convert.ToInt32(xcbEquipStatus.EditValue);
            Equipment.EquipType = Convert.ToInt32(xcbEquipTypes.EditValue);
            Equipment.EquipCategory = Convert.ToInt32(xcbCategory.EditValue);
            Equipment.Department = Convert.ToInt32(xcbDepartments.EditValue);
            Equipment.EquipGroup = Convert.ToInt32(xcbGroups.EditValue);
            // The shift and year targets are read from their spins here, although
            // BindDataToControls does not fill those spins.
            Equipment.Capacity = Convert.ToInt32(spinCapacity.Value);
            Equipment.ShiftHourTarget = Convert.ToInt32(spinShiftHourTarget.Value);
            Equipment.ShiftProductionTarget = Convert.ToInt32(spinShiftProdTarget.Value);
            Equipment.YearHourTarget = Convert.ToInt32(spinYearHourTarget.Value);
            Equipment.YearProductionTarget = Convert.ToInt32(spinYearProdTarget.Value);
            // The bookmark flag is cleared on every save, whatever it held before.
            Equipment.EquipBookmark = false;

            Equipment.YearManufactured = txtYearManufactured.Text.Trim();
            Equipment.SupplierCode = Convert.ToInt32(xcbSuppliers.EditValue);
            Equipment.SupplierInvoice = txtSupplierInvoice.Text;
            Equipment.SupplierInvDate = dteInvDate.DateTime;
            // Unlike the charge rates, this uses Convert.ToInt32 on text. Empty or non-numeric
            // text throws FormatException instead of keeping the old value.
            Equipment.WarrantyDuration = Convert.ToInt32(txtWarrantyDuration.Text);
            Equipment.WarrantyExpireDate = dteWarrantyExpires.DateTime;
            Equipment.LastJobNum = txtLastJobNum.Text;
            // The spin Value is already a decimal, so it is assigned without conversion.
            Equipment.PurchaseValue = spinPurchaseValue.Value;
            Equipment.SaleValue = spinSaleValue.Value;
            // The GL code is taken from the combo's Text, while BindDataToControls sets its
            // EditValue.
            Equipment.GLCode = xcbGLCode.Text;
            Equipment.CostCentre = txtCostCentre.Text.Trim();
            Equipment.Active = chkActive.Checked;
            Equipment.IncludeInReports = chkIncludeInReports.Checked;
            Equipment.IncludeInProjectAssets = chkIncludeInProjectAssets.Checked;
            // This value is overwritten with false near the end of the method, so the saved
            // InstallCheckList is always false whatever the checkbox shows.
            Equipment.InstallCheckList = chkInstallList.Checked;
            Equipment.IsVehicle = chkVehicle.Checked;

            // Subaccounts not used on Equipment Module (yet)
            Equipment.SubAccount = string.Empty;

            // Financial tab
            Equipment.AcquireDate = dteAcquired.DateTime;
            Equipment.DestroyDate = dteDestroyed.DateTime;

            // Cycles - required for REGO module
            Equipment.LastContact = dteLastContact.DateTime;
            Equipment.NextContact = dteNextContact.DateTime;
            
            // Cycles tab
            Equipment.InspectionDate = dteInspection.DateTime;
            Equipment.TestDate = dteTested.DateTime;
            Equipment.CertificationDate = dteCertification.DateTime;
            Equipment.InsuranceDate = dteInsurance.DateTime;
            Equipment.ComplianceDate = dteCompliance.DateTime;
            Equipment.ServiceDate = dteNextService.DateTime;
            Equipment.LastServiced = dteLastServiced.DateTime;
            Equipment.RegoDate = dteRego.DateTime;
            Equipment.PermitDate = dtePermit.DateTime;
            Equipment.RegoNum = txtRegoNum.Text;

            // Service tab
            Equipment.MaintIntervalHours = Convert.ToInt32(spinMaintIntervalHours.Value);
            Equipment.MaintIntervalKilometres = Convert.ToInt32(spinMaintIntervalKilometres.Value);
            Equipment.MaintIntervalMonth = Convert.ToInt32(spinMaintIntervalMonths.Value);
            Equipment.CurrentHours = Convert.ToInt32(spinCurrentHours.Value);
            Equipment.CurrentKilometres = Convert.ToInt32(spinCurrentKilometres.Value);
            Equipment.LastServicedHours = Convert.ToInt32(spinLastServicedHours.Value);
            Equipment.LastServicedKilometres = Convert.ToInt32(spinLastServicedKlms.Value);
            // Address tab
            Equipment.Longtitude = txtLong.Text;
            Equipment.Latitude = txtLat.Text;

            // Notes tab
            Equipment.Notes = memoNotes.Text.Trim();
            Equipment.Comments = memoComments.Text.Trim();

            // WPE Field tab. A rate box holding empty or non-numeric text keeps the current rate.
            Equipment.ChargeRate1 = ParseRate(txtChargeRate1.Text, Equipment.ChargeRate1);
            Equipment.ChargeRate2 = ParseRate(txtChargeRate2.Text, Equipment.ChargeRate2);
            Equipment.ChargeRate3 = ParseRate(txtChargeRate3.Text, Equipment.ChargeRate3);
            Equipment.ChargeRate4 = ParseRate(txtChargeRate4.Text, Equipment.ChargeRate4);
            Equipment.ChargeRate5 = ParseRate(txtChargeRate5.Text, Equipment.ChargeRate5);
            Equipment.ChargeRate6 = ParseRate(txtChargeRate6.Text, Equipment.ChargeRate6);
            Equipment.ChargeRate7 = ParseRate(txtChargeRate7.Text, Equipment.ChargeRate7);
            Equipment.ChargeRate8 = ParseRate(txtChargeRate8.Text, Equipment.ChargeRate8);

            // Weight and dimensions tab
            Equipment.WeightGross = spinGross.Value;
            Equipment.WeightTare = spinTare.Value;
            Equipment.HeightMin = spinMinHeight.Value;
            Equipment.HeightMax = spinMaxHeight.Value;
            Equipment.LengthMin = spinMinLength.Value;
            Equipment.LengthMax = spinMaxLength.Value;
            Equipment.WidthMin = spinMinWidth.Value;
            Equipment.WidthMax = spinMaxWidth.Value;

            // GL values
            Equipment.TotalSales = spinTotalSales.Value;
            Equipment.TotalCosts = spinTotalCosts.Value;

            // Address (finally)
            Equipment.Address = txtAddress.Text.Trim();
            Equipment.Suburb = txtSuburb.Text.Trim();
            Equipment.State = txtState.Text.Trim();
            Equipment.PostCode = txtPostCode.Text.Trim();

            // Skip and reset the equipment checklist box
            Equipment.InstallCheckList = false;
            // The update time and user are stamped on every call, so the label in
            // BindDataToControls shows the last save.
            Equipment.Updated = DateTime.Now;
            // The numeric user id is stored as text, not a user name.
            Equipment.UpdateUser = GlobalVars.gintUserID.ToString();
            Equipment.VIN = txtVINNum.Text;
            Equipment.EngineNum = txtEngineNum.Text;
        }

        /// <summary>
        /// Parses a rate box with decimal.TryParse and falls back to the value already on the
        /// entity. Because of this, one bad box never throws and never zeroes a rate.
        /// </summary>
        private static decimal ParseRate(string text, decimal current)
        {
            decimal value;
            return decimal.TryParse(text, out value) ? value : current;
        }

        /// <summary>
        /// Returns false only when no owner is selected and the AssignUserClient preference is off.
        /// In that case it shows a message and moves focus to the owner combo. If the preference is
        /// on and no owner is selected, it fills in an owner itself and continues.
        /// </summary>
        private bool CheckMandatory()
        {
            // The preference value is read as text and turned into a bool, so it must hold a value
            // Convert.ToBoolean accepts.
            if (Convert.ToBoolean(Equipment_Prefs.GetField(Equipment_PrefFields.AssignUserClient)))
            {
                if (string.IsNullOrEmpty(xcbOwners.Text))
                {
                    // The first customer from Customers.Find becomes the default owner. Which
                    // customer that is depends on the order Find returns.
                    List<Customer> lstCustomers = Customers.Find();
                    xcbOwners.EditValue = lstCustomers[0].ID;
                }
            }
            else
            {
                if (string.IsNullOrEmpty(xcbOwners.Text))
                {
                    XtraMessageBox.Show("You have not specified a Customer. This equipment cannot be saved without a Customer", "Small Problem");
                    xcbOwners.Focus();
                    return false;
                }
            }

            // Removes every space and upper-cases the id, so " ab 12 " becomes "AB12". Changing
            // Text here can raise txtPlantID_EditValueChanged, which may copy the new id into the
            // serial number.
            txtPlantID.Text = txtPlantID.Text.Replace(" ", "").ToUpper();

            return true;
        }

        #endregion

        #region Events

        /// <summary>
        /// Opens the document in the focused row. The sender check makes sure the double-click came
        /// from a grid view.
        /// </summary>
        private void gvwDocManagement_DoubleClick(object sender, EventArgs e)
        {
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                // With SQL Express, the row's DocPath is handed straight to Process.Start, which
                // opens it with the program associated with that path. Without SQL Express, the
                // record is loaded by ID and opened through DocManagement.
                if (GlobalVars.gboolSQLExpress)
                {
                    // If the focused row has no DocPath value, ToString is called on null and
                    // throws.
                    var sPath = gvwDocManagement.GetFocusedRowCellValue("DocPath").ToString();
                    System.Diagnostics.Process.Start(sPath);
                    return;
                }

                // This path needs the row's ID column. DocManagement.FindByID loads the record and
                // OpenDocument opens it.
                int iSelectedDoc = Convert.ToInt32(gvwDocManagement.GetFocusedRowCellValue("ID"));

                var yDoc = NorlaVio.BusinessLogicLayer.DocManagement.FindByID(iSelectedDoc);

                NorlaVio.BusinessLogicLayer.DocManagement.OpenDocument(yDoc, false);
            }
        }


        /// <summary>
        /// Opens the focused job in whichever job form the JobForm preference selects.
        /// </summary>
        private void gvwJobs_DoubleClick(object sender, EventArgs e)
        {
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                // Fire Job Top Level File with the ID selected
                var iSelectedID = Convert.ToInt32(gvwJobs.GetFocusedRowCellValue("ID"));

                // This base instance is what gets shown if the preference matches none of the five
                // cases.
                BaseJob jobWindowContainer = new BaseJob();

                // The preference is compared with the JobForms enum values cast to int, so a
                // stored number picks CRUD1Job through CRUD5Job.
                switch (Convert.ToInt32(Job_Prefs.GetField(Job_PrefFields.JobForm)))
                {
                    case (Int32)JobForms.Job1:
                        jobWindowContainer = new CRUD1Job(iSelectedID);
                        break;

                    case (Int32)JobForms.Job2:
                        jobWindowContainer = new CRUD2Job(iSelectedID);
                        break;

                    case (Int32)JobForms.Job3:
                        jobWindowContainer = new CRUD3Job(iSelectedID);
                        break;
                    case (Int32)JobForms.Job4:
                        jobWindowContainer = new CRUD4Job(iSelectedID);
                        break;

                    case (Int32)JobForms.Job5:
                        jobWindowContainer = new CRUD5Job(iSelectedID);
                        break;

                }

                // The job form is opened with Show, not ShowDialog, so it is modeless.
                jobWindowContainer.Show();

                // Because the job form is modeless, RefreshData runs at once and does not wait for
                // the job to be edited.
                RefreshData();
            }
        }

        /// <summary>
        /// Double-clicking the fuel browse grid only reloads the form's data. No detail form is
        /// opened.
        /// </summary>
        private void gvwBrowseEquipFuel_DoubleClick(object sender, EventArgs e)
        {
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                this.RefreshData();
            }
        }

        /// <summary>
        /// Opens the focused service record modally and reloads once it closes. The using block
        /// disposes the dialog after ShowDialog returns.
        /// </summary>
        private void gvwService_DoubleClick(object sender, EventArgs e)
        {
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                // Fire Child Detail Form with the ID selected
                var iSelectedID = Convert.ToInt32(gvwService.GetFocusedRowCellValue("ID"));

                using (CRUDEquipmentService crudService = new CRUDEquipmentService(iSelectedID))
                {
                    crudService.ShowDialog();
                }

                // The refresh happens after the modal dialog closes, so the grids reflect any
                // changes made in it.
                this.RefreshData();
            }
        }

        /// <summary>
        /// Opens the certification modally. No RefreshData follows, so the grid keeps showing its
        /// old values until the next refresh.
        /// </summary>
        private void gvwCertifications_DoubleClick(object sender, EventArgs e)
        {
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                // Fire Child Detail Form with the ID selected
                var iSelectedID = Convert.ToInt32(gvwCertifications.GetFocusedRowCellValue("ID"));

                using (CRUDCertification crudCertification = new CRUDCertification(iSelectedID))
                {
                    crudCertification.ShowDialog();
                }
            }
        }

        /// <summary>
        /// Opens the purchase order modally, then reloads so that any edits appear in the grid.
        /// </summary>
        private void gvwPurchaseOrders_DoubleClick(object sender, EventArgs e)
        {
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                // Fire Child Detail Form with the ID selected
                var iSelectedID = Convert.ToInt32(gvwPurchaseOrders.GetFocusedRowCellValue("ID"));

                using (CRUDPurchaseOrder crudPO = new CRUDPurchaseOrder(iSelectedID))
                {
                    crudPO.ShowDialog();
                }

                this.RefreshData();
            }
        }

        /// <summary>
        /// Opens the focused timesheet in the form chosen by the TimesheetForm preference.
        /// </summary>
        private void gvwTimesheets_DoubleClick(object sender, EventArgs e)
        {
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                // Fire Child Detail Form with the ID selected
                var iSelectedID = Convert.ToInt32(gvwTimesheets.GetFocusedRowCellValue("ID"));

                // A value of 2 uses CRUD2Timesheet. A value of 1, and any other number through the
                // default case, uses CRUD1Timesheet.
                switch (Convert.ToInt32(Operations_Prefs.GetField(Operations_PrefsFields.TimesheetForm)))
                {
                    case 1:
                        using (CRUD1Timesheet crud1Timesheet = new CRUD1Timesheet(iSelectedID))
                        {
                            crud1Timesheet.ShowDialog();
                        }
                        break;

                    case 2:
                        using (CRUD2Timesheet crud2Timesheet = new CRUD2Timesheet(iSelectedID))
                        {
                            crud2Timesheet.ShowDialog();
                        }
                        break;

                    default:
                        using (CRUD1Timesheet crud1Timesheet = new CRUD1Timesheet(iSelectedID))
                        {
                            crud1Timesheet.ShowDialog();
                        }
                        break;
                }

                this.RefreshData();
            }
        }

        /// <summary>
        /// Opens the prestart record modally and reloads when it closes.
        /// </summary>
        private void gvwPrestarts_DoubleClick(object sender, EventArgs e)
        {
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                // Fire Child Detail Form with the ID selected
                var iSelectedID = Convert.ToInt32(gvwPrestarts.GetFocusedRowCellValue("ID"));

                using (CRUDPreStart crudPreStart = new CRUDPreStart(iSelectedID))
                {
                    crudPreStart.ShowDialog();
                }

                RefreshData();
            }
        }

        /// <summary>
        /// Opens a child equipment item in a new modal CRUDEquipment. The same form class is nested
        /// this way, and the parent refreshes after the child closes.
        /// </summary>
        private void gvwChildren_DoubleClick(object sender, EventArgs e)
        {
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                // Fire Child Detail Form with the ID selected
                var iSelectedID = Convert.ToInt32(gvwChildren.GetFocusedRowCellValue("ID"));

                using (CRUDEquipment equipment = new CRUDEquipment(iSelectedID))
                {
                    equipment.ShowDialog();
                }

                RefreshData();
            }
        }

        /// <summary>
        /// Opens the picture editor for the focused row and reloads afterwards.
        /// </summary>
        private void gvwEquipPics_DoubleClick(object sender, EventArgs e)
        {
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                // Fire Child Detail Form with the ID selected
                var iSelectedID = Convert.ToInt32(gvwEquipPics.GetFocusedRowCellValue("ID"));

                // Passes the picture ID, this equipment's ID and the owner-type string "Equipment"
                // to the picture editor.
                using (CRUDPic crudPic = new CRUDPic(iSelectedID, Equipment.ID, "Equipment"))
                {
                    crudPic.ShowDialog();
                }

                RefreshData();
            }
        }

        /// <summary>
        /// Opens the focused fuel row as a vehicle transaction and reloads afterwards.
        /// </summary>
        private void gvwFuel_DoubleClick(object sender, EventArgs e)
        {
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                int iSelectedID = Convert.ToInt32(gvwFuel.GetFocusedRowCellValue("ID"));

                using (CRUDVehicleTransaction crudFuel = new CRUDVehicleTransaction(iSelectedID))
                {
                    crudFuel.ShowDialog();
                }

                RefreshData();
            }
        }

        /// <summary>
        /// Opens the focused incident modally. The grid is not refreshed afterwards.
        /// </summary>
        private void gvwIncidents_DoubleClick(object sender, EventArgs e)
        {
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                // Fire Child Detail Form with the ID selected
                var iSelectedID = Convert.ToInt32(gvwIncidents.GetFocusedRowCellValue("ID"));

                using (CRUDIncident CRUDIncident = new CRUDIncident(iSelectedID))
                {
                    CRUDIncident.ShowDialog();
                }
            }
        }

        /// <summary>
        /// Opens the approved part modally. The grid is not refreshed afterwards.
        /// </summary>
        private void gvwApprovedParts_DoubleClick(object sender, EventArgs e)
        {
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                // Fire Child Detail Form with the ID selected
                var iSelectedID = Convert.ToInt32(gvwApprovedParts.GetFocusedRowCellValue("ID"));

                using (CRUDApprovedPart crudApprovedPart = new CRUDApprovedPart(iSelectedID))
                {
                    crudApprovedPart.ShowDialog();
                }
            }
        }

        /// <summary>
        /// This handler and the next one keep the two registration-date editors in step, so both
        /// the cycles tab and the vehicle group show the same date.
        /// </summary>
        private void dteVehicleRego_EditValueChanged(object sender, EventArgs e)
        {
            dteRego.DateTime = dteVehicleRego.DateTime;
        }

        private void dteRego_EditValueChanged(object sender, EventArgs e)
        {
            dteVehicleRego.DateTime = dteRego.DateTime;
        }

        private void txtVehicleRegoNum_EditValueChanged(object sender, EventArgs e)
        {
            txtRegoNum.Text = txtVehicleRegoNum.Text;
        }

        /// <summary>
        /// The registration-number boxes are kept in step the same way as the date editors.
        /// </summary>
        private void txtRegoNum_EditValueChanged(object sender, EventArgs e)
        {
            txtVehicleRegoNum.Text = txtRegoNum.Text;
        }

        /// <summary>
        /// Copies the plant id into the serial number while the plant id is typed.
        /// </summary>
        private void txtPlantID_EditValueChanged(object sender, EventArgs e)
        {
            // For a new record, the serial number follows the trimmed plant id on every change.
            if (boolNew)
            {
                // Automatically update the Serial Number
                txtSerialNum.Text = txtPlantID.Text.Trim();
            }
            else
            {
                // Only update the serial number if it is empty. Otherwise, leave it alone
                if (string.IsNullOrWhiteSpace(txtSerialNum.Text))
                {
                    // For an existing record, a serial number is never overwritten. It is filled
                    // in only when it is blank or whitespace.
                    txtSerialNum.Text = txtPlantID.Text.Trim();
                }
            }
        }

        /// <summary>
        /// Shows the vehicle group, which holds the vehicle registration, engine and VIN fields,
        /// only while the vehicle box is checked.
        /// </summary>
        private void chkIsVehicle_CheckedChanged(object sender, EventArgs e)
        {
            if (chkVehicle.Checked)
            {
                grpVehicle.Visible = true;
            }
            else
            {
                grpVehicle.Visible = false;
            }
        }

        /// <summary>
        /// Looks up coordinates when the address box loses focus. This happens only in edit mode
        /// and only when the AutoCalcGeo map preference is on.
        /// </summary>
        private void txtAddress_Leave(object sender, EventArgs e)
        {
            if (boolEditMode && Convert.ToBoolean(Map_Prefs.GetField(Map_PrefsFields.AutoCalcGeo)))
            {
                CalcLatLong();
            }
        }

        /// <summary>
        /// Builds a geocoding request, reads the XML reply and writes the coordinates into txtLat
        /// and txtLong. Any error during the request is written to the console and nothing is shown
        /// to the user.
        /// </summary>
        private void CalcLatLong()
        {
            string sURLString = string.Empty;

            // Construct the URL path

            if (Convert.ToBoolean(Map_Prefs.GetField(Map_PrefsFields.MapProvider)))
            {
                // Using Google Maps

                if (!string.IsNullOrWhiteSpace(txtAddress.Text))
                {
                    // The address parts are joined as "{0} +{1} +{2} +{3} +{4}" with ", " added
                    // after the suburb. For example, "1 Main St", "Springfield", "VIC" and "3000"
                    // give "1 Main St +Springfield,  +VIC +3000 +", and the last slot is empty.
                    sURLString = string.Format("http://maps.googleapis.com/maps/api/geocode/xml?address={0} +{1} +{2} +{3} +{4}&output=xml&oe=utf8&sensor=false", txtAddress.Text, txtSuburb.Text + ", ", txtState.Text, txtPostCode.Text, string.Empty);
                }
                else
                {
                    // When the address box is blank, the owner customer's address and country are
                    // used instead. The Customer field is loaded from the owner combo only the
                    // first time and kept for later calls.
                    if (Customer == null)
                    {
                        Customer = Customers.FindByID(Convert.ToInt32(xcbOwners.EditValue));
                    }

                    if (Customer != null)
                    {
                        // The same format as above, but the fifth slot holds the customer's
                        // country.
                        sURLString = string.Format("http://maps.googleapis.com/maps/api/geocode/xml?address={0} +{1} +{2} +{3} +{4}&output=xml&oe=utf8&sensor=false", Customer.Addr1, Customer.Suburb + ", ", Customer.State, Customer.PostCode, Customer.Country);
                    }
                    else
                    {
                        return;
                    }
                }
            }

            // Obtain the lat and long from the URL

            WebResponse webResponse = null;

            // Any exception from the request or from XML parsing ends the lookup. The lat and long
            // boxes keep whatever they held before.
            try
            {
                HttpWebRequest myRequest = (HttpWebRequest)WebRequest.Create(sURLString);
                myRequest.Method = "GET";
                webResponse = myRequest.GetResponse();

                if (webResponse != null)
                {
                    // DTDs are prohibited and no resolver is set, so the reply cannot pull in
                    // external entities or documents while it is parsed.
                    XmlReaderSettings readerSettings = new XmlReaderSettings { DtdProcessing = DtdProcessing.Prohibit, XmlResolver = null };
                    XPathDocument document = new XPathDocument(XmlReader.Create(webResponse.GetResponseStream(), readerSettings));
                    XPathNavigator navigator = document.CreateNavigator();
                    // The status node is checked before any result is read. Any value other than
                    // "OK" is shown in a message box and stops the lookup.
                    XPathNodeIterator nodes = navigator.Select("/GeocodeResponse/status");

                    // Check to make sure the response "status" node returns a value of "OK". Any other state indicates an error

                    while (nodes.MoveNext())
                    {
                        // The early return still passes through the finally block, so the response
                        // is closed on this path too.
                        if (nodes.Current.Value != "OK")
                        {
                            XtraMessageBox.Show(nodes.Current.Value, "Error: response status");
                            return;
                        }
                    }

                    // Only continue if the response status is "OK";

                    XPathNodeIterator resultNodes = navigator.Select("/GeocodeResponse/result");

                    // Walks each result, then geometry, location, lat and lng. Each match
                    // overwrites the boxes, so with several results the coordinates of the last
                    // one are kept.
                    while (resultNodes.MoveNext())
                    {
                        XPathNodeIterator geometryNodes = resultNodes.Current.Select("geometry");

                        while (geometryNodes.MoveNext())
                        {
                            XPathNodeIterator locationNodes = geometryNodes.Current.Select("location");

                            while (locationNodes.MoveNext())
                            {
                                XPathNodeIterator latNodes = locationNodes.Current.Select("lat");

                                while (latNodes.MoveNext())
                                {
                                    // The coordinate text is copied from the XML as it stands,
                                    // with no parsing or rounding.
                                    txtLat.Text = latNodes.Current.Value;
                                }

                                XPathNodeIterator lngNodes = locationNodes.Current.Select("lng");

                                while (lngNodes.MoveNext())
                                {
                                    txtLong.Text = lngNodes.Current.Value;
                                }
                            }
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                // Failures are only written to the console.
                Console.WriteLine(ex.Message);
            }
            finally
            {
                // Closes the response whether the lookup succeeded, returned early or threw.
                if (webResponse != null)
                {
                    webResponse.Close();
                    webResponse = null;
                }
            }
        }
        #endregion
    }
}
