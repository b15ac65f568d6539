/*
 * Holds the event handlers and helpers of the equipment edit form. The map button either geocodes
 * the equipment's address or uses the typed coordinates, then opens a map and stores any newly
 * found position. Toolbar and button clicks open related forms and reports. Changing tabs calls a
 * per-tab loader; the loaders shown here each check a bool flag, so their queries run only once
 * per form instance. Recalc, the service interval helpers and the owner and type lookups fill form
 * controls from business-layer calls, and some of them save the Equipment record.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraGrid.Views.Base;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.UserInterface.Maps;


namespace NorlaVio.UserInterface
{
    public partial class CRUDEquipment
	{
        #region click events

        /// <summary>
        /// Chooses a coordinate source. When the latitude box is blank or "0", it builds an address
        /// from Equipment's Address, Suburb and State joined by ", " (for example "1 Main St, Town,
        /// QLD") and geocodes it through Map_Prefs.CalcLatLong. Otherwise it joins the latitude and
        /// longitude boxes as "lat,long".
        /// </summary>
        private void btnMap_Click(object sender, EventArgs e)
        {
            var thePoints = new List<string>();
            string strLatLong = string.Empty;
            if (string.IsNullOrWhiteSpace(txtLat.Text) || txtLat.Text == "0")
            {
                // CALC LAT/LONG
                if (!string.IsNullOrWhiteSpace(txtAddress.Text))
                {
                    var strAddress = Equipment.Address.Trim();
                    if (!string.IsNullOrWhiteSpace(Equipment.Suburb))
                    {
                        strAddress = strAddress + ", " + Equipment.Suburb.Trim();
                    }
                    if (!string.IsNullOrWhiteSpace(Equipment.State))
                    {
                        strAddress = strAddress + ", " + Equipment.State.Trim();
                    }
                    strLatLong = Map_Prefs.CalcLatLong(strAddress);
                }
            }
            else
            {
                strLatLong = txtLat.Text.Trim() + "," + txtLong.Text.Trim();
            }
            // An empty result or the literal "0,0" counts as no position, so no map opens and a
            // message is shown instead.
            if (!string.IsNullOrWhiteSpace(strLatLong) && strLatLong != "0,0")
            {
                thePoints.Add(strLatLong);
                var formMap = new Map(thePoints);
                formMap.Show();
                // Runs only when the coordinates came from geocoding. It splits at the first
                // comma, so "-27.4,153.0" gives latitude "-27.4" and longitude "153.0", then
                // writes both into the boxes and into Equipment.
                if (string.IsNullOrWhiteSpace(txtLat.Text) || txtLat.Text == "0")
                {
                    var intCommaPos = strLatLong.IndexOf(",");
                    txtLat.Text = strLatLong.Substring(0, intCommaPos);
                    txtLong.Text = strLatLong.Substring(intCommaPos + 1);
                    var anEquipment = Equipment;
                    anEquipment.Latitude = txtLat.Text;
                    anEquipment.Longtitude = txtLong.Text;
                    // Save takes a ref, so it gets the local variable. Anything Save assigns to
                    // that reference stays in the local and is not written back to Equipment.
                    Equipments.Save(ref anEquipment);
                }
            }
            else
            {
                XtraMessageBox.Show("No valid address or GPS co-ordinates to map", "Small problem");
            }
            thePoints = null;
        }

        /// <summary>
        /// Opens the parent only when the parents combo shows text, but the id comes from
        /// Equipment.ParentID and not from the combo's value.
        /// </summary>
        private void btnParent_Click(object sender, EventArgs e)
		{
			if (!string.IsNullOrEmpty(xcbParents.Text)) 
			{
				using (var form = new CRUDEquipment(Equipment.ParentID))
				{
					form.ShowDialog();
				}
			}
		}

		private void btnCustomer_Click(object sender, EventArgs e)
		{
			using (var form = new CRUDCustomer(Equipment.CustomerID))
			{
				form.ShowDialog();
			}
		}

        /// <summary>
        /// Sets the print options on the activities grid view before every preview, so the preview
        /// always uses these settings whatever was set before.
        /// </summary>
        private void btnPrintActivities_ItemClick(object sender, ItemClickEventArgs e)
        {
            gvwActivities.OptionsPrint.AllowCancelPrintExport = true;
            gvwActivities.OptionsPrint.AutoResetPrintDocument = true;
            gvwActivities.OptionsPrint.AutoWidth = false;
            gvwActivities.OptionsPrint.PrintDetails = true;
            gvwActivities.OptionsPrint.PrintFilterInfo = true;
            gvwActivities.OptionsPrint.PrintFooter = true;
            gvwActivities.OptionsPrint.PrintGroupFooter = true;
            gvwActivities.OptionsPrint.PrintHeader = true;
            gvwActivities.OptionsPrint.PrintHorzLines = true;
            gvwActivities.OptionsPrint.ShowPrintExportProgress = true;
            gvwActivities.OptionsPrint.UsePrintStyles = true;
            gvwActivities.ShowRibbonPrintPreview();
        }

        #endregion

		#region XTab selected page changed

		/// <summary>
		/// Copies the standard charge rates, in the order Find returns them, into the eight rate
		/// boxes. It refuses when the first box already parses to more than zero. If TryParse fails
		/// the value stays 0, so non-numeric text counts as empty.
		/// </summary>
		private void btnGetChargeRates_Click(object sender, EventArgs e)
		{
			decimal decChargeRate1;

			decimal.TryParse(txtChargeRate1.Text, out decChargeRate1);

			if (decChargeRate1 > 0.00M)
			{
				XtraMessageBox.Show("There appear to be rates already entered. Please zero the first rate and re-try", "Small problem");
				return;
			}

			var theRates = EquipmentChargeRates.Find();
			short intFlag = 1;
			foreach (EquipmentChargeRate aCustChargeRate in theRates)
			{
				// Each rate goes to the box numbered by its position. Rates after the eighth match
				// no case and are dropped. With three rates, boxes 1 to 3 are filled and boxes 4
				// to 8 keep their current text.
				switch (intFlag)
				{
					case 1:
						txtChargeRate1.Text = aCustChargeRate.ChargingRate.ToString();
						break;
					case 2:
						txtChargeRate2.Text = aCustChargeRate.ChargingRate.ToString();
						break;
					case 3:
						txtChargeRate3.Text = aCustChargeRate.ChargingRate.ToString();
						break;
					case 4:
						txtChargeRate4.Text = aCustChargeRate.ChargingRate.ToString();
						break;
					case 5:
						txtChargeRate5.Text = aCustChargeRate.ChargingRate.ToString();
						break;
					case 6:
						txtChargeRate6.Text = aCustChargeRate.ChargingRate.ToString();
						break;
					case 7:
						txtChargeRate7.Text = aCustChargeRate.ChargingRate.ToString();
						break;
					case 8:
						txtChargeRate8.Text = aCustChargeRate.ChargingRate.ToString();
						break;
				}
				intFlag++;
			}
		}

		#region toolbar buttons

		private void btnAddCertificate_ItemClick(object sender, ItemClickEventArgs e)
		{
			using (var formAdd = new CRUDEquipCertification(0))
			{
				formAdd.ShowDialog();
			}
		}

		/// <summary>
		/// Reloads the form's data once the modal document dialog has closed.
		/// </summary>
		private void btnAddDoc_ItemClick(object sender, ItemClickEventArgs e)
		{
			using (var formAdd = new CRUDDoc(0))
			{
				formAdd.ShowDialog();
			}
			RefreshData();
		}

		/// <summary>
		/// Passes 0 first and this form's intID second to the service form.
		/// </summary>
		private void btnAddService_ItemClick(object sender, ItemClickEventArgs e)
		{
			using (var form = new CRUDEquipmentService(0, intID))
			{
				form.ShowDialog();
			}
		}

        private void btnAddJob_ItemClick(object sender, ItemClickEventArgs e)
        {
            AddJob();
        }

		#endregion

		#endregion

        private void btnRecalc_Click(object sender, EventArgs e)
        {
            Recalc();
        }

        private void btnAPL_ItemClick(object sender, ItemClickEventArgs e)
        {
            var rpt = new rptApprovedItems(intID);
            rpt.ShowPreviewDialog();
        }

        /// <summary>
        /// Sets EquipmentID to this form's id before opening the stock browser, which receives this
        /// form as its argument. The data is reloaded after the dialog returns.
        /// </summary>
        private void btnAddAPL_Click(object sender, EventArgs e)
        {
            EquipmentID = intID;
            using (var formAdd = new BrowseStockItems(this))
            {
                formAdd.ShowDialog();
                RefreshData();
            }
        }

		#region events

		private void mnuQRCode_ItemClick(object sender, ItemClickEventArgs e)
		{
			// The No button is the default, so pressing Enter cancels. Only an explicit Yes builds
			// and previews the QR report.
			var answer = XtraMessageBox.Show("Have you made your label/card printer the default printer?", "Select printer",
												 MessageBoxButtons.YesNo, MessageBoxIcon.Question,
												 MessageBoxDefaultButton.Button2);
			if (answer == DialogResult.Yes)
			{
				var rpt = new rptEquipmentQR(Equipment.ID);
				rpt.ShowPreview();
			}
		}

		private void btnActivitiesReport_ItemClick(object sender, ItemClickEventArgs e)
		{
			var rpt = new rptAssetActivity(Equipment.ID);
			rpt.ShowPreviewDialog();
		}

		#endregion

        #region standard vilas

        /// <summary>
        /// Reads the job form preference as an integer and creates the matching one of five job
        /// forms, each given this form, the equipment id and its customer id. A value that matches
        /// no case leaves the plain BaseJob instance, and that is what gets shown. The form opens
        /// non-modally and is not disposed here.
        /// </summary>
        private void AddJob()
        {
            var formAddJob = new BaseJob();
            // Convert.ToInt32 throws if the stored preference is not numeric.
            var intFormType = Convert.ToInt32(Job_Prefs.GetField(Constants.Job_PrefFields.JobForm));
            switch (intFormType)
            {
                case (Int32)Constants.JobForms.Job1:
                    formAddJob = new CRUD1Job(this, Equipment.ID, Equipment.CustomerID);
                    break;
                case (Int32)Constants.JobForms.Job2:
                    formAddJob = new CRUD2Job(this, Equipment.ID, Equipment.CustomerID);
                    break;
                case (Int32)Constants.JobForms.Job3:
                    formAddJob = new CRUD3Job(this, Equipment.ID, Equipment.CustomerID);
                    break;
                case (Int32)Constants.JobForms.Job4:
                    formAddJob = new CRUD4Job(this, Equipment.ID, Equipment.CustomerID);
                    break;
                case (Int32)Constants.JobForms.Job5:
                    formAddJob = new CRUD5Job(this, Equipment.ID, Equipment.CustomerID);
                    break;
            }
            formAddJob.Show();
        }

		/// <summary>
		/// Tests the selected page against each tab in turn and calls that tab's loader.
		/// </summary>
		private void xtabEquipment_SelectedPageChanged(object sender, DevExpress.XtraTab.TabPageChangedEventArgs e)
		{
			if (xtabEquipment.SelectedTabPage == xtabIncidents)
			{
				GetIncidentData();
			}
			if (xtabEquipment.SelectedTabPage == xtabFuel)
			{
				GetFuelData();
			}
			if (xtabEquipment.SelectedTabPage == xtabJobs)
			{
				GetJobData();
			}
			if (xtabEquipment.SelectedTabPage == xtabPics)
			{
				GetPhotoData();
			}
			if (xtabEquipment.SelectedTabPage == xtabPrestarts)
			{
				GetInspectionsData();
			}
			if (xtabEquipment.SelectedTabPage == xtabPurchaseOrders)
			{
				GetPOData();
			}
            if (xtabEquipment.SelectedTabPage == xtabServicing)
            {
                GetServiceData();
            }
			if (xtabEquipment.SelectedTabPage == xtabCertifications)
			{
				GetCertData();
			}
			if (xtabEquipment.SelectedTabPage == xtabTimesheets)
			{
				GetTimesheetData();
			}
            // Both timesheet tabs share one loader, and it fills the timesheets and the activities
            // together, so whichever tab is opened first loads both.
            if (xtabEquipment.SelectedTabPage == xtabTimeActivities)
            {
                GetTimesheetData();
            }
            
            if (xtabEquipment.SelectedTabPage == xtabChildren)
            {
                GetChildrenData();
            }
            // The docs and approved-parts tabs also show their add buttons while selected and hide
            // them on any other tab.
            if (xtabEquipment.SelectedTabPage == xtabDocs)
            {
                if (!boolDocs)
                {
                    GetDocsData();    
                }
                btnAddDoc.Visibility = BarItemVisibility.Always;
            }
            else
            {
                btnAddDoc.Visibility = BarItemVisibility.Never;
            }
            if (xtabEquipment.SelectedTabPage == xtabAprovedParts)
            {
                if (!boolParts)
                {
                    GetApprovedPartsData();
                }
                btnAddAPL.Visible = true;
            }
            else
            {
                btnAddAPL.Visible = false;
            }
            if (xtabEquipment.SelectedTabPage == xtabActivities)
            {
                GetActivityData();
            }
		}

        /// <summary>
        /// CalcTotals fills sales and cost through ref. The code then adds the BuyPrice of every
        /// part on each job whose SerialNum field equals this equipment's ID. The totals go into
        /// the spin editors and onto Equipment, and the record is saved.
        /// </summary>
        private void Recalc()
        {
            decimal decTotalSales = 0.0M;
            decimal decPartSales = 0.0M;
            decimal decTotalCost = 0.0M;
            decimal decPartCost = 0.0M;
            Equipments.CalcTotals(Equipment.ID, ref decTotalSales, ref decTotalCost);
            var theJobs = Jobs.FindBy(Constants.JobFields.SerialNum, Equipment.ID);
            if (theJobs != null)
            {
                foreach (Job aJob in theJobs)
                {
                    var theParts = Parts.FindBy(Constants.PartFields.JobID, aJob.ID);
                    if (theParts != null)
                    {
                        foreach (Part aPart in theParts)
                        {
                            decPartCost = decPartCost + aPart.BuyPrice;
                        }
                    }

                }
            }
            // decPartSales is never changed, so it adds zero. For example, cost 100, purchase
            // value 500 and part cost 50 give a total cost of 650.
            decTotalCost = decPartSales + decTotalCost + Equipment.PurchaseValue + decPartCost;
            spinTotalCosts.Value = decTotalCost;
            spinTotalSales.Value = decTotalSales;
            // The test adds PurchaseValue again on top of a total that already includes it. The
            // profit label is updated only when that sum is positive and otherwise keeps its
            // previous text.
            if (((decTotalCost + Equipment.PurchaseValue) > 0))
            {
                lblProfit.Text = string.Format("{0:c}", decTotalSales - decTotalCost);
            }
            Equipment.TotalCosts = decTotalCost;
            Equipment.TotalSales = decTotalSales;
            var anEquipment = Equipment;
            Equipments.Save(ref anEquipment);
        }

		/// <summary>
		/// Remaining hours equal last serviced plus interval, minus current. For example, last
		/// serviced 1000, interval 250 and current 1100 give 150, and the result goes negative once
		/// service is overdue. With a zero or negative interval the spin editor is left alone and 0
		/// is returned.
		/// </summary>
		private decimal GetRemainingHours()
		{
			if (Equipment.MaintIntervalHours > 0)
			{
			    spinNextServiceHours.Value = (Equipment.CurrentHours - (Equipment.LastServicedHours + Equipment.MaintIntervalHours)) * -1;
                return spinNextServiceHours.Value;
			}
            return 0.00M;
		}

        /// <summary>
        /// Works like GetRemainingHours but on kilometres. For example, last serviced 20000,
        /// interval 10000 and current 31000 give -1000.
        /// </summary>
        private decimal GetRemainingKilometres()
        {
            if (Equipment.MaintIntervalKilometres > 0)
            {
                spinNextServiceKilometres.Value = (Equipment.CurrentKilometres - (Equipment.LastServicedKilometres + Equipment.MaintIntervalKilometres)) * -1; 
                return spinNextServiceKilometres.Value;
            }
            return 0.00M;
        }

	    private void SetNextServiceDate()
	    {
	        dteNextService.DateTime = Equipments.SetNextServiceDate(Equipment);
	    }

	    /// <summary>
	    /// Shows the servicing group that matches the service-base preference: 0 for months, 1 for
	    /// hours, 2 for odometer. The hours and odometer groups are moved to the same position, so
	    /// only one shows at a time. Any other value falls back to the month group.
	    /// </summary>
	    private void SetServiceBase()
	    {
	        switch (Convert.ToInt32(Equipment_Prefs.GetField(Constants.Equipment_PrefFields.ServiceBase)))
	        {
                case 0: // date
	                grpMonthServicing.Visible = true;
	                grpOdoServicing.Visible = false;
	                grpHourServicing.Visible = false;
	                break;
                case 1: // hours
                    grpMonthServicing.Visible = false;
                    grpOdoServicing.Visible = false;
	                grpHourServicing.Visible = true;
                    grpHourServicing.Location = new System.Drawing.Point(667, 12);
	                break;
                case 2: // odo
                    grpMonthServicing.Visible = false;
                    grpHourServicing.Visible = false;
	                grpOdoServicing.Visible = true;
                    grpOdoServicing.Location = new System.Drawing.Point(667, 12);
	                break;
            default:
                    grpMonthServicing.Visible = true;
                    grpOdoServicing.Visible = false;
                    grpHourServicing.Visible = false;
                    break;
	        }
	    }

        /// <summary>
        /// Fires when a value typed into the owners lookup is not in its list. Null, the editor's
        /// NullText and an empty string are ignored. Otherwise a new customer form opens with the
        /// typed text. Setting Handled after RefreshData tells the editor the value has been dealt
        /// with.
        /// </summary>
        private void xcbOwners_ProcessNewValue(object sender, ProcessNewValueEventArgs e)
        {
            var cbe = (sender as LookUpEdit).Properties;
            if ((e.DisplayValue == null) || (cbe.NullText.Equals(e.DisplayValue)) || (string.Empty.Equals(e.DisplayValue)))
                return;
            using (var formAdd = new CRUDCustomer(0, e.DisplayValue.ToString()))
            {
                formAdd.ShowDialog();
            }
            RefreshData();
            e.Handled = true;
        }

        /// <summary>
        /// Looks up the owner chosen in the combo. The customer's address is copied only while the
        /// address box is blank, so an address already entered is never overwritten. Addr1 and
        /// Addr2 are joined with a space before the coordinates are recalculated.
        /// </summary>
        private void xcbOwners_EditValueChanged(object sender, EventArgs e)
        {
            Customer = Customers.FindByID(Convert.ToInt32(xcbOwners.EditValue));

            if (Customer != null)
                if (string.IsNullOrWhiteSpace(txtAddress.Text))
                {
                    txtAddress.Text = Customer.Addr1 + " " + Customer.Addr2;
                    txtSuburb.Text = Customer.Suburb;
                    txtState.Text = Customer.State;
                    txtPostCode.Text = Customer.PostCode;
                    CalcLatLong();
                }
        }

        #region notification flags

        private void xcbEquipTypes_Closed(object sender, ClosedEventArgs e)
        {
            if (!string.IsNullOrWhiteSpace(xcbEquipTypes.Text))
            {
                GetPriorNotifs();
            }
        }

        /// <summary>
        /// Limits the category list to the selected equipment type. If that type has no categories,
        /// every category is bound instead, so the list is never left empty.
        /// </summary>
        private void xcbEquipTypes_EditValueChanged(object sender, EventArgs e)
        {
            // GET CATEGORIES FOR TYPE SELECTED
            if (!string.IsNullOrWhiteSpace(xcbEquipTypes.Text))
            {
                var intTypeID = Convert.ToInt32(xcbEquipTypes.EditValue);
                categories = EquipmentCategorys.FindBy(Constants.EquipmentCategoryFields.EquipmentType, intTypeID);
                if (categories.Count <= 0)
                {
                    categories = EquipmentCategorys.Find();
                }
                bsCategory.DataSource = categories;
            }
        }

        #endregion notification flags

        #region get notifs

		/// <summary>
		/// Shows the equipment type's month, hour and kilometre notification flags in brackets, for
		/// example "(6)". Only for a new record does it also copy them into the interval spin
		/// editors, so the intervals of saved equipment are kept.
		/// </summary>
		private void GetPriorNotifs()
		{
			var intEquipTypeID = Convert.ToInt32(xcbEquipTypes.EditValue);
			var recPriorNotifs = EquipmentTypes.FindByID(intEquipTypeID);
			if (recPriorNotifs != null)
			{
				lblMonthNotif.Text = "(" + recPriorNotifs.MonthNotifFlag.ToString() + ")";
				lblHourNotif.Text = "(" + recPriorNotifs.HourNotifFlag.ToString() + ")";
				lblKlmsNotif.Text = "(" + recPriorNotifs.KilometreNotifFlag.ToString() + ")";
				if (boolNew)
				{
					spinMaintIntervalHours.Value = recPriorNotifs.HourNotifFlag;
					spinMaintIntervalMonths.Value = recPriorNotifs.MonthNotifFlag;
					spinMaintIntervalKilometres.Value = recPriorNotifs.KilometreNotifFlag;
				}
				recPriorNotifs = null;
			}
		}

        #endregion get notifs

		#endregion

		#region Photos tab events

		private void btnAddPic_Click(object sender, EventArgs e)
		{
			using (var formAdd = new CRUDPic(0, Equipment.ID, "Equipment"))
			{
				formAdd.ShowDialog();
			}
		}

		/// <summary>
		/// Deleting is allowed with the PhotoDelete permission or with a security level above
		/// StandardUser. After a confirmation it deletes the photo on the focused grid row and then
		/// closes the whole form.
		/// </summary>
		private void btnDeletePic_Click(object sender, EventArgs e)
		{
			if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.PhotoDelete) || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
			{
				var answer = XtraMessageBox.Show("Are you sure you wish to Delete the selected photo?", "Delete photo",
											 MessageBoxButtons.YesNo, MessageBoxIcon.Question,
											 MessageBoxDefaultButton.Button2);
				if (answer == DialogResult.Yes)
				{
					var intPicID = Convert.ToInt32(gvwEquipPics.GetFocusedRowCellValue("ID"));
					var thePic = EquipmentPhotos.FindByID(intPicID);
					EquipmentPhotos.Delete(thePic);
					Close();
				}
			}
		}

		private void gvwEquipPics_CalcRowHeight(object sender, RowHeightEventArgs e)
		{
			// Every photo row gets a fixed height of 220 pixels so the images have room.
			e.RowHeight = 220;
		}

        #endregion

		#region tab data getters

		/// <summary>
		/// Each loader queries only while its flag is false and sets the flag after binding, so
		/// later visits to the tab reuse the loaded list. Clearing the flag makes the next visit
		/// query again.
		/// </summary>
		private void GetInspectionsData()
		{
			if (!boolInspections)
			{
				prestarts = PreStarts.FindBy(Constants.PreStartFields.EquipmentID, Equipment.ID);
				bsPrestarts.DataSource = prestarts;
				boolInspections = true;
			}
		}

		private void GetTimesheetData()
		{
			if (!boolTimesheets)
			{
				timesheets = TimeSheets.FindBy(Constants.TimeSheetFields.EquipmentUsedID, Equipment.ID);
				tsActivities = TimeSheetActivitys.FindBy(Constants.TimeSheetActivityFields.EquipmentID, Equipment.ID);
				// Loads every job, not only this equipment's, as the job list bound to
				// bsTimesheetJobs.
				timesheetJobs = Jobs.Find();
				bsTimesheets.DataSource = timesheets;
				bsTSActivities.DataSource = tsActivities;
				bsTimesheetJobs.DataSource = timesheetJobs;
				boolTimesheets = true;
			}
		}

		private void GetDocsData()
		{
			if (!boolDocs)
			{
				// The document query uses intID, while the other loaders use Equipment.ID.
				docs = BusinessLogicLayer.DocManagement.FindBy(Constants.DocManagementFields.EquipID, intID);
				docTypes = DocTypes.Find();
				docCategories = DocCategorys.Find();
				bsDocs.DataSource = docs;
				bsDocTypes.DataSource = docTypes;
				bsDocCats.DataSource = docCategories;
				boolDocs = true;
			}
		}

		private void GetPOData()
		{
		    if (!boolPOs)
		    {
		        purchaseOrders = PurchaseOrders.FindBy(Constants.PurchaseOrderFields.EquipmentID, Equipment.ID);
		        bsPurchaseOrders.DataSource = purchaseOrders;
		        boolPOs = true;
		    }
		}

		/// <summary>
		/// Besides loading certifications and their group, type and category lists, it builds three
		/// colour rules on the certification date. Yellow covers today to three months ahead, coral
		/// to orange red covers today to one month ahead, and crimson to red covers any date up to
		/// and including today.
		/// </summary>
		private void GetCertData()
		{
			if (!boolCerts)
			{
				certifications = Certifications.FindBy(Constants.CertificationFields.AssetID, Equipment.ID);
				certGroups = CertificationGroups.Find();
				certTypes = CertificationTypes.Find();
				certCats = CertificationCategorys.Find();
				bsCertifications.DataSource = certifications;
				bsCertCats.DataSource = certCats;
				bsCertTypes.DataSource = certTypes;
				bsCertGroups.DataSource = certGroups;
				boolCerts = true;
				this.certificationFormatCondition1.Appearance.BackColor = System.Drawing.Color.Yellow;
				this.certificationFormatCondition1.Appearance.BackColor2 = System.Drawing.Color.Yellow;
				this.certificationFormatCondition1.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
				this.certificationFormatCondition1.Appearance.Options.UseBackColor = true;
				this.certificationFormatCondition1.ApplyToRow = false;
				this.certificationFormatCondition1.Column = this.colCertificationDate;
				this.certificationFormatCondition1.Condition = FormatConditionEnum.Between;
				// The date ranges are fixed to the day the tab was first loaded. Because boolCerts
				// blocks a second run, the rules are added only once and are not moved forward
				// while the form stays open.
				this.certificationFormatCondition1.Value1 = System.DateTime.Today;
				this.certificationFormatCondition1.Value2 = System.DateTime.Today.AddMonths(3);

				this.certificationFormatCondition2.Appearance.BackColor = System.Drawing.Color.Coral;
				this.certificationFormatCondition2.Appearance.BackColor2 = System.Drawing.Color.OrangeRed;
				this.certificationFormatCondition2.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
				this.certificationFormatCondition2.Appearance.Options.UseBackColor = true;
				this.certificationFormatCondition2.ApplyToRow = false;
				this.certificationFormatCondition2.Column = this.colCertificationDate;
				this.certificationFormatCondition2.Condition = FormatConditionEnum.Between;
				this.certificationFormatCondition2.Value1 = System.DateTime.Today;
				this.certificationFormatCondition2.Value2 = System.DateTime.Today.AddMonths(1);

				this.certificationFormatCondition3.Appearance.BackColor = System.Drawing.Color.Crimson;
				this.certificationFormatCondition3.Appearance.BackColor2 = System.Drawing.Color.Red;
				this.certificationFormatCondition3.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
				this.certificationFormatCondition3.Appearance.Options.UseBackColor = true;
				this.certificationFormatCondition3.ApplyToRow = false;
				this.certificationFormatCondition3.Column = this.colCertificationDate;
				this.certificationFormatCondition3.Condition = FormatConditionEnum.LessOrEqual;
				this.certificationFormatCondition3.Value1 = System.DateTime.Today;

				this.gvwCertifications.FormatConditions.AddRange(new DevExpress.XtraGrid.StyleFormatCondition[] {
            this.certificationFormatCondition1,
            this.certificationFormatCondition2,
            this.certificationFormatCondition3});

			}
		}

		#endregion

    }
}
