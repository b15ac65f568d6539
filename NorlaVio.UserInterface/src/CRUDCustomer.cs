/*
 * Windows Forms dialog, built on DevExpress controls, that shows one customer record for creating
 * or editing, beside grids of related records such as jobs, equipment, documents, invoices,
 * contacts, projects, orders, phone calls and opportunities. A constructor can store a customer ID
 * and a display name before the form opens. The Load handler refreshes and binds the data, applies
 * that name, sets toolbar button visibility from the current user's permissions, and picks new
 * mode or existing-record mode from the Customer entity's ID. For an existing record it writes an
 * audit entry and runs the email, SMS and card-detail checks. Last, it selects the tab page named
 * in the customer preferences.
 */
namespace NorlaVio.UserInterface
{
    using System;
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.Diagnostics;
    using System.Windows.Forms; 

    using DevExpress.Utils;
    using DevExpress.XtraBars;
    using DevExpress.XtraEditors;
    using DevExpress.XtraGrid;
    using DevExpress.XtraGrid.Columns;
    using DevExpress.XtraGrid.Views.Grid;
    using DevExpress.XtraReports;
    using DevExpress.XtraReports.UI;
    using DevExpress.XtraScheduler;
    using DevExpress.XtraTab;
    using NorlaVio.BusinessEntities;
    using NorlaVio.BusinessLogicLayer;
    using NorlaVio.Presentation.PE;
    using DevExpress.XtraEditors.Repository;
    using DevExpress.XtraMap;

    public partial class CRUDCustomer : DevExpress.XtraEditors.XtraForm // Form
    {
         
        #region Attributes

        /// <summary>
        /// Set only by the constructors that take an id; the parameterless constructor leaves it at
        /// 0.
        /// </summary>
        private int intCustID;
        /// <summary>
        /// Load sets this to true in new mode and false for an existing record, so it starts in
        /// step with which mode the form opened in.
        /// </summary>
        private bool boolEditMode;
        /// <summary>
        /// Load does not set these channel flags, so they keep their default false unless other
        /// members of the form change them.
        /// </summary>
        private bool hasEmail;
        private bool hasSMS;
        private bool hasSkype;
        private bool hasTwitter;
        /// <summary>
        /// Starts false and becomes true only when Load finds a Customer ID of 0, so it marks a
        /// form opened to create a record rather than to edit one.
        /// </summary>
        private bool boolNew = false;
        /// <summary>
        /// Like the channel flags, none of these booleans is set in the Load handler, and each
        /// stays false until other members of the form assign it.
        /// </summary>
        private bool boolAssets;
        private bool boolJobs;
        private bool boolProjects;
        private bool boolInvoices;
        private bool boolCOs;
        private bool boolPhoneCalls;
        private bool boolContacts;
        private bool boolDocs;
        private bool boolOpportunities;
        /// <summary>
        /// Optional name from the three-argument constructor; Load ignores it when it is null,
        /// empty or only whitespace.
        /// </summary>
        private string CustName;

        /// <summary>
        /// Separate from the Customer property below; the Load handler does not read or assign this
        /// field.
        /// </summary>
        BusinessEntities.Customer Client;

        private List<BusinessEntities.Customer> clients; 

        /// <summary>
        /// Backing field for Customer; it stays null until the getter first runs or a caller
        /// assigns it.
        /// </summary>
        private BusinessEntities.Customer _Customer;
        /// <summary>
        /// Never yields null: the first read of an unset property creates and keeps a blank entity,
        /// and later reads return that same instance.
        /// </summary>
        public BusinessEntities.Customer Customer
        {
            get
            {
                // A caller can assign null through the setter; the next read then builds a fresh
                // blank Customer instead of returning null.
                if (this._Customer == null)
                {
                    this._Customer = new BusinessEntities.Customer();
                }
                return this._Customer;
            }
            // Assigning replaces the instance the form works on, so it has to happen before Load
            // runs, because Load reads Customer.ID to pick between new and edit mode.
            set { _Customer = value; }
        }

