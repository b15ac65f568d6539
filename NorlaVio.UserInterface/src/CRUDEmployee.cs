/*
 * Builds an employee edit form on top of BaseCRUD. Each constructor stores the record id in the
 * inherited field u, and CRUDEmployee_Load hands over to the base LoadForm before it adjusts any
 * controls. A record whose ID is 0 is treated as new: its editors are unlocked and it gets default
 * values. An existing record is written to the audit trail, and its contact buttons are enabled
 * from the filled fields. The load then builds the permission editor from the PermissionModule and
 * Permissions enums, assigns the full list, and only then applies the employee's stored
 * permissions. The lazily created Employee lets all of these steps read ID and Permissions without
 * a null check.
 */
namespace NorlaVio{
    using System;
    using System.Collections.Generic;
    using System.Windows.Forms;
    using BusinessEntities;
    using BusinessLogicLayer;
    using UserInterface;

    public partial class CRUDEmployee : BaseCRUD
    {
        /// <summary>
        /// Backing field for the Employee property. It is null until something assigns it or the
        /// getter runs, and the getter replaces a null with a blank Employee.
        /// </summary>
        private Employee _Employee;
        private DevExpress.XtraEditors.SimpleButton btnAddLicense;
        private DevExpress.XtraEditors.SimpleButton btnAddTraining;
        /// <summary>
        /// CRUDEmployee_Load enables this button for an existing employee only when txtEmail trims
        /// to a non-empty string. Nothing in the load turns it off.
        /// </summary>
        private DevExpress.XtraEditors.SimpleButton btnEmail;
        /// <summary>
        /// Enabled during load by the same trim test, applied to txtFacebook.
        /// </summary>
        private DevExpress.XtraEditors.SimpleButton btnFacebook;
        private DevExpress.XtraEditors.SimpleButton btnGetChargeRates;
        private DevExpress.XtraEditors.SimpleButton btnLinkedIn;
        /// <summary>
        /// Enabled during load by the same trim test, applied to txtSkype.
        /// </summary>
        private DevExpress.XtraEditors.SimpleButton btnSkype;
        private DevExpress.XtraEditors.SimpleButton btnSMS;
        /// <summary>
        /// Enabled during load by the same trim test, applied to txtTwitter.
        /// </summary>
        private DevExpress.XtraEditors.SimpleButton btnTwitter;
        private DevExpress.XtraEditors.TextEdit txtEmpCode;
        /// <summary>
        /// Ticked by CRUDEmployee_Load when the employee's ID is 0, so a new record starts out
        /// active.
        /// </summary>
        private DevExpress.XtraEditors.CheckEdit chkActive;
        private DevExpress.XtraEditors.TextEdit txtSurname;
        /// <summary>
        /// Receives focus as the very last step of CRUDEmployee_Load. Any focus change made earlier
        /// in the load is overridden by this one.
        /// </summary>
        private DevExpress.XtraEditors.TextEdit txtFirstNames;
        /// <summary>
        /// For a new record, CRUDEmployee_Load switches this control to xtabDetails. An existing
        /// record keeps whichever page the designer or the base form left selected.
        /// </summary>
        private DevExpress.XtraTab.XtraTabControl xTabEmployee;
        private DevExpress.XtraBars.BarButtonItem mnuHoursWorked;
        private DevExpress.XtraTab.XtraTabPage xtabDetails;
        /// <summary>
        /// For a new record, the load selects index 0, the first option in the group. An existing
        /// record keeps the value the base form loaded.
        /// </summary>
        private DevExpress.XtraEditors.RadioGroup grpSex;
        private DevExpress.XtraEditors.TextEdit txtCostRate;
        private DevExpress.XtraEditors.LabelControl labelControl17;
        private DevExpress.XtraEditors.DateEdit dateEndDate;
        private DevExpress.XtraEditors.DateEdit dateStartDate;
        private System.Windows.Forms.Label label18;
        private System.Windows.Forms.Label label20;
        private DevExpress.XtraEditors.LookUpEdit xcbEmployers;
        private DevExpress.XtraEditors.LookUpEdit xcbSupervisors;
        private DevExpress.XtraEditors.LookUpEdit xcbDepartments;
        private System.Windows.Forms.Label label25;
        private System.Windows.Forms.Label label26;
        private DevExpress.XtraEditors.GroupControl grpSecurity;
        private DevExpress.XtraEditors.SpinEdit spinSecurityLevel;
        private DevExpress.XtraEditors.TextEdit txtPassword;
        private DevExpress.XtraTab.XtraTabPage xtabEmergency;
        private DevExpress.XtraEditors.LabelControl labelControl15;
        private DevExpress.XtraEditors.LabelControl labelControl14;
        private DevExpress.XtraEditors.MemoEdit memoMeds;
        private DevExpress.XtraTab.XtraTabPage xtabLicenses;
        private DevExpress.XtraGrid.GridControl xdgLicenses;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwLicenses;
        private DevExpress.XtraTab.XtraTabPage xtabTraining;
        private DevExpress.XtraGrid.GridControl xdgTraining;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwTraining;
        private DevExpress.XtraEditors.MemoEdit memoAllergies;
        private BindingSource bsTraining;
        private BindingSource bsLicenses;
        private BindingSource bsCertifications;
        private DevExpress.XtraEditors.TextEdit txtAKA;
        private DevExpress.XtraEditors.LookUpEdit xcbCrews;
        private BindingSource bsCrews;
        private DevExpress.XtraEditors.PictureEdit picPhoto;
        private DevExpress.XtraEditors.TextEdit txtMobile;
        private System.Windows.Forms.Label label7;
        private DevExpress.XtraEditors.TextEdit txtTerminationReason;
        private DevExpress.XtraTab.XtraTabPage xtabAddresses;
        private DevExpress.XtraEditors.TextEdit txtHome;
        private DevExpress.XtraEditors.GroupControl grpPostal;
        private DevExpress.XtraEditors.TextEdit txtPostalPostCode;
        private DevExpress.XtraEditors.TextEdit txtPostalSuburb;
        private DevExpress.XtraEditors.TextEdit txtPostalAddress;
        private DevExpress.XtraEditors.GroupControl grpPhones;
        private DevExpress.XtraEditors.GroupControl grpFamily;
        private System.Windows.Forms.Label label34;
        private DevExpress.XtraEditors.TextEdit txtHomePhone;
        private DevExpress.XtraEditors.TextEdit txtPostCode;
        private DevExpress.XtraEditors.TextEdit txtSuburb;
        private DevExpress.XtraEditors.TextEdit txtAddress;
        private DevExpress.XtraTab.XtraTabPage xtabBenefits;
        private DevExpress.XtraEditors.GroupControl grpAccomodation;
        private DevExpress.XtraEditors.RadioGroup radioGroup1;
        private DevExpress.XtraEditors.SpinEdit spinAccomodationRate;
        private DevExpress.XtraEditors.GroupControl grpMV;
        private DevExpress.XtraEditors.RadioGroup radioGroup2;
        private DevExpress.XtraEditors.CheckEdit chkCleaner;
        private DevExpress.XtraEditors.CheckEdit chkGardener;
        private DevExpress.XtraEditors.CheckEdit chkLaptop;
        private DevExpress.XtraEditors.CheckEdit chkMobile;
        private DevExpress.XtraEditors.CheckEdit chkRent;
        private DevExpress.XtraEditors.CheckEdit chkCarHire;
        private DevExpress.XtraEditors.CheckEdit chkFuelCard;
        private DevExpress.XtraEditors.CheckEdit chkWater;
        private DevExpress.XtraEditors.CheckEdit chkElectricity;
        private DevExpress.XtraEditors.SpinEdit spinCleanerRate;
        private DevExpress.XtraEditors.SpinEdit spinOther;
        private DevExpress.XtraEditors.SpinEdit spinLaptop;
        private DevExpress.XtraEditors.SpinEdit spinMobile;
        private DevExpress.XtraEditors.SpinEdit spinRentRate;
        private DevExpress.XtraEditors.SpinEdit spinHireCarRate;
        private DevExpress.XtraEditors.SpinEdit spinFuelCardRate;
        private DevExpress.XtraEditors.SpinEdit spinWaterRate;
        private DevExpress.XtraEditors.SpinEdit spinElectricRate;
        private DevExpress.XtraTab.XtraTabPage xtabDocs;
        private DevExpress.XtraGrid.GridControl xdg;
        private DevExpress.XtraGrid.Views.Grid.GridView gvw;
        private DevExpress.XtraEditors.CheckEdit chkOther;
        private DevExpress.XtraEditors.SpinEdit spinEdit1;
        private DevExpress.XtraEditors.TextEdit txtOtherBenefit;
        private DevExpress.XtraEditors.GroupControl grpKin;
        private System.Windows.Forms.Label label21;
        private System.Windows.Forms.Label label8;
        private System.Windows.Forms.Label label22;
        private System.Windows.Forms.Label label23;
        private DevExpress.XtraEditors.TextEdit txtKinAddress;
        private DevExpress.XtraEditors.TextEdit txtKinWork;
        private DevExpress.XtraEditors.TextEdit txtKinHome;
        private DevExpress.XtraEditors.TextEdit txtNextofKin;
        private System.Windows.Forms.Label label9;
        private DevExpress.XtraEditors.TextEdit txtKinMobile;
        private System.Windows.Forms.Label label35;
        private System.Windows.Forms.Label label30;
        private System.Windows.Forms.Label label29;

