/*
 * Loads a job into this editing form, sets up its toolbar and handles the toolbar's actions. Each
 * constructor records how the form was opened (from a customer, an asset, a service record, a
 * phone call, a browse list, or by id) in shared fields and flags. BaseJob_Load checks permissions
 * to decide which buttons show, then calls RefreshData to fill the Job and lookup lists, then
 * binds the controls. It then takes one of two branches: a new job is pre-filled according to the
 * entry route, and an existing job loads its employees and may prompt for a SWMS. The toolbar
 * handlers check permissions before they create, edit, delete, print, invoice, copy, save or
 * close.
 */
using System;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.Utils;
using DevExpress.XtraBars;
using NorlaVio;
using NorlaVio.BusinessLogicLayer;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Views.Grid;
using System.IO;
using DevExpress.XtraScheduler;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraRichEdit;
using DevExpress.XtraReports;
using DevExpress.XtraReports.UI;
using NorlaVio.BusinessEntities;
using JalnoLor;
using DevExpress.XtraMap;
using Arrow;

namespace NorlaVio.UserInterface
{
    public partial class BaseJob : XtraForm
    {
        /// <summary>
        /// Creates an empty Job the first time it is read while the backing field is null, so
        /// callers never get null. Assigning null just means the next read creates a fresh Job.
        /// </summary>
        public Job Job {
            get
            {
                if (_Job == null)
                {
                    _Job = new Job();
                }
                return _Job;
            }
            set
            {

                _Job = value;
            }
        }
        protected bool startingUp = true;
        #region "Form Methods"

        /// <summary>
        /// editPermission is used both for the Edit button's visibility in Load and for the edit
        /// click. delPermission is checked only on the delete click, while the Delete button's
        /// visibility in Load uses JobDelete.
        /// </summary>
        Constants.Permissions readPermission = Constants.Permissions.Read;
        Constants.Permissions editPermission = Constants.Permissions.Update;
        Constants.Permissions delPermission = Constants.Permissions.Delete;


        /// <summary>
        /// No id is assigned here. Load treats an intID of zero or less as a new job.
        /// </summary>
        public BaseJob()
        {
            InitializeComponent();

        }
        /// <summary>
        /// intID decides which record RefreshData loads through Jobs.FindByID and which branch Load
        /// takes.
        /// </summary>
        public BaseJob(int id)
        {
            InitializeComponent();
            intID = id;
        }
        /// <summary>
        /// viaCustomer makes Load's new-job branch pre-select this customer, its client and its
        /// equipment. intID 0 forces that branch.
        /// </summary>
        public BaseJob(CRUDCustomer callingForm, int id)
        {
            InitializeComponent();
            oCustomerForm = callingForm;
            CustID = id;
            intID = 0;
            boolNew = true;
            viaCustomer = true;
        }
        /// <summary>
        /// viaAsset makes Load fetch the equipment first, then its customer and client, and then
        /// run the warranty check. boolNew is not set here, but Load sets it because intID is 0.
        /// </summary>
        public BaseJob(CRUDEquipment callingForm, int assetID, int custID)
        {
            InitializeComponent();
            this.oEquipForm = callingForm;
            this.EquipID = assetID;
            this.CustID = custID;
            this.intID = 0;
            this.viaAsset = true;
        }
        /// <summary>
        /// A service record with JobID 0 gives a new job pre-filled from the service. Any other
        /// JobID opens that existing job, and the viaEquipService flag then has no effect, because
        /// it is read only in the new-job branch.
        /// </summary>
        public BaseJob(EquipmentService es)
        {
            InitializeComponent();
            equipService = es;
            EquipID = es.EquipID;
            viaEquipService = true;
            if(es.JobID == 0)
            {
                intID = 0;
                boolNew = true;
            } else
            {
                intID = es.JobID;
            }
        }
        public BaseJob(CRUDPhoneCall callingForm, int id)
        {
            InitializeComponent();
            oPhoneForm = callingForm;
            // The employee is read from the phone form's combo once, at construction.
            // Convert.ToInt32 turns a null EditValue into 0.
            EmpID = Convert.ToInt32(oPhoneForm.xcbEmployees.EditValue);
            intID = 0;
        }
        public BaseJob(BrowseJobs2 callingForm, int id)
        {
            InitializeComponent();
            // The caller is kept so that btnClose can refresh its job list.
            oCalledFrom = callingForm;
            intID = id;
            viaJob = true;
        }
        public BaseJob(ucBrowseJobs callingForm, int id)
        {
            InitializeComponent();
            // The caller is kept so that btnClose can call its RefreshData.
            oBrowseForm = callingForm;
            intID = id;
            viaJob = true;
        }
        public BaseJob(int CustId, int EquipId)
        {
            InitializeComponent();
            intID = 0;
            // This writes through the Job getter, which creates the Job on first access.
            Job.CustomerID = CustId;
            Job.SerialNum = EquipId;
        }
        public BaseJob(Job newJob)
        {
            InitializeComponent();
            // Only the id, customer and equipment are taken from newJob. The other fields come
            // from RefreshData.
            intID = newJob.ID;
            Job.CustomerID = newJob.CustomerID;
            Job.SerialNum = newJob.SerialNum;
        }

