/*
 * Declares the instance state of a DevExpress XtraForm partial class and holds only fields. The
 * fields fall into four groups: integer identifiers and boolean flags, single business-entity
 * references, generic lists of business entities, and the WinForms and DevExpress controls,
 * binding sources and repository editors that make up the form. Every field starts at its C#
 * default until some code of the class assigns it: zero for the ints, false for the bools and null
 * for every reference. A list reaches the screen only once it becomes a BindingSource's DataSource
 * or a control's data source.
 */
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;
using NorlaVio.BusinessEntities;
using DevExpress.XtraEditors;

namespace NorlaVio.UserInterface {
    /// <summary>
    /// Form for CRUD operations on Projects.
    /// </summary>

    public partial class CRUDProject : XtraForm {

        #region constants and special variables

        /// <summary>
        /// Private integer identifier, distinct from the public projectID field below. It reads
        /// zero until assigned, and zero is also what a never-set field shows, so zero alone cannot
        /// tell an unset value from a stored zero.
        /// </summary>
        private int intID;
        /// <summary>
        /// Public field rather than a property, so any code holding a reference to the form can
        /// read or overwrite it directly, with no validation and no change notification. Making it
        /// private or renaming it breaks such callers at compile time.
        /// </summary>
        public int projectID;
        /// <summary>
        /// Private client identifier. An int cannot hold null, so the field has no separate "no
        /// client" state apart from whatever value is chosen for it, with zero as its default.
        /// </summary>
        private int clientID;
        /// <summary>
        /// Starts false, as every bool field does, so its value only carries meaning after code of
        /// the class assigns it.
        /// </summary>
        private bool boolNew;
        /// <summary>
        /// A plain field, so it records nothing by itself: it stays false until code of the class
        /// writes it, and nothing here resets it afterwards.
        /// </summary>
        private bool statusChanged;

        /// <summary>
        /// The eleven flags from here to boolStock are independent private bools, each starting
        /// false. Nothing in their declarations links one to another, so setting one leaves the
        /// rest unchanged.
        /// </summary>
        private bool boolAssets;
        private bool boolTimesheets;
        private bool boolInspections;
        private bool boolPOs;
        private bool boolCOs;
        private bool boolPCRs;
        private bool boolPeople;
        private bool boolInvoices;
        private bool boolIncidents;
        private bool boolDocs;
        private bool boolStock;

        /// <summary>
        /// Two more independent flags, also false when the form is constructed.
        /// </summary>
        private bool boolCalls;
        private bool boolTasks;

        #endregion

        #region objects

        /// <summary>
        /// Reference to a single Project entity, null until assigned. The leading underscore keeps
        /// the field name apart from the type name Project.
        /// </summary>
        private Project _Project;
        /// <summary>
        /// Public like projectID, so outside code holding the form can read or replace this
        /// ProjectEmployee reference. The private projectEquipment field below has no such outside
        /// access.
        /// </summary>
        public ProjectEmployee projectEmployee;
        private ProjectEquipment projectEquipment;
        /// <summary>
        /// This field has the same name as its type. C# resolves such a name to the field or to the
        /// type by context, so both static members of the Employee type and instance members of the
        /// field can be reached through the name Employee here. The same holds for the Equipment
        /// field below.
        /// </summary>
        private Employee Employee;
        /// <summary>
        /// Second Employee reference, independent of the Employee field; the two can point to the
        /// same object or to different ones.
        /// </summary>
        private Employee Supervisor;
        private Equipment Equipment;
        /// <summary>
        /// Named Client but typed Customer, so a search by type name finds it under Customer.
        /// </summary>
        private Customer Client;
        private ProjectPref projPrefs;

        #endregion

        #region generic lists