        private System.Windows.Forms.Label label16;
        private DevExpress.XtraEditors.TextEdit txtInsurance;
        private DevExpress.XtraEditors.TextEdit txtDentist;
        private DevExpress.XtraEditors.TextEdit txtDoctor;
        private DevExpress.XtraEditors.TextEdit txtRelationship;
        private BindingSource bsSuppliers;
        private BindingSource bsDepartments;
        private BindingSource bsDocs;
        private BindingSource bsEmpAllowances;
        private System.ComponentModel.IContainer components;
        private BindingSource bsEmployee;
        private DevExpress.XtraEditors.LabelControl labelControl20;
        private DevExpress.XtraEditors.LabelControl labelControl24;
        private DevExpress.XtraEditors.LabelControl labelControl23;
        private DevExpress.XtraEditors.LabelControl labelControl16;
        /// <summary>
        /// txtFacebook, txtTwitter, txtSkype and txtEmail are read only after base.LoadForm has
        /// run. Their trimmed text decides whether the matching contact buttons are enabled.
        /// </summary>
        private DevExpress.XtraEditors.TextEdit txtFacebook;
        private DevExpress.XtraEditors.TextEdit txtTwitter;
        private DevExpress.XtraEditors.TextEdit txtSkype;
        private DevExpress.XtraEditors.TextEdit txtEmail;
        private DevExpress.XtraEditors.TextEdit txtFax;
        private Label securityLevelLabel;
        private Label passwordLabel;
        private Label empCodeLabel;
        private Label label10;
        private Label label11;
        private Label label12;
        private Label label15;
        private Label label27;
        private Label label28;

