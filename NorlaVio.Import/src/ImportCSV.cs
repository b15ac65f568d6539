/*
 * Gives an import form fixed, zero-based column positions for several delimited record layouts
 * (customers, debtors, equipment, jobs, stock, projects and employees). It also holds form-level
 * fields for the current row, running IDs and counters, stream readers and result lists typed by
 * the business entities. Because these are instance fields rather than locals, any method of the
 * partial class can set a value that another reads later, so the order in which methods run
 * decides what each field holds. The constructor must call InitializeComponent before any designer
 * control field is used, and Dispose releases the designer's component container.
 */
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;
using System.IO;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.Import
{
    public partial class ImportCSV : DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// Builds the form; every grid, binding source, dialog and bar item field below stays null
        /// until InitializeComponent assigns it.
        /// </summary>
        public ImportCSV()
        {
            // Must stay the first step in the constructor, since code that touches a control field
            // before this call would hit a NullReferenceException.
            InitializeComponent();
        }

        #region "Customer Fields"
        // customer fields
        const int ACUSTOMER_CODE = 0;
        /// <summary>
        /// Customer columns run without gaps from 0 to 11. Used as indexes into a row array such as
        /// thisLine, a row needs at least 12 values before ACUSTOMER_TYPE (11) is in range; a
        /// shorter array throws IndexOutOfRangeException.
        /// </summary>
        const int ACUSTOMER_NAME = 1;
        const int ASTREET1 = 2;
        const int ASTREET2 = 3;
        const int ASUBURB = 4;
        const int ASTATE = 5;
        const int APOSTCODE = 6;
        const int ACOUNTRY = 7;
        const int APHONE = 8;
        const int AFAX = 9;
        const int ACONTACT = 10;
        const int ACUSTOMER_TYPE = 11;
        #endregion


        #region "Debtor Fields"
        // debtor field locations
        const int DEBTORCODE = 0;    // Internal customer tracking ID
        /// <summary>
        /// No debtor constant takes index 1, so the second value of a debtor row has no name here
        /// and COMPANY reads the third value, not the second.
        /// </summary>
        const int COMPANY = 2;       // Company Name
        const int CONTACT = 3;       // contact name
        const int PHONE = 4;         // work contact number
        const int TITLE = 5;         // contact title
        const int MAILADDR1 = 6;     // Address Line 1
        const int MAILADDR2 = 7;     // Address Line 2
        const int MAILSUBURB = 8;    // Suburb
        const int MAILSTATE = 9;     // State
        const int MAILPOSTCODE = 10; // PO Code
        const int CREATED = 11;      // Date Created
        const int EMAIL = 12;        // generic email
        const int LASTUPDATED = 13;  // last update
        const int FAX = 14;          // fax
        const int FIRSTNAME = 15;    // contact first name(s), without surname
        const int SURNAME = 16;      // contact surname
        const int IDSTATUS = 17;     // active (1) or inactive (0)
        const int UPDATEUSER = 18;   // who updated final customer record
        const int LASTEMAIL = 19;    // date of last email contact (to customer)
        const int LASTMEET = 20;     // date of last visit (face-to-face)
        const int LASTREACH = 21;    // date of last written contact via any method (including skype)
        /// <summary>
        /// Columns 22 to 27 repeat the mailing block at 6 to 10 and add a country, so the two
        /// address blocks differ only by index: MAILSUBURB is 8 while SUBURB is 24, and MAILSTATE
        /// is 9 while STATE is 25.
        /// </summary>
        const int ADDRESS = 22;      // the postal address - Address Line 1
        const int ADDRESS2 = 23;     // the postal address - Address Line 2
        const int SUBURB = 24;       // suburb of postal address
        const int STATE = 25;        // state of postal address
        const int PCODE = 26;        // pcode of postal address
        const int COUNTRY = 27;      // country of postal address
        /// <summary>
        /// MOBILE is the highest debtor index, so a row needs at least 29 values for every debtor
        /// constant to be in range.
        /// </summary>
        const int MOBILE = 28;       // contact person's mobile number
        #endregion

        #region "Equipment Fields"
        // equipment fields
        const int PLANTID = 0;
        /// <summary>
        /// Several equipment constants share one value: RIMGARNUM and DESCRIPTION are both 1, and
        /// index 3 carries five names. Each name means something only for the record layout that
        /// reads it, and changing one value does not move the others that share it.
        /// </summary>
        const int RIMGARNUM = 1;
        const int DESCRIPTION = 1;
        const int AIRSERIALNUM = 2;
        const int ETYPE = 2;
        const int TESTDATE = 2;
        const int HYDRAULOCATION = 2;
        const int REGONUM = 3;
        const int RIMSERIAL = 3;
        /// <summary>
        /// The JACK and AIR names both use 3, 4 and 5 for location, inspected and inspection due,
        /// so those two layouts keep these three values in the same columns; the AIR layout also
        /// puts a serial number at 2.
        /// </summary>
        const int JACKLOCATION = 3;
        const int AIRLOCATION = 3;
        /// <summary>
        /// The FIRE names run from 3 to 6 (expiry, serial number, weight, size), one column later
        /// than the AIR block starts, so a fire row and an air row cannot be read with the same
        /// offsets.
        /// </summary>
        const int FIREEXPIRY = 3;
        const int RIMSTAMP = 4;
        const int REGOEXPIRE = 4;
        const int FIRESERIALNUM = 4;
        const int JACKINSPECTED = 4;
        const int AIRINSPECTED = 4;
        const int AIRINSPECTIONDUE = 5;
        const int JACKINSPECTIONDUE = 5;
        const int RIMLOCATION = 5;
        const int FIREWEIGHT = 5;
        const int ENGINENUM = 6;
        const int FIRESIZE = 6;
        const int MANUFACTUREDATE = 6;
        const int RIMINSPECTED = 6;
        /// <summary>
        /// Index 7 is shared by four names from different layouts, so reading a value at 7 gives
        /// its meaning only once the layout of the row is known.
        /// </summary>
        const int RIMINSPECTTYPE = 7;
        const int VHFANI = 7;
        const int TARE = 7;
        const int DELIVERDATE = 7;
        const int RIMMACHINEHOURS = 8;
        const int INSPECTIONDATE = 8;
        const int MASS = 8;
        const int VHFSERIAL = 8;
        const int RIMINSPECTHOURSDUE = 8;
        const int BMACOMPLIANCE = 9;
        const int RIMNEXTINSPECTION = 9;
        const int RIMINSPECTBY = 10;
        const int COMPLIANCEEXPIRES = 10;
        const int RIMTYRESERIAL = 11;
        const int BMAACCESSPUCK = 11;
        const int LOCATION = 11;
        /// <summary>
        /// From INSPECTIONDUE (12) to KESTRALAPPROVAL (20) each index has a single name, so only
        /// the longest equipment layout reaches them, and such a row needs 21 values for
        /// KESTRALAPPROVAL to be in range.
        /// </summary>
        const int INSPECTIONDUE = 12;
        const int TESTDUE = 13;
        const int SAFETYDUE = 14;
        const int CASCOMPLIANCE = 15;
        const int RIOUHF = 16;
        const int KMEAPPROVAL = 17;
        const int KMEAPPROVALNUM = 18;
        const int KMEBRAKETEST = 19;
        const int KESTRALAPPROVAL = 20;
        #endregion

        #region "Jobs Table Fields"
        // jobs table fields
        // there is a job number field which is identity

        const int JOBNUM = 1;
        /// <summary>
        /// Job constants start at 1 and leave column 0 unnamed; with JCOMMENTS at 29, a row needs
        /// 30 values for every job column to be in range.
        /// </summary>
        const int JCUSTOMER = 2;
        const int JSTATUS = 3;
        const int JDETAILS = 4;
        const int JTYPE = 5;
        const int MAINTJOB = 6;
        const int SLAJOB = 7;
        const int TAKENBY = 8;
        const int TECH1 = 9;
        const int TECH2 = 10;
        const int JSITE = 11;
        const int JCONTACT = 12;
        const int JEQUIPID = 13;
        const int JRESPONSE = 14;
        const int JOBIN = 15;
        const int JQOUTED = 16;
        const int JDUEDATE = 17;
        const int JREPAIRED = 18;
        const int JINVOICED = 19;
        const int JINVOICENUM = 20;
        const int JOBCOMPLETED = 21;
        const int JCAUSE = 22;
        const int FTF = 23;
        const int JDEPT = 24;
        const int JLOCATION = 25;
        const int JCUSTJOBNUM = 26;
        const int JCLIENTJNUM = 27;
        const int JCONTACTID = 28;
        const int JCOMMENTS = 29;
        #endregion

        #region "Stock Import Fields"
        // stock import fields
        const int STOCKCODE = 0;
        /// <summary>
        /// Stock columns are contiguous from 0 to 7, with the three cost values at 5, 6 and 7, so a
        /// row needs 8 values before STOCKCOSTC can be read.
        /// </summary>
        const int STOCKDESC = 1;
        const int STOCKDESC2 = 2;
        const int STOCKUOM = 3;
        const int STOCKORDERMIN = 4;
        const int STOCKCOSTR = 5;
        const int STOCKCOSTT = 6;
        const int STOCKCOSTC = 7;
        #endregion

        #region "Projects Fields"
        // projects fields
        const int GARNUM = 0;
        /// <summary>
        /// Project columns run without gaps from GARNUM (0) to PCOMMENTS (16), 17 values in all,
        /// with PONUM, POVALUE and PODATE side by side at 8 to 10.
        /// </summary>
        const int DATERAISED = 1;
        const int RAISEDBY = 2;
        const int PDESCRIP = 3;
        const int PSTATUS = 4;
        const int PCLIENT = 5;
        const int PCONTACT = 6;
        const int PPHONE = 7;
        const int PONUM = 8;
        const int POVALUE = 9;
        const int PODATE = 10;
        const int PSUPER = 11;
        const int PTARGET = 12;
        const int PFINISH = 13;
        const int PINVNUM = 14;
        const int PINVDATE = 15;
        const int PCOMMENTS = 16;
        #endregion

        #region "Employees"
        // employees
        const int EFIRSTNAME = 0;
        /// <summary>
        /// Employee columns run from 0 to 8 with no gaps, so a row needs 9 values before EEMAIL can
        /// be read.
        /// </summary>
        const int ESURNAME = 1;
        const int EADDRESS = 2;
        const int ESUBURB = 3;
        const int ESTATE = 4;
        const int EPOSTCODE = 5;
        const int EPHONE = 6;
        const int EMOBILE = 7;
        const int EEMAIL = 8;
        #endregion
        
        /// <summary>
        /// Holds a row's values as an array; being shared, it keeps whatever row was stored last,
        /// and every reader sees that row until the next assignment replaces it, so a value needed
        /// later must be copied out first.
        /// </summary>
        string[] thisLine;
        /// <summary>
        /// These int fields start at 0 and the bool starts false until assigned, so by value alone
        /// 0 cannot be told apart from not yet set.
        /// </summary>
        int custID;
        int clientID;
        int catID;
        int intEquipID;
        int nCounter;
        /// <summary>
        /// String fields start as null, not as empty text, until something assigns them.
        /// </summary>
        string debtorCode;
        string clientCode;
        string company;
        string address;
        bool doesExist;
        int intStudentID;
        string strSchoolID;
        /// <summary>
        /// Kept in fields so one method can open a file and others can keep reading it; the Dispose
        /// override below disposes only the components container and leaves these readers alone.
        /// </summary>
        StreamReader srSIMS, srMIS, srUsr;

        #region "Positional Parameters"
        // columns needed for random inserts
        int n1stPos;
        int n2ndPos;
        int n3rdPos;
        int n4thPos;
        int n5thPos;
        int n6thPos;
        int n7thPos;
        int n8thPos;
        #endregion

        #region "Class Level Variables that are Populated by a handler, the value is used in a handler"
        // debtor variables
        string cDebtorID, cCompany, cContact, cAddress, cPhone, cEmail,
            cMachineNotes, cMiddleName, cMobile, cNameSuffix, cOwner, cElectricalSerial,
            cSerialNum, cSalesModel;

        /// <summary>
        /// The result lists are null until created; adding to one before it is assigned throws a
        /// NullReferenceException.
        /// </summary>
        List<Customer> customers;
        List<Equipment> equipment;
        List<Job> jobs;
        List<EquipmentType> equipTypes;
        List<StockItem> stockItems;
        List<Employee> emps; 
        #endregion

        #region Designer Generated Code
        /// <summary>
        /// InitializeComponent assigns these fields, so renaming one means changing every place in
        /// the class that refers to it, or the form no longer compiles.
        /// </summary>
        private DevExpress.XtraGrid.GridControl xdgCustomers;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwCustomers;
        private OpenFileDialog openFileDialogSIMS;
        private OpenFileDialog openFileDialogMIS;
        private DevExpress.XtraEditors.ProgressBarControl pbImport;
        private DevExpress.XtraEditors.CheckEdit chkDelete;
        private BindingSource bsCustomers;
        private BindingSource bsEquipment;
        private BindingSource bsJobs;
        private DevExpress.XtraGrid.Columns.GridColumn colID1;
        private DevExpress.XtraGrid.Columns.GridColumn colCustCode;
        private DevExpress.XtraGrid.Columns.GridColumn colMainName;
        private DevExpress.XtraGrid.Columns.GridColumn colCompany;
        private DevExpress.XtraGrid.Columns.GridColumn colSurname;
        private DevExpress.XtraGrid.Columns.GridColumn colFirstNames;
        private DevExpress.XtraGrid.Columns.GridColumn colAddr1;
        private DevExpress.XtraGrid.Columns.GridColumn colSuburb;
        private DevExpress.XtraGrid.Columns.GridColumn colPostCode;
        private DevExpress.XtraGrid.Columns.GridColumn colState;
        private DevExpress.XtraGrid.Columns.GridColumn colWorkPhone;
        private DevExpress.XtraGrid.Columns.GridColumn colHomePhone;
        private DevExpress.XtraGrid.Columns.GridColumn colMobile;
        private DevExpress.XtraGrid.Columns.GridColumn colFax;
        private DevExpress.XtraGrid.Columns.GridColumn colEmail;
        private DevExpress.XtraGrid.Columns.GridColumn colSkype;
        private DevExpress.XtraGrid.Columns.GridColumn colTwitter;
        private DevExpress.XtraGrid.Columns.GridColumn colCustCategory;
        private DevExpress.XtraGrid.Columns.GridColumn colCustType;
        private DevExpress.XtraGrid.Columns.GridColumn colMarketType;
        private DevExpress.XtraGrid.Columns.GridColumn colAccountOnHold;
        private DevExpress.XtraGrid.Columns.GridColumn colGLAccount;
        private DevExpress.XtraGrid.Columns.GridColumn colActive;
        private DevExpress.XtraGrid.GridControl xdgJobs;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwJobs;
        private DevExpress.XtraEditors.CheckEdit chkHeader;
        /// <summary>
        /// barManager1 hosts bar1 and its button items, and the four BarDockControl fields are the
        /// top, bottom, left and right edges where the manager can dock its bars.
        /// </summary>
        private DevExpress.XtraBars.BarManager barManager1;
        private DevExpress.XtraBars.Bar bar1;
        private DevExpress.XtraBars.BarButtonItem btnImportClients;
        private DevExpress.XtraBars.BarButtonItem btnImportCustomers;
        private DevExpress.XtraBars.BarButtonItem btnImportEquipment;
        private DevExpress.XtraBars.BarButtonItem btnImportJobs;
        private DevExpress.XtraBars.BarDockControl barDockControlTop;
        private DevExpress.XtraBars.BarDockControl barDockControlBottom;
        private DevExpress.XtraBars.BarDockControl barDockControlLeft;
        private DevExpress.XtraBars.BarDockControl barDockControlRight;
        private BindingSource bsEquipTypes;
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn colJobNum;
        private DevExpress.XtraGrid.Columns.GridColumn colSerialNum;
        private DevExpress.XtraGrid.Columns.GridColumn colJobNotes;
        private DevExpress.XtraGrid.Columns.GridColumn colDate;
        private DevExpress.XtraGrid.GridControl xdgEquip;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwEquip;
        private DevExpress.XtraGrid.Columns.GridColumn colID2;
        private DevExpress.XtraGrid.Columns.GridColumn colParentID;
        private DevExpress.XtraGrid.Columns.GridColumn colPlantID;
        private DevExpress.XtraGrid.Columns.GridColumn colSerialNum1;
        private DevExpress.XtraGrid.Columns.GridColumn colCustomerID;
        private DevExpress.XtraGrid.Columns.GridColumn colDescrip;
        private DevExpress.XtraGrid.Columns.GridColumn colBrand;
        private DevExpress.XtraGrid.Columns.GridColumn colModel;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipStatus;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipType;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipCategory;
        private DevExpress.XtraGrid.Columns.GridColumn colLocation;
        private DevExpress.XtraGrid.Columns.GridColumn colDepartment;
        private DevExpress.XtraBars.BarButtonItem btnImportStock;
        private DevExpress.XtraGrid.GridControl xdgStock;
        private BindingSource bsStock;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwStock;
        private DevExpress.XtraGrid.Columns.GridColumn colID3;
        private DevExpress.XtraGrid.Columns.GridColumn colItemNum;
        private DevExpress.XtraGrid.Columns.GridColumn colParentID1;
        private DevExpress.XtraGrid.Columns.GridColumn colStockCode;
        private DevExpress.XtraGrid.Columns.GridColumn colItemType;
        private DevExpress.XtraGrid.Columns.GridColumn colDescription;
        private DevExpress.XtraGrid.Columns.GridColumn colPrintDesc;
        private DevExpress.XtraGrid.Columns.GridColumn colBrand1;
        private DevExpress.XtraGrid.Columns.GridColumn colModel1;
        private DevExpress.XtraGrid.Columns.GridColumn colSize;
        private DevExpress.XtraGrid.Columns.GridColumn colStockLocation;
        private DevExpress.XtraGrid.Columns.GridColumn colIsActive;
        private DevExpress.XtraGrid.Columns.GridColumn colTrackStock;
        private DevExpress.XtraGrid.Columns.GridColumn colTax;
        private DevExpress.XtraGrid.Columns.GridColumn colExtras;
        private DevExpress.XtraGrid.Columns.GridColumn colIncomeAccount;
        private DevExpress.XtraGrid.Columns.GridColumn colAssetAccount;
        private DevExpress.XtraGrid.Columns.GridColumn colCOGSAccount;
        private DevExpress.XtraGrid.Columns.GridColumn colSupplierID;
        private DevExpress.XtraGrid.Columns.GridColumn colSupplierItemCode;
        private DevExpress.XtraGrid.Columns.GridColumn colBarCode;
        private DevExpress.XtraGrid.Columns.GridColumn colDeptID;
        private DevExpress.XtraGrid.Columns.GridColumn colGroupID;
        private DevExpress.XtraGrid.Columns.GridColumn colAreaID;
        private DevExpress.XtraGrid.Columns.GridColumn colCategoryID;
        private DevExpress.XtraGrid.Columns.GridColumn colRRPPrice;
        private DevExpress.XtraGrid.Columns.GridColumn colSellPrice;
        private DevExpress.XtraGrid.Columns.GridColumn colPrice4;
        private DevExpress.XtraGrid.Columns.GridColumn colPrice5;
        private DevExpress.XtraGrid.Columns.GridColumn colPrice6;
        private DevExpress.XtraGrid.Columns.GridColumn colDiscountPrice;
        private DevExpress.XtraGrid.Columns.GridColumn colSpecialPrice;
        private DevExpress.XtraGrid.Columns.GridColumn colWebPrice;
        private DevExpress.XtraGrid.Columns.GridColumn colOnHandQty;
        private DevExpress.XtraGrid.Columns.GridColumn colProductCost;
        private DevExpress.XtraGrid.Columns.GridColumn colProductImage;
        private DevExpress.XtraGrid.Columns.GridColumn colBuyUnit;
        private DevExpress.XtraEditors.LabelControl lblStockCategory;
        private DevExpress.XtraEditors.LookUpEdit txtStockCategory;
        private BindingSource bsStockCat;
        private DevExpress.XtraBars.BarButtonItem btnImportProjects;
        private DevExpress.XtraGrid.GridControl xdgProjects;
        private BindingSource bsProjects;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwProjects;
        private DevExpress.XtraGrid.Columns.GridColumn colID4;
        private DevExpress.XtraGrid.Columns.GridColumn colProjectNum;
        private DevExpress.XtraGrid.Columns.GridColumn colDateRaised;
        private DevExpress.XtraGrid.Columns.GridColumn colDescription1;
        private DevExpress.XtraGrid.Columns.GridColumn colClientID;
        private DevExpress.XtraGrid.Columns.GridColumn colContactName;
        private DevExpress.XtraGrid.Columns.GridColumn colPurchaseOrder;
        private DevExpress.XtraGrid.Columns.GridColumn colPOValue;
        private DevExpress.XtraGrid.Columns.GridColumn colPODate;
        private DevExpress.XtraGrid.Columns.GridColumn colSupervisor;
        private DevExpress.XtraGrid.Columns.GridColumn colTargetCompletion;
        private DevExpress.XtraGrid.Columns.GridColumn colFinishDate;
        private DevExpress.XtraGrid.Columns.GridColumn colLabourChargeRate;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipChargeRate;
        private DevExpress.XtraGrid.Columns.GridColumn colComments;
        private DevExpress.XtraGrid.Columns.GridColumn colId5;
        private DevExpress.XtraGrid.Columns.GridColumn colUpdated;
        private DevExpress.XtraGrid.Columns.GridColumn colUpdatedBy;
        private DevExpress.XtraBars.BarButtonItem btnImportEmployees;
        private DevExpress.XtraGrid.GridControl xdgEmployees;
        private BindingSource bsEmployees;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwEmployees;
        private DevExpress.XtraGrid.Columns.GridColumn colID6;
        private DevExpress.XtraGrid.Columns.GridColumn colOldEIN;
        private DevExpress.XtraGrid.Columns.GridColumn colEmpCode;
        private DevExpress.XtraGrid.Columns.GridColumn colRoleID;
        private DevExpress.XtraGrid.Columns.GridColumn colSurname1;
        private DevExpress.XtraGrid.Columns.GridColumn colFirstNames1;
        private DevExpress.XtraGrid.Columns.GridColumn colFullName;
        private DevExpress.XtraGrid.Columns.GridColumn colAKA;
        private DevExpress.XtraGrid.Columns.GridColumn colSex;
        private DevExpress.XtraGrid.Columns.GridColumn colDoB;
        private DevExpress.XtraGrid.Columns.GridColumn colStartDate;
        private DevExpress.XtraGrid.Columns.GridColumn colEndDate;
        private DevExpress.XtraGrid.Columns.GridColumn colActive1;
        private DevExpress.XtraGrid.Columns.GridColumn colPassword;
        private DevExpress.XtraGrid.Columns.GridColumn colSecurityLevel;
        private DevExpress.XtraGrid.Columns.GridColumn colCostRate;
        private DevExpress.XtraGrid.Columns.GridColumn colCrew;
        private DevExpress.XtraGrid.Columns.GridColumn colDepartment1;
        private DevExpress.XtraGrid.Columns.GridColumn colSupervisor1;
        private DevExpress.XtraGrid.Columns.GridColumn colEmail1;
        private DevExpress.XtraGrid.Columns.GridColumn colMobile1;
        private DevExpress.XtraGrid.Columns.GridColumn colHome;
        private DevExpress.XtraGrid.Columns.GridColumn colSkype1;
        private DevExpress.XtraGrid.Columns.GridColumn colTwitter1;
        private DevExpress.XtraGrid.Columns.GridColumn colFacebook;
        private DevExpress.XtraGrid.Columns.GridColumn colLinkedIn;
        private DevExpress.XtraGrid.Columns.GridColumn colAddress;
        private DevExpress.XtraGrid.Columns.GridColumn colSuburb1;
        private DevExpress.XtraGrid.Columns.GridColumn colPostCode1;
        private DevExpress.XtraGrid.Columns.GridColumn colTerminationReason;
        private DevExpress.XtraGrid.Columns.GridColumn colPostalAddress;
        private DevExpress.XtraGrid.Columns.GridColumn colPostalSuburb;
        private DevExpress.XtraGrid.Columns.GridColumn colPostalPostCode;
        private DevExpress.XtraGrid.Columns.GridColumn colNextOfKin;
        private DevExpress.XtraGrid.Columns.GridColumn colKinRelationship;
        private DevExpress.XtraGrid.Columns.GridColumn colKinHome;
        private DevExpress.XtraGrid.Columns.GridColumn colKinMobile;
        private DevExpress.XtraGrid.Columns.GridColumn colKinWork;
        private DevExpress.XtraGrid.Columns.GridColumn colKinAddress;
        private DevExpress.XtraGrid.Columns.GridColumn colDoctor;
        private DevExpress.XtraGrid.Columns.GridColumn colDentist;
        private DevExpress.XtraGrid.Columns.GridColumn colHealthInsurance;
        private DevExpress.XtraGrid.Columns.GridColumn colAllergies;
        private DevExpress.XtraGrid.Columns.GridColumn colMedications;
        private DevExpress.XtraGrid.Columns.GridColumn colChargeRate1;
        private DevExpress.XtraGrid.Columns.GridColumn colChargeRate2;
        private DevExpress.XtraGrid.Columns.GridColumn colChargeRate3;
        private DevExpress.XtraGrid.Columns.GridColumn colChargeRate4;
        private DevExpress.XtraGrid.Columns.GridColumn colChargeRate5;
        private DevExpress.XtraGrid.Columns.GridColumn colChargeRate6;
        private DevExpress.XtraGrid.Columns.GridColumn colChargeRate7;
        private DevExpress.XtraGrid.Columns.GridColumn colChargeRate8;
        private DevExpress.XtraGrid.Columns.GridColumn colPhoto;
        private DevExpress.XtraGrid.Columns.GridColumn colId7;
        private DevExpress.XtraGrid.Columns.GridColumn colUpdated1;
        private DevExpress.XtraGrid.Columns.GridColumn colUpdatedBy1;
        private DevExpress.XtraBars.BarButtonItem btnStockItems;
        private DevExpress.XtraBars.BarButtonItem btnWiz;
        /// <summary>
        /// The designer's container; components registered with it are disposed together when
        /// Dispose below disposes it.
        /// </summary>
        private System.ComponentModel.IContainer components; 
        #endregion

        #region Dispose
        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // disposing is true only for an explicit Dispose call, not for finalization, and
            // components can be null when no component was added to it, so both conditions are
            // checked before it is released.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            // Runs in both cases so the base form still frees its window handle and child controls
            // even when components was null.
            base.Dispose(disposing);
        } 
        #endregion
    }
}
