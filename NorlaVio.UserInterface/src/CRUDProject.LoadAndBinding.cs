/*
 * Loads one project and its lookup lists into this form, shows the project's fields, and switches
 * the form between a read-only view mode and an edit mode. RefreshData fetches the project and its
 * lookups and binds them to the binding sources. BindDataToControls copies the record into the
 * editors, and GetDataFromControls copies it back, adding the totals that CalcTotals left in the
 * decimal fields. Saving runs CheckMandatory, GetDataFromControls and Projects.Save, then reloads
 * the form and locks it again. intID and projectID hold the same project ID, and an ID of zero or
 * less marks a new project.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    public partial class CRUDProject : XtraForm
    {
        // Totals worked out by Projects.CalcTotals; chargesByGroup holds the total per charge group.
        private decimal decLabourTotal, decEquipTotal, decAccommodationTotal, decTravelTotal, decMealsTotal;
        private decimal decAllTotal, decMaterialsTotal, decInvoiceTotal, decPaidTotal, decLabourHours;
        /// <summary>
        /// CalcTotals clears this map and seeds a zero for each charge group before
        /// Projects.CalcTotals fills it, so its keys are charge group IDs.
        /// </summary>
        private Dictionary<int, decimal> chargesByGroup = new Dictionary<int, decimal>();

        public Project Project
        {
            get
            {
                // Never returns null: reading the property before anything is set creates an empty
                // Project with default values.
                if (_Project == null) _Project = new Project();
                return _Project;
            }
            set { _Project = value; }
        }

        /// <summary>
        /// Both intID and projectID start as id, and every save sets them both to the stored ID
        /// again.
        /// </summary>
        public CRUDProject(int id)
        {
            InitializeComponent();
            intID = id;
            projectID = id;
        }

        /// <summary>
        /// Loads the project and its lookups, then opens a new project unlocked and an existing one
        /// read-only with its totals.
        /// </summary>
        private void CRUDProject_Load(object sender, EventArgs e)
        {
            // Must be set before RefreshData, which uses it to choose between a blank project and
            // FindByID.
            boolNew = intID <= 0;
            RefreshData();
            // BindDataToControls reads Project, so it only works after RefreshData has loaded it.
            BindDataToControls();
            if (boolNew)
            {
                LockControls(false);
            }
            else
            {
                Utils.UpdateAudit("Open CRUD Project: " + Project.ProjectNum, GlobalVars.gintUserID);
                LockControls(true);
                // CalcTotals also saves the project and writes an audit entry when CheckMandatory
                // passes, so opening an existing project can save it or show a missing-field
                // message.
                CalcTotals();
            }
        }

        public void RefreshData()
        {
            // Project is replaced outright, so unsaved edits held in it are lost; the editors keep
            // their text until BindDataToControls runs.
            Project = boolNew ? new Project() : Projects.FindByID(intID);
            clientID = Project.ClientID;
            projPrefs = ProjectPrefs.FindByID(1);
            clients = Customers.Find();
            // Contacts are limited to the client of the project just loaded.
            contacts = Contacts.FindBy(Constants.ContactFields.CustomerID, Project.ClientID);
            sites = Sites.Find();
            supervisors = BusinessLogicLayer.Employees.Find();
            statuses = BusinessLogicLayer.ProjectStatus.Find();
            projectTypes = ProjectTypes.Find();
            empRates = EmployeeChargeRates.Find();
            equipRates = EquipmentChargeRates.Find();
            glCodes = GLAccounts.Find();
            storeLocations = Locations.Find();
            // Layouts are matched on this form's Name in upper case.
            layouts = Layouts.FindBy(Constants.LayoutFields.LayoutType, "=", this.Name.ToUpper());
            // The tab loaders append to these lists, so fresh lists together with the cleared
            // flags below stop a reload from listing entries twice.
            Employees = new List<Employee>();
            Equipments = new List<Equipment>();

            bsProject.DataSource = Project;
            bsClients.DataSource = clients;
            bsContacts.DataSource = contacts;
            bsSites.DataSource = sites;
            bsSupervisors.DataSource = supervisors;
            // The supervisor list and the all-employees list share the same list object.
            bsAllEmps.DataSource = supervisors;
            bsProjectStatus.DataSource = statuses;
            bsProjectTypes.DataSource = projectTypes;
            bsEmpChargeRates.DataSource = empRates;
            bsEquipChargeRates.DataSource = equipRates;
            bsGLCodes.DataSource = glCodes;
            bsStoreLocations.DataSource = storeLocations;
            bsLayouts.DataSource = layouts;

            // The tab lists are read again when their tab is next shown.
            boolAssets = boolTimesheets = boolInspections = boolPOs = boolCOs = boolPCRs = boolPeople = false;
            boolInvoices = boolIncidents = boolDocs = boolStock = boolCalls = boolTasks = false;
        }

        private void BindDataToControls()
        {
            // Each stored field goes into its own editor. GetDataFromControls is the reverse, so a
            // new field needs a line in both methods.
            txtProjectNum.Text = Project.ProjectNum;
            txtProjectName.Text = Project.ProjectName;
            txtDescription.Text = Project.Description;
            dteDateRaised.DateTime = Project.DateRaised;
            xcbStatus.EditValue = Project.Status;
            xcbProjectTypes.EditValue = Project.TypeID;
            xcbClient.EditValue = Project.ClientID;
            xcbContactName.EditValue = Project.ContactName;
            xcbSites.EditValue = Project.SiteID;
            txtPurchaseOrder.Text = Project.PurchaseOrder;
            spinPOValue.Value = Project.POValue;
            dtePODate.DateTime = Project.PODate;
            xcbSupervisor.EditValue = Project.Supervisor;
            dteTargetCompletion.DateTime = Project.TargetCompletion;
            dteFinishDate.DateTime = Project.FinishDate;
            xcbLabourRate.EditValue = Project.LabourChargeRate;
            xcbEquipRate.EditValue = Project.EquipChargeRate;
            xcbStoreLocations.EditValue = Project.StoreID;
            txtInkFieldEmail.Text = Project.InkFieldEmail;
            xcbGLCode.EditValue = Project.GLCode;
            memoComments.Text = Project.Comments;
            // Cleared after the status combo has been given the stored status, so the form starts
            // with the status unchanged.
            statusChanged = false;
        }

        private void GetDataFromControls()
        {
            Project.ProjectNum = txtProjectNum.Text.Trim();
            Project.ProjectName = txtProjectName.Text.Trim();
            Project.Description = txtDescription.Text.Trim();
            Project.DateRaised = dteDateRaised.DateTime;
            // Convert.ToInt32 turns a null EditValue into 0, so an empty combo is saved as ID 0.
            Project.Status = Convert.ToInt32(xcbStatus.EditValue);
            Project.TypeID = Convert.ToInt32(xcbProjectTypes.EditValue);
            Project.ClientID = Convert.ToInt32(xcbClient.EditValue);
            Project.ContactName = Convert.ToInt32(xcbContactName.EditValue);
            Project.SiteID = Convert.ToInt32(xcbSites.EditValue);
            Project.PurchaseOrder = txtPurchaseOrder.Text.Trim();
            Project.POValue = spinPOValue.Value;
            Project.PODate = dtePODate.DateTime;
            Project.Supervisor = Convert.ToInt32(xcbSupervisor.EditValue);
            Project.TargetCompletion = dteTargetCompletion.DateTime;
            Project.FinishDate = dteFinishDate.DateTime;
            Project.LabourChargeRate = Convert.ToInt32(xcbLabourRate.EditValue);
            Project.EquipChargeRate = Convert.ToInt32(xcbEquipRate.EditValue);
            Project.StoreID = Convert.ToInt32(xcbStoreLocations.EditValue);
            Project.InkFieldEmail = txtInkFieldEmail.Text.Trim();
            Project.GLCode = Convert.ToInt32(xcbGLCode.EditValue);
            Project.Comments = memoComments.Text.Trim();
            // The totals come from the fields filled by the last CalcTotals run, not from any
            // editor. Before CalcTotals has run they are zero.
            Project.LabourTotal = decLabourTotal;
            Project.EquipTotal = decEquipTotal;
            Project.MaterialsTotal = decMaterialsTotal;
            Project.AccommodationTotal = decAccommodationTotal;
            Project.TravelTotal = decTravelTotal;
            Project.MealsTotal = decMealsTotal;
            Project.AllTotal = decAllTotal;
        }

        /// <summary>
        /// A project needs a client and a description before it is saved.
        /// </summary>
        private bool CheckMandatory()
        {
            // The client is checked first, and only the first missing field is reported and
            // focused. An empty client combo converts to 0 and fails.
            if (Convert.ToInt32(xcbClient.EditValue) <= 0)
            {
                XtraMessageBox.Show("A Client is required", "Small problem");
                xcbClient.Focus();
                return false;
            }
            if (string.IsNullOrWhiteSpace(txtDescription.Text))
            {
                XtraMessageBox.Show("A Description is required", "Small problem");
                txtDescription.Focus();
                return false;
            }
            return true;
        }

        /// <summary>
        /// True is view mode (New, Edit and Delete shown), false is edit mode (Save shown).
        /// </summary>
        private void LockControls(bool boolLock)
        {
            // The project number is never editable; an empty number is filled in on save.
            txtProjectNum.Properties.ReadOnly = true;
            txtProjectName.Properties.ReadOnly = boolLock;
            txtDescription.Properties.ReadOnly = boolLock;
            dteDateRaised.Properties.ReadOnly = boolLock;
            xcbStatus.Properties.ReadOnly = boolLock;
            xcbProjectTypes.Properties.ReadOnly = boolLock;
            xcbClient.Properties.ReadOnly = boolLock;
            xcbContactName.Properties.ReadOnly = boolLock;
            xcbSites.Properties.ReadOnly = boolLock;
            txtPurchaseOrder.Properties.ReadOnly = boolLock;
            spinPOValue.Properties.ReadOnly = boolLock;
            dtePODate.Properties.ReadOnly = boolLock;
            xcbSupervisor.Properties.ReadOnly = boolLock;
            dteTargetCompletion.Properties.ReadOnly = boolLock;
            dteFinishDate.Properties.ReadOnly = boolLock;
            xcbLabourRate.Properties.ReadOnly = boolLock;
            xcbEquipRate.Properties.ReadOnly = boolLock;
            xcbStoreLocations.Properties.ReadOnly = boolLock;
            txtInkFieldEmail.Properties.ReadOnly = boolLock;
            xcbGLCode.Properties.ReadOnly = boolLock;
            memoComments.Properties.ReadOnly = boolLock;
            // The client button works only in edit mode.
            btnClient.Enabled = !boolLock;
            btnNew.Visibility = boolLock ? BarItemVisibility.Always : BarItemVisibility.Never;
            btnEdit.Visibility = boolLock ? BarItemVisibility.Always : BarItemVisibility.Never;
            btnDelete.Visibility = boolLock ? BarItemVisibility.Always : BarItemVisibility.Never;
            btnSave.Visibility = boolLock ? BarItemVisibility.Never : BarItemVisibility.Always;
        }

        private void btnNew_ItemClick(object sender, ItemClickEventArgs e)
        {
            // A separate form for the new project; this one stays as it is.
            CRUDProject p = new CRUDProject(0);
            p.Show();
        }

        private void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Unlocks the editors without reloading, so they keep whatever is currently shown.
            LockControls(false);
            Utils.UpdateAudit("Edit Project: " + Project.ProjectNum, GlobalVars.gintUserID);
        }

        private void btnSave_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (CheckMandatory())
            {
                // Must run before the number check, because it overwrites ProjectNum with the
                // trimmed text box, which is empty for a new project.
                GetDataFromControls();
                if (Project.ProjectNum == string.Empty)
                    Project.ProjectNum = ProjectPrefs.GetNextProjectNum();
                // A property cannot be passed by ref, so the save goes through a local variable
                // and the stored ID comes back on p.
                Project p = Project;
                Projects.Save(ref p);
                // Both IDs take the stored ID so that RefreshData and the tab loaders find the
                // saved record. For example, a new project saved as 57 then reloads through
                // FindByID(57).
                intID = projectID = p.ID;
                // A new project starts its staff with its supervisor, when one is chosen.
                if (boolNew && Convert.ToInt32(xcbSupervisor.EditValue) > 0) AddSupervisorToProjectEmployees();
                // boolNew is read on the line above before it is cleared; once cleared,
                // RefreshData fetches the saved record instead of creating a blank one.
                boolNew = false;
                Utils.UpdateAudit("Save Project: " + Project.ProjectNum, GlobalVars.gintUserID);
                RefreshData();
                BindDataToControls();
                LockControls(true);

                // Closing after a save depends on a program-wide preference.
                if (Convert.ToBoolean(NorlaVio_Prefs.GetField(Constants.NorlaVio_PrefFields.CloseAfterSaving)))
                    this.Close();
            }
        }

        /// <summary>
        /// A project with timesheets is kept.
        /// </summary>
        private void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Button2 makes No the default answer.
            if (XtraMessageBox.Show("Are you sure you want to delete this project?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // Timesheets are checked only after the user confirms.
                if (TimeSheets.FindBy(Constants.TimeSheetFields.ProjectID, Project.ID).Count > 0)
                {
                    XtraMessageBox.Show("Timesheets exist! You cannot delete this Project", "Invalid Action");
                    return;
                }
                Projects.Delete(Project);
                Utils.UpdateAudit("Delete Project: " + Project.ProjectNum, GlobalVars.gintUserID);
                // OK lets the caller tell a delete apart from the Cancel that btnClose sets.
                this.DialogResult = DialogResult.OK;
                this.Close();
            }
        }

        private void btnRecalc_ItemClick(object sender, ItemClickEventArgs e)
        {
            CalcTotals();
        }

        private void btnAddTask_ItemClick(object sender, ItemClickEventArgs e)
        {
            // CRUDTask(0) opens a blank task, and the using block disposes it once the dialog
            // closes.
            using (CRUDTask frm = new CRUDTask(0))
            {
                frm.ShowDialog();
            }
            // The flag is cleared whatever the dialog returned, so GetTasksData always reads the
            // task list again.
            boolTasks = false;
            GetTasksData();
        }

        private void btnAddEmployees_Click(object sender, EventArgs e)
        {
            using (AddProjectEmployees frm = new AddProjectEmployees(projectID))
            {
                // Only OK runs RefreshData, which clears boolPeople so that GetPeopleData reads
                // the staff again. Otherwise GetPeopleData keeps its list if that list has already
                // been loaded.
                if (frm.ShowDialog() == DialogResult.OK) RefreshData();
            }
            GetPeopleData();
        }

        /// <summary>
        /// A double-click in the asset list puts that asset on this project (BrowseAssets.AddToProject);
        /// the list disposes itself on Close, and the assets are shown again then.
        /// </summary>
        private void btnAddMachinery_Click(object sender, EventArgs e)
        {
            // The asset list is shown without blocking and is given this form so that it can add
            // assets to it.
            BrowseAssets frm = new BrowseAssets(this);
            frm.Disposed += delegate { GetEquipmentData(); };
            frm.Show();
        }

        private void btnClose_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Cancel tells the caller nothing was changed here.
            this.DialogResult = DialogResult.Cancel;
            this.Close();
        }
    }
}