        private DevExpress.XtraEditors.LabelControl labelControl3;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        private DevExpress.XtraEditors.LabelControl labelControl5;
        private DevExpress.XtraEditors.LabelControl labelControl4;
        private DevExpress.XtraTab.XtraTabPage xtabTimesheets;
        private BindingSource bsTimesheets;
        private DevExpress.XtraGrid.GridControl xdgTimesheets;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwTimesheets;
        private DevExpress.XtraGrid.Columns.GridColumn colCardDate;
        private DevExpress.XtraGrid.Columns.GridColumn colDescription;
        private DevExpress.XtraGrid.Columns.GridColumn colJobID;
        private DevExpress.XtraGrid.Columns.GridColumn colLocationID;
        private DevExpress.XtraGrid.Columns.GridColumn colHoursWorked;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipmentID;
        private DevExpress.XtraTab.XtraTabPage xtabGL;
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
        private DevExpress.XtraEditors.LabelControl labelControl18;
        private DevExpress.XtraEditors.TextEdit txtLinkedIn;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCertifs;
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn colSOPID;
        private DevExpress.XtraGrid.Columns.GridColumn colDateCommenced;
        private DevExpress.XtraGrid.Columns.GridColumn colDateCompleted;
        private DevExpress.XtraGrid.Columns.GridColumn colTrainingCode;
        private DevExpress.XtraGrid.Columns.GridColumn colTrainingLevel;
        private DevExpress.XtraGrid.Columns.GridColumn colAssessmentIssued;
        private DevExpress.XtraGrid.Columns.GridColumn colAssessor;
        private BindingSource bsSOPs;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupSOPs;
        private DevExpress.XtraEditors.LabelControl lblRole;
        private DevExpress.XtraEditors.LookUpEdit xcbRole;
        private BindingSource bsRoles;
        private BindingSource bsSupervisors;
        private DevExpress.XtraGrid.Columns.GridColumn colID2;
        private DevExpress.XtraGrid.Columns.GridColumn colCertifName;
        private DevExpress.XtraGrid.Columns.GridColumn colGroupID;
        private DevExpress.XtraGrid.Columns.GridColumn colTypeID;
        private DevExpress.XtraGrid.Columns.GridColumn colCategoryID;
        private DevExpress.XtraGrid.Columns.GridColumn colAssetID;
        private DevExpress.XtraGrid.Columns.GridColumn colAssetTypeID;
        private DevExpress.XtraGrid.Columns.GridColumn colEmployeeID;
        private DevExpress.XtraGrid.Columns.GridColumn colDocID;
        private DevExpress.XtraGrid.Columns.GridColumn colDocID1;
        private DevExpress.XtraGrid.Columns.GridColumn colAuthorisedBy;
        private DevExpress.XtraGrid.Columns.GridColumn colCertificationDate;
        private DevExpress.XtraGrid.Columns.GridColumn colExpiryDate;
        private DevExpress.XtraGrid.Columns.GridColumn colCertificationApproval;
        private DevExpress.XtraGrid.Columns.GridColumn colNotes;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupAuthorisedBy;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupJob;
        private BindingSource bsJobs;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupLocation;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEquipment;
        private BindingSource bsEquipment;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupMaterial;
        private DevExpress.XtraGrid.Columns.GridColumn colDocTitle;
        private DevExpress.XtraGrid.Columns.GridColumn colFileType;

