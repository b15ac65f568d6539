/*
 * Shows inspection records in a read-only grid whose id columns display text from lookup lists,
 * and lets the user open, add, delete, print and report on them. On Load, the saved layouts for
 * this form are fetched and any one named DEFAULT is selected, which restores it through
 * EditValueChanged and GetLayout. RefreshData then loads the records and the lookup lists, and
 * permissions decide whether New and Delete are shown. Opening a record from the grid and deleting
 * one both read the focused row's ID into intID and end with RefreshData. Loading and saving
 * layouts run the same per-user or shared query, which decides what the Filter Manager lists.
 */
namespace NorlaVio.UserInterface
{
    using DevExpress.Utils;
    using DevExpress.XtraBars;
    using DevExpress.XtraEditors;
    using DevExpress.XtraEditors.Controls;
    using DevExpress.XtraEditors.Repository;
    using DevExpress.XtraGrid;
    using DevExpress.XtraGrid.Columns;
    using DevExpress.XtraGrid.Views;
    using DevExpress.XtraGrid.Views.Base;
    using DevExpress.XtraGrid.Views.Grid;
    using DevExpress.XtraPrinting;
    using DevExpress.XtraReports.UI;
    using System;
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.Drawing;
    using System.IO;
    using System.Text;
    using System.Windows.Forms;
    using NorlaVio.BusinessEntities;
    using NorlaVio.BusinessLogicLayer;

    /// <summary>
    /// Read-only browse screen for inspection records. Each id column in the grid is turned into
    /// readable text through a lookup bound to its own list, so those lists must be loaded
    /// alongside the records.
    /// </summary>
    public class BrowsePreStarts : XtraForm
    {
        private IContainer components;
        /// <summary>
        /// Id of the focused row, written just before a delete or an open. It is only read within
        /// the same handler that sets it.
        /// </summary>
        private int intID;
        /// <summary>
        /// Replaced by a fresh list on every RefreshData and bound through bsPreStarts, so the grid
        /// always shows the latest fetch.
        /// </summary>
        private List<PreStart> PreStarts;
        private List<Employee> employees;
        private List<Equipment> equipment;
        private List<Job> jobs;
        /// <summary>
        /// Filled in Load only when layout saving is on, and filled again after each successful
        /// save from the Filter Manager.
        /// </summary>
        private List<Layout> layouts;
        private List<EquipmentType> asssetTypes;
        private System.Windows.Forms.BindingSource bsPreStarts;
        private DevExpress.XtraBars.BarManager barManager;
        private DevExpress.XtraBars.Bar bar1;
        private DevExpress.XtraBars.BarButtonItem btnRefresh;
        private DevExpress.XtraBars.BarButtonItem btnNew;
        private DevExpress.XtraBars.BarButtonItem btnDelete;
        private DevExpress.XtraBars.BarButtonItem btnClose;
        private DevExpress.XtraBars.BarDockControl barDockControlTop;
        private DevExpress.XtraBars.BarDockControl barDockControlBottom;
        private DevExpress.XtraBars.BarDockControl barDockControlLeft;
        private DevExpress.XtraBars.BarDockControl barDockControlRight;
        private DevExpress.XtraGrid.GridControl xdg;
        private DevExpress.XtraGrid.Views.Grid.GridView gvw;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipmentID;
        private DevExpress.XtraGrid.Columns.GridColumn colPreStartDate;
        private DevExpress.XtraGrid.Columns.GridColumn colOperator;
        private DevExpress.XtraGrid.Columns.GridColumn colFormNum;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipHours;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipKlms;
        private DevExpress.XtraGrid.Columns.GridColumn colJobID;
        /// <summary>
        /// Each lookup maps a stored ID to a display field of its own list. The pairs are set in
        /// InitializeComponent, and a row whose ID is missing from the list shows blank because
        /// NullText is empty.
        /// </summary>
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEquip;
        private System.Windows.Forms.BindingSource bsEquipment;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEmployees;
        private System.Windows.Forms.BindingSource bsEmployees;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupJobs;
        private System.Windows.Forms.BindingSource bsJobs;
        private DevExpress.XtraBars.BarEditItem barLayout;
        /// <summary>
        /// The editor hosted by barLayout. Its value is a layout ID and its text is the layout
        /// name, which also serves as the name typed when saving.
        /// </summary>
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit barFilterMgr;
        private System.Windows.Forms.BindingSource bsLayouts;
        private DevExpress.XtraGrid.Columns.GridColumn colProjectID;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupProjects;
        private System.Windows.Forms.BindingSource bsProjects;
        private DevExpress.XtraBars.BarSubItem mnuReports;
        private BarButtonItem mnuPrestartSummary;
        private DevExpress.XtraGrid.Columns.GridColumn colFuelUsed;
        private DevExpress.XtraBars.BarButtonItem btnPrint;
        private DevExpress.XtraPrinting.PrintingSystem printingSystem;
        private DevExpress.XtraPrinting.PrintableComponentLink printableComponentLink;
        private DevExpress.XtraGrid.Columns.GridColumn colAssetType;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupAssetTypes;
        private System.Windows.Forms.BindingSource bsAssetTypes;
    