        /// <summary>
        /// The lists below are fields only. Each is null until a List is created or assigned, so
        /// calling Count or Add on one before then throws NullReferenceException.
        /// </summary>
        private List<Customer> clients;
        private List<Contact> contacts;
        /// <summary>
        /// Employees, supervisors and allEmps are three separate List&lt;Employee&gt; fields that
        /// can hold different sets. Adding to one does not change the others unless two of the
        /// fields refer to the same List object.
        /// </summary>
        private List<Employee> Employees;
        private List<Equipment> Equipments;
        private List<ProjectEmployee> projEmployees;
        private List<ProjectEquipment> projEquipments;
        private List<DocManagement> docs;
        private List<TimeSheet> timesheets;
        private List<EmployeeChargeRate> empRates;
        private List<EquipmentChargeRate> equipRates;
        private List<Job> jobs;
        private List<Employee> supervisors;
        private List<DocType> docTypes;
        private List<DocCategory> docCats;
        private List<Employee> allEmps;
        /// <summary>
        /// materials and stockItems share the element type StockItem but are separate fields.
        /// locations and storeLocations are likewise separate fields of the same Location type.
        /// </summary>
        private List<StockItem> materials;
        private List<ProjectStatus> statuses;
        private List<InvoiceHeader> invoices;
        /// <summary>
        /// InvoiceStatu is the entity type name as written, and it must match the declared type
        /// exactly for this field to compile.
        /// </summary>
        private List<InvoiceStatu> invStatus;
        private List<Supplier> suppliers;
        private List<Location> locations;
        private List<StockItem> stockItems;
        private List<StockSerial> stockSerials;
        private List<SupplierInvoice> supplierInvoices;
        private List<PurchaseOrder> purchaseOrders;
        private List<CustomerOrder> custOrders;
        private List<ProjectChargeRate> projChargeRates;
        private List<Site> sites;
        private List<PreStart> prestarts;
        private List<ProjectType> projectTypes;
        private List<Location> storeLocations;
        private List<Layout> layouts;

        /// <summary>
        /// The five lists from phoneCalls to taskStatuses follow the same null-until-assigned rule
        /// as the lists above.
        /// </summary>
        private List<PhoneCall> phoneCalls;
        private List<PhonePriority> callPriorities;
        private List<PhoneStatus> callStatus;
        /// <summary>
        /// Task resolves through this file's using directives, and System.Threading.Tasks is not
        /// among them. Adding that namespace would make Task ambiguous if another imported
        /// namespace also declares that name.
        /// </summary>
        private List<Task> tasks;
        private List<TaskStatuses> taskStatuses;

        private List<GLAccount> glCodes;
        
        #endregion

        #region controls

