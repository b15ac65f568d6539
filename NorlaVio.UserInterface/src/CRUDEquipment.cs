/*
 * Holds the state of the equipment edit form: two public IDs, one load flag per tab area, cached
 * lists of business entities, and the editors, grids, columns and binding sources laid out on the
 * form. The guarded loaders in the tab-data part use them in the same order: test the area's flag,
 * fetch a list by the record's key or a whole lookup table, store it in the list field, hand it to
 * the matching BindingSource, then set the flag. Services, fuel, photos, jobs and incidents are
 * keyed on Equipment.ID, while activities, approved parts and child assets are keyed on intID. The
 * jobs and servicing loaders also add colour conditions to their grids on that first run.
 */
using System.Collections.Generic;
using DevExpress.XtraEditors;
using NorlaVio.BusinessEntities;

namespace NorlaVio.UserInterface
{
    public partial class CRUDEquipment : XtraForm
    {
        /// <summary>
        /// Public and writable, so a caller can set it before the form is shown. Nothing in this
        /// declaration ties it to EquipmentID, so the two can hold different values.
        /// </summary>
        public int intID;
        /// <summary>
        /// Public and writable, like intID. Keep the two distinct when reading or assigning.
        /// </summary>
        public int EquipmentID;
        private int CustID;
        /// <summary>
        /// Form already has a Name property, and this private field hides it inside the class. An
        /// unqualified Name in this class reads and writes this string, while base.Name or
        /// ((Control)this).Name still reaches the control's own name. Code outside the class that
        /// reads Name on the form sees the inherited property, not this field, so the two can
        /// differ.
        /// </summary>
        private string Name;
        /// <summary>
        /// The fields in this run are plain bools, so each starts as false until code sets it.
        /// </summary>
        private bool boolNew;
        /// <summary>
        /// Both warranty handlers, dteAcquired_Leave and txtWarrantyDuration_Leave, test this
        /// before anything else. While it is false, leaving either field never touches
        /// dteWarrantyExpires, whatever the duration text or acquired date hold. While it is true,
        /// the expiry is rewritten each time either field loses focus and the other checks pass.
        /// </summary>
        private bool boolEditMode;
        /// <summary>
        /// One flag per area, named after the tab pages declared below (jobs, timesheets, purchase
        /// orders and so on). Add a matching flag when adding a new area.
        /// </summary>
        private bool boolJobs;
        private bool boolTimesheets;
        private bool boolInspections;
        private bool boolPOs;
        private bool boolCerts;
        /// <summary>
        /// Guards GetServiceData, which loads the service list and also passes three format
        /// conditions to gvwService.FormatConditions.AddRange. Clearing this flag to force a reload
        /// would run that AddRange again with the same three condition objects. Their limits are
        /// reset from the entity's current hour figures at the same time, so a reload also moves
        /// the colour bands.
        /// </summary>
        private bool boolServices;
        /// <summary>
        /// Guards GetFuelData. Once it is set, transactions added elsewhere while the form is open
        /// do not show in bsFuel until the flag is cleared and GetFuelData runs again, because the
        /// list is fetched only on the first call.
        /// </summary>
        private bool boolFuel;
        /// <summary>
        /// One flag covers six fetches in GetIncidentData: the incidents for this asset plus five
        /// whole lookup tables. The flag is set only after all six are fetched and bound, so if any
        /// of them throws, the next call repeats all six, including the ones that had already
        /// succeeded.
        /// </summary>
        private bool boolIncidents;
        private bool boolDocs;
        /// <summary>
        /// Guards GetPhotoData. The photo list is fetched once per form, so a photo added or
        /// removed after that first load shows only if photos or bsEquipPics is changed directly,
        /// or this flag is cleared and the loader runs again.
        /// </summary>
        private bool boolPhotos;
        private bool boolActivities;
        /// <summary>
        /// Set at the end of GetApprovedPartsData whether or not stock items were fetched. On a
        /// first load with no approved parts, or with intID at 0, stockItems stays null and
        /// bsStockItems keeps its earlier source. Because the flag is now true, a part added later
        /// does not bring in the stock catalogue on the next call.
        /// </summary>
        private bool boolParts;
        /// <summary>
        /// Guards GetChildrenData. The child query uses whatever intID holds at that moment, not
        /// Equipment.ID. With intID at 0 it asks for equipment whose ParentID is 0, and once this
        /// flag is set no second query runs when intID later changes.
        /// </summary>
        private bool boolChildren;

        /// <summary>
        /// The record this form edits. It is null until assigned, so code that reaches it before
        /// loading must allow for null.
        /// </summary>
        private Equipment _Equipment;
        private EquipmentType AssetType;
        /// <summary>
        /// The lists from here to the control declarations are all null until assigned. A binding
        /// or lookup built on one before it is filled will see no list.
        /// </summary>
        private List<Job> jobs;
        private Customer Customer;
        private List<Customer> owners;
        private List<Equipment> parents;
        /// <summary>
        /// Filled by GetChildrenData with the Equipment rows whose ParentID equals intID, then
        /// handed to bsChildren. It is assigned once and not refreshed while boolChildren stays
        /// true, so child assets created or re-parented from this form or elsewhere do not appear
        /// until the flag is cleared.
        /// </summary>
        private List<Equipment> children;
        private List<EquipStatu> eStatus;
        private List<Department> departments;
        private List<GLAccount> costCodes;
        private List<EquipmentType> equipTypes;
        /// <summary>
        /// Holds BusinessEntities.JobStatuses records. This file imports only the BusinessEntities
        /// namespace, so the bare name resolves there. GetJobData sits in a file that imports both
        /// namespaces and writes BusinessLogicLayer.JobStatuses.Find() to reach the fetch.
        /// SetGridStyleConditions walks this list, so it must be filled first. An empty list adds
        /// no job styles but the four certification conditions are still added.
        /// </summary>
        private List<JobStatuses> jobStatus;
        /// <summary>
        /// Filled in GetJobData by JobTypes.Find(), which takes no filter, so it holds every job
        /// type rather than only those used by this asset's jobs. It is bound to bsJobTypes in the
        /// same step as jobs and job statuses, and all three are fetched before any of them is
        /// bound.
        /// </summary>
        private List<JobType> jobTypes;
        private List<Employee> employees;
        private List<Location> locations;

