/*
 * Declares the state and controls of the application's main DevExpress window, an XtraForm that
 * holds a system settings record and a preferences record with their binding sources, a few public
 * flags, and the bar manager, menus, toolbar, status bar and navigation bar items stored as
 * fields. Both constructors build the controls with InitializeComponent before writing any field,
 * then record in useParams which constructor was used. The parameterless constructor also puts a
 * fresh instance into automaticUpdater after the controls exist. Dispose releases the components
 * container only on an explicit dispose, then hands off to the base form.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using NorlaVio.BusinessEntities;
// ReSharper disable All
namespace NorlaVio
{
    public partial class NorlaVioMain : DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// Each of these five constants holds its own name as its string value, so CU equals "CU",
        /// LM equals "LM" and so on. Because they are const, the compiler copies the literal into
        /// every place in this class that uses them, and changing a value here changes every such
        /// comparison at once.
        /// </summary>
        const string CU = "CU";
        const string LM = "LM";
        const string CR = "CR";
        const string UR = "UR";
        const string CC = "CC";

        #region declarations
        /// <summary>
        /// Record of system settings, held alongside bsNorlaVioSys. Its binding source needs this
        /// object assigned before bound values mean anything.
        /// </summary>
        NorlaVio_Sy NorlaVioSys;
        /// <summary>
        /// Preferences record, paired with bsNorlaVioPrefs.
        /// </summary>
        NorlaVio_Pref NorlaVioPrefs;
        /// <summary>
        /// Communications preferences record, declared next to the system and preference records.
        /// Neither constructor assigns it directly, so it holds null until some member sets it, and
        /// code that reads it first must allow for null.
        /// </summary>
        Comms_Pref CommsPrefs;

        /// <summary>
        /// Public flag that starts as false, the bool default. No constructor writes it, so it
        /// reads false until a caller or another member of the form changes it.
        /// </summary>
        public bool lSuccess;
        /// <summary>
        /// Set by both constructors: new NorlaVioMain() leaves it false, and new NorlaVioMain(true)
        /// makes it true. Code that behaves differently when the form was opened with parameters
        /// can read this after construction.
        /// </summary>
        public bool useParams;
        /// <summary>
        /// Public formula text that starts as null, because neither constructor assigns it; a
        /// reader that calls string methods on it must check for null first.
        /// </summary>
        public String strFormula;
        /// <summary>
        /// A UserLookAndFeel reference kept apart from the defaultLookAndFeel component declared
        /// further down. No constructor sets it, so it is null until assigned.
        /// </summary>
        public DevExpress.LookAndFeel.UserLookAndFeel defaultLF;

        /// <summary>
        /// Private string that no constructor writes, so it is null until another member of the
        /// form sets it.
        /// </summary>
        string regkey;
        /// <summary>
        /// The BarManager owns every bar and bar item in the form; an item only shows in a bar or
        /// sub-menu that belongs to the same manager.
        /// </summary>
        private DevExpress.XtraBars.BarManager barMainManager;
        /// <summary>
        /// The four dock controls form the top, bottom, left and right edges of the form where the
        /// manager's bars are docked; a bar docked to an edge is drawn inside the matching dock
        /// control.
        /// </summary>
        private DevExpress.XtraBars.BarDockControl barDockControlTop;
        private DevExpress.XtraBars.BarDockControl barDockControlBottom;
        private DevExpress.XtraBars.BarDockControl barDockControlLeft;
        private DevExpress.XtraBars.BarDockControl barDockControlRight;
        /// <summary>
        /// One of three Bar objects under barMainManager, together with barMainToolBar and
        /// StatusBar; each Bar is a separate strip that can be docked to any of the four edges.
        /// </summary>
        private DevExpress.XtraBars.Bar barMainMenu;
        /// <summary>
        /// A BarSubItem opens a drop-down that lists links to other items, while a BarButtonItem
        /// raises ItemClick when chosen. The mnu and barSubItem fields of the first type act as
        /// menus, and the button fields are the commands placed inside them or on the toolbar.
        /// </summary>
        private DevExpress.XtraBars.BarSubItem mnuCustomers;
        private DevExpress.XtraBars.BarButtonItem mnuBrowseCustomers;
        private DevExpress.XtraBars.BarButtonItem mnuAddCustomer;
        private DevExpress.XtraBars.Bar barMainToolBar;
        private DevExpress.XtraBars.BarButtonItem btnBrowseCustomers;
        private DevExpress.XtraBars.Bar StatusBar;
        /// <summary>
        /// BarStaticItem shows text on a bar but is not a command; StatusCopyright, StatusUser,
        /// barRego and barDatabase are all static items, so their captions must be written from
        /// code to change what the status bar shows.
        /// </summary>
        private DevExpress.XtraBars.BarStaticItem StatusCopyright;
        private DevExpress.XtraBars.BarStaticItem StatusUser;
        private DevExpress.XtraBars.BarStaticItem barRego;
        /// <summary>
        /// The NavBarControl holds NavBarGroup sections that expand and collapse, each listing
        /// NavBarItem links. A NavBarItem raises its own LinkClicked event, so the navigation side
        /// panel and the menu items are separate controls even where two of them share a name.
        /// </summary>
        private DevExpress.XtraNavBar.NavBarControl navMain;
        private DevExpress.XtraNavBar.NavBarGroup navGrpCustomers;
        private DevExpress.XtraNavBar.NavBarGroup navGrpEquipment;
        private DevExpress.XtraNavBar.NavBarGroup navGrpJobs;
        private DevExpress.XtraNavBar.NavBarGroup navGrpScheduling;
        private DevExpress.XtraNavBar.NavBarGroup navGrpPhones;
        private DevExpress.XtraNavBar.NavBarItem navItemBrowseCustomers;
        private DevExpress.XtraNavBar.NavBarItem navItemAddCustomer;
        private DevExpress.XtraNavBar.NavBarItem navItemBrowseEquip;
        private DevExpress.XtraNavBar.NavBarItem navItemAddEquip;
        private DevExpress.XtraNavBar.NavBarItem navItemBrowseWorkOrders;
        private DevExpress.XtraNavBar.NavBarItem navItemAddWorkOrder;
        private DevExpress.XtraNavBar.NavBarItem navItemScheduler;
        private DevExpress.XtraNavBar.NavBarItem navItemBrowsePhones;
        private DevExpress.XtraNavBar.NavBarItem navItemAddPhone;
        private DevExpress.XtraBars.BarButtonItem btnExit;
        private DevExpress.XtraNavBar.NavBarGroup navGrpDocs;
        private DevExpress.XtraNavBar.NavBarItem navItemBrowseInvoices;
        private DevExpress.XtraNavBar.NavBarItem navItemBrowseReceipts;
        private DevExpress.XtraNavBar.NavBarItem navItemBrowseDocs;
        private DevExpress.XtraNavBar.NavBarItem navItemAddDoc;
        private DevExpress.XtraNavBar.NavBarItem navItemAddInvoice;
        private DevExpress.XtraNavBar.NavBarItem navItemAddReceipt;
        private DevExpress.XtraBars.BarButtonItem btnEquipment;
        private DevExpress.XtraBars.BarButtonItem btnWorkOrders;
        private DevExpress.XtraBars.BarButtonItem btnScheduler;
        private DevExpress.XtraBars.BarSubItem mnuEquipment;
        private DevExpress.XtraBars.BarButtonItem btnNewEquipment;
        private DevExpress.XtraBars.BarSubItem mnuJobs;
        private DevExpress.XtraBars.BarSubItem mnuParts;
        private DevExpress.XtraBars.BarSubItem mnuScheduling;
        private DevExpress.XtraBars.BarSubItem mnuReports;
        private DevExpress.XtraBars.BarSubItem Shifts;
        private DevExpress.XtraBars.BarSubItem mnuHelp;
        private DevExpress.XtraBars.BarButtonItem mnuBrowseEquipment;
        private DevExpress.XtraBars.BarButtonItem mnuBrowseWorkOrders;
        private DevExpress.XtraBars.BarButtonItem mnuAddNewWorkOrder;
        private DevExpress.XtraBars.BarSubItem barSubItem1;
        private DevExpress.XtraBars.BarSubItem mnuAdmin;
        private DevExpress.XtraBars.BarButtonItem mnuPrefs;
        private DevExpress.XtraBars.BarButtonItem mnuCustomerTypes;
        private DevExpress.XtraBars.BarButtonItem mnuMarketTypes;
        private DevExpress.XtraBars.BarButtonItem mnuEquipTypes;
        private DevExpress.XtraBars.BarButtonItem mnuJobCauses;
        private DevExpress.XtraBars.BarButtonItem mnuJobPriorities;
        private DevExpress.XtraBars.BarButtonItem mnuJobStatusCodes;
        private DevExpress.XtraBars.BarButtonItem mnuJobTypes;
        private DevExpress.XtraBars.BarButtonItem mnuEmployees2;
        private DevExpress.XtraBars.BarButtonItem mnuEmployeeGroups;
        private DevExpress.XtraBars.BarButtonItem mnuEmployeeTypes;
        private DevExpress.XtraBars.BarButtonItem mnuDepartments;
        private DevExpress.XtraBars.BarButtonItem mnuLocations;
        private DevExpress.XtraBars.BarButtonItem mnuCouriers;
        private DevExpress.XtraBars.BarButtonItem mnuNorlaVioHelp;
        private DevExpress.XtraBars.BarButtonItem mnuNorlaVioWeb;
        private DevExpress.XtraBars.BarButtonItem mnuAbout;
        private DevExpress.XtraBars.BarButtonItem mnuBrowseReceipts;
        private DevExpress.XtraBars.BarButtonItem mnuRaiseInvoice;
        private DevExpress.XtraBars.BarButtonItem mnuRaiseReceipt;
        private DevExpress.XtraBars.BarButtonItem mnuScheduler;
        private DevExpress.XtraBars.BarSubItem barSubItem2;
        private DevExpress.XtraBars.BarSubItem barSubItem4;
        private DevExpress.XtraBars.BarSubItem barSubItem5;
        private DevExpress.XtraBars.BarSubItem barSubItem6;
        private DevExpress.XtraBars.BarSubItem barSubItem7;
        private DevExpress.XtraBars.BarSubItem barSubItem8;
        private DevExpress.XtraBars.BarSubItem barSubItem10;
        private DevExpress.XtraBars.BarButtonItem mnuFuelUsage;
        private DevExpress.XtraBars.BarButtonItem mnuFuelTransactions;
        private DevExpress.XtraBars.BarButtonItem mnuPhoneCallListing;
        private DevExpress.XtraBars.BarButtonItem barButtonItem10;
        private DevExpress.XtraBars.BarButtonItem barButtonItem11;
        private DevExpress.XtraBars.BarButtonItem barButtonItem12;
        private DevExpress.XtraBars.BarButtonItem barButtonItem13;
        private DevExpress.XtraBars.BarButtonItem mnuOutstandingInvoices;
        private DevExpress.XtraBars.BarButtonItem barButtonItem15;
        private DevExpress.XtraBars.BarButtonItem mnuOutstandingJobs;
        private DevExpress.XtraBars.BarButtonItem mnuAuditLog;
        /// <summary>
        /// A DefaultLookAndFeel component sets the skin used by every DevExpress control that
        /// follows the default look and feel, so changing its skin name changes the whole form and
        /// the windows it opens.
        /// </summary>
        private DevExpress.LookAndFeel.DefaultLookAndFeel defaultLookAndFeel;
        private DevExpress.XtraBars.BarButtonItem mnuTaskStatusCodes;
        private DevExpress.XtraBars.BarSubItem mnuRptSafety;
        private DevExpress.XtraBars.BarButtonItem mnuEquipCategories;
        private DevExpress.XtraBars.BarButtonItem mnuBrowseStockItem;
        private DevExpress.XtraBars.BarButtonItem mnuAddStockItem;
        private DevExpress.XtraBars.BarSubItem mnuWindows;
        private DevExpress.XtraBars.BarButtonItem mnuCascade;
        private DevExpress.XtraBars.BarButtonItem mnuTileHorizontal;
        private DevExpress.XtraBars.BarButtonItem mnuTileVertical;
        /// <summary>
        /// A BarMdiChildrenListItem builds its list of open MDI child windows at run time, so the
        /// Windows menu stays current without code adding or removing entries.
        /// </summary>
        private DevExpress.XtraBars.BarMdiChildrenListItem mnuMdiChildrenList;
        /// <summary>
        /// Repository items hold editor settings that in-place editors use; a BarEditItem such as
        /// mnuSkin draws and edits its value through one of them, so these combo boxes carry the
        /// choices shown in bar editors.
        /// </summary>
        private DevExpress.XtraEditors.Repository.RepositoryItemComboBox repositoryItemComboBox1;
        private DevExpress.XtraEditors.Repository.RepositoryItemComboBox repositoryItemComboBox2;
        /// <summary>
        /// A BarEditItem puts an editor on a bar instead of a button; its EditValue holds the
        /// current selection, and changing that value raises EditValueChanged.
        /// </summary>
        private DevExpress.XtraBars.BarEditItem mnuSkin;
        private DevExpress.XtraEditors.Repository.RepositoryItemComboBox repositoryItemComboBox3;
        private DevExpress.XtraBars.BarButtonItem mnuJobsByLocation;
        private DevExpress.XtraBars.BarButtonItem mnuWOxEmployee;
        private DevExpress.XtraBars.BarButtonItem mnuWORegister;
        private DevExpress.XtraBars.BarButtonItem mnuWOxCustomer;
        private DevExpress.XtraBars.BarButtonItem mnuWOxDept;
        private DevExpress.XtraBars.BarButtonItem mnuWOxStatus;
        /// <summary>
        /// A BindingSource sits between bound controls and the record they show; assigning a new
        /// DataSource rebinds every control attached to it in one step. bsNorlaVioPrefs plays the
        /// same part for the preferences record.
        /// </summary>
        private System.Windows.Forms.BindingSource bsNorlaVioSys;
        private System.Windows.Forms.BindingSource bsNorlaVioPrefs;
        /// <summary>
        /// Another static status item, which displays text only and is not a clickable command.
        /// </summary>
        private DevExpress.XtraBars.BarStaticItem barDatabase;
        private DevExpress.XtraBars.BarButtonItem btnImport;
        private DevExpress.XtraNavBar.NavBarItem navItemBrowseQuotes;
        private DevExpress.XtraNavBar.NavBarItem navBItemAddQuote;
        private DevExpress.XtraBars.BarButtonItem btnShowNavBar;
        private DevExpress.XtraBars.BarButtonItem btnMenuExit;
        private DevExpress.XtraBars.BarButtonItem btnVehicles;
        private DevExpress.XtraBars.BarButtonItem btnVehicleTypes;
        private DevExpress.XtraNavBar.NavBarItem navItemBrowseContacts;
        private DevExpress.XtraBars.BarButtonItem mnuSuppliers;
        private DevExpress.XtraBars.BarButtonItem mnuPurchaseOrders;
        private DevExpress.XtraBars.BarButtonItem mnuTemplates;
        private DevExpress.XtraBars.BarButtonItem mnuEquipServices;
        private DevExpress.XtraBars.BarButtonItem btnNewPO;
        private DevExpress.XtraBars.BarSubItem mnuOperations;
        private DevExpress.XtraBars.BarButtonItem mnuBrowsePreStarts;
        private DevExpress.XtraBars.BarButtonItem mnuAddPreStart;
        private DevExpress.XtraBars.BarButtonItem mnuBrowseTimesheets;
        private DevExpress.XtraBars.BarButtonItem mnuAddTimesheet;
        private DevExpress.XtraBars.BarButtonItem btnBrowsePO;
        private DevExpress.XtraNavBar.NavBarGroup navGrpProjects;
        private DevExpress.XtraNavBar.NavBarItem navItemBrowseProjects;
        private DevExpress.XtraNavBar.NavBarItem navItemNewProject;
        private DevExpress.XtraNavBar.NavBarGroup navGrpStockControl;
        private DevExpress.XtraNavBar.NavBarItem navItemBrowseStock;
        private DevExpress.XtraNavBar.NavBarItem navItemNewStock;
        private DevExpress.XtraNavBar.NavBarItem navItemBrowsePOs;
        private DevExpress.XtraNavBar.NavBarItem navItemNewPO;
        private DevExpress.XtraBars.BarSubItem mnuProjects;
        private DevExpress.XtraBars.BarButtonItem mnuBrowseProjects;
        private DevExpress.XtraBars.BarButtonItem mnuAddNewProject;
        private DevExpress.XtraBars.BarButtonItem barButtonItem1;
        private DevExpress.XtraBars.BarButtonItem mnuDocCategories;
        private DevExpress.XtraBars.BarButtonItem mnuDocTypes;
        private DevExpress.XtraBars.BarButtonItem mnuLayouts;
        private DevExpress.XtraBars.BarButtonItem btnHelp;
        private DevExpress.XtraBars.BarButtonItem btnProjects;
        private DevExpress.XtraBars.BarButtonItem btnStockControl;
        private DevExpress.XtraBars.BarButtonItem btnDocs;
        private DevExpress.XtraNavBar.NavBarItem navBarSuppliers;
        private DevExpress.XtraNavBar.NavBarItem navBarItem1;
        private DevExpress.XtraNavBar.NavBarItem navBarItem2;
        private DevExpress.XtraBars.BarButtonItem mnuProjectStatus;
        private DevExpress.XtraBars.BarButtonItem mnuProjectTypes;
        private DevExpress.XtraBars.BarButtonItem mnuChargeTypes;
        private DevExpress.XtraBars.BarButtonItem mnuSupplierInvoices;
        private DevExpress.XtraBars.BarButtonItem mnuEmployeeAllowances;
        private DevExpress.XtraBars.BarButtonItem mnuGL;
        private DevExpress.XtraBars.BarButtonItem mnuEquipStatus;
        private DevExpress.XtraBars.BarButtonItem mnuGroups;
        private DevExpress.XtraBars.BarSubItem barSubItem16;
        private DevExpress.XtraBars.BarSubItem barSubItem14;
        private DevExpress.XtraBars.BarSubItem mnuEmployeeItems;
        private DevExpress.XtraBars.BarSubItem barSubItem13;
        private DevExpress.XtraBars.BarSubItem barSubItem12;
        private DevExpress.XtraBars.BarButtonItem mnuLicenses;
        private DevExpress.XtraBars.BarButtonItem mnuMaterials;
        private DevExpress.XtraBars.BarButtonItem mnuPreStartIssues;
        private DevExpress.XtraBars.BarButtonItem mnuSatisfactions;
        private DevExpress.XtraBars.BarButtonItem mnuShifts;
        private DevExpress.XtraBars.BarButtonItem mnuTips;
        private DevExpress.XtraBars.BarButtonItem muPermissions;
        private DevExpress.XtraBars.BarButtonItem mnuUoM;
        private DevExpress.XtraNavBar.NavBarItem navProjectSchedule;
        private DevExpress.XtraBars.BarSubItem barSubItem17;
        private DevExpress.XtraBars.BarButtonItem mnuPreStartIssue;
        private DevExpress.XtraBars.BarButtonItem mnuCrews;
        private DevExpress.XtraBars.BarButtonItem mnuEquipCertifications;
        private DevExpress.XtraBars.BarButtonItem mnuTraining;
        private DevExpress.XtraBars.BarSubItem mnuControlProjects;
        private DevExpress.XtraBars.BarButtonItem mnuVehicleHoursVariance;
        private DevExpress.XtraNavBar.NavBarGroup navGrpEmployees;
        private DevExpress.XtraNavBar.NavBarItem navBrowseEmployees;
        private DevExpress.XtraNavBar.NavBarItem navNewEmployee;
        private DevExpress.XtraBars.BarButtonItem btnBackup;
        private DevExpress.XtraBars.BarButtonItem mnuStockTypes;
        private DevExpress.XtraBars.BarButtonItem mnuCheckUpdates;
        private DevExpress.XtraBars.BarSubItem mnuProjectReports;
        private DevExpress.XtraBars.BarButtonItem mnuProjectRegister;
        private DevExpress.XtraBars.BarButtonItem mnuProjectCMS;
        private DevExpress.XtraBars.BarButtonItem mnuJackRegister;
        private DevExpress.XtraBars.BarButtonItem mnuRimRegister;
        private DevExpress.XtraBars.BarButtonItem mnuHydraulicRegister;
        private DevExpress.XtraBars.BarButtonItem mnuLadderRegister;
        private DevExpress.XtraBars.BarButtonItem mnuSpacesRegister;
        private DevExpress.XtraBars.BarButtonItem mnuPressureRegister;
        private DevExpress.XtraBars.BarButtonItem mnuElectricalRegister;
        private DevExpress.XtraBars.BarButtonItem mnuWHRegister;
        private DevExpress.XtraBars.BarButtonItem mnuVehicleHeightsRegister;
        private DevExpress.XtraBars.BarButtonItem mnuFRCSRegister;
        private DevExpress.XtraBars.BarSubItem barSubItem19;
        private DevExpress.XtraBars.BarButtonItem btnPreStartVehicleSummary;
        private DevExpress.XtraBars.BarButtonItem barButtonItem4;
        private DevExpress.XtraBars.BarSubItem mnuEmployees;
        private DevExpress.XtraBars.BarButtonItem mnuBrowseEmployees;
        private DevExpress.XtraBars.BarButtonItem mnuAddEmployee;
        private DevExpress.XtraBars.BarButtonItem mnuBrowseLicenses;
        private DevExpress.XtraBars.BarButtonItem mnuBrowseTraining;
        private DevExpress.XtraBars.BarSubItem mnuEmployeeReports;
        private DevExpress.XtraBars.BarButtonItem mnuEmployeeRegister;
        private DevExpress.XtraBars.BarButtonItem mnuEmployeeCertifications;
        private DevExpress.XtraBars.BarButtonItem mnuEmployeeLicenses;
        private DevExpress.XtraBars.BarSubItem mnuEquipReports;
        private DevExpress.XtraBars.BarButtonItem btnEmployees;
        private DevExpress.XtraBars.BarButtonItem barButtonItem5;
        private DevExpress.XtraBars.BarButtonItem btnControlHazards;
        private DevExpress.XtraBars.BarButtonItem btnMSDS;
        private DevExpress.XtraBars.BarButtonItem btnSOPs;
        private DevExpress.XtraBars.BarButtonItem btnEquipCertifications;
        private DevExpress.XtraBars.BarSubItem mnuSubSafety;
        private DevExpress.XtraBars.BarSubItem barSubItem22;
        private DevExpress.XtraBars.BarButtonItem mnuCertifications;
        private DevExpress.XtraBars.BarSubItem mnuStockControl;
        private DevExpress.XtraBars.BarButtonItem mnuSkillsMatrix;
        private DevExpress.XtraBars.BarButtonItem btnCreateCMS;
        private DevExpress.XtraBars.BarButtonItem btnRoles;
        private DevExpress.XtraBars.BarButtonItem mnuProjScheduler;
        private DevExpress.XtraBars.BarButtonItem mnuProductCategories;
        private DevExpress.XtraBars.BarButtonItem mnuBrowseParts;
        private DevExpress.XtraBars.BarButtonItem mnuEmployeeChargeRates;
        private DevExpress.XtraBars.BarButtonItem mnuEquipmentChargeRates;
        private DevExpress.XtraBars.BarSubItem barSubItem23;
        private DevExpress.XtraBars.BarButtonItem btnViewRosterSchedule;
        private DevExpress.XtraBars.BarButtonItem btnAddRoster;
        private DevExpress.XtraBars.BarButtonItem btnAssignRoster;
        private DevExpress.XtraBars.BarButtonItem btnListIndividualRoster;
        private DevExpress.XtraNavBar.NavBarItem navRoster;
        private DevExpress.XtraNavBar.NavBarItem navAccommodation;
        private DevExpress.XtraBars.BarButtonItem mnuSupplierTypes;
        private DevExpress.XtraBars.BarButtonItem mnuDocGroups;
        private DevExpress.XtraBars.BarButtonItem mnuGlobalProjRegister;
        private DevExpress.XtraBars.BarSubItem mnuControlOps;
        private DevExpress.XtraBars.BarButtonItem mnuSites;
        private DevExpress.XtraBars.BarButtonItem mnuSuppliersControl;
        private DevExpress.XtraNavBar.NavBarGroup navGrpRosters;
        private DevExpress.XtraBars.BarButtonItem btnNotifications;
        private DevExpress.XtraBars.BarButtonItem mnuReturnApproval;
        private DevExpress.XtraBars.BarButtonItem mnuReturnApprovals;
        private DevExpress.XtraBars.BarButtonItem btnTimesheets;
        private DevExpress.XtraBars.BarButtonItem btnPrestarts;
        private DevExpress.XtraBars.BarButtonItem mnuCrewTypes;
        private DevExpress.XtraBars.BarButtonItem mnuProjectChargeRates;
        private DevExpress.XtraNavBar.NavBarItem navAllBookings;
        private DevExpress.XtraBars.BarButtonItem btnBusinessRules;
        private DevExpress.XtraBars.BarButtonItem btnChargeGroups;
        private DevExpress.XtraBars.BarSubItem barSubItem21;
        private DevExpress.XtraBars.BarButtonItem btnJobChargeRates;
        private DevExpress.XtraBars.BarButtonItem mnuRawPrint;
        private DevExpress.XtraBars.BarButtonItem mnuOpMeterReadings;
        private DevExpress.XtraBars.BarButtonItem mnuCustomerRegister;
        private DevExpress.XtraBars.BarButtonItem mnuVehicleRegister;
        private DevExpress.XtraBars.BarSubItem mnuPeopleReports;
        private DevExpress.XtraBars.BarButtonItem mnuAnnualLeave;
        private DevExpress.XtraBars.BarButtonItem mnuApprovedParts;
        private DevExpress.XtraBars.BarSubItem barSubItem26;
        private DevExpress.XtraBars.BarButtonItem mnuAltParts;
        private DevExpress.XtraBars.BarButtonItem mnuStockAvailability;
        private DevExpress.XtraBars.BarButtonItem mnuBrowseTimesheetActivities;
        private DevExpress.XtraBars.BarButtonItem mnuJobCategories;
        private DevExpress.XtraBars.BarSubItem mnuSafety;
        private DevExpress.XtraBars.BarButtonItem mnuRiskCalc;
        private DevExpress.XtraBars.BarButtonItem mnuBrowseRisks;
        private DevExpress.XtraBars.BarButtonItem mnuAssetPMSummary;
        private DevExpress.XtraBars.BarButtonItem mnuStockStores;
        private DevExpress.XtraBars.BarButtonItem mnuBrowseStockTransfers;
        private DevExpress.XtraBars.BarButtonItem mnuTimesWorked;
        private DevExpress.XtraBars.BarSubItem mnuControlCertifs;
        private DevExpress.XtraBars.BarButtonItem mnuCertGroups;
        private DevExpress.XtraBars.BarButtonItem mnuCertTypes;
        private DevExpress.XtraBars.BarButtonItem mnuCertCategories;
        private DevExpress.XtraBars.BarButtonItem btnCertifications;
        private DevExpress.XtraBars.BarButtonItem mnuDashboard;
        private DevExpress.XtraBars.BarButtonItem mnuDashboardViewer;
        private DevExpress.XtraBars.BarSubItem mnuSubCertifications;
        private DevExpress.XtraBars.BarButtonItem mnuUpdateAssetCerts;
        private DevExpress.XtraBars.BarSubItem mnuSubLicenses;
        private DevExpress.XtraBars.BarButtonItem mnuUpdatePeopleLics;
        private DevExpress.XtraBars.BarButtonItem mnuBrowseFuelTrans;
        private DevExpress.XtraBars.BarButtonItem mnuAddFuelTrans;
        private DevExpress.XtraBars.BarButtonItem mnuCollectSNMPData;
        /// <summary>
        /// Two separate AutomaticUpdater fields share this type. Only automaticUpdater, not
        /// automaticUpdater1, is written by the parameterless constructor, so the two can refer to
        /// different instances after construction.
        /// </summary>
        private wyDay.Controls.AutomaticUpdater automaticUpdater1;
        private DevExpress.XtraBars.BarButtonItem mnuIncidents;
        private DevExpress.XtraBars.BarButtonItem mnuIncidentTypes;
        private DevExpress.XtraBars.BarButtonItem mnuIncidentCategories;
        private DevExpress.XtraBars.BarButtonItem mnuIncidentStatus;
        /// <summary>
        /// After new NorlaVioMain() this field holds the instance created in that constructor;
        /// after new NorlaVioMain(true) it holds whatever value it had when InitializeComponent
        /// returned.
        /// </summary>
        private wyDay.Controls.AutomaticUpdater automaticUpdater;
        private DevExpress.XtraBars.BarButtonItem mnuInjuryTypes;
        private DevExpress.XtraBars.BarButtonItem mnuInjuryResponses;
        private DevExpress.XtraBars.BarButtonItem mnuBodyParts;
        private DevExpress.XtraBars.BarButtonItem mnuDamageTypes;
        private DevExpress.XtraBars.BarButtonItem mnuDamageResponses;
        /// <summary>
        /// PictureEdit shows an image in the form; repositoryItemPictureEdit1 holds picture editor
        /// settings that an in-place editor, such as a bar edit item, can use.
        /// </summary>
        private DevExpress.XtraEditors.PictureEdit picLogo;
        private DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit repositoryItemPictureEdit1;
        private DevExpress.XtraBars.BarButtonItem mnuTesting;
        private DevExpress.XtraBars.BarButtonItem mnuFailureCodes;
        private DevExpress.XtraBars.BarButtonItem btnBrowsePOItems;
        private DevExpress.XtraBars.BarButtonItem mnuGLCodes;
        private DevExpress.XtraBars.BarButtonItem mnuJobSources;
        private DevExpress.XtraBars.BarButtonItem btnPhoneCallStatus;
        private DevExpress.XtraBars.BarButtonItem btnPhoneCall;
        private DevExpress.XtraBars.BarSubItem barSubItem3;
        private DevExpress.XtraBars.BarButtonItem btnPayTypes;
        private DevExpress.XtraBars.BarButtonItem btnNewCall;
        private DevExpress.XtraBars.BarButtonItem btnBrowseCalls;
        private DevExpress.XtraBars.BarSubItem barSubItem9;
        private DevExpress.XtraBars.BarButtonItem btnCustomerSiteConditions;
        private DevExpress.XtraBars.BarSubItem mnuQuote;
        private DevExpress.XtraBars.BarButtonItem btnAddQuote;
        private DevExpress.XtraBars.BarButtonItem btnBrowseQuotes;
        private DevExpress.XtraBars.BarButtonItem btnQuotes;
        private DevExpress.XtraBars.BarButtonItem btnCustomerCategories;
        private DevExpress.XtraBars.BarButtonItem mnuPhonePriorities;
        private DevExpress.XtraBars.BarButtonItem mnuBrowseContacts;
        private DevExpress.XtraBars.BarButtonItem mnuQuoteStatus;
        private DevExpress.XtraBars.BarButtonItem mnuBrowseTasks;
        private DevExpress.XtraBars.BarButtonItem mnuAddTask;
        private DevExpress.XtraBars.BarSubItem mnuControlTasks;
        private DevExpress.XtraBars.BarButtonItem mnuTaskStatus;
        private DevExpress.XtraBars.BarButtonItem mnuTaskType;
        private DevExpress.XtraBars.BarButtonItem mnuProjectTasks;
        private DevExpress.XtraBars.BarButtonItem mnuAddProjectTask;
        private DevExpress.XtraBars.BarButtonItem btnSMS;
        private DevExpress.XtraBars.BarButtonItem btnToDo;
        private DevExpress.XtraBars.BarButtonItem mnuBrowseJobTasks;
        private DevExpress.XtraBars.BarButtonItem mnuProjectBillings;
        private DevExpress.XtraBars.BarButtonItem btnControlMSDS;
        private DevExpress.XtraBars.BarButtonItem btnHazards;
        private DevExpress.XtraBars.BarButtonItem mnuAssetScheduler;
        private DevExpress.XtraNavBar.NavBarItem navAssetSchedule;
        private DevExpress.XtraNavBar.NavBarItem navSMS;
        private DevExpress.XtraBars.BarButtonItem btnSafetyHierarchy;
        private DevExpress.XtraBars.BarButtonItem btnCorrectiveActions;
        /// <summary>
        /// Binding source for communications preferences, used alongside the CommsPrefs record the
        /// same way the other two binding sources pair with their records.
        /// </summary>
        private System.Windows.Forms.BindingSource bsCommsPrefs;

        /// <summary>
        /// Container for components that have no visual parent. It is not created in this
        /// declaration, which is why Dispose checks it for null before disposing it.
        /// </summary>
        IContainer components;
        #endregion

        #region events
        /// <summary>
        /// Parameterless constructor: builds the controls, marks the form as opened without
        /// parameters, and gives it a new updater instance.
        /// </summary>
        public NorlaVioMain()
        {
            // Runs before the field writes below, so the updater assigned two lines down is the
            // last value written to automaticUpdater and replaces any value set while the controls
            // were built.
            InitializeComponent();

            // Matches the bool default, so useParams reads false here either way.
            this.useParams = false;
            // Only this constructor runs this line; a form made with NorlaVioMain(bool) keeps
            // whatever automaticUpdater held after its controls were built.
            this.automaticUpdater = new wyDay.Controls.AutomaticUpdater();
        }

        /// <summary>
        /// Builds the same controls as the parameterless constructor and stores isParams in
        /// useParams, but does not create a new automaticUpdater.
        /// </summary>
        public NorlaVioMain(bool isParams)
        {
            InitializeComponent();

            // For example, new NorlaVioMain(false) gives the same useParams value as new
            // NorlaVioMain(), yet it skips the updater assignment.
            this.useParams = isParams;
        }

        /// <summary>
        ///   Clean up any resources being used.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // Two checks: disposing is true only on an explicit Dispose call, not when a finalizer
            // runs, and components may still be null. With Dispose(false), or with a null
            // container, this step is skipped and only the base cleanup below runs.
            if (disposing && (components != null))
            {
                // Disposing the container disposes every component that was added to it, so those
                // components need no separate Dispose calls here.
                components.Dispose();
            }

            // Runs in every case, whether or not the container was disposed, so the base XtraForm
            // always releases its own window handle and child controls.
            base.Dispose(disposing);
        }

        #endregion
    }
}