        /// <summary>
        /// The permission checks come first so the toolbar is set before any data loads.
        /// RefreshData must run before BindDataToControls so the Job and the lookup lists exist
        /// when the controls are bound.
        /// </summary>
        private void BaseJob_Load(object sender, EventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.JobCreate))
            {
                btnNew.Visibility = BarItemVisibility.Always;
            }
            else
            {
                btnNew.Visibility = BarItemVisibility.Never;
            }
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, editPermission))
            {
                btnEdit.Visibility = BarItemVisibility.Always;
            }
            else
            {
                btnEdit.Visibility = BarItemVisibility.Never;
            }

            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.JobDelete))
            {
                btnDelete.Visibility = BarItemVisibility.Always;
            }
            else
            {
                btnDelete.Visibility = BarItemVisibility.Never;
            }

            // The AI button appears only when the user has the permission and the SDK DLL is
            // present in the application's startup folder.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.ApplicationActivInk))
            {
                if (File.Exists(Path.Combine(Application.StartupPath, "JalnoLor SDK.dll")))
                    btnAI.Visible = true;
                else
                    btnAI.Visible = false;
            }
            else
            {
                btnAI.Visible = false;
            }

            RefreshData();
            BindDataToControls();
            CheckSocialMedia();
            Utils.UpdateAudit("Open CRUD Job: " + Job.JobNum);

            // New-job branch: controls are unlocked, edit mode is set, and the activity and
            // booking-in dates and times default to now.
            if (intID <= 0)
            {
                Text = Text + " - New Job!";
                LockControls(false);
                boolEditMode = true;
                boolNew = true;
                dteActivity.DateTime = System.DateTime.Today;
                timeActivity.Time = System.DateTime.Now;
                dteJobIn.DateTime = System.DateTime.Today;
                timeJobIn.Time = System.DateTime.Now;
                // Convert.ToDateTime(null) yields DateTime.MinValue, so the invoiced and repaired
                // dates start at the minimum date.
                dteInvoiced.DateTime = Convert.ToDateTime(null);
                dteRepaired.DateTime = Convert.ToDateTime(null);
                chkSLA.CheckState = CheckState.Unchecked;
                xcbBookedInBy.EditValue = GlobalVars.gintUserID;
                // The default status is looked up by the code "PND", with a fixed id as fallback.
                // A non-zero jobPrefs.NewJobStatus further down overrides either value.
                var newJobStatus = BusinessLogicLayer.JobStatuses.FindByCode("PND");
                if (newJobStatus != null)
                    xcbJobStatus.EditValue = newJobStatus.ID;
                else
                    xcbJobStatus.EditValue = 5;
                xcbChargeType.EditValue = 1;
                xcbResponse.EditValue = 4;
                // These stay disabled for a new job. The existing-job branch enables scheduling
                // when a technician is allocated and AI when the job type is found.
                btnScheduleJob.Enabled = false;
                btnAI.Enabled = false;
                btnEmail.Enabled = false;


                if (viaCustomer && (CustID > 0))
                {
                    xcbCustomer.EditValue = CustID;
                    GetCustomerDetails(CustID);
                    if (IsDisposed) return;     // closed for a client on credit hold
                    ClientID = Customer.ClientID;
                    xcbClients.EditValue = ClientID;
                    GetClientDetails(ClientID);

                    // When the customer has exactly one asset, it is pre-selected. When the
                    // customer has none, the list falls back to every asset. For example, 3 assets
                    // give a list of 3 with none chosen, and 0 assets give the full list.
                    equips = Equipments.FindBy(Constants.EquipmentFields.CustomerID, CustID);
                    if (equips.Count == 1)
                        Equipment = equips[0];

                    if (equips.Count <= 0)
                        equips = Equipments.Find();
                    bsAssets.DataSource = equips;
                    xcbEquipment.Properties.DataSource = bsAssets;
                }


                if (viaAsset && (EquipID > 0))
                {
                    // The customer is taken from the asset's CustomerID, and the client is filled
                    // only when that customer's ClientID is positive.
                    Equipment = Equipments.FindByID(EquipID);
                    xcbEquipment.EditValue = EquipID;
                    GetEquipmentDetails(EquipID);
                    if (IsDisposed) return;     // closed for a client on credit hold
                    CustID = Equipment.CustomerID;
                    if (CustID > 0)
                    {
                        xcbCustomer.EditValue = CustID;
                        GetCustomerDetails(CustID);
                        if (Customer.ClientID > 0)
                        {
                            ClientID = Customer.ClientID;
                            xcbClients.EditValue = ClientID;
                            GetClientDetails(ClientID);
                        }
                    }

                    // dteJobIn was just set to today, so an expiry of today or later raises the
                    // warranty prompt.
                    CheckWarranty(Equipment.ID);
                }

                // Service-record route: the description, safety notes and activity text are built
                // from the service. The cause and booked-in-by are set from the fixed codes "WSR"
                // and "WMA", and the SM box is ticked.
                if(viaEquipService && equipService != null)
                {
                    memoDescription.Text = String.Format("Service: {0}{1}{2}", equipService.ServiceType, Environment.NewLine, equipService.ServiceName);
                    // {0} is the newline and {1} is the details. For details "Replace filter", the
                    // result is "Work to be done: ", two newlines, "Replace filter", then a final
                    // newline.
                    memoSafetyNotes.Text = String.Format("Work to be done: {0}{0}{1}{0}", Environment.NewLine, equipService.ServiceDetails);
                    memoActivity.Text = "Job created from Equipment Service record " + equipService.ID;
                    xcbCause.EditValue = BusinessLogicLayer.JobCauses.GetJobCause("WSR");
                    xcbBookedInBy.EditValue = Employees.GetIDByEmpCode("WMA");
                    var serviceAsset = Equipments.FindByID(equipService.EquipID);
                    var cust = serviceAsset != null ? Customers.FindByID(serviceAsset.CustomerID) : null;
                    if (cust != null)
                        xcbCustomer.EditValue = cust.ID;
                    chkSM.Checked = true;
                    // Each suggested part adds a line such as "2 x TYPE: description @ $12.50".
                    // The type and description appear only when the stock item is found, and a
                    // part always sets hasParts, which leads to the stock-holding prompt below.
                    var parts = EquipmentServiceStockItems.FindBy(Constants.EquipmentServiceStockItemFields.ServiceID, equipService.ID);
                    if (parts.Count > 0)
                    {
                        hasParts = true;
                        memoSafetyNotes.Text += "Parts suggested by Service Record" + Environment.NewLine;
                        foreach (var p in parts)
                        {
                            memoSafetyNotes.Text += String.Format("{0}{1} x ", Environment.NewLine, p.Qty);
                            var stock = StockItems.FindByID(p.StockItemID);
                            if(stock != null)
                                memoSafetyNotes.Text += String.Format("{0}: {1} @ ${2}", stock.ItemType.Trim(), stock.Description.Trim(), stock.SellPrice);
                        }
                        memoActivity.Text += Environment.NewLine + "Parts added to order from service record.";

                    }

                    // When the service has a parent, the safety notes are rebuilt with the
                    // parent's name and details first. The parent's parts follow when
                    // PartsRequired is set, and the text built so far is re-appended at the end.
                    if(equipService.ParentID > 0)
                    {
                        var exDetails = memoSafetyNotes.Text.Trim();
                        var es = EquipmentServices.FindByID(equipService.ParentID);
                        if(es != null)
                        {
                            memoSafetyNotes.Text = es.ServiceName + Environment.NewLine + es.ServiceDetails.Trim();
                            if(es.PartsRequired)
                            {
                                var esParts = EquipmentServiceStockItems.FindBy(Constants.EquipmentServiceStockItemFields.ServiceID, es.ID);
                                if(esParts.Count > 0)
                                {
                                    memoSafetyNotes.Text += String.Format("{0} *** Parts Required ***{0}", Environment.NewLine);
                                    foreach(var ep in esParts)
                                    {
                                        memoSafetyNotes.Text += String.Format("{0}{1} x ", Environment.NewLine, ep.Qty);
                                        var stock = StockItems.FindByID(ep.StockItemID);
                                        if(stock != null)
                                            memoSafetyNotes.Text += String.Format("{0}: {1} @ ${2}", stock.ItemType.Trim(), stock.Description.Trim(), stock.SellPrice);
                                    }
                                }
                            }
                            memoSafetyNotes.Text += Environment.NewLine + exDetails;
                        }
                    }

                    xcbJobType.EditValue = 1;
                    // When no customer could be shown, CustID is taken from the equipment instead.
                    if(string.IsNullOrEmpty(xcbCustomer.Text.Trim()))
                    {
                        Equipment = Equipments.FindByID(EquipID);
                        CustID = Equipment.CustomerID;
                    } 
                    
                    if(hasParts)
                    {
                        // The default button is No, so pressing Enter skips the stock-holding
                        // preview.
                        if (XtraMessageBox.Show("Parts have been added to this job. Do you want to check stock holdings now?", "Parts Availability", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                        {
                            var psoForm = new rptStockHolding();
                            psoForm.ShowPreview();
                        }
                    }
                }

                if(Equipment != null)
                {
                    // The FillAddressPriority preference chooses whether the job address comes
                    // from the customer or from the asset. Any value other than Customer uses the
                    // asset.
                    if(Convert.ToInt32(Job_Prefs.GetField(Constants.Job_PrefFields.FillAddressPriority)) == (Int32) Constants.JobAddress.Customer)
                        FillAddressFromCustomer();
                    else
                        FillAddressFromAsset();

                }

                // The prefix box stays hidden unless the job preferences hold a non-blank prefix.
                if(!string.IsNullOrWhiteSpace(jobPrefs.JobPrefix.Trim()))
                {
                    txtJobPrefix.Visible = true;
                    txtJobPrefix.Text = jobPrefs.JobPrefix;
                }

                if(jobPrefs.NewJobStatus != 0)
                {
                    xcbJobStatus.EditValue = jobPrefs.NewJobStatus;
                }

                xcbJobType.Focus();
            }
            else
            {
                // Existing-job branch: the asset details and employee details are loaded for the
                // values already bound to the combos.
                boolNew = false;

                if (Equipment != null)
                {
                    GetEquipmentDetails(Job.SerialNum);
                }
                if (Customer != null)
                {
                    CheckSocialMedia();
                }
                // Convert.ToInt32 gives 0 for a null EditValue, so an empty combo passes 0 to
                // GetEmployeeDetails.
                GetEmployeeDetails("Raiser", Convert.ToInt32(xcbBookedInBy.EditValue));
                GetEmployeeDetails("Requester", Convert.ToInt32(xcbRequestedBy.EditValue));
                GetEmployeeDetails("Tech1", Convert.ToInt32(xcbAllocated.EditValue));
                GetEmployeeDetails("Tech2", Convert.ToInt32(xcb2ndTech.EditValue));
                GetEmployeeDetails("Supervisor", Convert.ToInt32(xcbSupervisor.EditValue));

                // The AI button is enabled only when the bound job type resolves to a record. The
                // SWMS check runs only when the UseSWMS preference is on and the type requires
                // one.
                var iResult = Convert.ToInt32(xcbJobType.EditValue);
                jobType = JobTypes.FindByID(iResult);
                if (jobType != null)
                {
                    btnAI.Enabled = true;
                    btnAI.Visible = true;
                    if (Convert.ToBoolean(Job_Prefs.GetField(Constants.Job_PrefFields.UseSWMS)))
                    {
                        if (jobType.SWMSRequired)
                        {
                            boolSWMSRequired = true;
                            var swms = BusinessLogicLayer.SWMS.FindBy(Constants.SWMSFields.JobID, Job.ID);
                            // With no SWMS on file the user is asked, with No as the default.
                            // Declining leaves boolhasSWMS and the SWMS button unchanged.
                            if (swms.Count <= 0)
                            {
                                if (XtraMessageBox.Show("A SWMS is required for this job. Do you want to create it now?", "Safe Work Method Statement", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                                {
                                    OpenSWMS();
                                    boolhasSWMS = true;
                                    btnSWMS.Visible = true;
                                }
                            }
                            else
                            {
                                boolhasSWMS = true;
                                btnSWMS.Visible = true;
                            }

                        }
                    }
                }
                if (xcbAllocated.Text.Trim() != string.Empty)
                {
                    btnScheduleJob.Enabled = true;
                }

                // The tab named by the DefaultTab preference is selected for existing jobs only.
                String pageName = Job_Prefs.GetField(Constants.Job_PrefFields.DefaultTab).ToString();
                xtraTabJobs.SelectedTabPage = GetTabPageByName(pageName);
            }
            // The credit-hold check runs for both new and existing jobs, but only when the
            // EnforceCreditHold preference is on. It warns and returns early, which skips the
            // parent-job button and BringToFront.
            if (Client != null)
            {
                if (Convert.ToBoolean(Invoice_Prefs.GetField(Constants.Invoice_PrefFields.EnforceCreditHold)))
                {
                    if (Client.AccountOnHold)
                    {
                        XtraMessageBox.Show(String.Format("This customer is on Credit Hold!{0}The account must be brought into line with terms and conditions prior to raising a new job",
    Environment.NewLine), "Small Problem !");
                        return;
                    }
                }
            }
            // The parent-job button is shown only when a parent id is bound.
            if (Convert.ToInt32(xcbParents.EditValue) != 0)
                btnParentJob.Visible = true;

            this.BringToFront();
        }

        /// <summary>
        /// For a recurring job the related customer, client, equipment and employees are resolved
        /// from the Job already held. Otherwise the Job is reloaded from intID along with the
        /// customer, client, parts and asset-type lists. The lookup lists below are reloaded and
        /// rebound to the binding sources on every call.
        /// </summary>
        protected virtual void RefreshData()
        {
            if (isRecurring)
            {
                Customer = Customers.FindByID(Job.CustomerID);
                Client = Customers.FindByID(Job.ClientID);
                Equipment = Equipments.FindByID(Job.SerialNum);
                Tech1 = Employees.FindByID(Job.AllocatedTo);
                Tech2 = Employees.FindByID(Job.Tech2);
                Supervisor = Employees.FindByID(Job.Supervisor);
                Raiser = Employees.FindByID(Job.TakenBy);
            }
            else
            {
                Job = Jobs.FindByID(intID);
                customers = Customers.Find();
                clients = Customers.Find();
                parts = Parts.FindBy(Constants.PartFields.JobID, intID);
                equipTypes = EquipmentTypes.Find();
            }
            // Related records are loaded only for a saved job, since they are keyed on its id.
            if (intID != 0)
            {
                Customer = Customers.FindByID(Job.CustomerID);
                Client = Customers.FindByID(Job.ClientID);
                Equipment = Equipments.FindByID(Job.SerialNum);
                Tech1 = Employees.FindByID(Convert.ToInt32(Job.AllocatedTo));
                Tech2 = Employees.FindByID(Convert.ToInt32(xcb2ndTech.EditValue));
                Supervisor = Employees.FindByID(Convert.ToInt32(xcbSupervisor.EditValue));
                Raiser = Employees.FindByID(Job.TakenBy);
                parts = Parts.FindBy(Constants.PartFields.JobID, Job.ID);
                jobHistory = JobHistorys.FindBy(Constants.JobHistoryFields.JobID, Job.ID);
                photos = JobPhotos.FindBy(Constants.JobPhotoFields.JobID, Job.ID);
            }
            // This falls back to the customer id given to a constructor when the job itself
            // yielded no customer.
            if ((Customer == null) && CustID > 0)
            {
                Customer = Customers.FindByID(CustID);
            }
            equips = Equipments.Find();
            employees = Employees.FindBy(Constants.EmployeeFields.Active, true);
            stockItems = StockItems.Find();
            parts = Parts.FindBy(Constants.PartFields.JobID, Job.ID);
            jobstatus = BusinessLogicLayer.JobStatuses.Find();
            // Load reads JobPrefix and NewJobStatus from this preferences record.
            jobPrefs = Job_Prefs.FindByID(1);
            jobCauses = BusinessLogicLayer.JobCauses.Find();
            jobResponses = JobResponses.Find();
            jobSources = JobSources.Find();
            jobTypes = JobTypes.Find();
            jobCategories = JobCategorys.Find();
            departments = Departments.Find();
            chargeTypes = ChargeTypes.Find();
            satisfactions = Satisfactions.Find();
            locations = Locations.Find();
            glAccounts = GLAccounts.Find();
            couriers = Couriers.Find();
            suppliers = Suppliers.Find();
            failureModes = FailureModes.Find();
            stockSerials = StockSerials.Find();
            bsCustomers.DataSource = customers;
            bsStatus.DataSource = jobstatus;
            bsJobCauses.DataSource = jobCauses;
            bsResponses.DataSource = jobResponses;
            bsJobTypes.DataSource = jobTypes;
            bsJobCategories.DataSource = jobCategories;
            bsDepartments.DataSource = departments;
            bsEmployees.DataSource = employees;
            bsChargeTypes.DataSource = chargeTypes;
            bsSatisfactions.DataSource = satisfactions;
            bsFailureModes.DataSource = failureModes;
            bsLocations.DataSource = locations;
            bsAssets.DataSource = equips;
            bsAssetTypes.DataSource = equipTypes;
            bsGLAccounts.DataSource = glAccounts;
            bsCouriers.DataSource = couriers;
            bsSuppliers.DataSource = suppliers;
            bsParts.DataSource = parts;
            bsStockItems.DataSource = stockItems;
            bsStockSerials.DataSource = stockSerials;
            // The parent job is loaded only when this job references one.
            if(Job.ParentJob > 0)
            {
                LoadJobParent();
            }
        }
        /// <summary>
        /// Compares the current Equipment's warranty expiry with the booking-in date. An expiry
        /// equal to the job-in date and time still counts as under warranty, and the check only
        /// shows a prompt, changing no value.
        /// </summary>
        private void CheckWarranty(int intEquipID)
        {
            if (Equipment.WarrantyExpireDate >= dteJobIn.DateTime)
            {
                XtraMessageBox.Show("This item appears to be under warranty. Please check the Charge Type.", "Warranty Check");
            }
        }

        #endregion
        #region "Bar Button Click Events"
        /// <summary>
        /// The JobForm preference chooses which form variant opens for the new job. If the
        /// preference matches none of the five cases, the plain BaseJob created first is shown.
        /// </summary>
        protected virtual void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.JobCreate))
            {
                BaseJob baseJob = new BaseJob();

                switch (Convert.ToInt32(Job_Prefs.GetField(Constants.Job_PrefFields.JobForm)))
                {
                    case (Int32)Constants.JobForms.Job1:
                        baseJob = new CRUD1Job(0);
                        break;
                    case (Int32)Constants.JobForms.Job2:
                        baseJob = new CRUD2Job(0);
                        break;
                    case (Int32)Constants.JobForms.Job3:
                        baseJob = new CRUD3Job(0);
                        break;
                    case (Int32)Constants.JobForms.Job4:
                        baseJob = new CRUD4Job(0);
                        break;
                     case (Int32)Constants.JobForms.Job5:
                        baseJob = new CRUD5Job(0);
                        break;
                }
                baseJob.Show();
            }
            else
            {
                XtraMessageBox.Show("You do not have permission to create a new job", "Small problem");
            }
        }
        /// <summary>
        /// Unlocks the controls and enters edit mode. A fresh JobHistory is started to hold the
        /// activity recorded during this edit.
        /// </summary>
        private void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, editPermission))
            {
                LockControls(false);
                boolEditMode = true;
                Utils.UpdateAudit("Edit Job: " + Job.JobNum);
                activity = new JobHistory();
            }
            else
            {
                XtraMessageBox.Show("You do not have permission to edit this item", "Small problem");
            }

        }
        /// <summary>
        /// Deletion needs the permission and a confirmation that defaults to No. DialogResult OK
        /// tells a modal caller that the job is gone before the form closes.
        /// </summary>
        private void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, delPermission))
            {
                if (XtraMessageBox.Show("Are you sure you want to delete this Job?",
"Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                {
                    Jobs.Delete(Job);
                    Utils.UpdateAudit("Delete Job: " + Job.JobNum);
                    this.DialogResult = DialogResult.OK;
                    this.Close();
                }
            }
            else
            {
                XtraMessageBox.Show("You do not have permission to delete this item", "Small problem");
            }
        }
        /// <summary>
        /// Without the print permission the click does nothing. The report is built for intID, the
        /// id the form was opened with.
        /// </summary>
        private void btnPrint_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.JobPrint))
            {
                rptJob oRpt = new rptJob(intID);
                oRpt.ShowPreviewDialog();
            }
        }
        /// <summary>
        /// The invoice form is modal and is disposed when it closes, through the using block.
        /// </summary>
        private void btnInvoice_ItemClick(object sender, ItemClickEventArgs e)
        {
            using (CRUDInvoiceHeader frmInvoice = new CRUDInvoiceHeader(Job))
            {
                frmInvoice.ShowDialog();
            }
        }
        private void btnCopy_ItemClick(object sender, ItemClickEventArgs e)
        {
            // job is the same object as this form's Job, so resetting the id, number and
            // description also changes the Job held here.
            Job job = Job;
            job.ID = 0;
            job.JobNum = string.Empty;
            job.Descrip = "Annual Maint. ";
            // job is passed by ref, and job.ID is read afterwards to open the copy in the form
            // variant chosen by the JobForm preference.
            Jobs.Save(ref job);
            BaseJob baseJob = new BaseJob();

            switch (Convert.ToInt32(Job_Prefs.GetField(Constants.Job_PrefFields.JobForm)))
            {
                case (Int32)Constants.JobForms.Job1:
                    baseJob = new CRUD1Job(job.ID);
                    break;
                case (Int32)Constants.JobForms.Job2:
                    baseJob = new CRUD2Job(job.ID);
                    break;
                case (Int32)Constants.JobForms.Job3:
                    baseJob = new CRUD3Job(job.ID);
                    break;
                case (Int32)Constants.JobForms.Job4:
                    baseJob = new CRUD4Job(job.ID);
                    break;
                case (Int32)Constants.JobForms.Job5:
                    baseJob = new CRUD5Job(job.ID);
                    break;
            }
            baseJob.Show();
        }


        #endregion
        #region "Save Button Event"

        /// <summary>
        /// Virtual so that the form variants can replace the save behaviour. The base version
        /// delegates to SaveJob.
        /// </summary>
        protected virtual void btnSave_ItemClick(object sender, ItemClickEventArgs e)
        {
            SaveJob();
        }
        /// <summary>
        /// In edit mode the user may save before closing, with No as the default. The calling lists
        /// are then refreshed, so they see any saved change, and the form closes with DialogResult
        /// Cancel even after a save.
        /// </summary>
        private void btnClose_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (boolEditMode == true)
            {
                if (XtraMessageBox.Show("This form is in edit mode and any changes have NOT been saved! Do you wish to save changes now?",
        "WARNING !", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                {
                    SaveJob();
                }
            }
            if (oBrowseForm != null)
            {
                oBrowseForm.RefreshData();
            }
            if (oCalledFrom != null)
            {
                oCalledFrom.ucBrowseJobs.RefreshData();
            }
            ClearObject();

            this.DialogResult = DialogResult.Cancel;
            this.Close();
            Dispose(true);
        }
        #endregion

    }
}
