/*
 * Shows the application's settings as one tabbed dialog that loads, edits and saves them.
 * Preferences_Load runs RefreshData to read the ID 1 row of each settings table and the lookup
 * lists into the fields below, then fills the service base and skin combo boxes and calls
 * BindDataToControls. The form starts in view mode; the Edit button enters edit mode through
 * HandleFormStateChanges(F4). Save runs GetDataFromControls, sets the theme skin and calls
 * SaveData, then returns to view mode with F6. Session.SystemName is set from Sys on entering edit
 * mode and after each save, and btnRego_Click compares against it.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;


namespace NorlaVio.UserInterface
{
    public partial class Preferences : DevExpress.XtraEditors.XtraForm
    {

        /// <summary>
        /// Settings rows, one per settings table, loaded by RefreshData with FindByID(1) and
        /// written by SaveData through a ref parameter, so after a save each field may refer to the
        /// instance the business layer handed back rather than the one that was bound. All of them
        /// stay null until Preferences_Load has run.
        /// </summary>
        private NorlaVio_Sy Sys;
        private NorlaVio_Pref Prefs;
        private Comms_Pref commPrefs;
        private JalnoLor_Sy AISys;
        private Job_Pref jobPrefs;
        private BusinessEntities.WAP_Sys WAPsys;
        private StockControl_Pref stockPrefs;
        private Equipment_Pref equipPrefs;
        private Invoice_Pref invPrefs;
        private ProjectPref projectPrefs;
        private BusinessEntities.Operations_Prefs operationPrefs;
        /// <summary>
        /// accountingPrefs, MapPrefs, phonePrefs, docPrefs and customerPrefs are loaded and saved
        /// like the other rows, but RefreshData assigns no BindingSource to any of these five.
        /// </summary>
        private BusinessEntities.Account_Prefs accountingPrefs;
        private BusinessEntities.Map_Prefs MapPrefs;
        private Phone_Pref phonePrefs;
        private BusinessEntities.Doc_Prefs docPrefs;
        private BusinessEntities.Customer_Prefs customerPrefs;
        private Quote_Pref quotePrefs;

        /// <summary>
        /// Lists read with Find in RefreshData. SaveData passes every element to its Save method on
        /// each save, changed or not, through a local copy because a list indexer can't be passed
        /// by ref; a replacement object returned through that ref is not put back into the list. An
        /// empty list simply saves nothing.
        /// </summary>
        List<BusinessEntities.JobStatuses> jobStatuses;
        /// <summary>
        /// Bound to bsProjectStatus only; no lookup editor in RefreshData uses it.
        /// </summary>
        List<BusinessEntities.ProjectStatus> projectStatuses;
        /// <summary>
        /// The same reference is returned and replaced by the Tips property and is the list bsTips
        /// is pointed at.
        /// </summary>
        List<Tip> tips;
        /// <summary>
        /// One list instance is given to bsStockTypes and to all four xcbStock lookups, so an
        /// element changed through one of them is the same object the others show.
        /// </summary>
        List<StockItemType> stockTypes;
        /// <summary>
        /// Bound to bsGLCodes; RefreshData gives no lookup editor this list.
        /// </summary>
        List<GLAccount> glAccounts;

        /// <summary>
        /// The top-level tab control whose pages hold the groups that HandleFormStateChanges
        /// enables and disables.
        /// </summary>
        private DevExpress.XtraTab.XtraTabControl xTabPrefs;
        private DevExpress.XtraTab.XtraTabPage xTabDetails;
        private DevExpress.XtraTab.XtraTabPage xTabAccounts;
        private DevExpress.XtraTab.XtraTabPage xTabJobs;
        private DevExpress.XtraTab.XtraTabPage xTabEscalations;
        private DevExpress.XtraTab.XtraTabPage xTabEmails;
        private DevExpress.XtraTab.XtraTabPage xTabManagement;
        private DevExpress.XtraTab.XtraTabPage xTabQA;
        private DevExpress.XtraTab.XtraTabPage xTabSystem;
        private DevExpress.XtraEditors.GroupControl grpDefaultAccouts;
        private DevExpress.XtraEditors.TextEdit txtDebtor;
        private System.Windows.Forms.Label label1;
        private DevExpress.XtraEditors.GroupControl grpQA;
        private DevExpress.XtraEditors.CheckEdit chkJobCause;
        private DevExpress.XtraEditors.CheckEdit chkJobLocation;
        private DevExpress.XtraEditors.CheckEdit xhkJobEquip;
        private DevExpress.XtraEditors.CheckEdit chkFillAllFields;
        private DevExpress.XtraEditors.CheckEdit chkJobTask;
        private DevExpress.XtraEditors.CheckEdit chkJobEmployee;
        private DevExpress.XtraEditors.CheckEdit chkEquipmentCustomer;
        private DevExpress.XtraEditors.GroupControl groupControl2;
        private System.Windows.Forms.Label label8;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.Label label10;
        private DevExpress.XtraEditors.SpinEdit spinGoodsTime;
        private DevExpress.XtraEditors.CheckEdit chkTaskUpdatesJob;
        private DevExpress.XtraEditors.TextEdit updateUserTextEdit;
        private DevExpress.XtraEditors.DateEdit updatedDateEdit;
        private DevExpress.XtraEditors.GroupControl groupControl4;
        private DevExpress.XtraEditors.TextEdit txtRegoNum;
        private DevExpress.XtraEditors.TextEdit txtKeyCode;
        private DevExpress.XtraEditors.TextEdit txtVersion;
        private DevExpress.XtraEditors.DateEdit dteDemo;
        private DevExpress.XtraEditors.GroupControl groupControl3;
        private DevExpress.XtraEditors.TextEdit txtWork;
        private DevExpress.XtraEditors.TextEdit txtFax;
        private DevExpress.XtraEditors.TextEdit txtEmail;
        private DevExpress.XtraEditors.TextEdit txtTradingAs;
        private DevExpress.XtraEditors.TextEdit txtCompany;
        private DevExpress.XtraEditors.GroupControl groupControl5;
        private DevExpress.XtraEditors.TextEdit txtCustName;
        private DevExpress.XtraEditors.TextEdit txtAddr1;
        private DevExpress.XtraEditors.TextEdit txtAddr2;
        private DevExpress.XtraEditors.TextEdit txtSuburb;
        private DevExpress.XtraEditors.TextEdit txtState;
        private DevExpress.XtraEditors.TextEdit txtPostCode;
        private DevExpress.XtraEditors.TextEdit txtABN;
        /// <summary>
        /// Shows Sys.SystemName, the value that Session.SystemName is copied from on entering edit
        /// mode and after a save.
        /// </summary>
        private DevExpress.XtraEditors.TextEdit txtSystemName;
        private DevExpress.XtraEditors.CheckEdit chkManagerReport;
        private DevExpress.XtraEditors.GroupControl grpMgrRpt;
        private DevExpress.XtraEditors.SpinEdit spinReportFrequency;
        private DevExpress.XtraEditors.TextEdit txtDestinationFax;
        private DevExpress.XtraEditors.TextEdit txtDestinationEmail;
        private DevExpress.XtraEditors.CheckEdit chkEnforceQA;
        private System.Windows.Forms.Label label14;
        private System.Windows.Forms.Label label13;
        private System.Windows.Forms.Label label12;
        private System.Windows.Forms.Label label11;
        private DevExpress.XtraEditors.TextEdit txtExpenses;
        private DevExpress.XtraEditors.TextEdit txtCOGS;
        private DevExpress.XtraEditors.TextEdit txtSales;
        private DevExpress.XtraEditors.TextEdit txtCreditor;
        private DevExpress.XtraEditors.GroupControl grpEmail;
        private DevExpress.XtraEditors.CheckEdit chkAutoEmail;
        private DevExpress.XtraEditors.CheckEdit chkEveryChange;
        private DevExpress.XtraEditors.CheckEdit chkNotifyClient;
        private DevExpress.XtraEditors.CheckEdit chkNotifyCustomer;
        private DevExpress.XtraEditors.CheckEdit chkNotifySupervisor;
        private DevExpress.XtraEditors.CheckEdit chkNotifyTech;
        private DevExpress.XtraEditors.GroupControl grpJobControl;
        private DevExpress.XtraEditors.TextEdit txtLastJobNum;
        private DevExpress.XtraEditors.DateEdit dteLastJobDate;
        private DevExpress.XtraEditors.TextEdit txtJobPrefix;
        private DevExpress.XtraEditors.CheckEdit chkAutoJobNum;
        private DevExpress.XtraEditors.SpinEdit spinJobForm;
        private DevExpress.XtraEditors.GroupControl groupControl6;
        private DevExpress.XtraEditors.SpinEdit spinTAT;
        private DevExpress.XtraEditors.SpinEdit spinFTF;
        private DevExpress.XtraEditors.SpinEdit spinRRUW;
        private DevExpress.XtraEditors.GroupControl grpRate;
        private DevExpress.XtraEditors.SpinEdit spinDefaultRate;
        private DevExpress.XtraEditors.SpinEdit spinBillingInterval;
        private DevExpress.XtraEditors.CheckEdit chkRoundHours;
        private DevExpress.XtraEditors.SpinEdit spinGST;
        private DevExpress.XtraEditors.GroupControl grpStartup;
        private DevExpress.XtraEditors.CheckEdit chkAppLaunch;
        private DevExpress.XtraEditors.CheckEdit chkStartJobs;
        private DevExpress.XtraEditors.CheckEdit chkStartDiary;
        private DevExpress.XtraEditors.TextEdit txtRptPath;
        private DevExpress.XtraEditors.TextEdit txtBackupPath;
        private DevExpress.XtraEditors.CheckEdit chkAutoEdit;
        private DevExpress.XtraEditors.CheckEdit chkAutoConfirm;
        private DevExpress.XtraEditors.CheckEdit chkJobIsTask;
        private DevExpress.XtraTab.XtraTabPage xTabComms;
        private DevExpress.XtraTab.XtraTabPage xTabTips;
        /// <summary>
        /// Tip grid view; HandleFormStateChanges never touches it, unlike gvw.
        /// </summary>
        private DevExpress.XtraGrid.Views.Grid.GridView gvwTips;
        private DevExpress.XtraGrid.Columns.GridColumn colTipID;
        private DevExpress.XtraGrid.Columns.GridColumn colActive;
        private DevExpress.XtraGrid.Columns.GridColumn colShown;
        private DevExpress.XtraGrid.Columns.GridColumn colTitle;
        private DevExpress.XtraGrid.Columns.GridColumn colTip;
        /// <summary>
        /// Each of these BindingSources has its DataSource set by RefreshData to a single settings
        /// object or one list, so the controls bound to it read and write that object.
        /// </summary>
        private System.Windows.Forms.BindingSource bsSys;
        private System.Windows.Forms.BindingSource bsPrefs;
        private System.Windows.Forms.BindingSource bsComms;
        private System.Windows.Forms.BindingSource bsTips;
        private DevExpress.XtraTab.XtraTabPage xTabJalnoLor;
        private DevExpress.XtraEditors.LabelControl labelControl5;
        private DevExpress.XtraEditors.LabelControl labelControl4;
        private DevExpress.XtraEditors.LabelControl labelControl3;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        private DevExpress.XtraEditors.TextEdit txtHQEmail;
        private DevExpress.XtraEditors.TextEdit txtDefaultFieldEmail;
        private DevExpress.XtraEditors.TextEdit txtAIDefaultForm;
        private DevExpress.XtraEditors.TextEdit txtAIDataPath;
        private DevExpress.XtraEditors.TextEdit txtAIFormPath;
        private System.Windows.Forms.BindingSource bsJobPrefs;
        private System.Windows.Forms.BindingSource bsAISys;
        private DevExpress.XtraEditors.CheckEdit chkHasEmail;
        private DevExpress.XtraEditors.CheckEdit chkHasSMS;
        private DevExpress.XtraEditors.CheckEdit chkHasSkype;
        private DevExpress.XtraEditors.CheckEdit chkLinkedIn;
        private DevExpress.XtraEditors.CheckEdit chkHasTwitter;
        private System.Windows.Forms.BindingSource bsCommsPrefs;
        private System.Windows.Forms.BindingSource bsWAPSys;
        private System.Windows.Forms.BindingSource bsJobStatus;
        private DevExpress.XtraEditors.TextEdit txtMDFPath;
        private DevExpress.XtraEditors.LabelControl lblSDKVersion;
        private DevExpress.XtraTab.XtraTabPage xtabRego;
        /// <summary>
        /// Edited only through its binding; HandleFormStateChanges changes the read-only state of
        /// txtRegoCode, not this box.
        /// </summary>
        private DevExpress.XtraEditors.TextEdit txtEncryptedRegoCode;
        private DevExpress.XtraEditors.GroupControl grpModules;
        private DevExpress.XtraEditors.CheckEdit chkSOPs;
        private DevExpress.XtraEditors.CheckEdit chkATM;
        private DevExpress.XtraEditors.CheckEdit chkLicenses;
        private DevExpress.XtraEditors.CheckEdit chkSafety;
        private DevExpress.XtraEditors.CheckEdit chkProjects;
        private DevExpress.XtraEditors.CheckEdit chkServices;
        private DevExpress.XtraEditors.CheckEdit chkInspections;
        private DevExpress.XtraEditors.GroupControl grpRego;
        /// <summary>
        /// Its Click event runs btnRego_Click; it sits inside grpRego, which is enabled only in
        /// edit mode.
        /// </summary>
        private DevExpress.XtraEditors.SimpleButton btnRego;
        /// <summary>
        /// Made editable by the F4 branch; btnRego_Click reads its Text twice, once for ResetCode
        /// and once for the comparison.
        /// </summary>
        private DevExpress.XtraEditors.TextEdit txtRegoCode;
        private DevExpress.XtraEditors.TextEdit txtDatabaseVersion;
        private DevExpress.XtraEditors.SpinEdit spinNumberOfStores;
        private DevExpress.XtraEditors.SpinEdit spinNumberOfClients;
        private DevExpress.XtraEditors.GroupControl grpPassword;
        private DevExpress.XtraEditors.TextEdit txtAdminPassword;
        private DevExpress.XtraEditors.TextEdit txtAppVersion;
        private DevExpress.XtraEditors.LabelControl labelControl9;
        private DevExpress.XtraEditors.LabelControl labelControl10;
        private DevExpress.XtraEditors.TextEdit txtCurrentLogins;
        private DevExpress.XtraEditors.TextEdit txtBegin;
        private DevExpress.XtraEditors.TextEdit txtCover;
        private DevExpress.XtraEditors.LabelControl labelControl7;
        private DevExpress.XtraEditors.TextEdit txtUpdateURL;
        private DevExpress.XtraEditors.SimpleButton btnDeleteTip;
        private DevExpress.XtraEditors.SimpleButton btnAddTip;
        /// <summary>
        /// The grid whose view gvw has its ReadOnly option cleared when the form enters edit mode.
        /// </summary>
        private DevExpress.XtraGrid.GridControl xdg;
        private DevExpress.XtraGrid.Views.Grid.GridView gvw;
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn colActiveTip;
        private DevExpress.XtraGrid.Columns.GridColumn colShownTip;
        private DevExpress.XtraGrid.Columns.GridColumn colTitleTip;
        private DevExpress.XtraGrid.Columns.GridColumn colDetails;
        private DevExpress.XtraEditors.CheckEdit chkShowTips;
        private DevExpress.XtraEditors.SimpleButton btnResetTips;
        private DevExpress.XtraEditors.LabelControl labelControl17;
        private DevExpress.XtraEditors.LabelControl labelControl16;
        private DevExpress.XtraEditors.LabelControl labelControl15;
        private DevExpress.XtraEditors.LabelControl labelControl14;
        private DevExpress.XtraEditors.LabelControl labelControl13;
        private DevExpress.XtraEditors.LabelControl labelControl12;
        private DevExpress.XtraEditors.LabelControl labelControl11;
        private DevExpress.XtraEditors.LabelControl labelControl8;
        private DevExpress.XtraEditors.TextEdit txtErrorEmails;
        private DevExpress.XtraEditors.TextEdit txtSupervisorEmails;
        private DevExpress.XtraEditors.TextEdit txtStockPartsEmails;
        private DevExpress.XtraEditors.TextEdit txtWorkshopEmails;
        private DevExpress.XtraEditors.TextEdit txtJobEmails;
        private DevExpress.XtraEditors.TextEdit txtEmployeeEmails;
        private DevExpress.XtraEditors.TextEdit txtCustomerEmails;
        private DevExpress.XtraEditors.TextEdit txtQuoteEmails;
        private DevExpress.XtraTab.XtraTabPage xtabStockControl;
        private DevExpress.XtraEditors.LabelControl labelControl22;
        private DevExpress.XtraEditors.LabelControl labelControl21;
        private DevExpress.XtraEditors.LabelControl labelControl20;
        private DevExpress.XtraEditors.LabelControl labelControl19;
        private DevExpress.XtraEditors.LabelControl labelControl18;
        private DevExpress.XtraEditors.CheckEdit chkAutoPONum;
        private DevExpress.XtraEditors.DateEdit dteLastPO;
        private DevExpress.XtraEditors.TextEdit txtLastPONum;
        private DevExpress.XtraEditors.SpinEdit spinPOLimit;
        private DevExpress.XtraEditors.MemoEdit memoPOText;
        private DevExpress.XtraEditors.MemoEdit memoPOEmails;
        private System.Windows.Forms.BindingSource bsStockPrefs;
        private DevExpress.XtraEditors.CheckEdit chkUnifyInspectionJobs;
        private DevExpress.XtraEditors.PictureEdit picClientLogo;
        private System.Windows.Forms.Label label17;
        private DevExpress.XtraEditors.LabelControl labelControl25;
        private DevExpress.XtraEditors.LabelControl labelControl24;
        private DevExpress.XtraEditors.LabelControl labelControl23;
        private DevExpress.XtraEditors.TextEdit txtComplianceEmails;
        private DevExpress.XtraEditors.TextEdit txtProjectEmails;
        private DevExpress.XtraEditors.TextEdit txtEquipmentEmails;
        private DevExpress.XtraTab.XtraTabControl xtraTabControl1;
        private DevExpress.XtraTab.XtraTabPage xtabEmail;
        private DevExpress.XtraEditors.TextEdit txtSenderEmail;
        private DevExpress.XtraEditors.TextEdit txtSMTPServer;
        private DevExpress.XtraTab.XtraTabPage xtabSMS;
        private DevExpress.XtraEditors.TextEdit txtSMSURL;
        private DevExpress.XtraEditors.TextEdit txtSMSPassword;
        private DevExpress.XtraEditors.TextEdit txtSMSOriginator;
        private DevExpress.XtraEditors.TextEdit txtSMSUsername;
        private DevExpress.XtraTab.XtraTabPage xtabTwitter;
        private DevExpress.XtraEditors.TextEdit txtTwitterConsumerKey;
        private DevExpress.XtraEditors.TextEdit txtTwitterPassword;
        private DevExpress.XtraEditors.TextEdit txtTwitterUsername;
        private DevExpress.XtraEditors.TextEdit txtTwitterURI;
        private DevExpress.XtraEditors.TextEdit txtTwitterComsumerSecret;
        private DevExpress.XtraEditors.TextEdit txtTwitterTokenSecret;
        private DevExpress.XtraEditors.TextEdit txtTwitterAccessToken;
        private DevExpress.XtraEditors.TextEdit txtTwitterAPIKey;
        private DevExpress.XtraTab.XtraTabPage xtabLinkedIn;
        private DevExpress.XtraEditors.TextEdit txtLinkedInConsumerKey;
        private DevExpress.XtraEditors.TextEdit txtLinkedInPassword;
        private DevExpress.XtraEditors.TextEdit txtLinkedInUsername;
        private DevExpress.XtraEditors.TextEdit txtLinkedInURI;
        private DevExpress.XtraEditors.TextEdit txtLinkedInConsumerSecret;
        private DevExpress.XtraEditors.TextEdit txtLinkedInTokenSecret;
        private DevExpress.XtraEditors.TextEdit txtLinkedInAccessToken;
        private DevExpress.XtraEditors.TextEdit txtLinkedInAPIKey;
        private DevExpress.XtraTab.XtraTabPage xtabPorts;
        private DevExpress.XtraEditors.SpinEdit spinPoleDisplayPort;
        private DevExpress.XtraEditors.SpinEdit spinDocketPrinterPort;
        private DevExpress.XtraEditors.SpinEdit spinCashDrawerPort;
        private DevExpress.XtraTab.XtraTabPage xtabAssets;
        private DevExpress.XtraEditors.TextEdit txtPlantPrefix;
        private System.Windows.Forms.BindingSource bsEquipPrefs;
        private DevExpress.XtraEditors.SpinEdit spinCRUDForm;
        private DevExpress.XtraEditors.CheckEdit chkLocationSpecific;
        private DevExpress.XtraEditors.CheckEdit chkUseMetrics;
        private DevExpress.XtraEditors.CheckEdit chkEquipRoundHours;
        private DevExpress.XtraEditors.CheckEdit chkSingleCustomer;
        private DevExpress.XtraEditors.DateEdit dteLastContact;
        private DevExpress.XtraEditors.CheckEdit chkEnforceServicing;
        private DevExpress.XtraEditors.CheckEdit chkEnforceCertifications;
        private DevExpress.XtraEditors.TextEdit txtLastPlantID;
        private DevExpress.XtraEditors.SpinEdit spinPrestartDays;
        private DevExpress.XtraEditors.SpinEdit spinContactDays;
        private DevExpress.XtraEditors.CheckEdit chkIncludeJobHistory;
        private DevExpress.XtraEditors.SpinEdit spinDefaultServiceInterval;
        private DevExpress.XtraTab.XtraTabPage xtabInvoices;
        private DevExpress.XtraEditors.LabelControl labelControl34;
        private DevExpress.XtraEditors.LabelControl labelControl33;
        private DevExpress.XtraEditors.LabelControl labelControl32;
        private DevExpress.XtraEditors.LabelControl labelControl30;
        private DevExpress.XtraEditors.LabelControl labelControl29;
        private DevExpress.XtraEditors.LabelControl labelControl28;
        private DevExpress.XtraEditors.LabelControl labelControl27;
        private DevExpress.XtraEditors.LabelControl labelControl26;
        private DevExpress.XtraEditors.SpinEdit spinTaxRate;
        private DevExpress.XtraEditors.CheckEdit chkInvTax;
        private DevExpress.XtraEditors.LookUpEdit xcbInvGL;
        private DevExpress.XtraEditors.MemoEdit memoReceiptNote;
        private DevExpress.XtraEditors.MemoEdit memoInvDisclaimer;
        private DevExpress.XtraEditors.MemoEdit memoInvNote;
        private DevExpress.XtraEditors.SpinEdit spinInvLimit;
        private DevExpress.XtraEditors.TextEdit txtLastInvoiceNum;
        private System.Windows.Forms.BindingSource bsInvPrefs;
        private DevExpress.XtraEditors.TextEdit txtLastInvDate;
        private DevExpress.XtraEditors.LabelControl labelControl31;
        private DevExpress.XtraEditors.MemoEdit memoJobConditions;
        private DevExpress.XtraTab.XtraTabPage xtabProjects;
        private DevExpress.XtraEditors.LabelControl labelControl36;
        private DevExpress.XtraEditors.LabelControl labelControl35;
        private DevExpress.XtraEditors.MemoEdit memoProjectTerms;
        private DevExpress.XtraEditors.TextEdit txtProjectNotificationEmails;
        private DevExpress.XtraEditors.GroupControl grpProjectControl;
        private DevExpress.XtraEditors.SpinEdit spinProjectForm;
        private DevExpress.XtraEditors.TextEdit txtLastProjectNum;
        private DevExpress.XtraEditors.DateEdit dteLastProject;
        private DevExpress.XtraEditors.TextEdit txtProjectPrefix;
        private DevExpress.XtraEditors.CheckEdit chkAutoProjectNum;
        private DevExpress.XtraEditors.GroupControl grpProjectEmails;
        private DevExpress.XtraEditors.CheckEdit chkProjectAutoEmail;
        private DevExpress.XtraEditors.CheckEdit chkProjectEveryChange;
        private DevExpress.XtraEditors.CheckEdit chkProjectClientNotify;
        private DevExpress.XtraEditors.CheckEdit chkProjectCustomerNotify;
        private DevExpress.XtraEditors.CheckEdit chkProjectSuperNotify;
        private System.Windows.Forms.BindingSource bsProjectPrefs;
        /// <summary>
        /// Filled in Preferences_Load with Skin objects, so its EditValue is a Skin when one of
        /// them is picked; btnSave_ItemClick relies on that cast.
        /// </summary>
        private DevExpress.XtraEditors.ComboBoxEdit cbSkin;
        private DevExpress.XtraEditors.CheckEdit chkTips;
        private DevExpress.XtraEditors.CheckEdit chkSaveLayouts;
        private DevExpress.XtraEditors.CheckEdit chkMultiStockLocations;
        private DevExpress.XtraBars.BarManager barManager;
        private DevExpress.XtraBars.Bar bar1;
        /// <summary>
        /// btnEdit and btnSave are swapped between enabled and disabled by both branches of
        /// HandleFormStateChanges, so only one of them is usable at a time once either branch has
        /// run.
        /// </summary>
        private DevExpress.XtraBars.BarButtonItem btnEdit;
        private DevExpress.XtraBars.BarButtonItem btnSave;
        /// <summary>
        /// Its handler only closes the form; unsaved edits are not written, since only
        /// btnSave_ItemClick calls SaveData.
        /// </summary>
        private DevExpress.XtraBars.BarButtonItem btnClose;
        private DevExpress.XtraBars.BarDockControl barDockControlTop;
        private DevExpress.XtraBars.BarDockControl barDockControlBottom;
        private DevExpress.XtraBars.BarDockControl barDockControlLeft;
        private DevExpress.XtraBars.BarDockControl barDockControlRight;
        /// <summary>
        /// RefreshData sets its data source to jobStatuses, the same list instance bound to
        /// bsJobStatus.
        /// </summary>
        private DevExpress.XtraEditors.LookUpEdit xcbNewJobStatus;
        private System.Windows.Forms.Label goodsTimeLabel;
        private System.Windows.Forms.Label updateUserLabel;
        private System.Windows.Forms.Label updatedLabel;
        private System.Windows.Forms.Label workPhoneLabel;
        private System.Windows.Forms.Label faxLabel;
        private System.Windows.Forms.Label emailLabel;
        private System.Windows.Forms.Label regoNumLabel;
        private System.Windows.Forms.Label keyCodeLabel;
        private System.Windows.Forms.Label versionLabel;
        private System.Windows.Forms.Label demoDateLabel;
        private System.Windows.Forms.Label systemNameLabel;
        private System.Windows.Forms.Label customerNameLabel;
        private System.Windows.Forms.Label address1Label;
        private System.Windows.Forms.Label address2Label;
        private System.Windows.Forms.Label suburbLabel;
        private System.Windows.Forms.Label stateLabel;
        private System.Windows.Forms.Label postCodeLabel;
        private System.Windows.Forms.Label mgrRptFreqLabel;
        private System.Windows.Forms.Label destFaxLabel;
        private System.Windows.Forms.Label destEmailLabel;
        private System.Windows.Forms.Label tATTargetLabel;
        private System.Windows.Forms.Label fTFTargetLabel;
        private System.Windows.Forms.Label rRUWTargetLabel;
        private System.Windows.Forms.Label lastJobNumLabel;
        private System.Windows.Forms.Label lastJobDateLabel;
        private System.Windows.Forms.Label jobPrefixLabel;
        private System.Windows.Forms.Label jobFormLabel;
        private System.Windows.Forms.Label defaultRateLabel;
        private System.Windows.Forms.Label billingIntervalLabel;
        private System.Windows.Forms.Label rptPathLabel;
        private System.Windows.Forms.Label backupPathLabel;
        private System.Windows.Forms.Label gSTRateLabel;
        private System.Windows.Forms.Label label15;
        private System.Windows.Forms.Label databaseVersionLabel;
        private System.Windows.Forms.Label label16;
        private System.Windows.Forms.Label numberOfTillsLabel;
        private System.Windows.Forms.Label adminPasswordLabel;
        private System.Windows.Forms.Label appVersionLabel;
        private System.Windows.Forms.Label label27;
        private System.Windows.Forms.Label label20;
        private System.Windows.Forms.Label label26;
        private System.Windows.Forms.Label label21;
        private System.Windows.Forms.Label label25;
        private System.Windows.Forms.Label label22;
        private System.Windows.Forms.Label label24;
        private System.Windows.Forms.Label label23;
        private System.Windows.Forms.Label label19;
        private System.Windows.Forms.Label label18;
        private System.Windows.Forms.Label sMSCarrierEmailLabel;
        private System.Windows.Forms.Label sMSPhoneNumLabel;
        private System.Windows.Forms.Label sMTPServerLabel;
        private System.Windows.Forms.Label senderEmailLabel;
        private System.Windows.Forms.Label label28;
        private System.Windows.Forms.Label label29;
        private System.Windows.Forms.Label label30;
        private System.Windows.Forms.Label label31;
        private System.Windows.Forms.Label label32;
        private System.Windows.Forms.Label label33;
        private System.Windows.Forms.Label label34;
        private System.Windows.Forms.Label label35;
        private System.Windows.Forms.Label docketPrinterPortLabel;
        private System.Windows.Forms.Label poleDisplayPortLabel;
        private System.Windows.Forms.Label cashDrawerPortLabel;
        private System.Windows.Forms.Label cRUDFormLabel;
        private System.Windows.Forms.Label plantPrefixLabel;
        private System.Windows.Forms.Label label36;
        private System.Windows.Forms.Label label37;
        private System.Windows.Forms.Label label38;
        private System.Windows.Forms.Label label39;
        private System.Windows.Forms.Label label40;
        private System.Windows.Forms.Label label41;
        private System.Windows.Forms.Label label42;
        private System.Windows.Forms.Label label43;
        private System.Windows.Forms.Label label44;
        private System.Windows.Forms.Label label45;
        private System.Windows.Forms.Label label2;
        private DevExpress.XtraEditors.CheckEdit chkComplexCalcs;
        private System.Windows.Forms.BindingSource bsStockTypes;
        private DevExpress.XtraEditors.LabelControl labelControl40;
        private DevExpress.XtraEditors.LabelControl labelControl39;
        private DevExpress.XtraEditors.LabelControl labelControl38;
        private DevExpress.XtraEditors.LabelControl labelControl37;
        /// <summary>
        /// The four stock lookups all take stockTypes as their data source in RefreshData.
        /// </summary>
        private DevExpress.XtraEditors.LookUpEdit xcbStock1;
        private DevExpress.XtraEditors.LookUpEdit xcbStock4;
        private DevExpress.XtraEditors.LookUpEdit xcbStock3;
        private DevExpress.XtraEditors.LookUpEdit xcbStock2;
        private System.Windows.Forms.BindingSource bsProjectStatus;
        private DevExpress.XtraEditors.TextEdit txtBCCEmail;
        private System.Windows.Forms.Label label3;
        private DevExpress.XtraTab.XtraTabPage xTabInspections;
        private DevExpress.XtraEditors.GroupControl grpInspections;
        private System.Windows.Forms.Label label5;
        private DevExpress.XtraEditors.TextEdit txtLastInspectionNum;
        private System.Windows.Forms.Label label6;
        private DevExpress.XtraEditors.DateEdit dteLastInspection;
        private System.Windows.Forms.Label label7;
        private DevExpress.XtraEditors.TextEdit txtInspectionPrefix;
        private DevExpress.XtraEditors.CheckEdit chkAutoInspectionNum;
        private DevExpress.XtraEditors.GroupControl grpInspectionEmails;
        private DevExpress.XtraEditors.CheckEdit chkInspectAutoEmail;
        private DevExpress.XtraEditors.CheckEdit chkInspectEveryChange;
        private DevExpress.XtraEditors.CheckEdit chkInspectNotifyClient;
        private DevExpress.XtraEditors.CheckEdit chkInspectNotifyCustomer;
        private DevExpress.XtraEditors.CheckEdit chkInspectNotifySupervisor;
        private System.Windows.Forms.Label label53;
        private System.Windows.Forms.Label label46;
        private DevExpress.XtraEditors.TextEdit txtInspectionEmails;
        private System.Windows.Forms.BindingSource bsOpPrefs;
        private DevExpress.XtraEditors.CheckEdit chkProjectStores;
        private DevExpress.XtraEditors.CheckEdit chkUserLayouts;
        private DevExpress.XtraEditors.CheckEdit chkPartStocks;
        private DevExpress.XtraEditors.CheckEdit chkEnforcePartPOs;
        private DevExpress.XtraEditors.CheckEdit chkCreditHold;
        private System.Windows.Forms.BindingSource bsGLCodes;
        private DevExpress.XtraEditors.LabelControl labelControl6;
        private DevExpress.XtraEditors.TextEdit txtAssetDefaultTab;
        private DevExpress.XtraEditors.LabelControl labelControl41;
        private DevExpress.XtraEditors.TextEdit txtJobDefaultTab;
        private DevExpress.XtraEditors.CheckEdit chkCertifications;
        private DevExpress.XtraEditors.GroupControl grpExternal;
        private DevExpress.XtraEditors.RadioGroup rgExtAccounting;
        private DevExpress.XtraEditors.CheckEdit chkFlagExportedAsPaid;
        private DevExpress.XtraEditors.CheckEdit chkAccountsActive;
        private DevExpress.XtraTab.XtraTabPage xtabIncidents;
        private System.Windows.Forms.Label label57;
        private System.Windows.Forms.Label label58;
        private DevExpress.XtraEditors.TextEdit txtIncidentNotifications;
        private DevExpress.XtraEditors.GroupControl grpIncident;
        private System.Windows.Forms.Label label59;
        private DevExpress.XtraEditors.TextEdit txtLastIncidentNum;
        private System.Windows.Forms.Label label60;
        private DevExpress.XtraEditors.DateEdit dteLastIncident;
        private System.Windows.Forms.Label label61;
        private DevExpress.XtraEditors.TextEdit txtIncidentPrefix;
        private DevExpress.XtraEditors.CheckEdit chkAutoIncidentNum;
        private DevExpress.XtraEditors.GroupControl grpIncidentEmails;
        private DevExpress.XtraEditors.CheckEdit chkIncidentAutoEmail;
        private DevExpress.XtraEditors.CheckEdit chkIncidentEveryChange;
        private DevExpress.XtraEditors.CheckEdit chkIncidentNotifyClient;
        private DevExpress.XtraEditors.CheckEdit chkIncidentNotifyCustomer;
        private DevExpress.XtraEditors.CheckEdit chkIncidentNotifySuper;
        private DevExpress.XtraTab.XtraTabPage xtabMaps;
        private DevExpress.XtraEditors.LabelControl labelControl42;
        private DevExpress.XtraEditors.SpinEdit spinZoom;
        private DevExpress.XtraEditors.CheckEdit chkAutoCalcGeo;
        private DevExpress.XtraEditors.CheckEdit chkUseCustomerAddressForGeo;
        private DevExpress.XtraEditors.CheckEdit chkUseAssetAddressForGeo;
        private DevExpress.XtraEditors.CheckEdit checkEdit2;
        private DevExpress.XtraEditors.CheckEdit checkEdit1;
        private DevExpress.XtraEditors.SimpleButton btnSetLatLongs;
        private DevExpress.XtraTab.XtraTabPage xtabPhone;
        private DevExpress.XtraEditors.CheckEdit chkAutoEmailCalls;
        private DevExpress.XtraEditors.CheckEdit chkEmailToCustomer;
        private DevExpress.XtraEditors.CheckEdit chkEmailToReferred;
        private DevExpress.XtraEditors.CheckEdit checkEdit4;
        private DevExpress.XtraEditors.TextEdit txtPhoneNotificationEmails;
        private DevExpress.XtraEditors.LabelControl lblNotificationEmails;
        private DevExpress.XtraTab.XtraTabPage xtabQuotes;
        private DevExpress.XtraEditors.TextEdit txtLastQuoteNum;
        private DevExpress.XtraEditors.LabelControl lblLastQuoteNum;
        private DevExpress.XtraEditors.DateEdit dteLastQuoteDate;
        private DevExpress.XtraEditors.LabelControl lblLastQuoteDate;
        private DevExpress.XtraEditors.TextEdit txtQuotePrefix;
        private DevExpress.XtraEditors.LabelControl lblQuotePrefix;
        private DevExpress.XtraEditors.CheckEdit chkAutoQuoteNum;
        private DevExpress.XtraEditors.CheckEdit chkAutoQuoteEmail;
        private DevExpress.XtraEditors.CheckEdit chkQuoteEveryChange;
        private DevExpress.XtraEditors.CheckEdit chkQuoteCustNotif;
        private DevExpress.XtraEditors.CheckEdit chkQuoteSuperNotif;
        private DevExpress.XtraEditors.TextEdit txtQuoteNotificationEmails;
        private DevExpress.XtraEditors.LabelControl lblQuoteNotificationEmails;
        private DevExpress.XtraEditors.SpinEdit spinQuoteForm;
        private DevExpress.XtraEditors.LabelControl lblQuoteForm;
        private DevExpress.XtraEditors.SpinEdit spinDefaultAdminPercentage;
        private DevExpress.XtraEditors.LabelControl lblDefaultAdminPercentage;
        private DevExpress.XtraEditors.SpinEdit spinDefaultMarginPercentage;
        private DevExpress.XtraEditors.LabelControl lblDefaultMarginPercentage;
        private DevExpress.XtraTab.XtraTabPage xtabDocs;
        private System.Windows.Forms.Label label62;
        private System.Windows.Forms.Label label63;
        private DevExpress.XtraEditors.TextEdit txtDocNotificationEmails;
        private DevExpress.XtraEditors.GroupControl groupControl1;
        private DevExpress.XtraEditors.CheckEdit chkDeleteFileFromFolder;
        private System.Windows.Forms.Label label64;
        private DevExpress.XtraEditors.TextEdit txtLastDocNum;
        private System.Windows.Forms.Label label65;
        private DevExpress.XtraEditors.DateEdit dteLastDoc;
        private System.Windows.Forms.Label label66;
        private DevExpress.XtraEditors.TextEdit txtDocPrefix;
        private DevExpress.XtraEditors.CheckEdit chkAutoDocNum;
        private DevExpress.XtraEditors.GroupControl groupControl7;
        private DevExpress.XtraEditors.CheckEdit chkDocAutoEmail;
        private DevExpress.XtraEditors.CheckEdit chkDocEveryChange;
        private DevExpress.XtraEditors.CheckEdit chkDocNotifyClient;
        private DevExpress.XtraEditors.CheckEdit chkDocNotifySupervisor;
        private DevExpress.XtraEditors.CheckEdit chkSOPsOnOff;
        private DevExpress.XtraEditors.CheckEdit chkServicesOnOff;
        private DevExpress.XtraEditors.CheckEdit chkATMOnOff;
        private DevExpress.XtraEditors.CheckEdit chkProjectsOnOff;
        private DevExpress.XtraEditors.CheckEdit chkSafetyOnOff;
        private DevExpress.XtraEditors.CheckEdit chkLicensingOnOff;
        private DevExpress.XtraEditors.CheckEdit chkCertificationOnOff;
        private DevExpress.XtraEditors.CheckEdit chkInspectionsOnOff;
        private DevExpress.XtraTab.XtraTabPage xtabCustomers;
        private DevExpress.XtraEditors.LabelControl labelControl43;
        private DevExpress.XtraEditors.TextEdit txtCustomerDefaultTab;
        private DevExpress.XtraEditors.CheckEdit chkEncryptCC;
        private DevExpress.XtraEditors.CheckEdit chkCustomerAutoClose;
        private DevExpress.XtraEditors.CheckEdit chkCustomerAutoConfirm;
        private DevExpress.XtraEditors.GroupControl grpCustomer;
        private System.Windows.Forms.Label label4;
        private DevExpress.XtraEditors.TextEdit txtCustomerNum;
        private System.Windows.Forms.Label label56;
        private DevExpress.XtraEditors.DateEdit dteLastCustomerDate;
        private System.Windows.Forms.Label label67;
        private DevExpress.XtraEditors.TextEdit txtCustomerPrefix;
        private DevExpress.XtraEditors.CheckEdit chkAutoCustomerNum;
        private System.Windows.Forms.Label lblCustCrud;
        private DevExpress.XtraEditors.SpinEdit spinCustomerCRUD;
        private DevExpress.XtraEditors.GroupControl groupControl9;
        private DevExpress.XtraEditors.CheckEdit chkCustomerAutoEmail;
        private DevExpress.XtraEditors.CheckEdit chkCustomerEveryChange;
        private DevExpress.XtraEditors.CheckEdit chkCustomerNotifyCustomer;
        private DevExpress.XtraEditors.CheckEdit chkCustomerNotifySupervisor;
        private DevExpress.XtraEditors.CheckEdit chkCustomerAutoEdit;
        private DevExpress.XtraEditors.CheckEdit chkEnforceCustomerQA;
        private System.Windows.Forms.Label label69;
        private DevExpress.XtraEditors.TextEdit txtCustomerNotificationEmails;
        private System.Windows.Forms.Label label68;
        private DevExpress.XtraEditors.TextEdit txtCCEncryptKey;
        private DevExpress.XtraTab.XtraTabPage xTabWebJobs;
        private DevExpress.XtraEditors.CheckEdit chkDisplayQuote;
        private DevExpress.XtraEditors.CheckEdit chkDisplayOrderNum;
        private DevExpress.XtraEditors.CheckEdit chkDisplayAsset;
        private DevExpress.XtraEditors.CheckEdit chkEnforceJobQA;
        private DevExpress.XtraEditors.CheckEdit checkEdit3;
        private DevExpress.XtraEditors.CheckEdit chkEnforceAssetQA;
        private DevExpress.XtraEditors.CheckEdit chkDisplayParent;
        private DevExpress.XtraEditors.SpinEdit spinJobHistoryDepth;
        private DevExpress.XtraEditors.LabelControl lblJobHistoryDepth;
        private DevExpress.XtraEditors.CheckEdit chkGetGPS;
        private DevExpress.XtraEditors.CheckEdit chkGetSignature;
        private DevExpress.XtraEditors.CheckEdit chkGetFuel;
        private DevExpress.XtraEditors.CheckEdit chkTimeAudit;
        private DevExpress.XtraEditors.CheckEdit chkSendEmails;
        private DevExpress.XtraTab.XtraTabPage xTabTimesheets;
        private DevExpress.XtraEditors.RadioGroup rgOvertime;
        private System.Windows.Forms.Label label72;
        private System.Windows.Forms.Label label71;
        private System.Windows.Forms.Label label55;
        private System.Windows.Forms.Label label52;
        private System.Windows.Forms.Label label70;
        private System.Windows.Forms.Label label54;
        private DevExpress.XtraEditors.SpinEdit spinOvertime2;
        private DevExpress.XtraEditors.SpinEdit spinOvertime1;
        private DevExpress.XtraEditors.SpinEdit spinOrdinaryHours;
        private DevExpress.XtraEditors.SpinEdit spinShiftMaxHours;
        private DevExpress.XtraEditors.SpinEdit spinShiftHours;
        private System.Windows.Forms.Label label51;
        private DevExpress.XtraEditors.TextEdit txtTimesheetEmails;
        private DevExpress.XtraEditors.GroupControl grpTimesheets;
        private System.Windows.Forms.Label label47;
        private DevExpress.XtraEditors.TextEdit txtLastTimesheetNum;
        private System.Windows.Forms.Label label48;
        private DevExpress.XtraEditors.DateEdit dteLastTimesheet;
        private System.Windows.Forms.Label label49;
        private DevExpress.XtraEditors.TextEdit txtTimesheetPrefix;
        private DevExpress.XtraEditors.CheckEdit chkAutoTimesheetNum;
        private System.Windows.Forms.Label label50;
        private DevExpress.XtraEditors.SpinEdit spinTimeForm;
        private DevExpress.XtraEditors.GroupControl grpTimesheetEmails;
        private DevExpress.XtraEditors.CheckEdit chkTimesheetAutoEmail;
        private DevExpress.XtraEditors.CheckEdit chkTimesheetEveryChange;
        private DevExpress.XtraEditors.CheckEdit chkTimesheetNotifyClient;
        private DevExpress.XtraEditors.CheckEdit chkTimesheetNotifyCustomer;
        private DevExpress.XtraEditors.CheckEdit chkTimesheetNotifySupervisor;
        private DevExpress.XtraEditors.LabelControl labelControl44;
        private DevExpress.XtraEditors.ComboBoxEdit cbMapProvider;
        private DevExpress.XtraEditors.ButtonEdit txtMarkerImage;
        private DevExpress.XtraEditors.LabelControl labelControl45;
        /// <summary>
        /// Each file path handler declares a local SaveFileDialog also called ofd, which hides this
        /// field inside those lambdas, so none of the handlers uses this OpenFileDialog.
        /// </summary>
        private System.Windows.Forms.OpenFileDialog ofd;
        private DevExpress.XtraEditors.CheckEdit chkAutomaticUpdates;
        private System.Windows.Forms.Label label73;
        /// <summary>
        /// Its items are the three doubles added in Preferences_Load, so a picked value arrives as
        /// a boxed double.
        /// </summary>
        private DevExpress.XtraEditors.ComboBoxEdit cbServiceBase;
        private System.Windows.Forms.BindingSource bsQuotePrefs;
        private DevExpress.XtraEditors.CheckEdit chkSWMS;
        /// <summary>
        /// Designer container for components that need disposing with the form.
        /// </summary>
        private System.ComponentModel.IContainer components;

        /// <summary>
        /// Only the designer controls are built here; no settings are read until the Load event
        /// runs RefreshData, so Tips and the settings fields are null before the form is shown.
        /// </summary>
        public Preferences()
        {
            InitializeComponent();
        }

        /// <summary>
        /// F4 switches the form into edit mode. See HandleFormStateChanges.
        /// </summary>
        private void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            HandleFormStateChanges(Keys.F4);
        }


        /// <summary>
        /// The Close call raises FormClosed, whose handler sets DialogResult to OK for this path
        /// too.
        /// </summary>
        private void btnClose_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// The order matters: RefreshData must fill Sys and the other fields before anything reads
        /// them, and the skin list can only be built after BlobSkin.Register has run.
        /// </summary>
        private void Preferences_Load(object sender, EventArgs e)
        {


            // Replaces every settings field and list with fresh objects and repoints the binding
            // sources and lookups at them.
            RefreshData();

            // The fixed choices offered for the service base are 40, 80 and 160.
            BindingList<double> serviceBases = new BindingList<double>() { 40.0, 80.0, 160.0 };
            // AddRange copies the three values into the combo's own item collection; the
            // BindingList is not kept, so later changes to it would not reach the combo.
            cbServiceBase.Properties.Items.AddRange(serviceBases);

            // The bonus skins must be registered before SkinManager.Default.Skins is enumerated,
            // otherwise they are left out of the skin list.
            DevExpress.Skins.BlobSkin.Register();
            // Lets DevExpress skins paint the frames of skinnable forms such as this XtraForm.
            DevExpress.Skins.SkinManager.EnableFormSkins();
            BindingList<Skin> skins = new BindingList<Skin>();
            // One Skin entry is added per registered skin container, in the order SkinManager
            // returns them.
            foreach (DevExpress.Skins.SkinContainer container in DevExpress.Skins.SkinManager.Default.Skins)
            {

                // Each skin keeps two names: Name is shown to the user, and SkinName is the value
                // written on save.
                skins.Add(new Skin(container.SkinName, container.SkinSkinName));

            }


            // The Skin objects are added before BindDataToControls runs, matching the skin list
            // built just above.
            cbSkin.Properties.Items.AddRange(skins);
            BindDataToControls();

            // Keys.Escape matches neither branch of HandleFormStateChanges, so nothing changes
            // here and the form opens with the enabled states set in the designer.
            HandleFormStateChanges(Keys.Escape);
        }

        /// <summary>
        /// F4 enters edit mode and F6 returns to view mode. Any other key does nothing.
        /// </summary>
        private void HandleFormStateChanges(Keys keyData)
        {

            // This branch reads Sys.SystemName, so it depends on Preferences_Load having run
            // RefreshData; called on a form that never loaded, Sys is null and the read throws.
            if (keyData == Keys.F4)
            {

                //enable edit controls on panels
                grpCustomer.Enabled = true;
                // The same eighteen groups are switched back off in the F6 branch; a group added
                // to one list and not the other stays in whichever state it was last given, and
                // groups in neither list, such as grpJobControl, keep their designer state.
                grpEmail.Enabled = true;
                grpModules.Enabled = true;
                grpMgrRpt.Enabled = true;
                grpPassword.Enabled = true;
                grpQA.Enabled = true;
                grpRate.Enabled = true;
                grpRego.Enabled = true;
                grpStartup.Enabled = true;
                grpExternal.Enabled = true;
                grpProjectControl.Enabled = true;
                grpProjectEmails.Enabled = true;
                grpInspections.Enabled = true;
                grpInspectionEmails.Enabled = true;
                grpIncident.Enabled = true;
                grpIncidentEmails.Enabled = true;
                grpTimesheets.Enabled = true;
                grpTimesheetEmails.Enabled = true;

                //file path textbox blockage
                txtAIDataPath.Properties.ReadOnly = true;
                // These four path boxes are made read-only in edit mode and writable again by F6.
                txtAIFormPath.Properties.ReadOnly = true;
                txtMarkerImage.Properties.ReadOnly = true;
                txtMDFPath.Properties.ReadOnly = true;

                //the activation key is typed in edit mode
                txtRegoCode.Properties.ReadOnly = false;

                //disable the lookup editors for the corresponding checkedit boxes
                xcbInvGL.Enabled = false;
                
                //take out the readonly tag for the grids
                gvw.OptionsBehavior.ReadOnly = false;

                //turn off the edit button, and turnon the save button
                btnEdit.Enabled = false;
                // With Save enabled and Edit disabled, btnSave_ItemClick becomes the only way out
                // of edit mode other than closing the form.
                btnSave.Enabled = true;

                //store the system name
                Session.SystemName = Sys.SystemName;


            }
            else if (keyData == Keys.F6)
            {


                //turn on the edit button and turn off the save button
                btnEdit.Enabled = true;
                // btnSave_ItemClick has already set these two before calling F6, so here they are
                // set a second time to the same values.
                btnSave.Enabled = false;


                //turn off all the controls
                grpCustomer.Enabled = false;
                // Mirrors the enabling list in the F4 branch group for group.
                grpEmail.Enabled = false;
                grpModules.Enabled = false;
                grpMgrRpt.Enabled = false;
                grpPassword.Enabled = false;
                grpQA.Enabled = false;
                grpRate.Enabled = false;
                grpRego.Enabled = false;
                grpStartup.Enabled = false;
                grpExternal.Enabled = false;
                grpProjectControl.Enabled = false;
                grpProjectEmails.Enabled = false;
                grpInspections.Enabled = false;
                grpInspectionEmails.Enabled = false;
                grpIncident.Enabled = false;
                grpIncidentEmails.Enabled = false;
                grpTimesheets.Enabled = false;
                grpTimesheetEmails.Enabled = false;


                //enable the lookup editors for the corresponding checkedit boxes
                xcbInvGL.Enabled = true;

                //file path textbox blockage
                txtAIDataPath.Properties.ReadOnly = false;
                // Reverses the read-only state the F4 branch gave these four boxes.
                txtAIFormPath.Properties.ReadOnly = false;
                txtMarkerImage.Properties.ReadOnly = false;
                txtMDFPath.Properties.ReadOnly = false;

                //force the form to repaint
                this.Refresh();



            }

        }


        /// <summary>
        /// The steps run in order: controls into objects, theme skin, write to the database,
        /// refresh Session.SystemName, then back to view mode.
        /// </summary>
        private void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Runs first so the objects that SaveData writes hold the values currently in the
            // controls.
            GetDataFromControls();
            //pass the skin through
            try { Prefs.ThemeSkin = ((Skin)cbSkin.EditValue).SkinName; }
            catch { Prefs.ThemeSkin = "DevExpress Style"; }
            // Writes all seventeen settings rows, then every element of the five lists; the
            // ThemeSkin set just above is part of the Prefs row written here.
            SaveData();

            //store the system name
            Session.SystemName = Sys.SystemName;

            //turn on the edit button, and turn off the save button
            btnEdit.Enabled = true;
            // After Save, Session.SystemName holds Sys.SystemName as read after SaveData, so a Sys
            // replaced through the ref parameter is the one used.
            btnSave.Enabled = false;

            // F6 puts the form back into view mode: the groups are disabled and the Edit/Save
            // buttons are swapped back.
            HandleFormStateChanges(Keys.F6);
        }

        /// <summary>
        /// This exposes the same list instance that is bound to bsTips and saved by
        /// btnSave_ItemClick.
        /// </summary>
        public List<Tip> Tips
        {
            // Returns null until Preferences_Load has run RefreshData.
            get { return tips; }
            // A list set before the form loads is replaced when RefreshData reassigns tips; one
            // set afterwards is what SaveData iterates, while bsTips keeps the list RefreshData
            // gave it.
            set { tips = value; }
        }


        //the file path button listeners
        private void txtMDFPath_ButtonClick(object sender, DevExpress.XtraEditors.Controls.ButtonPressedEventArgs e)
        {

            // This handler already runs on the UI thread, so Invoke runs the delegate
            // synchronously before returning.
            Invoke(new Action(() =>
            {
                // A save dialog is used so that a path that does not exist yet can be picked.
                // CheckFileExists is false, and OverwritePrompt only asks for confirmation. Only
                // the text box changes; no file is written here.
                SaveFileDialog ofd = new SaveFileDialog();
                // Only the starting name in the dialog; the user may pick any other name or
                // folder.
                ofd.FileName = "assets.mdf";

                // DefaultExt is appended when the typed name has no extension, so typing assets
                // gives assets.mdf.
                ofd.DefaultExt = "mdf";
                // A filter string pairs a description with a pattern, separated by a vertical bar,
                // so only .mdf files are listed.
                ofd.Filter = "NorlaVio Replication files (*.mdf)|*.mdf";
                ofd.OverwritePrompt = true;
                ofd.CheckFileExists = false;

                // Cancelling the dialog leaves txtMDFPath unchanged.
                if (ofd.ShowDialog() == System.Windows.Forms.DialogResult.OK)
                {
                    // Only the text box changes; the new path reaches the settings object when the
                    // form's data is read back on save.
                    txtMDFPath.Text = ofd.FileName;
                }

            }));

        }

        /// <summary>
        /// Runs the same dialog pattern as txtMDFPath_ButtonClick, synchronously on the UI thread.
        /// </summary>
        private void txtMarkerImage_ButtonClick(object sender, DevExpress.XtraEditors.Controls.ButtonPressedEventArgs e)
        {

            // This follows the same pattern as the MDF path: only the chosen path is stored, and
            // the file itself is neither created nor read.
            Invoke(new Action(() =>
            {
                SaveFileDialog ofd = new SaveFileDialog();
                // The suggested name and the .png filter only shape the dialog; any path the user
                // confirms is accepted.
                ofd.FileName = "look_up_pin.png";

                ofd.DefaultExt = "png";
                ofd.Filter = "Map Marker Image Files (*.png)|*.png";
                ofd.OverwritePrompt = true;
                ofd.CheckFileExists = false;


                if (ofd.ShowDialog() == System.Windows.Forms.DialogResult.OK)
                {
                    // Cancel keeps the previous marker image path.
                    txtMarkerImage.Text = ofd.FileName;
                }



            }));

        }

        /// <summary>
        /// Same dialog pattern as the MDF path, for the JalnoLor ink data file.
        /// </summary>
        private void txtAIDataPath_ButtonClick(object sender, DevExpress.XtraEditors.Controls.ButtonPressedEventArgs e)
        {
            Invoke(new Action(() =>
            {
                SaveFileDialog ofd = new SaveFileDialog();
                // DefaultExt faed is added to a typed name with no extension, so typing aidata
                // yields aidata.faed.
                ofd.FileName = "aidata.Faed";

                ofd.DefaultExt = "faed";
                ofd.Filter = "JalnoLor Ink Data Files (*.faed)|*.faed";
                ofd.OverwritePrompt = true;
                ofd.CheckFileExists = false;


                if (ofd.ShowDialog() == System.Windows.Forms.DialogResult.OK)
                {
                    // Only the chosen path is stored; the data file is neither created nor opened.
                    txtAIDataPath.Text = ofd.FileName;
                }



            }));
        }

        /// <summary>
        /// Same dialog pattern, for the JalnoLor form data file with the .faad extension.
        /// </summary>
        private void txtAIFormPath_ButtonClick(object sender, DevExpress.XtraEditors.Controls.ButtonPressedEventArgs e)
        {
            Invoke(new Action(() =>
            {
                SaveFileDialog ofd = new SaveFileDialog();
                ofd.FileName = "aiforms.faad";

                ofd.DefaultExt = "faad";
                ofd.Filter = "JalnoLor Form Data Files (*.faad)|*.faad";
                ofd.OverwritePrompt = true;
                ofd.CheckFileExists = false;

                if (ofd.ShowDialog() == System.Windows.Forms.DialogResult.OK)
                {
                    // Cancel leaves the current form path as it was.
                    txtAIFormPath.Text = ofd.FileName;
                }



            }));
        }

        #region objects for managing the skins

        /// <summary>
        /// A display/value pair for the skin combo box. EditValue holds the whole object, which
        /// btnSave_ItemClick casts back.
        /// </summary>
        private class Skin
        {

            /// <summary>
            /// Preferences_Load passes the container's SkinName as name and its SkinSkinName as
            /// skinName.
            /// </summary>
            public Skin(string name, string skinName)
            {
                this.Name = name;
                this.SkinName = skinName;
            }

            /// <summary>
            /// Shown in the combo box through ToString.
            /// </summary>
            public string Name { get; set; }
            /// <summary>
            /// The value btnSave_ItemClick copies into Prefs.ThemeSkin.
            /// </summary>
            public string SkinName { get; set; }

            /// <summary>
            /// The combo box displays items by ToString, so without this override each entry would
            /// show the class name instead of the skin name.
            /// </summary>
            public override string ToString()
            {
                return Name;
            }

        }

        #endregion

        /// <summary>
        /// The whole handler runs inside Invoke on the UI thread, so both message boxes are modal
        /// to this form and the handler returns only after the user closes one.
        /// </summary>
        private void btnRego_Click(object sender, EventArgs e)
        {

            Invoke(new Action(() =>
            {
                // A new ValidationLogic is made on each click; nothing from it is kept between
                // clicks.
                ValidationLogic validationLogic = new ValidationLogic();
                // ResetCode is passed the entered code before the check below, so it receives the
                // code whether or not the code turns out to be valid.
                validationLogic.ResetCode(txtRegoCode.Text);

                // The code is accepted only if its decrypted form exactly equals
                // Session.SystemName. That value is set on entering edit mode or after saving.
                if (Resetter.Decrypt(txtRegoCode.Text) == Session.SystemName)
                {
                    // Reached when the comparison matches; this branch only shows a message and
                    // changes no settings.
                    System.Windows.Forms.MessageBox.Show("Please restart NorlaVio to update the changes?", "Restart?", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
                }
                else
                {
                    // Shown for every mismatch; the comparison uses string equality, which is
                    // ordinal and case-sensitive, so a decrypted abc does not match a system name
                    // ABC.
                    System.Windows.Forms.MessageBox.Show("Invalid Registration or expired code.", "Registration error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
                }

            }));

        }

        /// <summary>
        /// Creates an EditedFilesHarvester and calls Harvest on it; the object is not kept after
        /// the call.
        /// </summary>
        private void simpleButton1_Click(object sender, EventArgs e)
        {
            // A fresh harvester is built on each click, so nothing carries over between clicks.
            EditedFilesHarvester efh = new EditedFilesHarvester();
            // Its return value, if any, is not used here.
            efh.Harvest();


        }

        /// <summary>
        /// Runs after the form has closed, whether through btnClose or the window's own close
        /// button.
        /// </summary>
        private void Preferences_FormClosed(object sender, FormClosedEventArgs e)
        {
            // DialogResult is OK however the window is closed, so a caller using ShowDialog cannot
            // tell from the result whether anything was saved.
            this.DialogResult = System.Windows.Forms.DialogResult.OK;

        }

    }
}
