/*
 * Creates the main window's menu bar, toolbar, status bar and navigation controls, and wires menu
 * items to their click handlers.
 */
using System.Windows.Forms;

using DevExpress.XtraBars;

namespace NorlaVio
{
    public partial class NorlaVioMain : DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// Configures the bar manager and the first few menus, then calls four further
        /// initialization parts in order.
        /// </summary>
        private void InitializeComponent()
        {
            DevExpress.Utils.SuperToolTip superToolTip1 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem1 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem1 = new DevExpress.Utils.ToolTipItem();
            this.barMainManager = new DevExpress.XtraBars.BarManager();
            this.barMainMenu = new DevExpress.XtraBars.Bar();
            this.mnuAdmin = new DevExpress.XtraBars.BarSubItem();
            this.btnNewCall = new DevExpress.XtraBars.BarButtonItem();
            this.btnBrowseCalls = new DevExpress.XtraBars.BarButtonItem();
            this.mnuGL = new DevExpress.XtraBars.BarButtonItem();
            this.barSubItem10 = new DevExpress.XtraBars.BarSubItem();
            this.mnuOutstandingInvoices = new DevExpress.XtraBars.BarButtonItem();
            this.barButtonItem15 = new DevExpress.XtraBars.BarButtonItem();
            this.barButtonItem12 = new DevExpress.XtraBars.BarButtonItem();
            this.barButtonItem13 = new DevExpress.XtraBars.BarButtonItem();
            this.mnuEquipment = new DevExpress.XtraBars.BarSubItem();
            this.btnNewEquipment = new DevExpress.XtraBars.BarButtonItem();
            this.mnuBrowseEquipment = new DevExpress.XtraBars.BarButtonItem();
            this.mnuApprovedParts = new DevExpress.XtraBars.BarButtonItem();
            this.mnuEquipServices = new DevExpress.XtraBars.BarButtonItem();
            this.mnuSubCertifications = new DevExpress.XtraBars.BarSubItem();
            this.mnuEquipCertifications = new DevExpress.XtraBars.BarButtonItem();
            this.mnuUpdateAssetCerts = new DevExpress.XtraBars.BarButtonItem();
            this.mnuEquipReports = new DevExpress.XtraBars.BarSubItem();
            this.mnuAssetPMSummary = new DevExpress.XtraBars.BarButtonItem();
            this.barSubItem4 = new DevExpress.XtraBars.BarSubItem();
            this.mnuFuelUsage = new DevExpress.XtraBars.BarButtonItem();
            this.mnuFuelTransactions = new DevExpress.XtraBars.BarButtonItem();
            this.mnuVehicleHoursVariance = new DevExpress.XtraBars.BarButtonItem();
            this.btnCreateCMS = new DevExpress.XtraBars.BarButtonItem();
            this.mnuCustomers = new DevExpress.XtraBars.BarSubItem();
            this.mnuAddCustomer = new DevExpress.XtraBars.BarButtonItem();
            this.mnuBrowseCustomers = new DevExpress.XtraBars.BarButtonItem();
            this.mnuBrowseContacts = new DevExpress.XtraBars.BarButtonItem();
            this.barSubItem2 = new DevExpress.XtraBars.BarSubItem();
            this.mnuJobs = new DevExpress.XtraBars.BarSubItem();
            this.mnuAddNewWorkOrder = new DevExpress.XtraBars.BarButtonItem();
            this.mnuBrowseWorkOrders = new DevExpress.XtraBars.BarButtonItem();
            this.mnuBrowseJobTasks = new DevExpress.XtraBars.BarButtonItem();
            this.mnuBrowseParts = new DevExpress.XtraBars.BarButtonItem();
            this.barSubItem5 = new DevExpress.XtraBars.BarSubItem();
            this.barSubItem6 = new DevExpress.XtraBars.BarSubItem();
            this.mnuQuote = new DevExpress.XtraBars.BarSubItem();
            this.btnAddQuote = new DevExpress.XtraBars.BarButtonItem();
            this.btnBrowseQuotes = new DevExpress.XtraBars.BarButtonItem();
            this.mnuOperations = new DevExpress.XtraBars.BarSubItem();
            this.mnuOpMeterReadings = new DevExpress.XtraBars.BarButtonItem();
            this.mnuAddPreStart = new DevExpress.XtraBars.BarButtonItem();
            this.mnuBrowsePreStarts = new DevExpress.XtraBars.BarButtonItem();
            this.mnuAddTimesheet = new DevExpress.XtraBars.BarButtonItem();
            this.mnuBrowseTimesheets = new DevExpress.XtraBars.BarButtonItem();
            this.mnuBrowseTimesheetActivities = new DevExpress.XtraBars.BarButtonItem();
            this.mnuBrowseFuelTrans = new DevExpress.XtraBars.BarButtonItem();
            this.mnuAddFuelTrans = new DevExpress.XtraBars.BarButtonItem();
            this.mnuEmployees = new DevExpress.XtraBars.BarSubItem();
            this.mnuAddEmployee = new DevExpress.XtraBars.BarButtonItem();
            this.mnuBrowseEmployees = new DevExpress.XtraBars.BarButtonItem();
            this.mnuBrowseLicenses = new DevExpress.XtraBars.BarButtonItem();
            this.mnuSubLicenses = new DevExpress.XtraBars.BarSubItem();
            this.mnuUpdatePeopleLics = new DevExpress.XtraBars.BarButtonItem();
            this.mnuBrowseTraining = new DevExpress.XtraBars.BarButtonItem();
            this.mnuSkillsMatrix = new DevExpress.XtraBars.BarButtonItem();
            this.mnuPeopleReports = new DevExpress.XtraBars.BarSubItem();
            this.mnuAnnualLeave = new DevExpress.XtraBars.BarButtonItem();
            this.mnuTimesWorked = new DevExpress.XtraBars.BarButtonItem();
            this.mnuProjects = new DevExpress.XtraBars.BarSubItem();
            this.mnuAddNewProject = new DevExpress.XtraBars.BarButtonItem();
            this.mnuBrowseProjects = new DevExpress.XtraBars.BarButtonItem();
            this.mnuProjectTasks = new DevExpress.XtraBars.BarButtonItem();
            this.mnuAddProjectTask = new DevExpress.XtraBars.BarButtonItem();
            this.mnuProjectReports = new DevExpress.XtraBars.BarSubItem();
            this.mnuProjectRegister = new DevExpress.XtraBars.BarButtonItem();
            this.mnuProjectCMS = new DevExpress.XtraBars.BarButtonItem();
            this.mnuProjectBillings = new DevExpress.XtraBars.BarButtonItem();
            this.mnuGlobalProjRegister = new DevExpress.XtraBars.BarButtonItem();
            this.barButtonItem5 = new DevExpress.XtraBars.BarButtonItem();
            this.mnuJackRegister = new DevExpress.XtraBars.BarButtonItem();
            this.mnuRimRegister = new DevExpress.XtraBars.BarButtonItem();
            this.mnuHydraulicRegister = new DevExpress.XtraBars.BarButtonItem();
            this.mnuLadderRegister = new DevExpress.XtraBars.BarButtonItem();
            this.mnuSpacesRegister = new DevExpress.XtraBars.BarButtonItem();
            this.mnuPressureRegister = new DevExpress.XtraBars.BarButtonItem();
            this.mnuElectricalRegister = new DevExpress.XtraBars.BarButtonItem();
            this.mnuWHRegister = new DevExpress.XtraBars.BarButtonItem();
            this.mnuVehicleHeightsRegister = new DevExpress.XtraBars.BarButtonItem();
            this.mnuFRCSRegister = new DevExpress.XtraBars.BarButtonItem();
            this.mnuSafety = new DevExpress.XtraBars.BarSubItem();
            this.mnuRiskCalc = new DevExpress.XtraBars.BarButtonItem();
            this.mnuBrowseRisks = new DevExpress.XtraBars.BarButtonItem();
            this.mnuIncidents = new DevExpress.XtraBars.BarButtonItem();
            this.mnuParts = new DevExpress.XtraBars.BarSubItem();
            this.mnuAddStockItem = new DevExpress.XtraBars.BarButtonItem();
            this.mnuBrowseStockItem = new DevExpress.XtraBars.BarButtonItem();
            this.mnuBrowseStockTransfers = new DevExpress.XtraBars.BarButtonItem();
            this.btnNewPO = new DevExpress.XtraBars.BarButtonItem();
            this.btnBrowsePO = new DevExpress.XtraBars.BarButtonItem();
            this.btnBrowsePOItems = new DevExpress.XtraBars.BarButtonItem();
            this.mnuSuppliers = new DevExpress.XtraBars.BarButtonItem();
            this.mnuSupplierInvoices = new DevExpress.XtraBars.BarButtonItem();
            this.mnuReturnApproval = new DevExpress.XtraBars.BarButtonItem();
            this.mnuReturnApprovals = new DevExpress.XtraBars.BarButtonItem();
            this.barSubItem26 = new DevExpress.XtraBars.BarSubItem();
            this.mnuAltParts = new DevExpress.XtraBars.BarButtonItem();
            this.mnuStockAvailability = new DevExpress.XtraBars.BarButtonItem();
            this.btnMSDS = new DevExpress.XtraBars.BarButtonItem();
            this.btnHazards = new DevExpress.XtraBars.BarButtonItem();
            this.mnuScheduling = new DevExpress.XtraBars.BarSubItem();
            this.mnuAssetScheduler = new DevExpress.XtraBars.BarButtonItem();
            this.mnuProjScheduler = new DevExpress.XtraBars.BarButtonItem();
            this.mnuScheduler = new DevExpress.XtraBars.BarButtonItem();
            this.barSubItem23 = new DevExpress.XtraBars.BarSubItem();
            this.btnViewRosterSchedule = new DevExpress.XtraBars.BarButtonItem();
            this.btnAddRoster = new DevExpress.XtraBars.BarButtonItem();
            this.btnAssignRoster = new DevExpress.XtraBars.BarButtonItem();
            this.btnListIndividualRoster = new DevExpress.XtraBars.BarButtonItem();
            this.Shifts = new DevExpress.XtraBars.BarSubItem();
            this.barSubItem22 = new DevExpress.XtraBars.BarSubItem();
            this.mnuLayouts = new DevExpress.XtraBars.BarButtonItem();
            this.mnuPrefs = new DevExpress.XtraBars.BarButtonItem();
            this.mnuTips = new DevExpress.XtraBars.BarButtonItem();
            this.muPermissions = new DevExpress.XtraBars.BarButtonItem();
            this.mnuRawPrint = new DevExpress.XtraBars.BarButtonItem();
            this.barSubItem9 = new DevExpress.XtraBars.BarSubItem();
            this.barSubItem3 = new DevExpress.XtraBars.BarSubItem();
            this.btnPayTypes = new DevExpress.XtraBars.BarButtonItem();
            this.barSubItem21 = new DevExpress.XtraBars.BarSubItem();
            this.btnBusinessRules = new DevExpress.XtraBars.BarButtonItem();
            this.btnChargeGroups = new DevExpress.XtraBars.BarButtonItem();
            this.btnJobChargeRates = new DevExpress.XtraBars.BarButtonItem();
            this.mnuProjectChargeRates = new DevExpress.XtraBars.BarButtonItem();
            this.mnuPhonePriorities = new DevExpress.XtraBars.BarButtonItem();
            this.btnPhoneCallStatus = new DevExpress.XtraBars.BarButtonItem();
            this.mnuQuoteStatus = new DevExpress.XtraBars.BarButtonItem();
            this.mnuControlCertifs = new DevExpress.XtraBars.BarSubItem();
            this.btnCertifications = new DevExpress.XtraBars.BarButtonItem();
            this.mnuCertGroups = new DevExpress.XtraBars.BarButtonItem();
            this.mnuCertTypes = new DevExpress.XtraBars.BarButtonItem();
            this.mnuCertCategories = new DevExpress.XtraBars.BarButtonItem();
            this.barSubItem16 = new DevExpress.XtraBars.BarSubItem();
            this.btnCustomerCategories = new DevExpress.XtraBars.BarButtonItem();
            this.mnuCustomerTypes = new DevExpress.XtraBars.BarButtonItem();
            this.mnuMarketTypes = new DevExpress.XtraBars.BarButtonItem();
            this.btnCustomerSiteConditions = new DevExpress.XtraBars.BarButtonItem();
            this.barSubItem14 = new DevExpress.XtraBars.BarSubItem();
            this.mnuDocCategories = new DevExpress.XtraBars.BarButtonItem();
            this.mnuDocTypes = new DevExpress.XtraBars.BarButtonItem();
            this.mnuDocGroups = new DevExpress.XtraBars.BarButtonItem();
            this.mnuEmployeeItems = new DevExpress.XtraBars.BarSubItem();
            this.mnuEmployees2 = new DevExpress.XtraBars.BarButtonItem();
            this.mnuEmployeeAllowances = new DevExpress.XtraBars.BarButtonItem();
            this.mnuEmployeeChargeRates = new DevExpress.XtraBars.BarButtonItem();
            this.mnuCrews = new DevExpress.XtraBars.BarButtonItem();
            this.mnuCrewTypes = new DevExpress.XtraBars.BarButtonItem();
            this.btnRoles = new DevExpress.XtraBars.BarButtonItem();
            this.mnuLicenses = new DevExpress.XtraBars.BarButtonItem();
            this.mnuTraining = new DevExpress.XtraBars.BarButtonItem();
            this.barSubItem13 = new DevExpress.XtraBars.BarSubItem();
            this.mnuEquipCategories = new DevExpress.XtraBars.BarButtonItem();
            this.mnuEquipStatus = new DevExpress.XtraBars.BarButtonItem();
            this.mnuEquipTypes = new DevExpress.XtraBars.BarButtonItem();
            this.mnuTemplates = new DevExpress.XtraBars.BarButtonItem();
            this.mnuPreStartIssues = new DevExpress.XtraBars.BarButtonItem();
            this.btnEquipCertifications = new DevExpress.XtraBars.BarButtonItem();
            this.mnuEquipmentChargeRates = new DevExpress.XtraBars.BarButtonItem();
            this.mnuCollectSNMPData = new DevExpress.XtraBars.BarButtonItem();
            this.mnuSubSafety = new DevExpress.XtraBars.BarSubItem();
            this.mnuCertifications = new DevExpress.XtraBars.BarButtonItem();
            this.btnControlMSDS = new DevExpress.XtraBars.BarButtonItem();
            this.btnControlHazards = new DevExpress.XtraBars.BarButtonItem();
            this.btnSOPs = new DevExpress.XtraBars.BarButtonItem();
            this.mnuIncidentTypes = new DevExpress.XtraBars.BarButtonItem();
            this.mnuIncidentCategories = new DevExpress.XtraBars.BarButtonItem();
            this.mnuIncidentStatus = new DevExpress.XtraBars.BarButtonItem();
            this.mnuInjuryTypes = new DevExpress.XtraBars.BarButtonItem();
            this.mnuInjuryResponses = new DevExpress.XtraBars.BarButtonItem();
            this.mnuBodyParts = new DevExpress.XtraBars.BarButtonItem();
            this.mnuDamageTypes = new DevExpress.XtraBars.BarButtonItem();
            this.mnuDamageResponses = new DevExpress.XtraBars.BarButtonItem();
            this.barSubItem12 = new DevExpress.XtraBars.BarSubItem();
            this.mnuChargeTypes = new DevExpress.XtraBars.BarButtonItem();
            this.mnuJobCategories = new DevExpress.XtraBars.BarButtonItem();
            this.mnuJobCauses = new DevExpress.XtraBars.BarButtonItem();
            this.mnuJobPriorities = new DevExpress.XtraBars.BarButtonItem();
            this.mnuJobSources = new DevExpress.XtraBars.BarButtonItem();
            this.mnuJobStatusCodes = new DevExpress.XtraBars.BarButtonItem();
            this.mnuJobTypes = new DevExpress.XtraBars.BarButtonItem();
            this.mnuFailureCodes = new DevExpress.XtraBars.BarButtonItem();
            this.mnuSatisfactions = new DevExpress.XtraBars.BarButtonItem();
            this.mnuControlOps = new DevExpress.XtraBars.BarSubItem();
            this.mnuDepartments = new DevExpress.XtraBars.BarButtonItem();
            this.mnuGLCodes = new DevExpress.XtraBars.BarButtonItem();
            this.mnuGroups = new DevExpress.XtraBars.BarButtonItem();
            this.mnuLocations = new DevExpress.XtraBars.BarButtonItem();
            this.mnuShifts = new DevExpress.XtraBars.BarButtonItem();
            this.mnuSites = new DevExpress.XtraBars.BarButtonItem();
            this.mnuControlProjects = new DevExpress.XtraBars.BarSubItem();
            this.mnuProjectStatus = new DevExpress.XtraBars.BarButtonItem();
            this.mnuProjectTypes = new DevExpress.XtraBars.BarButtonItem();
            this.mnuStockControl = new DevExpress.XtraBars.BarSubItem();
            this.mnuStockTypes = new DevExpress.XtraBars.BarButtonItem();
            this.mnuProductCategories = new DevExpress.XtraBars.BarButtonItem();
            this.mnuStockStores = new DevExpress.XtraBars.BarButtonItem();
            this.mnuSuppliersControl = new DevExpress.XtraBars.BarButtonItem();
            this.mnuSupplierTypes = new DevExpress.XtraBars.BarButtonItem();
            this.mnuUoM = new DevExpress.XtraBars.BarButtonItem();
            this.mnuControlTasks = new DevExpress.XtraBars.BarSubItem();
            this.mnuTaskStatus = new DevExpress.XtraBars.BarButtonItem();
            this.mnuTaskType = new DevExpress.XtraBars.BarButtonItem();
            this.mnuCouriers = new DevExpress.XtraBars.BarButtonItem();
            this.btnVehicles = new DevExpress.XtraBars.BarButtonItem();
            this.btnVehicleTypes = new DevExpress.XtraBars.BarButtonItem();
            this.btnBackup = new DevExpress.XtraBars.BarButtonItem();
            this.btnImport = new DevExpress.XtraBars.BarButtonItem();
            this.btnNotifications = new DevExpress.XtraBars.BarButtonItem();
            this.mnuAuditLog = new DevExpress.XtraBars.BarButtonItem();
            this.mnuWindows = new DevExpress.XtraBars.BarSubItem();
            this.mnuCascade = new DevExpress.XtraBars.BarButtonItem();
            this.mnuTileHorizontal = new DevExpress.XtraBars.BarButtonItem();
            this.mnuTileVertical = new DevExpress.XtraBars.BarButtonItem();
            this.mnuMdiChildrenList = new DevExpress.XtraBars.BarMdiChildrenListItem();
            this.mnuSkin = new DevExpress.XtraBars.BarEditItem();
            this.repositoryItemComboBox3 = new DevExpress.XtraEditors.Repository.RepositoryItemComboBox();
            this.mnuDashboard = new DevExpress.XtraBars.BarButtonItem();
            this.mnuDashboardViewer = new DevExpress.XtraBars.BarButtonItem();
            this.mnuTesting = new DevExpress.XtraBars.BarButtonItem();
            this.mnuHelp = new DevExpress.XtraBars.BarSubItem();
            this.mnuNorlaVioHelp = new DevExpress.XtraBars.BarButtonItem();
            this.mnuCheckUpdates = new DevExpress.XtraBars.BarButtonItem();
            this.mnuNorlaVioWeb = new DevExpress.XtraBars.BarButtonItem();
            this.mnuAbout = new DevExpress.XtraBars.BarButtonItem();
            this.btnHelp = new DevExpress.XtraBars.BarButtonItem();
            this.btnMenuExit = new DevExpress.XtraBars.BarButtonItem();
            this.barMainToolBar = new DevExpress.XtraBars.Bar();
            this.btnShowNavBar = new DevExpress.XtraBars.BarButtonItem();
            this.btnProjects = new DevExpress.XtraBars.BarButtonItem();
            this.btnBrowseCustomers = new DevExpress.XtraBars.BarButtonItem();
            this.btnEquipment = new DevExpress.XtraBars.BarButtonItem();
            this.btnWorkOrders = new DevExpress.XtraBars.BarButtonItem();
            this.btnQuotes = new DevExpress.XtraBars.BarButtonItem();
            this.btnPrestarts = new DevExpress.XtraBars.BarButtonItem();
            this.btnTimesheets = new DevExpress.XtraBars.BarButtonItem();
            this.btnScheduler = new DevExpress.XtraBars.BarButtonItem();
            this.btnStockControl = new DevExpress.XtraBars.BarButtonItem();
            this.btnEmployees = new DevExpress.XtraBars.BarButtonItem();
            this.btnDocs = new DevExpress.XtraBars.BarButtonItem();
            this.btnPhoneCall = new DevExpress.XtraBars.BarButtonItem();
            this.btnSMS = new DevExpress.XtraBars.BarButtonItem();
            this.btnToDo = new DevExpress.XtraBars.BarButtonItem();
            this.btnExit = new DevExpress.XtraBars.BarButtonItem();
            this.StatusBar = new DevExpress.XtraBars.Bar();
            this.StatusCopyright = new DevExpress.XtraBars.BarStaticItem();
            this.StatusUser = new DevExpress.XtraBars.BarStaticItem();
            this.barRego = new DevExpress.XtraBars.BarStaticItem();
            this.barDatabase = new DevExpress.XtraBars.BarStaticItem();
            this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            this.mnuReports = new DevExpress.XtraBars.BarSubItem();
            this.barSubItem8 = new DevExpress.XtraBars.BarSubItem();
            this.mnuEmployeeTypes = new DevExpress.XtraBars.BarButtonItem();
            this.mnuEmployeeGroups = new DevExpress.XtraBars.BarButtonItem();
            this.barSubItem1 = new DevExpress.XtraBars.BarSubItem();
            this.mnuBrowseReceipts = new DevExpress.XtraBars.BarButtonItem();
            this.mnuRaiseInvoice = new DevExpress.XtraBars.BarButtonItem();
            this.mnuRaiseReceipt = new DevExpress.XtraBars.BarButtonItem();
            this.barSubItem7 = new DevExpress.XtraBars.BarSubItem();
            this.barButtonItem11 = new DevExpress.XtraBars.BarButtonItem();
            this.barButtonItem10 = new DevExpress.XtraBars.BarButtonItem();
            this.mnuPhoneCallListing = new DevExpress.XtraBars.BarButtonItem();
            this.mnuOutstandingJobs = new DevExpress.XtraBars.BarButtonItem();
            this.mnuTaskStatusCodes = new DevExpress.XtraBars.BarButtonItem();
            this.mnuRptSafety = new DevExpress.XtraBars.BarSubItem();
            this.mnuJobsByLocation = new DevExpress.XtraBars.BarButtonItem();
            this.mnuWOxEmployee = new DevExpress.XtraBars.BarButtonItem();
            this.mnuWORegister = new DevExpress.XtraBars.BarButtonItem();
            this.mnuWOxStatus = new DevExpress.XtraBars.BarButtonItem();
            this.mnuWOxDept = new DevExpress.XtraBars.BarButtonItem();
            this.mnuWOxCustomer = new DevExpress.XtraBars.BarButtonItem();
            this.mnuPurchaseOrders = new DevExpress.XtraBars.BarButtonItem();
            this.barButtonItem1 = new DevExpress.XtraBars.BarButtonItem();
            this.mnuMaterials = new DevExpress.XtraBars.BarButtonItem();
            this.barSubItem17 = new DevExpress.XtraBars.BarSubItem();
            this.mnuPreStartIssue = new DevExpress.XtraBars.BarButtonItem();
            this.barSubItem19 = new DevExpress.XtraBars.BarSubItem();
            this.btnPreStartVehicleSummary = new DevExpress.XtraBars.BarButtonItem();
            this.barButtonItem4 = new DevExpress.XtraBars.BarButtonItem();
            this.mnuEmployeeReports = new DevExpress.XtraBars.BarSubItem();
            this.mnuEmployeeLicenses = new DevExpress.XtraBars.BarButtonItem();
            this.mnuEmployeeRegister = new DevExpress.XtraBars.BarButtonItem();
            this.mnuEmployeeCertifications = new DevExpress.XtraBars.BarButtonItem();
            this.mnuCustomerRegister = new DevExpress.XtraBars.BarButtonItem();
            this.mnuVehicleRegister = new DevExpress.XtraBars.BarButtonItem();
            this.mnuBrowseTasks = new DevExpress.XtraBars.BarButtonItem();
            this.mnuAddTask = new DevExpress.XtraBars.BarButtonItem();
            this.repositoryItemComboBox1 = new DevExpress.XtraEditors.Repository.RepositoryItemComboBox();
            this.repositoryItemComboBox2 = new DevExpress.XtraEditors.Repository.RepositoryItemComboBox();
            this.repositoryItemPictureEdit1 = new DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit();
            this.navMain = new DevExpress.XtraNavBar.NavBarControl();
            this.navGrpProjects = new DevExpress.XtraNavBar.NavBarGroup();
            this.navItemBrowseProjects = new DevExpress.XtraNavBar.NavBarItem();
            this.navItemNewProject = new DevExpress.XtraNavBar.NavBarItem();
            this.navGrpCustomers = new DevExpress.XtraNavBar.NavBarGroup();
            this.navItemBrowseCustomers = new DevExpress.XtraNavBar.NavBarItem();
            this.navItemBrowseContacts = new DevExpress.XtraNavBar.NavBarItem();
            this.navItemAddCustomer = new DevExpress.XtraNavBar.NavBarItem();
            this.navGrpEquipment = new DevExpress.XtraNavBar.NavBarGroup();
            this.navItemBrowseEquip = new DevExpress.XtraNavBar.NavBarItem();
            this.navItemAddEquip = new DevExpress.XtraNavBar.NavBarItem();
            this.navGrpJobs = new DevExpress.XtraNavBar.NavBarGroup();
            this.navItemBrowseWorkOrders = new DevExpress.XtraNavBar.NavBarItem();
            this.navItemAddWorkOrder = new DevExpress.XtraNavBar.NavBarItem();
            this.navGrpStockControl = new DevExpress.XtraNavBar.NavBarGroup();
            this.navItemBrowseStock = new DevExpress.XtraNavBar.NavBarItem();
            this.navItemNewStock = new DevExpress.XtraNavBar.NavBarItem();
            this.navItemBrowsePOs = new DevExpress.XtraNavBar.NavBarItem();
            this.navItemNewPO = new DevExpress.XtraNavBar.NavBarItem();
            this.navBarSuppliers = new DevExpress.XtraNavBar.NavBarItem();
            this.navGrpScheduling = new DevExpress.XtraNavBar.NavBarGroup();
            this.navAssetSchedule = new DevExpress.XtraNavBar.NavBarItem();
            this.navProjectSchedule = new DevExpress.XtraNavBar.NavBarItem();
            this.navItemScheduler = new DevExpress.XtraNavBar.NavBarItem();
            this.navGrpPhones = new DevExpress.XtraNavBar.NavBarGroup();
            this.navItemBrowsePhones = new DevExpress.XtraNavBar.NavBarItem();
            this.navItemAddPhone = new DevExpress.XtraNavBar.NavBarItem();
            this.navSMS = new DevExpress.XtraNavBar.NavBarItem();
            this.navGrpDocs = new DevExpress.XtraNavBar.NavBarGroup();
            this.navItemBrowseDocs = new DevExpress.XtraNavBar.NavBarItem();
            this.navItemAddDoc = new DevExpress.XtraNavBar.NavBarItem();
            this.navGrpEmployees = new DevExpress.XtraNavBar.NavBarGroup();
            this.navBrowseEmployees = new DevExpress.XtraNavBar.NavBarItem();
            this.navNewEmployee = new DevExpress.XtraNavBar.NavBarItem();
            this.navGrpRosters = new DevExpress.XtraNavBar.NavBarGroup();
            this.navRoster = new DevExpress.XtraNavBar.NavBarItem();
            this.navAccommodation = new DevExpress.XtraNavBar.NavBarItem();
            this.navAllBookings = new DevExpress.XtraNavBar.NavBarItem();
            this.navItemBrowseInvoices = new DevExpress.XtraNavBar.NavBarItem();
            this.navItemBrowseReceipts = new DevExpress.XtraNavBar.NavBarItem();
            this.navItemAddInvoice = new DevExpress.XtraNavBar.NavBarItem();
            this.navItemAddReceipt = new DevExpress.XtraNavBar.NavBarItem();
            this.navBItemAddQuote = new DevExpress.XtraNavBar.NavBarItem();
            this.navItemBrowseQuotes = new DevExpress.XtraNavBar.NavBarItem();
            this.navBarItem1 = new DevExpress.XtraNavBar.NavBarItem();
            this.navBarItem2 = new DevExpress.XtraNavBar.NavBarItem();
            this.defaultLookAndFeel = new DevExpress.LookAndFeel.DefaultLookAndFeel();
            this.bsNorlaVioPrefs = new System.Windows.Forms.BindingSource();
            this.bsNorlaVioSys = new System.Windows.Forms.BindingSource();
            this.bsCommsPrefs = new System.Windows.Forms.BindingSource();
            this.automaticUpdater1 = new wyDay.Controls.AutomaticUpdater();
            this.picLogo = new DevExpress.XtraEditors.PictureEdit();
            this.btnSafetyHierarchy = new DevExpress.XtraBars.BarButtonItem();
            this.btnCorrectiveActions = new DevExpress.XtraBars.BarButtonItem();
            ((System.ComponentModel.ISupportInitialize)(this.barMainManager)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemComboBox3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemComboBox1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemComboBox2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemPictureEdit1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.navMain)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsNorlaVioPrefs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsNorlaVioSys)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCommsPrefs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.automaticUpdater1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.picLogo.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // barMainManager
            // 
            this.barMainManager.Bars.AddRange(new DevExpress.XtraBars.Bar[] {
            this.barMainMenu,
            this.barMainToolBar,
            this.StatusBar});
            this.barMainManager.DockControls.Add(this.barDockControlTop);
            this.barMainManager.DockControls.Add(this.barDockControlBottom);
            this.barMainManager.DockControls.Add(this.barDockControlLeft);
            this.barMainManager.DockControls.Add(this.barDockControlRight);
            this.barMainManager.Form = this;
            this.barMainManager.Items.AddRange(new DevExpress.XtraBars.BarItem[] {
            this.mnuCustomers,
            this.mnuBrowseCustomers,
            this.mnuAddCustomer,
            this.btnBrowseCustomers,
            this.StatusCopyright,
            this.StatusUser,
            this.barRego,
            this.btnExit,
            this.btnEquipment,
            this.btnWorkOrders,
            this.btnScheduler,
            this.mnuEquipment,
            this.mnuBrowseEquipment,
            this.btnNewEquipment,
            this.mnuJobs,
            this.mnuParts,
            this.mnuScheduling,
            this.mnuAdmin,
            this.mnuReports,
            this.Shifts,
            this.mnuHelp,
            this.mnuNorlaVioHelp,
            this.mnuNorlaVioWeb,
            this.mnuAbout,
            this.mnuCustomerTypes,
            this.mnuMarketTypes,
            this.mnuEquipTypes,
            this.mnuJobTypes,
            this.mnuJobStatusCodes,
            this.mnuLocations,
            this.mnuDepartments,
            this.mnuEmployees2,
            this.mnuCouriers,
            this.mnuPrefs,
            this.mnuJobCauses,
            this.mnuJobPriorities,
            this.mnuEmployeeTypes,
            this.mnuEmployeeGroups,
            this.mnuBrowseWorkOrders,
            this.mnuAddNewWorkOrder,
            this.barSubItem1,
            this.mnuBrowseReceipts,
            this.mnuRaiseInvoice,
            this.mnuRaiseReceipt,
            this.mnuScheduler,
            this.barSubItem2,
            this.barSubItem4,
            this.barSubItem5,
            this.barSubItem6,
            this.barSubItem7,
            this.barSubItem8,
            this.barSubItem10,
            this.mnuFuelUsage,
            this.mnuFuelTransactions,
            this.mnuPhoneCallListing,
            this.barButtonItem10,
            this.barButtonItem11,
            this.barButtonItem12,
            this.barButtonItem13,
            this.mnuOutstandingInvoices,
            this.barButtonItem15,
            this.mnuOutstandingJobs,
            this.mnuAuditLog,
            this.mnuTaskStatusCodes,
            this.mnuRptSafety,
            this.mnuEquipCategories,
            this.mnuBrowseStockItem,
            this.mnuAddStockItem,
            this.mnuWindows,
            this.mnuCascade,
            this.mnuTileHorizontal,
            this.mnuTileVertical,
            this.mnuMdiChildrenList,
            this.mnuSkin,
            this.mnuJobsByLocation,
            this.mnuWOxEmployee,
            this.mnuWORegister,
            this.mnuWOxStatus,
            this.mnuWOxDept,
            this.mnuWOxCustomer,
            this.barDatabase,
            this.btnImport,
            this.btnShowNavBar,
            this.btnMenuExit,
            this.btnVehicles,
            this.btnVehicleTypes,
            this.mnuSuppliers,
            this.mnuPurchaseOrders,
            this.mnuTemplates,
            this.mnuEquipServices,
            this.btnNewPO,
            this.mnuOperations,
            this.mnuBrowsePreStarts,
            this.mnuAddPreStart,
            this.mnuBrowseTimesheets,
            this.mnuAddTimesheet,
            this.btnBrowsePO,
            this.barButtonItem1,
            this.mnuProjects,
            this.mnuBrowseProjects,
            this.mnuAddNewProject,
            this.mnuDocCategories,
            this.mnuDocTypes,
            this.mnuLayouts,
            this.btnHelp,
            this.btnStockControl,
            this.btnDocs,
            this.btnProjects,
            this.mnuProjectStatus,
            this.mnuProjectTypes,
            this.mnuChargeTypes,
            this.mnuSupplierInvoices,
            this.mnuEmployeeAllowances,
            this.mnuEquipStatus,
            this.mnuGL,
            this.mnuGroups,
            this.barSubItem12,
            this.barSubItem13,
            this.barSubItem14,
            this.mnuEmployeeItems,
            this.barSubItem16,
            this.mnuLicenses,
            this.mnuMaterials,
            this.mnuPreStartIssues,
            this.mnuSatisfactions,
            this.mnuShifts,
            this.mnuTips,
            this.muPermissions,
            this.mnuUoM,
            this.barSubItem17,
            this.mnuPreStartIssue,
            this.mnuCrews,
            this.mnuEquipCertifications,
            this.mnuTraining,
            this.mnuControlProjects,
            this.mnuVehicleHoursVariance,
            this.btnBackup,
            this.mnuStockTypes,
            this.mnuCheckUpdates,
            this.barSubItem19,
            this.btnPreStartVehicleSummary,
            this.barButtonItem4,
            this.mnuProjectReports,
            this.mnuProjectRegister,
            this.mnuProjectCMS,
            this.mnuJackRegister,
            this.mnuRimRegister,
            this.mnuHydraulicRegister,
            this.mnuLadderRegister,
            this.mnuSpacesRegister,
            this.mnuPressureRegister,
            this.mnuElectricalRegister,
            this.mnuWHRegister,
            this.mnuVehicleHeightsRegister,
            this.mnuFRCSRegister,
            this.mnuEmployees,
            this.mnuBrowseEmployees,
            this.mnuAddEmployee,
            this.mnuBrowseLicenses,
            this.mnuBrowseTraining,
            this.mnuEmployeeReports,
            this.mnuEmployeeRegister,
            this.mnuEmployeeCertifications,
            this.mnuEmployeeLicenses,
            this.mnuEquipReports,
            this.btnEmployees,
            this.barButtonItem5,
            this.btnControlHazards,
            this.btnMSDS,
            this.btnSOPs,
            this.btnEquipCertifications,
            this.mnuSubSafety,
            this.mnuCertifications,
            this.mnuStockControl,
            this.barSubItem22,
            this.mnuSkillsMatrix,
            this.btnCreateCMS,
            this.btnRoles,
            this.mnuProjScheduler,
            this.mnuProductCategories,
            this.mnuBrowseParts,
            this.mnuEmployeeChargeRates,
            this.mnuEquipmentChargeRates,
            this.barSubItem23,
            this.btnViewRosterSchedule,
            this.btnAddRoster,
            this.btnAssignRoster,
            this.btnListIndividualRoster,
            this.mnuSupplierTypes,
            this.mnuDocGroups,
            this.mnuGlobalProjRegister,
            this.mnuSuppliersControl,
            this.mnuControlOps,
            this.mnuSites,
            this.btnNotifications,
            this.mnuReturnApproval,
            this.mnuReturnApprovals,
            this.btnTimesheets,
            this.btnPrestarts,
            this.mnuCrewTypes,
            this.mnuProjectChargeRates,
            this.btnBusinessRules,
            this.btnChargeGroups,
            this.barSubItem21,
            this.btnJobChargeRates,
            this.mnuRawPrint,
            this.mnuOpMeterReadings,
            this.mnuCustomerRegister,
            this.mnuVehicleRegister,
            this.mnuPeopleReports,
            this.mnuAnnualLeave,
            this.mnuApprovedParts,
            this.barSubItem26,
            this.mnuAltParts,
            this.mnuStockAvailability,
            this.mnuBrowseTimesheetActivities,
            this.mnuJobCategories,
            this.mnuSafety,
            this.mnuRiskCalc,
            this.mnuBrowseRisks,
            this.mnuAssetPMSummary,
            this.mnuStockStores,
            this.mnuBrowseStockTransfers,
            this.mnuTimesWorked,
            this.mnuControlCertifs,
            this.mnuCertGroups,
            this.mnuCertTypes,
            this.mnuCertCategories,
            this.btnCertifications,
            this.mnuDashboard,
            this.mnuDashboardViewer,
            this.mnuSubCertifications,
            this.mnuUpdateAssetCerts,
            this.mnuSubLicenses,
            this.mnuUpdatePeopleLics,
            this.mnuBrowseFuelTrans,
            this.mnuAddFuelTrans,
            this.mnuCollectSNMPData,
            this.mnuIncidents,
            this.mnuIncidentTypes,
            this.mnuIncidentCategories,
            this.mnuIncidentStatus,
            this.mnuInjuryTypes,
            this.mnuInjuryResponses,
            this.mnuBodyParts,
            this.mnuDamageTypes,
            this.mnuDamageResponses,
            this.mnuTesting,
            this.mnuFailureCodes,
            this.btnBrowsePOItems,
            this.mnuGLCodes,
            this.mnuJobSources,
            this.btnPhoneCallStatus,
            this.btnPhoneCall,
            this.barSubItem3,
            this.btnPayTypes,
            this.btnBrowseCalls,
            this.btnNewCall,
            this.btnCustomerSiteConditions,
            this.barSubItem9,
            this.mnuQuote,
            this.btnAddQuote,
            this.btnBrowseQuotes,
            this.btnQuotes,
            this.btnCustomerCategories,
            this.mnuPhonePriorities,
            this.mnuBrowseContacts,
            this.mnuQuoteStatus,
            this.mnuControlTasks,
            this.mnuTaskStatus,
            this.mnuTaskType,
            this.mnuBrowseTasks,
            this.mnuAddTask,
            this.mnuProjectTasks,
            this.mnuAddProjectTask,
            this.btnSMS,
            this.btnToDo,
            this.mnuBrowseJobTasks,
            this.mnuProjectBillings,
            this.btnControlMSDS,
            this.btnHazards,
            this.mnuAssetScheduler,
            this.btnSafetyHierarchy,
            this.btnCorrectiveActions});
            this.barMainManager.MainMenu = this.barMainMenu;
            this.barMainManager.MaxItemId = 348;
            this.barMainManager.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.repositoryItemComboBox1,
            this.repositoryItemComboBox2,
            this.repositoryItemComboBox3,
            this.repositoryItemPictureEdit1});
            this.barMainManager.StatusBar = this.StatusBar;
            // 
            // barMainMenu
            // 
            this.barMainMenu.BarName = "Custom 1";
            this.barMainMenu.DockCol = 0;
            this.barMainMenu.DockRow = 0;
            this.barMainMenu.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
            this.barMainMenu.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuAdmin),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuEquipment),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuCustomers),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuJobs),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuQuote),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuOperations),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuEmployees),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuProjects),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuSafety),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuParts),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuScheduling),
            new DevExpress.XtraBars.LinkPersistInfo(this.Shifts, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuWindows),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuHelp),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnHelp),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnMenuExit)});
            this.barMainMenu.OptionsBar.MultiLine = true;
            this.barMainMenu.OptionsBar.UseWholeRow = true;
            this.barMainMenu.Text = "Custom 1";
            // 
            // mnuAdmin
            // 
            this.mnuAdmin.Caption = "Admin";
            this.mnuAdmin.Id = 19;
            this.mnuAdmin.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.btnNewCall),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnBrowseCalls),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuGL, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.barSubItem10)});
            this.mnuAdmin.Name = "mnuAdmin";
            // 
            // btnNewCall
            // 
            this.btnNewCall.Caption = "New Phone Call";
            this.btnNewCall.Id = 316;
            this.btnNewCall.Name = "btnNewCall";
            this.btnNewCall.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnNewCall_ItemClick);
            // 
            // btnBrowseCalls
            // 
            this.btnBrowseCalls.Caption = "Browse Phone Calls";
            this.btnBrowseCalls.Id = 315;
            this.btnBrowseCalls.Name = "btnBrowseCalls";
            this.btnBrowseCalls.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnBrowseCalls_ItemClick);
            // 
            // mnuGL
            // 
            this.mnuGL.Caption = "General Ledger";
            this.mnuGL.Id = 148;
            this.mnuGL.Name = "mnuGL";
            this.mnuGL.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuGL_ItemClick);
            // 
            // barSubItem10
            // 
            this.barSubItem10.Caption = "Accounting Reports";
            this.barSubItem10.Enabled = false;
            this.barSubItem10.Id = 60;
            this.barSubItem10.ImageIndex = 93;
            this.barSubItem10.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuOutstandingInvoices),
            new DevExpress.XtraBars.LinkPersistInfo(this.barButtonItem15),
            new DevExpress.XtraBars.LinkPersistInfo(this.barButtonItem12, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.barButtonItem13)});
            this.barSubItem10.Name = "barSubItem10";
            this.barSubItem10.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            // 
            // mnuOutstandingInvoices
            // 
            this.mnuOutstandingInvoices.Caption = "Outstanding Invoices";
            this.mnuOutstandingInvoices.Id = 72;
            this.mnuOutstandingInvoices.Name = "mnuOutstandingInvoices";
            this.mnuOutstandingInvoices.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuOutstandingInvoices_ItemClick);
            // 
            // barButtonItem15
            // 
            this.barButtonItem15.Caption = "Statements";
            this.barButtonItem15.Enabled = false;
            this.barButtonItem15.Id = 73;
            this.barButtonItem15.Name = "barButtonItem15";
            // 
            // barButtonItem12
            // 
            this.barButtonItem12.Caption = "Invoice Listing";
            this.barButtonItem12.Enabled = false;
            this.barButtonItem12.Id = 70;
            this.barButtonItem12.Name = "barButtonItem12";
            // 
            // barButtonItem13
            // 
            this.barButtonItem13.Caption = "Receipt Listing";
            this.barButtonItem13.Enabled = false;
            this.barButtonItem13.Id = 71;
            this.barButtonItem13.Name = "barButtonItem13";
            // 
            // mnuEquipment
            // 
            this.mnuEquipment.Caption = "Assets";
            this.mnuEquipment.Id = 12;
            this.mnuEquipment.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.btnNewEquipment),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuBrowseEquipment),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuApprovedParts, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuEquipServices),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuSubCertifications),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuEquipReports, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnCreateCMS)});
            this.mnuEquipment.Name = "mnuEquipment";
            // 
            // btnNewEquipment
            // 
            this.btnNewEquipment.Caption = "Add New Asset";
            this.btnNewEquipment.Id = 14;
            this.btnNewEquipment.ImageIndex = 29;
            this.btnNewEquipment.Name = "btnNewEquipment";
            this.btnNewEquipment.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnNewEquipment_ItemClick);
            // 
            // mnuBrowseEquipment
            // 
            this.mnuBrowseEquipment.Caption = "Browse Assets";
            this.mnuBrowseEquipment.Id = 13;
            this.mnuBrowseEquipment.ImageIndex = 55;
            this.mnuBrowseEquipment.Name = "mnuBrowseEquipment";
            this.mnuBrowseEquipment.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.BrowseEquip_Click);
            // 
            // mnuApprovedParts
            // 
            this.mnuApprovedParts.Caption = "Approved Parts";
            this.mnuApprovedParts.Id = 267;
            this.mnuApprovedParts.Name = "mnuApprovedParts";
            this.mnuApprovedParts.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuApprovedParts_ItemClick);
            // 
            // mnuEquipServices
            // 
            this.mnuEquipServices.Caption = "Asset Services";
            this.mnuEquipServices.Id = 118;
            this.mnuEquipServices.Name = "mnuEquipServices";
            this.mnuEquipServices.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuEquipServices_ItemClick);
            // 
            // mnuSubCertifications
            // 
            this.mnuSubCertifications.Caption = "Asset Certifications";
            this.mnuSubCertifications.Id = 288;
            this.mnuSubCertifications.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuEquipCertifications),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuUpdateAssetCerts)});
            this.mnuSubCertifications.Name = "mnuSubCertifications";
            // 
            // mnuEquipCertifications
            // 
            this.mnuEquipCertifications.Caption = "Browse Certifications";
            this.mnuEquipCertifications.Id = 169;
            this.mnuEquipCertifications.Name = "mnuEquipCertifications";
            this.mnuEquipCertifications.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuCertifications_ItemClick);
            // 
            // mnuUpdateAssetCerts
            // 
            this.mnuUpdateAssetCerts.Caption = "Update Certifications";
            this.mnuUpdateAssetCerts.Id = 289;
            this.mnuUpdateAssetCerts.Name = "mnuUpdateAssetCerts";
            this.mnuUpdateAssetCerts.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuUpdateAssetCerts_ItemClick);
            // 
            // mnuEquipReports
            // 
            this.mnuEquipReports.Caption = "Asset Reports";
            this.mnuEquipReports.Id = 207;
            this.mnuEquipReports.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuAssetPMSummary),
            new DevExpress.XtraBars.LinkPersistInfo(this.barSubItem4)});
            this.mnuEquipReports.Name = "mnuEquipReports";
            // 
            // mnuAssetPMSummary
            // 
            this.mnuAssetPMSummary.Caption = "Asset PM Summary";
            this.mnuAssetPMSummary.Id = 277;
            this.mnuAssetPMSummary.Name = "mnuAssetPMSummary";
            this.mnuAssetPMSummary.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuAssetPMSummary_ItemClick);
            // 
            // barSubItem4
            // 
            this.barSubItem4.Caption = "Vehicle Reports";
            this.barSubItem4.Enabled = false;
            this.barSubItem4.Id = 54;
            this.barSubItem4.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuFuelUsage, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuFuelTransactions),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuVehicleHoursVariance)});
            this.barSubItem4.Name = "barSubItem4";
            this.barSubItem4.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            // 
            // mnuFuelUsage
            // 
            this.mnuFuelUsage.Caption = "Vehicle Fuel Usage";
            this.mnuFuelUsage.Id = 61;
            this.mnuFuelUsage.Name = "mnuFuelUsage";
            this.mnuFuelUsage.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuFuelUsage_ItemClick);
            // 
            // mnuFuelTransactions
            // 
            this.mnuFuelTransactions.Caption = "Monthly Fuel Transactions";
            this.mnuFuelTransactions.Id = 62;
            this.mnuFuelTransactions.Name = "mnuFuelTransactions";
            this.mnuFuelTransactions.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuFuelTransactions_ItemClick);
            // 
            // mnuVehicleHoursVariance
            // 
            this.mnuVehicleHoursVariance.Caption = "Vehicle Hours Variance";
            this.mnuVehicleHoursVariance.Id = 172;
            this.mnuVehicleHoursVariance.Name = "mnuVehicleHoursVariance";
            toolTipTitleItem1.Text = "Vehicle Hours Variance Report";
            toolTipItem1.LeftIndent = 6;
            toolTipItem1.Text = "Details the differences between Vehicle Hours reported via pre-start forms and Current Hours reported via Equipment Details";
            superToolTip1.Items.Add(toolTipTitleItem1);
            superToolTip1.Items.Add(toolTipItem1);
            this.mnuVehicleHoursVariance.SuperTip = superToolTip1;
            this.mnuVehicleHoursVariance.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuVehicleHoursVariance_ItemClick);
            // 
            // btnCreateCMS
            // 
            this.btnCreateCMS.Caption = "Create Global CMS";
            this.btnCreateCMS.Id = 221;
            this.btnCreateCMS.Name = "btnCreateCMS";
            this.btnCreateCMS.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnCreateCMS_ItemClick);
            // 
            // mnuCustomers
            // 
            this.mnuCustomers.Caption = "Customers";
            this.mnuCustomers.Id = 0;
            this.mnuCustomers.LargeGlyph = global::NorlaVio.Properties.Resources.Customers;
            this.mnuCustomers.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuAddCustomer),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuBrowseCustomers),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuBrowseContacts),
            new DevExpress.XtraBars.LinkPersistInfo(this.barSubItem2, true)});
            this.mnuCustomers.Name = "mnuCustomers";
            // 
            // mnuAddCustomer
            // 
            this.mnuAddCustomer.Caption = "Add New Customer";
            this.mnuAddCustomer.Id = 2;
            this.mnuAddCustomer.ImageIndex = 92;
            this.mnuAddCustomer.Name = "mnuAddCustomer";
            this.mnuAddCustomer.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuAddCustomer_ItemClick);
            // 
            // mnuBrowseCustomers
            // 
            this.mnuBrowseCustomers.Caption = "Browse Customers";
            this.mnuBrowseCustomers.Id = 1;
            this.mnuBrowseCustomers.ImageIndex = 2;
            this.mnuBrowseCustomers.Name = "mnuBrowseCustomers";
            this.mnuBrowseCustomers.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.BrowseCustomers_Click);
            // 
            // mnuBrowseContacts
            // 
            this.mnuBrowseContacts.Caption = "Browse Contacts";
            this.mnuBrowseContacts.Id = 325;
            this.mnuBrowseContacts.Name = "mnuBrowseContacts";
            this.mnuBrowseContacts.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuBrowseContacts_ItemClick);
            // 
            // barSubItem2
            // 
            this.barSubItem2.Caption = "Customer Reports";
            this.barSubItem2.Id = 52;
            this.barSubItem2.ImageIndex = 2;
            this.barSubItem2.Name = "barSubItem2";
            this.InitializeComponentPart2();
            this.InitializeComponentPart3();
            this.InitializeComponentPart4();
            this.InitializeComponentPart5();
        }
    }
}
