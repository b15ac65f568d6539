/*
 * Defines a set of single-record editor forms, one per entity, built on CRUDRecord. Each
 * constructor passes a title, the record id and one business class's FindByID, Save and Delete,
 * then registers the entity's fields in turn. Lookup fields receive lists that are read with Find
 * while the editor is being constructed. Most editors also set a Defaults delegate that writes
 * preset values onto the entity. The two timesheet layouts share one defaults method. Layout 2
 * opens its activity lines through CRUDTimeSheetActivity and totals their hours back into
 * HoursWorked.
 */
using System;

using BE = NorlaVio.BusinessEntities;
using BLL = NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    // Single-record editors in the BaseCRUD pattern (through CRUDRecord): each binds its
    // entity's fields through the entity's FindByID, Save and Delete. The extra constructor
    // arguments the callers pass preset the owner fields of a new record.

    public class CRUDContact : CRUDRecord<BE.Contact>
    {
        /// <summary>
        /// The id-only form presets no owner: it passes customerID 0 and a null name, which the
        /// Defaults lambda turns into CustomerID 0 and an empty AKA.
        /// </summary>
        public CRUDContact(int id)
            : this(id, 0, null)
        {
        }

        /// <summary>
        /// For a known customer when no name was typed, so AKA still starts as an empty string.
        /// </summary>
        public CRUDContact(int id, int customerID)
            : this(id, customerID, null)
        {
        }

        /// <summary>name is the name typed into the caller's contact list for a new contact.</summary>
        public CRUDContact(int id, int customerID, string name)
            : base("Contact", id, BLL.Contacts.FindByID, BLL.Contacts.Save, BLL.Contacts.Delete)
        {
            // The lambda only captures customerID and name here; they are written when the lambda
            // is invoked on a record. The ?? keeps AKA from being null.
            Defaults = c => { c.CustomerID = customerID; c.AKA = name ?? ""; };
            // The customer list is read once here, while the editor is being constructed, and is
            // shown by MainName.
            AddLookup("CustomerID", "Customer", BLL.Customers.Find(), "MainName");
            // Where a second argument is passed, it pairs a display text with the property name,
            // here Known As for AKA.
            AddField("AKA", "Known As");
            AddField("FirstNames");
            AddField("Surname");
            AddField("Position");
            AddField("Department");
            AddField("WorkPhone");
            AddField("Mobile");
            AddField("Email");
            AddField("Addr1", "Address");
            AddField("Suburb");
            AddField("State");
            AddField("PostCode");
        }
    }

    public class CRUDSupplier : CRUDRecord<BE.Supplier>
    {
        public CRUDSupplier(int id)
            : base("Supplier", id, BLL.Suppliers.FindByID, BLL.Suppliers.Save, BLL.Suppliers.Delete)
        {
            // A new supplier is preset as active. Nothing else is preset, so fields such as
            // SupplierTypeID keep the entity's own initial values.
            Defaults = s => s.Active = true;
            AddField("SupplierCode");
            AddField("SupplierName");
            AddLookup("SupplierTypeID", "Supplier Type", BLL.SupplierTypes.Find(), "Description");
            AddField("ABN");
            AddField("Address1", "Address");
            // Address2 passes a single space as its text instead of a word, so the second address
            // line shows no wording of its own.
            AddField("Address2", " ");
            AddField("Suburb");
            AddField("State");
            AddField("PostCode");
            AddField("Phone");
            AddField("Mobile");
            AddField("Email");
            AddField("Web");
            AddField("Terms");
            AddField("Registered4GST", "Registered for GST");
            AddField("Active");
        }
    }

    public class CRUDPhonePriority : CRUDRecord<BE.PhonePriority>
    {
        /// <summary>
        /// No Defaults delegate is set, so a new phone priority starts with the entity's initial
        /// values.
        /// </summary>
        public CRUDPhonePriority(int id)
            : base("Phone Priority", id, BLL.PhonePriorities.FindByID, BLL.PhonePriorities.Save, BLL.PhonePriorities.Delete)
        {
            AddField("StatusCode");
            AddField("Description");
        }
    }

    public class CRUDProjectChargeRate : CRUDRecord<BE.ProjectChargeRate>
    {
        public CRUDProjectChargeRate(int id)
            : base("Project Charge Rate", id, BLL.ProjectChargeRates.FindByID, BLL.ProjectChargeRates.Save, BLL.ProjectChargeRates.Delete)
        {
            AddLookup("ProjectID", "Project", BLL.Projects.Find(), "ProjectName");
            AddLookup("ClientID", "Client", BLL.Customers.Find(), "MainName");
            AddField("RateName");
            AddField("ChargeRate");
            AddLookup("ChargeGroup", "Charge Group", BLL.ChargeGroups.Find(), "Groupname");
            // LinkedCharge draws from the same ProjectChargeRates table this editor saves into. A
            // rate can therefore link to another rate, and the list read here also contains the
            // record being edited.
            AddLookup("LinkedCharge", "Linked Charge", BLL.ProjectChargeRates.Find(), "RateName");
            AddField("LinkedQty", "Linked Qty");
            AddField("CostCentre");
        }
    }

    public class CRUDEquipmentChargeRate : CRUDRecord<BE.EquipmentChargeRate>
    {
        public CRUDEquipmentChargeRate(int id)
            : base("Equipment Charge Rate", id, BLL.EquipmentChargeRates.FindByID, BLL.EquipmentChargeRates.Save, BLL.EquipmentChargeRates.Delete)
        {
            // Equipment charge rates carry only a name and a rate, with no preset values.
            AddField("ChargeName");
            AddField("ChargingRate");
        }
    }

    public class CRUDStockItemType : CRUDRecord<BE.StockItemType>
    {
        public CRUDStockItemType(int id)
            : base("Stock Item Type", id, BLL.StockItemTypes.FindByID, BLL.StockItemTypes.Save, BLL.StockItemTypes.Delete)
        {
            AddField("Description");
            AddField("UsageType");
        }
    }

    public class CRUDStockSerial : CRUDRecord<BE.StockSerial>
    {
        /// <summary>
        /// With stockItemID 0, a new serial starts with no stock item until one is chosen in the
        /// lookup.
        /// </summary>
        public CRUDStockSerial(int id)
            : this(id, 0)
        {
        }

        public CRUDStockSerial(int id, int stockItemID)
            : base("Stock Serial", id, BLL.StockSerials.FindByID, BLL.StockSerials.Save, BLL.StockSerials.Delete)
        {
            Defaults = s => s.StockItemID = stockItemID;
            AddLookup("StockItemID", "Stock Item", BLL.StockItems.Find(), "Description");
            AddField("SerialNumber");
            AddField("BatchNumber");
            AddField("Condition");
            AddField("AmountUsed");
            AddLookup("SupplierID", "Supplier", BLL.Suppliers.Find(), "SupplierName");
            AddLookup("PurchaseOrderID", "Purchase Order", BLL.PurchaseOrders.Find(), "PONumber");
            AddLookup("ProjectID", "Project", BLL.Projects.Find(), "ProjectName");
            AddField("Notes");
        }
    }

    public class CRUDLicense : CRUDRecord<BE.Licenses>
    {
        /// <summary>
        /// This is the only constructor, so every caller must supply an employee id. That id
        /// reaches the record only through Defaults.
        /// </summary>
        public CRUDLicense(int id, int employeeID)
            : base("Licence", id, BLL.Licenses.FindByID, BLL.Licenses.Save, BLL.Licenses.Delete)
        {
            Defaults = l => l.EmpID = employeeID;
            // EmpID and AuthorisedBy each get their own Employees.Find call, so the employee list
            // is read twice for this editor.
            AddLookup("EmpID", "Employee", BLL.Employees.Find(), "AKA");
            AddField("LicenseType", "Licence Type");
            AddLookup("EquipmentTypeID", "Equipment Type", BLL.EquipmentTypes.Find(), "Description");
            AddField("LicenseDetails", "Details");
            AddField("AcquiredDate");
            AddField("RenewalDate");
            AddLookup("AuthorisedBy", "Authorised By", BLL.Employees.Find(), "AKA");
        }
    }

    public class CRUDJobHistory : CRUDRecord<BE.JobHistory>
    {
        public CRUDJobHistory(int id)
            : base("Job History", id, BLL.JobHistorys.FindByID, BLL.JobHistorys.Save, BLL.JobHistorys.Delete)
        {
            // ContactWhen takes DateTime.Now, which includes the time of day, unlike the date-only
            // DateTime.Today used by orders and vehicle transactions. EmpID comes from
            // GlobalVars.gintUserID.
            Defaults = h => { h.ContactWhen = DateTime.Now; h.EmpID = BLL.GlobalVars.gintUserID; };
            AddField("JobID", "Job ID");
            AddLookup("CustomerID", "Customer", BLL.Customers.Find(), "MainName");
            AddLookup("EmpID", "Employee", BLL.Employees.Find(), "AKA");
            AddField("ContactWhen", "Contact When");
            AddLookup("NewStatus", "New Status", BLL.JobStatuses.Find(), "JobStatus");
            AddField("TimeStart");
            AddField("TimeEnd");
            AddField("Details");
        }
    }

    public class CRUDCustomerOrder : CRUDRecord<BE.CustomerOrder>
    {
        public CRUDCustomerOrder(int id, int projectID, int customerID)
            : base("Customer Order", id, BLL.CustomerOrders.FindByID, BLL.CustomerOrders.Save, BLL.CustomerOrders.Delete)
        {
            // For example, projectID 7 and customerID 3 give a new order with ProjectID 7,
            // CustomerID 3 and today's date at midnight.
            Defaults = o => { o.ProjectID = projectID; o.CustomerID = customerID; o.OrderDate = DateTime.Today; };
            AddField("OrderNum", "Order Number");
            AddField("OrderDate");
            AddField("Amount");
            AddLookup("CustomerID", "Customer", BLL.Customers.Find(), "MainName");
            AddLookup("ProjectID", "Project", BLL.Projects.Find(), "ProjectName");
            AddField("Comments");
        }
    }

    public class CRUDVehicleTransaction : CRUDRecord<BE.VehicleTransaction>
    {
        public CRUDVehicleTransaction(int id)
            : base("Vehicle Transaction", id, BLL.VehicleTransactions.FindByID, BLL.VehicleTransactions.Save, BLL.VehicleTransactions.Delete)
        {
            Defaults = t => { t.TransDate = DateTime.Today; t.EmpID = BLL.GlobalVars.gintUserID; };
            // Vehicles are listed by their VehicleID value, so the lookup shows the same number it
            // stores.
            AddLookup("VehicleID", "Vehicle", BLL.Vehicles.Find(), "VehicleID");
            AddField("TransDate", "Date");
            AddField("TransType", "Type");
            AddLookup("LocationID", "Location", BLL.Locations.Find(), "Name");
            AddLookup("EmpID", "Employee", BLL.Employees.Find(), "AKA");
            AddField("BowserReading");
            AddField("Litres");
            AddField("Hours");
            AddField("Kilometres");
            AddField("Tonnes");
            AddField("TransTotal", "Total");
        }
    }

    public class CRUDReturnApproval : CRUDRecord<BE.ReturnApproval>
    {
        public CRUDReturnApproval(int id)
            : this(id, 0)
        {
        }

        public CRUDReturnApproval(int id, int stockItemID)
            : base("Return Approval", id, BLL.ReturnApprovals.FindByID, BLL.ReturnApprovals.Save, BLL.ReturnApprovals.Delete)
        {
            Defaults = r => { r.StockItemID = stockItemID; r.RADate = DateTime.Today; };
            AddField("RANum", "RA Number");
            AddField("RADate", "RA Date");
            AddLookup("StockItemID", "Stock Item", BLL.StockItems.Find(), "Description");
            AddLookup("SerialID", "Serial", BLL.StockSerials.Find(), "SerialNumber");
            AddLookup("SupplierID", "Supplier", BLL.Suppliers.Find(), "SupplierName");
            AddField("Outcome");
            AddField("Notes");
            AddField("Comments");
        }
    }

    public class CRUDEquipmentServiceStockItem : CRUDRecord<BE.EquipmentServiceStockItem>
    {
        public CRUDEquipmentServiceStockItem(int id)
            : base("Service Stock Item", id, BLL.EquipmentServiceStockItems.FindByID, BLL.EquipmentServiceStockItems.Save, BLL.EquipmentServiceStockItems.Delete)
        {
            AddLookup("StockItemID", "Stock Item", BLL.StockItems.Find(), "Description");
            AddField("Qty");
        }
    }

    public class CRUDPreStart : CRUDRecord<BE.PreStart>
    {
        public CRUDPreStart(int id)
            : base("Pre-Start", id, BLL.PreStarts.FindByID, BLL.PreStarts.Save, BLL.PreStarts.Delete)
        {
            // GetNextPrestartNum is called each time this lambda runs, not when the editor is
            // constructed, so building an editor alone does not fetch a form number.
            Defaults = p => { p.PreStartDate = DateTime.Now; p.Operator = BLL.GlobalVars.gintUserID; p.FormNum = BLL.Operations_Prefs.GetNextPrestartNum(); };
            AddField("FormNum", "Form Number");
            AddField("PreStartDate", "Date");
            AddLookup("EquipmentID", "Equipment", BLL.Equipments.Find(), "PlantID");
            AddLookup("Operator", "Operator", BLL.Employees.Find(), "AKA");
            AddField("EquipHours", "Hours");
            AddField("EquipKlms", "Kilometres");
            AddField("FuelUsed");
            AddLookup("ProjectID", "Project", BLL.Projects.Find(), "ProjectName");
            AddField("Notes");
        }
    }

    /// <summary>Accommodation, travel or meal booking of an employee for a roster period.</summary>
    public class CRUDATMBooking : CRUDRecord<BE.ATMBooking>
    {
        /// <summary>
        /// bookingType both titles the editor and is stored in Type. For example, Travel gives the
        /// title Travel Booking and Type Travel.
        /// </summary>
        public CRUDATMBooking(int id, string bookingType, int employeeID, DateTime dateFrom, DateTime dateTo, string roster)
            : base(bookingType + " Booking", id, BLL.ATMBookings.FindByID, BLL.ATMBookings.Save, BLL.ATMBookings.Delete)
        {
            // The employee and the roster period passed in become the new booking's owner,
            // FromDate, ToDate and Roster.
            Defaults = b => { b.Type = bookingType; b.EmployeeID = employeeID; b.FromDate = dateFrom; b.ToDate = dateTo; b.Roster = roster; };
            AddLookup("EmployeeID", "Employee", BLL.Employees.Find(), "AKA");
            AddField("FromDate");
            AddField("ToDate");
            AddLookup("SupplierID", "Supplier", BLL.Suppliers.Find(), "SupplierName");
            AddField("BookingNum", "Booking Number");
            AddField("FlightRegoNum", "Flight / Rego");
            AddField("Cost");
            AddField("Description");
            AddLookup("ProjectID", "Project", BLL.Projects.Find(), "ProjectName");
        }
    }

    /// <summary>One activity line of a timesheet.</summary>
    public class CRUDTimeSheetActivity : CRUDRecord<BE.TimeSheetActivity>
    {
        /// <summary>
        /// Set only by the constructor that takes a CRUD1Timesheet. The other public constructors
        /// leave it null.
        /// </summary>
        private readonly BaseCRUD callingForm;

        public CRUDTimeSheetActivity(int id)
            : this(id, 0, 0, null)
        {
        }

        public CRUDTimeSheetActivity(int id, int timeSheetID, CRUD1Timesheet callingForm)
            : this(id, timeSheetID, 0, callingForm)
        {
        }

        /// <summary>
        /// The timesheet detail grid in CRUD2Timesheet uses this form and passes the timesheet's
        /// own ProjectID.
        /// </summary>
        public CRUDTimeSheetActivity(int id, int timeSheetID, int projectID)
            : this(id, timeSheetID, projectID, null)
        {
        }

        /// <summary>
        /// All three public constructors end here, passing 0 or null for whatever they omit.
        /// </summary>
        private CRUDTimeSheetActivity(int id, int timeSheetID, int projectID, BaseCRUD callingForm)
            : base("Timesheet Activity", id, BLL.TimeSheetActivitys.FindByID, BLL.TimeSheetActivitys.Save, BLL.TimeSheetActivitys.Delete)
        {
            this.callingForm = callingForm;
            Defaults = a =>
            {
                // A timesheet is looked up only for a positive id. With id 0, ts stays null and
                // EmployeeID, JobID and the times are left unset.
                BE.TimeSheet ts = timeSheetID > 0 ? BLL.TimeSheets.FindByID(timeSheetID) : null;
                a.TimeSheetID = timeSheetID;
                // An explicit positive projectID wins, then the timesheet's project, then 0. For
                // example, projectID 0 with a timesheet on project 12 gives 12, while projectID 5
                // gives 5 whatever the timesheet holds.
                a.ProjectID = projectID > 0 ? projectID : (ts == null ? 0 : ts.ProjectID);
                if (ts != null)
                {
                    a.EmployeeID = ts.EmployeeID;
                    a.JobID = ts.JobID;
                    // Start and end both begin at the timesheet's FormDate, so a new line has zero
                    // length until its times are edited.
                    a.TimeStart = a.TimeEnd = ts.FormDate;
                }
            };
            AddLookup("EmployeeID", "Employee", BLL.Employees.Find(), "AKA");
            AddField("TimeStart");
            AddField("TimeEnd");
            AddLookup("ActivityID", "Activity", BLL.ProjectChargeRates.Find(), "RateName");
            AddField("ActivityDescription", "Description");
            AddLookup("Site", "Site", BLL.Sites.Find(), "Description");
            AddLookup("EquipmentID", "Equipment", BLL.Equipments.Find(), "PlantID");
            AddLookup("ProjectID", "Project", BLL.Projects.Find(), "ProjectName");
            AddField("DistanceStart");
            AddField("DistanceEnd");
            AddField("Cost");
        }

        /// <summary>
        /// Only an editor opened with a calling form asks that form to RefreshData. Otherwise this
        /// is just the base save.
        /// </summary>
        protected override void Save()
        {
            if (callingForm != null)
            {
                callingForm.RefreshData();
            }
            base.Save();
        }
    }

    /// <summary>Timesheet layout 3: the day's hours for one employee, without activity lines.</summary>
    public class CRUD3Timesheet : CRUDRecord<BE.TimeSheet>
    {
        public CRUD3Timesheet(int id)
            : base("Timesheet", id, BLL.TimeSheets.FindByID, BLL.TimeSheets.Save, BLL.TimeSheets.Delete)
        {
            // The new-record values come from the same static method that CRUD2Timesheet uses.
            Defaults = TimesheetDefaults;
            AddField("TimeSheetNum", "Timesheet Number");
            AddLookup("EmployeeID", "Employee", BLL.Employees.Find(), "AKA");
            AddField("FormDate", "Date");
            AddLookup("ProjectID", "Project", BLL.Projects.Find(), "ProjectName");
            AddLookup("SiteID", "Site", BLL.Sites.Find(), "Description");
            AddLookup("SupervisorID", "Supervisor", BLL.Employees.Find(), "AKA");
            // In this layout HoursWorked is typed in directly. The activity-line layout computes
            // it instead.
            AddField("HoursWorked");
            AddLookup("EquipmentUsedID", "Equipment Used", BLL.Equipments.Find(), "PlantID");
            AddField("Description");
            AddField("Comments");
        }

        /// <summary>
        /// Each call fetches the next number from GetNextTimesheetNum and stamps
        /// GlobalVars.gintUserID and today's date with no time part.
        /// </summary>
        internal static void TimesheetDefaults(BE.TimeSheet t)
        {
            t.TimeSheetNum = BLL.Operations_Prefs.GetNextTimesheetNum();
            t.EmployeeID = BLL.GlobalVars.gintUserID;
            t.FormDate = DateTime.Today;
        }
    }

    /// <summary>Timesheet layout 2: the timesheet with its activity lines, whose hours make up the total.</summary>
    public class CRUD2Timesheet : CRUDRecord<BE.TimeSheet>
    {
        public CRUD2Timesheet(int id)
            : base("Timesheet", id, BLL.TimeSheets.FindByID, BLL.TimeSheets.Save, BLL.TimeSheets.Delete)
        {
            // The same defaults as layout 3, so both layouts number and date new timesheets alike.
            Defaults = CRUD3Timesheet.TimesheetDefaults;
            AddField("TimeSheetNum", "Timesheet Number");
            AddLookup("EmployeeID", "Employee", BLL.Employees.Find(), "AKA");
            AddField("FormDate", "Date");
            AddLookup("ProjectID", "Project", BLL.Projects.Find(), "ProjectName");
            AddLookup("SupervisorID", "Supervisor", BLL.Employees.Find(), "AKA");
            AddField("Comments");
            // The grid lists activities whose TimeSheetID equals this timesheet's id. Opened and
            // new lines get RecordID and Record.ProjectID, so they inherit this timesheet and its
            // project. A delete reloads the line by id before passing it to Delete. The trailing
            // names are the columns shown.
            AddDetail("Activities",
                tsID => BLL.TimeSheetActivitys.FindBy(BE.Constants.TimeSheetActivityFields.TimeSheetID, tsID),
                activityID => new CRUDTimeSheetActivity(activityID, RecordID, Record.ProjectID),
                activityID => BLL.TimeSheetActivitys.Delete(BLL.TimeSheetActivitys.FindByID(activityID)),
                "TimeStart", "TimeEnd", "TotalTime", "ActivityDescription", "Cost");
        }

        /// <summary>
        /// The base copy runs first, so the computed total then replaces whatever HoursWorked the
        /// controls supplied. A timesheet with RecordID 0 skips the total and keeps its value.
        /// </summary>
        protected override void GetDataFromControls()
        {
            base.GetDataFromControls();
            if (RecordID > 0)
            {
                double hours = 0;
                // The total is read from the stored activity lines through the business layer, not
                // from anything on screen.
                foreach (BE.TimeSheetActivity a in BLL.TimeSheetActivitys.FindBy(BE.Constants.TimeSheetActivityFields.TimeSheetID, RecordID))
                {
                    hours += a.TotalTime;
                }
                // For example, lines with TotalTime 2.5 and 5.25 give HoursWorked 7.75, and a
                // saved timesheet with no lines gives 0.
                Record.HoursWorked = (decimal)hours;
            }
        }
    }
}