        private List<Supplier> suppliers;
        private List<EquipmentCategory> categories;
        private List<Group> groups;
        /// <summary>
        /// Replaced on every GetActivityData call with the activities whose EquipID equals intID,
        /// and bsActivities is pointed at the new list each time. Each call therefore costs one
        /// query, and the grid always shows the list from the latest call, not the first.
        /// </summary>
        private List<Activity> activities;
        /// <summary>
        /// Loaded once by GetServiceData with EquipID matched against Equipment.ID. Unlike
        /// activities and children, which key on intID, this fetch and the colour bands built right
        /// after it both read the Equipment entity. That entity must therefore be set before the
        /// servicing data first loads.
        /// </summary>
        private List<EquipmentService> services;
        private List<PreStart> prestarts;
        private List<TimeSheet> timesheets;
        private List<PurchaseOrder> purchaseOrders;
        private List<Courier> couriers;

        /// <summary>
        /// Kept apart from jobs, so timesheet lookups and the jobs grid can hold different sets.
        /// </summary>
        private List<Job> timesheetJobs;
        private List<Certification> certifications;
        private List<CertificationGroup> certGroups;
        private List<CertificationType> certTypes;
        private List<CertificationCategory> certCats;
        private List<EquipmentChargeRate> eqChargeRates;

        /// <summary>
        /// Keyed on intID through the EquipmentID field. GetApprovedPartsData reads its Count
        /// straight after the fetch to decide whether the stock catalogue is needed. With intID
        /// above 0 and one or more parts, StockItems.Find() runs. With intID 0, or with no parts,
        /// it does not.
        /// </summary>
        private List<ApprovedPart> approvedParts;
        /// <summary>
        /// The whole stock catalogue from StockItems.Find(), not narrowed to this asset. It stays
        /// null for a record with intID 0 or an asset with no approved parts at first load, so any
        /// code that reads it must allow for null.
        /// </summary>
        private List<StockItem> stockItems;
        private List<DocManagement> docs;
        /// <summary>
        /// Filled in GetPhotoData with the photos whose EquipmentID equals Equipment.ID, then
        /// assigned to bsEquipPics. Adding to or removing from this list changes what bsEquipPics
        /// holds, because the binding source points at this same List rather than a copy of its
        /// items.
        /// </summary>
        private List<EquipmentPhoto> photos;
        private List<TimeSheetActivity> tsActivities;
        /// <summary>
        /// Holds the vehicle transactions whose VehicleID equals Equipment.ID. GetFuelData binds it
        /// to bsFuel, not to bsVehicleTrans, so those two binding sources can hold different data,
        /// and changing one does not refresh the other.
        /// </summary>
        private List<VehicleTransaction> fuelTrans;
        private List<DocType> docTypes;
        private List<DocCategory> docCategories;

        private List<Site> sites;
        /// <summary>
        /// Matched on AssetID against Equipment.ID in GetIncidentData and bound to bsIncidents. It
        /// is filled in the same guarded block as the five lookup lists below, so it and they are
        /// loaded together and reloaded together.
        /// </summary>
        private List<BusinessEntities.Incident> incidents;
        /// <summary>
        /// This and the four lists after it are whole lookup tables fetched with Find() on the
        /// first GetIncidentData call and never filtered by asset. Each goes to its own binding
        /// source: bsIncidentCategory, bsIncidentStatus, bsIncidentType, bsDamageType and
        /// bsDamageResponse. Swapping one list out later means setting that binding source's
        /// DataSource again.
        /// </summary>
        private List<IncidentCategory> incidentCats;
        private List<IncidentStatus> incidentStatus;
        private List<IncidentType> incidentTypes;
        private List<DamageType> damageTypes;
        private List<DamageResponse> damageResponses;