        private DevExpress.XtraGrid.Columns.GridColumn colDocType;
        private DevExpress.XtraGrid.Columns.GridColumn colDocCategory;
        private DevExpress.XtraGrid.Columns.GridColumn colId4;
        private DevExpress.XtraGrid.Columns.GridColumn colUpdated;
        private DevExpress.XtraGrid.Columns.GridColumn colUpdatedBy;
        private DevExpress.XtraGrid.Columns.GridColumn colJobID1;
        private DevExpress.XtraGrid.Columns.GridColumn colProjectID;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDocJob;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupProject;
        private BindingSource bsProjects;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDocType;
        private BindingSource bsDocType;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDocCategory;
        private BindingSource bsDocCategory;
        private DevExpress.XtraGrid.Columns.GridColumn colProject;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupProjects;
        private Label label24;
        private DevExpress.XtraTab.XtraTabPage xtabPermissions;
        /// <summary>
        /// CRUDEmployee_Load fills Groups first, with one entry per PermissionModule name followed
        /// by "Other". It then replaces Permissions with a newly built list before any saved values
        /// are applied.
        /// </summary>
        private PermissionEditor permissionEditor;
        private DevExpress.XtraGrid.Columns.GridColumn colDocumentID;
        private DevExpress.XtraEditors.DateEdit dateDoB;
        private DevExpress.XtraTab.XtraTabPage xtabRosters;
        private DevExpress.XtraGrid.GridControl xdgRosters;
        private BindingSource bsRosters;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwRosters;
        private DevExpress.XtraGrid.Columns.GridColumn colID1;
        private DevExpress.XtraGrid.Columns.GridColumn colRosterName;
        private DevExpress.XtraGrid.Columns.GridColumn colRosterDate;
        private DevExpress.XtraGrid.Columns.GridColumn colShiftID;
        private DevExpress.XtraGrid.Columns.GridColumn colCrewID;
        private DevExpress.XtraGrid.Columns.GridColumn colStartTime;
        private DevExpress.XtraGrid.Columns.GridColumn colEndTime;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCrews;
        private BindingSource bsShifts;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupShifts;
        private DevExpress.XtraEditors.LabelControl labelControl8;
        private DevExpress.XtraEditors.LabelControl labelControl7;
        private DevExpress.XtraEditors.LabelControl labelControl6;
        private DevExpress.XtraTab.XtraTabPage xtabNotifications;
        private DevExpress.XtraGrid.GridControl xdgNotifications;
        private BindingSource bsNotifications;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwNotifications;
        private DevExpress.XtraGrid.Columns.GridColumn colID3;
        private DevExpress.XtraGrid.Columns.GridColumn colNotificationType;
        private DevExpress.XtraGrid.Columns.GridColumn colNotificationReference;
        private DevExpress.XtraGrid.Columns.GridColumn colNotificationTo;
        private DevExpress.XtraGrid.Columns.GridColumn colNotificationAddress;
        private DevExpress.XtraGrid.Columns.GridColumn colNotificationDateTime;
        private DevExpress.XtraGrid.Columns.GridColumn colMessage;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit3;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit4;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit1;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit2;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwCerts;
        private DevExpress.XtraGrid.Columns.GridColumn gridColumn1;
        private DevExpress.XtraGrid.Columns.GridColumn colCertName;
        private DevExpress.XtraGrid.Columns.GridColumn colCertGroup;
        private DevExpress.XtraGrid.Columns.GridColumn colCertType;
        private DevExpress.XtraGrid.Columns.GridColumn colCertCat;
        private DevExpress.XtraGrid.Columns.GridColumn colCertAssets;
        private DevExpress.XtraGrid.Columns.GridColumn colCertDocs;
        private DevExpress.XtraGrid.Columns.GridColumn colCertAuthorised;
        private DevExpress.XtraGrid.Columns.GridColumn colCertDate;
        private DevExpress.XtraGrid.Columns.GridColumn colCertExpiry;
        private DevExpress.XtraGrid.Columns.GridColumn colCertApproval;
        private DevExpress.XtraGrid.GridControl xdgCerts;
        private BindingSource bsCertGroups;
        private BindingSource bsCertTypes;
        private BindingSource bsCertCats;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCertGroups;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCertTypes;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCertCats;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupAssets;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEmps;
        private DevExpress.XtraTab.XtraTabPage xtabIncidents;
        private DevExpress.XtraGrid.GridControl xdgIncidents;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwIncidents;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDocuments;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDocCats;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupJobs;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupProjs;
        private BindingSource bsIncidents;
        private DevExpress.XtraGrid.Columns.GridColumn colID5;
        private DevExpress.XtraGrid.Columns.GridColumn colIncidentNum;
        private DevExpress.XtraGrid.Columns.GridColumn colIncidentTitle;
        private DevExpress.XtraGrid.Columns.GridColumn colIncidentType;
        private DevExpress.XtraGrid.Columns.GridColumn colIncidentDateTime;
        private DevExpress.XtraGrid.Columns.GridColumn colIncidentLocation;
        private DevExpress.XtraGrid.Columns.GridColumn colIncidentStatus;
        private DevExpress.XtraGrid.Columns.GridColumn colIncidentCategory;
        private DevExpress.XtraGrid.Columns.GridColumn colPersonReportingIncident;
        private DevExpress.XtraGrid.Columns.GridColumn colSupervisor;
        private DevExpress.XtraGrid.Columns.GridColumn colIncidentReviewed;
        private DevExpress.XtraGrid.Columns.GridColumn colShift;
        private DevExpress.XtraGrid.Columns.GridColumn colClientID;
        private DevExpress.XtraGrid.Columns.GridColumn colAssetID1;
        private DevExpress.XtraGrid.Columns.GridColumn colDepartmentID;
        private DevExpress.XtraGrid.Columns.GridColumn colLocationID1;
        private DevExpress.XtraGrid.Columns.GridColumn colCrewID1;
        private DevExpress.XtraGrid.Columns.GridColumn colInjuryDescription;
        private DevExpress.XtraGrid.Columns.GridColumn colInjuryResponse;
        private DevExpress.XtraGrid.Columns.GridColumn colInjuryNature;
        private DevExpress.XtraGrid.Columns.GridColumn colReportedTo;
        private DevExpress.XtraGrid.Columns.GridColumn colWitness;
        private DevExpress.XtraGrid.Columns.GridColumn colOtherWitness;
        private DevExpress.XtraGrid.Columns.GridColumn colDrugTest;
        private DevExpress.XtraGrid.Columns.GridColumn colDrugTestResult;
        private DevExpress.XtraGrid.Columns.GridColumn colAlcoholTest;
        private DevExpress.XtraGrid.Columns.GridColumn colAlcoholTestResult;
        private DevExpress.XtraGrid.Columns.GridColumn colInjuryType;
        private DevExpress.XtraGrid.Columns.GridColumn colBodyLocation;
        private DevExpress.XtraGrid.Columns.GridColumn colFollowUpRequired;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupIncidentPeople;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupIncidentType;
        private BindingSource bsIncidentType;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupIncidentStatus;
        private BindingSource bsIncidentStatus;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupIncidentCategory;
        private BindingSource bsIncidentCategory;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupShift;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCustomer;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupAsset;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDepartment;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit luplocations;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCrew;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupInjuryType;
        private BindingSource bsInjuryType;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupInjuryResponse;
        private BindingSource bsInjuryResponse;
        private BindingSource bsBodyParts;
        private List<Training> Training;
        private List<BusinessEntities.Licenses> Licenses;
        private List<Crew> crews;
        private List<Department> departments;
        private List<Supplier> suppliers;
        private List<Certification> certifications;
        private List<CertificationGroup> certGroups;
        private List<CertificationType> certTypes;
        private List<CertificationCategory> certCats;
        private List<SOP> sops;
        private List<Role> roles;
        private List<Employee> supervisors;
        private List<Job> jobs;
        private List<Equipment> equipment;
        private List<TimeSheet> timesheets;
        private List<BusinessEntities.DocManagement> docs;
        private List<Project> projects;
        private List<DocType> docTypes;
        private List<DocCategory> docCategories;
        private List<EmployeeChargeRate> empChargeRates;
        private List<Roster> rosters;
        private List<Shift> shifts;
        private List<Notification> notifications;
        private List<BusinessEntities.Incident> incidents;
        private List<IncidentCategory> incidentCats;
        private List<IncidentStatus> incidentStatus;
        private List<IncidentType> incidentTypes;
        private List<InjuryType> injuryTypes;
        private List<InjuryResponse> injuryResponses;
        private List<InjuryBodyPart> injuryBodyParts;