        /// <summary>
        /// Lists of reference and related data kept by the form; the Load handler does not assign
        /// any of them directly.
        /// </summary>
        private List<Employee> employees;
        private List<Equipment> equipment;
        private List<Job> jobs;
        private List<CustomerType> custTypes;
        private List<CustomerCategory> categories;
        private List<MarketType> marketTypes;
        private List<GLAccount> glCodes;
        private List<BusinessEntities.JobStatuses> jobStatus;
        private List<JobType> jobTypes;
        private List<EquipStatu> equipStatus;
        private List<Activity> activities;
        private List<BusinessEntities.DocManagement> docs;
        private List<InvoiceHeader> invoices;
        private List<Opportunity> opportunities;
        private List<Contact> contacts;
        private List<Project> projects;
        private List<CustomerOrder> custOrders;
        private List<PhoneCall> phoneCalls;
        private List<PayType> payTypes;
        private List<CustomerSiteCondition> siteConditions;

        #endregion

        #region Controls

        /// <summary>
        /// Component container, the usual target for designer-created components so they can be
        /// disposed along with the form.
        /// </summary>
        private IContainer components;
        /// <summary>
        /// Binding source for the main customer record, separate from the per-grid binding sources
        /// further down.
        /// </summary>
        private BindingSource bsCustomer;
        /// <summary>
        /// Owns the toolbar and its buttons; Load changes the visibility of btnNew, btnEdit and
        /// btnDelete according to the user's permissions.
        /// </summary>
        private BarManager barManager;
        private Bar bar1;
        /// <summary>
        /// Shown or hidden in Load by the AddReferenceData permission, the same permission that
        /// governs btnEdit.
        /// </summary>
        private BarButtonItem btnNew;
        private BarButtonItem btnEdit;
        /// <summary>
        /// The only toolbar button controlled by DeleteReferenceData, so a user can be allowed to
        /// add and edit without being allowed to delete.
        /// </summary>
        private BarButtonItem btnDelete;
        private BarButtonItem btnSave;
        private BarButtonItem btnPrint;
        private BarButtonItem btnClose;
        private BarDockControl barDockControlTop;
        private BarDockControl barDockControlBottom;
        private BarDockControl barDockControlLeft;
        private BarDockControl barDockControlRight;
        private TextEdit txtAccountCode;
        private TextEdit txtMainName;
        private TextEdit txtCompany;
        private TextEdit txtSurname;
        private TextEdit txtFirstNames;
        private TextEdit txtInitial;
        private TextEdit txtTitle;
        private CheckEdit chkAccount;
        private CheckEdit chkCredit;
        private CheckEdit chkAccountOnHold;
        /// <summary>
        /// Load ticks this for a new customer so the record defaults to active; existing records
        /// keep whatever value the controls hold after binding.
        /// </summary>
        private CheckEdit chkActive;
        private LabelControl labelControl24;
        private LabelControl labelControl23;
        private LabelControl labelControl16;
        private TextEdit txtTwitter;
        private TextEdit txtSkype;
        private TextEdit txtEmail;
        private GroupControl groupControl1;
        private LabelControl labelControl17;
        private LabelControl labelControl15;
        private LabelControl labelControl14;
        private LabelControl labelControl13;
        private LabelControl labelControl12;
        private TextEdit txtWorkPhone;
        private TextEdit txtHomePhone;
        private TextEdit txtMobile;
        private TextEdit txtFax;
        private TextEdit txtInternational;
        private LabelControl labelControl7;
        private LabelControl labelControl6;
        private LabelControl labelControl5;
        private LabelControl labelControl4;
        private LabelControl labelControl3;
        private LabelControl labelControl2;
        private LabelControl labelControl1;
        /// <summary>
        /// Load selects the starting page of this control by passing a stored preference string to
        /// UIUtils.GetTabPageByName, so renaming tab pages can change which one opens first.
        /// </summary>
        private XtraTabControl xTabCustomers;
        private XtraTabPage xtabJobs;
        private XtraTabPage xtabNotes;
        private MemoEdit memoComments;
        private MemoEdit memoNotes;
        private XtraTabPage xtabEquipment;
        private XtraTabPage xtabDocs;
        private XtraTabPage xtabInvoices;
        private XtraTabPage xtabMisc;
        private GroupControl grpUpdated;
        private DateEdit dateUpdated;
        private LabelControl labelControl22;
        private LabelControl labelControl21;
        private LabelControl labelControl19;
        private LookUpEdit xcbMarketType;
        private LookUpEdit xcbCustType;
        private BindingSource bsJobs;
        private LabelControl labelControl26;
        private LabelControl labelControl25;
        private GridControl xdgEquipment;
        private BindingSource bsEquipment;
        private GridView gvwEquipment;
        private GridColumn colID2;
        private GridColumn colParentID;
        private GridColumn colPlantID;
        private GridColumn colSerialNum1;
        private GridColumn colCustomerID1;
        private GridColumn colClientID1;
        private GridColumn colDescrip1;
        private GridColumn colBrand;
        private GridColumn colModel;
        private GridColumn colEquipStatus;
        private GridColumn colEquipType;
        private GridColumn colEquipCategory;
        private GridColumn colCapacity;
        private GridColumn colLocation1;
        private GridColumn colDepartment1;
        private GridColumn colYearManufactured;
        private GridColumn colAcquireDate;
        private GridColumn colDestroyDate;
        private GridColumn colGLCode;
        private GridColumn colCostCentre;
        private GridColumn colSubAccount;
        private GridColumn colIsVehicle;
        private GridColumn colSupplierCode;
        private GridColumn colWarrantyDuration;
        private GridColumn colWarrantyExpireDate;
        private GridColumn colWarrantyType;
        private GridColumn colLastJobNum;
        private GridColumn colLastContact;
        private GridColumn colNextContact;
        private GridColumn colMaintFrequency;
        private GridColumn colInspectionDate;
        private GridColumn colCertificationDate;
        private GridColumn colTestDate;
        private GridControl xdgDocs;
        private BindingSource bsDocs;
        private GridView gvwDocs;
        private GridColumn colID3;
        private GridColumn colDateIn;
        private GridColumn colDocType;
        private GridColumn colDocPath;
        private GridColumn colRevision;
        private GridColumn colSupervisor1;
        private GridColumn colDocUsed;
        private GridColumn colCustomerID2;
        private GridColumn colEquipID;
        private GridColumn colJobID;
        private GridColumn colJobTypeID;
        private GridColumn colChangeDate;
        private GridColumn colChangedBy;
        private GridControl xdgInvoices;
        private BindingSource bsInvoices;
        private GridView gvwInvoices;
        private GridColumn colID5;
        private GridColumn colInvoiceNum;
        private GridColumn colCreditNote;
        private GridColumn colInvDate;
        private GridColumn colInvClient;
        private GridColumn colOrderNum;
        private GridColumn colQuoteNum;
        private GridColumn colMasterJobNum;
        private GridColumn colInvTotal;
        private GridColumn colInvStatus;
        private GridColumn colPaid;
        private GridColumn colBalanceOwing;
        private GridColumn colRaisedBy;
        private GridColumn colUpdateUser2;
        private GridColumn colUpdated3;
        private LookUpEdit xcbUser;
        private BindingSource bsEmployees;
        private BindingSource bsMarketTypes;
        private BindingSource bsCustTypes;
        private LookUpEdit xcbGLAccount;
        private BindingSource bsGLCodes;
        private BindingSource bsJobStatus;
        private BindingSource bsEquipStatus;
        /// <summary>
        /// Repository lookup editors give grid columns drop-down cells that show a display value
        /// for a stored key; one editor can serve several columns.
        /// </summary>
        private RepositoryItemLookUpEdit lupEquipStatus;
        private RepositoryItemLookUpEdit lupEquip;
        private RepositoryItemLookUpEdit lupJob;
        private SimpleButton btnTwitter;
        private XtraTabPage xtabActivities;
        private GridControl xdgActivities;
        private GridView gvwActivities;
        private RepositoryItemLookUpEdit lupJobs;
        private TextEdit txtLat;
        private TextEdit txtLong;
        private LabelControl labelControl27;
        private LabelControl labelControl20;
        private BindingSource bsActivities;
        private GridColumn colID6;
        private GridColumn colActivityDate;
        private GridColumn colActivityUser;
        private GridColumn colActivityType;
        private GridColumn colCustomerID3;
        private GridColumn colJobID1;
        private GridColumn colEquipID1;
        private GridColumn colDetails;
        private RepositoryItemLookUpEdit lupActJob;
        private BarButtonItem btnCommAll;
        private BarButtonItem btnAddJob;
        private XtraTabPage xtabOpportunities;
        private GridControl xdgOpportunities;
        private GridView gvwOpportunities;
        private BindingSource bsOpportunities;
        private GridColumn colID7;
        private GridColumn colOpportunityType;
        private GridColumn colVisitDate;
        private GridColumn colEmpID;
        private RepositoryItemLookUpEdit lupEmps;
        private GridColumn colContactID;
        private GridColumn colNotes1;
        private GridColumn colFollowUpDate;
        private GridColumn colCustomerID4;
        private GridColumn colJobID2;
        private GridColumn colEquipID2;
        private GridColumn colId8;
        private GridColumn colUpdated4;
        private GridColumn colUpdatedBy2;
        private XtraTabPage xtabContacts;
        private GridControl xdgContacts;
        private GridView gvwContacts;
        private BindingSource bsContacts;
        private GridColumn colID9;
        private GridColumn colDepartment2;
        private GridColumn colSurname;
        private GridColumn colFirstNames;
        private GridColumn colAddr1;
        private GridColumn colSuburb;
        private GridColumn colState;
        private GridColumn colPostCode;
        private GridColumn colWorkPhone;
        private GridColumn colMobile;
        private GridColumn colEmail;
        private RepositoryItemLookUpEdit CustomerLUP;
        private BarButtonItem btnAddContact;
        private GroupControl grpAddress;
        private ComboBoxEdit cbState;
        private LabelControl labelControl11;
        private LabelControl labelControl10;
        private LabelControl labelControl18;
        private LabelControl labelControl9;
        private LabelControl labelControl8;
        private TextEdit txtAddr1;
        private TextEdit txtAddr2;
        private TextEdit txtSuburb;
        private TextEdit txtPostCode;
        private TextEdit txtCountry;
        private GridColumn colMachineState;
        private GridColumn colAddress;
        private GridColumn colMachineSuburb;
        private LabelControl labelControl28;
        private TextEdit txtCustCode;
        private LabelControl lblLastUpdated;
        private LabelControl labelControl30;
        private LabelControl labelControl29;
        private LabelControl labelControl31;
        private TextEdit txtClientCode;
        private LookUpEdit xcbClients;
        private BindingSource bsClients;
        private GridColumn colFileType;
        private RepositoryItemLookUpEdit lupTypes;
        private GridColumn colDocCategory;
        private RepositoryItemLookUpEdit lupCategories;
        private RepositoryItemLookUpEdit repositoryItemLookUpEdit1;
        private BarButtonItem btnAddAsset;
        private BindingSource bsJobTypes;
        private XtraTabPage xtabProjects;
        private GridControl xdgProjects;
        private GridView gvwProjects;
        private GridColumn gridColumn1;
        private GridColumn colProjectNum;
        private GridColumn colDateRaised;
        private GridColumn colDescription;
        private GridColumn colContactName;
        private RepositoryItemLookUpEdit lupContacts;
        private GridColumn colTargetCompletion;
        private GridColumn colFinishDate;
        private RepositoryItemLookUpEdit lupClients;
        private RepositoryItemLookUpEdit lupSupervisor;
        private BindingSource bsProjects;
        private ComboBoxEdit cbPricing;
        private LabelControl labelControl32;
        private BindingSource bsCustomerOrders;
        private XtraTabPage xtabOrders;
        private GridControl xdgOrders;
        private GridView gvwOrders;
        private GridColumn colID1;
        private GridColumn colOrderNum1;
        private GridColumn colOrderDate;
        private GridColumn colAmount;
        private GridColumn colProjectID;
        private RepositoryItemLookUpEdit lupProject;
        private GridColumn colJobID3;
        private RepositoryItemLookUpEdit lupJob2;
        private GridColumn colComments;
        private RepositoryItemLookUpEdit repositoryItemLookUpEdit3;
        private RepositoryItemLookUpEdit repositoryItemLookUpEdit2;
        private RepositoryItemLookUpEdit repositoryItemLookUpEdit4;
        /// <summary>
        /// Load enables this button only for an existing customer whose URL box holds non-blank
        /// text after trimming; otherwise it keeps its designer state.
        /// </summary>
        private SimpleButton btnWebURL;
        private LabelControl labelControl33;
        /// <summary>
        /// Read in Load after binding, so for an existing customer its content decides whether
        /// btnWebURL becomes enabled.
        /// </summary>
        private TextEdit txtWebURL;
        /// <summary>
        /// Protected rather than private, so forms derived from this one can reach the email, SMS
        /// and Skype buttons.
        /// </summary>
        protected SimpleButton btnEmail;
        protected SimpleButton btnSMS;
        protected SimpleButton btnSkype;
        private LabelControl labelControl34;
        private LookUpEdit xcbPayTypes;
        private BindingSource bsPayTypes;
        private XtraTabPage xtabCommunications;
        private GridControl xdgPhoneCalls;
        private BindingSource bsPhoneCalls;
        private GridView gvwPhoneCalls;
        private GridColumn colID;
        private GridColumn colCallDate;
        private GridColumn colCallIn;
        private GridColumn colCallParty;
        private GridColumn colPhoneNumber;
        private GridColumn colTakenBy;
        private RepositoryItemLookUpEdit lupAnsweredBy;
        private GridColumn colReferredTo;
        private GridColumn colDuration;
        private GridColumn colCallPriority;
        private GridColumn colCallStatus;
        private RepositoryItemLookUpEdit lupCallStatus;
        private BindingSource bsCallStatus;
        private GridColumn colCallNotes;
        private GridColumn colJobID4;
        private RepositoryItemLookUpEdit lupCallJobs;
        private RepositoryItemLookUpEdit repositoryItemLookUpEdit7;
        private RepositoryItemLookUpEdit repositoryItemLookUpEdit9;
        private RepositoryItemLookUpEdit repositoryItemLookUpEdit6;
        private RepositoryItemLookUpEdit repositoryItemLookUpEdit5;
        private LabelControl labelControl35;
        private LookUpEdit xcbSiteConditions;
        private BindingSource bsSiteCondition;
        private GridControl xdgJobs;
        private GridView gvwJobs;
        private GridColumn colJobsJobID;
        private GridColumn colJobNum2;
        private GridColumn gridColumn3;
        private RepositoryItemLookUpEdit repositoryItemLookUpEdit8;
        private GridColumn colDescrip2;
        private GridColumn colJobType;
        private RepositoryItemLookUpEdit lupJobTypes;
        private GridColumn colJobStatus2;
        private RepositoryItemLookUpEdit JobStatusLUP;
        private GridColumn colResponse;
        private GridColumn colSiteAddress;
        private GridColumn colJobIn2;
        private GridColumn colJobTakenBy;
        private RepositoryItemLookUpEdit EmployeeLUP;
        private GridColumn colAllocatedTo;
        private GridColumn colRequestedBy;
        private GridColumn colJobDate;
        private RepositoryItemLookUpEdit lupDepts;
        private RepositoryItemLookUpEdit lupOperators;
        private RepositoryItemLookUpEdit lupEmployer;
        private RepositoryItemLookUpEdit lupCrews;
        private RepositoryItemLookUpEdit lupShift;
        private RepositoryItemLookUpEdit repositoryItemLookUpEdit10;
        private GridColumn gridColumn2;
        private GridColumn colQteNum;
        private GridColumn colJobCharge;
        private GridColumn colJobCompleted;
        private SimpleButton btnSynopsis;
        private LabelControl labelControl36;
        private LookUpEdit xcbCustCategory;
        private BindingSource bsCustCategory;
        private GridColumn colAKA;
        private LabelControl lblCurrent;
        private LabelControl lblCCNum;
        private SimpleButton btnCC;
        private SimpleButton btnMap;
        private RepositoryItemLookUpEdit lupCharges;
        private GridColumn colTitle;

