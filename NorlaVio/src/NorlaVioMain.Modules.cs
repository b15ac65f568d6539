/*
 * Startup, login, shutdown and the opening of the application's child windows for the main form.
 * On load it runs the login dialog, reads the system, general and comms preference records with ID
 * 1 into their binding sources, reveals the import button to authorised users and, when startup
 * parameters are in use, opens the record named by GlobalVars.gstrParamKey and gintParamValue.
 * Menu, toolbar and navigation bar handlers forward to shared helpers, most of which check a named
 * permission or a security level above StandardUser before opening a form, and otherwise show a
 * refusal message. The lSuccess flag set by Login links Load to FormClosing: only a logged-in
 * session has its records loaded in Load and lowers the login count on close.
 */
using System;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using NorlaVio.BusinessEntities;
using NorlaVio.UserInterface;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.Import;
using DevExpress.XtraNavBar;
using wyDay.Controls;
using DevExpress.XtraBars;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraEditors.Controls;
using DevExpress.Utils;
using DevExpress.XtraReports.UI;
using BrideRa.PresentationLayer.UserInterface;
namespace NorlaVio
{
    public partial class NorlaVioMain : DevExpress.XtraEditors.XtraForm
    {
        // The main entry point for the application.
        [STAThread]
        static void Main()
        {
        }

