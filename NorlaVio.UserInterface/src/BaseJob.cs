/*
 * Declares the fields and designer controls of the job form, which the BaseJob event handlers and
 * loaders read and change. A loaded job is kept in _Job, next to its Customer, Client and
 * Equipment records, five Employee roles and matching integer IDs. Lookup and child lists start as
 * empty lists. They reach the screen when a list is assigned to the matching BindingSource, as
 * LoadJobParents does with parentJobs and bsParentJobs. The date buttons, the DateEdit and
 * TimeEdit pairs, the photo grid and the SWMS flags declared here are what btnDate_Click,
 * btnDeletePic_Click, gvwJobPics_CalcRowHeight and btnSWMS_Click act on. PrintWorkPack reads the
 * docs and swms lists, and Dispose releases the designer container and the Equipment field.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing.Printing;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraReports;
using DevExpress.XtraReports.UI;
using DevExpress.XtraPrinting;
using DevExpress.XtraScheduler;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using BrideRa.BusinessTier.BusinessLogicLayer;
using DevExpress.XtraRichEdit;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraBars;
using DevExpress.Utils;
using StockItem = NorlaVio.BusinessEntities.StockItem;
using System.Xml.Serialization;

namespace NorlaVio.UserInterface
{
    public partial class BaseJob : XtraForm
    {
        #region Properties
        /// <summary>
        /// Protected so that derived job forms can set and read it. It has no initializer, so it
        /// stays null until something assigns it.
        /// </summary>
        protected BrowseJobs2 oCalledFrom;
        /// <summary>
        /// Created when the form is constructed, before any job is loaded, and shared for the life
        /// of this form instance.
        /// </summary>
        protected CRUDEquipment oEquipForm = new CRUDEquipment();
        /// <summary>
        /// Like oEquipForm, this customer form exists from the moment BaseJob is built. The field
        /// is protected and not readonly, so a derived form can still replace the instance.
        /// </summary>
        protected CRUDCustomer oCustomerForm = new CRUDCustomer();
        /// <summary>
        /// Built with the form, not on first use. It is protected and not readonly, so a subclass
        /// may swap it for its own instance.
        /// </summary>
        protected EquipmentService equipService = new EquipmentService();
        /// <summary>
        /// Has no initializer, so it is null until a job is assigned. Code that reads it must not
        /// assume a job is loaded.
        /// </summary>
        private Job _Job;
        /// <summary>
        /// Customer, Client and Equipment share their names with their types. Inside this class,
        /// the bare name refers to the field, not the type.
        /// </summary>
        private Customer Customer;
        /// <summary>
        /// Client is a second Customer field, separate from Customer, so it can hold a different
        /// record or the same one. It stays null until assigned.
        /// </summary>
        private Customer Client;
        /// <summary>
        /// Dispose calls Dispose on whatever this field holds and then nulls it, so the form owns
        /// the object assigned here. An Equipment that another open form still uses would be
        /// disposed along with this one.
        /// </summary>
        private Equipment Equipment;
        /// <summary>
        /// No initializer, so it is null unless assigned. It is typed as the browse control
        /// ucBrowseJobs, unlike oCalledFrom, which is a BrowseJobs2.
        /// </summary>
        protected ucBrowseJobs oBrowseForm;
        /// <summary>
        /// Built at construction like the CRUD form fields above. It is protected and not readonly,
        /// so derived forms can reach it or replace it.
        /// </summary>
        protected CRUDPhoneCall oPhoneForm = new CRUDPhoneCall();
        /// <summary>
        /// Value-type IDs start at 0, not null. A zero here cannot be told apart from "not yet set"
        /// unless other state records it.
        /// </summary>
        protected int intID;
        /// <summary>
        /// These keys sit beside the Customer, Client, Equipment and Employee fields but are
        /// separate values. Nothing in these declarations keeps an ID in step with its object, so
        /// code that changes one must update the other itself.
        /// </summary>
        protected int CustID;
        protected int ClientID;
        protected int EquipID;
        protected int EmpID;
        /// <summary>
        /// Each Employee is created up front. Until it is replaced, reads return a default object
        /// rather than throwing on null.
        /// </summary>
        Employee Raiser = new Employee();
        /// <summary>
        /// Raiser and Requester are separate Employee instances, so changing one never touches the
        /// other unless the same record is later assigned to both.
        /// </summary>
        Employee Requester = new Employee();
        /// <summary>
        /// Tech1 alone among the Employee fields is protected, so derived forms can reach it.
        /// </summary>
        protected Employee Tech1 = new Employee();
        /// <summary>
        /// Tech2 and Supervisor are private, so only BaseJob's own code can reach them. Tech1 is
        /// the one btnSMSJob_Click reads for Mobile and AKA.
        /// </summary>
        Employee Tech2 = new Employee();
        Employee Supervisor = new Employee();
        /// <summary>
        /// strJobNum, aiFormName and vanFileName have no initializer, so each is null, not an empty
        /// string, until set. Calling a string method on one before then throws a
        /// NullReferenceException.
        /// </summary>
        string strJobNum;
        string aiFormName;
        string vanFileName;
        /// <summary>
        /// Both flags start false. A form is treated as existing and unscheduled until something
        /// sets them.
        /// </summary>
        protected Boolean boolNew = false;
        protected Boolean boolScheduled = false;
        /// <summary>
        /// jobPrefs, jobType and activity are created up front like the Employee fields, so they
        /// read as default objects until a loaded record replaces them.
        /// </summary>
        Job_Pref jobPrefs = new Job_Pref();
        JobType jobType = new JobType();
        JobHistory activity = new JobHistory();
        /// <summary>
        /// Every lookup and child list starts empty, never null. Binding or iterating one before it
        /// is loaded gives an empty result, not an exception. This holds only until the field is
        /// reassigned, and a null assignment would break it.
        /// </summary>
        List<Job> jobs = new List<Job>();
        /// <summary>
        /// LoadJobParents fills this with Jobs.Find(), and LoadJobParent fills it with only the
        /// rows whose ID matches Job.ParentJob. Both reassign the field and rebind bsParentJobs, so
        /// the list holds whichever set was loaded last. For example, after LoadJobParent it may
        /// hold a single job, and the next time xcbParents gets focus it holds every job again.
        /// </summary>
        List<Job> parentJobs = new List<Job>();
        List<Customer> customers = new List<Customer>();
        List<Customer> clients = new List<Customer>();
        List<Employee> employees = new List<Employee>();
        List<Equipment> equips = new List<Equipment>();
        List<BusinessEntities.JobStatuses> jobstatus = new List<BusinessEntities.JobStatuses>();
        List<BusinessEntities.JobCauses> jobCauses = new List<BusinessEntities.JobCauses>();
        List<JobResponse> jobResponses = new List<JobResponse>();
        List<JobSource> jobSources = new List<JobSource>();
        List<JobType> jobTypes = new List<JobType>();
        List<JobCategory> jobCategories = new List<JobCategory>();
        List<Department> departments = new List<Department>();
        List<JobHistory> jobHistory = new List<JobHistory>();
        List<JobPhoto> photos = new List<JobPhoto>();
        List<EquipmentType> equipTypes = new List<EquipmentType>();
        List<ChargeType> chargeTypes = new List<ChargeType>();
        List<Satisfaction> satisfactions = new List<Satisfaction>();
        List<InvoiceHeader> invoices = new List<InvoiceHeader>();
        /// <summary>
        /// The type is written as BusinessEntities.DocManagement because
        /// NorlaVio.BusinessLogicLayer also has a DocManagement (PrintWorkPack calls its FindByID),
        /// and both namespaces are imported. PrintWorkPack calls GetDocsData and then walks this
        /// list. When the list is empty, the job-document step prints nothing and the SWMS step
        /// still runs.
        /// </summary>
        List<BusinessEntities.DocManagement> docs = new List<BusinessEntities.DocManagement>();
        List<Part> parts = new List<Part>();
        List<Vehicle> vehicles = new List<Vehicle>();
        List<Location> locations = new List<Location>();
        /// <summary>
        /// Task here is the type from the imported namespaces, not System.Threading.Tasks.Task,
        /// because System.Threading.Tasks is not imported in this file.
        /// </summary>
        List<Task> tasks = new List<Task>();
        List<TaskType> taskTypes = new List<TaskType>();
        List<TaskStatuses> taskStatuses = new List<TaskStatuses>();
        List<GLAccount> glAccounts = new List<GLAccount>();
        List<ActivityType> activityTypes = new List<ActivityType>();
        /// <summary>
        /// The field named activity holds a single JobHistory, while this list named activities
        /// holds Activity items and jobHistory holds the JobHistory rows.
        /// </summary>
        List<Activity> activities = new List<Activity>();
        /// <summary>
        /// StockItem is pinned by the alias at the top of the file, so this list uses the
        /// NorlaVio.BusinessEntities type even if another imported namespace also defines StockItem.
        /// </summary>
        List<StockItem> stockItems = new List<StockItem>();
        List<StockSerial> stockSerials = new List<StockSerial>();
        List<Courier> couriers = new List<Courier>();
        List<Supplier> suppliers = new List<Supplier>();
        List<PurchaseOrder> purchOrders = new List<PurchaseOrder>();
        List<FailureMode> failureModes = new List<FailureMode>();
        List<DocType> docTypes = new List<DocType>();
        List<DocCategory> docCategories = new List<DocCategory>();
        List<DocGroup> docGroups = new List<DocGroup>();
        /// <summary>
        /// PrintWorkPack prints from this list only when boolSWMSRequired is also true, so a job
        /// with SWMS rows but the flag false prints none of them. For each entry, the linked
        /// document and the SOP document print only when DocID or SOPID is above 0.
        /// </summary>
        List<BusinessEntities.SWMS> swms = new List<BusinessEntities.SWMS>();

        /// <summary>
        /// Null until assigned. Every use must check it first.
        /// </summary>
        private JalnoLor.ClientAssembly AI = null;
        /// <summary>
        /// These four flags start false, so a channel counts as unavailable until something turns
        /// it on.
        /// </summary>
        Boolean hasEmail = false;
        Boolean hasSMS = false;
        Boolean hasTwitter = false;
        Boolean hasSkype = false;
        /// <summary>
        /// One flag per tab-backed list: jobs, POs, docs, photos, activities, parts, invoices,
        /// tasks and history. They are private, so derived forms cannot reset them directly.
        /// </summary>
        private Boolean boolJobs = false;
        private Boolean boolPOs = false;
        private Boolean boolDocs = false;
        private Boolean boolPhotos = false;
        private Boolean boolActivities = false;
        private Boolean boolParts = false;
        private Boolean boolInvoices = false;
        private Boolean boolTasks = false;
        private Boolean boolHistory = false;
        Boolean isRecurring = false;
        /// <summary>
        /// Starts false, so the form opens outside edit mode unless something switches it.
        /// </summary>
        Boolean boolEditMode = false;
        /// <summary>
        /// statusChanged, hasIssues and hasParts also start false and are private, so only
        /// BaseJob's own methods can change them.
        /// </summary>
        Boolean statusChanged = false;
        Boolean hasIssues = false;
        Boolean hasParts = false;
        /// <summary>
        /// The three SWMS flags are separate. Whether SWMS is required, whether the job has one,
        /// and whether data exists can each be true or false on their own.
        /// </summary>
        Boolean boolSWMSRequired = false;
        /// <summary>
        /// btnSWMS_Click tests this before opening the editor and again before the preview, with no
        /// reassignment in between, so both tests see the same value. With it false and
        /// boolSWMSRequired true, a click opens the editor and shows no preview. With both false,
        /// the click opens the editor and then shows the preview.
        /// </summary>
        Boolean boolhasSWMS = false;
        Boolean boolSWMSData = false;
        /// <summary>
        /// These via flags start false and are protected so derived forms can set them. Nothing in
        /// the declarations stops more than one of them being true at once.
        /// </summary>
        protected bool viaCustomer = false;
        protected bool viaAsset = false;
        protected bool viaJob = false;
        protected bool viaEquipService = false;
        #endregion

        /// <summary>
        /// The designer's component container. Components added to it are disposed with it.
        /// </summary>
        private System.ComponentModel.IContainer components;
        /// <summary>
        /// btnSMSJob_Click copies this memo's Text into the SMS body after the customer's MainName.
        /// Whatever address is showing, edited or not, is what the technician receives.
        /// </summary>
        protected DevExpress.XtraEditors.MemoEdit memoAddress;
        /// <summary>
        /// Unlike most designer controls here, this label is created where it is declared, so it is
        /// non-null from the moment the form object exists.
        /// </summary>
        protected DevExpress.XtraEditors.LabelControl labelControl8 = new DevExpress.XtraEditors.LabelControl();
        // The job form export names the date the job came in "requested"; the repeat-work and
        // internal-job flags have no control on the job forms, so they export empty.
        private DevExpress.XtraEditors.DateEdit dteRequested { get { return dteJobIn; } }
        /// <summary>
        /// readonly fixes which CheckEdit instance this is for the life of the form. Its
        /// properties, such as Checked, can still change.
        /// </summary>
        private readonly DevExpress.XtraEditors.CheckEdit btnRepeat = new DevExpress.XtraEditors.CheckEdit();
        private readonly DevExpress.XtraEditors.CheckEdit btnInternal = new DevExpress.XtraEditors.CheckEdit();
        private DevExpress.XtraTab.XtraTabPage xtraTabJobNotes;
        private System.Windows.Forms.Label label15;
        private DevExpress.XtraTab.XtraTabPage xTabJobHistory;
        /// <summary>
        /// A GridControl hosts a view such as gvwActivities. Row events like CalcRowHeight and
        /// calls like GetFocusedRowCellValue go through the view, not the control, as the photo
        /// grid's handlers show.
        /// </summary>
        private DevExpress.XtraGrid.GridControl xdgActivities;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwActivities;
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn colJobID2;
        private DevExpress.XtraGrid.Columns.GridColumn colCustomerID;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipmentID;
        private DevExpress.XtraGrid.Columns.GridColumn colEmpID1;
        /// <summary>
        /// A RepositoryItem editor is a template that grid columns use for in-cell editing. One
        /// item can serve several columns, so changing its settings changes every column that uses
        /// it.
        /// </summary>
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit luEmps;
        private DevExpress.XtraGrid.Columns.GridColumn colContactWhen;
        private DevExpress.XtraGrid.Columns.GridColumn colNewStatus;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupStatus;
        private DevExpress.XtraGrid.Columns.GridColumn colDetails1;
        private DevExpress.XtraGrid.Columns.GridColumn colTimeStart;
        private DevExpress.XtraGrid.Columns.GridColumn colTimeEnd;
        private DevExpress.XtraTab.XtraTabPage xTabJobsTasks;
        private DevExpress.XtraGrid.GridControl xdgJobTasks;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwJobTasks;
        private DevExpress.XtraGrid.Columns.GridColumn colJobID;
        private DevExpress.XtraGrid.Columns.GridColumn colTaskNum;
        private DevExpress.XtraGrid.Columns.GridColumn colJobNum;
        private DevExpress.XtraGrid.Columns.GridColumn colDetails;
        private DevExpress.XtraGrid.Columns.GridColumn colStartDateTime;
        private DevExpress.XtraGrid.Columns.GridColumn colEndDateTime;
        private DevExpress.XtraGrid.Columns.GridColumn colDuration;
        private DevExpress.XtraGrid.Columns.GridColumn colEmpID;
        private DevExpress.XtraGrid.Columns.GridColumn colTaskType;
        private DevExpress.XtraGrid.Columns.GridColumn colTaskStatus;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipID1;
        private DevExpress.XtraGrid.Columns.GridColumn colTaskContact;
        private DevExpress.XtraGrid.Columns.GridColumn colPartsRequired;
        private DevExpress.XtraGrid.Columns.GridColumn colPartsOrdered;
        private DevExpress.XtraGrid.Columns.GridColumn colPartsReceived;
        private DevExpress.XtraGrid.Columns.GridColumn colCharge;
        private DevExpress.XtraGrid.Columns.GridColumn colGLAccount;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupGLAccount;
        private DevExpress.XtraGrid.Columns.GridColumn colInvoiced;
        private DevExpress.XtraGrid.Columns.GridColumn colTaskID2;
        private DevExpress.XtraTab.XtraTabPage xTabParts;
        private DevExpress.XtraGrid.GridControl xdgParts;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwParts;
        private DevExpress.XtraGrid.Columns.GridColumn colID1;
        private DevExpress.XtraGrid.Columns.GridColumn colStockItem;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupStock;
        private DevExpress.XtraGrid.Columns.GridColumn colStockCode;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupStockCodes;
        private DevExpress.XtraGrid.Columns.GridColumn colSerial;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupSerial;
        private DevExpress.XtraGrid.Columns.GridColumn colPartParent1;
        private DevExpress.XtraGrid.Columns.GridColumn colTaskID;
        private DevExpress.XtraGrid.Columns.GridColumn colQty;
        private DevExpress.XtraGrid.Columns.GridColumn colGLCostCode1;
        private DevExpress.XtraGrid.Columns.GridColumn colBuyPrice1;
        private DevExpress.XtraGrid.Columns.GridColumn colGLSaleCode1;
        private DevExpress.XtraGrid.Columns.GridColumn colOrderNum2;
        private DevExpress.XtraGrid.Columns.GridColumn colCourierIn1;
        private DevExpress.XtraGrid.Columns.GridColumn colLocationID;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit LocLUP;
        private DevExpress.XtraGrid.Columns.GridColumn colVehicle;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit VehicleLUP;
        private DevExpress.XtraGrid.Columns.GridColumn colLocationCode;
        private DevExpress.XtraGrid.Columns.GridColumn colBinLoc;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupBinLoc;
        private DevExpress.XtraGrid.Columns.GridColumn colBayLoc;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupBay;
        private DevExpress.XtraGrid.Columns.GridColumn colRowLoc;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupRows;
        private DevExpress.XtraTab.XtraTabPage xTabPOs;
        private DevExpress.XtraGrid.GridControl xdgPurchaseOrders;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwPurchaseOrders;
        private DevExpress.XtraGrid.Columns.GridColumn colID3;
        private DevExpress.XtraGrid.Columns.GridColumn colPONumber;
        private DevExpress.XtraGrid.Columns.GridColumn colOrderDate;
        private DevExpress.XtraGrid.Columns.GridColumn colOrderTotal;
        private DevExpress.XtraGrid.Columns.GridColumn colOrderGST;
        private DevExpress.XtraGrid.Columns.GridColumn colDeliveryDate;
        private DevExpress.XtraGrid.Columns.GridColumn colSupplierID;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupSupplier;
        private DevExpress.XtraGrid.Columns.GridColumn colPaymentTerms;
        private DevExpress.XtraGrid.Columns.GridColumn colFreightCost;
        private DevExpress.XtraGrid.Columns.GridColumn colFreightBy;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupFreight;
        private DevExpress.XtraGrid.Columns.GridColumn colPOCompleted;
        private DevExpress.XtraGrid.Columns.GridColumn colPrinted;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipmentID1;
        private DevExpress.XtraGrid.Columns.GridColumn colCustomerID2;
        private DevExpress.XtraGrid.Columns.GridColumn colApproved;
        private DevExpress.XtraGrid.Columns.GridColumn colApprovedBy;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit4;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit3;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit1;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit2;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit5;
        private DevExpress.XtraTab.XtraTabPage xTabJobInvoices;
        private DevExpress.XtraGrid.GridControl xdgJobInvoices;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwJobInvoices;
        private DevExpress.XtraGrid.Columns.GridColumn colInvoiceNum;
        private DevExpress.XtraGrid.Columns.GridColumn colCreditNote;
        private DevExpress.XtraGrid.Columns.GridColumn colInvDate;
        private DevExpress.XtraGrid.Columns.GridColumn colOrderNum1;
        private DevExpress.XtraGrid.Columns.GridColumn colInvTotal;
        private DevExpress.XtraGrid.Columns.GridColumn colInvStatus;
        private DevExpress.XtraGrid.Columns.GridColumn colPaid;
        private DevExpress.XtraGrid.Columns.GridColumn colBalanceOwing;
        private DevExpress.XtraGrid.Columns.GridColumn colRaisedBy;
        private DevExpress.XtraTab.XtraTabPage xTabJobsDocs;
        private DevExpress.XtraEditors.SimpleButton btnDeleteDoc;
        private DevExpress.XtraEditors.SimpleButton btnAddDocFile;
        private DevExpress.XtraGrid.GridControl xdgJobDocs;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwJobDocs;
        private DevExpress.XtraGrid.Columns.GridColumn colID5;
        private DevExpress.XtraGrid.Columns.GridColumn colDateIn;
        private DevExpress.XtraGrid.Columns.GridColumn colChangeDate;
        private DevExpress.XtraGrid.Columns.GridColumn colFileType;
        private DevExpress.XtraGrid.Columns.GridColumn colDocTitle;
        private DevExpress.XtraGrid.Columns.GridColumn colDocType;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDocType;
        private DevExpress.XtraGrid.Columns.GridColumn colDocCategory;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDocCategory;
        private DevExpress.XtraGrid.Columns.GridColumn colDocGroup;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDocGroup;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipTypeID;
        private DevExpress.XtraGrid.Columns.GridColumn colEmployeeID;
        private DevExpress.XtraGrid.Columns.GridColumn colPurchaseOrderID;
        private DevExpress.XtraGrid.Columns.GridColumn colRFIDTag;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEquipTypes;
        private DevExpress.XtraTab.XtraTabPage xTabPics;
        /// <summary>
        /// The delete handler reads the ID from gvwJobPics' focused row. With no row focused that
        /// cell value is null, and Convert.ToInt32(null) returns 0, so FindByID is called with ID
        /// 0.
        /// </summary>
        private DevExpress.XtraEditors.SimpleButton btnDeletePic;
        private DevExpress.XtraEditors.SimpleButton btnAddPic;
        private DevExpress.XtraGrid.GridControl xdgJobPics;
        /// <summary>
        /// Row heights in this view come from gvwJobPics_CalcRowHeight. btnDeletePic_Click reads
        /// the focused row's value by the field name "ID", so the delete depends on a column bound
        /// to that field name.
        /// </summary>
        private DevExpress.XtraGrid.Views.Grid.GridView gvwJobPics;
        private DevExpress.XtraGrid.Columns.GridColumn colID4;
        private DevExpress.XtraGrid.Columns.GridColumn colJobID4;
        private DevExpress.XtraGrid.Columns.GridColumn colPhoto;
        private DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit picEdit;
        private DevExpress.XtraTab.XtraTabPage xtabActivities;
        private DevExpress.XtraGrid.GridControl xdgActivityLog;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwActivityLog;
        private DevExpress.XtraGrid.Columns.GridColumn colID2;
        private DevExpress.XtraGrid.Columns.GridColumn colActivityDate;
        private DevExpress.XtraGrid.Columns.GridColumn colActivityUser;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupUser;
        private DevExpress.XtraGrid.Columns.GridColumn colActivityType;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupTypes;
        private DevExpress.XtraGrid.Columns.GridColumn colCustomerID1;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCustomer;
        private DevExpress.XtraGrid.Columns.GridColumn colJobID3;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipID2;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEquip;
        private DevExpress.XtraGrid.Columns.GridColumn colDetails2;
        /// <summary>
        /// One BindingSource per list or lookup. A grid or editor bound to one of these follows
        /// whatever the source's DataSource currently holds.
        /// </summary>
        private System.Windows.Forms.BindingSource bsEmployees;
        private System.Windows.Forms.BindingSource bsTaskTypes;
        private System.Windows.Forms.BindingSource bsTaskStatuses;
        private System.Windows.Forms.BindingSource bsAssets;
        private System.Windows.Forms.BindingSource bsCustomers;
        private System.Windows.Forms.BindingSource bsJob;
        private System.Windows.Forms.BindingSource bsStatus;
        /// <summary>
        /// LoadJobParents and LoadJobParent set this source's DataSource right after replacing
        /// parentJobs. Replacing the list without resetting DataSource would leave the source, and
        /// any control bound to it, on the old list object.
        /// </summary>
        private System.Windows.Forms.BindingSource bsParentJobs;
        private System.Windows.Forms.BindingSource bsDepartments;
        private System.Windows.Forms.BindingSource bsJobCategories;
        private System.Windows.Forms.BindingSource bsJobTypes;
        private System.Windows.Forms.BindingSource bsJobHistory;
        private System.Windows.Forms.BindingSource bsTasks;
        private System.Windows.Forms.BindingSource bsGLAccounts;
        private System.Windows.Forms.BindingSource bsParts;
        private System.Windows.Forms.BindingSource bsStockItems;
        private System.Windows.Forms.BindingSource bsStockSerials;
        private System.Windows.Forms.BindingSource bsLocations;
        private System.Windows.Forms.BindingSource bsPurchaseOrders;
        private System.Windows.Forms.BindingSource bsSuppliers;
        private System.Windows.Forms.BindingSource bsCouriers;
        private System.Windows.Forms.BindingSource bsInvoices;
        private System.Windows.Forms.BindingSource bsDocs;
        private System.Windows.Forms.BindingSource bsDocType;
        private System.Windows.Forms.BindingSource bsDocCategory;
        private System.Windows.Forms.BindingSource bsDocGroup;
        private System.Windows.Forms.BindingSource bsJobPics;
        private System.Windows.Forms.BindingSource bsActivityLog;
        private System.Windows.Forms.BindingSource bsActivityType;
        private System.Windows.Forms.BindingSource bsFailureModes;
        private System.Windows.Forms.BindingSource bsSatisfactions;
        private System.Windows.Forms.BindingSource bsJobCauses;
        private System.Windows.Forms.BindingSource bsChargeTypes;
        private System.Windows.Forms.BindingSource bsResponses;
        private System.Windows.Forms.BindingSource bsInvoicePrefs;
        private System.Windows.Forms.OpenFileDialog openFileDialogJobs;
        /// <summary>
        /// Panels, editors and buttons from here on are protected, so subclasses of BaseJob can
        /// change or hide them. The grids and their columns above stay private.
        /// </summary>
        protected DevExpress.XtraEditors.PanelControl panelJob;
        protected DevExpress.XtraEditors.PanelControl panelParameters;
        protected DevExpress.XtraEditors.PanelControl panelCustomer;
        protected DevExpress.XtraEditors.MemoEdit memoDescription;
        /// <summary>
        /// GetTabPageByName scans this control's TabPages by caption Text. Renaming a page's
        /// caption changes what that lookup finds, while renaming the page's field does not.
        /// </summary>
        protected DevExpress.XtraTab.XtraTabControl xtraTabJobs;
        protected DevExpress.XtraEditors.MemoEdit memoActivity;
        private System.Windows.Forms.BindingSource bsAssetTypes;
        private DevExpress.XtraBars.Bar bar2;
        /// <summary>
        /// The BarManager owns the toolbar items declared below and the four dock controls that
        /// hold its bars at the form's edges.
        /// </summary>
        protected DevExpress.XtraBars.BarManager barManager;
        private DevExpress.XtraBars.BarButtonItem btnNew;
        private DevExpress.XtraBars.BarButtonItem btnEdit;
        private DevExpress.XtraBars.BarButtonItem btnCopy;
        private DevExpress.XtraBars.BarButtonItem btnDelete;
        private DevExpress.XtraBars.BarButtonItem btnSave;
        private DevExpress.XtraBars.BarButtonItem btnPrint;
        /// <summary>
        /// A BarSubItem opens a drop-down of other bar items, so report entries appear as links
        /// under this menu rather than as separate toolbar buttons.
        /// </summary>
        private DevExpress.XtraBars.BarSubItem mnuReports;
        private DevExpress.XtraBars.BarButtonItem btnClose;
        private DevExpress.XtraBars.BarDockControl barDockControlTop;
        private DevExpress.XtraBars.BarDockControl barDockControlBottom;
        private DevExpress.XtraBars.BarDockControl barDockControlLeft;
        private DevExpress.XtraBars.BarDockControl barDockControlRight;
        private DevExpress.XtraBars.BarButtonItem btnRecurring;
        private DevExpress.XtraBars.BarButtonItem btnCommAll;
        private DevExpress.XtraBars.BarButtonItem btnInvoice;
        private DevExpress.XtraBars.BarButtonItem mnuJobProfile;
        private DevExpress.XtraBars.BarButtonItem mnuWorkPack;
        private DevExpress.XtraBars.BarButtonItem mnuPartsAvailability;
        private DevExpress.XtraBars.BarButtonItem mnuHistory;
        private DevExpress.XtraBars.BarButtonItem mnuServicesList;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupTaskEmps;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupInvPO;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDocEmps;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDocPO;
        protected DevExpress.XtraEditors.SimpleButton btnPickingList;
        protected DevExpress.XtraEditors.LabelControl labelControl20;
        protected DevExpress.XtraEditors.SimpleButton btnParentJob;
        protected DevExpress.XtraEditors.LabelControl labelControl14;
        protected DevExpress.XtraEditors.LabelControl labelControl4;
        protected DevExpress.XtraEditors.LabelControl labelControl15;
        protected DevExpress.XtraEditors.LabelControl labelControl16;
        protected DevExpress.XtraEditors.LookUpEdit xcbJobStatus;
        protected DevExpress.XtraEditors.CheckEdit chkSM;
        protected DevExpress.XtraEditors.CheckEdit chkSLA;
        protected DevExpress.XtraEditors.LookUpEdit xcbParents;
        protected DevExpress.XtraEditors.LookUpEdit xcbDepartments;
        protected DevExpress.XtraEditors.LookUpEdit xcbCategory;
        protected DevExpress.XtraEditors.LookUpEdit xcbJobType;
        protected DevExpress.XtraEditors.SimpleButton btnTasks;
        protected DevExpress.XtraEditors.CheckEdit chkParts;
        protected DevExpress.XtraEditors.SimpleButton btnParts;
        protected DevExpress.XtraEditors.LabelControl labelControl1;
        protected DevExpress.XtraEditors.SpinEdit spinJobBalance;
        protected DevExpress.XtraEditors.LookUpEdit xcbFailureMode;
        protected DevExpress.XtraEditors.LabelControl labelControl23;
        protected DevExpress.XtraEditors.LookUpEdit xcbJobLocations;
        protected System.Windows.Forms.Label label21;
        protected DevExpress.XtraEditors.LookUpEdit xcbSatisfaction;
        protected DevExpress.XtraEditors.LookUpEdit xcbCause;
        protected DevExpress.XtraEditors.LookUpEdit xcbChargeType;
        protected DevExpress.XtraEditors.LookUpEdit xcbResponse;
        protected System.Windows.Forms.Label label8;
        protected System.Windows.Forms.Label label7;
        protected System.Windows.Forms.Label label6;
        protected DevExpress.XtraEditors.SimpleButton btnEmail;
        protected DevExpress.XtraEditors.SimpleButton btnCustomerSMS;
        protected DevExpress.XtraEditors.SimpleButton btnCustomerSkype;
        protected DevExpress.XtraEditors.SimpleButton btnCustomer;
        protected System.Windows.Forms.Label label18;
        protected System.Windows.Forms.Label label19;
        protected DevExpress.XtraEditors.TextEdit txtCustOrderNum;
        protected DevExpress.XtraEditors.TextEdit txtCustomerContact;
        protected System.Windows.Forms.Label label14;
        protected DevExpress.XtraEditors.LookUpEdit xcbCustomer;
        protected DevExpress.XtraEditors.PanelControl panelDates;
        /// <summary>
        /// Each key date is kept as a DateEdit plus a TimeEdit pair. Code that builds one DateTime
        /// from a pair must combine both controls.
        /// </summary>
        protected DevExpress.XtraEditors.TimeEdit timeInvoiced;
        protected DevExpress.XtraEditors.TimeEdit timeJobDue;
        protected DevExpress.XtraEditors.TimeEdit timeRepaired;
        protected DevExpress.XtraEditors.DateEdit dteInvoiced;
        protected DevExpress.XtraEditors.DateEdit dteJobDue;
        protected DevExpress.XtraEditors.DateEdit dteRepaired;
        protected DevExpress.XtraEditors.LabelControl lblActivity;
        /// <summary>
        /// btnDate_Click compares the Tag string exactly and sends anything it does not recognise
        /// here. A button tagged "Job in" instead of "Job In" would therefore stamp this Activity
        /// pair and leave Job In untouched.
        /// </summary>
        protected DevExpress.XtraEditors.TimeEdit timeActivity;
        protected DevExpress.XtraEditors.DateEdit dteActivity;
        protected DevExpress.XtraEditors.PanelControl panelEquip;
        protected DevExpress.XtraEditors.SimpleButton btnEquipment;
        protected DevExpress.XtraEditors.LookUpEdit xcbEquipType;
        protected DevExpress.XtraEditors.LookUpEdit xcbEquipment;
        protected DevExpress.XtraEditors.PanelControl panelClient;
        protected DevExpress.XtraEditors.SimpleButton btnClientEmail;
        protected DevExpress.XtraEditors.LabelControl labelControl5;
        protected DevExpress.XtraEditors.TextEdit txtQuoteNum;
        protected DevExpress.XtraEditors.TextEdit txtDebtorCode;
        protected DevExpress.XtraEditors.TextEdit txtClientOrder;
        protected DevExpress.XtraEditors.SimpleButton btnClientSMS;
        protected DevExpress.XtraEditors.SimpleButton btnClientSkype;
        protected DevExpress.XtraEditors.SimpleButton btnClient;
        protected DevExpress.XtraEditors.LookUpEdit xcbClients;
        protected DevExpress.XtraEditors.SimpleButton btnAI;
        protected DevExpress.XtraEditors.TextEdit txtEquipDescrip;
        protected DevExpress.XtraEditors.LabelControl lblAssetType;
        /// <summary>
        /// txtJobPrefix and txtJobNum are public, so code outside the form hierarchy can read or
        /// change them.
        /// </summary>
        public DevExpress.XtraEditors.TextEdit txtJobPrefix;
        public DevExpress.XtraEditors.TextEdit txtJobNum;
        protected DevExpress.XtraEditors.TimeEdit timePickedUp;
        protected DevExpress.XtraEditors.DateEdit dtePickedUp;
        protected DevExpress.XtraEditors.TimeEdit timeJobCompleted;
        protected DevExpress.XtraEditors.TimeEdit timeApproved;
        protected DevExpress.XtraEditors.TimeEdit timeEquipIn;
        protected DevExpress.XtraEditors.DateEdit dteJobCompleted;
        protected DevExpress.XtraEditors.TimeEdit timeQuoted;
        protected DevExpress.XtraEditors.DateEdit dteApproved;
        protected DevExpress.XtraEditors.DateEdit dteEquipIn;
        protected DevExpress.XtraEditors.DateEdit dteQuoted;
        protected DevExpress.XtraEditors.TimeEdit timeJobIn;
        /// <summary>
        /// dteRequested returns this same editor, so reading or setting the requested date through
        /// that property reads or changes this control.
        /// </summary>
        protected DevExpress.XtraEditors.DateEdit dteJobIn;
        protected DevExpress.XtraEditors.SimpleButton btnStartStop;
        /// <summary>
        /// Each PopupContainerControl goes with the PopupContainerEdit of the same suffix declared
        /// below it, for example popAsset with popupAsset.
        /// </summary>
        protected DevExpress.XtraEditors.PopupContainerControl popAsset;
        protected DevExpress.XtraEditors.PopupContainerControl popClient;
        protected DevExpress.XtraEditors.PopupContainerControl popPeople;
        protected DevExpress.XtraEditors.PopupContainerControl popMeta;
        protected DevExpress.XtraEditors.PopupContainerControl popDates;
        protected DevExpress.XtraEditors.PopupContainerControl popCustomer;
        protected DevExpress.XtraEditors.PopupContainerEdit popupPeople;
        protected DevExpress.XtraEditors.PopupContainerEdit popupAsset;
        protected DevExpress.XtraEditors.PopupContainerEdit popupMeta;
        protected DevExpress.XtraEditors.PopupContainerEdit popupClient;
        protected DevExpress.XtraEditors.PopupContainerEdit popupDates;
        protected DevExpress.XtraEditors.PopupContainerEdit popupCustomer;
        protected DevExpress.XtraEditors.PanelControl panelPeople;
        protected DevExpress.XtraEditors.LabelControl labelControl18;
        protected DevExpress.XtraEditors.LabelControl labelControl17;
        protected DevExpress.XtraEditors.LabelControl labelControl19;
        protected DevExpress.XtraEditors.LabelControl labelControl21;
        protected DevExpress.XtraEditors.LabelControl labelControl22;
        protected DevExpress.XtraEditors.SimpleButton btnRaisedByEmail;
        protected DevExpress.XtraEditors.SimpleButton btnRequestedByEmail;
        protected DevExpress.XtraEditors.SimpleButton btnRaisedBySMS;
        protected DevExpress.XtraEditors.SimpleButton btnRequestedBySMS;
        protected DevExpress.XtraEditors.SimpleButton btnSuperEmail;
        protected DevExpress.XtraEditors.SimpleButton btnTech2Email;
        protected DevExpress.XtraEditors.SimpleButton btnAllocatedEmail;
        protected DevExpress.XtraEditors.SimpleButton btnSuperSMS;
        protected DevExpress.XtraEditors.SimpleButton btnTech2SMS;
        protected DevExpress.XtraEditors.SimpleButton btnAllocatedSMS;
        protected DevExpress.XtraEditors.LookUpEdit xcb2ndTech;
        protected DevExpress.XtraEditors.LookUpEdit xcbSupervisor;
        protected DevExpress.XtraEditors.LookUpEdit xcbAllocated;
        protected DevExpress.XtraEditors.LookUpEdit xcbRequestedBy;
        protected DevExpress.XtraEditors.LookUpEdit xcbBookedInBy;
        protected DevExpress.XtraEditors.GroupControl grpMeters;
        protected DevExpress.XtraEditors.GroupControl grpAssetLocation;
        /// <summary>
        /// Meter readings use SpinEdit, whose Value is a decimal, so moving them to or from integer
        /// or double fields needs an explicit conversion.
        /// </summary>
        protected DevExpress.XtraEditors.SpinEdit spinCurrentHours;
        protected DevExpress.XtraEditors.SpinEdit spinLastServicedHours;
        protected DevExpress.XtraEditors.LabelControl lblCurrentKs;
        protected DevExpress.XtraEditors.LabelControl lblLastServicedKs;
        protected DevExpress.XtraEditors.LabelControl lblCurrentHours;
        protected DevExpress.XtraEditors.LabelControl lblLastServicedHours;
        protected DevExpress.XtraEditors.SpinEdit spinCurrentKlms;
        protected DevExpress.XtraEditors.SpinEdit spinLastServicedKs;
        protected DevExpress.XtraEditors.SimpleButton btnMap;
        protected DevExpress.XtraEditors.LabelControl lblLat;
        protected DevExpress.XtraEditors.LabelControl lblLong;
        /// <summary>
        /// Latitude and longitude are TextEdits, so their values come back as text, and any numeric
        /// use has to parse them and deal with text that does not parse.
        /// </summary>
        protected DevExpress.XtraEditors.TextEdit txtLat;
        protected DevExpress.XtraEditors.TextEdit txtLong;
        protected DevExpress.XtraEditors.MemoEdit memoLocation;
        protected DevExpress.XtraEditors.LabelControl lblAssetLocation;
        /// <summary>
        /// btnDate_Click takes the milestone from the sender's Tag, so a button routed to it needs
        /// Tag text equal to one of its ten case labels. A null Tag throws before the switch runs,
        /// and any other text stamps Activity.
        /// </summary>
        protected DevExpress.XtraEditors.SimpleButton btnActivity;
        protected DevExpress.XtraEditors.SimpleButton btnCompleted;
        protected DevExpress.XtraEditors.SimpleButton btnInvoiced;
        protected DevExpress.XtraEditors.SimpleButton btnPickedUp;
        protected DevExpress.XtraEditors.SimpleButton btnRepaired;
        protected DevExpress.XtraEditors.SimpleButton btnJobDue;
        protected DevExpress.XtraEditors.SimpleButton btnApproved;
        protected DevExpress.XtraEditors.SimpleButton btnQuoted;
        protected DevExpress.XtraEditors.SimpleButton btnEquipIn;
        protected DevExpress.XtraEditors.SimpleButton btnJobIn;
        protected DevExpress.XtraEditors.SimpleButton btnScheduleJob;
        /// <summary>
        /// Its handler does nothing unless Tech1.Mobile has non-blank text. With no technician
        /// mobile, a click sends no message, writes no audit entry and saves no notification.
        /// </summary>
        protected DevExpress.XtraEditors.SimpleButton btnSMSJob;
        protected DevExpress.XtraEditors.LabelControl labelControl2;
        protected DevExpress.XtraEditors.LabelControl labelControl3;
        protected DevExpress.XtraEditors.SimpleButton btnSiteMap;
        private DevExpress.XtraBars.BarButtonItem btnRaisePO;
        private DevExpress.XtraEditors.SplitContainerControl splitPanel;
        protected DevExpress.XtraEditors.LabelControl labelControl6;
        protected DevExpress.XtraEditors.MemoEdit memoSafetyNotes;
        private DevExpress.XtraEditors.SplitContainerControl splitPanel2;
        protected DevExpress.XtraEditors.LabelControl labelControl7;
        protected DevExpress.XtraEditors.MemoEdit memoJobNotes;
        /// <summary>
        /// This label is named af and is used as it stands.
        /// </summary>
        protected DevExpress.XtraEditors.LabelControl af;
        protected DevExpress.XtraEditors.MemoEdit memoJobComments;
        /// <summary>
        /// btnSWMS_Click builds rptSWMS from Job.ID with a second argument of true. PrintWorkPack
        /// builds one report per entry from mySWMS.ID, so the two paths build the report from
        /// different IDs.
        /// </summary>
        protected DevExpress.XtraEditors.SimpleButton btnSWMS;
        private DevExpress.XtraTab.XtraTabPage xTabSWMS;
        private DevExpress.XtraGrid.GridControl xdgSWMS;
        private System.Windows.Forms.BindingSource bsSwms;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwSWMS;
        /// <summary>
        /// These repository editors keep their generated names. Which grid column uses each one is
        /// set where the columns are configured.
        /// </summary>
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit7;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit6;
        private DevExpress.XtraGrid.Columns.GridColumn colID6;
        private DevExpress.XtraGrid.Columns.GridColumn colTaskID1;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupTasks;
        /// <summary>
        /// On the SWMS side, PrintWorkPack follows SOPID through SOPs.FindByID and then the SOP's
        /// DocID. An SOPID of 0 or less skips that printout.
        /// </summary>
        private DevExpress.XtraGrid.Columns.GridColumn colSOPID;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupSOP;
        private System.Windows.Forms.BindingSource bsSOPs;
        private DevExpress.XtraGrid.Columns.GridColumn colDocID;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDocs;
        private DevExpress.XtraGrid.Columns.GridColumn colCertifications;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipment;
        private DevExpress.XtraGrid.Columns.GridColumn colControlMeasures;
        private DevExpress.XtraGrid.Columns.GridColumn colComments;
        /// <summary>
        /// Like the other BarButtonItems, this is handled through the bar item's ItemClick event,
        /// not a Windows Forms Click event.
        /// </summary>
        private DevExpress.XtraBars.BarButtonItem btnCreateDocs;
    }
}