        #endregion

        #region Constructors

        /// <summary>
        /// Leaves intCustID at 0 and CustName null, so Load's mode choice depends only on the
        /// Customer property.
        /// </summary>
        public CRUDCustomer()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Stores the customer ID after the designer controls exist; the ID is not assigned to the
        /// Customer entity here.
        /// </summary>
        public CRUDCustomer(int id)
        {
            InitializeComponent();
            intCustID = id;
        }

        /// <summary>
        /// Same as the id constructor, and also keeps a name that Load writes into the company box
        /// after data binding.
        /// </summary>
        public CRUDCustomer(int id, string name)
        {
            InitializeComponent();
            intCustID = id;
            CustName = name;
        }
        #endregion

        #region Methods

        /// <summary>
        /// Runs in a fixed order: load and bind data, apply the passed name, set button visibility,
        /// enter new or edit mode, then choose the tab. Each later step reads state that the
        /// earlier steps leave behind.
        /// </summary>
        private void CRUDCustomer_Load(object sender, EventArgs e)
        {
            // Runs before binding, and the name override follows both, so the constructor's name
            // replaces any text the binding placed in txtCompany.
            RefreshData();
            BindDataToControls();
            // A null, empty or whitespace-only name is skipped, leaving whatever company text
            // binding produced.
            if (!String.IsNullOrWhiteSpace(CustName))
            {
                txtCompany.Text = CustName;
            }

            // Each button is set to Always or Never, never left at its designer value, so
            // reopening the form always reflects the permissions at that moment.
            if (NorlaVio.BusinessLogicLayer.Employees.Authorise(NorlaVio.BusinessLogicLayer.GlobalVars.gcEffectivePermissions, Constants.Permissions.AddReferenceData))
            {
                btnNew.Visibility = BarItemVisibility.Always;
            }
            else
            {
                btnNew.Visibility = BarItemVisibility.Never;
            }

            // Checks the same AddReferenceData permission as btnNew, so New and Edit are always
            // shown or hidden together.
            if (NorlaVio.BusinessLogicLayer.Employees.Authorise(NorlaVio.BusinessLogicLayer.GlobalVars.gcEffectivePermissions, Constants.Permissions.AddReferenceData))
            {
                btnEdit.Visibility = BarItemVisibility.Always;
            }
            else
            {
                btnEdit.Visibility = BarItemVisibility.Never;
            }

            // Delete depends on the separate DeleteReferenceData permission, so a user with add
            // rights alone sees New and Edit but not Delete.
            if (NorlaVio.BusinessLogicLayer.Employees.Authorise(NorlaVio.BusinessLogicLayer.GlobalVars.gcEffectivePermissions, Constants.Permissions.DeleteReferenceData))
            {
                btnDelete.Visibility = BarItemVisibility.Always;
            }
            else
            {
                btnDelete.Visibility = BarItemVisibility.Never;
            }

            // An ID of 0 counts as a new record. Because the Customer getter creates a blank
            // entity when none was assigned, a form opened with no Customer set takes this branch.
            if (Customer.ID == 0)
            {
                //new mode
                boolNew = true;
                // New mode starts with both flags true, and the form passes false to LockControls.
                boolEditMode = true;
                LockControls(false);
                chkActive.Checked = true; // Make the default Active
            }
            else
            {
                // The audit text joins a fixed prefix with the record's MainName; a customer named
                // Acme gives "Open CRUD Customer: Acme".
                NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("Open CRUD Customer: " + Customer.MainName);
                // Existing records open with boolEditMode false; only the new-record branch sets
                // it to true.
                boolEditMode = false;

                // These checks run only for existing customers, because a new record has no saved
                // contact details to examine yet.
                CheckEmailStatus();
                CheckSMSStatus();
                // Trimming means a URL made only of spaces does not enable the button.
                if (txtWebURL.Text.Trim() != String.Empty)
                {
                    btnWebURL.Enabled = true;
                }

                // Card details are fetched only on the existing-record path; new customers skip
                // this call.
                GetCCDetails();
            }

            //Set active tabPage to as specified in preferences
            string p = BusinessLogicLayer.Customer_Prefs.GetField(BusinessEntities.Constants.Customer_PrefsFields.DefaultTab).ToString();
            // The preference value is converted to a string and handed to
            // UIUtils.GetTabPageByName, and the page it returns becomes the selected one. This
            // runs last, after the mode setup, for both new and existing customers.
            xTabCustomers.SelectedTabPage = UIUtils.GetTabPageByName(xTabCustomers, p);
        }

        #endregion
    }
}