        /// <summary>
        /// Never returns null: a missing employee is replaced on first read by a new, unsaved
        /// Employee, so callers can always read fields such as ID and Permissions.
        /// </summary>
        public Employee Employee
        {
            // Because the null check happens on read, a form whose Employee was never assigned
            // still reads an ID of 0 here. CRUDEmployee_Load then takes the new-record branch.
            get
            {
                // This is a reference check only. An Employee that exists but has ID 0 is kept as
                // it is; only a null field causes a new object to be created.
                if(this._Employee == null)
                {
                    // The new instance is kept, so later reads and edits all act on the same
                    // object rather than a fresh one each time.
                    this._Employee = new Employee();
                }

                return this._Employee;
            }
            // Assigning a different Employee after the form has loaded does not repeat the load
            // steps. The button states and permission ticks set by CRUDEmployee_Load stay as they
            // were.
            set
            {
                // Null may be assigned here; the next read then creates a new blank Employee.
                this._Employee = value;
            }
        }

        /// <summary>
        /// The constructor takes the record number of the employee to edit. Nothing in it fetches
        /// the employee, so Employee stays unset until it is assigned or first read.
        /// </summary>
        public CRUDEmployee(int id)
        {
            // InitializeComponent runs first so that every control field exists before any other
            // code in the form uses it.
            this.InitializeComponent();
            // The id is stored in the inherited field before the form loads, so the base form can
            // use it when CRUDEmployee_Load calls LoadForm.
            this.u = id;
        }

