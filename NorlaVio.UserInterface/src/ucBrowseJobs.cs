/*
 * Shows jobs in a DevExpress grid hosted in a user control, with a toolbar to refresh, add, open,
 * delete, print, export, and save or restore grid layouts. Load sets the two toolbar checkboxes,
 * calls RefreshData to load the job list and every lookup list into binding sources, adds the
 * colour rules, and may restore a layout. IsStartingUp stays true until the end of Load, so the
 * checkbox changes made during those steps cause no extra reloads. The All Jobs checkbox decides
 * which jobs RefreshData loads. Refresh on Return decides whether closing an editor opened by
 * CrudJob reloads the data. A stored layout holds the grid's XML, the parent's size and position,
 * and both checkbox values: GetLayout applies one and barFilterMgr_ButtonClick saves the current
 * state as one.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Printing;
using System.Data;
using System.IO;
using System.IO.Ports;
using System.Text;
using System.Windows.Forms;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraTreeList;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraRichEdit;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraPrinting;
using Microsoft.Win32;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;


namespace NorlaVio.UserInterface
{
    /// <summary>
    /// ucBrowseJobs - A UserControl for jobs.
    /// </summary>
    public class ucBrowseJobs : UserControl
    {

        #region Field Region

        public string layoutFile;

        #region Object containers
        /// <summary>
        /// Lists loaded by RefreshData. Each one is also the data source of a binding source, so
        /// replacing or clearing a list changes what the grid shows.
        /// </summary>
        public List<Job> jobs;
        public List<JobType> jobTypes;
        /// <summary>
        /// Written with its full namespace because NorlaVio.BusinessLogicLayer, also imported, has
        /// a JobStatuses class of the same name, so the short name would be ambiguous.
        /// </summary>
        public List<NorlaVio.BusinessEntities.JobStatuses> jobStatuses;
        public List<JobSource> jobSources;
        public List<JobResponse> jobResponses;
        /// <summary>
        /// Fully qualified for the same reason as jobStatuses: BusinessLogicLayer also has a
        /// JobCauses class.
        /// </summary>
        public List<NorlaVio.BusinessEntities.JobCauses> jobCauses;
        public List<Equipment> equipment;
        public List<Customer> customers;
        public List<Customer> clients;
        public List<Employee> employees;
        /// <summary>
        /// These five lists are private, unlike the public ones above. They are still rebound and
        /// cleared in the same way.
        /// </summary>
        List<Satisfaction> satisfactions;
        List<ChargeType> chargeTypes;
        List<Department> departments;
        List<Location> locations;
        List<JobCategory> jobCategories;
        /// <summary>
        /// Is null until Load finds the SaveLayouts preference on, or until a layout is saved. It
        /// is reloaded after each successful save.
        /// </summary>
        public List<Layout> layouts;
        #endregion

        #endregion


        #region Constructor region
        /// <summary>
        /// Constructor.
        /// </summary>
        public ucBrowseJobs()
        {
            // Creates the toolbar, grid, columns, lookup edits and binding sources, and wires
            // every event handler in this class. No handler can run before this call.
            InitializeComponent();
        }
        #endregion


        #region Control event handler region
        /// <summary>
        /// Handles the Load event of the ucBrowseJobs control.
        /// </summary>
        /// <param name="sender">The source of the event.</param>
        /// <param name="e">The <see cref="System.EventArgs" /> 
        ///   instance containing the event data.</param>
        public void ucBrowseJobs_Load(object sender, EventArgs e)
        {
            // These are set before RefreshData because it reads barAllJobs. IsStartingUp is still
            // true, so their change handlers do not cause extra refreshes.
            barReturnRefresh.EditValue = true;
            barAllJobs.EditValue = false;

            // Runs with All Jobs off, so at first only jobs with a status below 300 are loaded. It
            // must also run before SetColours, which walks the jobStatuses list filled here.
            RefreshData();

            // Colours are attached once here. RefreshData does not add them again.
            SetColours();

            // Layouts load only when LocAwr is on. Otherwise layouts stays null, which
            // btnClose_ItemClick allows for.
            if (Convert.ToBoolean(NorlaVio_Prefs.GetField(Constants.NorlaVio_PrefFields.SaveLayouts)))
            {
                // With GBLayout on, only the current user's layouts for this form are offered.
                // Otherwise every user's layouts for the form are listed.
                if (Convert.ToBoolean(NorlaVio_Prefs.GetField(Constants.NorlaVio_PrefFields.UserLayouts)))
                {
                    // The layout type key is this control's Name upper-cased. InitializeComponent
                    // sets Name to "ucBrowseJobs", so the key is "UCBROWSEJOBS".
                    layouts = Layouts.FindBy(
                        Constants.LayoutFields.LayoutType, "=", this.Name.ToUpper(),
                        Constants.LayoutFields.EmpID, "=", GlobalVars.gintUserID);
                }
                else
                {
                    layouts = Layouts.FindBy(
                        Constants.LayoutFields.LayoutType, "=", this.Name.ToUpper());
                }

                // Attaching the list to bsLayouts fills barFilterMgr's drop-down, which shows
                // LayoutName and returns ID.
                bsLayouts.DataSource = layouts;
                barFilterMgr.DataSource = bsLayouts;


                // A layout named DEFAULT is selected; the match is made after trimming and is
                // case-sensitive. Selecting it fires barLayout_EditValueChanged, which restores
                // it. If several layouts match, the last one in the list wins. IsStartingUp is
                // still true here, so the checkbox values that layout sets do not reload the list.
                foreach (Layout f in layouts)
                {
                    if (f.LayoutName.Trim() == "DEFAULT")
                    {
                        // The ID is assigned because barFilterMgr's ValueMember is ID. GetLayout
                        // turns it back into a record with Layouts.FindByID.
                        barLayout.EditValue = f.ID;
                    }
                }
            }

            // Raises this control above its siblings in the parent's z-order.
            this.BringToFront();

            // From here on, changing either checkbox refreshes the data.
            IsStartingUp = false;
        }
        #endregion


        /// <summary>
        /// Suppresses refreshes from checkbox changes made by Load and by a layout restored during
        /// Load.
        /// </summary>
        private bool IsStartingUp = true;


        /// <summary>
        /// Reloads every list from the data layer and rebinds it. The grid and all lookups then
        /// show the new lists.
        /// </summary>
        public void RefreshData()
        {
            // EditValue is an object, and Convert.ToBoolean turns a null value into false. An
            // unset checkbox therefore counts as off.
            if (Convert.ToBoolean(barAllJobs.EditValue) == true)
            {
                // Every job is loaded, whatever its status, and lupParents can then resolve any
                // parent job number.
                jobs = Jobs.Find();
            }
            else
            {
                // Without All Jobs, only jobs whose Status is below 300 are loaded. lupParents is
                // bound to the same bsJobs, so a parent job number is looked up only among the
                // jobs loaded here.
                jobs = Jobs.FindBy(
                    NorlaVio.BusinessEntities.Constants.JobFields.JobStatus, "<", 300);
            }

            // Each lookup list is reloaded on every refresh, not only the jobs, so the lookups
            // show current names for the IDs the grid holds.
            jobTypes = JobTypes.Find();
            jobCategories = JobCategorys.Find();
            jobStatuses = NorlaVio.BusinessLogicLayer.JobStatuses.Find();
            jobSources = JobSources.Find();
            jobResponses = JobResponses.Find();
            jobCauses = NorlaVio.BusinessLogicLayer.JobCauses.Find();
            customers = Customers.Find();
            // clients comes from its own Find call, so bsClients and bsCustomers do not share one
            // list instance.
            clients = Customers.Find();
            equipment = Equipments.Find();
            employees = Employees.Find();
            satisfactions = Satisfactions.Find();
            chargeTypes = ChargeTypes.Find();
            departments = Departments.Find();
            locations = Locations.Find();

            // Each binding source gets a new list. The grid and every lookup edit bound to that
            // source show the new rows.
            bsJobs.DataSource = jobs;
            bsJobType.DataSource = jobTypes;
            bsJobCategories.DataSource = jobCategories;
            // jobStatuses is replaced here, but the status colours in the grid were built once, in
            // SetColours. A status added after Load gets no cell colour until the control is
            // loaded again.
            bsStatus.DataSource = jobStatuses;
            bsResponse.DataSource = jobResponses;
            bsCauses.DataSource = jobCauses;
            bsCustomers.DataSource = customers;
            bsClients.DataSource = clients;
            bsEquipment.DataSource = equipment;
            bsEmployees.DataSource = employees;
            bsSatisfactions.DataSource = satisfactions;
            bsCharges.DataSource = chargeTypes;
            bsDepartments.DataSource = departments;
            bsLocation.DataSource = locations;
        }


        /// <summary>
        /// Adds one cell colour per job status, then the due-date bands. It reads jobStatuses, so
        /// it must run after RefreshData. Each call adds to FormatConditions rather than replacing
        /// them, and only Load calls it.
        /// </summary>
        private void SetColours()
        {
            DevExpress.XtraGrid.StyleFormatCondition cond;
            // One condition per status, matched on the status ID held in the JobStatus column.
            // Only that cell is coloured, not the whole row.
            foreach (NorlaVio.BusinessEntities.JobStatuses js in this.jobStatuses)
            {
                cond = new DevExpress.XtraGrid.StyleFormatCondition();
                // Colours are looked up by name with Color.FromName, so the stored values must be
                // known colour names.
                cond.Appearance.BackColor = System.Drawing.Color.FromName(js.BackColor1);
                // With GradientMode Vertical, the cell fades from BackColor at the top to
                // BackColor2 at the bottom.
                cond.Appearance.BackColor2 = System.Drawing.Color.FromName(js.BackColor2);
                cond.Appearance.ForeColor = System.Drawing.Color.FromName(js.ForeColor);
                // The status font is always applied at 8.25 pt, whatever the odd and even row
                // fonts are.
                cond.Appearance.Font = new Font(js.Font, 8.25f, FontStyle.Regular);
                cond.Appearance.GradientMode = LinearGradientMode.Vertical;
                cond.Appearance.Options.UseBackColor = true;
                cond.Appearance.Options.UseFont = true;
                cond.ApplyToRow = false;
                cond.Column = this.colJobStatus;
                cond.Condition = FormatConditionEnum.Equal;
                // Value1 is the status ID, compared with Equal against the JobStatus field. That
                // field holds IDs, and lupJobStatuses maps each ID to its JobStatus text for
                // display.
                cond.Value1 = js.ID;
                this.gvwJobs.FormatConditions.AddRange(
                    new DevExpress.XtraGrid.StyleFormatCondition[] 
		                {cond}
                );
            }

            // The due-date bands are fixed from DateTime.Today when this runs. Because only Load
            // calls this, the bands do not move if the screen stays open past midnight. Example
            // with today as 10 March: condexpired covers up to 10 March, cond90d 10 March to 10
            // April, cond60d 10 April to 10 May, cond30d 10 May to 10 June. Later dates get no
            // due-date colour. Next to each other, the bands share their end dates, so a date
            // exactly on a boundary matches two conditions.
            DevExpress.XtraGrid.StyleFormatCondition cond30d,
                                                                cond60d,
                                                                cond90d,
                                                                condexpired;

            cond30d = new DevExpress.XtraGrid.StyleFormatCondition();
            cond30d.Appearance.BackColor = System.Drawing.Color.LightGoldenrodYellow;
            cond30d.Appearance.BackColor2 = System.Drawing.Color.GreenYellow;
            cond30d.Appearance.GradientMode = LinearGradientMode.Vertical;
            cond30d.Appearance.Options.UseBackColor = true;
            cond30d.ApplyToRow = false;
            cond30d.Column = this.colDueDate;
            cond30d.Condition = FormatConditionEnum.Between;
            // AddMonths keeps the day of the month and clamps it to the target month's length.
            // From the 31st of a month, adding a month that lands in a 30-day month gives the
            // 30th, so band edges follow the calendar, not a fixed number of days.
            cond30d.Value1 = DateTime.Today.AddMonths(2);
            cond30d.Value2 = DateTime.Today.AddMonths(3);
            this.gvwJobs.FormatConditions.AddRange(
                new DevExpress.XtraGrid.StyleFormatCondition[] {cond30d}
                );
            cond60d = new DevExpress.XtraGrid.StyleFormatCondition();
            cond60d.Appearance.BackColor = System.Drawing.Color.Yellow;
            cond60d.Appearance.BackColor2 = System.Drawing.Color.Yellow;
            cond60d.Appearance.GradientMode = LinearGradientMode.Vertical;
            cond60d.Appearance.Options.UseBackColor = true;
            cond60d.ApplyToRow = false;
            cond60d.Column = this.colDueDate;
            cond60d.Condition = FormatConditionEnum.Between;
            cond60d.Value1 = DateTime.Today.AddMonths(1);
            cond60d.Value2 = DateTime.Today.AddMonths(2);
            this.gvwJobs.FormatConditions.AddRange(
                new DevExpress.XtraGrid.StyleFormatCondition[] {cond60d}
                );

            cond90d = new DevExpress.XtraGrid.StyleFormatCondition();
            cond90d.Appearance.BackColor = System.Drawing.Color.Coral;
            cond90d.Appearance.BackColor2 = System.Drawing.Color.OrangeRed;
            cond90d.Appearance.GradientMode = LinearGradientMode.Vertical;
            cond90d.Appearance.Options.UseBackColor = true;
            cond90d.ApplyToRow = false;
            cond90d.Column = this.colDueDate;
            cond90d.Condition = FormatConditionEnum.Between;
            cond90d.Value1 = DateTime.Today;
            cond90d.Value2 = DateTime.Today.AddMonths(1);
            this.gvwJobs.FormatConditions.AddRange(
                new DevExpress.XtraGrid.StyleFormatCondition[] {cond90d}
                );

            condexpired = new DevExpress.XtraGrid.StyleFormatCondition();
            condexpired.Appearance.BackColor = System.Drawing.Color.Red;
            condexpired.Appearance.BackColor2 = System.Drawing.Color.Red;
            condexpired.Appearance.GradientMode = LinearGradientMode.Vertical;
            condexpired.Appearance.Options.UseBackColor = true;
            condexpired.ApplyToRow = false;
            condexpired.Column = this.colDueDate;
            condexpired.Condition = FormatConditionEnum.LessOrEqual;
            // LessOrEqual has no lower bound, so every due date up to and including today is
            // coloured red, however old it is.
            condexpired.Value1 = DateTime.Today;
            this.gvwJobs.FormatConditions.AddRange(
                new DevExpress.XtraGrid.StyleFormatCondition[] {condexpired}
                );

        }


        #region Events region
        /// <summary>
        /// Handles the ItemClick event of the btnRefresh control.
        /// </summary>
        /// <param name="sender">The source of the event.</param>
        /// <param name="e">The <see cref="DevExpress.XtraBars.ItemClickEventArgs" /> 
        ///   instance containing the event data.</param>
        private void btnRefresh_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Reloads with the current All Jobs setting. The colour rules are not rebuilt.
            RefreshData();
        }


        /// <summary>
        /// Handles the ItemClick event of the btnNew control.
        /// </summary>
        /// <param name="sender">The source of the event.</param>
        /// <param name="e">The <see cref="DevExpress.XtraBars.ItemClickEventArgs" /> 
        ///   instance containing the event data.</param>
        private void btnNew_ItemClick(object sender, ItemClickEventArgs e)
        {
            // An ID of 0 makes CrudJob open the chosen editor in new-job mode.
            this.CrudJob(0);
        }


        /// <summary>
        /// Handles the ItemClick event of the btnDelete control.
        /// </summary>
        /// <param name="sender">The source of the event.</param>
        /// <param name="e">The <see cref="DevExpress.XtraBars.ItemClickEventArgs" /> 
        ///   instance containing the event data.</param>
        private void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            // A user without JobWrite permission gets no prompt, and nothing is deleted.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions,
                                                Constants.Permissions.JobWrite))
            {
                // Button2 makes No the default, so pressing Enter does not delete.
                if (XtraMessageBox.Show("Are you sure you want to delete this Job?",
                    "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                    MessageBoxDefaultButton.Button2) ==
                    DialogResult.Yes)
                {

                    // With no focused row the cell value is null, and Convert.ToInt32 turns that
                    // into 0.
                    int intID = Convert.ToInt32(gvwJobs.GetFocusedRowCellValue("ID"));
                    // The job is fetched again by ID rather than taken from the grid row, so
                    // Delete and the audit text use the stored record.
                    Job thisItem = Jobs.FindByID(intID);

                    // The audit entry is written only when Delete reports success. The list is
                    // refreshed either way.
                    if (Jobs.Delete(thisItem))
                    {
                        // The audit text names the job by JobNum, not by ID, and is recorded
                        // against the current user's ID.
                        Utils.UpdateAudit("DELETED Job: " 
                            + thisItem.JobNum,
                            GlobalVars.gintUserID);
                    }

                    thisItem = null;
                    // Reloads the grid so the deleted job leaves the list. A reload also happens
                    // when Delete returns false.
                    RefreshData();

                }
            }
        }


        /// <summary>
        /// Handles the ItemClick event of the btnPrint control.
        /// </summary>
        /// <param name="sender">The source of the event.</param>
        /// <param name="e">The <see cref="DevExpress.XtraBars.ItemClickEventArgs" /> 
        ///   instance containing the event data.</param>
        private void btnPrint_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Shows a cancel option while the preview document is being built.
            gvwJobs.OptionsPrint.AllowCancelPrintExport = true;
            // Rebuilds the print document for each preview, so the current filter, sort and layout
            // are what gets printed.
            gvwJobs.OptionsPrint.AutoResetPrintDocument = true;
            // With AutoWidth off, columns keep their grid widths instead of being squeezed to the
            // page width, so a wide layout can run across several pages.
            gvwJobs.OptionsPrint.AutoWidth = false;
            gvwJobs.OptionsPrint.PrintDetails = true;
            gvwJobs.OptionsPrint.PrintFilterInfo = true;
            gvwJobs.OptionsPrint.PrintFooter = true;
            gvwJobs.OptionsPrint.PrintGroupFooter = true;
            gvwJobs.OptionsPrint.PrintHeader = true;
            gvwJobs.OptionsPrint.PrintHorzLines = true;
            gvwJobs.OptionsPrint.ShowPrintExportProgress = true;
            gvwJobs.OptionsPrint.UsePrintStyles = true;
            gvwJobs.OptionsPrint.SplitCellPreviewAcrossPages = true;

            // printableComponentLink prints xdgJobs on A4 with margins of 100, 50, 50 and 50
            // (left, right, top, bottom). Its page header and footer come from the two
            // CreateMarginal handlers below.
            printableComponentLink.ShowPreview();

        }


        /// <summary>
        /// Empties and releases every list, removes the toolbar links, then closes the form that
        /// hosts this control. Every list except layouts must be non-null here, which holds once
        /// Load has called RefreshData.
        /// </summary>
        private void btnClose_ItemClick(object sender, ItemClickEventArgs e)
        {
            // These are the same list instances the binding sources hold, so clearing them also
            // empties the grid and lookups before the references are dropped.
            this.jobs.Clear();
            this.jobTypes.Clear();
            this.jobCategories.Clear();
            this.jobStatuses.Clear();
            this.jobSources.Clear();
            this.jobResponses.Clear();
            this.jobCauses.Clear();
            this.customers.Clear();
            this.clients.Clear();
            this.equipment.Clear();
            this.employees.Clear();
            this.satisfactions.Clear();
            this.chargeTypes.Clear();
            this.departments.Clear();
            this.locations.Clear();
            // layouts is null when LocAwr was off at Load.
            if (this.layouts != null)
                this.layouts.Clear();

            this.jobs = null;
            this.jobTypes = null;
            this.jobCategories = null;
            this.jobStatuses = null;
            this.jobSources = null;
            this.jobResponses = null;
            this.jobCauses = null;
            this.customers = null;
            this.clients = null;
            this.equipment = null;
            this.employees = null;
            this.satisfactions = null;
            this.chargeTypes = null;
            this.departments = null;
            this.locations = null;
            this.layouts = null;

            IsStartingUp = false;

            // Removes every item link from the Tools bar before the hosting form is closed.
            bar1.ClearLinks();

            // close this form
            this.ParentForm.Close();
        }

        /// <summary>
        /// With no focused row, the ID converts to 0, and CrudJob(0) opens an empty editor for a
        /// new job instead of an existing one.
        /// </summary>
        public void gvwJobs_DoubleClick(object sender, EventArgs e)
        {
            // This handler is attached to the grid control. A double-click anywhere on it,
            // including the headers, opens the focused row.
            int intID = Convert.ToInt32(gvwJobs.GetFocusedRowCellValue("ID"));

            CrudJob(intID);
        }

        private void gvwJobs_KeyDown(object sender, KeyEventArgs e)
        {
            // Keys.Return and Keys.Enter are the same key value, so the main Enter key opens the
            // focused job.
            if (e.KeyCode == Keys.Return)
            {
                int intID = Convert.ToInt32(gvwJobs.GetFocusedRowCellValue("ID"));
                // As with a double-click, a missing focused row gives ID 0, which opens a new job.
                this.CrudJob(intID);
                // Marks Enter as handled so the grid does not process it further.
                e.Handled = true;
            }
        }


        /// <summary>
        /// An intID of 0 creates a new job; any other value opens that job. The JobForm preference
        /// picks one of five editors. Any other value leaves a plain BaseJob to be shown.
        /// </summary>
        private void CrudJob(int intID)
        {
            // Created before the switch, so frmCRUD always refers to a form when Show is called,
            // even if no case matches.
            BaseJob frmCRUD = new BaseJob();
            // Convert.ToInt32 turns a null preference into 0 and parses a numeric string such as
            // "3". The resulting int is then matched against the five JobForms values.
            switch (Convert.ToInt32(
                Job_Prefs.GetField(Constants.Job_PrefFields.JobForm)))
            {
                // Each label casts its enum member to Int32 because the switch value is an int.
                case (Int32)Constants.JobForms.Job1: 
                    frmCRUD = new CRUD1Job(intID);
                    break;
                case (Int32)Constants.JobForms.Job2: 
                    frmCRUD = new CRUD2Job(intID);
                    break;
                case (Int32)Constants.JobForms.Job3: 
                    frmCRUD = new CRUD3Job(intID);
                    break;
                case (Int32)Constants.JobForms.Job4: 
                    frmCRUD = new CRUD4Job(intID);
                    break;
                case (Int32)Constants.JobForms.Job5: 
                    frmCRUD = new CRUD5Job(intID);
                    break;
            }
            // Show returns at once without waiting for the editor to close, so the refresh runs
            // when the editor closes, after it has saved.
            frmCRUD.Show();
            
            // The anonymous handler captures this control. If this control was closed while the
            // editor was open, IsDisposed stops the handler from reloading into a disposed
            // control.
            frmCRUD.FormClosed += delegate
            {
                // Refresh on Return is read when the editor closes, not when it opens, so
                // switching it in the meantime decides whether the reload happens.
                if (!IsDisposed && Convert.ToBoolean(barReturnRefresh.EditValue))
                {
                    this.RefreshData();
                }
            };
        }


        public void barReturnRefresh_EditValueChanged(object sender, EventArgs e)
        {
            // Refreshes only when the option is switched on, and never during Load.
            if ((!IsStartingUp) && (Convert.ToBoolean(barReturnRefresh.EditValue) == true))
            {
                // Switching the option off never reloads. Switching it on reloads at once, because
                // nothing else would bring the grid up to date.
                this.RefreshData();
            }
        }


        private void barAllJobs_EditValueChanged(object sender, EventArgs e)
        {
            if (!IsStartingUp)
            {
                // Both turning All Jobs on and turning it off reload, because either change alters
                // which jobs RefreshData asks for.
                this.RefreshData();
            }
        }


        public void btnExport_ItemClick(object sender, ItemClickEventArgs e)
        {

            // The date parts are not zero-padded: 5 March 2024 gives "Jobs 202435.csv". Both files
            // go to the roaming application data folder, and exports made on the same day use the
            // same names.
            this.gvwJobs.ExportToText(string.Format("{0}\\Jobs {1}{2}{3}.csv",
                Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData),
                DateTime.Today.Year, DateTime.Today.Month, DateTime.Today.Day), ",");

            // Uses the same date parts as the CSV name, so both files share one base name and
            // differ only by extension.
            this.gvwJobs.ExportToXlsx(string.Format("{0}\\Jobs {1}{2}{3}.xlsx",
                Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData),
                DateTime.Today.Year, DateTime.Today.Month, DateTime.Today.Day));

            // The message shows only the folder path. Both file names follow the pattern built
            // above.
            XtraMessageBox.Show("Files located in " +
                Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Export completed !");
        }


        public void barLayout_EditValueChanged(object sender, EventArgs e)
        {
            // Selecting a layout applies it immediately. That includes the DEFAULT selection made
            // during Load.
            GetLayout();
        }


        /// <summary>
        /// Applies the layout selected in barLayout in this order: grid XML first, then the
        /// parent's size and position, then the two checkbox values.
        /// </summary>
        public void GetLayout()
        {
            // A null selection converts to 0.
            int intID = Convert.ToInt32(barLayout.EditValue);
            // When no layout has that ID, including the 0 from an empty selection, aLayout is null
            // and nothing is changed.
            Layout aLayout = Layouts.FindByID(intID);

            if (aLayout != null)
            {
                // The stored XML is encoded as UTF-8, the encoding it was read with when saved.
                Byte[] byteArray = System.Text.Encoding.UTF8.GetBytes(aLayout.XMLFile);

                // The stream starts at position 0, so RestoreLayoutFromStream reads the whole XML.
                MemoryStream stream = new MemoryStream(byteArray);

                // FullLayout restores everything the stored XML holds. gvwJobs is set to store all
                // options and appearance, so columns, sorting, filters and colours all come back.
                this.xdgJobs.MainView.RestoreLayoutFromStream(stream, OptionsLayoutBase.FullLayout);

                // The saved size and position apply to the containing control, not to this one.
                this.Parent.Width = aLayout.FormWidth;
                this.Parent.Height = aLayout.FormHeight;
                // Width and Height are set before Location, and the three values together restore
                // the parent's saved bounds.
                this.Parent.Location = new Point(aLayout.FormX, aLayout.FormY);

                // Setting these fires their change handlers. After Load has finished, that can
                // refresh the data.
                this.barReturnRefresh.EditValue = aLayout.Refresh;
                // Both checkboxes are set in this order. After Load, if All Jobs changes and
                // Refresh on Return goes from off to on, each handler reloads, giving two
                // refreshes in a row.
                this.barAllJobs.EditValue = aLayout.AllRecords;
            }
        }


        public void barFilterMgr_ButtonClick(object sender, DevExpress.XtraEditors.Controls.ButtonPressedEventArgs e)
        {
            // Glyph is the Save button; the Combo button only opens the list.
            if (e.Button.Kind == DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)
            {
                // The text in the lookup, typed or selected, becomes the layout name.
                string strLayoutName = (sender as LookUpEdit).Text;

                // Sends the grid, this control's Name (not upper-cased here) and the parent's
                // bounds with both checkbox values. These are the same fields GetLayout reads
                // back. b is true when SaveLayout reports success.
                Boolean b = FormUtils.SaveLayout(strLayoutName,
                    this.xdgJobs,
                    this.Name,
                    this.Parent.Width, this.Parent.Height,
                    this.Parent.Location.X, this.Parent.Location.Y,
                    this.barAllJobs.EditValue, this.barReturnRefresh.EditValue);
                // After a successful save, layouts is reloaded using the same GBLayout scope rule
                // as Load.
                if (b)
                {
                    if (Convert.ToBoolean(NorlaVio_Prefs.GetField(Constants.NorlaVio_PrefFields.UserLayouts)))
                    {
                        layouts = Layouts.FindBy(
                        Constants.LayoutFields.LayoutType, "=", this.Name.ToUpper(),
                        Constants.LayoutFields.EmpID, "=", GlobalVars.gintUserID);
                    }
                    else
                    {

                        layouts = Layouts.FindBy(
                            Constants.LayoutFields.LayoutType, "=", this.Name.ToUpper());
                    }
                    // Rebinding refreshes the drop-down so the new layout appears. barLayout's
                    // current value is left as it was.
                    bsLayouts.DataSource = layouts;
                }
            }
        }

        public void gvwJobs_CustomFilterDialog(object sender, DevExpress.XtraGrid.Views.Grid.CustomFilterDialogEventArgs e)
        {
            // Sets this option again each time a custom filter dialog is requested.
            // InitializeComponent has already set it to true.
            gvwJobs.OptionsFilter.UseNewCustomFilterDialog = true;
        }

        private void printableComponentLink_CreateMarginalHeaderArea(object sender, CreateAreaEventArgs e)
        {
            // Puts the trading name on the first line and "Jobs Register" on the second, centred
            // in a band 50 units high.
            String text = String.Format("{1}{0}Jobs Register", Environment.NewLine,
                                            GlobalVars.gstrTradingAs);
            
            // Centres each line across the full width of the rectangle drawn below.
            e.Graph.StringFormat = new BrickStringFormat(StringAlignment.Center);
            // The header uses 16 pt bold Tahoma. It does not follow the grid's row fonts.
            e.Graph.Font = new Font("Tahoma", 16, FontStyle.Bold);
            // The text box starts at the top left of the marginal area, spans the printable page
            // width and is 50 units high.
            RectangleF rec = new RectangleF(0, 0, e.Graph.ClientPageSize.Width, 50);
            e.Graph.DrawString(text, Color.Black, rec, DevExpress.XtraPrinting.BorderSide.None);

        }

        private void printableComponentLink_CreateMarginalFooterArea(object sender, CreateAreaEventArgs e)
        {
            // The leading newline pushes the footer text onto the second line of its band.
            String text = String.Format("{0}Printed by NorlaVio            www.vendor.example",
                Environment.NewLine);
            
            e.Graph.StringFormat = new BrickStringFormat(StringAlignment.Center);
            // The footer uses 8 pt regular Tahoma, smaller than the header.
            e.Graph.Font = new Font("Tahoma", 8, FontStyle.Regular);
            // Uses the same 50-unit box as the header. The leading newline leaves its first line
            // empty.
            RectangleF rec = new RectangleF(0, 0, e.Graph.ClientPageSize.Width, 50);
            e.Graph.DrawString(text, Color.Black, rec, DevExpress.XtraPrinting.BorderSide.None);
        }
        #endregion


        #region Component Designer generated code

        private System.ComponentModel.IContainer components = null;
        private DevExpress.XtraBars.BarDockControl barDockControlTop;
        private DevExpress.XtraBars.BarDockControl barDockControlBottom;
        private DevExpress.XtraBars.BarDockControl barDockControlLeft;
        private DevExpress.XtraBars.BarDockControl barDockControlRight;
        private DevExpress.XtraBars.BarButtonItem btnRefresh;
        private DevExpress.XtraBars.BarButtonItem btnNew;
        private DevExpress.XtraBars.BarButtonItem btnDelete;
        private DevExpress.XtraBars.BarButtonItem btnPrint;
        /// <summary>
        /// The grid's only view. Double-click, Enter, export, print and status colours all act
        /// through it.
        /// </summary>
        private DevExpress.XtraGrid.Views.Grid.GridView gvwJobs;
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn colJobNum;
        private DevExpress.XtraGrid.Columns.GridColumn colParentJob;
        private DevExpress.XtraGrid.Columns.GridColumn colQuoteNum;
        private DevExpress.XtraGrid.Columns.GridColumn colCustomerID;
        private DevExpress.XtraGrid.Columns.GridColumn colCustJobNum;
        private DevExpress.XtraGrid.Columns.GridColumn colCustContactID;
        private DevExpress.XtraGrid.Columns.GridColumn colClientID;
        private DevExpress.XtraGrid.Columns.GridColumn colClientJobNum;
        private DevExpress.XtraGrid.Columns.GridColumn colClientContactID;
        private DevExpress.XtraGrid.Columns.GridColumn colSerialNum;
        private DevExpress.XtraGrid.Columns.GridColumn colDescrip;
        private DevExpress.XtraGrid.Columns.GridColumn colJobType;
        /// <summary>
        /// Holds status IDs. It is the column SetColours attaches one colour condition to for each
        /// status.
        /// </summary>
        private DevExpress.XtraGrid.Columns.GridColumn colJobStatus;
        private DevExpress.XtraGrid.Columns.GridColumn colResponse;
        private DevExpress.XtraGrid.Columns.GridColumn colLocation;
        private DevExpress.XtraGrid.Columns.GridColumn colDepartment;
        private DevExpress.XtraGrid.Columns.GridColumn colSiteAddress;
        private DevExpress.XtraGrid.Columns.GridColumn colSiteContact;
        private DevExpress.XtraGrid.Columns.GridColumn colJobIn;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipmentIn;
        private DevExpress.XtraGrid.Columns.GridColumn colQuoted;
        private DevExpress.XtraGrid.Columns.GridColumn colCustApproved;
        /// <summary>
        /// Holds the due dates that the four date-band conditions from SetColours compare against
        /// today.
        /// </summary>
        private DevExpress.XtraGrid.Columns.GridColumn colDueDate;
        private DevExpress.XtraGrid.Columns.GridColumn colRepaired;
        private DevExpress.XtraGrid.Columns.GridColumn colCustNotified;
        private DevExpress.XtraGrid.Columns.GridColumn colClientNotified;
        private DevExpress.XtraGrid.Columns.GridColumn colPickedUp;
        private DevExpress.XtraGrid.Columns.GridColumn colInvoiceRaised;
        private DevExpress.XtraGrid.Columns.GridColumn colJobCompleted;
        private DevExpress.XtraGrid.Columns.GridColumn colCause;
        private DevExpress.XtraGrid.Columns.GridColumn colTakenBy;
        private DevExpress.XtraGrid.Columns.GridColumn colAllocatedTo;
        private DevExpress.XtraGrid.Columns.GridColumn colTech2;
        private DevExpress.XtraGrid.Columns.GridColumn colSupervisor;
        private DevExpress.XtraGrid.Columns.GridColumn colCharge;
        private DevExpress.XtraGrid.Columns.GridColumn colSLAJob;
        private DevExpress.XtraGrid.Columns.GridColumn colSchedMaintJob;
        private DevExpress.XtraGrid.Columns.GridColumn colFTF;
        private DevExpress.XtraGrid.Columns.GridColumn colCustomerSatisfaction;
        private DevExpress.XtraGrid.Columns.GridColumn colUpdateUser;
        private DevExpress.XtraGrid.Columns.GridColumn colUpdated;
        /// <summary>
        /// The misspelling matches the FieldName bound to the Job property. Renaming one without
        /// the other leaves the column empty.
        /// </summary>
        private DevExpress.XtraGrid.Columns.GridColumn colLongtitude;
        private DevExpress.XtraGrid.Columns.GridColumn colLatitude;
        public DevExpress.XtraBars.BarManager barManager;
        public System.Windows.Forms.BindingSource bsJobs;
        /// <summary>
        /// Hosts gvwJobs as MainView. GetLayout restores layouts into that view, and
        /// printableComponentLink prints this control.
        /// </summary>
        public DevExpress.XtraGrid.GridControl xdgJobs;
        private DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit chkAllJobs;
        private DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit chkRefreshReturn;
        public DevExpress.XtraBars.Bar bar1;
        /// <summary>
        /// Its edit value is a layout ID, because barFilterMgr, its editor, uses ID as the value
        /// and LayoutName as the text.
        /// </summary>
        public DevExpress.XtraBars.BarEditItem barLayout;
        /// <summary>
        /// Its edit value is read with Convert.ToBoolean, so null counts as off and leaves only the
        /// jobs with a status below 300.
        /// </summary>
        public DevExpress.XtraBars.BarEditItem barAllJobs;
        /// <summary>
        /// Read when each job editor closes, to decide whether RefreshData runs.
        /// </summary>
        public DevExpress.XtraBars.BarEditItem barReturnRefresh;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCustomers;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEquipment;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupJobTypes;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupJobStatuses;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEmployees;
        public System.Windows.Forms.BindingSource bsLayouts;
        public System.Windows.Forms.BindingSource bsStatus;
        public System.Windows.Forms.BindingSource bsCustomers;
        public System.Windows.Forms.BindingSource bsEquipment;
        public System.Windows.Forms.BindingSource bsJobType;
        public System.Windows.Forms.BindingSource bsResponse;
        public System.Windows.Forms.BindingSource bsEmployees;
        /// <summary>
        /// Besides the drop-down, it has a Glyph button captioned Save. barFilterMgr_ButtonClick
        /// reacts only to that button.
        /// </summary>
        public DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit barFilterMgr;
        public System.Windows.Forms.BindingSource bsClients;
        public System.Windows.Forms.BindingSource bsCauses;
        private DevExpress.XtraBars.BarButtonItem btnClose;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupResponses;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCauses;
        public System.Windows.Forms.BindingSource bsLocation;
        public System.Windows.Forms.BindingSource bsDepartments;
        public System.Windows.Forms.BindingSource bsSatisfactions;
        public System.Windows.Forms.BindingSource bsCharges;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupLocations;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDepartments;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupChargeTypes;
        private DevExpress.XtraGrid.Columns.GridColumn colRequestedBy;
        private DevExpress.XtraPrinting.PrintingSystem printingSystem;
        private DevExpress.XtraPrinting.PrintableComponentLink printableComponentLink;
        /// <summary>
        /// Hidden by default. It reads the same SerialNum field as colSerialNum but shows it
        /// through repositoryItemGridLookUpEdit1 against bsAssetTypes.
        /// </summary>
        private DevExpress.XtraGrid.Columns.GridColumn colAssetType;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupAssetTypes;
        public System.Windows.Forms.BindingSource bsAssetTypes;
        private DevExpress.XtraGrid.Columns.GridColumn colJobCategory;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCategories;
        public System.Windows.Forms.BindingSource bsJobCategories;
        private DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit memoDescription;
        /// <summary>
        /// Uses bsJobs as its lookup source, so a parent job shows its JobNum only if that parent
        /// is among the loaded jobs.
        /// </summary>
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupParents;
        private DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit repositoryItemGridLookUpEdit1;
        private DevExpress.XtraGrid.Views.Grid.GridView repositoryItemGridLookUpEdit1View;
        /// <summary>
        /// Captioned Scheduled but bound to the JobBookmark field.
        /// </summary>
        private DevExpress.XtraGrid.Columns.GridColumn colScheduled;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            // components owns the bar manager, binding sources and printing objects created with
            // it, so disposing it releases them together.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            // The base call disposes the child controls, including the grid and the bar dock
            // controls.
            base.Dispose(disposing);
        }

        /// <summary>
        /// Required method for Designer support.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ucBrowseJobs));
            DevExpress.Utils.SuperToolTip superToolTip1 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem1 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem1 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip2 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem2 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem2 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip3 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem3 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem3 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip4 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem4 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem4 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem1 = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem5 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.SerializableAppearanceObject serializableAppearanceObject1 = new DevExpress.Utils.SerializableAppearanceObject();
            DevExpress.Utils.SuperToolTip superToolTip5 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem6 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem5 = new DevExpress.Utils.ToolTipItem();
            this.barManager = new DevExpress.XtraBars.BarManager(this.components);
            this.bar1 = new DevExpress.XtraBars.Bar();
            this.btnRefresh = new DevExpress.XtraBars.BarButtonItem();
            this.btnNew = new DevExpress.XtraBars.BarButtonItem();
            this.btnDelete = new DevExpress.XtraBars.BarButtonItem();
            this.btnPrint = new DevExpress.XtraBars.BarButtonItem();
            this.barLayout = new DevExpress.XtraBars.BarEditItem();
            this.barFilterMgr = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsLayouts = new System.Windows.Forms.BindingSource(this.components);
            this.barAllJobs = new DevExpress.XtraBars.BarEditItem();
            this.chkAllJobs = new DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit();
            this.barReturnRefresh = new DevExpress.XtraBars.BarEditItem();
            this.chkRefreshReturn = new DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit();
            this.btnClose = new DevExpress.XtraBars.BarButtonItem();
            this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            this.xdgJobs = new DevExpress.XtraGrid.GridControl();
            this.bsJobs = new System.Windows.Forms.BindingSource(this.components);
            this.gvwJobs = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colJobNum = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colParentJob = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupParents = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colQuoteNum = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCustomerID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupCustomers = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsCustomers = new System.Windows.Forms.BindingSource(this.components);
            this.colCustJobNum = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCustContactID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colClientID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colClientJobNum = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colClientContactID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colAssetType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.repositoryItemGridLookUpEdit1 = new DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit();
            this.bsAssetTypes = new System.Windows.Forms.BindingSource(this.components);
            this.repositoryItemGridLookUpEdit1View = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colSerialNum = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupEquipment = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsEquipment = new System.Windows.Forms.BindingSource(this.components);
            this.colDescrip = new DevExpress.XtraGrid.Columns.GridColumn();
            this.memoDescription = new DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit();
            this.colJobType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupJobTypes = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsJobType = new System.Windows.Forms.BindingSource(this.components);
            this.colJobCategory = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupCategories = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsJobCategories = new System.Windows.Forms.BindingSource(this.components);
            this.colJobStatus = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupJobStatuses = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsStatus = new System.Windows.Forms.BindingSource(this.components);
            this.colResponse = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupResponses = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsResponse = new System.Windows.Forms.BindingSource(this.components);
            this.colLocation = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupLocations = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsLocation = new System.Windows.Forms.BindingSource(this.components);
            this.colDepartment = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupDepartments = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsDepartments = new System.Windows.Forms.BindingSource(this.components);
            this.colSiteAddress = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSiteContact = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colJobIn = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colEquipmentIn = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colQuoted = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCustApproved = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDueDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colRepaired = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCustNotified = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colClientNotified = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colPickedUp = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colInvoiceRaised = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colJobCompleted = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCause = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupCauses = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsCauses = new System.Windows.Forms.BindingSource(this.components);
            this.colTakenBy = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupEmployees = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsEmployees = new System.Windows.Forms.BindingSource(this.components);
            this.colAllocatedTo = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colTech2 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSupervisor = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCharge = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupChargeTypes = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsCharges = new System.Windows.Forms.BindingSource(this.components);
            this.colSLAJob = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSchedMaintJob = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colFTF = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCustomerSatisfaction = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colUpdateUser = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colUpdated = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLongtitude = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLatitude = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colRequestedBy = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colScheduled = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupAssetTypes = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsClients = new System.Windows.Forms.BindingSource(this.components);
            this.bsSatisfactions = new System.Windows.Forms.BindingSource(this.components);
            this.printingSystem = new DevExpress.XtraPrinting.PrintingSystem(this.components);
            this.printableComponentLink = new DevExpress.XtraPrinting.PrintableComponentLink(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barFilterMgr)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLayouts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAllJobs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkRefreshReturn)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdgJobs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwJobs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupParents)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCustomers)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCustomers)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemGridLookUpEdit1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsAssetTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemGridLookUpEdit1View)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEquipment)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipment)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoDescription)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupJobTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobType)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCategories)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobCategories)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupJobStatuses)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStatus)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupResponses)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsResponse)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupLocations)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLocation)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDepartments)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDepartments)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCauses)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCauses)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmployees)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupChargeTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCharges)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupAssetTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsClients)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSatisfactions)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.printingSystem)).BeginInit();
            this.SuspendLayout();
            // 
            // barManager
            // 
            this.barManager.Bars.AddRange(new DevExpress.XtraBars.Bar[] {
            this.bar1});
            this.barManager.DockControls.Add(this.barDockControlTop);
            this.barManager.DockControls.Add(this.barDockControlBottom);
            this.barManager.DockControls.Add(this.barDockControlLeft);
            this.barManager.DockControls.Add(this.barDockControlRight);
            this.barManager.Form = this;
            this.barManager.Items.AddRange(new DevExpress.XtraBars.BarItem[] {
            this.btnRefresh,
            this.btnNew,
            this.btnDelete,
            this.btnPrint,
            this.barLayout,
            this.barAllJobs,
            this.barReturnRefresh,
            this.btnClose});
            this.barManager.MaxItemId = 10;
            this.barManager.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.barFilterMgr,
            this.chkAllJobs,
            this.chkRefreshReturn});
            // 
            // bar1
            // 
            this.bar1.BarName = "Tools";
            this.bar1.DockCol = 0;
            this.bar1.DockRow = 0;
            this.bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
            this.bar1.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.btnRefresh),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnNew),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnDelete),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnPrint),
            new DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, this.barLayout, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
            new DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, this.barAllJobs, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
            new DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, this.barReturnRefresh, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnClose)});
            this.bar1.OptionsBar.AllowQuickCustomization = false;
            this.bar1.OptionsBar.DisableCustomization = true;
            this.bar1.OptionsBar.DrawDragBorder = false;
            this.bar1.OptionsBar.RotateWhenVertical = false;
            this.bar1.OptionsBar.UseWholeRow = true;
            this.bar1.Text = "Tools";
            // 
            // btnRefresh
            // 
            this.btnRefresh.Caption = "Refresh";
            this.btnRefresh.Glyph = ((System.Drawing.Image)(resources.GetObject("btnRefresh.Glyph")));
            this.btnRefresh.Id = 0;
            this.btnRefresh.LargeGlyph = ((System.Drawing.Image)(resources.GetObject("btnRefresh.LargeGlyph")));
            this.btnRefresh.Name = "btnRefresh";
            toolTipTitleItem1.Text = "Refresh";
            toolTipItem1.LeftIndent = 6;
            toolTipItem1.Text = "Refresh the data in the grid.";
            superToolTip1.Items.Add(toolTipTitleItem1);
            superToolTip1.Items.Add(toolTipItem1);
            this.btnRefresh.SuperTip = superToolTip1;
            this.btnRefresh.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnRefresh_ItemClick);
            // 
            // btnNew
            // 
            this.btnNew.Caption = "New";
            this.btnNew.Glyph = ((System.Drawing.Image)(resources.GetObject("btnNew.Glyph")));
            this.btnNew.Id = 1;
            this.btnNew.LargeGlyph = ((System.Drawing.Image)(resources.GetObject("btnNew.LargeGlyph")));
            this.btnNew.Name = "btnNew";
            toolTipTitleItem2.Text = "Add";
            toolTipItem2.LeftIndent = 6;
            toolTipItem2.Text = "Add a new job.";
            superToolTip2.Items.Add(toolTipTitleItem2);
            superToolTip2.Items.Add(toolTipItem2);
            this.btnNew.SuperTip = superToolTip2;
            this.btnNew.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnNew_ItemClick);
            // 
            // btnDelete
            // 
            this.btnDelete.Caption = "Delete";
            this.btnDelete.Glyph = ((System.Drawing.Image)(resources.GetObject("btnDelete.Glyph")));
            this.btnDelete.Id = 2;
            this.btnDelete.LargeGlyph = ((System.Drawing.Image)(resources.GetObject("btnDelete.LargeGlyph")));
            this.btnDelete.Name = "btnDelete";
            toolTipTitleItem3.Text = "Delete";
            toolTipItem3.LeftIndent = 6;
            toolTipItem3.Text = "Delete the currently highlighted row.";
            superToolTip3.Items.Add(toolTipTitleItem3);
            superToolTip3.Items.Add(toolTipItem3);
            this.btnDelete.SuperTip = superToolTip3;
            this.btnDelete.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnDelete_ItemClick);
            // 
            // btnPrint
            // 
            this.btnPrint.Caption = "Print";
            this.btnPrint.Glyph = ((System.Drawing.Image)(resources.GetObject("btnPrint.Glyph")));
            this.btnPrint.Id = 4;
            this.btnPrint.LargeGlyph = ((System.Drawing.Image)(resources.GetObject("btnPrint.LargeGlyph")));
            this.btnPrint.Name = "btnPrint";
            toolTipTitleItem4.Text = "Print";
            toolTipItem4.LeftIndent = 6;
            toolTipItem4.Text = "Print the contents of the grid.";
            toolTipTitleItem5.LeftIndent = 6;
            toolTipTitleItem5.Text = "Includes any active filter and/or layout";
            superToolTip4.Items.Add(toolTipTitleItem4);
            superToolTip4.Items.Add(toolTipItem4);
            superToolTip4.Items.Add(toolTipSeparatorItem1);
            superToolTip4.Items.Add(toolTipTitleItem5);
            this.btnPrint.SuperTip = superToolTip4;
            this.btnPrint.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnPrint_ItemClick);
            // 
            // barLayout
            // 
            this.barLayout.Caption = "Filter Manager";
            this.barLayout.Edit = this.barFilterMgr;
            this.barLayout.Id = 5;
            this.barLayout.Name = "barLayout";
            this.barLayout.Width = 198;
            this.barLayout.EditValueChanged += new System.EventHandler(this.barLayout_EditValueChanged);
            // 
            // barFilterMgr
            // 
            this.barFilterMgr.AutoHeight = false;
            this.barFilterMgr.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo),
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Save", -1, true, true, false, DevExpress.XtraEditors.ImageLocation.MiddleLeft, ((System.Drawing.Image)(resources.GetObject("barFilterMgr.Buttons"))), new DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), serializableAppearanceObject1, "Save the currently set filter conditions, sort order, and column positions", null, null, true)});
            this.barFilterMgr.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("LayoutName", "Layout Name", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("XMLFile", "XML File", 48, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("EmpID", "Emp ID", 44, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("LayoutType", "Layout Type", 70, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Near)});
            this.barFilterMgr.DataSource = this.bsLayouts;
            this.barFilterMgr.DisplayMember = "LayoutName";
            this.barFilterMgr.DropDownRows = 20;
            this.barFilterMgr.Name = "barFilterMgr";
            this.barFilterMgr.NullText = "";
            this.barFilterMgr.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.barFilterMgr.ValueMember = "ID";
            this.barFilterMgr.ButtonClick += new DevExpress.XtraEditors.Controls.ButtonPressedEventHandler(this.barFilterMgr_ButtonClick);
            // 
            // bsLayouts
            // 
            this.bsLayouts.DataSource = typeof(NorlaVio.BusinessEntities.Layout);
            // 
            // barAllJobs
            // 
            this.barAllJobs.Caption = "All Jobs";
            this.barAllJobs.Edit = this.chkAllJobs;
            this.barAllJobs.Id = 6;
            this.barAllJobs.Name = "barAllJobs";
            this.barAllJobs.Width = 25;
            this.barAllJobs.EditValueChanged += new System.EventHandler(this.barAllJobs_EditValueChanged);
            // 
            // chkAllJobs
            // 
            this.chkAllJobs.AutoHeight = false;
            this.chkAllJobs.Caption = "Check";
            this.chkAllJobs.Name = "chkAllJobs";
            this.chkAllJobs.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Inactive;
            // 
            // barReturnRefresh
            // 
            this.barReturnRefresh.Caption = "Refresh on Return";
            this.barReturnRefresh.Edit = this.chkRefreshReturn;
            this.barReturnRefresh.Id = 7;
            this.barReturnRefresh.Name = "barReturnRefresh";
            this.barReturnRefresh.Width = 25;
            this.barReturnRefresh.EditValueChanged += new System.EventHandler(this.barReturnRefresh_EditValueChanged);
            // 
            // chkRefreshReturn
            // 
            this.chkRefreshReturn.AutoHeight = false;
            this.chkRefreshReturn.Caption = "Check";
            this.chkRefreshReturn.Name = "chkRefreshReturn";
            this.chkRefreshReturn.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Inactive;
            // 
            // btnClose
            // 
            this.btnClose.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right;
            this.btnClose.Caption = "Close";
            this.btnClose.Glyph = ((System.Drawing.Image)(resources.GetObject("btnClose.Glyph")));
            this.btnClose.Id = 9;
            this.btnClose.Name = "btnClose";
            toolTipTitleItem6.Text = "Close";
            toolTipItem5.LeftIndent = 6;
            toolTipItem5.Text = "Close this form.";
            superToolTip5.Items.Add(toolTipTitleItem6);
            superToolTip5.Items.Add(toolTipItem5);
            this.btnClose.SuperTip = superToolTip5;
            this.btnClose.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnClose_ItemClick);
            // 
            // barDockControlTop
            // 
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
            this.barDockControlTop.Location = new System.Drawing.Point(0, 0);
            this.barDockControlTop.Size = new System.Drawing.Size(831, 42);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControlBottom.Location = new System.Drawing.Point(0, 500);
            this.barDockControlBottom.Size = new System.Drawing.Size(831, 0);
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControlLeft.Location = new System.Drawing.Point(0, 42);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 458);
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            this.barDockControlRight.Location = new System.Drawing.Point(831, 42);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 458);
            // 
            // xdgJobs
            // 
            this.xdgJobs.DataSource = this.bsJobs;
            this.xdgJobs.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdgJobs.Location = new System.Drawing.Point(0, 42);
            this.xdgJobs.MainView = this.gvwJobs;
            this.xdgJobs.MenuManager = this.barManager;
            this.xdgJobs.Name = "xdgJobs";
            this.xdgJobs.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupCustomers,
            this.lupEquipment,
            this.lupJobTypes,
            this.lupJobStatuses,
            this.lupEmployees,
            this.lupCauses,
            this.lupResponses,
            this.lupLocations,
            this.lupDepartments,
            this.lupChargeTypes,
            this.lupCategories,
            this.lupAssetTypes,
            this.memoDescription,
            this.lupParents,
            this.repositoryItemGridLookUpEdit1});
            this.xdgJobs.Size = new System.Drawing.Size(831, 458);
            this.xdgJobs.TabIndex = 4;
            this.xdgJobs.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwJobs});
            this.xdgJobs.DoubleClick += new System.EventHandler(this.gvwJobs_DoubleClick);
            // 
            // bsJobs
            // 
            this.bsJobs.DataSource = typeof(NorlaVio.BusinessEntities.Job);
            // 
            // gvwJobs
            // 
            this.gvwJobs.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwJobs.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(163, 208, 159);
            this.gvwJobs.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwJobs.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Gray;
            this.gvwJobs.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvwJobs.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvwJobs.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvwJobs.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(163, 208, 159);
            this.gvwJobs.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(187, 220, 184);
            this.gvwJobs.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(163, 208, 159);
            this.gvwJobs.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Blue;
            this.gvwJobs.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvwJobs.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvwJobs.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvwJobs.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(255, 250, 160);
            this.gvwJobs.Appearance.Empty.Options.UseBackColor = true;
            this.gvwJobs.Appearance.EvenRow.BackColor = System.Drawing.Color.Khaki;
            this.gvwJobs.Appearance.EvenRow.BackColor2 = System.Drawing.Color.GhostWhite;
            this.gvwJobs.Appearance.EvenRow.Font = new System.Drawing.Font("Times New Roman", 9F, System.Drawing.FontStyle.Bold);
            this.gvwJobs.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
            this.gvwJobs.Appearance.EvenRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvwJobs.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvwJobs.Appearance.EvenRow.Options.UseFont = true;
            this.gvwJobs.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvwJobs.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(212, 208, 200);
            this.gvwJobs.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(106, 199, 147);
            this.gvwJobs.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(212, 208, 200);
            this.gvwJobs.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black;
            this.gvwJobs.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvwJobs.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvwJobs.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvwJobs.Appearance.FilterCloseButton.Options.UseForeColor = true;
            this.gvwJobs.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(16, 109, 57);
            this.gvwJobs.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.FromArgb(212, 208, 200);
            this.gvwJobs.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White;
            this.gvwJobs.Appearance.FilterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvwJobs.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvwJobs.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvwJobs.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(32, 135, 100);
            this.gvwJobs.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvwJobs.Appearance.FocusedRow.BackColor = System.Drawing.Color.SeaGreen;
            this.gvwJobs.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.FromArgb(146, 239, 187);
            this.gvwJobs.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
            this.gvwJobs.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvwJobs.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvwJobs.Appearance.FocusedRow.Options.UseTextOptions = true;
            this.gvwJobs.Appearance.FocusedRow.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvwJobs.Appearance.FooterPanel.BackColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwJobs.Appearance.FooterPanel.BorderColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwJobs.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwJobs.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvwJobs.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvwJobs.Appearance.FooterPanel.Options.UseForeColor = true;
            this.gvwJobs.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(112, 215, 180);
            this.gvwJobs.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(112, 215, 180);
            this.gvwJobs.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black;
            this.gvwJobs.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvwJobs.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvwJobs.Appearance.GroupButton.Options.UseForeColor = true;
            this.gvwJobs.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(153, 198, 149);
            this.gvwJobs.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(153, 198, 149);
            this.gvwJobs.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
            this.gvwJobs.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvwJobs.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvwJobs.Appearance.GroupFooter.Options.UseForeColor = true;
            this.gvwJobs.Appearance.GroupPanel.BackColor = System.Drawing.Color.SeaGreen;
            this.gvwJobs.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White;
            this.gvwJobs.Appearance.GroupPanel.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.gvwJobs.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64);
            this.gvwJobs.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvwJobs.Appearance.GroupPanel.Options.UseFont = true;
            this.gvwJobs.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvwJobs.Appearance.GroupRow.BackColor = System.Drawing.Color.MediumAquamarine;
            this.gvwJobs.Appearance.GroupRow.Font = new System.Drawing.Font("Times New Roman", 9F);
            this.gvwJobs.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black;
            this.gvwJobs.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvwJobs.Appearance.GroupRow.Options.UseFont = true;
            this.gvwJobs.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvwJobs.Appearance.GroupRow.Options.UseTextOptions = true;
            this.gvwJobs.Appearance.GroupRow.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvwJobs.Appearance.HeaderPanel.BackColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwJobs.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwJobs.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwJobs.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvwJobs.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvwJobs.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvwJobs.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwJobs.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvwJobs.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvwJobs.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.Gray;
            this.gvwJobs.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(212, 208, 200);
            this.gvwJobs.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvwJobs.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvwJobs.Appearance.HorzLine.BackColor = System.Drawing.Color.Gray;
            this.gvwJobs.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvwJobs.Appearance.OddRow.BackColor = System.Drawing.Color.Wheat;
            this.gvwJobs.Appearance.OddRow.BackColor2 = System.Drawing.Color.White;
            this.gvwJobs.Appearance.OddRow.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Italic);
            this.gvwJobs.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
            this.gvwJobs.Appearance.OddRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal;
            this.gvwJobs.Appearance.OddRow.Options.UseBackColor = true;
            this.gvwJobs.Appearance.OddRow.Options.UseFont = true;
            this.gvwJobs.Appearance.OddRow.Options.UseForeColor = true;
            this.gvwJobs.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(255, 255, 200);
            this.gvwJobs.Appearance.Preview.BackColor2 = System.Drawing.Color.White;
            this.gvwJobs.Appearance.Preview.ForeColor = System.Drawing.Color.DarkGreen;
            this.gvwJobs.Appearance.Preview.Options.UseBackColor = true;
            this.gvwJobs.Appearance.Preview.Options.UseForeColor = true;
            this.gvwJobs.Appearance.Row.BackColor = System.Drawing.Color.White;
            this.gvwJobs.Appearance.Row.ForeColor = System.Drawing.Color.Black;
            this.gvwJobs.Appearance.Row.Options.UseBackColor = true;
            this.gvwJobs.Appearance.Row.Options.UseForeColor = true;
            this.gvwJobs.Appearance.Row.Options.UseTextOptions = true;
            this.gvwJobs.Appearance.Row.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvwJobs.Appearance.RowSeparator.BackColor = System.Drawing.Color.White;
            this.gvwJobs.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.FromArgb(255, 250, 160);
            this.gvwJobs.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvwJobs.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(56, 149, 97);
            this.gvwJobs.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
            this.gvwJobs.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvwJobs.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvwJobs.Appearance.SelectedRow.Options.UseTextOptions = true;
            this.gvwJobs.Appearance.SelectedRow.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvwJobs.Appearance.VertLine.BackColor = System.Drawing.Color.Gray;
            this.gvwJobs.Appearance.VertLine.Options.UseBackColor = true;
            this.gvwJobs.AppearancePrint.EvenRow.Options.UseTextOptions = true;
            this.gvwJobs.AppearancePrint.EvenRow.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvwJobs.AppearancePrint.OddRow.Options.UseTextOptions = true;
            this.gvwJobs.AppearancePrint.OddRow.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvwJobs.AppearancePrint.Row.Options.UseTextOptions = true;
            this.gvwJobs.AppearancePrint.Row.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvwJobs.ColumnPanelRowHeight = 35;
            this.gvwJobs.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID,
            this.colJobNum,
            this.colParentJob,
            this.colQuoteNum,
            this.colCustomerID,
            this.colCustJobNum,
            this.colCustContactID,
            this.colClientID,
            this.colClientJobNum,
            this.colClientContactID,
            this.colAssetType,
            this.colSerialNum,
            this.colDescrip,
            this.colJobType,
            this.colJobCategory,
            this.colJobStatus,
            this.colResponse,
            this.colLocation,
            this.colDepartment,
            this.colSiteAddress,
            this.colSiteContact,
            this.colJobIn,
            this.colEquipmentIn,
            this.colQuoted,
            this.colCustApproved,
            this.colDueDate,
            this.colRepaired,
            this.colCustNotified,
            this.colClientNotified,
            this.colPickedUp,
            this.colInvoiceRaised,
            this.colJobCompleted,
            this.colCause,
            this.colTakenBy,
            this.colAllocatedTo,
            this.colTech2,
            this.colSupervisor,
            this.colCharge,
            this.colSLAJob,
            this.colSchedMaintJob,
            this.colFTF,
            this.colCustomerSatisfaction,
            this.colUpdateUser,
            this.colUpdated,
            this.colLongtitude,
            this.colLatitude,
            this.colRequestedBy,
            this.colScheduled});
            this.gvwJobs.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvwJobs.GridControl = this.xdgJobs;
            this.gvwJobs.GroupFormat = "[#image]{1} {2}";
            this.gvwJobs.GroupSummary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "JobNum", null, ""),
            new DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "JobType", null, ""),
            new DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "JobCategory", this.colJobCategory, ""),
            new DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "JobStatus", null, ""),
            new DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "CustomerID", null, ""),
            new DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "AllocatedTo", null, "")});
            this.gvwJobs.Name = "gvwJobs";
            this.gvwJobs.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvwJobs.OptionsBehavior.Editable = false;
            this.gvwJobs.OptionsFilter.UseNewCustomFilterDialog = true;
            this.gvwJobs.OptionsLayout.Columns.StoreAllOptions = true;
            this.gvwJobs.OptionsLayout.Columns.StoreAppearance = true;
            this.gvwJobs.OptionsLayout.StoreAllOptions = true;
            this.gvwJobs.OptionsLayout.StoreAppearance = true;
            this.gvwJobs.OptionsPrint.EnableAppearanceEvenRow = true;
            this.gvwJobs.OptionsPrint.EnableAppearanceOddRow = true;
            this.gvwJobs.OptionsPrint.PrintFilterInfo = true;
            this.gvwJobs.OptionsView.ColumnAutoWidth = false;
            this.gvwJobs.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwJobs.OptionsView.EnableAppearanceOddRow = true;
            this.gvwJobs.OptionsView.RowAutoHeight = true;
            this.gvwJobs.OptionsView.ShowFooter = true;
            this.gvwJobs.CustomFilterDialog += new DevExpress.XtraGrid.Views.Grid.CustomFilterDialogEventHandler(this.gvwJobs_CustomFilterDialog);
            this.gvwJobs.KeyDown += new System.Windows.Forms.KeyEventHandler(this.gvwJobs_KeyDown);
            // 
            // colID
            // 
            this.colID.FieldName = "ID";
            this.colID.Name = "colID";
            // 
            // colJobNum
            // 
            this.colJobNum.FieldName = "JobNum";
            this.colJobNum.Name = "colJobNum";
            this.colJobNum.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colJobNum.Visible = true;
            this.colJobNum.VisibleIndex = 0;
            // 
            // colParentJob
            // 
            this.colParentJob.ColumnEdit = this.lupParents;
            this.colParentJob.FieldName = "ParentJob";
            this.colParentJob.Name = "colParentJob";
            this.colParentJob.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colParentJob.Visible = true;
            this.colParentJob.VisibleIndex = 1;
            // 
            // lupParents
            // 
            this.lupParents.AutoHeight = false;
            this.lupParents.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupParents.DataSource = this.bsJobs;
            this.lupParents.DisplayMember = "JobNum";
            this.lupParents.Name = "lupParents";
            this.lupParents.NullText = "";
            this.lupParents.ValueMember = "ID";
            // 
            // colQuoteNum
            // 
            this.colQuoteNum.FieldName = "QuoteNum";
            this.colQuoteNum.Name = "colQuoteNum";
            this.colQuoteNum.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colQuoteNum.Visible = true;
            this.colQuoteNum.VisibleIndex = 19;
            // 
            // colCustomerID
            // 
            this.colCustomerID.Caption = "Customer";
            this.colCustomerID.ColumnEdit = this.lupCustomers;
            this.colCustomerID.FieldName = "CustomerID";
            this.colCustomerID.Name = "colCustomerID";
            this.colCustomerID.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colCustomerID.Visible = true;
            this.colCustomerID.VisibleIndex = 15;
            this.colCustomerID.Width = 149;
            // 
            // lupCustomers
            // 
            this.lupCustomers.AutoHeight = false;
            this.lupCustomers.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupCustomers.DataSource = this.bsCustomers;
            this.lupCustomers.DisplayMember = "MainName";
            this.lupCustomers.DropDownRows = 20;
            this.lupCustomers.Name = "lupCustomers";
            this.lupCustomers.NullText = "";
            this.lupCustomers.ValueMember = "ID";
            // 
            // bsCustomers
            // 
            this.bsCustomers.DataSource = typeof(NorlaVio.BusinessEntities.Customer);
            // 
            // colCustJobNum
            // 
            this.colCustJobNum.FieldName = "CustJobNum";
            this.colCustJobNum.Name = "colCustJobNum";
            this.colCustJobNum.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colCustJobNum.Visible = true;
            this.colCustJobNum.VisibleIndex = 16;
            // 
            // colCustContactID
            // 
            this.colCustContactID.FieldName = "CustContactID";
            this.colCustContactID.Name = "colCustContactID";
            this.colCustContactID.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colCustContactID.Visible = true;
            this.colCustContactID.VisibleIndex = 42;
            // 
            // colClientID
            // 
            this.colClientID.Caption = "Client";
            this.colClientID.ColumnEdit = this.lupCustomers;
            this.colClientID.FieldName = "ClientID";
            this.colClientID.Name = "colClientID";
            this.colClientID.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colClientID.Visible = true;
            this.colClientID.VisibleIndex = 17;
            this.colClientID.Width = 149;
            // 
            // colClientJobNum
            // 
            this.colClientJobNum.FieldName = "ClientJobNum";
            this.colClientJobNum.Name = "colClientJobNum";
            this.colClientJobNum.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colClientJobNum.Visible = true;
            this.colClientJobNum.VisibleIndex = 18;
            // 
            // colClientContactID
            // 
            this.colClientContactID.FieldName = "ClientContactID";
            this.colClientContactID.Name = "colClientContactID";
            this.colClientContactID.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colClientContactID.Visible = true;
            this.colClientContactID.VisibleIndex = 43;
            // 
            // colAssetType
            // 
            this.colAssetType.Caption = "Asset Type";
            this.colAssetType.ColumnEdit = this.repositoryItemGridLookUpEdit1;
            this.colAssetType.FieldName = "SerialNum";
            this.colAssetType.Name = "colAssetType";
            // 
            // repositoryItemGridLookUpEdit1
            // 
            this.repositoryItemGridLookUpEdit1.AutoHeight = false;
            this.repositoryItemGridLookUpEdit1.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemGridLookUpEdit1.DataSource = this.bsAssetTypes;
            this.repositoryItemGridLookUpEdit1.DisplayMember = "Description";
            this.repositoryItemGridLookUpEdit1.Name = "repositoryItemGridLookUpEdit1";
            this.repositoryItemGridLookUpEdit1.NullText = "";
            this.repositoryItemGridLookUpEdit1.ValueMember = "ID";
            this.repositoryItemGridLookUpEdit1.View = this.repositoryItemGridLookUpEdit1View;
            // 
            // bsAssetTypes
            // 
            this.bsAssetTypes.DataSource = typeof(NorlaVio.BusinessEntities.EquipmentType);
            // 
            // repositoryItemGridLookUpEdit1View
            // 
            this.repositoryItemGridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.repositoryItemGridLookUpEdit1View.Name = "repositoryItemGridLookUpEdit1View";
            this.repositoryItemGridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = false;
            this.repositoryItemGridLookUpEdit1View.OptionsView.ShowGroupPanel = false;
            // 
            // colSerialNum
            // 
            this.colSerialNum.Caption = "Asset";
            this.colSerialNum.ColumnEdit = this.lupEquipment;
            this.colSerialNum.FieldName = "SerialNum";
            this.colSerialNum.Name = "colSerialNum";
            this.colSerialNum.Visible = true;
            this.colSerialNum.VisibleIndex = 6;
            this.colSerialNum.Width = 164;
            // 
            // lupEquipment
            // 
            this.lupEquipment.AutoHeight = false;
            this.lupEquipment.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupEquipment.DataSource = this.bsEquipment;
            this.lupEquipment.DisplayMember = "PlantID";
            this.lupEquipment.DropDownRows = 20;
            this.lupEquipment.Name = "lupEquipment";
            this.lupEquipment.NullText = "";
            this.lupEquipment.ValueMember = "ID";
            // 
            // bsEquipment
            // 
            this.bsEquipment.DataSource = typeof(NorlaVio.BusinessEntities.Equipment);
            // 
            // colDescrip
            // 
            this.colDescrip.AppearanceCell.Options.UseTextOptions = true;
            this.colDescrip.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.colDescrip.ColumnEdit = this.memoDescription;
            this.colDescrip.FieldName = "Descrip";
            this.colDescrip.Name = "colDescrip";
            this.colDescrip.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colDescrip.Visible = true;
            this.colDescrip.VisibleIndex = 2;
            this.colDescrip.Width = 182;
            // 
            // memoDescription
            // 
            this.memoDescription.Appearance.Options.UseTextOptions = true;
            this.memoDescription.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.memoDescription.AppearanceFocused.Options.UseTextOptions = true;
            this.memoDescription.AppearanceFocused.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.memoDescription.AppearanceReadOnly.Options.UseTextOptions = true;
            this.memoDescription.AppearanceReadOnly.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.memoDescription.Name = "memoDescription";
            // 
            // colJobType
            // 
            this.colJobType.ColumnEdit = this.lupJobTypes;
            this.colJobType.FieldName = "JobType";
            this.colJobType.Name = "colJobType";
            this.colJobType.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colJobType.Visible = true;
            this.colJobType.VisibleIndex = 3;
            // 
            // lupJobTypes
            // 
            this.lupJobTypes.AutoHeight = false;
            this.lupJobTypes.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupJobTypes.DataSource = this.bsJobType;
            this.lupJobTypes.DisplayMember = "Description";
            this.lupJobTypes.DropDownRows = 10;
            this.lupJobTypes.Name = "lupJobTypes";
            this.lupJobTypes.NullText = "";
            this.lupJobTypes.ValueMember = "ID";
            // 
            // bsJobType
            // 
            this.bsJobType.DataSource = typeof(NorlaVio.BusinessEntities.JobType);
            // 
            // colJobCategory
            // 
            this.colJobCategory.Caption = "Job Category";
            this.colJobCategory.ColumnEdit = this.lupCategories;
            this.colJobCategory.FieldName = "JobCategory";
            this.colJobCategory.Name = "colJobCategory";
            this.colJobCategory.Visible = true;
            this.colJobCategory.VisibleIndex = 4;
            // 
            // lupCategories
            // 
            this.lupCategories.AutoHeight = false;
            this.lupCategories.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupCategories.DataSource = this.bsJobCategories;
            this.lupCategories.DisplayMember = "Description";
            this.lupCategories.Name = "lupCategories";
            this.lupCategories.NullText = "";
            this.lupCategories.ValueMember = "ID";
            // 
            // bsJobCategories
            // 
            this.bsJobCategories.DataSource = typeof(NorlaVio.BusinessEntities.JobCategory);
            // 
            // colJobStatus
            // 
            this.colJobStatus.ColumnEdit = this.lupJobStatuses;
            this.colJobStatus.FieldName = "JobStatus";
            this.colJobStatus.Name = "colJobStatus";
            this.colJobStatus.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colJobStatus.Visible = true;
            this.colJobStatus.VisibleIndex = 5;
            // 
            // lupJobStatuses
            // 
            this.lupJobStatuses.AutoHeight = false;
            this.lupJobStatuses.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupJobStatuses.DataSource = this.bsStatus;
            this.lupJobStatuses.DisplayMember = "JobStatus";
            this.lupJobStatuses.DropDownRows = 20;
            this.lupJobStatuses.Name = "lupJobStatuses";
            this.lupJobStatuses.NullText = "";
            this.lupJobStatuses.ValueMember = "ID";
            // 
            // bsStatus
            // 
            this.bsStatus.DataSource = typeof(NorlaVio.BusinessEntities.JobStatuses);
            // 
            // colResponse
            // 
            this.colResponse.ColumnEdit = this.lupResponses;
            this.colResponse.FieldName = "Response";
            this.colResponse.Name = "colResponse";
            this.colResponse.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colResponse.Visible = true;
            this.colResponse.VisibleIndex = 7;
            // 
            // lupResponses
            // 
            this.lupResponses.AutoHeight = false;
            this.lupResponses.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupResponses.DataSource = this.bsResponse;
            this.lupResponses.DisplayMember = "ResponseName";
            this.lupResponses.DropDownRows = 10;
            this.lupResponses.Name = "lupResponses";
            this.lupResponses.NullText = "";
            this.lupResponses.ValueMember = "ID";
            // 
            // bsResponse
            // 
            this.bsResponse.DataSource = typeof(NorlaVio.BusinessEntities.JobResponse);
            // 
            // colLocation
            // 
            this.colLocation.ColumnEdit = this.lupLocations;
            this.colLocation.FieldName = "Location";
            this.colLocation.Name = "colLocation";
            this.colLocation.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colLocation.Visible = true;
            this.colLocation.VisibleIndex = 20;
            // 
            // lupLocations
            // 
            this.lupLocations.AutoHeight = false;
            this.lupLocations.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupLocations.DataSource = this.bsLocation;
            this.lupLocations.DisplayMember = "Name";
            this.lupLocations.DropDownRows = 10;
            this.lupLocations.Name = "lupLocations";
            this.lupLocations.NullText = "";
            this.lupLocations.ValueMember = "ID";
            // 
            // bsLocation
            // 
            this.bsLocation.DataSource = typeof(NorlaVio.BusinessEntities.Location);
            // 
            // colDepartment
            // 
            this.colDepartment.ColumnEdit = this.lupDepartments;
            this.colDepartment.FieldName = "Department";
            this.colDepartment.Name = "colDepartment";
            this.colDepartment.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colDepartment.Visible = true;
            this.colDepartment.VisibleIndex = 8;
            // 
            // lupDepartments
            // 
            this.lupDepartments.AutoHeight = false;
            this.lupDepartments.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupDepartments.DataSource = this.bsDepartments;
            this.lupDepartments.DisplayMember = "Name";
            this.lupDepartments.DropDownRows = 10;
            this.lupDepartments.Name = "lupDepartments";
            this.lupDepartments.NullText = "";
            this.lupDepartments.ValueMember = "ID";
            // 
            // bsDepartments
            // 
            this.bsDepartments.DataSource = typeof(NorlaVio.BusinessEntities.Department);
            // 
            // colSiteAddress
            // 
            this.colSiteAddress.FieldName = "SiteAddress";
            this.colSiteAddress.Name = "colSiteAddress";
            this.colSiteAddress.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colSiteAddress.Visible = true;
            this.colSiteAddress.VisibleIndex = 21;
            // 
            // colSiteContact
            // 
            this.colSiteContact.FieldName = "SiteContact";
            this.colSiteContact.Name = "colSiteContact";
            this.colSiteContact.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colSiteContact.Visible = true;
            this.colSiteContact.VisibleIndex = 22;
            // 
            // colJobIn
            // 
            this.colJobIn.FieldName = "JobIn";
            this.colJobIn.Name = "colJobIn";
            this.colJobIn.Visible = true;
            this.colJobIn.VisibleIndex = 23;
            // 
            // colEquipmentIn
            // 
            this.colEquipmentIn.FieldName = "EquipmentIn";
            this.colEquipmentIn.Name = "colEquipmentIn";
            this.colEquipmentIn.Visible = true;
            this.colEquipmentIn.VisibleIndex = 24;
            // 
            // colQuoted
            // 
            this.colQuoted.FieldName = "Quoted";
            this.colQuoted.Name = "colQuoted";
            this.colQuoted.Visible = true;
            this.colQuoted.VisibleIndex = 25;
            // 
            // colCustApproved
            // 
            this.colCustApproved.FieldName = "CustApproved";
            this.colCustApproved.Name = "colCustApproved";
            this.colCustApproved.Visible = true;
            this.colCustApproved.VisibleIndex = 26;
            // 
            // colDueDate
            // 
            this.colDueDate.FieldName = "DueDate";
            this.colDueDate.Name = "colDueDate";
            this.colDueDate.OptionsFilter.ShowEmptyDateFilter = true;
            this.colDueDate.Visible = true;
            this.colDueDate.VisibleIndex = 28;
            // 
            // colRepaired
            // 
            this.colRepaired.DisplayFormat.FormatString = "d";
            this.colRepaired.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.colRepaired.FieldName = "Repaired";
            this.colRepaired.Name = "colRepaired";
            this.colRepaired.Visible = true;
            this.colRepaired.VisibleIndex = 29;
            // 
            // colCustNotified
            // 
            this.colCustNotified.FieldName = "CustNotified";
            this.colCustNotified.Name = "colCustNotified";
            this.colCustNotified.Visible = true;
            this.colCustNotified.VisibleIndex = 30;
            // 
            // colClientNotified
            // 
            this.colClientNotified.FieldName = "ClientNotified";
            this.colClientNotified.Name = "colClientNotified";
            this.colClientNotified.Visible = true;
            this.colClientNotified.VisibleIndex = 31;
            // 
            // colPickedUp
            // 
            this.colPickedUp.FieldName = "PickedUp";
            this.colPickedUp.Name = "colPickedUp";
            this.colPickedUp.Visible = true;
            this.colPickedUp.VisibleIndex = 32;
            // 
            // colInvoiceRaised
            // 
            this.colInvoiceRaised.FieldName = "InvoiceRaised";
            this.colInvoiceRaised.Name = "colInvoiceRaised";
            this.colInvoiceRaised.Visible = true;
            this.colInvoiceRaised.VisibleIndex = 33;
            // 
            // colJobCompleted
            // 
            this.colJobCompleted.FieldName = "JobCompleted";
            this.colJobCompleted.Name = "colJobCompleted";
            this.colJobCompleted.Visible = true;
            this.colJobCompleted.VisibleIndex = 34;
            // 
            // colCause
            // 
            this.colCause.ColumnEdit = this.lupCauses;
            this.colCause.FieldName = "Cause";
            this.colCause.Name = "colCause";
            this.colCause.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colCause.Visible = true;
            this.colCause.VisibleIndex = 35;
            // 
            // lupCauses
            // 
            this.lupCauses.AutoHeight = false;
            this.lupCauses.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupCauses.DataSource = this.bsCauses;
            this.lupCauses.DisplayMember = "Description";
            this.lupCauses.DropDownRows = 10;
            this.lupCauses.Name = "lupCauses";
            this.lupCauses.NullText = "";
            this.lupCauses.ValueMember = "ID";
            // 
            // bsCauses
            // 
            this.bsCauses.DataSource = typeof(NorlaVio.BusinessEntities.JobCauses);
            // 
            // colTakenBy
            // 
            this.colTakenBy.Caption = "Raised By";
            this.colTakenBy.ColumnEdit = this.lupEmployees;
            this.colTakenBy.FieldName = "TakenBy";
            this.colTakenBy.Name = "colTakenBy";
            this.colTakenBy.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colTakenBy.Visible = true;
            this.colTakenBy.VisibleIndex = 10;
            // 
            // lupEmployees
            // 
            this.lupEmployees.AutoHeight = false;
            this.lupEmployees.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupEmployees.DataSource = this.bsEmployees;
            this.lupEmployees.DisplayMember = "AKA";
            this.lupEmployees.DropDownRows = 20;
            this.lupEmployees.Name = "lupEmployees";
            this.lupEmployees.NullText = "";
            this.lupEmployees.ValueMember = "ID";
            // 
            // bsEmployees
            // 
            this.bsEmployees.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // 
            // colAllocatedTo
            // 
            this.colAllocatedTo.Caption = "1st Tech";
            this.colAllocatedTo.ColumnEdit = this.lupEmployees;
            this.colAllocatedTo.FieldName = "AllocatedTo";
            this.colAllocatedTo.Name = "colAllocatedTo";
            this.colAllocatedTo.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colAllocatedTo.Visible = true;
            this.colAllocatedTo.VisibleIndex = 11;
            // 
            // colTech2
            // 
            this.colTech2.Caption = "2nd Tech";
            this.colTech2.ColumnEdit = this.lupEmployees;
            this.colTech2.FieldName = "Tech2";
            this.colTech2.Name = "colTech2";
            this.colTech2.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colTech2.Visible = true;
            this.colTech2.VisibleIndex = 12;
            // 
            // colSupervisor
            // 
            this.colSupervisor.ColumnEdit = this.lupEmployees;
            this.colSupervisor.FieldName = "Supervisor";
            this.colSupervisor.Name = "colSupervisor";
            this.colSupervisor.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colSupervisor.Visible = true;
            this.colSupervisor.VisibleIndex = 13;
            // 
            // colCharge
            // 
            this.colCharge.ColumnEdit = this.lupChargeTypes;
            this.colCharge.FieldName = "Charge";
            this.colCharge.Name = "colCharge";
            this.colCharge.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colCharge.Visible = true;
            this.colCharge.VisibleIndex = 14;
            // 
            // lupChargeTypes
            // 
            this.lupChargeTypes.AutoHeight = false;
            this.lupChargeTypes.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupChargeTypes.DataSource = this.bsCharges;
            this.lupChargeTypes.DisplayMember = "Name";
            this.lupChargeTypes.DropDownRows = 10;
            this.lupChargeTypes.Name = "lupChargeTypes";
            this.lupChargeTypes.NullText = "";
            this.lupChargeTypes.ValueMember = "ID";
            // 
            // bsCharges
            // 
            this.bsCharges.DataSource = typeof(NorlaVio.BusinessEntities.ChargeType);
            // 
            // colSLAJob
            // 
            this.colSLAJob.FieldName = "SLAJob";
            this.colSLAJob.Name = "colSLAJob";
            this.colSLAJob.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colSLAJob.Visible = true;
            this.colSLAJob.VisibleIndex = 36;
            // 
            // colSchedMaintJob
            // 
            this.colSchedMaintJob.Caption = "Scheduled Maint.";
            this.colSchedMaintJob.FieldName = "SchedMaintJob";
            this.colSchedMaintJob.Name = "colSchedMaintJob";
            this.colSchedMaintJob.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colSchedMaintJob.Visible = true;
            this.colSchedMaintJob.VisibleIndex = 37;
            // 
            // colFTF
            // 
            this.colFTF.Caption = "F.T.F.";
            this.colFTF.FieldName = "FTF";
            this.colFTF.Name = "colFTF";
            this.colFTF.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colFTF.Visible = true;
            this.colFTF.VisibleIndex = 38;
            // 
            // colCustomerSatisfaction
            // 
            this.colCustomerSatisfaction.FieldName = "CustomerSatisfaction";
            this.colCustomerSatisfaction.Name = "colCustomerSatisfaction";
            this.colCustomerSatisfaction.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colCustomerSatisfaction.Visible = true;
            this.colCustomerSatisfaction.VisibleIndex = 39;
            // 
            // colUpdateUser
            // 
            this.colUpdateUser.FieldName = "UpdateUser";
            this.colUpdateUser.Name = "colUpdateUser";
            this.colUpdateUser.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colUpdateUser.Visible = true;
            this.colUpdateUser.VisibleIndex = 44;
            // 
            // colUpdated
            // 
            this.colUpdated.FieldName = "Updated";
            this.colUpdated.Name = "colUpdated";
            this.colUpdated.Visible = true;
            this.colUpdated.VisibleIndex = 45;
            // 
            // colLongtitude
            // 
            this.colLongtitude.FieldName = "Longtitude";
            this.colLongtitude.Name = "colLongtitude";
            this.colLongtitude.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colLongtitude.Visible = true;
            this.colLongtitude.VisibleIndex = 40;
            // 
            // colLatitude
            // 
            this.colLatitude.FieldName = "Latitude";
            this.colLatitude.Name = "colLatitude";
            this.colLatitude.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colLatitude.Visible = true;
            this.colLatitude.VisibleIndex = 41;
            // 
            // colRequestedBy
            // 
            this.colRequestedBy.Caption = "Requested By";
            this.colRequestedBy.ColumnEdit = this.lupEmployees;
            this.colRequestedBy.FieldName = "RequestedBy";
            this.colRequestedBy.Name = "colRequestedBy";
            this.colRequestedBy.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList;
            this.colRequestedBy.Visible = true;
            this.colRequestedBy.VisibleIndex = 9;
            // 
            // colScheduled
            // 
            this.colScheduled.Caption = "Scheduled";
            this.colScheduled.FieldName = "JobBookmark";
            this.colScheduled.Name = "colScheduled";
            this.colScheduled.Visible = true;
            this.colScheduled.VisibleIndex = 27;
            // 
            // lupAssetTypes
            // 
            this.lupAssetTypes.AutoHeight = false;
            this.lupAssetTypes.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupAssetTypes.DataSource = this.bsAssetTypes;
            this.lupAssetTypes.DisplayMember = "Description";
            this.lupAssetTypes.Name = "lupAssetTypes";
            this.lupAssetTypes.NullText = "";
            this.lupAssetTypes.ValueMember = "ID";
            // 
            // bsClients
            // 
            this.bsClients.DataSource = typeof(NorlaVio.BusinessEntities.Customer);
            // 
            // bsSatisfactions
            // 
            this.bsSatisfactions.DataSource = typeof(NorlaVio.BusinessEntities.Satisfaction);
            // 
            // printingSystem
            // 
            this.printingSystem.Links.AddRange(new object[] {
            this.printableComponentLink});
            // 
            // printableComponentLink
            // 
            this.printableComponentLink.Component = this.xdgJobs;
            this.printableComponentLink.Margins = new System.Drawing.Printing.Margins(100, 50, 50, 50);
            this.printableComponentLink.PaperKind = System.Drawing.Printing.PaperKind.A4;
            this.printableComponentLink.PrintingSystemBase = this.printingSystem;
            this.printableComponentLink.CreateMarginalHeaderArea += new DevExpress.XtraPrinting.CreateAreaEventHandler(this.printableComponentLink_CreateMarginalHeaderArea);
            this.printableComponentLink.CreateMarginalFooterArea += new DevExpress.XtraPrinting.CreateAreaEventHandler(this.printableComponentLink_CreateMarginalFooterArea);
            // 
            // ucBrowseJobs
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.Controls.Add(this.xdgJobs);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Name = "ucBrowseJobs";
            this.Size = new System.Drawing.Size(831, 500);
            this.Load += new System.EventHandler(this.ucBrowseJobs_Load);
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barFilterMgr)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLayouts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAllJobs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkRefreshReturn)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdgJobs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwJobs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupParents)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCustomers)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCustomers)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemGridLookUpEdit1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsAssetTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemGridLookUpEdit1View)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEquipment)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipment)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoDescription)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupJobTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobType)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCategories)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobCategories)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupJobStatuses)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStatus)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupResponses)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsResponse)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupLocations)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLocation)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDepartments)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDepartments)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCauses)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCauses)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmployees)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupChargeTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCharges)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupAssetTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsClients)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSatisfactions)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.printingSystem)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

    }
}
