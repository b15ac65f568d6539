using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;
using System.Net;
using System.Xml;
using System.Xml.XPath;
using System.Web;
using norlavio = NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// BusinessLogicLayer class for the Equipment table.
    /// </summary>
    public class Equipments
    {
        /// <summary>
        /// Creates and initializes a <see cref="Equipment"/> list based on all records in the Equipments table.
        /// </summary>
        public static List<Equipment> Find()
        {
            // get the data from the DataAccessLayer
            return DataAccessLayer.Equipments.SelectAll();
        }

        /// <summary>
        /// Creates and initializes a <see cref="Equipment"/> list based on all records in the Equipments table.
        /// </summary>
        public static List<Equipment> FindSomeFields(string fieldList)
        {
            // get the data from the DataAccessLayer
            return DataAccessLayer.Equipments.SelectSomeFields(fieldList);
        }

        /// <summary>
        /// Creates and initializes a <see cref="Equipment"/> instance based on a Equipment table record.
        /// </summary>
        /// <param name="ID">Value of to use in the WHERE clause</param>
        /// <returns>Equipment</returns>
        public static Equipment FindByID(int ID)
        {
            // get the data from the DataAccessLayer
            return DataAccessLayer.Equipments.SelectById(ID);
        }

        /// <summary>
        /// Creates and initializes a <see cref="Equipment"/> instance based on a Equipment table record.
        /// </summary>
        /// <param name="code">Value of code to use in the WHERE clause</param>
        /// <returns>Equipment</returns>
        public static Equipment FindByCode(string code)
        {
            // get the data from the DataAccessLayer
            return DataAccessLayer.Equipments.SelectByCode(code);
        }

        /// <summary>
        /// Creates and initializes a <see cref="Equipment"/> instance based on a Equipment where a field equals a value.
        /// </summary>
        public static List<Equipment> FindBy(norlavio.Constants.EquipmentFields fieldName, string operatorType, object value)
        {
            // get the data from the DataAccessLayer
            return DataAccessLayer.Equipments.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Creates and initializes a <see cref="Equipment"/> instance based on a Equipment where a field equals a value.
        /// </summary>
        public static List<Equipment> FindBy(norlavio.Constants.EquipmentFields fieldName, object value)
        {
            // get the data from the DataAccessLayer
            return DataAccessLayer.Equipments.SelectBy(fieldName, value);
        }

        /// <summary>
        /// Creates and initializes a <see cref="Equipment"/> instance based on a Equipment where a field equals a value.
        /// </summary>
        public static List<Equipment> FindBy(norlavio.Constants.EquipmentFields fieldName, object value, norlavio.Constants.EquipmentFields sortField)
        {
            // get the data from the DataAccessLayer
            return DataAccessLayer.Equipments.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Creates and initializes a <see cref="Equipment"/> instance based on a Equipment where a field equals a value.
        /// </summary>
        public static List<Equipment> FindBy(norlavio.Constants.EquipmentFields fieldName, string operatorType, object value, norlavio.Constants.EquipmentFields sortField)
        {
            // get the data from the DataAccessLayer
            return DataAccessLayer.Equipments.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Creates and initializes a <see cref="Equipment"/> instance based on a Equipment where a field equals a value.
        /// </summary>
        public static List<Equipment> FindBy(norlavio.Constants.EquipmentFields fieldName1, string operatorType1, object value1, norlavio.Constants.EquipmentFields fieldName2, string operatorType2, object value2)
        {
            // get the data from the DataAccessLayer
            return DataAccessLayer.Equipments.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// Creates and initializes a <see cref="Equipment"/> instance based on a Equipment where a field equals a value.
        /// </summary>
        public static List<Equipment> FindBy(norlavio.Constants.EquipmentFields fieldName1, string operatorType1, object value1, string joinOperand, norlavio.Constants.EquipmentFields fieldName2, string operatorType2, object value2)
        {
            // get the data from the DataAccessLayer
            return DataAccessLayer.Equipments.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// Creates and initializes a <see cref="Equipment"/> instance based on a Equipment where a field equals a value.
        /// </summary>
        public static List<Equipment> FindBy(norlavio.Constants.EquipmentFields fieldName1, string operatorType1, object value1, string joinOperand1, norlavio.Constants.EquipmentFields fieldName2, string operatorType2, object value2, string joinOperand2, norlavio.Constants.EquipmentFields fieldName3, string operatorType3, object value3)
        {
            // get the data from the DataAccessLayer
            return DataAccessLayer.Equipments.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
        }
        
        /// <summary>
        /// Creates and initializes a <see cref="Equipment"/> instance based on a Equipment where a field equals a value.
        /// </summary>
        public static Equipment FindByLatLong(string value1, string value2)
        {
            // get the data from the DataAccessLayer
            return DataAccessLayer.Equipments.SelectByLatLong(value1, value2);
        }

        /// <summary>
        /// Creates and initializes a <see cref="Equipment"/> instance based on a Equipment where a field equals a value.
        /// </summary>
        public static List<Equipment> FindLike(norlavio.Constants.EquipmentFields fieldName, object value)
        {
            // get the data from the DataAccessLayer
            return DataAccessLayer.Equipments.SelectLike(fieldName, value);
        }

        /// <summary>
        /// Creates and initializes a <see cref="Equipment"/> instance based on a Equipment where a field equals a value.
        /// </summary>
        public static List<Equipment> FindDynamic(string select, norlavio.Constants.EquipmentFields fieldName1, string operatorType1, object value1, norlavio.Constants.EquipmentFields fieldName2, string operatorType2, object value2)
        {
            // get the data from the DataAccessLayer
            return DataAccessLayer.Equipments.SelectDynamic(select, fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// Inserts a <see cref="Equipment"/> instance into or updates a <see cref="Equipment"/> instance into the Equipment table.
        /// </summary>
        public static bool Save(ref Equipment equipment)
        {
            // An ID that finds no stored row, including a new record's ID, is inserted rather than
            // updated. The outcome is only reported back to the caller.
            bool blnReturn = false;

            // update the Equipment
            if (Equipments.FindByID(equipment.ID) != null)
            {
                // Update an existing row
                blnReturn = DataAccessLayer.Equipments.Update(equipment);
            }
            else
            {
                // Insert a new row
                blnReturn = DataAccessLayer.Equipments.Insert(ref equipment);
            }

            // See if we auto-check the Service Requirements
            if (Convert.ToBoolean(Operations_Prefs.GetField(norlavio.Constants.Operations_PrefsFields.EQPCheckServiceRequirements)))
            {
                // Runs after both insert and update, even when the save returned false. It
                // re-reads the asset by ID, so it sees the stored values, not the ones in memory.
                Equipments.CheckServiceRequirements(equipment.ID, equipment.EquipType);
            }  
        

            // Reports only the insert/update result. The service check above does not affect it.
            return blnReturn;
        }

        /// <summary>
        /// Deletes a <see cref="Equipment"/> instance from the Equipments table.
        /// </summary>
        public static bool Delete(Equipment equipment)
        {
            // Passes straight through to the data layer. Related jobs, timesheets and service
            // records are not touched here.
            return DataAccessLayer.Equipments.Delete(equipment);
        }

        /// <summary>
        /// Deletes all records from the Equipments table.
        /// </summary>
        public static bool DeleteAll()
        {
            return DataAccessLayer.Equipments.DeleteAll();
        }    
        
        /// <summary>
        /// Both totals are reset to zero first, so values passed in are always overwritten. Gained
        /// comes either from project charges or from timesheets, chosen by a project preference.
        /// Cost comes from the asset's jobs plus purchase orders that have no job.
        /// </summary>
        public static void CalcTotals(int intID, ref decimal decTotalGained, ref decimal decTotalCost)
        {
            decTotalGained = 0.0M;
            decTotalCost = 0.0M;

            // Only the timesheet branch reads the asset's own charge rates.
            Equipment asset = FindByID(intID);

            // First we calc the Gained totals
            // Gained Totals can be worked out by walking through the TimeSheets
            if (Convert.ToBoolean(ProjectPrefs.GetField(norlavio.Constants.ProjectPrefFields.GetAssetsFromProjectCharges)))
            {
                decTotalGained = Projects.CalcAssetTotals(intID);
            }
            else
            {
                // Every timesheet booked against this asset is scanned.
                List<TimeSheet> timesheets = TimeSheets.FindBy(norlavio.Constants.TimeSheetFields.EquipmentUsedID, intID);
                // Loop through each TimeSheet, find the value of the Hr by multiplying hours with Asset charge
                foreach (TimeSheet myTimesheet in timesheets)
                {
                    // Timesheets with no project add nothing to the gained total.
                    if (myTimesheet.ProjectID != 0)
                    {
                        // we have a project so we check the Equipment charge rate stored in the Projects table
                        Project myProject = Projects.FindByID(myTimesheet.ProjectID);
                        if (myProject != null)
                        {
                            // Get the Charge Type that has to be used for the Equipment
                            EquipmentChargeRate myRate = EquipmentChargeRates.FindByID(myProject.EquipChargeRate);
                            // A project whose charge-rate record cannot be found adds nothing for
                            // that timesheet.
                            if (myRate != null)
                            {
                                // The project's rate ID selects which of the asset's eight rates
                                // applies. A positive asset rate wins; zero or less falls back to
                                // the rate record's ChargingRate. Example: 8 hours with
                                // ChargeRate3 = 50 adds 400. With ChargeRate3 = 0 and ChargingRate
                                // 40 it adds 320.
                                switch (myProject.EquipChargeRate)
                                {
                                    case 1:
                                        if (asset.ChargeRate1 > 0)
                                        {
                                            decTotalGained = decTotalGained + (myTimesheet.HoursWorked * asset.ChargeRate1);
                                        }
                                        else
                                        {
                                            decTotalGained = decTotalGained + (myTimesheet.HoursWorked * myRate.ChargingRate);
                                        }
                                        break;
                                    case 2:
                                        if (asset.ChargeRate2 > 0)
                                        {
                                            decTotalGained = decTotalGained + (myTimesheet.HoursWorked * asset.ChargeRate2);
                                        }
                                        else
                                        {
                                            decTotalGained = decTotalGained + (myTimesheet.HoursWorked * myRate.ChargingRate);
                                        }
                                        break;
                                    case 3:
                                        if (asset.ChargeRate3 > 0)
                                        {
                                            decTotalGained = decTotalGained + (myTimesheet.HoursWorked * asset.ChargeRate3);
                                        }
                                        else
                                        {
                                            decTotalGained = decTotalGained + (myTimesheet.HoursWorked * myRate.ChargingRate);
                                        }
                                        break;
                                    case 4:
                                        if (asset.ChargeRate4 > 0)
                                        {
                                            decTotalGained = decTotalGained + (myTimesheet.HoursWorked * asset.ChargeRate4);
                                        }
                                        else
                                        {
                                            decTotalGained = decTotalGained + (myTimesheet.HoursWorked * myRate.ChargingRate);
                                        }
                                        break;
                                    case 5:
                                        if (asset.ChargeRate5 > 0)
                                        {
                                            decTotalGained = decTotalGained + (myTimesheet.HoursWorked * asset.ChargeRate5);
                                        }
                                        else
                                        {
                                            decTotalGained = decTotalGained + (myTimesheet.HoursWorked * myRate.ChargingRate);
                                        }
                                        break;
                                    case 6:
                                        if (asset.ChargeRate6 > 0)
                                        {
                                            decTotalGained = decTotalGained + (myTimesheet.HoursWorked * asset.ChargeRate6);
                                        }
                                        else
                                        {
                                            decTotalGained = decTotalGained + (myTimesheet.HoursWorked * myRate.ChargingRate);
                                        }
                                        break;
                                    case 7:
                                        if (asset.ChargeRate7 > 0)
                                        {
                                            decTotalGained = decTotalGained + (myTimesheet.HoursWorked * asset.ChargeRate7);
                                        }
                                        else
                                        {
                                            decTotalGained = decTotalGained + (myTimesheet.HoursWorked * myRate.ChargingRate);
                                        }
                                        break;
                                    case 8:
                                        if (asset.ChargeRate8 > 0)
                                        {
                                            decTotalGained = decTotalGained + (myTimesheet.HoursWorked * asset.ChargeRate8);
                                        }
                                        else
                                        {
                                            decTotalGained = decTotalGained + (myTimesheet.HoursWorked * myRate.ChargingRate);
                                        }
                                        break;
                                    // Any rate ID outside 1 to 8 is priced as rate 1.
                                    default: // Apply Ch1 Charge
                                        if (asset.ChargeRate1 > 0)
                                        {
                                            decTotalGained = decTotalGained + (myTimesheet.HoursWorked * asset.ChargeRate1);
                                        }
                                        else
                                        {
                                            decTotalGained = decTotalGained + (myTimesheet.HoursWorked * myRate.ChargingRate);
                                        }
                                        break;
                                }
                            }
                        }
                    }
                }
            }
            

            // Cost Totals can be worked out by walking through the Jobs and Purchase Orders
            decimal decInvoiceTotal = 0.0M;
            List<Job> theJobs = Jobs.FindBy(norlavio.Constants.JobFields.SerialNum, intID);
            foreach (Job theJob in theJobs)
            {
                // decInvoiceTotal is handed in by ref and added after each call. The cost
                // therefore sums each job's total in turn.
                Jobs.CalcJobTotal(theJob.ID, ref decInvoiceTotal);
                decTotalCost = decTotalCost + decInvoiceTotal;
            }

            // Only purchase orders with JobID 0 are walked here. Orders tied to a job are left to
            // the job totals above.
            List<PurchaseOrder> thePOs = PurchaseOrders.FindBy(norlavio.Constants.PurchaseOrderFields.EquipmentID, "=", intID, norlavio.Constants.PurchaseOrderFields.JobID, "=", 0);
            List<SupplierInvoice> theAPs;
            List<SupplierInvoiceItem> theAPItems;
            StockItem myStock;
            decimal decCost;
            foreach (PurchaseOrder thePO in thePOs)
            {
                theAPs = SupplierInvoices.FindBy(norlavio.Constants.SupplierInvoiceFields.PurchaseOrderID, thePO.ID);
                foreach (SupplierInvoice theAP in theAPs)
                {
                    theAPItems = SupplierInvoiceItems.FindBy(norlavio.Constants.SupplierInvoiceItemFields.InvoiceID, theAP.ID);
                    foreach (SupplierInvoiceItem theAPItem in theAPItems)
                    {
                        // Invoice lines with no matching stock item add nothing.
                        myStock = StockItems.FindByID(theAPItem.StockItemID);
                        if (myStock != null)
                        {
                            // Priced at the stock item's SellPrice times the quantity delivered,
                            // not at any price on the invoice line. Example: SellPrice 12.50 times
                            // 4 delivered adds 50.
                            decCost = myStock.SellPrice * theAPItem.QtyDelivered;
                            decTotalCost = decTotalCost + decCost;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// nTypeID is not read in this method.
        /// </summary>
        public static void CheckServiceRequirements(int nID, int nTypeID)
        {
            Equipment FleetAsset = Equipments.FindByID(nID);
            // Due when either meter is strictly past its last service plus its interval. Example:
            // last serviced 1000 h, interval 250, so 1251 h is due and 1250 h is not. An interval
            // of 0 makes any reading above the last service due.
            if (FleetAsset.CurrentHours > (FleetAsset.LastServicedHours + FleetAsset.MaintIntervalHours) ||
                FleetAsset.CurrentKilometres > (FleetAsset.LastServicedKilometres + FleetAsset.MaintIntervalKilometres))
            {
                // Get the Notification Prefs
                norlavio.Operations_Prefs prefs = Operations_Prefs.FindByID(1);


                // We check the Equipment table for the asset and see if a service is due
                // If one is due, we raise a WO to cover off the required item(s)

                List<EquipmentService> myServiceRecords = EquipmentServices.FindBy(norlavio.Constants.EquipmentServiceFields.EquipID, nID);
                // With no service records, no job is raised; an e-mail may be sent instead (see
                // below).
                if (myServiceRecords.Count > 0)
                {
                    foreach (EquipmentService myService in myServiceRecords)
                    {
                        // Only service records with neither a job nor a purchase order get a job
                        // raised. Each qualifying record raises its own job.
                        if ((myService.JobID == 0) & (myService.PurchaseOrderID == 0))
                        {
                            Job newJob = new Job();
                            newJob.AllocatedTo = 0;
                            newJob.Descrip = "Service based on Service Record " + myService.ServiceName;
                            newJob.SafetyNotes = myService.ServiceDetails;
                            newJob.DueDate = DateTime.Now;
                            newJob.JobComments = "Auto-created from Service Requirements check";
                            newJob.JobNum = Job_Prefs.GetNextJobNum();
                            newJob.SerialNum = FleetAsset.ID;
                            newJob.CustomerID = 0;
                            newJob.ClientID = 0;

                            // We need to find the "PST" job type
                            List<JobType> jobtypes = JobTypes.FindBy(norlavio.Constants.JobTypeFields.TypeCode, "PST");
                            // Takes the first match. If no "PST" job type, "Normal" response or
                            // "!!!" status exists, indexing the empty list throws.
                            newJob.JobType = jobtypes[0].ID;

                            // We need to find the "Normal" Job response
                            List<JobResponse> theRespTable = JobResponses.FindBy(norlavio.Constants.JobResponseFields.ResponseName, "Normal");
                            newJob.Response = theRespTable[0].ID;

                            // Our Raised status code
                            string strRaisedStatus = "!!!";
                            // We need to find the "Raised" Job Status
                            List<norlavio.JobStatuses> theStatusTable = JobStatuses.FindBy(norlavio.Constants.JobStatusesFields.StatusCode, strRaisedStatus);
                            newJob.JobStatus = theStatusTable[0].ID;

                            // The job is saved before its parts are built, because each part takes
                            // newJob.ID.
                            Jobs.Save(ref newJob);
                            Utils.UpdateAudit("Save Job: " + newJob.ID, GlobalVars.gintUserID);

                            // Link the service record to the job raised for it.
                            EquipmentService linkedService = myService;
                            linkedService.JobID = newJob.ID;
                            EquipmentServices.Save(ref linkedService);

                            // see if we need to add Parts
                            if (myService.PartsRequired)
                            {
                                List<EquipmentServiceStockItem> theParts = EquipmentServiceStockItems.FindBy(norlavio.Constants.EquipmentServiceStockItemFields.ServiceID, myService.ID);
                                foreach (EquipmentServiceStockItem thePart in theParts)
                                {
                                    StockItem theStock = StockItems.FindByID(thePart.StockItemID);
                                    if (theStock != null)
                                    {
                                        // Add Part to the Job
                                        Part thePartItem = new Part();
                                        thePartItem.BuyPrice = theStock.ProductCost;
                                        thePartItem.StockItemID = theStock.ID;
                                        thePartItem.JobID = newJob.ID;
                                        thePartItem.Qty = thePart.Qty;
                                        thePartItem.VehicleID = FleetAsset.ID;


                                        // Takes the first serial for the stock item whose
                                        // used amount is zero. With none, the part is
                                        // saved without a serial.
                                        List<StockSerial> serials = StockSerials.FindBy(norlavio.Constants.StockSerialFields.StockItemID, "=", theStock.ID, norlavio.Constants.StockSerialFields.AmountUsed, "=", 0);
                                        if (serials.Count > 0)
                                        {
                                            StockSerial serial = serials[0];
                                            thePartItem.StockSerialID = serials[0].ID;

                                            // The used amount is set to 1 whatever the part
                                            // quantity is.
                                            serial.AmountUsed = 1;
                                            StockSerials.Save(ref serial);
                                            Utils.UpdateAudit("Added serialised part " + theStock.Description + " to Job: " + newJob.JobNum, GlobalVars.gintUserID);
                                        }


                                        // The part is saved whether or not a serial was found.
                                        Parts.Save(ref thePartItem);
                                    }
                                }
                            }

                            // See if we need to send a notification message
                            if (prefs.AutoPrestartEmail)
                            {
                                Notification msg = new Notification();
                                msg.NotificationType = "EMAIL";
                                msg.NotificationAddress = prefs.PrestartNotificationEmails;
                                msg.Message = "Equipment item " + FleetAsset.PlantID + " is due for a service but no workshop job could be found." + Environment.NewLine +
                                                "Job #: " + newJob.JobNum + " has been raised to cover this work.";
                                // One e-mail per job raised, sent to the preference's notification
                                // addresses.
                                Notifications.SendEmail(GlobalVars.gstrSMTPServer, prefs.PrestartNotificationEmails, msg, "Service Issue for " + FleetAsset.PlantID, null);
                            }
                        }
                    }
                }
                else
                {
                    // See if we need to send a notification message
                    if (prefs.AutoPrestartEmail)
                    {
                        Notification msg = new Notification();
                        msg.NotificationType = "EMAIL";
                        msg.NotificationAddress = prefs.PrestartNotificationEmails;
                        msg.Message = "Equipment item " + FleetAsset.PlantID + " is due for a service but no service record can be found." + Environment.NewLine +
                                        "Therefore, no workshop job has been raised to cover this work. Please attend to this matter promptly.";
                        // Sent only when the asset is due and has no service records at all.
                        Notifications.SendEmail(GlobalVars.gstrSMTPServer, prefs.PrestartNotificationEmails, msg, "Service Issue for " + FleetAsset.PlantID, null);
                    }
                }
            }
        }

        /// <summary>
        /// meter is "H" (hours), "K" (kilometres) or "M" (months); any other value returns false.
        /// Also false when the chosen interval is 0 or less.
        /// </summary>
        public static bool ServiceNotification(Equipment equip, string meter)
        {
            EquipmentType theEquipmentType = EquipmentTypes.FindByID(equip.EquipType);

            int sCycle = 0;
            decimal decSched = 0;

            decimal decNext = 0;
            decimal decNotif = 0;
            switch (meter)
            {
                case "H":
                    {
                        if (equip.MaintIntervalHours > 0)
                        {
                            sCycle = equip.MaintIntervalHours;
                            decSched = equip.CurrentHours;
                            // Rounds up to the next whole multiple of the interval.
                            // Example: 1180 h with interval 250 gives 4.72, so 5, so 1250. Adding
                            // a flag of 50 gives 1230, which is below 1250, so false. At 1120 h it
                            // also rounds up to 1250, and 1170 < 1250 gives false.
                            decNext = Math.Ceiling(decSched / sCycle);
                            decNotif = decSched + theEquipmentType.HourNotifFlag;
                            decNext *= sCycle;

                            if (decNotif >= decNext)
                            {
                                return true;
                            }
                        }
                    }
                    break;
                case "K":
                    {
                        if (equip.MaintIntervalKilometres > 0)
                        {
                            sCycle = equip.MaintIntervalKilometres;
                            decSched = equip.CurrentKilometres;
                            // Same rounding as hours, applied to kilometres and the type's
                            // kilometre flag.
                            decNext = Math.Ceiling(decSched / sCycle);
                            decNotif = decSched + theEquipmentType.KilometreNotifFlag;
                            decNext *= sCycle;

                            if (decNotif >= decNext)
                            {
                                return true;
                            }
                        }
                    }
                    break;
                case "M":
                    {
                        if (equip.MaintIntervalMonth > 0)
                        {
                            sCycle = equip.MaintIntervalMonth;

                            DateTime dtServ = equip.NextContact;
                            // Notice starts MonthNotifFlag days before NextContact. Example:
                            // NextContact 30 June with a flag of 14 starts notifying from 16 June.
                            DateTime dtNotif = dtServ.AddDays(theEquipmentType.MonthNotifFlag * -1);

                            if (DateTime.Today >= dtNotif)
                            {
                                return true;
                            }
                        }
                    }
                    break;
                default:
                    // do nothing and return
                    return false;
            }

            return false;
        }

        /// <summary>
        /// Estimates a service date from the spread of pre-start readings between the first and
        /// last record.
        /// </summary>
        public static void UpdateServiceDate(int assetID)
        {
            decimal decHrsCycle = 0;
            decimal decKlmsCycle = 0;
            int nTotalDays = 0;

            // Records come sorted by pre-start date. Only the first and last entries are used.
            List<PreStart> myPreStarts = PreStarts.FindBy(norlavio.Constants.PreStartFields.EquipmentID, assetID, norlavio.Constants.PreStartFields.PreStartDate);
            if (myPreStarts.Count > 0)
            {
                int nCount = myPreStarts.Count;
                decimal decHr1 = myPreStarts[0].EquipHours;
                decimal decKlm1 = myPreStarts[0].EquipKlms;
                decimal decHr2 = myPreStarts[nCount - 1].EquipHours;
                decimal decKlm2 = myPreStarts[nCount - 1].EquipKlms;


                decimal decTotalHrs = decHr2 - decHr1;
                decimal decTotalKlms = decKlm2 - decKlm1;
                int nDays = 0;

                // Last date minus first date. Work continues only when this is at least one whole
                // day positive.
                TimeSpan span = myPreStarts[nCount - 1].PreStartDate - myPreStarts[0].PreStartDate;
                nTotalDays = span.Days;
                if (nTotalDays > 0)
                {
                    Equipment asset = FindByID(assetID);
                    // Only assets serviced within the last 24 months are updated and saved.
                    if (asset.LastServiced > DateTime.Today.AddMonths(-24))
                    {
                        if (decTotalHrs > 0)
                        {
                            if (asset.LastServiced > DateTime.Today.AddMonths(-24))
                            {
                                decHrsCycle = decTotalHrs / nTotalDays;
                                nDays = (asset.LastServiced - DateTime.Today).Days;
                                // The interval divided by the daily rate gives the days from the
                                // last service to the next.
                                asset.ServiceDate = asset.LastServiced.AddDays(Convert.ToDouble(asset.MaintIntervalHours / decHrsCycle));
                            }
                        }
                        if (decTotalKlms > 0)
                        {
                            if (asset.LastServiced > DateTime.Today.AddMonths(-24))
                            {
                                decKlmsCycle = decTotalKlms / nTotalDays;
                                nDays = (asset.LastServiced - DateTime.Today).Days;
                                // When both meters rose, the kilometre result replaces the hours
                                // result.
                                asset.ServiceDate = asset.LastServiced.AddDays(Convert.ToDouble(asset.MaintIntervalKilometres / decKlmsCycle));
                            }
                        }

                        Equipments.Save(ref asset);
                    }
                    // The audit entry is written even when the 24-month check skipped the save.
                    Utils.UpdateAudit("Update Service Date: " + asset.PlantID, GlobalVars.gintUserID);
                }
            }
        }

        /// <summary>
        /// The reading is added to the current value, not stored in its place. Example: 1200 h plus
        /// 8 gives 1208. An unrecognised meter changes no reading but still stamps LastContact and
        /// saves.
        /// </summary>
        public static void UpdateMeter(Equipment asset, string meter, decimal reading)
        {
            switch (meter)
            {
                case "HOUR":
                    asset.CurrentHours = asset.CurrentHours + reading;
                    break;
                case "ODO":
                    asset.CurrentKilometres = asset.CurrentKilometres + reading;
                    break;
            }

            asset.LastContact = DateTime.Now;
            // Save may also raise service jobs, depending on the preference.
            Save(ref asset);
        }

        /// <summary>
        /// Adds the reading to the last-serviced value in the same way as UpdateMeter.
        /// </summary>
        public static void UpdateLastServiced(Equipment asset, string meter, decimal reading)
        {
            switch (meter)
            {
                case "HOUR":
                    asset.LastServicedHours = asset.LastServicedHours + reading;
                    break;
                case "ODO":
                    asset.LastServicedKilometres = asset.LastServicedKilometres + reading;
                    break;
            }

            asset.LastContact = DateTime.Now;
            Save(ref asset);
        }

        /// <summary>
        /// Returns DateTime.MinValue for a null asset, or when the new date would not be later than
        /// the current ServiceDate.
        /// </summary>
        public static DateTime SetNextServiceDate(Equipment asset)
        {
            DateTime dtServiceDate = DateTime.MinValue;
            if (asset != null)
            {
                EquipmentType eType = EquipmentTypes.FindByID(asset.EquipType);

                if (asset.MaintIntervalMonth > 0)
                {
                    // A month interval takes priority over the type's day cycle.
                    if (asset.LastServiced.AddMonths(asset.MaintIntervalMonth) > asset.ServiceDate)
                    {
                        dtServiceDate = (asset.LastServiced.AddMonths(asset.MaintIntervalMonth));
                    }
                }
                else
                {
                    if (eType != null)
                    {
                        if (asset.LastServiced.AddDays(eType.ServiceCycleDays) > asset.ServiceDate)
                        {
                            dtServiceDate = asset.LastServiced.AddDays(eType.ServiceCycleDays);
                        }
                    }
                    else
                    {
                        // With no equipment type, the preference's default cycle is used. This
                        // path has no comparison against ServiceDate.
                        dtServiceDate = asset.LastServiced.AddDays(Convert.ToInt32(Equipment_Prefs.GetField(norlavio.Constants.Equipment_PrefFields.DefaultServiceInterval)));
                    }
                }
                eType = null;
            }
            return dtServiceDate;    
        }

        /// <summary>
        /// A positive result is hours left, a negative one hours overdue, and 0 when there is no
        /// interval. Example: last 1000, interval 250, current 1200 gives 50.
        /// </summary>
        public static decimal GetRemainingHours(Equipment asset)
        {
            if (asset.MaintIntervalHours > 0)
            {
                return ((asset.CurrentHours - (asset.LastServicedHours + asset.MaintIntervalHours)) * -1);
            }
            else
            {
                return 0.00M;
            }

        }

        /// <summary>
        /// Same rule as hours: positive is kilometres left, negative is overdue.
        /// </summary>
        public static decimal GetRemainingKilometres(Equipment asset)
        {
            if (asset.MaintIntervalKilometres > 0)
            {
                return ((asset.CurrentKilometres - (asset.LastServicedKilometres + asset.MaintIntervalKilometres)) * -1);
            }
            else
            {
                return 0.00M;
            }
        }

        /// <summary>
        /// Uses the asset's own address first, otherwise the customer's address. Returns without
        /// change when neither exists.
        /// </summary>
        public static void CalcLatLong(Equipment asset)
        {
            string url=string.Empty;

            if (!string.IsNullOrWhiteSpace(asset.Address))
            {
                // The fifth placeholder is always empty for the asset's address, so no country is
                // sent.
                url = string.Format("http://maps.googleapis.com/maps/api/geocode/xml?address={0} +{1} +{2} +{3} +{4}&output=xml&oe=utf8&sensor=false", asset.Address, asset.Suburb + ", ", asset.State, asset.PostCode, string.Empty);
            }
            else
            {
                // get the location based on Customer; site address
                Customer cus = Customers.FindByID(asset.CustomerID);
                if (cus != null)
                {
                    url = string.Format("http://maps.googleapis.com/maps/api/geocode/xml?address={0} +{1} +{2} +{3} +{4}&output=xml&oe=utf8&sensor=false", cus.Addr1, cus.Suburb + ", ", cus.State, cus.PostCode, cus.Country);
                }
                else
                    return;
            }
            // initialize the stream.
            WebResponse response = null;

            // The response is closed in finally, whatever happens. Request or parse exceptions
            // still reach the caller.
            try
            {
                //test if the url is valid.
                if (!string.IsNullOrWhiteSpace(url))
                {
                    // create the required request.
                    HttpWebRequest request = (HttpWebRequest)WebRequest.Create(url);

                    // define a web POST or GET request...
                    request.Method = "GET";

                    // capture the response.
                    response = request.GetResponse();

                    // assuming we have a response...
                    if (response != null)
                    {
                        // process the response stream as XML, without DTDs or external entities
                        XmlReaderSettings settings = new XmlReaderSettings { DtdProcessing = DtdProcessing.Prohibit, XmlResolver = null };
                        // DTDs are prohibited and no resolver is set, so the reply cannot pull in
                        // external entities.
                        XPathDocument xmlDoc = new XPathDocument(XmlReader.Create(response.GetResponseStream(), settings));

                        // create a XPath Navigator for the XML 
                        XPathNavigator navigator = xmlDoc.CreateNavigator();

                        // Only check data when the result is OK!
                        XPathNodeIterator nodeStatus = navigator.Select("/GeocodeResponse/status");
                        
                        while (nodeStatus.MoveNext())
                        {
                            // Any status other than "OK" returns before anything is saved.
                            if (nodeStatus.Current.Value != "OK")
                                return;
                        }

                        XPathNodeIterator resNodes = navigator.Select("/GeocodeResponse/result");
                        while (resNodes.MoveNext())
                        {
                            XPathNodeIterator geoNodes = resNodes.Current.Select("geometry");
                            while (geoNodes.MoveNext())
                            {
                                XPathNodeIterator locNodes = geoNodes.Current.Select("location");
                                while (locNodes.MoveNext())
                                {
                                    XPathNodeIterator latNodes = locNodes.Current.Select("lat");
                                    while (latNodes.MoveNext())
                                    {
                                        // Latitude and longitude are stored as the text returned.
                                        asset.Latitude = latNodes.Current.Value;
                                    }
                                    XPathNodeIterator lngNodes = locNodes.Current.Select("lng");
                                    while (lngNodes.MoveNext())
                                    {
                                        asset.Longtitude = lngNodes.Current.Value;
                                    }
                                }
                            }

                            // Saves once per result. With several results, the last one's
                            // coordinates remain, and each save may run the service check.
                            Equipments.Save(ref asset);
                            // One audit entry per result saved.
                            Utils.UpdateAudit("Calc GPS for " + asset.PlantID);
                            
                        }
                        
                    }
                }
            }
            finally
            {
                // close the response stream.
                if (response != null)
                {
                    // Closing the response also releases its stream, which the XML reader did not
                    // close.
                    response.Close();
                    response = null;
                }
            }
        }
    }
} // End of namespace
