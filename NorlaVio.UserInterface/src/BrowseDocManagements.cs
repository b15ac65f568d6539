/*
 * Shows a read-only grid of document records, either all of them or only those for one purchase
 * order ID, with ID columns turned into readable text by lookup editors. On Load, a saved layout
 * may be restored first. RefreshData then fetches the records and six lookup lists and starts a
 * one-second timer, and the first tick of that timer loads the remaining lookup lists. SetColours
 * colours the Review Date cell relative to today. Toolbar buttons add, delete, print, upload and
 * save or pick layouts, and a double-click or Enter opens the editor for the focused row. The
 * form-level lists and binding sources are shared state that RefreshData, DelayedRefreshData and
 * btnClose replace or clear.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Text;
using System.Windows.Forms;
using DevExpress.Data;
using DevExpress.Utils;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraPrinting;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// This is a browse grid over DocManagement records. Id columns are shown through lookup
    /// editors bound to reference lists, and review dates are coloured by how soon they fall due.
    /// </summary>
    public class BrowseDocManagements : XtraForm
    {
        /// <summary>
        /// Assigned only in btnDelete_ItemClick, from the focused row's ID, just before that record
        /// is fetched and deleted.
        /// </summary>
        private int intID;
        /// <summary>
        /// Read by RefreshData on every refresh, so the PO restriction set at construction holds
        /// for the life of the form.
        /// </summary>
        private int poID;
        /// <summary>
        /// Rows for the grid. The list is replaced on every RefreshData and reaches the grid
        /// through bsDocManagements.
        /// </summary>
        List<BusinessEntities.DocManagement> DocManagements;
        /// <summary>
        /// These lists feed the binding sources behind the lookup editors. RefreshData fills
        /// docTypes, employees, customers, jobs, equipments and projects, DelayedRefreshData fills
        /// the other reference lists, and layouts backs the Filter Manager box.
        /// </summary>
        List<DocType> docTypes;
        List<Employee> employees;
        List<Customer> customers;
        List<Job> jobs;
        List<JobType> jobTypes;
        List<Layout> layouts;
        List<Equipment> equipments;
        List<EquipmentType> equipTypes;
        List<Training> training;
        List<TimeSheet> timeSheets;
        List<DocCategory> docCategories;
        List<DocGroup> docGroups;
        List<Project> projects;
        List<SOP> SOPs;
        List<Certification> certifications; 
        public BrowseDocManagements()
        {
            InitializeComponent();
        }

        /// <summary>
        /// PO is kept as poID to limit the list to one PO's documents. The parameterless
        /// constructor leaves poID at 0, which lists all documents.
        /// </summary>
        public BrowseDocManagements(int PO)
        {
            InitializeComponent();
            // A PO of 0 behaves exactly like the parameterless constructor, because RefreshData
            // treats 0 as "no PO".
            poID = PO;
        }

        /// <summary>
        /// Layout selection runs before RefreshData. Setting barLayout.EditValue raises
        /// EditValueChanged, which calls GetLayout and restores the saved grid and form bounds
        /// before any rows are bound.
        /// </summary>
        private void BrowseDocManagements_Load(object sender, EventArgs e)
        {
            // Layouts are looked up at all only when the global save-layouts flag is on. When it
            // is off, the grid keeps its designer layout and barLayout stays empty.
            if ((GlobalVars.gboolSaveLayouts))
            {
                // The preference value is passed through Convert.ToBoolean, so it must be a bool
                // or a string such as "True" or "False" that converts.
                if (Convert.ToBoolean(NorlaVio_Prefs.GetField(NorlaVio_PrefFields.UserLayouts)))
                {
                    // When UseUserLayout is set, only layouts saved by the current user for this
                    // form are offered. Otherwise every user's layouts for the form are offered.
                    // The form name is upper-cased to match how layouts are looked up here.
                    layouts =  Layouts.FindBy(LayoutFields.LayoutType, "=", Name.ToUpper(),LayoutFields.EmpID,"=",GlobalVars.gintUserID);
                }
                else
                {
                    layouts =  Layouts.FindBy(LayoutFields.LayoutType, "=", Name.ToUpper());
                }
                // The fetched layouts become the rows of the Filter Manager drop-down, which shows
                // LayoutName and stores the layout ID as its value.
                bsLayouts.DataSource = layouts;
                barFilterMgr.DataSource = bsLayouts;
                foreach (Layout layout in layouts)
                {
                    // The comparison is exact and case-sensitive after trimming. If several
                    // layouts are named DEFAULT, the last one in the list is selected.
                    if (layout.LayoutName.Trim() == "DEFAULT")
                    {
                        barLayout.EditValue = layout.ID;
                    }
                }
            }
            // RefreshData returns before the secondary lookups exist. Those arrive on the timer
            // tick after Load has finished, so the form appears first and those columns fill in
            // about a second later.
            RefreshData();
             
            // Buttons are hidden rather than disabled, so users without the permission never see
            // them.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions,Permissions.ItemAdd))
            {
                // BarItemVisibility.Always shows the button whatever the bar's customisation state
                // is.
                btnNew.Visibility = BarItemVisibility.Always;
            }
            else
            {
                btnNew.Visibility = BarItemVisibility.Never;
            }

            if (Employees.Authorise(GlobalVars.gcEffectivePermissions,Permissions.ItemDelete))
            {
                btnDelete.Visibility = BarItemVisibility.Always;
            }
            else
            {
                btnDelete.Visibility = BarItemVisibility.Never;
            }
            // The colour rules are added after the first bind. They act on the column and not on a
            // data snapshot, so they also apply to rows loaded by later refreshes.
            SetColours();
        }
       
       
        /// <summary>
        /// A poID of 0 means the form was opened without a PO, and every document is listed through
        /// FindSome. Any other value restricts the list to documents with that POID.
        /// </summary>
        private void RefreshData()
        {
            // The check is against the field that the constructor set. Every call, including the
            // Refresh button, re-queries with the same PO.
            if(poID == 0)
                DocManagements = BusinessLogicLayer.DocManagement.FindSome();
            else
                DocManagements = BusinessLogicLayer.DocManagement.FindBy(DocManagementFields.PurchaseOrderID, poID);

            // These six lists are fetched on every refresh, before the timer is started, so the
            // grid's first paint can resolve document type, employee, customer, equipment, job and
            // project IDs.
            docTypes = DocTypes.Find();
            employees = Employees.Find();
            customers = Customers.Find();
            equipments = Equipments.Find();
            jobs = Jobs.Find();
            projects = Projects.Find();
            // Starting the timer schedules DelayedRefreshData about 1000 ms later. Until it fires,
            // columns that use the job type, equipment type, training, timesheet, category, group,
            // certification and SOP lookups have no lookup rows to resolve against.
            timer.Enabled = true;

            // The records and the six lists are rebound together. On a second refresh, the
            // secondary binding sources keep their previous lists until the next tick replaces
            // them.
            bsDocManagements.DataSource = DocManagements;
            bsDocTypes.DataSource = docTypes;
            bsEmployees.DataSource = employees;
            bsCustomers.DataSource = customers;
            bsEquipment.DataSource = equipments;
            bsJobs.DataSource = jobs;
            bsProjects.DataSource = projects;
        }

        /// <summary>
        /// This loads the secondary lookup lists on the first timer tick after a refresh. The timer
        /// is switched off first, so each RefreshData leads to exactly one run.
        /// </summary>
        private void DelayedRefreshData()
        {
            // If this line is removed, the one-second timer keeps firing and every lookup list
            // below is re-fetched each second.
            timer.Enabled = false;
            jobTypes = JobTypes.Find();
            equipTypes = EquipmentTypes.Find();
            training = Trainings.Find();
            timeSheets = TimeSheets.Find();
            docCategories = DocCategorys.Find();
            docGroups = DocGroups.Find();
            certifications = Certifications.Find();
            SOPs = BusinessLogicLayer.SOPs.Find();

            // The binding sources are assigned only after all eight fetches finish, so the lookups
            // are not updated partway through.
            bsJobTypes.DataSource = jobTypes;
            bsDocGroups.DataSource = docGroups;
            bsDocCategories.DataSource = docCategories;
            bsEquipTypes.DataSource = equipTypes;
            bsTraining.DataSource = training;
            bsTimeSheets.DataSource = timeSheets;
            bsCertifs.DataSource = certifications;
            bsSOPS.DataSource = SOPs;
        }

        /// <summary>
        /// The four review-date bands overlap at their edges. A ChangeDate equal to today falls in
        /// overdue, dueThisMonth and dueSoon. A date exactly three months out falls in both dueSoon
        /// and notDue. Which colour shows at those edges depends on the grid's rule for several
        /// matching conditions, so changing the array order below can change the result. Example:
        /// if today is 10 March, then red is on or before 10 March, coral is 10 March to 10 April,
        /// yellow is 10 March to 10 June, and white is on or after 10 June.
        /// </summary>
        private void SetColours()
        {
            // The bounds are fixed from DateTime.Today when this runs. A form left open past
            // midnight keeps colouring against the day it was loaded.
            StyleFormatCondition overdue = new StyleFormatCondition();
            // BackColor2 is the gradient end colour. Setting it to the same colour as BackColor
            // gives a solid fill.
            overdue.Appearance.BackColor = Color.Red;
            overdue.Appearance.BackColor2 = Color.Red;
            overdue.Appearance.Options.UseBackColor = true;
            // With ApplyToRow false, only the Review Date cell is coloured and the rest of the row
            // keeps its normal look.
            overdue.ApplyToRow = false;
            overdue.Column = colChangeDate;
            overdue.Condition = FormatConditionEnum.LessOrEqual;
            // DateTime.Today has no time part, so a ChangeDate later on the same day is greater
            // than this bound and fails LessOrEqual.
            overdue.Value1 = DateTime.Today;

            StyleFormatCondition dueThisMonth = new StyleFormatCondition();
            dueThisMonth.Appearance.BackColor = Color.Coral;
            dueThisMonth.Appearance.BackColor2 = Color.Coral;
            dueThisMonth.Appearance.Options.UseBackColor = true;
            dueThisMonth.ApplyToRow = false;
            dueThisMonth.Column = colChangeDate;
            dueThisMonth.Condition = FormatConditionEnum.Between;
            dueThisMonth.Value1 = DateTime.Today;
            // AddMonths keeps the day where it can and clamps it at month end. If today is 31
            // January, the upper bound is 28 or 29 February, not 3 March.
            dueThisMonth.Value2 = DateTime.Today.AddMonths(1);

            StyleFormatCondition dueSoon = new StyleFormatCondition();
            // dueSoon is the only rule with two different colours, a pale yellow blending to full
            // yellow.
            dueSoon.Appearance.BackColor = Color.FromArgb(255, 255, 153);
            dueSoon.Appearance.BackColor2 = Color.Yellow;
            dueSoon.Appearance.Options.UseBackColor = true;
            dueSoon.ApplyToRow = false;
            dueSoon.Column = colChangeDate;
            dueSoon.Condition = FormatConditionEnum.Between;
            dueSoon.Value1 = DateTime.Today;
            dueSoon.Value2 = DateTime.Today.AddMonths(3);

            StyleFormatCondition notDue = new StyleFormatCondition();
            // notDue sets no BackColor2, so only BackColor applies.
            notDue.Appearance.BackColor = Color.White;
            notDue.Appearance.Options.UseBackColor = true;
            notDue.ApplyToRow = false;
            notDue.Column = colChangeDate;
            notDue.Condition = FormatConditionEnum.GreaterOrEqual;
            notDue.Value1 = DateTime.Today.AddMonths(3);

            // This is called once from Load only. A second call would add a second set of
            // conditions to gvw.
            gvw.FormatConditions.AddRange(new StyleFormatCondition[] { overdue, dueThisMonth, dueSoon, notDue });
        }

        private void btnRefresh_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Reloads the rows and all fourteen lookup lists, the last eight one tick later
            // through the timer, and keeps the same PO restriction.
            RefreshData();
        }

        private void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            // An ID of 0 opens the editor for a new document. The form opens modeless, so this
            // grid shows the new record only after Refresh.
            CRUDDoc frm = new CRUDDoc(0);
            frm.Show();
        }

        /// <summary>
        /// The focused row's ID is read only after the user confirms. The audit entry is written
        /// only when Delete reports success. The grid is reloaded in either case.
        /// </summary>
        private void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (XtraMessageBox.Show("Are you sure you want to delete this Document?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // The value comes from the hidden ID column of the focused row.
                intID = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                BusinessEntities.DocManagement docManagement = BusinessLogicLayer.DocManagement.FindByID(intID);
                // The record is re-read by ID before it is deleted, so the entity passed to Delete
                // and to the audit text is the stored one and not the grid row.
                if (BusinessLogicLayer.DocManagement.Delete(docManagement))
                {
                    // The audit message holds the deleted document's path and the current user ID.
                    BusinessLogicLayer.Utils.UpdateAudit("DELETE button clicked DocManagement: " + docManagement.DocPath, GlobalVars.gintUserID);
                }
                // This reloads every list, not only the records, so it also restarts the timer.
                RefreshData();
            }
        }

        /// <summary>
        /// AutoResetPrintDocument rebuilds the printout from the grid's current state, so the
        /// active filter, grouping and column layout are what get printed. PrintFilterInfo adds the
        /// filter text to the output.
        /// </summary>
        private void btnPrint_ItemClick(object sender, ItemClickEventArgs e)
        {
            gvw.OptionsPrint.AllowCancelPrintExport = true;
            gvw.OptionsPrint.AutoResetPrintDocument = true;
            // With AutoWidth false, columns print at their grid widths instead of being squeezed
            // to the page, so a wide layout can run across more than one page.
            gvw.OptionsPrint.AutoWidth = false;
            gvw.OptionsPrint.PrintDetails = true;
            gvw.OptionsPrint.PrintFilterInfo = true;
            gvw.OptionsPrint.PrintFooter = true;
            gvw.OptionsPrint.PrintGroupFooter = true;
            gvw.OptionsPrint.PrintHeader = true;
            gvw.OptionsPrint.PrintHorzLines = true;
            gvw.OptionsPrint.ShowPrintExportProgress = true;
            gvw.OptionsPrint.UsePrintStyles = true;
            // Opening the preview builds the document, and this raises the header and footer area
            // events below for the page margins.
            printableComponentLink.ShowPreview();
        }

        /// <summary>
        /// Clearing the binding sources and dropping the lists before Close detaches the grid and
        /// lookups from the loaded data.
        /// </summary>
        private void btnClose_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Only these binding sources and lists are cleared here. The rest are released when
            // the form's components are disposed.
            bsCustomers.Clear();
            bsDocManagements.Clear();
            bsDocTypes.Clear();
            bsEmployees.Clear();
            bsEquipment.Clear();
            bsJobs.Clear();
            bsJobTypes.Clear();
            bsLayouts.Clear();
            customers = null;
            DocManagements = null;
            jobs = null;
            employees = null;
            jobTypes = null;
            docTypes = null;
            layouts = null;
            // The form has ControlBox turned off, so this button, or its Ctrl+X shortcut, is the
            // normal way to close it.
            Close();
        }

        private void gvw_DoubleClick(object sender, EventArgs e)
        {
            // The view is passed through as sender, which lets CrudDocManagement's BaseView check
            // pass.
            CrudDocManagement(sender, e);
        }

        private void gvw_KeyDown(object sender, KeyEventArgs e)
        {
            // Only the Return key opens the editor. Other keys fall through to the grid for
            // incremental search and navigation.
            if (e.KeyCode == Keys.Return)
            {
                CrudDocManagement(sender, e);
                // Marking the key as handled stops the grid from also processing Return after the
                // editor has opened.
                e.Handled = true;
            }
        }

        /// <summary>
        /// Both DoubleClick and KeyDown arrive with the grid view as sender. Any other sender is
        /// ignored. An ID of 0 is the value that btnAdd passes to CRUDDoc for a new document.
        /// </summary>
        private void CrudDocManagement(object sender, EventArgs e)
        {
            if (sender is BaseView)
            {
                // If the focused cell value is null, Convert.ToInt32 returns 0, and CRUDDoc then
                // gets the same ID that the New button uses.
                int id = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                CRUDDoc frm = new CRUDDoc(id);
                // The editor opens modeless, and this grid is not reloaded when it closes. Refresh
                // is needed to see the changes.
                frm.Show();
            }
        }

        private void barLayout_EditValueChanged(object sender, EventArgs e)
        {
            // This runs on every change of the selected layout, including the programmatic
            // selection of DEFAULT during Load.
            GetLayout();
        }

        /// <summary>
        /// The saved XML is turned into bytes as ASCII, so any non-ASCII character in the stored
        /// layout becomes '?' before it is restored. Besides the grid, the saved form size and
        /// screen position are also applied.
        /// </summary>
        private void GetLayout()
        {
            // An empty selection converts to 0, and that ID is still looked up. Nothing is
            // restored when no layout comes back.
            int layoutID = Convert.ToInt32(barLayout.EditValue);
            // Layouts are fetched by ID again rather than taken from the bound list, so any saved
            // layout ID can be restored.
            Layout layout = Layouts.FindByID(layoutID);
            if (layout != null)
            {
                // The XML string is encoded as UTF-8 bytes and wrapped in a stream, because
                // RestoreLayoutFromStream reads a stream and not a string.
                byte[] bytes = Encoding.UTF8.GetBytes(layout.XMLFile);
                MemoryStream stream = new MemoryStream(bytes);
                // FullLayout restores the columns, their order and widths, sorting, grouping and
                // filters stored in the XML.
                xdg.MainView.RestoreLayoutFromStream(stream, OptionsLayoutBase.FullLayout);
                // The size is applied before the location, so the form moves to the saved top-left
                // point at its saved size.
                Width = layout.FormWidth;
                Height = layout.FormHeight;
                Location = new Point(layout.FormX, layout.FormY);
            }
        }

        /// <summary>
        /// Only the Glyph (save) button acts. The Combo button just opens the list. The current
        /// grid layout and form bounds are saved under the text typed in the lookup. Afterwards the
        /// layout list is reloaded with the same user/global rule used in Load.
        /// </summary>
        private void barFilterMgr_ButtonClick(object sender, ButtonPressedEventArgs e)
        {
            if (e.Button.Kind == ButtonPredefines.Glyph)
            {
                // The text typed or shown in the lookup becomes the layout name. Picking an
                // existing layout and saving passes that layout's name.
                string layoutName = (sender as LookUpEdit).Text;
                // The arguments are the name, the grid, this form's name and its current size and
                // position, so a restored layout reproduces both the grid and the window.
                if (FormUtils.SaveLayout(layoutName, xdg, Name, Width, Height, Location.X, Location.Y, true, true))
                {
                    if (Convert.ToBoolean(NorlaVio_Prefs.GetField(NorlaVio_PrefFields.UserLayouts)))
                    {
                        layouts = Layouts.FindBy(LayoutFields.LayoutType, "=", Name.ToUpper(), LayoutFields.EmpID, "=", GlobalVars.gintUserID);
                        bsLayouts.DataSource = layouts;
                        // This return keeps the user-only list from being overwritten by the
                        // all-users query below.
                        return;
                    }
                    layouts = Layouts.FindBy(LayoutFields.LayoutType, "=", Name.ToUpper());
                    // Only the binding source's data changes. barFilterMgr stays bound to
                    // bsLayouts and picks up the new list.
                    bsLayouts.DataSource = layouts;
                }
            }
        }

        /// <summary>
        /// The upload runs modally. The grid is not reloaded afterwards.
        /// </summary>
        private void btnUpload_ItemClick(object sender, ItemClickEventArgs e)
        {
            UploadDocs frm = new UploadDocs();
            // ShowDialog blocks this form until the upload window closes.
            frm.ShowDialog();
        }

        private void printableComponentLink_CreateMarginalHeaderArea(object sender, CreateAreaEventArgs e)
        {
            // This gives the trading name on the first line and the register title on the second,
            // centred in a band 50 units high across the printable width.
            string reportHeader = string.Format("{0}{1}Documents Register", GlobalVars.gstrTradingAs, Environment.NewLine);
            e.Graph.StringFormat = new BrickStringFormat(StringAlignment.Center);
            // A new Font is made on each header build, at Tahoma 16 point bold.
            e.Graph.Font = new Font("Tahoma", 16, FontStyle.Bold);
            RectangleF rec = new RectangleF(0, 0, e.Graph.ClientPageSize.Width, 50);
            e.Graph.DrawString(reportHeader, Color.Black, rec, BorderSide.None);
        }

        private void printableComponentLink_CreateMarginalFooterArea(object sender, CreateAreaEventArgs e)
        {
            // The leading NewLine puts the footer text on the second line of its 50-unit band,
            // which is drawn centred in Tahoma 8 point.
            string reportFooter = string.Format("{0}Printed by NorlaVio            www.beldaro.com", Environment.NewLine);
            e.Graph.StringFormat = new BrickStringFormat(StringAlignment.Center);
            e.Graph.Font = new Font("Tahoma", 8, FontStyle.Regular);
            RectangleF rec = new RectangleF(0, 0, e.Graph.ClientPageSize.Width, 50);
            e.Graph.DrawString(reportFooter, Color.Black, rec, BorderSide.None);
        }

        /// <summary>
        /// The Enabled check guards against a tick that was already queued after the timer was
        /// stopped.
        /// </summary>
        private void timer_Tick(object sender, EventArgs e)
        {
            if (timer.Enabled)
            {
                DelayedRefreshData();
            }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                // The container owns the binding sources, bar manager, printing system, print link
                // and timer created with it in InitializeComponent, so they are disposed here.
                // Child controls such as the grid are disposed by the base Form.
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private System.ComponentModel.IContainer components;
        /// <summary>
        /// The grid's data source. It is typed to DocManagement at design time, so columns bind by
        /// property name before any rows arrive.
        /// </summary>
        private System.Windows.Forms.BindingSource bsDocManagements;
        private DevExpress.XtraBars.BarManager barManager;
        private DevExpress.XtraBars.Bar bar1;
        private DevExpress.XtraBars.BarButtonItem btnRefresh;
        private DevExpress.XtraBars.BarButtonItem btnNew;
        private DevExpress.XtraBars.BarButtonItem btnDelete;
        private DevExpress.XtraBars.BarButtonItem btnPrint;
        private DevExpress.XtraBars.BarButtonItem btnClose;
        private DevExpress.XtraBars.BarDockControl barDockControlTop;
        private DevExpress.XtraBars.BarDockControl barDockControlBottom;
        private DevExpress.XtraBars.BarDockControl barDockControlLeft;
        private DevExpress.XtraBars.BarDockControl barDockControlRight;
        /// <summary>
        /// The print link uses this grid as its component, and GetLayout and SaveLayout read or
        /// write the layout of its main view.
        /// </summary>
        private DevExpress.XtraGrid.GridControl xdg;
        /// <summary>
        /// Editable is false, so the lookup editors here only turn IDs into display text. Rows are
        /// changed through CRUDDoc.
        /// </summary>
        private DevExpress.XtraGrid.Views.Grid.GridView gvw;
        /// <summary>
        /// This column is hidden but is the first sort key and the source of the "ID" value that
        /// delete and edit read.
        /// </summary>
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn colDateIn;
        private DevExpress.XtraGrid.Columns.GridColumn colDocType;
        private DevExpress.XtraGrid.Columns.GridColumn colDocPath;
        private DevExpress.XtraGrid.Columns.GridColumn colRevision;
        private DevExpress.XtraGrid.Columns.GridColumn colSupervisor;
        private DevExpress.XtraGrid.Columns.GridColumn colDocUsed;
        private DevExpress.XtraGrid.Columns.GridColumn colCustomerID;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipID;
        private DevExpress.XtraGrid.Columns.GridColumn colJobID;
        private DevExpress.XtraGrid.Columns.GridColumn colJobTypeID;
        /// <summary>
        /// SetColours targets this column. Its FieldName is ChangeDate, even though the caption
        /// reads Review Date.
        /// </summary>
        private DevExpress.XtraGrid.Columns.GridColumn colChangeDate;
        private DevExpress.XtraGrid.Columns.GridColumn colChangedBy;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDocTypes;
        private System.Windows.Forms.BindingSource bsDocTypes;
        /// <summary>
        /// Both this editor and lupEmployees read bsEmployees and show the AKA field, so they
        /// refresh together.
        /// </summary>
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupSupervisors;
        private System.Windows.Forms.BindingSource bsEmployees;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCustomers;
        private System.Windows.Forms.BindingSource bsCustomers;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEquipment;
        private System.Windows.Forms.BindingSource bsEquipment;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupJobs;
        private System.Windows.Forms.BindingSource bsJobs;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupJobTypes;
        private System.Windows.Forms.BindingSource bsJobTypes;
        /// <summary>
        /// colEmployee and colChangedBy share this editor, so both columns resolve employee IDs
        /// through the same list.
        /// </summary>
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEmployees;
        private DevExpress.XtraBars.BarEditItem barLayout;
        /// <summary>
        /// The Filter Manager editor. Its ValueMember is ID and its DisplayMember is LayoutName,
        /// and only its Glyph button saves a layout.
        /// </summary>
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit barFilterMgr;
        private System.Windows.Forms.BindingSource bsLayouts;
        private DevExpress.XtraGrid.Columns.GridColumn colDocTitle;
        private DevExpress.XtraBars.BarButtonItem btnUpload;
        private DevExpress.XtraGrid.Columns.GridColumn colEmployee;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipType;
        private DevExpress.XtraGrid.Columns.GridColumn colProject;
        private DevExpress.XtraGrid.Columns.GridColumn colTimesheet;
        private DevExpress.XtraGrid.Columns.GridColumn colTraining;
        private DevExpress.XtraGrid.Columns.GridColumn colCategory;
        private DevExpress.XtraGrid.Columns.GridColumn colGroup;
        private System.Windows.Forms.BindingSource bsEquipTypes;
        private System.Windows.Forms.BindingSource bsProjects;
        private System.Windows.Forms.BindingSource bsDocGroups;
        private System.Windows.Forms.BindingSource bsDocCategories;
        private System.Windows.Forms.BindingSource bsTimeSheets;
        private System.Windows.Forms.BindingSource bsTraining;
        /// <summary>
        /// colEquipType and colAssetType both bind EquipTypeID through this editor, so they show
        /// the same value.
        /// </summary>
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEquipTypes;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupProjects;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupTimesheets;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupTraining;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDocCats;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupGroups;
        /// <summary>
        /// Stock Item and MSDS have no lookup editor, so these columns show the raw stored IDs.
        /// </summary>
        private DevExpress.XtraGrid.Columns.GridColumn colStockItem;
        private DevExpress.XtraGrid.Columns.GridColumn colMSDS;
        private DevExpress.XtraGrid.Columns.GridColumn colSOP;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupSOPs;
        private System.Windows.Forms.BindingSource bsSOPS;
        private DevExpress.XtraGrid.Columns.GridColumn colCertification;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCertifs;
        private System.Windows.Forms.BindingSource bsCertifs;
        private DevExpress.XtraPrinting.PrintingSystem printingSystem;
        private DevExpress.XtraPrinting.PrintableComponentLink printableComponentLink;
        private DevExpress.XtraGrid.Columns.GridColumn colAssetType;
        private DevExpress.XtraGrid.Columns.GridColumn colTags;
        private DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit memoTags;
        /// <summary>
        /// The interval is 1000 ms and it starts disabled. RefreshData enables it and
        /// DelayedRefreshData disables it.
        /// </summary>
        private System.Windows.Forms.Timer timer;

        /// <summary>
        /// Builds the toolbar, the grid columns and their lookup editors, the print link and the
        /// timer, and wires every event handler used above. The Load handler is attached here, so
        /// all fields exist before Load runs.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            DevExpress.Utils.SuperToolTip toolTip = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem titleItem = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.ToolTipSeparatorItem separatorItem = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem titleItem1 = new DevExpress.Utils.ToolTipTitleItem();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(BrowseDocManagements));
            DevExpress.Utils.SerializableAppearanceObject serializableAppearanceObject1 = new DevExpress.Utils.SerializableAppearanceObject();
            this.colChangeDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.bsDocManagements = new System.Windows.Forms.BindingSource(this.components);
            this.barManager = new DevExpress.XtraBars.BarManager(this.components);
            this.bar1 = new DevExpress.XtraBars.Bar();
            this.btnRefresh = new DevExpress.XtraBars.BarButtonItem();
            this.btnNew = new DevExpress.XtraBars.BarButtonItem();
            this.btnDelete = new DevExpress.XtraBars.BarButtonItem();
            this.btnPrint = new DevExpress.XtraBars.BarButtonItem();
            this.btnUpload = new DevExpress.XtraBars.BarButtonItem();
            this.barLayout = new DevExpress.XtraBars.BarEditItem();
            this.barFilterMgr = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsLayouts = new System.Windows.Forms.BindingSource(this.components);
            this.btnClose = new DevExpress.XtraBars.BarButtonItem();
            this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            this.xdg = new DevExpress.XtraGrid.GridControl();
            this.gvw = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDateIn = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDocType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupDocTypes = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsDocTypes = new System.Windows.Forms.BindingSource(this.components);
            this.colDocTitle = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDocPath = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colRevision = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSupervisor = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupSupervisors = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsEmployees = new System.Windows.Forms.BindingSource(this.components);
            this.colDocUsed = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCustomerID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupCustomers = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsCustomers = new System.Windows.Forms.BindingSource(this.components);
            this.colEquipID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupEquipment = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsEquipment = new System.Windows.Forms.BindingSource(this.components);
            this.colJobID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupJobs = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsJobs = new System.Windows.Forms.BindingSource(this.components);
            this.colJobTypeID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupJobTypes = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsJobTypes = new System.Windows.Forms.BindingSource(this.components);
            this.colEmployee = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupEmployees = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colEquipType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupEquipTypes = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsEquipTypes = new System.Windows.Forms.BindingSource(this.components);
            this.colProject = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupProjects = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsProjects = new System.Windows.Forms.BindingSource(this.components);
            this.colTimesheet = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupTimesheets = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsTimeSheets = new System.Windows.Forms.BindingSource(this.components);
            this.colTraining = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupTraining = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsTraining = new System.Windows.Forms.BindingSource(this.components);
            this.colCategory = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupDocCats = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsDocCategories = new System.Windows.Forms.BindingSource(this.components);
            this.colGroup = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupGroups = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsDocGroups = new System.Windows.Forms.BindingSource(this.components);
            this.colStockItem = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colMSDS = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSOP = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupSOPs = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsSOPS = new System.Windows.Forms.BindingSource(this.components);
            this.colCertification = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupCertifs = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsCertifs = new System.Windows.Forms.BindingSource(this.components);
            this.colChangedBy = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colAssetType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colTags = new DevExpress.XtraGrid.Columns.GridColumn();
            this.memoTags = new DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit();
            this.printingSystem = new DevExpress.XtraPrinting.PrintingSystem(this.components);
            this.printableComponentLink = new DevExpress.XtraPrinting.PrintableComponentLink(this.components);
            this.timer = new System.Windows.Forms.Timer(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.bsDocManagements)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barFilterMgr)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLayouts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDocTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupSupervisors)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCustomers)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCustomers)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEquipment)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipment)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupJobs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupJobTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmployees)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEquipTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupProjects)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjects)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupTimesheets)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTimeSheets)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupTraining)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTraining)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDocCats)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocCategories)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupGroups)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocGroups)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupSOPs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSOPS)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCertifs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCertifs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoTags)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.printingSystem)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.printableComponentLink.ImageCollection)).BeginInit();
            this.SuspendLayout();
            // 
            // colChangeDate
            // 
            this.colChangeDate.Caption = "Review Date";
            this.colChangeDate.FieldName = "ChangeDate";
            this.colChangeDate.Name = "colChangeDate";
            this.colChangeDate.Visible = true;
            this.colChangeDate.VisibleIndex = 8;
            this.colChangeDate.Width = 100;
            // 
            // bsDocManagements
            // 
            this.bsDocManagements.DataSource = typeof(NorlaVio.BusinessEntities.DocManagement);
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
            this.barManager.HideBarsWhenMerging = false;
            this.barManager.Items.AddRange(new DevExpress.XtraBars.BarItem[] {
            this.btnRefresh,
            this.btnNew,
            this.btnDelete,
            this.btnPrint,
            this.btnClose,
            this.barLayout,
            this.btnUpload});
            this.barManager.MaxItemId = 8;
            this.barManager.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.barFilterMgr});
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
            new DevExpress.XtraBars.LinkPersistInfo(this.btnUpload),
            new DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, this.barLayout, "", true, true, true, 0, null, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnClose)});
            this.bar1.OptionsBar.UseWholeRow = true;
            this.bar1.Text = "Tools";
            // 
            // btnRefresh
            // 
            this.btnRefresh.Caption = "Refresh";
            this.btnRefresh.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Refresh;
            this.btnRefresh.Id = 0;
            this.btnRefresh.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.R));
            this.btnRefresh.Name = "btnRefresh";
            this.btnRefresh.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnRefresh_ItemClick);
            // 
            // btnNew
            // 
            this.btnNew.Caption = "New";
            this.btnNew.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Add;
            this.btnNew.Id = 0;
            this.btnNew.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.N));
            this.btnNew.Name = "btnNew";
            this.btnNew.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnAdd_ItemClick);
            // 
            // btnDelete
            // 
            this.btnDelete.Caption = "Delete";
            this.btnDelete.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Delete;
            this.btnDelete.Id = 0;
            this.btnDelete.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.D));
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnDelete_ItemClick);
            // 
            // btnPrint
            // 
            this.btnPrint.Caption = "Print";
            this.btnPrint.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Print;
            this.btnPrint.Id = 0;
            this.btnPrint.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.P));
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnPrint_ItemClick);
            // 
            // btnUpload
            // 
            this.btnUpload.Caption = "Upload";
            this.btnUpload.Id = 7;
            this.btnUpload.Name = "btnUpload";
            titleItem.Text = "Upload multiple document files";
            toolTipItem.LeftIndent = 6;
            toolTipItem.Text = "Uploads all documents in a selected folder.";
            titleItem1.LeftIndent = 6;
            titleItem1.Text = "Importing multiple documents using this method will NOT complete Document" +
                " Group/Type/Category fields.\r\nIn Date and Approved Date are both set to the Last" +
                " Modified Date of the document.";
            toolTip.Items.Add(titleItem);
            toolTip.Items.Add(toolTipItem);
            toolTip.Items.Add(separatorItem);
            toolTip.Items.Add(titleItem1);
            this.btnUpload.SuperTip = toolTip;
            this.btnUpload.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnUpload_ItemClick);
            // 
            // barLayout
            // 
            this.barLayout.Caption = "Filter Manager";
            this.barLayout.Edit = this.barFilterMgr;
            this.barLayout.Id = 6;
            this.barLayout.Name = "barLayout";
            this.barLayout.Width = 253;
            this.barLayout.EditValueChanged += new System.EventHandler(this.barLayout_EditValueChanged);
            // 
            // barFilterMgr
            // 
            this.barFilterMgr.AutoHeight = false;
            this.barFilterMgr.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo),
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, true, true, false, DevExpress.XtraEditors.ImageLocation.MiddleCenter, ((System.Drawing.Image)(resources.GetObject("barFilterMgr.Buttons"))), new DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), serializableAppearanceObject1, "", null, null, true)});
            this.barFilterMgr.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("LayoutName", "Layout Name", 250, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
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
            // btnClose
            // 
            this.btnClose.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right;
            this.btnClose.Caption = "Close";
            this.btnClose.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Exit;
            this.btnClose.Id = 0;
            this.btnClose.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.X));
            this.btnClose.Name = "btnClose";
            this.btnClose.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnClose_ItemClick);
            // 
            // barDockControlTop
            // 
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
            this.barDockControlTop.Location = new System.Drawing.Point(0, 0);
            this.barDockControlTop.Size = new System.Drawing.Size(1027, 42);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControlBottom.Location = new System.Drawing.Point(0, 600);
            this.barDockControlBottom.Size = new System.Drawing.Size(1027, 0);
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControlLeft.Location = new System.Drawing.Point(0, 42);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 558);
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            this.barDockControlRight.Location = new System.Drawing.Point(1027, 42);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 558);
            // 
            // xdg
            // 
            this.xdg.DataSource = this.bsDocManagements;
            this.xdg.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdg.Location = new System.Drawing.Point(0, 42);
            this.xdg.MainView = this.gvw;
            this.xdg.MenuManager = this.barManager;
            this.xdg.Name = "xdg";
            this.xdg.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupDocTypes,
            this.lupSupervisors,
            this.lupCustomers,
            this.lupEquipment,
            this.lupJobs,
            this.lupJobTypes,
            this.lupEmployees,
            this.lupEquipTypes,
            this.lupProjects,
            this.lupTimesheets,
            this.lupTraining,
            this.lupDocCats,
            this.lupGroups,
            this.lupCertifs,
            this.lupSOPs,
            this.memoTags});
            this.xdg.Size = new System.Drawing.Size(1027, 558);
            this.xdg.TabIndex = 10;
            this.xdg.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvw});
            // 
            // gvw
            // 
            this.gvw.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvw.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvw.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvw.ColumnPanelRowHeight = 35;
            this.gvw.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID,
            this.colDateIn,
            this.colDocType,
            this.colDocTitle,
            this.colDocPath,
            this.colRevision,
            this.colSupervisor,
            this.colDocUsed,
            this.colCustomerID,
            this.colEquipID,
            this.colJobID,
            this.colJobTypeID,
            this.colChangeDate,
            this.colEmployee,
            this.colEquipType,
            this.colProject,
            this.colTimesheet,
            this.colTraining,
            this.colCategory,
            this.colGroup,
            this.colStockItem,
            this.colMSDS,
            this.colSOP,
            this.colCertification,
            this.colChangedBy,
            this.colAssetType,
            this.colTags});
            this.gvw.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvw.GridControl = this.xdg;
            this.gvw.GroupFormat = "[#image]{1} {2}";
            this.gvw.GroupSummary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "ID", null, "")});
            this.gvw.Name = "gvw";
            this.gvw.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvw.OptionsBehavior.Editable = false;
            this.gvw.OptionsView.ColumnAutoWidth = false;
            this.gvw.OptionsView.ShowFooter = true;
            this.gvw.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colID, DevExpress.Data.ColumnSortOrder.Ascending),
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colDateIn, DevExpress.Data.ColumnSortOrder.Descending)});
            this.gvw.KeyDown += new System.Windows.Forms.KeyEventHandler(this.gvw_KeyDown);
            this.gvw.DoubleClick += new System.EventHandler(this.gvw_DoubleClick);
            // 
            // colID
            // 
            this.colID.FieldName = "ID";
            this.colID.Name = "colID";
            this.colID.Width = 58;
            // 
            // colDateIn
            // 
            this.colDateIn.Caption = "Issue Date";
            this.colDateIn.FieldName = "DateIn";
            this.colDateIn.Name = "colDateIn";
            this.colDateIn.Visible = true;
            this.colDateIn.VisibleIndex = 0;
            this.colDateIn.Width = 100;
            // 
            // colDocType
            // 
            this.colDocType.Caption = "Doc Type";
            this.colDocType.ColumnEdit = this.lupDocTypes;
            this.colDocType.FieldName = "DocType";
            this.colDocType.Name = "colDocType";
            this.colDocType.Visible = true;
            this.colDocType.VisibleIndex = 2;
            this.colDocType.Width = 100;
            // 
            // lupDocTypes
            // 
            this.lupDocTypes.AutoHeight = false;
            this.lupDocTypes.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupDocTypes.DataSource = this.bsDocTypes;
            this.lupDocTypes.DisplayMember = "Description";
            this.lupDocTypes.Name = "lupDocTypes";
            this.lupDocTypes.ValueMember = "ID";
            // 
            // bsDocTypes
            // 
            this.bsDocTypes.DataSource = typeof(NorlaVio.BusinessEntities.DocType);
            // 
            // colDocTitle
            // 
            this.colDocTitle.Caption = "Doc Title";
            this.colDocTitle.FieldName = "DocTitle";
            this.colDocTitle.Name = "colDocTitle";
            this.colDocTitle.Visible = true;
            this.colDocTitle.VisibleIndex = 4;
            this.colDocTitle.Width = 223;
            // 
            // colDocPath
            // 
            this.colDocPath.Caption = "Doc Path";
            this.colDocPath.FieldName = "DocPath";
            this.colDocPath.Name = "colDocPath";
            this.colDocPath.Width = 271;
            // 
            // colRevision
            // 
            this.colRevision.Caption = "Revision";
            this.colRevision.FieldName = "Revision";
            this.colRevision.Name = "colRevision";
            this.colRevision.Visible = true;
            this.colRevision.VisibleIndex = 6;
            this.colRevision.Width = 67;
            // 
            // colSupervisor
            // 
            this.colSupervisor.Caption = "Approved By";
            this.colSupervisor.ColumnEdit = this.lupSupervisors;
            this.colSupervisor.FieldName = "Supervisor";
            this.colSupervisor.Name = "colSupervisor";
            this.colSupervisor.Visible = true;
            this.colSupervisor.VisibleIndex = 7;
            this.colSupervisor.Width = 100;
            // 
            // lupSupervisors
            // 
            this.lupSupervisors.AutoHeight = false;
            this.lupSupervisors.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupSupervisors.DataSource = this.bsEmployees;
            this.lupSupervisors.DisplayMember = "AKA";
            this.lupSupervisors.Name = "lupSupervisors";
            this.lupSupervisors.ValueMember = "ID";
            // 
            // bsEmployees
            // 
            this.bsEmployees.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // 
            // colDocUsed
            // 
            this.colDocUsed.Caption = "Active";
            this.colDocUsed.FieldName = "DocUsed";
            this.colDocUsed.Name = "colDocUsed";
            this.colDocUsed.Visible = true;
            this.colDocUsed.VisibleIndex = 1;
            this.colDocUsed.Width = 42;
            // 
            // colCustomerID
            // 
            this.colCustomerID.Caption = "Customer";
            this.colCustomerID.ColumnEdit = this.lupCustomers;
            this.colCustomerID.FieldName = "CustomerID";
            this.colCustomerID.Name = "colCustomerID";
            this.colCustomerID.Visible = true;
            this.colCustomerID.VisibleIndex = 13;
            this.colCustomerID.Width = 140;
            // 
            // lupCustomers
            // 
            this.lupCustomers.AutoHeight = false;
            this.lupCustomers.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupCustomers.DataSource = this.bsCustomers;
            this.lupCustomers.DisplayMember = "MainName";
            this.lupCustomers.Name = "lupCustomers";
            this.lupCustomers.ValueMember = "ID";
            // 
            // bsCustomers
            // 
            this.bsCustomers.DataSource = typeof(NorlaVio.BusinessEntities.Customer);
            // 
            // colEquipID
            // 
            this.colEquipID.Caption = "Asset";
            this.colEquipID.ColumnEdit = this.lupEquipment;
            this.colEquipID.FieldName = "EquipID";
            this.colEquipID.Name = "colEquipID";
            this.colEquipID.Visible = true;
            this.colEquipID.VisibleIndex = 11;
            this.colEquipID.Width = 100;
            // 
            // lupEquipment
            // 
            this.lupEquipment.AutoHeight = false;
            this.lupEquipment.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupEquipment.DataSource = this.bsEquipment;
            this.lupEquipment.DisplayMember = "PlantID";
            this.lupEquipment.Name = "lupEquipment";
            this.lupEquipment.ValueMember = "ID";
            // 
            // bsEquipment
            // 
            this.bsEquipment.DataSource = typeof(NorlaVio.BusinessEntities.Equipment);
            // 
            // colJobID
            // 
            this.colJobID.Caption = "Job";
            this.colJobID.ColumnEdit = this.lupJobs;
            this.colJobID.FieldName = "JobID";
            this.colJobID.Name = "colJobID";
            this.colJobID.Visible = true;
            this.colJobID.VisibleIndex = 14;
            this.colJobID.Width = 65;
            // 
            // lupJobs
            // 
            this.lupJobs.AutoHeight = false;
            this.lupJobs.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupJobs.DataSource = this.bsJobs;
            this.lupJobs.DisplayMember = "JobNum";
            this.lupJobs.Name = "lupJobs";
            this.lupJobs.ValueMember = "ID";
            // 
            // bsJobs
            // 
            this.bsJobs.DataSource = typeof(NorlaVio.BusinessEntities.Job);
            // 
            // colJobTypeID
            // 
            this.colJobTypeID.Caption = "JobType";
            this.colJobTypeID.ColumnEdit = this.lupJobTypes;
            this.colJobTypeID.FieldName = "JobTypeID";
            this.colJobTypeID.Name = "colJobTypeID";
            this.colJobTypeID.Visible = true;
            this.colJobTypeID.VisibleIndex = 15;
            this.colJobTypeID.Width = 76;
            // 
            // lupJobTypes
            // 
            this.lupJobTypes.AutoHeight = false;
            this.lupJobTypes.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupJobTypes.DataSource = this.bsJobTypes;
            this.lupJobTypes.DisplayMember = "Description";
            this.lupJobTypes.Name = "lupJobTypes";
            this.lupJobTypes.ValueMember = "ID";
            // 
            // bsJobTypes
            // 
            this.bsJobTypes.DataSource = typeof(NorlaVio.BusinessEntities.JobType);
            // 
            // colEmployee
            // 
            this.colEmployee.Caption = "Person";
            this.colEmployee.ColumnEdit = this.lupEmployees;
            this.colEmployee.FieldName = "EmployeeID";
            this.colEmployee.Name = "colEmployee";
            this.colEmployee.Visible = true;
            this.colEmployee.VisibleIndex = 10;
            // 
            // lupEmployees
            // 
            this.lupEmployees.AutoHeight = false;
            this.lupEmployees.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupEmployees.DataSource = this.bsEmployees;
            this.lupEmployees.DisplayMember = "AKA";
            this.lupEmployees.Name = "lupEmployees";
            this.lupEmployees.ValueMember = "ID";
            // 
            // colEquipType
            // 
            this.colEquipType.Caption = "Equipment Type";
            this.colEquipType.ColumnEdit = this.lupEquipTypes;
            this.colEquipType.FieldName = "EquipTypeID";
            this.colEquipType.Name = "colEquipType";
            this.colEquipType.Visible = true;
            this.colEquipType.VisibleIndex = 16;
            // 
            // lupEquipTypes
            // 
            this.lupEquipTypes.AutoHeight = false;
            this.lupEquipTypes.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupEquipTypes.DataSource = this.bsEquipTypes;
            this.lupEquipTypes.DisplayMember = "Description";
            this.lupEquipTypes.Name = "lupEquipTypes";
            this.lupEquipTypes.NullText = "";
            this.lupEquipTypes.ValueMember = "ID";
            // 
            // bsEquipTypes
            // 
            this.bsEquipTypes.DataSource = typeof(NorlaVio.BusinessEntities.EquipmentType);
            // 
            // colProject
            // 
            this.colProject.Caption = "Project";
            this.colProject.ColumnEdit = this.lupProjects;
            this.colProject.FieldName = "ProjectID";
            this.colProject.Name = "colProject";
            this.colProject.Visible = true;
            this.colProject.VisibleIndex = 17;
            this.colProject.Width = 138;
            // 
            // lupProjects
            // 
            this.lupProjects.AutoHeight = false;
            this.lupProjects.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupProjects.DataSource = this.bsProjects;
            this.lupProjects.DisplayMember = "Description";
            this.lupProjects.Name = "lupProjects";
            this.lupProjects.NullText = "";
            this.lupProjects.ValueMember = "ID";
            // 
            // bsProjects
            // 
            this.bsProjects.DataSource = typeof(NorlaVio.BusinessEntities.Project);
            // 
            // colTimesheet
            // 
            this.colTimesheet.Caption = "Time Sheet";
            this.colTimesheet.ColumnEdit = this.lupTimesheets;
            this.colTimesheet.FieldName = "TimeSheetID";
            this.colTimesheet.Name = "colTimesheet";
            this.colTimesheet.Visible = true;
            this.colTimesheet.VisibleIndex = 18;
            // 
            // lupTimesheets
            // 
            this.lupTimesheets.AutoHeight = false;
            this.lupTimesheets.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupTimesheets.DataSource = this.bsTimeSheets;
            this.lupTimesheets.DisplayMember = "TimeSheetNum";
            this.lupTimesheets.Name = "lupTimesheets";
            this.lupTimesheets.NullText = "";
            this.lupTimesheets.ValueMember = "ID";
            // 
            // bsTimeSheets
            // 
            this.bsTimeSheets.DataSource = typeof(NorlaVio.BusinessEntities.TimeSheet);
            // 
            // colTraining
            // 
            this.colTraining.Caption = "Training";
            this.colTraining.ColumnEdit = this.lupTraining;
            this.colTraining.FieldName = "TrainingID";
            this.colTraining.Name = "colTraining";
            this.colTraining.Visible = true;
            this.colTraining.VisibleIndex = 20;
            // 
            // lupTraining
            // 
            this.lupTraining.AutoHeight = false;
            this.lupTraining.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupTraining.DataSource = this.bsTraining;
            this.lupTraining.DisplayMember = "TrainingCode";
            this.lupTraining.Name = "lupTraining";
            this.lupTraining.NullText = "";
            this.lupTraining.ValueMember = "ID";
            // 
            // bsTraining
            // 
            this.bsTraining.DataSource = typeof(NorlaVio.BusinessEntities.Training);
            // 
            // colCategory
            // 
            this.colCategory.Caption = "Category";
            this.colCategory.ColumnEdit = this.lupDocCats;
            this.colCategory.FieldName = "DocCategory";
            this.colCategory.Name = "colCategory";
            this.colCategory.Visible = true;
            this.colCategory.VisibleIndex = 3;
            // 
            // lupDocCats
            // 
            this.lupDocCats.AutoHeight = false;
            this.lupDocCats.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupDocCats.DataSource = this.bsDocCategories;
            this.lupDocCats.DisplayMember = "Description";
            this.lupDocCats.Name = "lupDocCats";
            this.lupDocCats.NullText = "";
            this.lupDocCats.ValueMember = "ID";
            // 
            // bsDocCategories
            // 
            this.bsDocCategories.DataSource = typeof(NorlaVio.BusinessEntities.DocCategory);
            // 
            // colGroup
            // 
            this.colGroup.Caption = "Group";
            this.colGroup.ColumnEdit = this.lupGroups;
            this.colGroup.FieldName = "DocGroup";
            this.colGroup.Name = "colGroup";
            this.colGroup.Visible = true;
            this.colGroup.VisibleIndex = 24;
            // 
            // lupGroups
            // 
            this.lupGroups.AutoHeight = false;
            this.lupGroups.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupGroups.DataSource = this.bsDocGroups;
            this.lupGroups.DisplayMember = "Description";
            this.lupGroups.Name = "lupGroups";
            this.lupGroups.NullText = "";
            this.lupGroups.ValueMember = "ID";
            // 
            // bsDocGroups
            // 
            this.bsDocGroups.DataSource = typeof(NorlaVio.BusinessEntities.DocGroup);
            // 
            // colStockItem
            // 
            this.colStockItem.Caption = "Stock Item";
            this.colStockItem.FieldName = "StockItemID";
            this.colStockItem.Name = "colStockItem";
            this.colStockItem.Visible = true;
            this.colStockItem.VisibleIndex = 19;
            // 
            // colMSDS
            // 
            this.colMSDS.Caption = "MSDS";
            this.colMSDS.FieldName = "MSDSID";
            this.colMSDS.Name = "colMSDS";
            this.colMSDS.Visible = true;
            this.colMSDS.VisibleIndex = 21;
            // 
            // colSOP
            // 
            this.colSOP.Caption = "SOP";
            this.colSOP.ColumnEdit = this.lupSOPs;
            this.colSOP.FieldName = "SOPID";
            this.colSOP.Name = "colSOP";
            this.colSOP.Visible = true;
            this.colSOP.VisibleIndex = 22;
            // 
            // lupSOPs
            // 
            this.lupSOPs.AutoHeight = false;
            this.lupSOPs.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupSOPs.DataSource = this.bsSOPS;
            this.lupSOPs.DisplayMember = "Title";
            this.lupSOPs.Name = "lupSOPs";
            this.lupSOPs.NullText = "";
            this.lupSOPs.ValueMember = "ID";
            // 
            // bsSOPS
            // 
            this.bsSOPS.DataSource = typeof(NorlaVio.BusinessEntities.SOP);
            // 
            // colCertification
            // 
            this.colCertification.Caption = "Certification";
            this.colCertification.ColumnEdit = this.lupCertifs;
            this.colCertification.FieldName = "CertificationID";
            this.colCertification.Name = "colCertification";
            this.colCertification.Visible = true;
            this.colCertification.VisibleIndex = 23;
            // 
            // lupCertifs
            // 
            this.lupCertifs.AutoHeight = false;
            this.lupCertifs.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupCertifs.DataSource = this.bsCertifs;
            this.lupCertifs.DisplayMember = "CertifName";
            this.lupCertifs.Name = "lupCertifs";
            this.lupCertifs.NullText = "";
            this.lupCertifs.ValueMember = "ID";
            // 
            // bsCertifs
            // 
            this.bsCertifs.DataSource = typeof(NorlaVio.BusinessEntities.Certification);
            // 
            // colChangedBy
            // 
            this.colChangedBy.Caption = "Changed By";
            this.colChangedBy.ColumnEdit = this.lupEmployees;
            this.colChangedBy.FieldName = "ChangedBy";
            this.colChangedBy.Name = "colChangedBy";
            this.colChangedBy.Visible = true;
            this.colChangedBy.VisibleIndex = 9;
            this.colChangedBy.Width = 100;
            // 
            // colAssetType
            // 
            this.colAssetType.Caption = "Asset Type";
            this.colAssetType.ColumnEdit = this.lupEquipTypes;
            this.colAssetType.FieldName = "EquipTypeID";
            this.colAssetType.Name = "colAssetType";
            this.colAssetType.Visible = true;
            this.colAssetType.VisibleIndex = 12;
            // 
            // colTags
            // 
            this.colTags.Caption = "Tags";
            this.colTags.ColumnEdit = this.memoTags;
            this.colTags.FieldName = "DocTags";
            this.colTags.Name = "colTags";
            this.colTags.Visible = true;
            this.colTags.VisibleIndex = 5;
            this.colTags.Width = 147;
            // 
            // memoTags
            // 
            this.memoTags.Appearance.Options.UseTextOptions = true;
            this.memoTags.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.memoTags.Name = "memoTags";
            // 
            // printingSystem
            // 
            this.printingSystem.Links.AddRange(new object[] {
            this.printableComponentLink});
            // 
            // printableComponentLink
            // 
            this.printableComponentLink.Component = this.xdg;
            this.printableComponentLink.ImageCollection.ImageStream = ((DevExpress.Utils.ImageCollectionStreamer)(resources.GetObject("printableComponentLink.ImageCollection.ImageStream")));
            this.printableComponentLink.PaperKind = System.Drawing.Printing.PaperKind.A4;
            this.printableComponentLink.PrintingSystemBase = this.printingSystem;
            this.printableComponentLink.CreateMarginalHeaderArea += new DevExpress.XtraPrinting.CreateAreaEventHandler(this.printableComponentLink_CreateMarginalHeaderArea);
            this.printableComponentLink.CreateMarginalFooterArea += new DevExpress.XtraPrinting.CreateAreaEventHandler(this.printableComponentLink_CreateMarginalFooterArea);
            // 
            // timer
            // 
            this.timer.Interval = 1000;
            this.timer.Tick += new System.EventHandler(this.timer_Tick);
            // 
            // BrowseDocManagements
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1027, 600);
            this.ControlBox = false;
            this.Controls.Add(this.xdg);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Name = "BrowseDocManagements";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "Browse Documents";
            this.Load += new System.EventHandler(this.BrowseDocManagements_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsDocManagements)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barFilterMgr)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLayouts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDocTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupSupervisors)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCustomers)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCustomers)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEquipment)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipment)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupJobs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupJobTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmployees)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEquipTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupProjects)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjects)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupTimesheets)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTimeSheets)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupTraining)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTraining)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDocCats)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocCategories)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupGroups)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocGroups)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupSOPs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSOPS)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCertifs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCertifs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoTags)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.printingSystem)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.printableComponentLink.ImageCollection)).EndInit();
            this.ResumeLayout(false);
        }
    }
}