        /// <summary>
        /// All startup work is skipped while the automatic updater is closing the application to
        /// install an update. Otherwise Login runs first, and everything after it depends on
        /// lSuccess, which only an OK result from the login dialog sets.
        /// </summary>
        private void NorlaVioMain_Load(object sender, EventArgs e)
        {
            // ClosingForInstall is the wyDay updater's flag for a shutdown it started itself, so
            // no login dialog appears during an update install.
            if (!automaticUpdater.ClosingForInstall)
            {
                this.Login();
                if (lSuccess)
                {

                    // Each preference table is read as the single record with ID 1 and bound to
                    // its binding source, so controls bound to those sources show that row. The
                    // same objects stay in fields until FormClosing or Exit sets them to null.
                    NorlaVioSys = NorlaVio_Sys.FindByID(1);
                    this.bsNorlaVioSys.DataSource = NorlaVioSys;
                    NorlaVioPrefs = NorlaVio_Prefs.FindByID(1);
                    this.bsNorlaVioPrefs.DataSource = NorlaVioPrefs;
                    CommsPrefs = Comms_Prefs.FindByID(1);
                    this.bsCommsPrefs.DataSource = CommsPrefs;
                    if (Convert.ToString(NorlaVio_Prefs.GetField(Constants.NorlaVio_PrefFields.TradingAs)).IndexOf("Brackenfold") > 0)
                    {
                        Application.Exit();
                    }
                    // The import button is shown to users who hold the ImportNorlaVio permission
                    // or whose security level is above 4; otherwise it keeps the visibility set in
                    // the designer.
                    if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.ImportNorlaVio) || GlobalVars.gintSecurityLevel > 4)
                    {
                        btnImport.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
                    }

                    // With startup parameters, gstrParamKey picks the form and gintParamValue is
                    // passed to its constructor in place of the 0 that the add-new helpers pass.
                    // Keys: O purchase order, J job, C customer, A equipment, P project; any other
                    // key opens nothing.
                    if (useParams)
                    {
                        switch (GlobalVars.gstrParamKey)
                        {
                            case "O" :
                                // Purchase orders, customers, equipment and projects open modally,
                                // so Load does not finish until that dialog closes; only the job
                                // case opens an MDI child and returns at once.
                                CRUDPurchaseOrder po = new CRUDPurchaseOrder(GlobalVars.gintParamValue);
                                po.ShowDialog();
                                break;
                            case "J" :
                                // The job case is the only parameter case with a permission check,
                                // and it uses the same CreateEquipment test as NewJob.
                                if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.CreateEquipment)
                                        || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
                                {
                                    // The plain BaseJob is the fallback: if the JobForm preference
                                    // matches none of the five cases, it is shown unchanged. For
                                    // example, a JobForm equal to Job3 replaces it with CRUD3Job
                                    // built from gintParamValue. This switch mirrors the one in
                                    // NewJob, and the two must be kept in step when a job form is
                                    // added.
                                    BaseJob gj = new BaseJob();
                                    switch (Convert.ToInt32(Job_Prefs.GetField(Constants.Job_PrefFields.JobForm)))
                                    {
                                        case (Int32)Constants.JobForms.Job1: gj = new CRUD1Job(GlobalVars.gintParamValue);
                                            break;
                                        case (Int32)Constants.JobForms.Job2: gj = new CRUD2Job(GlobalVars.gintParamValue);
                                            break;
                                        case (Int32)Constants.JobForms.Job3: gj = new CRUD3Job(GlobalVars.gintParamValue);
                                            break;
                                        case (Int32)Constants.JobForms.Job4: gj = new CRUD4Job(GlobalVars.gintParamValue);
                                            break;
                                        case (Int32)Constants.JobForms.Job5: gj = new CRUD5Job(GlobalVars.gintParamValue);
                                            break;
                                    }
                                    gj.MdiParent = this;
                                    gj.Show();
                                }
                                else
                                {
                                    MessageBox.Show("You do not have authority to access this information",
                            "Small Problem");
                                }
                            break;
                            case "C":
                            CRUDCustomer f = new CRUDCustomer(GlobalVars.gintParamValue);
                            f.ShowDialog();
                            break;
                            case "A":
                            CRUDEquipment eq = new CRUDEquipment(GlobalVars.gintParamValue);
                            eq.ShowDialog();
                            break;
                            case "P":
                            CRUDProject p = new CRUDProject(GlobalVars.gintParamValue);
                            p.ShowDialog();
                            break;
                        }
                    }
                }
                else
                {
                    Application.Exit();
                }
            }
        }

        /// <summary>
        /// Shown is raised after Load has completed, when the form is first displayed, so LoadPrefs
        /// runs after the login and the preference records read in Load.
        /// </summary>
        private void NorlaVioMain_Shown(object sender, EventArgs e)
        {
            this.LoadPrefs();
        }

        /// <summary>
        /// The toolbar layout is written to the registry only when regkey has been set. The logout
        /// audit is written on every close, whatever the login outcome was.
        /// </summary>
        private void NorlaVioMain_FormClosing(object sender, FormClosingEventArgs e)
        {
            if (regkey != null)
            {
                barMainManager.SaveLayoutToRegistry(regkey);
            }
            // Passing false lowers the count of logged-in users that the login dialog checks
            // against the licence (see the Abort result in Login). Only a session that logged in
            // raised it; a refused or cancelled login leaves it as it was.
            if (lSuccess)
            {
                NorlaVio_Sys.UpdateLoginCount(false);
            }
            // Exit sets these same fields to null before Application.Exit raises this event, so on
            // that path this step repeats work already done.
            NorlaVioSys = null;
            NorlaVioPrefs = null;
            CommsPrefs = null;
            automaticUpdater = null;
            Utils.UpdateAudit("Logged out", GlobalVars.gintUserID);
        }

        /// <summary>
        /// Shows the login dialog modally, passing this form to it, and maps its result: OK sets
        /// lSuccess, Cancel ends the application, Abort reports that the licensed user count is
        /// exceeded and ends it. Any other result shows the dialog again through a recursive call.
        /// Application.Exit does not return early from here, so on Cancel or Abort lSuccess stays
        /// false and Load takes its else branch, which calls Application.Exit again.
        /// </summary>
        private void Login()
        {
            using (Login l = new Login(this))
            {
                l.ShowDialog();
                if (l.DialogResult == DialogResult.OK)
                {
                    lSuccess = true;
                }
                else if (l.DialogResult == DialogResult.Cancel)
                {
                    Application.Exit();
                }
                else if (l.DialogResult == DialogResult.Abort)
                {
                    MessageBox.Show("The licensed user count has been exceeded.", "Small problem");
                    Application.Exit();
                }
                else
                {
                   // Each retry is nested inside the outer using block, so every earlier dialog is
                   // disposed only after the nested call returns.
                   Login();
                }
            }
        }

        /// <summary>
        /// Asks the user to confirm, clears the preference objects and ends the application.
        /// Application.Exit raises FormClosing, which lowers the login count and audits the logout.
        /// </summary>
        private void Exit()
        {
            // Only a Yes answer goes on; No returns with the fields and the session left as they
            // were.
            if (MessageBox.Show("Are you sure you want to close NorlaVio?", "Exit NorlaVio", MessageBoxButtons.YesNo,
                MessageBoxIcon.Question)
                == DialogResult.Yes)
            {

                NorlaVioSys = null;
                NorlaVioPrefs = null;
                CommsPrefs = null;
                automaticUpdater = null;
                Application.Exit();
            }
        }

        /// <summary>
        /// These navigation bar, toolbar and menu handlers only forward to shared helpers, so a
        /// change to a permission check or to the form that opens is made once, in the helper.
        /// </summary>
        private void navItemNewProject_LinkClicked(object sender, NavBarLinkEventArgs e)
        {
            CRUDProjects();
        }

        private void navItemBrowseProjects_LinkClicked(object sender, NavBarLinkEventArgs e)
        {
            BrowseProjects();
        }

        private void btnProjects_ItemClick(object sender, ItemClickEventArgs e)
        {
            BrowseProjects();
        }

        private void mnuBrowseProjects_ItemClick(object sender, ItemClickEventArgs e)
        {
            BrowseProjects();
        }

        private void mnuAddNewProject_ItemClick(object sender, ItemClickEventArgs e)
        {
            CRUDProjects();
        }

        /// <summary>
        /// Browsing projects is gated by the BrowseCRM permission rather than by a project
        /// permission, so it matches the customer and contact browsers.
        /// </summary>
        private void BrowseProjects()
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.BrowseCRM) || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseProjects sp = new BrowseProjects();
                sp.MdiParent = this;
                sp.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information",
        "Small Problem");
            }
        }

        /// <summary>
        /// Creating a project needs CreateProject or a security level above StandardUser; the form
        /// receives 0, the value the add-new helpers pass throughout, and opens as an MDI child of
        /// this window.
        /// </summary>
        private void CRUDProjects()
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.CreateProject)
                                    || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                CRUDProject np = new CRUDProject(0);
                np.MdiParent = this;
                np.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information",
        "Small Problem");
            }

}

        private void navProjectSchedule_LinkClicked(object sender, NavBarLinkEventArgs e)
        {
            ProjectSchedules();
        }


        private void mnuProjScheduler_ItemClick(object sender, ItemClickEventArgs e)
        {
            ProjectSchedules();
        }

        /// <summary>
        /// The project scheduler uses the same CreateProject test as creating a project, and opens
        /// as an MDI child.
        /// </summary>
        private void ProjectSchedules()
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.CreateProject)
                                    || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                ProjectScheduler sp = new ProjectScheduler();
                sp.MdiParent = this;
                sp.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information",
        "Small Problem");
            }
        }

        /// <summary>
        /// The CMS form opens with a null argument and no permission check, as an MDI child.
        /// </summary>
        private void btnCreateCMS_ItemClick(object sender, ItemClickEventArgs e)
        {
            CMS c = new CMS(null);
            c.MdiParent = this;
            c.Show();
        }

        /// <summary>
        /// The report preview is modal, so the using block disposes the report only after the
        /// preview window is closed.
        /// </summary>
        private void mnuGlobalProjRegister_ItemClick(object sender, ItemClickEventArgs e)
        {
            using (rptGlobalProjectsRegister rep = new rptGlobalProjectsRegister())
            {
                rep.ShowPreviewDialog();
            }
        }

        private void mnuProjectBillings_ItemClick(object sender, ItemClickEventArgs e)
        {
            using (BillingSS bep = new BillingSS(null))
            {
                bep.Show();
            }
        }

        /// <summary>
        /// Two overloads share the name BrowseCustomers_Click: this one fits a plain control Click
        /// event (EventArgs), the next one fits a bar item click (ItemClickEventArgs). Both end in
        /// BrowseCRM.
        /// </summary>
        private void BrowseCustomers_Click(object sender, EventArgs e)
        {
            BrowseCRM();
        }

        private void BrowseCustomers_Click(object sender, ItemClickEventArgs e)
        {
            BrowseCRM();
        }

        /// <summary>
        /// This menu path opens BrowseContacts with no permission check and as a separate top-level
        /// window, while navItemBrowseContacts_LinkClicked checks BrowseCRM and makes it an MDI
        /// child.
        /// </summary>
        private void mnuBrowseContacts_ItemClick(object sender, ItemClickEventArgs e)
        {
            BrowseContacts bc = new BrowseContacts();
            bc.Show();
        }

        private void Customers_Click(object sender, ItemClickEventArgs e)
        {
            BrowseCRM();

        }

        private void mnuContactDetails_ItemClick(object sender, ItemClickEventArgs e)
        {
            ContactDetails();
        }

        private void navItemFindCust_LinkClicked(object sender, NavBarLinkEventArgs e)
        {
            BrowseCRM();
        }

        private void mnuAddCustomer_ItemClick(object sender, ItemClickEventArgs e)
        {
            NewCustomer();
        }

        private void navItemNewCust_LinkClicked(object sender, NavBarLinkEventArgs e)
        {
            NewCustomer();
        }

        /// <summary>
        /// Open the Browse Customers form
        /// </summary>
        private void BrowseCRM()
        {
            // Every guarded helper follows this pattern: access is granted when
            // Employees.Authorise finds the named permission in gcEffectivePermissions, or when
            // gintSecurityLevel is above StandardUser. A refusal shows a message and opens
            // nothing.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.BrowseCRM)
                                    || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseCustomers bc = new BrowseCustomers();
                bc.MdiParent = this;
                bc.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information",
        "Small Problem");
            }
        }

        /// <summary>
        /// Adding a customer is gated by the CreateProject permission, not by a customer
        /// permission; the form receives 0.
        /// </summary>
        private void NewCustomer()
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.CreateProject)
                                    || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                CRUDCustomer c = new CRUDCustomer(0);
                c.MdiParent = this.MdiParent;
                c.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information",
        "Small Problem");
            }
        }

        private void ContactDetails()
        {
        }

        /// <summary>
        /// Inline version of the BrowseCRM check for contacts: access needs BrowseCRM or a level
        /// above StandardUser, and the browser opens as an MDI child.
        /// </summary>
        private void navItemBrowseContacts_LinkClicked(object sender, NavBarLinkEventArgs e)
        {
            {
                if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.BrowseCRM)
                                        || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
                {
                    BrowseContacts bc = new BrowseContacts();
                    bc.MdiParent = this;
                    bc.Show();
                    }
                else
                {
                    MessageBox.Show("You do not have authority to access this information",
            "Small Problem");
                }
            }
        }

        /// <summary>
        /// As with the customer handlers, the two BrowseEquip_Click overloads let a bar item and a
        /// plain control each bind a handler of this name; all equipment browse paths end in
        /// BrowseAssets.
        /// </summary>
        private void BrowseEquip_Click(object sender, ItemClickEventArgs e)
        {
            BrowseAssets();
        }

        private void BrowseEquip_Click(object sender, EventArgs e)
        {
            BrowseAssets();
        }

        private void Equipment_Click(object sender, ItemClickEventArgs e)
        {
            BrowseAssets();
        }

        private void navItemNewEquip_LinkClicked(object sender, NavBarLinkEventArgs e)
        {
            AssetDetails();
        }

        private void navItemFindEquip_LinkClicked(object sender, NavBarLinkEventArgs e)
        {
            BrowseAssets();
        }

        private void btnNewEquipment_ItemClick(object sender, ItemClickEventArgs e)
        {
            AssetDetails();
        }

        /// <summary>
        /// Open the Browse Equipment form 
        /// </summary>
        private void BrowseAssets()
        {
            // Browsing equipment needs the BrowseEquipment permission; the same permission also
            // guards services, certifications, charge rates and job browsing below.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.BrowseEquipment)
                                    || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseAssets be = new BrowseAssets();
                be.MdiParent = this;
                be.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information",
        "Small Problem");
            }
        }

        private void AssetDetails()
        {
            // Adding equipment needs CreateEquipment; the form receives 0 and opens as an MDI
            // child.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.CreateEquipment)
                                    || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                CRUDEquipment cq = new CRUDEquipment(0);
                cq.MdiParent = this;
                cq.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information",
        "Small Problem");
            }
        }

        /// <summary>
        /// Equipment services use the BrowseEquipment test and open as an MDI child.
        /// </summary>
        private void mnuEquipServices_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.BrowseEquipment)
                                    || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseEquipmentServices bes = new BrowseEquipmentServices();
                bes.MdiParent = this;
                bes.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information",
        "Small Problem");
            }
        }

        /// <summary>
        /// Both certification handlers open the same form and need BrowseEquipment; they differ
        /// only in the string passed to it, "A" here and "EQUIPMENT" in
        /// btnEquipCertifications_ItemClick.
        /// </summary>
        private void mnuCertifications_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.BrowseEquipment)
                                    || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseCertifications bcr = new BrowseCertifications("A");
                bcr.MdiParent = this;
                bcr.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information",
        "Small Problem");
            }
        }

        /// <summary>
        /// Equipment charge rates use the BrowseEquipment test and open as an MDI child.
        /// </summary>
        private void mnuEquipmentChargeRates_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.BrowseEquipment)
                                    || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseEquipmentChargeRates bec = new BrowseEquipmentChargeRates();
                bec.MdiParent = this;
                bec.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information",
        "Small Problem");
            }
        }

        /// <summary>
        /// Same check and form as mnuCertifications_ItemClick, with the "EQUIPMENT" argument.
        /// </summary>
        private void btnEquipCertifications_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.BrowseEquipment)
                                    || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseCertifications bcr = new BrowseCertifications("EQUIPMENT");
                bcr.MdiParent = this;
                bcr.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information",
        "Small Problem");
            }
        }

        /// <summary>
        /// Method to add meter readings for all plant and equipment in bulk - Daily
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void mnuMeterReadings_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Bulk meter entry needs CreateEquipment. The form opens modally, and the using block
            // disposes it once the dialog closes.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.CreateEquipment)
                                    || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                using (CRUDMeterReadings cm = new CRUDMeterReadings())
                {
                    cm.ShowDialog();
                }
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information",
        "Small Problem");
            }
        }

        private void mnuAssetPMSummary_ItemClick(object sender, ItemClickEventArgs e)
        {
            // The pre-start summary report opens as a modal preview with no permission check.
            rptPreStartSummary repPreStSumm = new rptPreStartSummary();
            repPreStSumm.ShowPreviewDialog();
        }

        private void mnuBrowseStockItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            BrowseStock();
        }

        private void mnuAddStockItem_ItemClick(object sender, ItemClickEventArgs e)
        {
            NewStock();
        }

        private void btnFuel_ItemClick(object sender, ItemClickEventArgs e)
        {
            FuelTransactions();
        }

        private void navItemFuel_LinkClicked(object sender, NavBarLinkEventArgs e)
        {
            FuelTransactions();
        }

        private void FuelTransactions()
        {
        }

        private void navItemNewJob_LinkClicked(object sender, DevExpress.XtraNavBar.NavBarLinkEventArgs e)
        {
            NewJob();
        }

        private void BrowseJobs_ItemClick(object sender, ItemClickEventArgs e)
        {
            BrowseJobs();
        }

        private void BrowseJobs()
        {
            // Job browsing is gated by BrowseEquipment and opens BrowseJobs2 as an MDI child.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.BrowseEquipment)
                                    || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseJobs2 bj = new BrowseJobs2();
                bj.MdiParent = this;
                bj.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information",
        "Small Problem");
            }
        }

        private void NewJob()
        {
            // Creating a job needs CreateEquipment. The form class is chosen from the JobForm
            // preference exactly as in the J case of Load, but with 0 as the argument; an
            // unmatched value shows the plain BaseJob.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.CreateEquipment)
                                    || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BaseJob gj = new BaseJob();
                switch (Convert.ToInt32(Job_Prefs.GetField(Constants.Job_PrefFields.JobForm)))
                {
                    case (Int32)Constants.JobForms.Job1: gj = new CRUD1Job(0);
                        break;
                    case (Int32)Constants.JobForms.Job2: gj = new CRUD2Job(0);
                        break;
                    case (Int32)Constants.JobForms.Job3: gj = new CRUD3Job(0);
                        break;
                    case (Int32)Constants.JobForms.Job4: gj = new CRUD4Job(0);
                        break;
                    case (Int32)Constants.JobForms.Job5: gj = new CRUD5Job(0);
                        break;
                }
                gj.MdiParent = this;
                gj.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information",
        "Small Problem");
            }

        }

        private void mnuAddNewWorkOrder_ItemClick(object sender, ItemClickEventArgs e)
        {
            NewJob();
        }

        private void mnuBrowseParts_ItemClick(object sender, ItemClickEventArgs e)
        {
            BrowseParts bp = new BrowseParts();
            bp.Show();
        }

        private void navItemNewAppoint_LinkClicked(object sender, NavBarLinkEventArgs e)
        {
        }

        private void btnScheduler_ItemClick(object sender, ItemClickEventArgs e)
        {
            NewSchedules();
        }

        private void navItemScheduler_LinkClicked(object sender, NavBarLinkEventArgs e)
        {
            NewSchedules();
        }

        /// <summary>
        /// The scheduler needs CreateProject and opens as a separate top-level window, not an MDI
        /// child.
        /// </summary>
        private void NewSchedules()
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.CreateProject)
                                    || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                Scheduler bs = new Scheduler();
                bs.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information",
        "Small Problem");
            }
        }

        /// <summary>
        /// Timesheets open as an MDI child with no permission check.
        /// </summary>
        private void btnTimeSheets_ItemClick(object sender, ItemClickEventArgs e)
        {
            BrowseTimesheets bt = new BrowseTimesheets();
            bt.MdiParent = this;
            bt.Show();
        }

        /// <summary>
        /// This handler and navAssetSchedule_LinkClicked have identical bodies: each click opens a
        /// new asset scheduler as a top-level window, with no permission check.
        /// </summary>
        private void mnuAssetScheduler_ItemClick(object sender, ItemClickEventArgs e)
        {
            AssetScheduler az = new AssetScheduler();
            az.Show();
        }

        private void navAssetSchedule_LinkClicked(object sender, NavBarLinkEventArgs e)
        {
            AssetScheduler az = new AssetScheduler();
            az.Show();
        }

        private void navItemBrowsePhones_LinkClicked(object sender, NavBarLinkEventArgs e)
        {
            BrowsePhoneCalls();
        }

        private void navItemAddPhone_LinkClicked(object sender, NavBarLinkEventArgs e)
        {
            CRUDPhoneCall();
        }

        private void btnPhoneCall_ItemClick(object sender, ItemClickEventArgs e)
        {
            CRUDPhoneCall();
        }

        /// <summary>
        /// Phone calls have no permission check. The browser opens as an MDI child, while a new
        /// call form, given 0, opens as a separate window.
        /// </summary>
        private void BrowsePhoneCalls()
        {
            BrowsePhoneCalls bpc = new BrowsePhoneCalls();
            bpc.MdiParent = this;
            bpc.Show();
        }

        private void CRUDPhoneCall()
        {
            CRUDPhoneCall cpc = new CRUDPhoneCall(0);
            cpc.Show();
        }

        private void btnSMS_ItemClick(object sender, ItemClickEventArgs e)
        {

            // SMS is gated by configuration, not by permission: the dialog opens only when the
            // SMSUsername comms preference is not blank. Convert.ToString turns a null field into
            // an empty string, so null, empty and whitespace all count as not configured.
            if (!String.IsNullOrWhiteSpace(Convert.ToString(Comms_Prefs.GetField(Constants.Comms_PrefFields.SMSUsername))))
            {
                // The SMS form is modal and disposed by the using block after it closes.
                using (CRUDSMS s = new CRUDSMS(0))
                {
                    s.ShowDialog();
                }
            }
            else
            {
                XtraMessageBox.Show("This functionality has not been configured. Please contact technical support.", "Small problem");
            }
        }

        private void navSMS_LinkClicked(object sender, NavBarLinkEventArgs e)
        {
            // Duplicate of btnSMS_ItemClick for the navigation bar; a change to the configuration
            // test or message must be made in both.
            if (!String.IsNullOrWhiteSpace(Convert.ToString(Comms_Prefs.GetField(Constants.Comms_PrefFields.SMSUsername))))
            {
                using (CRUDSMS s = new CRUDSMS(0))
                {
                    s.ShowDialog();
                }
            }
            else
            {
                XtraMessageBox.Show("This functionality has not been configured. Please contact technical support.", "Small problem");
            }
        }

        private void navItemBrowseInvoices_LinkClicked(object sender, NavBarLinkEventArgs e)
        {
            BrowseInvoices();
        }

        private void mnuBrowseInvoices_ItemClick(object sender, ItemClickEventArgs e)
        {
            BrowseInvoices();
        }

        private void BrowseInvoices()
        {
        }

        private void navItemAddInvoice_LinkClicked(object sender, NavBarLinkEventArgs e)
        {
            OpenNewInvoice();
        }

        private void mnuRaiseInvoice_ItemClick(object sender, ItemClickEventArgs e)
        {
            OpenNewInvoice();
        }

        private void OpenNewInvoice()
        {
        }

        private void navItemFindDoc_LinkClicked(object sender, NavBarLinkEventArgs e)
        {
            BrowseDocs();
        }

        private void navItemAddDoc_LinkClicked(object sender, NavBarLinkEventArgs e)
        {
            // Adding a document needs CreateDocument or a level above StandardUser; CRUDDoc
            // receives 0 and opens as an MDI child.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.CreateDocument)
                                    || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                CRUDDoc cd = new CRUDDoc(0);
                cd.MdiParent = this;
                cd.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information",
        "Small Problem");
            }
        }

        /// <summary>
        /// The job, equipment and customer document menus all call the same BrowseDocs helper with
        /// no argument.
        /// </summary>
        private void mnuJobDocs_ItemClick(object sender, ItemClickEventArgs e)
        {
            BrowseDocs();
        }

        private void mnuEquipDocs_ItemClick(object sender, ItemClickEventArgs e)
        {
            BrowseDocs();
        }

        private void mnuCustomerDocs_ItemClick(object sender, ItemClickEventArgs e)
        {
            BrowseDocs();
        }
    }
}