        /// <summary>
        /// Container typed by the System.ComponentModel interface. Components added to an
        /// IContainer are disposed along with it, so a BindingSource or BarManager created with
        /// this container as owner is released when the container is.
        /// </summary>
        private System.ComponentModel.IContainer components;
        /// <summary>
        /// A BindingSource sits between a data source and the controls bound to it and tracks a
        /// current item. Controls bound to the same BindingSource share that position, so changing
        /// Position or calling MoveNext moves all of them together.
        /// </summary>
        private System.Windows.Forms.BindingSource bsProject;
        /// <summary>
        /// BarManager owns the bars and bar items and places docked bars in the four BarDockControl
        /// fields below. Each bar item belongs to one manager.
        /// </summary>
        private DevExpress.XtraBars.BarManager barManager;
        private DevExpress.XtraBars.Bar bar1;
        /// <summary>
        /// The bar buttons from btnNew to btnClose raise ItemClick when pressed; pressing one does
        /// nothing unless a handler is attached.
        /// </summary>
        private DevExpress.XtraBars.BarButtonItem btnNew;
        private DevExpress.XtraBars.BarButtonItem btnEdit;
        private DevExpress.XtraBars.BarButtonItem btnDelete;
        private DevExpress.XtraBars.BarButtonItem btnSave;
        private DevExpress.XtraBars.BarButtonItem btnClose;
        /// <summary>
        /// The four dock controls are the strips along the form's top, bottom, left and right edges
        /// where the BarManager docks bars. A bar docked to an edge occupies that edge's strip.
        /// </summary>
        private DevExpress.XtraBars.BarDockControl barDockControlTop;
        private DevExpress.XtraBars.BarDockControl barDockControlBottom;
        private DevExpress.XtraBars.BarDockControl barDockControlLeft;
        private DevExpress.XtraBars.BarDockControl barDockControlRight;
        /// <summary>
        /// TextEdit exposes its content both as EditValue, an object, and as Text, a string. When
        /// data-bound with the default update mode, it writes back to its source when the editor
        /// validates.
        /// </summary>
        private DevExpress.XtraEditors.TextEdit txtProjectNum;
        /// <summary>
        /// DateEdit keeps its value in EditValue, which is null when the editor is cleared, so code
        /// reading it as a date has to handle that empty case.
        /// </summary>
        private DevExpress.XtraEditors.DateEdit dteDateRaised;
        private DevExpress.XtraEditors.TextEdit txtDescription;
        private DevExpress.XtraEditors.TextEdit txtPurchaseOrder;
        /// <summary>
        /// SpinEdit keeps a numeric value whose Value property is decimal, so amounts entered here
        /// are not subject to binary floating-point rounding.
        /// </summary>
        private DevExpress.XtraEditors.SpinEdit spinPOValue;
        private DevExpress.XtraEditors.DateEdit dtePODate;
        private DevExpress.XtraEditors.DateEdit dteTargetCompletion;
        private DevExpress.XtraEditors.DateEdit dteFinishDate;
        /// <summary>
        /// LabelControl fields such as this one only display text and accept no input.
        /// </summary>
        private DevExpress.XtraEditors.LabelControl lblProjectNum;
        private DevExpress.XtraEditors.LabelControl lblDateRaised;
        private DevExpress.XtraEditors.LabelControl lblDescription;
        private DevExpress.XtraEditors.LabelControl lblClientID;
        private DevExpress.XtraEditors.LabelControl lblContactName;
        private DevExpress.XtraEditors.LabelControl lblPurchaseOrder;
        private DevExpress.XtraEditors.LabelControl lblPOValue;
        private DevExpress.XtraEditors.LabelControl lblPODate;
        private DevExpress.XtraEditors.LabelControl lblSupervisor;
        private DevExpress.XtraEditors.LabelControl lblTargetCompletion;
        private DevExpress.XtraEditors.LabelControl lblFinishDate;
        /// <summary>
        /// LookUpEdit displays the DisplayMember of the row picked from its DataSource while
        /// EditValue holds that row's ValueMember. For example, with ValueMember set to an ID
        /// column, picking the row whose ID is 7 sets EditValue to 7, not to the displayed text.
        /// </summary>
        private DevExpress.XtraEditors.LookUpEdit xcbSupervisor;
        private DevExpress.XtraEditors.LookUpEdit xcbContactName;
        private DevExpress.XtraEditors.LookUpEdit xcbClient;
        private System.Windows.Forms.BindingSource bsClients;
        /// <summary>
        /// Each BindingSource field keeps its own Position, so choosing a row through one source
        /// does not move another. The exception is when one source is bound to the other as its
        /// DataSource together with a DataMember.
        /// </summary>
        private System.Windows.Forms.BindingSource bsContacts;
        private System.Windows.Forms.BindingSource bsEmployees;
        /// <summary>
        /// XtraTabControl hosts the XtraTabPage fields; a control placed on a page is visible only
        /// while that page is selected.
        /// </summary>
        private DevExpress.XtraTab.XtraTabControl xtabProjects;
        private DevExpress.XtraTab.XtraTabPage xtabDocs;
        private DevExpress.XtraTab.XtraTabPage xtabTimesheets;
        private DevExpress.XtraTab.XtraTabPage xtabInvoices;
        private DevExpress.XtraTab.XtraTabPage xtabNotes;
        private System.Windows.Forms.BindingSource bsDocs;
        private System.Windows.Forms.BindingSource bsTimeSheets;
        /// <summary>
        /// A GridControl shows data through a view such as gvwDocs. GridColumn fields are matched
        /// to the data by their FieldName, so a column whose FieldName is not in the source shows
        /// empty cells.
        /// </summary>
        private DevExpress.XtraGrid.GridControl xdgDocs;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwDocs;
        /// <summary>
        /// The document-grid columns from colID to colChangedBy are separate GridColumn objects,
        /// and each column belongs to one view.
        /// </summary>
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn colDateIn;
        private DevExpress.XtraGrid.Columns.GridColumn colDocTitle;
        private DevExpress.XtraGrid.Columns.GridColumn colFileType;
        private DevExpress.XtraGrid.Columns.GridColumn colDocType;
        private DevExpress.XtraGrid.Columns.GridColumn colDocCategory;
        private DevExpress.XtraGrid.Columns.GridColumn colDocPath;
        private DevExpress.XtraGrid.Columns.GridColumn colRevision;
        private DevExpress.XtraGrid.Columns.GridColumn colSupervisor;
        private DevExpress.XtraGrid.Columns.GridColumn colDocUsed;
        private DevExpress.XtraGrid.Columns.GridColumn colCustomerID;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipID;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipTypeID;
        private DevExpress.XtraGrid.Columns.GridColumn colJobID;
        private DevExpress.XtraGrid.Columns.GridColumn colJobTypeID;
        private DevExpress.XtraGrid.Columns.GridColumn colChangeDate;
        private DevExpress.XtraGrid.Columns.GridColumn colChangedBy;
        private DevExpress.XtraGrid.GridControl xdgTimesheets;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwTimesheets;
        private DevExpress.XtraGrid.GridControl xdgInvoices;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwInvoices;
        private DevExpress.XtraTab.XtraTabPage xtabEquipment;
        private DevExpress.XtraGrid.GridControl xdgEquipment;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwEquipment;
        private DevExpress.XtraTab.XtraTabPage xtabPeople;
        private DevExpress.XtraGrid.GridControl xdgEmployees;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwEmployees;
        /// <summary>
        /// Numeric suffixes such as colID1 and colEmpCode1 keep field names unique within the
        /// class. colID1 and colID are different objects, so changing one does not affect the
        /// other.
        /// </summary>
        private DevExpress.XtraGrid.Columns.GridColumn colID1;
        private DevExpress.XtraGrid.Columns.GridColumn colEmpCode1;
        private DevExpress.XtraGrid.Columns.GridColumn colSurname1;
        private DevExpress.XtraGrid.Columns.GridColumn colFirstNames1;
        private DevExpress.XtraGrid.Columns.GridColumn colAKA1;
        private DevExpress.XtraGrid.Columns.GridColumn colSex1;
        private DevExpress.XtraGrid.Columns.GridColumn colActive1;
        private DevExpress.XtraGrid.Columns.GridColumn colChargeRate1;
        private DevExpress.XtraGrid.Columns.GridColumn colCostRate1;
        private DevExpress.XtraGrid.Columns.GridColumn colEmail1;
        private DevExpress.XtraGrid.Columns.GridColumn colMobile1;
        private DevExpress.XtraGrid.Columns.GridColumn colHome1;
        private DevExpress.XtraGrid.Columns.GridColumn colSkype1;
        private DevExpress.XtraGrid.Columns.GridColumn colTwitter1;
        private DevExpress.XtraGrid.Columns.GridColumn colFacebook1;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        private System.Windows.Forms.BindingSource bsEquipment;
        /// <summary>
        /// MemoEdit accepts multi-line text, so its value may contain line breaks.
        /// </summary>
        private DevExpress.XtraEditors.MemoEdit memoComments;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private DevExpress.XtraGrid.Columns.GridColumn colID2;
        private DevExpress.XtraGrid.Columns.GridColumn colTimeSheetNum;
        private DevExpress.XtraGrid.Columns.GridColumn colEmployeeID;
        private DevExpress.XtraGrid.Columns.GridColumn colFormDate;
        private DevExpress.XtraGrid.Columns.GridColumn colProjectID;
        private DevExpress.XtraGrid.Columns.GridColumn colJobID1;
        private DevExpress.XtraGrid.Columns.GridColumn colJobLocation;
        private DevExpress.XtraGrid.Columns.GridColumn colHoursWorked;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipmentUsedID;
        private DevExpress.XtraGrid.Columns.GridColumn colDescription;
        private DevExpress.XtraGrid.Columns.GridColumn colMaterialID;
        private DevExpress.XtraGrid.Columns.GridColumn colMaterialQty;
        private DevExpress.XtraGrid.Columns.GridColumn colUnitOfMeasure;
        private DevExpress.XtraGrid.Columns.GridColumn colLinkToEquipHistory;
        private DevExpress.XtraEditors.LookUpEdit xcbLabourRate;
        private System.Windows.Forms.BindingSource bsEmpChargeRates;
        /// <summary>
        /// SimpleButton is a standalone control that raises Click, unlike bar items, which raise
        /// ItemClick through the BarManager.
        /// </summary>
        private DevExpress.XtraEditors.SimpleButton btnAddMachinery;
        private DevExpress.XtraEditors.SimpleButton btnAddEmployees;
        private DevExpress.XtraEditors.LookUpEdit xcbEquipRate;
        private System.Windows.Forms.BindingSource bsProjEmployees;
        private System.Windows.Forms.BindingSource bsEquipChargeRates;
        private DevExpress.XtraGrid.Columns.GridColumn colID3;
        private DevExpress.XtraGrid.Columns.GridColumn colParentID;
        private DevExpress.XtraGrid.Columns.GridColumn colPlantID;
        private DevExpress.XtraGrid.Columns.GridColumn colDescrip;
        private DevExpress.XtraGrid.Columns.GridColumn colBrand;
        private DevExpress.XtraGrid.Columns.GridColumn colModel;
        private DevExpress.XtraGrid.Columns.GridColumn colCapacity;
        private DevExpress.XtraGrid.Columns.GridColumn colYearManufactured;
        private DevExpress.XtraGrid.Columns.GridColumn colIsVehicle;
        private DevExpress.XtraGrid.Columns.GridColumn colLastContact;
        private DevExpress.XtraGrid.Columns.GridColumn colNextContact;
        private DevExpress.XtraGrid.Columns.GridColumn colInspectionDate;
        private DevExpress.XtraGrid.Columns.GridColumn colCertificationDate;
        private DevExpress.XtraGrid.Columns.GridColumn colInsuranceDate;
        private DevExpress.XtraGrid.Columns.GridColumn colTestDate;
        private DevExpress.XtraGrid.Columns.GridColumn colRegoDate;
        private DevExpress.XtraGrid.Columns.GridColumn colPermitDate;
        private DevExpress.XtraGrid.Columns.GridColumn colActive;
        private DevExpress.XtraGrid.Columns.GridColumn colCurrentHours;
        private DevExpress.XtraGrid.Columns.GridColumn colCurrentKilometres;
        private DevExpress.XtraGrid.Columns.GridColumn colRegoNum;
        private DevExpress.XtraGrid.Columns.GridColumn colChargeRate;
        private DevExpress.XtraEditors.LabelControl lblEquipRate;
        private DevExpress.XtraEditors.LabelControl lblEmpRate;
        private DevExpress.XtraBars.BarButtonItem btnSchedule;
        /// <summary>
        /// A RepositoryItemLookUpEdit is an editor template, not a control. A grid column or
        /// BarEditItem uses it through its ColumnEdit or Edit property, and one instance can serve
        /// several columns at once, so changing its DataSource affects all of them.
        /// </summary>
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEmployee;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupProjects;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupJobs;
        private System.Windows.Forms.BindingSource bsJobs;
        private System.Windows.Forms.BindingSource bsSupervisors;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDocType;
        private System.Windows.Forms.BindingSource bsDocTypes;
        private System.Windows.Forms.BindingSource bsDocCategories;
        private System.Windows.Forms.BindingSource bsAllEmps;
        private System.Windows.Forms.BindingSource bsMaterials;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDocCats;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupSupervisor;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupClient;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupChangedBy;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupMaterial;
        private DevExpress.XtraEditors.SimpleButton btnAddDoc;
        private DevExpress.XtraEditors.SimpleButton btnDeleteDoc;
        private DevExpress.XtraBars.BarButtonItem btnCreateCMS;
        private DevExpress.XtraBars.BarButtonItem btnRecalc;
        private DevExpress.XtraEditors.LookUpEdit xcbStatus;
        private System.Windows.Forms.BindingSource bsProjectStatus;
        /// <summary>
        /// BarEditItem places an editor inside a bar. Its editor comes from the repository item
        /// assigned to its Edit property, and its current value is read through its EditValue.
        /// </summary>
        private DevExpress.XtraBars.BarEditItem barLayout;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit barFilterMgr;
        private System.Windows.Forms.BindingSource bsLayouts;
        private DevExpress.XtraTab.XtraTabPage xtabMetrics;
        /// <summary>
        /// GroupControl is a captioned panel, so moving or hiding it also moves or hides the labels
        /// placed on it.
        /// </summary>
        private DevExpress.XtraEditors.GroupControl grpAccruals;
        private DevExpress.XtraEditors.LabelControl lblLine;
        private DevExpress.XtraEditors.LabelControl lblLabourLabel;
        private DevExpress.XtraEditors.LabelControl lblEquipLabel;
        private DevExpress.XtraEditors.LabelControl lblTotalLabel;
        private DevExpress.XtraEditors.LabelControl labelControl13;
        private DevExpress.XtraEditors.LabelControl labelControl11;
        private DevExpress.XtraEditors.LabelControl lblMeals;
        private DevExpress.XtraEditors.LabelControl lblATMLabel;
        private DevExpress.XtraEditors.LabelControl lblTravel;
        private DevExpress.XtraEditors.LabelControl lblMaterialsLabel;
        private DevExpress.XtraEditors.LabelControl lblAccommodation;
        private DevExpress.XtraEditors.LabelControl lblTotal;
        private DevExpress.XtraEditors.LabelControl lblMaterials;
        private DevExpress.XtraEditors.LabelControl lblEquipTotal;
        private DevExpress.XtraEditors.LabelControl lblLabourTotal;
        private DevExpress.XtraEditors.GroupControl grpOutstanding;
        private DevExpress.XtraEditors.LabelControl labelControl10;
        private DevExpress.XtraEditors.LabelControl labelControl12;
        private DevExpress.XtraEditors.LabelControl labelControl16;
        private DevExpress.XtraEditors.LabelControl labelControl18;
        private DevExpress.XtraEditors.LabelControl lblAccruedBalance;
        private DevExpress.XtraEditors.LabelControl labelControl20;
        private DevExpress.XtraEditors.LabelControl lblPOBalance;
        private DevExpress.XtraEditors.LabelControl lblInvoicedTotal;
        private DevExpress.XtraEditors.LabelControl lblAccruedTotal;
        private DevExpress.XtraEditors.LabelControl lblPOTotal;
        private System.Windows.Forms.BindingSource bsInvoices;
        private DevExpress.XtraGrid.Columns.GridColumn colID4;
        private DevExpress.XtraGrid.Columns.GridColumn colInvoiceNum;
        private DevExpress.XtraGrid.Columns.GridColumn colCreditNote;
        private DevExpress.XtraGrid.Columns.GridColumn colInvDate;
        private DevExpress.XtraGrid.Columns.GridColumn colInvClient;
        private DevExpress.XtraGrid.Columns.GridColumn colOrderNum;
        private DevExpress.XtraGrid.Columns.GridColumn colQuoteNum;
        private DevExpress.XtraGrid.Columns.GridColumn colMasterJobNum;
        private DevExpress.XtraGrid.Columns.GridColumn colInvTotal;
        private DevExpress.XtraGrid.Columns.GridColumn colInvStatus;
        private DevExpress.XtraGrid.Columns.GridColumn colPaid;
        private DevExpress.XtraGrid.Columns.GridColumn colBalanceOwing;
        private DevExpress.XtraGrid.Columns.GridColumn colRaisedBy;
        private DevExpress.XtraEditors.LabelControl labelinv;
        private DevExpress.XtraEditors.LabelControl lblInvOutstanding;
        private DevExpress.XtraEditors.LabelControl labelControl8;
        private DevExpress.XtraEditors.SimpleButton btnAddInvoices;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupInvStatus;
        private System.Windows.Forms.BindingSource bsInvStatus;
        private DevExpress.XtraEditors.LabelControl lblFuelLabel;
        private DevExpress.XtraEditors.LabelControl lblFuel;
        /// <summary>
        /// RepositoryItemComboBox lists plain items. Unlike a lookup editor, its EditValue is the
        /// chosen item itself, not a key column of a data row.
        /// </summary>
        private DevExpress.XtraEditors.Repository.RepositoryItemComboBox barRpt;
        /// <summary>
        /// BarSubItem opens a drop-down of the bar items linked into it. Opening it runs no action
        /// of its own unless a handler is attached.
        /// </summary>
        private DevExpress.XtraBars.BarSubItem barReports;
        private DevExpress.XtraBars.BarButtonItem mnuProjectHours;
        private DevExpress.XtraBars.BarButtonItem mnuProjectMaterials;
        private DevExpress.XtraBars.BarButtonItem mnuProjectAuxiliary;
        private DevExpress.XtraEditors.Repository.RepositoryItemComboBox repositoryItemComboBox1;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEquipment;
        private DevExpress.XtraBars.BarButtonItem btnJalnoLor;
        private DevExpress.XtraBars.BarButtonItem mnuProjectSummary;
        private DevExpress.XtraBars.BarButtonItem mnuProjectProfileDetailed;
        private DevExpress.XtraTab.XtraTabPage xtabInventory;
        private DevExpress.XtraGrid.GridControl xdgInventory;
        private System.Windows.Forms.BindingSource bsStockSerials;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwInventory;
        private DevExpress.XtraGrid.Columns.GridColumn colID5;
        private DevExpress.XtraGrid.Columns.GridColumn colStockItemID;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupStockItems;
        private System.Windows.Forms.BindingSource bsStockItems;
        private DevExpress.XtraGrid.Columns.GridColumn colPurchaseOrderID;
        private DevExpress.XtraGrid.Columns.GridColumn colCondition;
        private DevExpress.XtraGrid.Columns.GridColumn colAmountUsed;
        private DevExpress.XtraGrid.Columns.GridColumn colSerialNumber;
        private DevExpress.XtraGrid.Columns.GridColumn colBatchNumber;
        private DevExpress.XtraGrid.Columns.GridColumn colSupplierID;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupSupplier;
        private System.Windows.Forms.BindingSource bsSuppliers;
        private DevExpress.XtraGrid.Columns.GridColumn colSupplierInvoiceID;
        private DevExpress.XtraGrid.Columns.GridColumn colProjectID1;
        private DevExpress.XtraGrid.Columns.GridColumn colLocationID;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupLocation;
        private System.Windows.Forms.BindingSource bsLocations;
        /// <summary>
        /// Generic names from repositoryItemLookUpEdit1 onward give no hint of which column each
        /// one serves; only its assignment to a column shows that.
        /// </summary>
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit1;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupSupplierInvoice;
        private System.Windows.Forms.BindingSource bsSupplierInvoices;
        private DevExpress.XtraTab.XtraTabPage xtabPurchaseOrders;
        private DevExpress.XtraGrid.GridControl xdgPurchaseOrders;
        private System.Windows.Forms.BindingSource bsPurchaseOrders;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwPurchaseOrders;
        private DevExpress.XtraGrid.Columns.GridColumn colID6;
        private DevExpress.XtraGrid.Columns.GridColumn colPONumber;
        private DevExpress.XtraGrid.Columns.GridColumn colOrderDate;
        private DevExpress.XtraGrid.Columns.GridColumn colOrderTotal;
        private DevExpress.XtraGrid.Columns.GridColumn colOrderGST;
        private DevExpress.XtraGrid.Columns.GridColumn colDeliveryDate;
        private DevExpress.XtraGrid.Columns.GridColumn colSupplierID1;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupSuppliers;
        private DevExpress.XtraGrid.Columns.GridColumn colPaymentTerms;
        private DevExpress.XtraGrid.Columns.GridColumn colFreightCost;
        private DevExpress.XtraGrid.Columns.GridColumn colFreightBy;
        private DevExpress.XtraGrid.Columns.GridColumn colPOCompleted;
        private DevExpress.XtraGrid.Columns.GridColumn colPrinted;
        private DevExpress.XtraGrid.Columns.GridColumn colJobID2;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipmentID;
        private DevExpress.XtraGrid.Columns.GridColumn colCustomerID1;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit2;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit3;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit4;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit6;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit5;
        private DevExpress.XtraTab.XtraTabPage xtabOrders;
        private DevExpress.XtraGrid.GridControl xdgOrders;
        private System.Windows.Forms.BindingSource bsCustomerOrders;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwOrders;
        private DevExpress.XtraGrid.Columns.GridColumn gridColumn1;
        private DevExpress.XtraGrid.Columns.GridColumn colOrderNum1;
        private DevExpress.XtraGrid.Columns.GridColumn colDate;
        private DevExpress.XtraGrid.Columns.GridColumn colAmount;
        private DevExpress.XtraGrid.Columns.GridColumn colProject;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupProject;
        private DevExpress.XtraGrid.Columns.GridColumn colJobID3;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupJob2;
        private DevExpress.XtraGrid.Columns.GridColumn colComments;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit7;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit8;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit9;
        private DevExpress.XtraTab.XtraTabPage xtabChargeRates;
        private DevExpress.XtraGrid.GridControl xdgChargeRates;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwChargeRates;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit14;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit10;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit13;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit11;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit12;
        private DevExpress.XtraBars.BarButtonItem btnChargeRates;
        private System.Windows.Forms.BindingSource bsProjectChargeRates;
        private DevExpress.XtraGrid.Columns.GridColumn colID7;
        private DevExpress.XtraGrid.Columns.GridColumn colProjectID2;
        private DevExpress.XtraGrid.Columns.GridColumn colRateName;
        private DevExpress.XtraGrid.Columns.GridColumn colChargeRate2;
        private DevExpress.XtraEditors.LabelControl labelControl17;
        private DevExpress.XtraEditors.LookUpEdit xcbSites;
        private System.Windows.Forms.BindingSource bsSites;
        private DevExpress.XtraEditors.LabelControl lblTimesheetCalcs;
        private DevExpress.XtraBars.BarButtonItem mnuProjectCharges;
        private DevExpress.XtraTab.XtraTabPage xtabPrestarts;
        private DevExpress.XtraGrid.GridControl xdgPrestarts;
        private System.Windows.Forms.BindingSource bsPrestarts;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwPrestarts;
        private DevExpress.XtraGrid.Columns.GridColumn colID8;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipmentID1;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEquip;
        private DevExpress.XtraGrid.Columns.GridColumn colPreStartDate;
        private DevExpress.XtraGrid.Columns.GridColumn colOperator;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEmployees;
        private DevExpress.XtraGrid.Columns.GridColumn colFormNum;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipHours;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipKlms;
        private DevExpress.XtraGrid.Columns.GridColumn colProjectID3;
        private DevExpress.XtraGrid.Columns.GridColumn colJobID4;
        private DevExpress.XtraGrid.Columns.GridColumn colNotes;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit15;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit16;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit17;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit19;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit18;
        private DevExpress.XtraEditors.LookUpEdit xcbProjectTypes;
        private System.Windows.Forms.BindingSource bsProjectTypes;
        private DevExpress.XtraEditors.LabelControl labelControl4;
        private DevExpress.XtraEditors.LookUpEdit xcbStoreLocations;
        private System.Windows.Forms.BindingSource bsStoreLocations;
        private DevExpress.XtraEditors.LabelControl lblInkEmail;
        private DevExpress.XtraEditors.TextEdit txtInkFieldEmail;
        /// <summary>
        /// AdvBandedGridView groups columns under bands such as gridBand1, and it lets columns
        /// within one band sit on several rows. A column placed in no band is not shown in this
        /// view.
        /// </summary>
        private DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView advBandedGridView1;
        private DevExpress.XtraGrid.Views.BandedGrid.GridBand gridBand1;
        /// <summary>
        /// gridControl1 and gridView1 are a grid and view separate from the named grids above;
        /// editing one leaves the others unchanged.
        /// </summary>
        private DevExpress.XtraGrid.GridControl gridControl1;
        private DevExpress.XtraGrid.Views.Grid.GridView gridView1;
        private DevExpress.XtraGrid.Columns.GridColumn colTimeSheet;
        private DevExpress.XtraGrid.Columns.GridColumn colEmployee;
        private DevExpress.XtraGrid.Columns.GridColumn colProject1;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipment;
        private DevExpress.XtraGrid.Columns.GridColumn colMaterial;
        private DevExpress.XtraGrid.Columns.GridColumn collabourRate;
        private DevExpress.XtraGrid.Columns.GridColumn colequipmentRate;
        private DevExpress.XtraGrid.Columns.GridColumn colmaterialPrice;
        private DevExpress.XtraTab.XtraTabPage xtabPhoneCalls;
        private DevExpress.XtraGrid.GridControl xdgPhoneCalls;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwPhoneCalls;
        private DevExpress.XtraGrid.Columns.GridColumn gridColumn2;
        private DevExpress.XtraGrid.Columns.GridColumn colCallDate;
        private DevExpress.XtraGrid.Columns.GridColumn colTime;
        /// <summary>
        /// RepositoryItemTimeEdit edits a time of day in a grid cell. Its value is a DateTime, so a
        /// date part travels along with the time.
        /// </summary>
        private DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit timeCall;
        private DevExpress.XtraGrid.Columns.GridColumn colCallIn;
        private DevExpress.XtraGrid.Columns.GridColumn colCallParty;
        private DevExpress.XtraGrid.Columns.GridColumn colPhoneNumber;
        private DevExpress.XtraGrid.Columns.GridColumn colTakenBy;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEmps;
        private DevExpress.XtraGrid.Columns.GridColumn colReferredTo;
        private DevExpress.XtraGrid.Columns.GridColumn colDuration;
        private DevExpress.XtraGrid.Columns.GridColumn colCallPriority;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupPriorities;
        private System.Windows.Forms.BindingSource bsCallPriority;
        private DevExpress.XtraGrid.Columns.GridColumn colCallStatus;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupStatus;
        private System.Windows.Forms.BindingSource bsCallStatus;
        private DevExpress.XtraGrid.Columns.GridColumn colCallNotes;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit20;
        private System.Windows.Forms.BindingSource bsPhoneCalls;
        private DevExpress.XtraTab.XtraTabPage xtabTasks;
        private DevExpress.XtraGrid.GridControl xdgTasks;
        private System.Windows.Forms.BindingSource bsTasks;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwTasks;
        private DevExpress.XtraGrid.Columns.GridColumn colID9;
        private DevExpress.XtraGrid.Columns.GridColumn colTaskNum;
        private DevExpress.XtraGrid.Columns.GridColumn colDetails;
        private DevExpress.XtraGrid.Columns.GridColumn colStartDateTime;
        private DevExpress.XtraGrid.Columns.GridColumn colEndDateTime;
        private DevExpress.XtraGrid.Columns.GridColumn colDuration1;
        private DevExpress.XtraGrid.Columns.GridColumn colEmpID;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEmp;
        private DevExpress.XtraGrid.Columns.GridColumn colTaskType;
        private DevExpress.XtraGrid.Columns.GridColumn colTaskStatus;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupTaskStatus;
        private System.Windows.Forms.BindingSource bsTaskStatus;
        private DevExpress.XtraGrid.Columns.GridColumn colTaskContact;
        private DevExpress.XtraGrid.Columns.GridColumn colPartsRequired;
        private DevExpress.XtraGrid.Columns.GridColumn colPartsOrdered;
        private DevExpress.XtraGrid.Columns.GridColumn colPartsReceived;
        private DevExpress.XtraGrid.Columns.GridColumn colCharge;
        private DevExpress.XtraGrid.Columns.GridColumn colInvoiced;
        private DevExpress.XtraBars.BarButtonItem btnAddTask;
        private DevExpress.XtraEditors.LabelControl labelControl5;
        private DevExpress.XtraEditors.LookUpEdit xcbGLCode;
        private System.Windows.Forms.BindingSource bsGLCodes;
        private DevExpress.XtraEditors.SimpleButton btnClient;
        /// <summary>
        /// A TextEdit separate from txtProjectNum; the two editors hold independent values.
        /// </summary>
        private DevExpress.XtraEditors.TextEdit txtProjectName;
        private DevExpress.XtraEditors.LabelControl labelControl6;

        #endregion
    }
}