        /// <summary>
        /// This container follows the Windows Forms designer pattern. Components added to it are
        /// disposed with it, so anything created outside it needs its own disposal.
        /// </summary>
        private System.ComponentModel.IContainer components;
        /// <summary>
        /// Each grid and lookup below has its own BindingSource. Replacing the list behind one
        /// means setting its DataSource again, because assigning a new List to the field alone does
        /// not rebind.
        /// </summary>
        private System.Windows.Forms.BindingSource bsEquipment;
        /// <summary>
        /// The bar manager owns the toolbar and its buttons. The four dock controls below must stay
        /// registered with it, or the bar has no place to dock.
        /// </summary>
        private DevExpress.XtraBars.BarManager barManager;
        private DevExpress.XtraBars.Bar bar1;
        private DevExpress.XtraBars.BarButtonItem btnNew;
        private DevExpress.XtraBars.BarButtonItem btnEdit;
        private DevExpress.XtraBars.BarButtonItem btnDelete;
        private DevExpress.XtraBars.BarButtonItem btnSave;
        private DevExpress.XtraBars.BarButtonItem btnPrint;
        private DevExpress.XtraBars.BarButtonItem btnClose;
        private DevExpress.XtraBars.BarDockControl barDockControlTop;
        private DevExpress.XtraBars.BarDockControl barDockControlBottom;
        private DevExpress.XtraBars.BarDockControl barDockControlLeft;
        private DevExpress.XtraBars.BarDockControl barDockControlRight;
        private DevExpress.XtraEditors.GroupControl grpEquip;
        private DevExpress.XtraEditors.LookUpEdit xcbEquipStatus;
        private System.Windows.Forms.Label lblEquipUpdated;
        private System.Windows.Forms.BindingSource bsParents;
        private System.Windows.Forms.BindingSource bsLocations;
        private DevExpress.XtraEditors.TextEdit txtPlantID;
        private DevExpress.XtraEditors.LookUpEdit xcbOwners;
        private System.Windows.Forms.BindingSource bsCustomers;
        private DevExpress.XtraEditors.TextEdit txtDescrip;
        private DevExpress.XtraEditors.TextEdit txtModel;
        private System.Windows.Forms.Label label46;
        private DevExpress.XtraTab.XtraTabControl xtabEquipment;
        private DevExpress.XtraTab.XtraTabPage xtabEquipDetails;
        private DevExpress.XtraEditors.DateEdit dteInsurance;
        private DevExpress.XtraEditors.DateEdit dteTested;
        private DevExpress.XtraEditors.DateEdit dteCertification;
        private DevExpress.XtraEditors.DateEdit dteInspection;
        private System.Windows.Forms.BindingSource bsEquipmentTypes;
        private DevExpress.XtraTab.XtraTabPage xtabGL;
        private DevExpress.XtraEditors.GroupControl grpAssetDates;
        private System.Windows.Forms.Label label35;
        private System.Windows.Forms.Label label34;
        private DevExpress.XtraEditors.DateEdit dteDestroyed;
        /// <summary>
        /// dteAcquired_Leave starts the warranty expiry from this date with the time part dropped.
        /// A date 20 years or more before today fails the age check there and leaves the expiry as
        /// it was. That includes DateTime.MinValue. So a 36-month warranty on a date two years back
        /// gives an expiry one year ahead, but on a 25-year-old date nothing is written.
        /// </summary>
        private DevExpress.XtraEditors.DateEdit dteAcquired;
        private System.Windows.Forms.Label label28;
        private System.Windows.Forms.Label label27;
        private DevExpress.XtraEditors.LookUpEdit xcbGLCode;
        private System.Windows.Forms.BindingSource bsCostCodes;
        private System.Windows.Forms.Label label44;
        private DevExpress.XtraEditors.TextEdit txtCostCentre;
        private System.Windows.Forms.Label label43;
        private DevExpress.XtraEditors.TextEdit txtYearManufactured;
        private System.Windows.Forms.Label label26;
        private System.Windows.Forms.BindingSource bsDepartments;
        private DevExpress.XtraTab.XtraTabPage xtabDocs;
        private DevExpress.XtraGrid.GridControl xdgDocManagement;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwDocManagement;
        private DevExpress.XtraGrid.Columns.GridColumn colDocID;
        private DevExpress.XtraGrid.Columns.GridColumn colDateIn;
        private DevExpress.XtraGrid.Columns.GridColumn colDocType;
        private DevExpress.XtraGrid.Columns.GridColumn colDocPath;
        private DevExpress.XtraGrid.Columns.GridColumn colRevision;
        private DevExpress.XtraGrid.Columns.GridColumn colSupervisor;
        private DevExpress.XtraGrid.Columns.GridColumn colChangeDate;
        private DevExpress.XtraGrid.Columns.GridColumn colChangedBy;
        private DevExpress.XtraGrid.Columns.GridColumn colDocUsed;
        private DevExpress.XtraGrid.Columns.GridColumn colCustomerID;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipID;
        private DevExpress.XtraGrid.Columns.GridColumn colJobID2;
        private DevExpress.XtraGrid.Columns.GridColumn colJobTypeID;
        private DevExpress.XtraTab.XtraTabPage xtabPics;
        private DevExpress.XtraGrid.Columns.GridColumn colFireID;
        private DevExpress.XtraGrid.Columns.GridColumn colParentID;
        private DevExpress.XtraGrid.Columns.GridColumn colFireType;
        private DevExpress.XtraGrid.Columns.GridColumn colLocation1;
        /// <summary>
        /// Receives the jobs that GetJobData finds by matching the SerialNum field against
        /// Equipment.ID. The link between a job and this asset is therefore read from that field,
        /// and a job whose SerialNum holds any other value does not appear here.
        /// </summary>
        private System.Windows.Forms.BindingSource bsJobs;
        private DevExpress.XtraGrid.Columns.GridColumn colSize;
        private DevExpress.XtraGrid.Columns.GridColumn colRating;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwEquipFuel;
        private DevExpress.XtraGrid.Columns.GridColumn colTransDate;
        private DevExpress.XtraGrid.Columns.GridColumn colLitres;
        private DevExpress.XtraGrid.Columns.GridColumn colHours;
        private DevExpress.XtraGrid.Columns.GridColumn colKilometres;
        private DevExpress.XtraGrid.Columns.GridColumn colLocation;
        /// <summary>
        /// The numbered repository lookups are referenced by name in the rest of this partial
        /// class. Renaming or removing one means updating every place it is assigned or used.
        /// </summary>
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit1;
        private DevExpress.XtraGrid.Columns.GridColumn colEmployee;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit2;
        private DevExpress.XtraGrid.Columns.GridColumn colKeyID;
        private DevExpress.XtraGrid.Columns.GridColumn colBowser;
        private DevExpress.XtraGrid.Columns.GridColumn colTransID;
        /// <summary>
        /// gridView1 and gridView2 keep their generic names. Check where they are attached before
        /// reusing either.
        /// </summary>
        private DevExpress.XtraGrid.Views.Grid.GridView gridView2;
        private DevExpress.XtraGrid.Views.Grid.GridView gridView1;
        private DevExpress.XtraGrid.Columns.GridColumn colCondition;
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn colLOC;
        private DevExpress.XtraGrid.Columns.GridColumn colLastPressureTest;
        private DevExpress.XtraGrid.Columns.GridColumn colNextPressureTest;
        private DevExpress.XtraGrid.Columns.GridColumn colServiceLevel;
        private System.Windows.Forms.OpenFileDialog ofdEquipmentDocs;
        private System.Windows.Forms.OpenFileDialog ofdPhoto;
        private DevExpress.XtraGrid.Columns.GridColumn colJobStatus;
        private DevExpress.XtraGrid.Columns.GridColumn colCustCode;
        private DevExpress.XtraGrid.Columns.GridColumn colCustJobNum;
        private DevExpress.XtraGrid.Columns.GridColumn colClientCode;
        private DevExpress.XtraGrid.Columns.GridColumn colJobNum;
        private DevExpress.XtraGrid.Columns.GridColumn colJobID;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwEquipJobs;
        private DevExpress.XtraGrid.Columns.GridColumn colDescrip;
        private DevExpress.XtraGrid.Columns.GridColumn colSerialNum;
        private DevExpress.XtraGrid.Columns.GridColumn colCharge;
        private DevExpress.XtraGrid.Columns.GridColumn colJobIn;
        private DevExpress.XtraGrid.Columns.GridColumn colJobCompleted;
        private DevExpress.XtraTab.XtraTabPage xtabJobs;
        private DevExpress.XtraGrid.GridControl xdgJobs;
        /// <summary>
        /// SetGridStyleConditions adds one Equal condition per job status on colJobStatus2, in the
        /// order the statuses come back from the fetch. Five statuses give five conditions. They
        /// are added only on the first GetJobData call. Each condition paints a vertical gradient
        /// from the status's BackColor1 to its BackColor2.
        /// </summary>
        private DevExpress.XtraGrid.Views.Grid.GridView gvwJobs;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit3;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit4;
        private System.Windows.Forms.BindingSource bsStatus;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDepts;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupOperators;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEmployer;
        private System.Windows.Forms.BindingSource bsEmployees;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupShift;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCrews;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupTypes;
        private DevExpress.XtraGrid.Columns.GridColumn colID1;
        private DevExpress.XtraGrid.Columns.GridColumn colJobNum2;
        private DevExpress.XtraGrid.Columns.GridColumn colCustomerID1;
        private DevExpress.XtraGrid.Columns.GridColumn colDescrip2;
        private DevExpress.XtraGrid.Columns.GridColumn colJobType;
        /// <summary>
        /// The job status styles compare this column's value with each status's ID, so the column
        /// must hold status IDs for any colour to match. ApplyToRow is false on every one of them,
        /// so only this cell is painted, not the whole job row. The colour strings on each status
        /// go through Color.FromName, which matches known colour names such as Red or LightBlue.
        /// </summary>
        private DevExpress.XtraGrid.Columns.GridColumn colJobStatus2;
        private DevExpress.XtraGrid.Columns.GridColumn colResponse;
        private DevExpress.XtraGrid.Columns.GridColumn colSiteAddress;
        private DevExpress.XtraGrid.Columns.GridColumn colJobIn2;
        private DevExpress.XtraGrid.Columns.GridColumn colTakenBy;
        private DevExpress.XtraGrid.Columns.GridColumn colAllocatedTo;
        private DevExpress.XtraTab.XtraTabPage xtabNotes;
        private DevExpress.XtraEditors.SplitContainerControl splitContainer;
        private DevExpress.XtraEditors.MemoEdit memoNotes;
        private DevExpress.XtraEditors.MemoEdit memoComments;
        /// <summary>
        /// Bound in GetJobData to the same jobStatus list that SetGridStyleConditions turns into
        /// styles. When both are built on that first load, the status lookup and the colour rules
        /// cover the same set of statuses.
        /// </summary>
        private System.Windows.Forms.BindingSource bsJobStatus;
        private System.Windows.Forms.BindingSource bsVehicleTrans;
        private System.Windows.Forms.BindingSource bsDocs;
        private DevExpress.XtraEditors.GroupControl grpEquipContact;
        private System.Windows.Forms.Label label32;
        private System.Windows.Forms.Label label31;
        private DevExpress.XtraEditors.DateEdit dteNextContact;
        private DevExpress.XtraEditors.DateEdit dteLastContact;
        /// <summary>
        /// Read as whole months by both warranty handlers. A value of 12 sets the expiry one year
        /// after the acquired date. Values such as 1.5, blank, 0 or -6 fail the parse or the
        /// positive check and leave the expiry unchanged. The text is parsed by TryParse and then
        /// again by Convert.ToInt32. Once TryParse has succeeded, both give the same number.
        /// </summary>
        private DevExpress.XtraEditors.TextEdit txtWarrantyDuration;
        private System.Windows.Forms.Label label33;
        private DevExpress.XtraEditors.TextEdit txtLastJobNum;
        private DevExpress.XtraEditors.GroupControl grpEquipSupplier;
        private DevExpress.XtraEditors.LookUpEdit xcbSuppliers;
        private DevExpress.XtraEditors.TextEdit txtSupplierInvoice;
        private System.Windows.Forms.Label label18;
        private System.Windows.Forms.Label label17;
        private System.Windows.Forms.Label label15;
        private DevExpress.XtraEditors.SpinEdit spinPurchaseValue;
        private DevExpress.XtraEditors.SpinEdit spinSaleValue;
        private DevExpress.XtraTab.XtraTabPage xtabActivities;
        /// <summary>
        /// This is a GridControl even though its prefix matches the LookUpEdit fields. Treat it as
        /// a grid.
        /// </summary>
        private DevExpress.XtraGrid.GridControl xcbActivities;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwActivities;
        private System.Windows.Forms.Label label23;
        private DevExpress.XtraEditors.LookUpEdit xcbCategory;
        private System.Windows.Forms.BindingSource bsCategory;
        private DevExpress.XtraEditors.DateEdit dteInvDate;
        private DevExpress.XtraEditors.GroupControl grpLocation;
        private DevExpress.XtraEditors.TextEdit txtLat;
        private DevExpress.XtraEditors.TextEdit txtLong;
        private System.Windows.Forms.Label label25;
        private System.Windows.Forms.Label label9;
        private DevExpress.XtraEditors.LabelControl lblLastUpdated;
        private System.Windows.Forms.BindingSource bsSuppliers;
        private DevExpress.XtraBars.BarButtonItem btnAddJob;
        private System.Windows.Forms.BindingSource bsActivities;
        private DevExpress.XtraGrid.Columns.GridColumn colID2;
        private DevExpress.XtraGrid.Columns.GridColumn colActivityDate;
        private DevExpress.XtraGrid.Columns.GridColumn colActivityUser;
        private DevExpress.XtraGrid.Columns.GridColumn colActivityType;
        private DevExpress.XtraGrid.Columns.GridColumn colCustomerID2;
        private DevExpress.XtraGrid.Columns.GridColumn colJobID1;
        private DevExpress.XtraGrid.Columns.GridColumn colDetails;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupJobTypes;
        private System.Windows.Forms.BindingSource bsJobTypes;
        private DevExpress.XtraEditors.LabelControl labelControl6;
        private DevExpress.XtraEditors.LabelControl labelControl8;
        private DevExpress.XtraEditors.LabelControl labelControl7;
        private DevExpress.XtraEditors.LabelControl labelControl4;
        private DevExpress.XtraEditors.LookUpEdit xcbEquipTypes;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit CustomerLUP;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit JobStatusLUP;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit EmployeeLUP;
        private DevExpress.XtraEditors.TextEdit txtSerialNum;
        private DevExpress.XtraEditors.SimpleButton btnMap;
        private DevExpress.XtraTab.XtraTabPage xtabServicing;
        private DevExpress.XtraGrid.GridControl xdgService;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwService;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit5;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit6;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit7;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit8;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit9;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit10;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit11;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit12;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit13;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit14;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        private DevExpress.XtraEditors.TextEdit txtBrand;
        /// <summary>
        /// Overwritten by both Leave handlers when edit mode is on, the duration is a positive
        /// whole number and the acquired date is under 20 years old. A hand-entered expiry is
        /// replaced as soon as either source field loses focus under those conditions. For example,
        /// 24 months from an acquired date gives the same day two years later, or the last day of
        /// that month if it is shorter.
        /// </summary>
        private DevExpress.XtraEditors.DateEdit dteWarrantyExpires;
        private DevExpress.XtraEditors.DateEdit dtePermit;
        private DevExpress.XtraEditors.DateEdit dteRego;
        private DevExpress.XtraEditors.TextEdit txtRegoNum;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupJobs;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupJobTypes2;
        private DevExpress.XtraTab.XtraTabPage xtabParts;
        private DevExpress.XtraGrid.GridControl xdgParts;
        private System.Windows.Forms.BindingSource bsParts;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwParts;
        private DevExpress.XtraGrid.Columns.GridColumn colID3;
        private DevExpress.XtraGrid.Columns.GridColumn colQty;
        private DevExpress.XtraGrid.Columns.GridColumn colPartCode;
        private DevExpress.XtraGrid.Columns.GridColumn colPartParent;
        private DevExpress.XtraGrid.Columns.GridColumn colSerialNum1;
        private DevExpress.XtraGrid.Columns.GridColumn colDescrip1;
        private DevExpress.XtraGrid.Columns.GridColumn colGLCostCode;
        private DevExpress.XtraGrid.Columns.GridColumn colBuyPrice;
        private DevExpress.XtraGrid.Columns.GridColumn colGLSaleCode;
        private DevExpress.XtraGrid.Columns.GridColumn colSellPrice;
        private DevExpress.XtraGrid.Columns.GridColumn colOrderNum;
        private DevExpress.XtraGrid.Columns.GridColumn colDateOrdered;
        private DevExpress.XtraGrid.Columns.GridColumn colDateReceived;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit18;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit19;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit20;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit21;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit22;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit23;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit15;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit16;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit24;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit17;
        private DevExpress.XtraBars.BarButtonItem btnAddService;
        private System.Windows.Forms.BindingSource bsServices;
        private DevExpress.XtraGrid.Columns.GridColumn colID4;
        private DevExpress.XtraGrid.Columns.GridColumn colServiceType;
        private DevExpress.XtraGrid.Columns.GridColumn colServiceName;
        /// <summary>
        /// The three service bands test this column only, because ApplyToRow is false. Their limits
        /// scale the due figure, so they do not start at the last service. Last serviced at 4000 h
        /// with a 500 h interval gives 4500 h due, with yellow from 3600, orange from 4050 and red
        /// at 4500 and above. A reading of 3700 h, taken before that last service, still falls in
        /// the yellow band.
        /// </summary>
        private DevExpress.XtraGrid.Columns.GridColumn colServiceHours;
        private DevExpress.XtraGrid.Columns.GridColumn colServiceKilometres;
        private DevExpress.XtraGrid.Columns.GridColumn colServiceDetails;
        private DevExpress.XtraGrid.Columns.GridColumn colPartsRequired;
        private DevExpress.XtraTab.XtraTabPage xtabCertifications;
        private DevExpress.XtraGrid.GridControl xdgCertifs;
        /// <summary>
        /// Its four style conditions are added from SetGridStyleConditions, which runs only inside
        /// GetJobData under the boolJobs guard. They are therefore attached when the jobs data
        /// first loads, not when certification data loads. Moving that AddRange out of the jobs
        /// path without a guard of its own would let it run more than once.
        /// </summary>
        private DevExpress.XtraGrid.Views.Grid.GridView gvwCertifications;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEquips;
        private DevExpress.XtraBars.BarButtonItem btnAddCertificate;
        /// <summary>
        /// A CheckEdit sits next to grpVehicle. Any link between the two has to be made in code,
        /// because declaring them together does not connect them.
        /// </summary>
        private DevExpress.XtraEditors.CheckEdit chkVehicle;
        private DevExpress.XtraEditors.GroupControl grpVehicle;
        private DevExpress.XtraEditors.TextEdit txtVehicleRegoNum;
        private System.Windows.Forms.Label label12;
        private System.Windows.Forms.Label label11;
        private DevExpress.XtraEditors.DateEdit dteVehicleRego;
        private System.Windows.Forms.Label label7;
        private DevExpress.XtraEditors.TextEdit txtEngineNum;
        private DevExpress.XtraEditors.TextEdit txtVINNum;
        private System.Windows.Forms.Label label10;
        private DevExpress.XtraEditors.LabelControl labelControl5;
        private DevExpress.XtraEditors.LabelControl labelControl3;
        private DevExpress.XtraTab.XtraTabPage xtabPrestarts;
        private DevExpress.XtraGrid.GridControl gcPrestarts;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwPrestarts;
        private System.Windows.Forms.BindingSource bsPrestarts;
        private DevExpress.XtraGrid.Columns.GridColumn colID5;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipmentID;
        private DevExpress.XtraGrid.Columns.GridColumn colPreStartDate;
        private DevExpress.XtraGrid.Columns.GridColumn colOperator;
        private DevExpress.XtraGrid.Columns.GridColumn colFormNum;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipHours;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipKlms;
        private DevExpress.XtraGrid.Columns.GridColumn colJobID3;
        private DevExpress.XtraGrid.Columns.GridColumn colNotes;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEmployees;
        private DevExpress.XtraEditors.GroupControl grpChargRates;
        private DevExpress.XtraEditors.TextEdit txtChargeRate8;
        private DevExpress.XtraEditors.LabelControl lblChargeRate8;
        private DevExpress.XtraEditors.TextEdit txtChargeRate7;
        private DevExpress.XtraEditors.LabelControl lblChargeRate7;
        private DevExpress.XtraEditors.TextEdit txtChargeRate6;
        private DevExpress.XtraEditors.LabelControl lblChargeRate6;
        private DevExpress.XtraEditors.TextEdit txtChargeRate5;
        private DevExpress.XtraEditors.LabelControl lblChargeRate5;
        private DevExpress.XtraEditors.TextEdit txtChargeRate4;
        private DevExpress.XtraEditors.LabelControl lblChargeRate4;
        private DevExpress.XtraEditors.TextEdit txtChargeRate3;
        private DevExpress.XtraEditors.LabelControl lblChargeRate3;
        private DevExpress.XtraEditors.TextEdit txtChargeRate2;
        private DevExpress.XtraEditors.LabelControl lblChargeRate2;
        private DevExpress.XtraEditors.TextEdit txtChargeRate1;
        private DevExpress.XtraEditors.LabelControl lblChargeRate1;
        private DevExpress.XtraEditors.TextEdit txtCostRate;
        private DevExpress.XtraEditors.LabelControl labelControl17;
        private DevExpress.XtraEditors.SimpleButton btnGetChargeRates;
        private System.Windows.Forms.Label label22;
        private DevExpress.XtraEditors.LabelControl labelControl18;
        private DevExpress.XtraEditors.LookUpEdit xcbParents;
        private DevExpress.XtraTab.XtraTabPage xtabTimesheets;
        private DevExpress.XtraGrid.GridControl xdgTimesheets;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwTimesheets;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit25;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit26;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit27;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit28;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit29;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit30;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit31;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit32;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit33;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit34;
        private DevExpress.XtraTab.XtraTabPage xtabPurchaseOrders;
        private DevExpress.XtraGrid.GridControl xdgPurchaseOrders;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwPurchaseOrders;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit35;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit36;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit37;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit38;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit39;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit40;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit41;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit42;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit43;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit44;
        private System.Windows.Forms.BindingSource bsTimesheets;
        private System.Windows.Forms.BindingSource bsPurchaseOrders;
        private DevExpress.XtraGrid.Columns.GridColumn colID6;
        private DevExpress.XtraGrid.Columns.GridColumn colTimeSheetNum;
        private DevExpress.XtraGrid.Columns.GridColumn colEmployeeID;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEmployee;
        private DevExpress.XtraGrid.Columns.GridColumn colFormDate;
        private DevExpress.XtraGrid.Columns.GridColumn colProjectID;
        private DevExpress.XtraGrid.Columns.GridColumn colJobID4;
        private DevExpress.XtraGrid.Columns.GridColumn colJobLocation;
        private DevExpress.XtraGrid.Columns.GridColumn colHoursWorked;
        private DevExpress.XtraGrid.Columns.GridColumn colDescription1;
        private DevExpress.XtraGrid.Columns.GridColumn colID7;
        private DevExpress.XtraGrid.Columns.GridColumn colOrderDate;
        private DevExpress.XtraGrid.Columns.GridColumn colOrderTotal;
        private DevExpress.XtraGrid.Columns.GridColumn colOrderGST;
        private DevExpress.XtraGrid.Columns.GridColumn colDeliveryDate;
        private DevExpress.XtraGrid.Columns.GridColumn colSupplierID;
        private DevExpress.XtraGrid.Columns.GridColumn colPaymentTerms;
        private DevExpress.XtraGrid.Columns.GridColumn colFreightCost;
        private DevExpress.XtraGrid.Columns.GridColumn colFreightBy;
        private DevExpress.XtraGrid.Columns.GridColumn colPOCompleted;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupSupplier;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupFreightBy;
        private System.Windows.Forms.BindingSource bsCouriers;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupMaterial;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEquipUsed;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupProject;
        private System.Windows.Forms.BindingSource bsProjects;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupJob;
        private System.Windows.Forms.BindingSource bsTimesheetJobs;
        private DevExpress.XtraEditors.SimpleButton btnCustomer;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCertifs;
        private DevExpress.XtraTab.XtraTabPage xtabChildren;
        private DevExpress.XtraGrid.GridControl xdgChildren;
        private System.Windows.Forms.BindingSource bsChildren;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwChildren;
        /// <summary>
        /// colChildID and the columns after it belong to the child-asset grid. gridColumn3,
        /// gridColumn5 and gridColumn6 keep their generic names.
        /// </summary>
        private DevExpress.XtraGrid.Columns.GridColumn colChildID;
        private DevExpress.XtraGrid.Columns.GridColumn colPlantID;
        private DevExpress.XtraGrid.Columns.GridColumn gridColumn3;
        private DevExpress.XtraGrid.Columns.GridColumn gridColumn5;
        private DevExpress.XtraGrid.Columns.GridColumn colBrand;
        private DevExpress.XtraGrid.Columns.GridColumn colModel;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipStatus;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lookStatus;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipType;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lookType;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipCategory;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCategory;
        private DevExpress.XtraGrid.Columns.GridColumn gridColumn6;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lookLocs;
        private DevExpress.XtraGrid.Columns.GridColumn colDepartment;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lookDepts;
        private DevExpress.XtraGrid.Columns.GridColumn colYearManufactured;
        private DevExpress.XtraGrid.Columns.GridColumn colWarrantyDuration;
        private DevExpress.XtraGrid.Columns.GridColumn colWarrantyExpireDate;
        private DevExpress.XtraGrid.Columns.GridColumn colLastJobNum;
        private DevExpress.XtraGrid.Columns.GridColumn colLastContact;
        private DevExpress.XtraGrid.Columns.GridColumn colNextContact;
        private DevExpress.XtraGrid.Columns.GridColumn colMaintFrequency;
        private DevExpress.XtraGrid.Columns.GridColumn colInspectionDate;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lookOwners;
        private DevExpress.XtraTab.XtraTabPage xtabMetrics;
        private DevExpress.XtraEditors.GroupControl grpDimensions;
        private DevExpress.XtraEditors.SpinEdit spinMaxLength;
        private DevExpress.XtraEditors.SpinEdit spinMinLength;
        private DevExpress.XtraEditors.SpinEdit spinMaxWidth;
        private DevExpress.XtraEditors.SpinEdit spinMinWidth;
        private DevExpress.XtraEditors.SpinEdit spinMaxHeight;
        private DevExpress.XtraEditors.SpinEdit spinMinHeight;
        private DevExpress.XtraEditors.SpinEdit spinTare;
        private System.Windows.Forms.Label label45;
        private System.Windows.Forms.Label label47;
        private System.Windows.Forms.Label label42;
        private System.Windows.Forms.Label label24;
        private System.Windows.Forms.Label label29;
        private System.Windows.Forms.Label label30;
        private System.Windows.Forms.Label label40;
        private DevExpress.XtraEditors.SpinEdit spinGross;
        private System.Windows.Forms.Label label41;
        private DevExpress.XtraEditors.GroupControl grpTargets;
        private DevExpress.XtraEditors.SpinEdit spinYearHourTarget;
        private DevExpress.XtraEditors.SpinEdit spinYearProdTarget;
        private DevExpress.XtraEditors.SpinEdit spinShiftHourTarget;
        private DevExpress.XtraEditors.SpinEdit spinShiftProdTarget;
        private System.Windows.Forms.Label label21;
        private System.Windows.Forms.Label label16;
        private System.Windows.Forms.Label label14;
        private System.Windows.Forms.Label label13;
        private DevExpress.XtraEditors.SpinEdit spinCapacity;
        private System.Windows.Forms.Label label8;
        private DevExpress.XtraEditors.LabelControl labelControl19;
        private DevExpress.XtraEditors.LookUpEdit xcbEmployee;
        private DevExpress.XtraBars.BarButtonItem btnAddDoc;
        private DevExpress.XtraEditors.TextEdit txtPostCode;
        private DevExpress.XtraEditors.TextEdit txtState;
        private System.Windows.Forms.Label label57;
        private DevExpress.XtraEditors.TextEdit txtSuburb;
        private System.Windows.Forms.Label label56;
        private DevExpress.XtraEditors.TextEdit txtAddress;
        private System.Windows.Forms.Label label55;
        private System.Windows.Forms.Label label54;
        private DevExpress.XtraEditors.LabelControl labelControl15;
        private DevExpress.XtraEditors.LabelControl labelControl14;
        private DevExpress.XtraEditors.LabelControl labelControl13;
        private DevExpress.XtraEditors.LabelControl labelControl12;
        private DevExpress.XtraEditors.LabelControl labelControl11;
        private DevExpress.XtraEditors.LabelControl labelControl10;
        private DevExpress.XtraEditors.LabelControl labelControl9;
        private DevExpress.XtraEditors.DateEdit dteCompliance;
        private DevExpress.XtraTab.XtraTabPage xtabAprovedParts;
        private DevExpress.XtraGrid.GridControl xdgApprovedParts;
        private System.Windows.Forms.BindingSource bsApprovedParts;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwApprovedParts;
        private DevExpress.XtraGrid.Columns.GridColumn colID9;
        private DevExpress.XtraGrid.Columns.GridColumn colStockItemID;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupStockItems;
        private System.Windows.Forms.BindingSource bsStockItems;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipmentID1;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit45;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit46;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit47;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit48;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit49;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit50;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit51;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit52;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit53;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit54;
        private DevExpress.XtraBars.BarSubItem mnuReports;
        private DevExpress.XtraBars.BarButtonItem btnAPL;
        private DevExpress.XtraBars.BarButtonItem btnActivitiesReport;
        private DevExpress.XtraEditors.SimpleButton btnAddAPL;
        private DevExpress.XtraBars.BarButtonItem mnuQRCode;
        private DevExpress.XtraEditors.SimpleButton btnParent;
        private DevExpress.XtraEditors.CheckEdit chkActive;
        private DevExpress.XtraEditors.CheckEdit chkIncludeInReports;
        private DevExpress.XtraGrid.GridControl xdgEquipPics;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwEquipPics;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit55;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit56;
        private System.Windows.Forms.BindingSource bsEquipPics;
        private DevExpress.XtraGrid.Columns.GridColumn colID10;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipmentID2;
        /// <summary>
        /// This picture editor is a repository item, so it only takes effect once it is assigned to
        /// a column such as colPhoto.
        /// </summary>
        private DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit editPic;
        private DevExpress.XtraGrid.Columns.GridColumn colPhoto;
        private DevExpress.XtraEditors.SimpleButton btnDeletePic;
        private DevExpress.XtraEditors.SimpleButton btnAddPic;
        private DevExpress.XtraBars.BarButtonItem btnClone;
        private DevExpress.XtraEditors.LabelControl labelControl21;
        private DevExpress.XtraEditors.LabelControl labelControl20;
        private DevExpress.XtraEditors.LookUpEdit xcbDepartments;
        private DevExpress.XtraEditors.LookUpEdit xcbGroups;
        private System.Windows.Forms.BindingSource bsGroups;
        private DevExpress.XtraEditors.CheckEdit chkIncludeInProjectAssets;
        private DevExpress.XtraTab.XtraTabPage xtabTimeActivities;
        private DevExpress.XtraGrid.GridControl xdgTSActivities;
        private System.Windows.Forms.BindingSource bsTSActivities;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwTSActivities;
        private DevExpress.XtraGrid.Columns.GridColumn colID11;
        private DevExpress.XtraGrid.Columns.GridColumn colTimeSheetID;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupTimeSheet;
        private DevExpress.XtraGrid.Columns.GridColumn colTotalTime;
        private DevExpress.XtraGrid.Columns.GridColumn colActivityID;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupPCRs;
        private System.Windows.Forms.BindingSource bsPCRs;
        private DevExpress.XtraGrid.Columns.GridColumn colActivityDescription;
        private DevExpress.XtraGrid.Columns.GridColumn colSite;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupSite;
        private System.Windows.Forms.BindingSource bsSite;
        private DevExpress.XtraGrid.Columns.GridColumn colEmployeeID1;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEmps;
        private DevExpress.XtraGrid.Columns.GridColumn colTotalDistance;
        private DevExpress.XtraGrid.Columns.GridColumn colHoleDia;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit60;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit61;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit62;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit63;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit64;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit65;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit66;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit67;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit68;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit69;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit57;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit70;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit71;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit58;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit59;
        private System.Windows.Forms.BindingSource bsCertifications;
        private DevExpress.XtraGrid.Columns.GridColumn colID8;
        private DevExpress.XtraGrid.Columns.GridColumn colCertifName;
        private DevExpress.XtraGrid.Columns.GridColumn colGroupID;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCertGroups;
        private System.Windows.Forms.BindingSource bsCertGroups;
        private DevExpress.XtraGrid.Columns.GridColumn colTypeID;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCertTypes;
        private System.Windows.Forms.BindingSource bsCertTypes;
        private DevExpress.XtraGrid.Columns.GridColumn colCategoryID;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCertCat;
        private System.Windows.Forms.BindingSource bsCertCats;
        private DevExpress.XtraGrid.Columns.GridColumn colAssetID;
        private DevExpress.XtraGrid.Columns.GridColumn colAuthorisedBy;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCertEmps;
        private DevExpress.XtraGrid.Columns.GridColumn colCertificationDate;
        private DevExpress.XtraGrid.Columns.GridColumn colExpiryDate;
        private DevExpress.XtraGrid.Columns.GridColumn colCertificationApproval;
        private DevExpress.XtraTab.XtraTabPage xtabFuel;
        private DevExpress.XtraGrid.GridControl xdgFuel;
        private System.Windows.Forms.BindingSource bsFuel;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwFuel;
        private DevExpress.XtraGrid.Columns.GridColumn colFuelID;
        private DevExpress.XtraGrid.Columns.GridColumn colVehicleID;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupAssets;
        private DevExpress.XtraGrid.Columns.GridColumn colFuelDate;
        private DevExpress.XtraGrid.Columns.GridColumn colTransType;
        private DevExpress.XtraGrid.Columns.GridColumn colGLCode;
        private DevExpress.XtraGrid.Columns.GridColumn colTransTotal;
        private DevExpress.XtraGrid.Columns.GridColumn gridColumn4;
        private DevExpress.XtraGrid.Columns.GridColumn colLocationID;
        private DevExpress.XtraGrid.Columns.GridColumn colEmpID;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupPeople;
        private DevExpress.XtraGrid.Columns.GridColumn colBowserReading;
        private DevExpress.XtraGrid.Columns.GridColumn colFuelLitres;
        private DevExpress.XtraGrid.Columns.GridColumn colHourMeter;
        private DevExpress.XtraGrid.Columns.GridColumn colOdo;
        private DevExpress.XtraGrid.Columns.GridColumn colDocTitle;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDocTypes;
        private System.Windows.Forms.BindingSource bsDocTypes;
        private DevExpress.XtraGrid.Columns.GridColumn colDocCategory;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDocCats;
        private System.Windows.Forms.BindingSource bsDocCats;
        private DevExpress.XtraTab.XtraTabPage xtabIncidents;
        private DevExpress.XtraGrid.GridControl xdgIncidents;
        private System.Windows.Forms.BindingSource bsIncidents;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwIncidents;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupAssetStatus;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupAssetType;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupAssetCategory;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupIncidentType;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupIncidentStatus;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCustomers;
        /// <summary>
        /// The totals group holds two spin editors and a profit label. The label is a plain Label
        /// and holds no value of its own, so any figure shown there has to be written to it as
        /// text.
        /// </summary>
        private DevExpress.XtraEditors.GroupControl grpDollars;
        private DevExpress.XtraEditors.SimpleButton btnRecalc;
        private DevExpress.XtraEditors.SpinEdit spinTotalSales;
        private System.Windows.Forms.Label label51;
        private DevExpress.XtraEditors.SpinEdit spinTotalCosts;
        private System.Windows.Forms.Label lblProfit;
        private System.Windows.Forms.Label label52;
        private DevExpress.XtraGrid.Columns.GridColumn colID12;
        private DevExpress.XtraGrid.Columns.GridColumn colIncidentNum;
        private DevExpress.XtraGrid.Columns.GridColumn colIncidentTitle;
        private DevExpress.XtraGrid.Columns.GridColumn colIncidentType;
        private DevExpress.XtraGrid.Columns.GridColumn colIncidentDateTime;
        private DevExpress.XtraGrid.Columns.GridColumn colIncidentLocation;
        private DevExpress.XtraGrid.Columns.GridColumn colIncidentStatus;
        private DevExpress.XtraGrid.Columns.GridColumn colIncidentCategory;
        private DevExpress.XtraGrid.Columns.GridColumn colPersonReportingIncident;
        private DevExpress.XtraGrid.Columns.GridColumn colSupervisor1;
        private DevExpress.XtraGrid.Columns.GridColumn colIncidentReviewed;
        private DevExpress.XtraGrid.Columns.GridColumn colShift;
        private DevExpress.XtraGrid.Columns.GridColumn colPersonID;
        private DevExpress.XtraGrid.Columns.GridColumn colClientID;
        private DevExpress.XtraGrid.Columns.GridColumn colDepartmentID;
        private DevExpress.XtraGrid.Columns.GridColumn colLocationID1;
        private DevExpress.XtraGrid.Columns.GridColumn colCrewID;
        private DevExpress.XtraGrid.Columns.GridColumn colReportedTo;
        private DevExpress.XtraGrid.Columns.GridColumn colWitness;
        private DevExpress.XtraGrid.Columns.GridColumn colOtherWitness;
        private DevExpress.XtraGrid.Columns.GridColumn colDrugTest;
        private DevExpress.XtraGrid.Columns.GridColumn colDrugTestResult;
        private DevExpress.XtraGrid.Columns.GridColumn colAlcoholTest;
        private DevExpress.XtraGrid.Columns.GridColumn colAlcoholTestResult;
        private DevExpress.XtraGrid.Columns.GridColumn colAssetDamage;
        private DevExpress.XtraGrid.Columns.GridColumn colDamageType;
        private DevExpress.XtraGrid.Columns.GridColumn colDamageResponse;
        private DevExpress.XtraGrid.Columns.GridColumn colFollowUpRequired;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupIncidentPeople;
        private System.Windows.Forms.BindingSource bsIncidentCategory;
        private System.Windows.Forms.BindingSource bsIncidentType;
        private System.Windows.Forms.BindingSource bsIncidentStatus;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupIncidentCategory;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDepartment;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCrew;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDamageType;
        private System.Windows.Forms.BindingSource bsDamageType;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDamageResponse;
        private System.Windows.Forms.BindingSource bsDamageResponse;
        private DevExpress.XtraGrid.Columns.GridColumn colRequestedBy;
        private DevExpress.XtraGrid.Columns.GridColumn colJobDate;
        private DevExpress.XtraEditors.CheckEdit chkInstallList;
        private DevExpress.XtraGrid.Columns.GridColumn colJobDue;
        private DevExpress.XtraEditors.LabelControl labelControl24;
        private DevExpress.XtraEditors.LabelControl labelControl23;
        /// <summary>
        /// The hour, kilometre and month servicing groups each declare the same set: interval, last
        /// serviced, next service and a notification label. Keep all three in step when one of them
        /// changes.
        /// </summary>
        private DevExpress.XtraEditors.GroupControl grpHourServicing;
        private DevExpress.XtraEditors.SpinEdit spinNextServiceHours;
        private System.Windows.Forms.Label label50;
        private DevExpress.XtraEditors.SpinEdit spinCurrentHours;
        private System.Windows.Forms.Label label5;
        /// <summary>
        /// The hour bands on colServiceHours come from the entity's LastServicedHours and
        /// MaintIntervalHours, not from this editor or spinMaintIntervalHours. They are computed
        /// only on the first GetServiceData call. A value typed here does not move the bands while
        /// boolServices stays true.
        /// </summary>
        private DevExpress.XtraEditors.SpinEdit spinLastServicedHours;
        private System.Windows.Forms.Label label48;
        private DevExpress.XtraEditors.LabelControl lblHourNotif;
        private DevExpress.XtraEditors.SpinEdit spinMaintIntervalHours;
        private System.Windows.Forms.Label label3;
        private DevExpress.XtraEditors.GroupControl grpOdoServicing;
        private DevExpress.XtraEditors.SpinEdit spinCurrentKilometres;
        private System.Windows.Forms.Label label6;
        private DevExpress.XtraEditors.SpinEdit spinNextServiceKilometres;
        private System.Windows.Forms.Label label53;
        private DevExpress.XtraEditors.SpinEdit spinLastServicedKlms;
        private System.Windows.Forms.Label label49;
        private DevExpress.XtraEditors.LabelControl lblKlmsNotif;
        private DevExpress.XtraEditors.SpinEdit spinMaintIntervalKilometres;
        private System.Windows.Forms.Label label4;
        private DevExpress.XtraEditors.GroupControl grpMonthServicing;
        private DevExpress.XtraEditors.LabelControl labelControl22;
        private DevExpress.XtraEditors.DateEdit dteNextService;
        private DevExpress.XtraEditors.LabelControl labelControl16;
        private DevExpress.XtraEditors.DateEdit dteLastServiced;
        private DevExpress.XtraEditors.LabelControl lblMonthNotif;
        private DevExpress.XtraEditors.SpinEdit spinMaintIntervalMonths;
        /// <summary>
        /// This label is the last field declared. Its name differs from the numbered labels, so
        /// search by name when relinking it.
        /// </summary>
        private System.Windows.Forms.Label maintFrequencyLabel;
    }
}