        /// <summary>
        /// The name argument is accepted but not stored, so this overload builds the same form as
        /// the one above.
        /// </summary>
        public CRUDEmployee(int id, string name)
        {
            this.InitializeComponent();
            // This is the same assignment as in the single-argument constructor. The record that
            // loads depends only on id.
            this.u = id;
        }

        /// <summary>
        /// Load order matters. The base form loads first, then the contact buttons are set from the
        /// filled text boxes. The permission list is built next, and only then are the employee's
        /// saved permissions applied to it.
        /// </summary>
        private void CRUDEmployee_Load(object sender, EventArgs e)
        {
            // This call runs before the ID test below. Anything LoadForm assigns to Employee is
            // therefore already in place when the new-or-existing choice is made.
            base.LoadForm();

            // An ID of 0 means the record has not been saved yet. The getter above ensures
            // Employee is never null, so this check is always safe to make.
            if(this.Employee.ID == 0)
            {
                // Edits stay open for a new record, which starts as active, has the first sex
                // option chosen, and opens on the details tab.
                this.LockControls(false);
                this.chkActive.Checked = true;
                this.grpSex.SelectedIndex = 0;
                this.xTabEmployee.SelectedTabPage = this.xtabDetails;
            }
            else
            {
                // The audit entry uses the AKA, so it is blank if the employee has no AKA.
                Utils.UpdateAudit("Open CRUD Employee: " + this.Employee.AKA);

                // Each contact button is enabled only when its field holds more than whitespace,
                // because Trim turns an all-space value into an empty string. Buttons are never
                // disabled here, so they keep whatever state the designer or the base form gave
                // them when the field is blank.
                if(this.txtEmail.Text.Trim() != string.Empty)
                {
                    // For example, if txtEmail holds three spaces, Trim turns that into an empty
                    // string, the test fails and btnEmail keeps its earlier state. Text with
                    // spaces around a value trims to that value, and the button is enabled.
                    this.btnEmail.Enabled = true;
                }

                // This is the same trim test, for the Skype field and button. A value made only of
                // spaces counts as blank.
                if(this.txtSkype.Text.Trim() != string.Empty)
                {
                    this.btnSkype.Enabled = true;
                }

                // This is the same trim test, for the Twitter field and button.
                if(this.txtTwitter.Text.Trim() != string.Empty)
                {
                    this.btnTwitter.Enabled = true;
                }

                // This is the same trim test, for the Facebook field and button. It is the last
                // contact check made for an existing record.
                if(this.txtFacebook.Text.Trim() != string.Empty)
                {
                    this.btnFacebook.Enabled = true;
                }
            }

            // Set up Permissions
            List<PermissionEditorPermission> permissions = new List<PermissionEditorPermission>();
            // One permission group is made per PermissionModule name, using the same FormatName
            // rule that is later applied to the permission names.
            foreach(string s in Enum.GetNames(typeof(Constants.PermissionModule)))
            {
                // Enum.GetNames returns names sorted by their underlying values, so the module
                // groups are added in ascending value order. The null second argument marks a call
                // that is formatting a group name rather than a permission name.
                permissionEditor.Groups.Add(this.FormatName(s, null));
            }
            // "Other" is added after the module groups because it is also the fallback given to
            // FindGroupName. A permission that matches no module is filed here, so this group must
            // exist before the permissions are built.
            permissionEditor.Groups.Add("Other");

            // GetNames returns every named member, so if two names share one value, each becomes
            // its own entry with the same Value. The order again follows ascending underlying
            // value.
            foreach(string s in Enum.GetNames(typeof(Constants.Permissions)))
            {
                // This trace runs before the Deny filter, so every name is written to standard
                // output, Deny included.
                Console.WriteLine("Reading in Enums: " + s);
                // The "Deny" member is left out, so it never appears as an option that can be
                // ticked.
                if(s.ToString() != "Deny")
                {
                    // A new permission object is made for each enum name, so no two entries share
                    // state in the editor's list.
                    PermissionEditorPermission p = new PermissionEditorPermission();

                    // The group name is found before the display name, because FormatName takes
                    // the group as input when it builds the label.
                    p.GroupName = this.FindGroupName(s, "Other");
                    // FormatName here receives the group just found. For a name that matches no
                    // module, that group is "Other".
                    p.Name = this.FormatName(s, p.GroupName);
                    // Every permission starts unticked. The employee's saved value is applied
                    // afterwards by SetPermissions.
                    p.Allow = false;

                    // The parse ignores case, and the name always comes from the same enum's
                    // GetNames, so it always resolves to a member.
                    Constants.Permissions value = (Constants.Permissions)Enum.Parse(typeof(Constants.Permissions), s, true);
                    // The enum value is widened to Int64 so each permission carries its numeric
                    // value, which is what SetPermissions matches against the employee's stored
                    // permissions.
                    p.Value = Convert.ToInt64(value);

                    // Entries are appended in GetNames order. The editor therefore receives the
                    // permissions in ascending enum value order, with Deny left out.
                    permissions.Add(p);
                    // GroupName and Name are joined with no separator. A permission filed under
                    // "Other" therefore prints "OK Enum: Other" with its name directly after it.
                    Console.WriteLine("OK Enum: " + p.GroupName + p.Name);
                }
            }
            
            // The full list must be assigned before SetPermissions runs, so that every permission
            // the employee holds has an entry to tick.
            permissionEditor.Permissions = permissions;
            // For a new record, this passes the Permissions of the blank Employee created by the
            // getter, so the ticks match that object's default value.
            this.SetPermissions(this.Employee.Permissions);

            // The copy command is always hidden on this form, for both new and existing employees.
            this.btnCopy.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            // Focus goes to the first-names box last, after all the loading above has finished.
            this.txtFirstNames.Focus();
        }
    }
}
