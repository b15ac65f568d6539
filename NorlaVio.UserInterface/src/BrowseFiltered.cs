/*
 * Each class passes one entity's business-layer methods and columns to BrowseLookup and then
 * narrows it, by overriding Find to pick the rows, CreateEditor to open the entity's own form, or
 * both. Constructor arguments are kept in readonly fields that Find reads on every refresh and
 * CreateEditor passes on to the editor. Because the base window first loads on its Load event,
 * these fields are set before the first query. No class here overrides DeleteRecord, so Delete
 * goes through the FindByID and Delete methods given to the base constructor.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Windows.Forms;

using DevExpress.XtraBars;

using BE = NorlaVio.BusinessEntities;
using BLL = NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.UserInterface
{
    // Browse lists whose rows are chosen by a filter: a tick box on the toolbar, or the
    // arguments the caller passes.

    public class BrowseCustomers : BrowseLookup<BE.Customer>
    {
        /// <summary>
        /// A toolbar tick box, unticked at first. AddFilter reloads the grid whenever it changes,
        /// and Find reads its value each time.
        /// </summary>
        private readonly BarEditItem chkShowInactive;

        public BrowseCustomers()
            : base("Customers", "Customer", BLL.Customers.Find, BLL.Customers.FindByID, BLL.Customers.Save, BLL.Customers.Delete,
                   "CustCode", "MainName", "Company", "Suburb", "WorkPhone", "Mobile", "Email", "Active")
        {
            chkShowInactive = AddFilter("Show inactive", false);
        }

        /// <summary>
        /// Convert.ToBoolean turns a null EditValue into false, so an empty tick box also means
        /// active customers only.
        /// </summary>
        protected override IList Find()
        {
            // Active customers only unless the tick box asks for all.
            return Convert.ToBoolean(chkShowInactive.EditValue) ? BLL.Customers.Find() : BLL.Customers.FindBy(CustomerFields.Active, true);
        }

        /// <summary>
        /// Customers open in their own form rather than in a CRUDLookup over the grid's fields.
        /// </summary>
        protected override Form CreateEditor(int id)
        {
            return new CRUDCustomer(id);
        }
    }

    public class BrowseEmployees : BrowseLookup<BE.Employee>
    {
        private readonly BarEditItem chkShowInactive;

        public BrowseEmployees()
            : base("Employees", "Employee", BLL.Employees.Find, BLL.Employees.FindByID, BLL.Employees.Save, BLL.Employees.Delete,
                   "EmpCode", "AKA", "FirstNames", "Surname", "Mobile", "Email", "StartDate", "Active")
        {
            chkShowInactive = AddFilter("Show inactive", false);
        }

        protected override IList Find()
        {
            // Same rule as the customer list: ticked shows every employee, otherwise only those
            // whose Active field is true.
            return Convert.ToBoolean(chkShowInactive.EditValue) ? BLL.Employees.Find() : BLL.Employees.FindBy(EmployeeFields.Active, true);
        }

        protected override Form CreateEditor(int id)
        {
            return new CRUDEmployee(id);
        }
    }

    public class BrowseTimesheets : BrowseLookup<BE.TimeSheet>
    {
        public BrowseTimesheets()
            : base("Timesheets", "Timesheet", BLL.TimeSheets.Find, BLL.TimeSheets.FindByID, BLL.TimeSheets.Save, BLL.TimeSheets.Delete,
                   "TimeSheetNum", "FormDate", "EmployeeID", "JobID", "ProjectID", "HoursWorked", "Description")
        {
            // The employee list is read once, in the constructor, and the EmployeeID column shows
            // each employee's AKA.
            SetLookup("EmployeeID", BLL.Employees.Find(), "AKA");
        }

        /// <summary>Opens the timesheet form of the version the preferences name, as the main window does.</summary>
        protected override Form CreateEditor(int id)
        {
            // The preference is read each time a timesheet opens. A value of 2 opens
            // CRUD2Timesheet and 3 opens CRUD3Timesheet; any other value, including a null that
            // converts to 0, opens CRUD1Timesheet.
            switch (Convert.ToInt32(BLL.Operations_Prefs.GetField(Operations_PrefsFields.TimesheetForm)))
            {
                case 2:
                    return new CRUD2Timesheet(id);
                case 3:
                    return new CRUD3Timesheet(id);
                default:
                    return new CRUD1Timesheet(id);
            }
        }
    }

    /// <summary>Order lines of every purchase order; a line opens its purchase order.</summary>
    public class BrowsePurchaseOrderItems : BrowseLookup<BE.PurchaseOrderItem>
    {
        public BrowsePurchaseOrderItems()
            : base("Purchase Order Items", "Purchase Order Item", BLL.PurchaseOrderItems.Find, BLL.PurchaseOrderItems.FindByID, BLL.PurchaseOrderItems.Save, BLL.PurchaseOrderItems.Delete,
                   "PurchaseOrderID", "ProductDesc", "SupplierCode", "OrderQty", "DeliveredQty", "ItemCost", "ItemTotal")
        {
        }

        protected override Form CreateEditor(int id)
        {
            // New passes ID 0, and a line that is not found gives null; both open an empty
            // purchase order with ID 0. Otherwise a line whose PurchaseOrderID is 12 opens
            // purchase order 12.
            BE.PurchaseOrderItem item = id > 0 ? BLL.PurchaseOrderItems.FindByID(id) : null;
            return new CRUDPurchaseOrder(item == null ? 0 : item.PurchaseOrderID);
        }
    }

    /// <summary>Job tasks (true) or project tasks (false).</summary>
    public class BrowseTasks : BrowseLookup<BE.Task>
    {
        /// <summary>
        /// Fixed at construction, this chooses the title, the first column and the field Find
        /// filters on.
        /// </summary>
        private readonly bool jobTasks;

        public BrowseTasks(bool jobTasks)
            : base(jobTasks ? "Job Tasks" : "Project Tasks", "Task", BLL.Tasks.Find, BLL.Tasks.FindByID, BLL.Tasks.Save, BLL.Tasks.Delete,
                   jobTasks ? "JobNum" : "ProjectID", "TaskNum", "Details", "StartDateTime", "EndDateTime", "EmpID", "TaskStatus", "EquipID")
        {
            this.jobTasks = jobTasks;
            SetLookup("EmpID", BLL.Employees.Find(), "AKA");
            SetLookup("TaskStatus", BLL.TaskStatus.Find(), "TaskStatus");
        }

        protected override IList Find()
        {
            // Only tasks whose JobID (or ProjectID) is above 0 are listed: a job task with JobID 5
            // appears, one with JobID 0 does not.
            return BLL.Tasks.FindBy(jobTasks ? TaskFields.JobID : TaskFields.ProjectID, ">", (object)0);
        }

        protected override Form CreateEditor(int id)
        {
            return new CRUDTask(id);
        }
    }

    /// <summary>
    /// Certifications: all of them, or those of assets ("A", "EQUIPMENT") or of employees
    /// ("E", licences).
    /// </summary>
    public class BrowseCertifications : BrowseLookup<BE.Certification>
    {
        /// <summary>
        /// Upper-cased once in the constructor, so "a" and "Equipment" match the cases in Find. The
        /// parameterless constructor gives an empty string, which lists every certification.
        /// </summary>
        private readonly string certType;

        public BrowseCertifications()
            : this("")
        {
        }

        public BrowseCertifications(string certType)
            : base("Certifications", "Certification", BLL.Certifications.Find, BLL.Certifications.FindByID, BLL.Certifications.Save, BLL.Certifications.Delete,
                   "CertifName", "AssetID", "EmployeeID", "CertificationDate", "ExpiryDate", "CertificationApproval")
        {
            // certType must not be null, because ToUpper is called on it.
            this.certType = certType.ToUpper();
            SetLookup("EmployeeID", BLL.Employees.Find(), "AKA");
        }

        protected override IList Find()
        {
            // Any value other than "A", "EQUIPMENT" or "E" falls to the default and shows all
            // certifications.
            switch (certType)
            {
                case "A":
                case "EQUIPMENT":
                    return BLL.Certifications.FindBy(CertificationFields.AssetID, ">", (object)0);
                case "E":
                    return BLL.Certifications.FindBy(CertificationFields.EmployeeID, ">", (object)0);
                default:
                    return BLL.Certifications.Find();
            }
        }

        protected override Form CreateEditor(int id)
        {
            return new CRUDCertification(id);
        }
    }

    /// <summary>
    /// Accommodation, travel and meal bookings: all of them, or one employee's bookings of one
    /// kind over a roster period (from the roster screen).
    /// </summary>
    public class BrowseATMBookings : BrowseLookup<BE.ATMBooking>
    {
        private readonly int employeeID;
        private readonly DateTime dateFrom;
        private readonly DateTime dateTo;
        private readonly string bookingType;
        private readonly string roster;

        /// <summary>
        /// With employee 0, Find returns every booking, and the empty type gives the title
        /// "Bookings".
        /// </summary>
        public BrowseATMBookings()
            : this(0, DateTime.MinValue, DateTime.MaxValue, "", "", null)
        {
        }

        /// <summary>
        /// bookingType must not be null, because its Length picks the title: a type "T" gives the
        /// window text "Browse T Bookings".
        /// </summary>
        public BrowseATMBookings(int employeeID, DateTime dateFrom, DateTime dateTo, string bookingType, string roster, Form owner)
            : base(bookingType.Length > 0 ? bookingType + " Bookings" : "Bookings", "Booking", BLL.ATMBookings.Find, BLL.ATMBookings.FindByID, BLL.ATMBookings.Save, BLL.ATMBookings.Delete,
                   "Type", "EmployeeID", "FromDate", "ToDate", "BookingNum", "Description", "Cost", "Roster")
        {
            this.employeeID = employeeID;
            this.dateFrom = dateFrom;
            this.dateTo = dateTo;
            this.bookingType = bookingType;
            this.roster = roster;
            SetLookup("EmployeeID", BLL.Employees.Find(), "AKA");
        }

        /// <summary>
        /// A booking is kept when its Type equals bookingType exactly and its dates overlap the
        /// period, ends included. For a period from day 1 to day 14, a booking from day 10 to day
        /// 20 is listed, one from day 15 to day 20 is not, and one ending on day 1 is.
        /// </summary>
        protected override IList Find()
        {
            if (employeeID <= 0)
            {
                return BLL.ATMBookings.Find();
            }
            // Bookings of this kind that overlap the period.
            return BLL.ATMBookings.FindBy(ATMBookingFields.EmployeeID, employeeID)
                .FindAll(b => b.Type == bookingType && b.FromDate <= dateTo && b.ToDate >= dateFrom);
        }

        protected override Form CreateEditor(int id)
        {
            // The editor receives the same type, employee, period and roster the list was opened
            // with.
            return new CRUDATMBooking(id, bookingType, employeeID, dateFrom, dateTo, roster);
        }
    }

    /// <summary>Serial numbers of one stock item.</summary>
    public class BrowseStockSerials : BrowseLookup<BE.StockSerial>
    {
        private readonly int stockItemID;

        public BrowseStockSerials(int stockItemID)
            : base("Stock Serials", "Stock Serial", BLL.StockSerials.Find, BLL.StockSerials.FindByID, BLL.StockSerials.Save, BLL.StockSerials.Delete,
                   "SerialNumber", "BatchNumber", "Condition", "AmountUsed", "PurchaseOrderID", "LocationID", "Notes")
        {
            this.stockItemID = stockItemID;
        }

        protected override IList Find()
        {
            // Only serials whose StockItemID equals the one given are listed, and the same ID goes
            // to each editor this list opens.
            return BLL.StockSerials.FindBy(StockSerialFields.StockItemID, stockItemID);
        }

        protected override Form CreateEditor(int id)
        {
            return new CRUDStockSerial(id, stockItemID);
        }
    }
}