        /// <summary>
        /// Only builds the controls. Data and layouts wait for the Load event.
        /// </summary>
        public BrowsePreStarts()
        {
            this.InitializeComponent();
        }

        /// <summary>
        /// Order matters here: saved layouts load and the default is applied first, then data
        /// loads, then New and Delete are shown or hidden by the user's permissions.
        /// </summary>
        private void BrowsePreStarts_Load(object sender, EventArgs e)
        {
            // With layout saving turned off, the layout list is never loaded and the Filter
            // Manager stays empty.
            if (GlobalVars.gboolSaveLayouts)
            {
                // The preference chooses between layouts kept per user and layouts shared by every
                // user of this form. Both queries key on the form's Name in upper case,
                // "BROWSEPRESTARTS".
                if (Convert.ToBoolean(NorlaVio_Prefs.GetField(Constants.NorlaVio_PrefFields.UserLayouts)))
                {
                    // Narrows the shared query to rows whose EmpID equals the signed-in user, so
                    // each user sees only their own layouts.
                    this.layouts = Layouts.FindBy(Constants.LayoutFields.LayoutType, "=", base.Name.ToUpper(), Constants.LayoutFields.EmpID, "=", GlobalVars.gintUserID);
                }
                else
                {
                    this.layouts = Layouts.FindBy(Constants.LayoutFields.LayoutType, "=", base.Name.ToUpper());
                }
                // The drop-down now offers exactly the fetched layouts, and the DEFAULT search
                // below runs over the same list.
                this.bsLayouts.DataSource = this.layouts;
                ((RepositoryItemLookUpEditBase) this.barFilterMgr).DataSource = this.bsLayouts;
                foreach (Layout layout in this.layouts)
                {
                    // Trim lets padded names match, but the match is case-sensitive. There is no
                    // break, so if several layouts are named DEFAULT, the last one in the list
                    // wins. Setting EditValue raises EditValueChanged, which restores that layout
                    // straight away.
                    if (layout.LayoutName.Trim() == "DEFAULT")
                    {
                        this.barLayout.EditValue = layout.ID;
                    }
                }
            }
            // Layout restore only touches the grid's view settings, so it can run before any rows
            // are bound.
            this.RefreshData();
            // Buttons are hidden outright rather than disabled, so users without the permission
            // never see them.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.NewPrestarts))
            {
                this.btnNew.Visibility = BarItemVisibility.Always;
            }
            else
            {
                this.btnNew.Visibility = BarItemVisibility.Never;
            }
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.DeletePrestarts))
            {
                this.btnDelete.Visibility = BarItemVisibility.Always;
            }
            else
            {
                this.btnDelete.Visibility = BarItemVisibility.Never;
            }
        }

        private void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Id 0 opens the editor for a new record. It is shown modeless and this list is not
            // refreshed afterwards, so a new record appears only after Refresh.
            new CRUDPreStart(0).Show();
        }

        private void btnClose_ItemClick(object sender, ItemClickEventArgs e)
        {
            this.Dispose(true);
            base.Close();
        }

        private void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Button2, No, is the default, so pressing Enter cancels the delete.
            if (XtraMessageBox.Show("Are you sure you want to delete this Inspection?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // With no focused row the cell value is null, and Convert.ToInt32 turns null into
                // 0.
                this.intID = Convert.ToInt32(this.gvw.GetFocusedRowCellValue("ID"));
                PreStart entity = NorlaVio.BusinessLogicLayer.PreStarts.FindByID(this.intID);
                // The audit entry is written only when Delete reports success. The list is
                // reloaded either way.
                if (NorlaVio.BusinessLogicLayer.PreStarts.Delete(entity))
                {
                    // FormNum comes from the entity fetched before the delete, so it is still
                    // available here.
                    Utils.UpdateAudit("DELETE Inspection: " + entity.FormNum, GlobalVars.gintUserID);
                }
                this.RefreshData();
            }
        }

        /// <summary>
        /// Previews the grid on A4 paper, the paper size set on the link in InitializeComponent.
        /// </summary>
        private void btnPrint_ItemClick(object sender, ItemClickEventArgs e)
        {
            // These options are reapplied on every print. AutoResetPrintDocument rebuilds the
            // document from the grid's current filter, sort and grouping.
            this.gvw.OptionsPrint.AllowCancelPrintExport = true;
            this.gvw.OptionsPrint.AutoResetPrintDocument = true;
            // With AutoWidth off, columns print at their grid widths instead of being squeezed to
            // fit the page, so a wide layout can run onto more pages.
            this.gvw.OptionsPrint.AutoWidth = false;
            this.gvw.OptionsPrint.PrintDetails = true;
            this.gvw.OptionsPrint.PrintFilterInfo = true;
            this.gvw.OptionsPrint.PrintFooter = true;
            this.gvw.OptionsPrint.PrintGroupFooter = true;
            this.gvw.OptionsPrint.PrintHeader = true;
            this.gvw.OptionsPrint.PrintHorzLines = true;
            this.gvw.OptionsPrint.ShowPrintExportProgress = true;
            this.gvw.OptionsPrint.UsePrintStyles = true;
            // The link is bound to xdg, and its header and footer come from the CreateMarginal
            // handlers below.
            this.printableComponentLink.ShowPreview();
        }

        private void btnRefresh_ItemClick(object sender, ItemClickEventArgs e)
        {
            this.RefreshData();
        }

        /// <summary>
        /// Saves the current grid and form layout under the typed name, then refreshes the list so
        /// the new entry can be picked.
        /// </summary>
        private void barFilterMgr_ButtonClick(object sender, ButtonPressedEventArgs e)
        {
            // Only the Glyph button saves. The Combo button just opens the drop-down list.
            if (e.Button.Kind == ButtonPredefines.Glyph)
            {
                // Whatever is typed in the editor becomes the layout name.
                string text = (sender as LookUpEdit).Text;
                // The form's size and position are saved together with the grid layout.
                if (FormUtils.SaveLayout(text, this.xdg, base.Name, base.Width, base.Height, base.Location.X, base.Location.Y, true, true))
                {
                    // Same query as in Load. Any change to how layouts are selected must be made
                    // in both places, or the list after a save will differ from the list at
                    // startup.
                    if (Convert.ToBoolean(NorlaVio_Prefs.GetField(Constants.NorlaVio_PrefFields.UserLayouts)))
                    {
                        this.layouts = Layouts.FindBy(Constants.LayoutFields.LayoutType, "=", base.Name.ToUpper(), Constants.LayoutFields.EmpID, "=", GlobalVars.gintUserID);
                    }
                    else
                    {
                        this.layouts = Layouts.FindBy(Constants.LayoutFields.LayoutType, "=", base.Name.ToUpper());
                    }
                    // Only the list is replaced here. The selected layout is not set, so no
                    // restore follows a save.
                    this.bsLayouts.DataSource = this.layouts;
                }
            }
        }

        /// <summary>
        /// Runs for every change of selection, whether the user picks a layout or Load selects
        /// DEFAULT.
        /// </summary>
        private void barLayout_EditValueChanged(object sender, EventArgs e)
        {
            this.GetLayout();
        }

        /// <summary>
        /// Whichever view raised the event, the ID is always read from gvw's focused row.
        /// </summary>
        private void CrudPreStart(object sender, EventArgs e)
        {
            // Only double clicks raised by a grid view open a record.
            if (sender is BaseView)
            {
                this.intID = Convert.ToInt32(this.gvw.GetFocusedRowCellValue("ID"));
                // The editor is modal and disposed on close. Data is then reloaded so changes made
                // in it show in the list.
                using (CRUDPreStart preStart = new CRUDPreStart(this.intID))
                {
                    preStart.ShowDialog();
                }
                // Reloads after every close of the editor, whether or not anything was saved.
                this.RefreshData();
            }
        }

        /// <summary>
        /// Restores the selected layout onto the grid and the form. When FindByID returns null,
        /// nothing changes.
        /// </summary>
        private void GetLayout()
        {
            // A null EditValue converts to 0.
            int id = Convert.ToInt32(this.barLayout.EditValue);
            Layout layout = Layouts.FindByID(id);
            if (layout != null)
            {
                // The stored XML is encoded as UTF-8, the encoding it was read with when saved.
                byte[] bytes = Encoding.UTF8.GetBytes(layout.XMLFile);
                // The stream starts at position 0, so the restore reads the whole XML from its
                // beginning.
                MemoryStream stream = new MemoryStream(bytes);
                // FullLayout restores columns, sorting, grouping and filters. Because the view
                // stores all options and appearance, styling is restored too.
                this.xdg.MainView.RestoreLayoutFromStream(stream, OptionsLayoutBase.FullLayout);
                // Form size and position are part of the saved layout and are restored along with
                // it.
                base.Width = layout.FormWidth;
                base.Height = layout.FormHeight;
                // The saved coordinates are used as stored. Because this runs after the form is
                // shown, they replace the CenterScreen start position.
                base.Location = new Point(layout.FormX, layout.FormY);
            }
        }

        /// <summary>
        /// The sender is gvw, a GridView and therefore a BaseView, so the check in CrudPreStart
        /// passes.
        /// </summary>
        private void gvw_DoubleClick(object sender, EventArgs e)
        {
            this.CrudPreStart(sender, e);
        }

        /// <summary>
        /// The report is built without arguments, so nothing from this grid's filter or selection
        /// is passed to it.
        /// </summary>
        private void mnuPrestartSummary_ItemClick(object sender, ItemClickEventArgs e)
        {
            // The report is disposed once its modal preview closes.
            using (rptPreStartSummary summary = new rptPreStartSummary())
            {
                summary.ShowPreviewDialog();
            }
        }

        /// <summary>
        /// Draws a fixed line of text in 8-point Tahoma in the page's bottom margin.
        /// </summary>
        private void printableComponentLink_CreateMarginalFooterArea(object sender, CreateAreaEventArgs e)
        {
            string text = string.Format("{0}Printed by NorlaVio            www.softwarevendor.example", Environment.NewLine);
            e.Graph.StringFormat = new BrickStringFormat(StringAlignment.Center);
            e.Graph.Font = new Font("Tahoma", 8f, FontStyle.Regular);
            // Both bands are 50 units tall, span the full printable width and centre their text.
            // The leading newline pushes the footer text down one line.
            RectangleF brickPageRect = new RectangleF(0f, 0f, e.Graph.ClientPageSize.Width, 50f);
            e.Graph.DrawString(text, Color.Black, brickPageRect, BorderSide.None);
        }

        private void printableComponentLink_CreateMarginalHeaderArea(object sender, CreateAreaEventArgs e)
        {
            // The first line is the trading name and the second is the title.
            string text = string.Format("{0}{1}Inspection Register", GlobalVars.gstrTradingAs, Environment.NewLine);
            e.Graph.StringFormat = new BrickStringFormat(StringAlignment.Center);
            // The header uses 16-point bold Tahoma, twice the footer's size, and both lines share
            // the same 50-unit band.
            e.Graph.Font = new Font("Tahoma", 16f, FontStyle.Bold);
            RectangleF brickPageRect = new RectangleF(0f, 0f, e.Graph.ClientPageSize.Width, 50f);
            e.Graph.DrawString(text, Color.Black, brickPageRect, BorderSide.None);
        }

        /// <summary>
        /// Six queries run one after another, and none of their results is checked here before
        /// binding.
        /// </summary>
        private void RefreshData()
        {
            // Every lookup list is reloaded together with the records, so a record that refers to
            // a newly added asset, employee, job or type still shows its display text.
            this.PreStarts = NorlaVio.BusinessLogicLayer.PreStarts.Find();
            this.employees = NorlaVio.BusinessLogicLayer.Employees.Find();
            this.equipment = NorlaVio.BusinessLogicLayer.Equipments.Find();
            this.jobs = NorlaVio.BusinessLogicLayer.Jobs.Find();
            this.asssetTypes = NorlaVio.BusinessLogicLayer.EquipmentTypes.Find();
            // Projects is the only list not kept in a field. Only bsProjects holds it after this
            // method returns.
            List<Project> projects = NorlaVio.BusinessLogicLayer.Projects.Find();
            // Rebinding happens only after every list has been fetched.
            this.bsPreStarts.DataSource = this.PreStarts;
            this.bsEmployees.DataSource = this.employees;
            this.bsEquipment.DataSource = this.equipment;
            this.bsJobs.DataSource = this.jobs;
            this.bsAssetTypes.DataSource = this.asssetTypes;
            this.bsProjects.DataSource = projects;
        }

        /// <summary>
        /// Also reached from btnClose_ItemClick, which calls Dispose(true) before Close.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // components owns the binding sources, the bar manager and the printing objects, so
            // disposing it releases them all.
            if (disposing && (this.components != null))
            {
                this.components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds the toolbar, the grid and the printing link, and registers every binding source,
        /// the bar manager and the printing objects with components. The lookups map EquipmentID to
        /// PlantID, AssetTypeID to Description, Operator to AKA, JobID to JobNum and ProjectID to
        /// ProjectNum, each matched on ID. The grid is read-only and sorted by date, newest first.
        /// Its footer shows MAX for hours and kilometres and SUM for fuel with up to two decimals,
        /// for example 12.5 as "SUM=12.5" and 12 as "SUM=12". Groups show the same maximums and
        /// sum. BeginInit and EndInit bracket the setup, so properties can be set in any order.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            ComponentResourceManager resources = new ComponentResourceManager(typeof(BrowsePreStarts));
            SerializableAppearanceObject fgParams = new SerializableAppearanceObject();
            this.bsPreStarts = new BindingSource(this.components);
            this.barManager = new DevExpress.XtraBars.BarManager(this.components);
            this.bar1 = new DevExpress.XtraBars.Bar();
            this.btnRefresh = new DevExpress.XtraBars.BarButtonItem();
            this.btnNew = new DevExpress.XtraBars.BarButtonItem();
            this.btnDelete = new DevExpress.XtraBars.BarButtonItem();
            this.btnPrint = new DevExpress.XtraBars.BarButtonItem();
            this.mnuReports = new DevExpress.XtraBars.BarSubItem();
            this.mnuPrestartSummary = new DevExpress.XtraBars.BarButtonItem();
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
            this.colEquipmentID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupEquip = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsEquipment = new System.Windows.Forms.BindingSource(this.components);
            this.colAssetType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupAssetTypes = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsAssetTypes = new System.Windows.Forms.BindingSource(this.components);
            this.colPreStartDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colOperator = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupEmployees = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsEmployees = new System.Windows.Forms.BindingSource(this.components);
            this.colFormNum = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colEquipHours = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colEquipKlms = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colJobID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupJobs = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsJobs = new System.Windows.Forms.BindingSource(this.components);
            this.colProjectID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupProjects = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsProjects = new System.Windows.Forms.BindingSource(this.components);
            this.colFuelUsed = new DevExpress.XtraGrid.Columns.GridColumn();
            this.printingSystem = new DevExpress.XtraPrinting.PrintingSystem(this.components);
            this.printableComponentLink = new DevExpress.XtraPrinting.PrintableComponentLink(this.components);
            ((ISupportInitialize) this.bsPreStarts).BeginInit();
            ((ISupportInitialize) this.barManager).BeginInit();
            ((ISupportInitialize) this.barFilterMgr).BeginInit();
            ((ISupportInitialize) this.bsLayouts).BeginInit();
            ((ISupportInitialize) this.xdg).BeginInit();
            ((ISupportInitialize) this.gvw).BeginInit();
            ((ISupportInitialize) this.lupEquip).BeginInit();
            ((ISupportInitialize) this.bsEquipment).BeginInit();
            ((ISupportInitialize) this.lupAssetTypes).BeginInit();
            ((ISupportInitialize) this.bsAssetTypes).BeginInit();
            ((ISupportInitialize) this.lupEmployees).BeginInit();
            ((ISupportInitialize) this.bsEmployees).BeginInit();
            ((ISupportInitialize) this.lupJobs).BeginInit();
            ((ISupportInitialize) this.bsJobs).BeginInit();
            ((ISupportInitialize) this.lupProjects).BeginInit();
            ((ISupportInitialize) this.bsProjects).BeginInit();
            ((ISupportInitialize) this.printingSystem).BeginInit();
            ((ISupportInitialize) this.printableComponentLink.ImageCollection).BeginInit();
            base.SuspendLayout();
            this.bsPreStarts.DataSource = typeof(PreStart);
            this.barManager.Bars.AddRange(new DevExpress.XtraBars.Bar[] { this.bar1 });
            this.barManager.DockControls.Add(this.barDockControlTop);
            this.barManager.DockControls.Add(this.barDockControlBottom);
            this.barManager.DockControls.Add(this.barDockControlLeft);
            this.barManager.DockControls.Add(this.barDockControlRight);
            this.barManager.Form = this;
            this.barManager.HideBarsWhenMerging = false;
            this.barManager.Items.AddRange(new BarItem[] { this.btnRefresh, this.btnNew, this.btnDelete, this.btnClose, this.barLayout, this.mnuReports, this.mnuPrestartSummary, this.btnPrint });
            this.barManager.MaxItemId = 11;
            this.barManager.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] { this.barFilterMgr });
            this.bar1.BarName = "Tools";
            this.bar1.DockCol = 0;
            this.bar1.DockRow = 0;
            this.bar1.DockStyle = BarDockStyle.Top;
            this.bar1.LinksPersistInfo.AddRange(new LinkPersistInfo[] { new LinkPersistInfo(this.btnRefresh), new LinkPersistInfo(this.btnNew), new LinkPersistInfo(this.btnDelete), new LinkPersistInfo(this.btnPrint), new LinkPersistInfo(this.mnuReports), new LinkPersistInfo(BarLinkUserDefines.Width, this.barLayout, "", true, true, true, 0, null, BarItemPaintStyle.CaptionGlyph), new LinkPersistInfo(this.btnClose) });
            this.bar1.OptionsBar.UseWholeRow = true;
            this.bar1.Text = "Tools";
            this.btnRefresh.Caption = "Refresh";
            this.btnRefresh.Glyph = NorlaVio.UserInterface.Properties.Resources.Refresh;
            this.btnRefresh.Id = 0;
            this.btnRefresh.ItemShortcut = new BarShortcut((Keys.Control | Keys.R));
            this.btnRefresh.Name = "btnRefresh";
            this.btnRefresh.ItemClick += new ItemClickEventHandler(this.btnRefresh_ItemClick);
            this.btnNew.Caption = "New";
            this.btnNew.Glyph = NorlaVio.UserInterface.Properties.Resources.Add;
            this.btnNew.Id = 0;
            this.btnNew.ItemShortcut = new BarShortcut((Keys.Control | Keys.N));
            this.btnNew.Name = "btnNew";
            this.btnNew.ItemClick += new ItemClickEventHandler(this.btnAdd_ItemClick);
            this.btnDelete.Caption = "Delete";
            this.btnDelete.Glyph = NorlaVio.UserInterface.Properties.Resources.Delete;
            this.btnDelete.Id = 0;
            this.btnDelete.ItemShortcut = new BarShortcut((Keys.Control | Keys.D));
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.ItemClick += new ItemClickEventHandler(this.btnDelete_ItemClick);
            this.btnPrint.Caption = "Print";
            this.btnPrint.Glyph = NorlaVio.UserInterface.Properties.Resources.Print;
            this.btnPrint.Id = 10;
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.ItemClick += new ItemClickEventHandler(this.btnPrint_ItemClick);
            this.mnuReports.Caption = "Reports";
            this.mnuReports.Id = 7;
            this.mnuReports.LinksPersistInfo.AddRange(new LinkPersistInfo[] { new LinkPersistInfo(this.mnuPrestartSummary) });
            this.mnuReports.Name = "mnuReports";
            this.mnuPrestartSummary.Caption = "Inspections Summary";
            this.mnuPrestartSummary.Id = 8;
            this.mnuPrestartSummary.Name = "mnuPrestartSummary";
            this.mnuPrestartSummary.ItemClick += new ItemClickEventHandler(this.mnuPrestartSummary_ItemClick);
            this.barLayout.Caption = "Filter Manager:";
            this.barLayout.Edit = this.barFilterMgr;
            this.barLayout.Id = 6;
            this.barLayout.Name = "barLayout";
            this.barLayout.Width = 0xd5;
            this.barLayout.EditValueChanged += new EventHandler(this.barLayout_EditValueChanged);
            this.barFilterMgr.AutoHeight = false;
            this.barFilterMgr.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo), new EditorButton(ButtonPredefines.Glyph, "", -1, true, true, false, ImageLocation.MiddleCenter, (Image) resources.GetObject("barFilterMgr.Buttons"), new DevExpress.Utils.KeyShortcut(Keys.None), fgParams, "Save current Filter/Layout", null, null, true) });
            this.barFilterMgr.Columns.AddRange(new LookUpColumnInfo[] { new LookUpColumnInfo("ID", "ID", 0x22, FormatType.Numeric, "", false, HorzAlignment.Far), new LookUpColumnInfo("LayoutName", "Layout Name", 200, FormatType.None, "", true, HorzAlignment.Near) });
            this.barFilterMgr.DataSource = this.bsLayouts;
            this.barFilterMgr.DisplayMember = "LayoutName";
            this.barFilterMgr.DropDownRows = 20;
            this.barFilterMgr.Name = "barFilterMgr";
            this.barFilterMgr.NullText = "";
            this.barFilterMgr.TextEditStyle = TextEditStyles.Standard;
            this.barFilterMgr.ValueMember = "ID";
            this.barFilterMgr.ButtonClick += new ButtonPressedEventHandler(this.barFilterMgr_ButtonClick);
            this.bsLayouts.DataSource = typeof(Layout);
            this.btnClose.Alignment = BarItemLinkAlignment.Right;
            this.btnClose.Caption = "Close";
            this.btnClose.Glyph = NorlaVio.UserInterface.Properties.Resources.Exit;
            this.btnClose.Id = 0;
            this.btnClose.ItemShortcut = new BarShortcut((Keys.Control | Keys.X));
            this.btnClose.Name = "btnClose";
            this.btnClose.ItemClick += new ItemClickEventHandler(this.btnClose_ItemClick);
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = DockStyle.Top;
            this.barDockControlTop.Location = new Point(0, 0);
            this.barDockControlTop.Size = new Size(0x32b, 0x20);
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = DockStyle.Bottom;
            this.barDockControlBottom.Location = new Point(0, 0x241);
            this.barDockControlBottom.Size = new Size(0x32b, 0);
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = DockStyle.Left;
            this.barDockControlLeft.Location = new Point(0, 0x20);
            this.barDockControlLeft.Size = new Size(0, 0x221);
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = DockStyle.Right;
            this.barDockControlRight.Location = new Point(0x32b, 0x20);
            this.barDockControlRight.Size = new Size(0, 0x221);
            this.xdg.DataSource = this.bsPreStarts;
            this.xdg.Dock = DockStyle.Fill;
            this.xdg.Location = new Point(0, 0x20);
            this.xdg.MainView = this.gvw;
            this.xdg.MenuManager = this.barManager;
            this.xdg.Name = "xdg";
            this.xdg.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] { this.lupEquip, this.lupEmployees, this.lupJobs, this.lupProjects, this.lupAssetTypes });
            this.xdg.Size = new Size(0x32b, 0x221);
            this.xdg.TabIndex = 10;
            this.xdg.ViewCollection.AddRange(new BaseView[] { this.gvw });
            this.gvw.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvw.Appearance.HeaderPanel.TextOptions.HAlignment = HorzAlignment.Center;
            this.gvw.Appearance.HeaderPanel.TextOptions.WordWrap = WordWrap.Wrap;
            this.gvw.ColumnPanelRowHeight = 0x23;
            this.gvw.Columns.AddRange(new GridColumn[] { this.colEquipmentID, this.colAssetType, this.colPreStartDate, this.colOperator, this.colFormNum, this.colEquipHours, this.colEquipKlms, this.colJobID, this.colProjectID, this.colFuelUsed });
            this.gvw.FocusRectStyle = DrawFocusRectStyle.RowFocus;
            this.gvw.GridControl = this.xdg;
            this.gvw.GroupFormat = "[#image]{1} {2}";
            this.gvw.GroupSummary.AddRange(new GridSummaryItem[] { new GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Max, "EquipHours", null, ""), new GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Max, "EquipKlms", null, ""), new GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "FuelUsed", null, "") });
            this.gvw.Name = "gvw";
            this.gvw.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvw.OptionsBehavior.Editable = false;
            this.gvw.OptionsFilter.UseNewCustomFilterDialog = true;
            this.gvw.OptionsLayout.StoreAllOptions = true;
            this.gvw.OptionsLayout.StoreAppearance = true;
            this.gvw.OptionsView.ColumnAutoWidth = false;
            this.gvw.OptionsView.EnableAppearanceEvenRow = true;
            this.gvw.OptionsView.EnableAppearanceOddRow = true;
            this.gvw.OptionsView.ShowFooter = true;
            this.gvw.SortInfo.AddRange(new GridColumnSortInfo[] { new GridColumnSortInfo(this.colPreStartDate, DevExpress.Data.ColumnSortOrder.Descending) });
            this.gvw.DoubleClick += new EventHandler(this.gvw_DoubleClick);
            this.colEquipmentID.Caption = "Asset";
            this.colEquipmentID.ColumnEdit = this.lupEquip;
            this.colEquipmentID.FieldName = "EquipmentID";
            this.colEquipmentID.Name = "colEquipmentID";
            this.colEquipmentID.Visible = true;
            this.colEquipmentID.VisibleIndex = 2;
            this.colEquipmentID.Width = 0xa4;
            this.lupEquip.AutoHeight = false;
            this.lupEquip.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo) });
            this.lupEquip.DataSource = this.bsEquipment;
            this.lupEquip.DisplayMember = "PlantID";
            this.lupEquip.Name = "lupEquip";
            this.lupEquip.NullText = "";
            this.lupEquip.ValueMember = "ID";
            this.bsEquipment.DataSource = typeof(Equipment);
            this.colAssetType.Caption = "Asset Type";
            this.colAssetType.ColumnEdit = this.lupAssetTypes;
            this.colAssetType.FieldName = "AssetTypeID";
            this.colAssetType.Name = "colAssetType";
            this.colAssetType.Visible = true;
            this.colAssetType.VisibleIndex = 9;
            this.colAssetType.Width = 0x6a;
            this.lupAssetTypes.AutoHeight = false;
            this.lupAssetTypes.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo) });
            this.lupAssetTypes.DataSource = this.bsAssetTypes;
            this.lupAssetTypes.DisplayMember = "Description";
            this.lupAssetTypes.Name = "lupAssetTypes";
            this.lupAssetTypes.NullText = "";
            this.lupAssetTypes.ValueMember = "ID";
            this.bsAssetTypes.DataSource = typeof(EquipmentType);
            this.colPreStartDate.Caption = "Date";
            this.colPreStartDate.FieldName = "PreStartDate";
            this.colPreStartDate.Name = "colPreStartDate";
            this.colPreStartDate.Visible = true;
            this.colPreStartDate.VisibleIndex = 0;
            this.colPreStartDate.Width = 100;
            this.colOperator.Caption = "Operator";
            this.colOperator.ColumnEdit = this.lupEmployees;
            this.colOperator.FieldName = "Operator";
            this.colOperator.Name = "colOperator";
            this.colOperator.Visible = true;
            this.colOperator.VisibleIndex = 6;
            this.colOperator.Width = 100;
            this.lupEmployees.AutoHeight = false;
            this.lupEmployees.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo) });
            this.lupEmployees.DataSource = this.bsEmployees;
            this.lupEmployees.DisplayMember = "AKA";
            this.lupEmployees.Name = "lupEmployees";
            this.lupEmployees.NullText = "";
            this.lupEmployees.ValueMember = "ID";
            this.bsEmployees.DataSource = typeof(Employee);
            this.colFormNum.Caption = "Form #";
            this.colFormNum.FieldName = "FormNum";
            this.colFormNum.Name = "colFormNum";
            this.colFormNum.Visible = true;
            this.colFormNum.VisibleIndex = 1;
            this.colFormNum.Width = 60;
            this.colEquipHours.Caption = "Hours";
            this.colEquipHours.DisplayFormat.FormatType = FormatType.Numeric;
            this.colEquipHours.FieldName = "EquipHours";
            this.colEquipHours.Name = "colEquipHours";
            this.colEquipHours.Summary.AddRange(new GridSummaryItem[] { new GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Max, "EquipHours", "MAX={0}") });
            this.colEquipHours.Visible = true;
            this.colEquipHours.VisibleIndex = 3;
            this.colEquipHours.Width = 0x4e;
            this.colEquipKlms.Caption = "Klms";
            this.colEquipKlms.DisplayFormat.FormatType = FormatType.Numeric;
            this.colEquipKlms.FieldName = "EquipKlms";
            this.colEquipKlms.Name = "colEquipKlms";
            this.colEquipKlms.Summary.AddRange(new GridSummaryItem[] { new GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Max, "EquipKlms", "MAX={0}") });
            this.colEquipKlms.Visible = true;
            this.colEquipKlms.VisibleIndex = 4;
            this.colJobID.Caption = "Job";
            this.colJobID.ColumnEdit = this.lupJobs;
            this.colJobID.FieldName = "JobID";
            this.colJobID.Name = "colJobID";
            this.colJobID.Visible = true;
            this.colJobID.VisibleIndex = 8;
            this.colJobID.Width = 0x3b;
            this.lupJobs.AutoHeight = false;
            this.lupJobs.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo) });
            this.lupJobs.DataSource = this.bsJobs;
            this.lupJobs.DisplayMember = "JobNum";
            this.lupJobs.Name = "lupJobs";
            this.lupJobs.NullText = "";
            this.lupJobs.ValueMember = "ID";
            this.bsJobs.DataSource = typeof(Job);
            this.colProjectID.Caption = "Project";
            this.colProjectID.ColumnEdit = this.lupProjects;
            this.colProjectID.FieldName = "ProjectID";
            this.colProjectID.Name = "colProjectID";
            this.colProjectID.Visible = true;
            this.colProjectID.VisibleIndex = 7;
            this.lupProjects.AutoHeight = false;
            this.lupProjects.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo) });
            this.lupProjects.DataSource = this.bsProjects;
            this.lupProjects.DisplayMember = "ProjectNum";
            this.lupProjects.DropDownRows = 20;
            this.lupProjects.Name = "lupProjects";
            this.lupProjects.NullText = "";
            this.lupProjects.ValueMember = "ID";
            this.bsProjects.DataSource = typeof(Project);
            this.colFuelUsed.Caption = "Fuel Used";
            this.colFuelUsed.FieldName = "FuelUsed";
            this.colFuelUsed.Name = "colFuelUsed";
            this.colFuelUsed.Summary.AddRange(new GridSummaryItem[] { new GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "FuelUsed", "SUM={0:0.##}") });
            this.colFuelUsed.Visible = true;
            this.colFuelUsed.VisibleIndex = 5;
            this.colFuelUsed.Width = 0x51;
            this.printingSystem.Links.AddRange(new object[] { this.printableComponentLink });
            this.printableComponentLink.Component = this.xdg;
            this.printableComponentLink.ImageCollection.ImageStream = (ImageCollectionStreamer) resources.GetObject("printableComponentLink.ImageCollection.ImageStream");
            this.printableComponentLink.Owner = null;
            this.printableComponentLink.PaperKind = System.Drawing.Printing.PaperKind.A4;
            this.printableComponentLink.PrintingSystem = this.printingSystem;
            this.printableComponentLink.PrintingSystemBase = this.printingSystem;
            this.printableComponentLink.CreateMarginalHeaderArea += new CreateAreaEventHandler(this.printableComponentLink_CreateMarginalHeaderArea);
            this.printableComponentLink.CreateMarginalFooterArea += new CreateAreaEventHandler(this.printableComponentLink_CreateMarginalFooterArea);
            base.AutoScaleDimensions = new SizeF(6f, 13f);
            base.AutoScaleMode = AutoScaleMode.Font;
            base.ClientSize = new Size(0x32b, 0x241);
            base.ControlBox = false;
            base.Controls.Add(this.xdg);
            base.Controls.Add(this.barDockControlLeft);
            base.Controls.Add(this.barDockControlRight);
            base.Controls.Add(this.barDockControlBottom);
            base.Controls.Add(this.barDockControlTop);
            base.MinimizeBox = false;
            base.Name = "BrowsePreStarts";
            base.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Browse Inspections";
            base.Load += new EventHandler(this.BrowsePreStarts_Load);
            ((ISupportInitialize) this.bsPreStarts).EndInit();
            ((ISupportInitialize) this.barManager).EndInit();
            ((ISupportInitialize) this.barFilterMgr).EndInit();
            ((ISupportInitialize) this.bsLayouts).EndInit();
            ((ISupportInitialize) this.xdg).EndInit();
            ((ISupportInitialize) this.gvw).EndInit();
            ((ISupportInitialize) this.lupEquip).EndInit();
            ((ISupportInitialize) this.bsEquipment).EndInit();
            ((ISupportInitialize) this.lupAssetTypes).EndInit();
            ((ISupportInitialize) this.bsAssetTypes).EndInit();
            ((ISupportInitialize) this.lupEmployees).EndInit();
            ((ISupportInitialize) this.bsEmployees).EndInit();
            ((ISupportInitialize) this.lupJobs).EndInit();
            ((ISupportInitialize) this.bsJobs).EndInit();
            ((ISupportInitialize) this.lupProjects).EndInit();
            ((ISupportInitialize) this.bsProjects).EndInit();
            ((ISupportInitialize) this.printingSystem).EndInit();
            ((ISupportInitialize) this.printableComponentLink.ImageCollection).EndInit();
            base.ResumeLayout(false);
        }
    }
}
