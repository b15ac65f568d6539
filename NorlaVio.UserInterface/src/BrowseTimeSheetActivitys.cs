/*
 * Shows every time sheet activity in a read-only grid and turns the stored IDs into readable names
 * through lookup columns. Those lookups are fed by lists that are fetched again on every refresh.
 * On load, the form first loads the saved grid layouts for this form and restores the one named
 * DEFAULT, then loads the data. The toolbar refreshes, adds, deletes (with a confirmation and an
 * audit entry), prints, and saves layouts. Double-clicking a row opens the modal editor for that
 * row's activity and its time sheet, then reloads everything once the editor closes.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using System.IO;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Browse screen for time sheet activities. The grid is read-only, and editing happens in
    /// CRUDTimeSheetActivity, opened from a double-click.
    /// </summary>
    public class BrowseTimeSheetActivitys : DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// Set only by the delete handler, from the ID cell of the focused row.
        /// </summary>
        private int intID;
        public string layoutFile;

        /// <summary>
        /// The list behind the grid; RefreshData replaces it with a new list each time.
        /// </summary>
        private List<TimeSheetActivity> TimeSheetActivitys;
        /// <summary>
        /// These lists back the lookup editors: equipment shows Descrip, employees show AKA, sites
        /// show Description, and stock items show Description for both material columns and the
        /// serial column.
        /// </summary>
        private List<Equipment> equipment;
        private List<Job> jobs;
        private List<StockItem> materials;
        private List<Employee> employees;
        private List<Project> projects;
        private List<ProjectChargeRate> PCRs;
        private List<Site> sites;

        /// <summary>
        /// Filled on load and again after each successful save; bsLayouts exposes it to
        /// barFilterMgr, which shows LayoutName and returns ID.
        /// </summary>
        private List<Layout> layouts;

        private System.ComponentModel.IContainer components;
        private System.Windows.Forms.BindingSource bsTimeSheetActivitys;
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
        private DevExpress.XtraGrid.GridControl xdg;
        /// <summary>
        /// With GroupCount 1, the first sort entry (the Date column, descending) becomes the
        /// grouping column, and each group gets a footer that sums TotalDistance.
        /// </summary>
        private DevExpress.XtraGrid.Views.Grid.GridView gvw;
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn colTimeSheetID;
        /// <summary>
        /// Date and Start Time both bind TimeStart; this column formats it as a short date ("d")
        /// and the other as a short time ("t").
        /// </summary>
        private DevExpress.XtraGrid.Columns.GridColumn colTimeStart;
        private DevExpress.XtraGrid.Columns.GridColumn colTimeEnd;
        private DevExpress.XtraGrid.Columns.GridColumn colActivityID;
        private DevExpress.XtraGrid.Columns.GridColumn colSite;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipmentID;
        private DevExpress.XtraGrid.Columns.GridColumn colEmployeeID;
        private DevExpress.XtraGrid.Columns.GridColumn colDistanceStart;
        private DevExpress.XtraGrid.Columns.GridColumn colDistanceEnd;
        /// <summary>
        /// Material1Type, Material2Type and SerialType all share lupStockItems, so each shows a
        /// stock item's Description for its ID.
        /// </summary>
        private DevExpress.XtraGrid.Columns.GridColumn colMaterial1Type;
        private DevExpress.XtraGrid.Columns.GridColumn colMaterial1Qty;
        private DevExpress.XtraGrid.Columns.GridColumn colMaterial2Type;
        private DevExpress.XtraGrid.Columns.GridColumn colMaterial2Qty;
        private DevExpress.XtraGrid.Columns.GridColumn colSerialType;
        private DevExpress.XtraGrid.Columns.GridColumn colSerialQty;
        private DevExpress.XtraGrid.Columns.GridColumn colSerialNum;
        private DevExpress.XtraBars.BarEditItem barLayout;
        /// <summary>
        /// Editor of barLayout, with two buttons: Combo opens the list of layouts, and Glyph (the
        /// save image) saves the current grid layout.
        /// </summary>
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit barFilterMgr;
        private System.Windows.Forms.BindingSource bsLayouts;
        private DevExpress.XtraGrid.Columns.GridColumn colStartTime;
        /// <summary>
        /// Resolves ActivityID against the ID of a ProjectChargeRate, not against any separate
        /// activity list.
        /// </summary>
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupActivities;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEquipment;
        private System.Windows.Forms.BindingSource bsEquipment;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEmployee;
        private System.Windows.Forms.BindingSource bsEmployees;
        private System.Windows.Forms.BindingSource bsProjects;
        private System.Windows.Forms.BindingSource bsJobs;
        private System.Windows.Forms.BindingSource bsStockItems;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupStockItems;
        private System.Windows.Forms.BindingSource bsProjectActivities;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupSites;
        private System.Windows.Forms.BindingSource bsSites;
        private DevExpress.XtraGrid.Columns.GridColumn colTotalDistance;
        private DevExpress.XtraGrid.Columns.GridColumn colTotalTime;

        /*--------------------------------------*/

        public BrowseTimeSheetActivitys() { InitializeComponent(); }

        /// <summary>
        /// Layouts are loaded before the data. Picking the DEFAULT layout sets barLayout.EditValue,
        /// which raises EditValueChanged and restores that grid layout.
        /// </summary>
        private void BrowseTimeSheetActivitys_Load(object sender, EventArgs e)
        {
            // When layout saving is off, the lookup keeps the empty Layout-typed binding source it
            // was given in InitializeComponent.
            if (GlobalVars.gboolSaveLayouts == true && GlobalVars.gboolSaveLayouts == true)
            {
                // Layouts are keyed by the upper-cased form name, here "BROWSETIMESHEETACTIVITYS".
                layouts = Layouts.FindBy(Constants.LayoutFields.LayoutType, this.Name.ToUpper());
                bsLayouts.DataSource = layouts;
                this.barFilterMgr.DataSource = bsLayouts;
                foreach (Layout layout in layouts)
                {
                    // Only an exact, case-sensitive match after trimming counts. If several
                    // layouts match, the last one in the list wins.
                    if (layout.LayoutName.Trim() == "DEFAULT")
                        this.barLayout.EditValue = layout.ID;
                }
            }
            // Data is loaded whether or not layouts are enabled.
            this.RefreshData();
        }

        /// <summary>
        /// Reloads every list from the business layer and rebinds it. The lookup lists must be
        /// refreshed with the activities, or the lookup columns would show blanks for IDs they
        /// cannot resolve.
        /// </summary>
        private void RefreshData()
        {
            // All eight lists are fetched without a filter and before any binding source is
            // rebound, so each refresh makes eight business-layer calls.
            this.TimeSheetActivitys = NorlaVio.BusinessLogicLayer.TimeSheetActivitys.Find();
            this.equipment = Equipments.Find();
            this.jobs = Jobs.Find();
            this.materials = StockItems.Find();
            this.employees = Employees.Find();
            this.projects = Projects.Find();
            this.PCRs = ProjectChargeRates.Find();
            this.sites = Sites.Find();

            // Giving a BindingSource a new DataSource resets its bindings, so the grid and the
            // lookup columns redraw from the new lists.
            this.bsTimeSheetActivitys.DataSource = this.TimeSheetActivitys;
            this.bsEquipment.DataSource = this.equipment;
            this.bsJobs.DataSource = this.jobs;
            this.bsStockItems.DataSource = this.materials;
            this.bsEmployees.DataSource = this.employees;
            this.bsProjects.DataSource = this.projects;
            // Charge rates feed the Activity lookup, which shows RateName for each ActivityID.
            this.bsProjectActivities.DataSource = this.PCRs;
            this.bsSites.DataSource = this.sites;
        }

        /// <summary>
        /// Refresh only reloads data; it does not reapply a layout.
        /// </summary>
        private void btnRefresh_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            this.RefreshData();
        }

        private void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // An ID of 0 opens the editor for a new record. The form is modeless, so this grid is
            // not refreshed when it closes; the user has to press Refresh.
            CRUDTimeSheetActivity frmTimeSheetActivityCRUD = new CRUDTimeSheetActivity(0);
            frmTimeSheetActivityCRUD.Show();
        }

        /// <summary>
        /// Acts on the focused row, whatever row or group the user clicked last.
        /// </summary>
        private void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Button2 makes No the default button, so pressing Enter cancels the delete.
            DialogResult optionSelected = XtraMessageBox.Show("Are you sure you want to delete this TimeSheet Activity?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2);
            if (optionSelected == DialogResult.Yes)
            {
                // The ID is read from the focused row only after the user confirms.
                intID = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                // The entity is fetched again by ID so the business layer deletes its own copy,
                // not the grid's row object.
                TimeSheetActivity TimeSheetActivityToRemove = NorlaVio.BusinessLogicLayer.TimeSheetActivitys.FindByID(intID);
                // The audit entry is written only when the delete succeeds. It records the
                // ActivityID, not the row ID.
                if (NorlaVio.BusinessLogicLayer.TimeSheetActivitys.Delete(TimeSheetActivityToRemove))
                {
                    //make audit entry
                    Utils.UpdateAudit("DELETE TimeSheetActivity: " + TimeSheetActivityToRemove.ActivityID, GlobalVars.gintUserID);
                }
                // Reloads after every confirmed delete, whether or not it succeeded.
                this.RefreshData();
            }
        }

        /// <summary>
        /// Opens a print preview of the grid as it is currently grouped, sorted and filtered.
        /// </summary>
        private void btnPrint_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Print options are set on each click, before the preview opens.
            this.gvw.OptionsPrint.AllowCancelPrintExport = true;
            // These flags put the column header, the filter text, the footers and group footers
            // (so the per-group TotalDistance sums) and horizontal lines into the printout;
            // AutoWidth false keeps the grid's own column widths.
            this.gvw.OptionsPrint.AutoResetPrintDocument = true;
            this.gvw.OptionsPrint.AutoWidth = false;
            this.gvw.OptionsPrint.PrintDetails = true;
            this.gvw.OptionsPrint.PrintFilterInfo = true;
            this.gvw.OptionsPrint.PrintFooter = true;
            this.gvw.OptionsPrint.PrintGroupFooter = true;
            this.gvw.OptionsPrint.PrintHeader = true;
            this.gvw.OptionsPrint.PrintHorzLines = true;
            this.gvw.OptionsPrint.ShowPrintExportProgress = true;
            this.gvw.OptionsPrint.UsePrintStyles = true;
            // Printing and exporting happen from the preview's ribbon, not directly from this
            // handler.
            this.gvw.ShowRibbonPrintPreview();
        }

        /// <summary>
        /// The only way to close the form from its own UI, since ControlBox and MaximizeBox are
        /// turned off.
        /// </summary>
        private void btnClose_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            this.Dispose(true);
            this.Close();
        }

        /// <summary>
        /// Passes the sender on unchanged, so CrudTimeSheetActivity can tell a grid click from a
        /// click on the form.
        /// </summary>
        private void gvw_DoubleClick(object sender, EventArgs e)
        {
            CrudTimeSheetActivity(sender, e);
        }

        private void CrudTimeSheetActivity(object sender, EventArgs e)
        {
            // The form's own DoubleClick is also wired to this handler. In that case the sender is
            // the form, not a grid view, so nothing opens.
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                // Both IDs come from the focused row. The time sheet supplies the project the
                // editor needs.
                Int32 Selection = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                Int32 TimeSheetID = Convert.ToInt32(gvw.GetFocusedRowCellValue("TimeSheetID"));
                // The editor is given the time sheet's own ID and ProjectID, looked up from the
                // row's TimeSheetID.
                TimeSheet selectedTimeSheet = TimeSheets.FindByID(TimeSheetID);
                // If the time sheet no longer exists, no editor opens and the grid is not
                // refreshed.
                if (selectedTimeSheet != null)
                {
                    // Shown modally, so RefreshData runs only after editing finishes. The using
                    // block disposes the dialog afterwards.
                    using (CRUDTimeSheetActivity TimeSheetActivityCRUD = new CRUDTimeSheetActivity(Selection, selectedTimeSheet.ID, selectedTimeSheet.ProjectID))
                    {
                        TimeSheetActivityCRUD.ShowDialog();
                    }
                    this.RefreshData();
                }
            }
        }

        /// <summary>
        /// Fires when the user picks a layout and also when Load assigns the DEFAULT layout's ID.
        /// </summary>
        private void barLayout_EditValueChanged(object sender, EventArgs e)
        {
            GetLayout();
        }

        /// <summary>
        /// Looks the layout up again by ID instead of reading it from the bound list, so the XML
        /// comes from the latest stored record.
        /// </summary>
        private void GetLayout()
        {
            // EditValue holds the layout ID because barFilterMgr's ValueMember is ID. A null value
            // converts to 0.
            int layoutID = Convert.ToInt32(barLayout.EditValue);
            Layout layout = Layouts.FindByID(layoutID);
            // If nothing matches (for example, ID 0 after the value is cleared), the grid keeps
            // its current layout.
            if (layout != null)
            {
                // The saved layout is stored as XML text, so it is turned back into a stream for
                // the grid to read.
                Byte[] byteArray = System.Text.Encoding.UTF8.GetBytes(layout.XMLFile);
                MemoryStream stream = new MemoryStream(byteArray);

                // FullLayout restores all saved view settings, not just columns.
                this.xdg.MainView.RestoreLayoutFromStream(stream,
                DevExpress.Utils.OptionsLayoutBase.FullLayout);
            }
        }

        /// <summary>
        /// Saves the current grid as a layout under the name in the lookup, then reloads the list
        /// of layouts.
        /// </summary>
        private void barFilterMgr_ButtonClick(object sender, DevExpress.XtraEditors.Controls.ButtonPressedEventArgs e)
        {
            // Only the Glyph (save) button saves. The Combo button just opens the list.
            if (e.Button.Kind == DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)
            {
                // The text typed in or shown in the lookup becomes the layout name.
                string layoutName = (sender as LookUpEdit).Text;
                // Passes the grid, the form name, and the form's size and position; the list is
                // reloaded only if SaveLayout returns true.
                if (FormUtils.SaveLayout(layoutName, this.xdg, this.Name,
                this.Width, this.Height, this.Location.X, this.Location.Y, true, true))
                {
                    // After a save, the layout list is queried again. When the IsLayoutPublic
                    // preference is true, the query is also restricted to the current user.
                    if(Convert.ToBoolean(NorlaVio_Prefs.GetField(Constants.NorlaVio_PrefFields.UserLayouts)))
                        this.layouts = Layouts.FindBy(Constants.LayoutFields.LayoutType,
                        "=", this.Name.ToUpper(), Constants.LayoutFields.EmpID,
                        "=", GlobalVars.gintUserID);
                    else
                        this.layouts = Layouts.FindBy(Constants.LayoutFields.LayoutType,
                        "=", this.Name.ToUpper());
                    // Rebinding refreshes the lookup's drop-down, so a newly saved name can be
                    // picked straight away.
                    this.bsLayouts.DataSource = this.layouts;
                }
            }
        }

        /// <summary>
        /// Disposes the designer components before the base form.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // components owns the binding sources and the bar manager, so disposing it releases
            // them before the form itself.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds the toolbar, the grid and its lookup editors inside BeginInit/EndInit pairs, so
        /// the binding sources and editors settle only after all their properties are set. It wires
        /// Load, both DoubleClick handlers, the toolbar clicks, EditValueChanged and ButtonClick.
        /// The grid view is not editable, so the lookups only display names. The ID column is never
        /// made visible.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            DevExpress.Utils.SerializableAppearanceObject serializableAppearanceObject1 = new DevExpress.Utils.SerializableAppearanceObject();
            this.bsTimeSheetActivitys = new System.Windows.Forms.BindingSource(this.components);
            this.barManager = new DevExpress.XtraBars.BarManager(this.components);
            this.bar1 = new DevExpress.XtraBars.Bar();
            this.btnRefresh = new DevExpress.XtraBars.BarButtonItem();
            this.btnNew = new DevExpress.XtraBars.BarButtonItem();
            this.btnDelete = new DevExpress.XtraBars.BarButtonItem();
            this.btnPrint = new DevExpress.XtraBars.BarButtonItem();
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
            this.colTimeSheetID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colTimeStart = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colStartTime = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colTimeEnd = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colActivityID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupActivities = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsProjectActivities = new System.Windows.Forms.BindingSource(this.components);
            this.colSite = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupSites = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsSites = new System.Windows.Forms.BindingSource(this.components);
            this.colEquipmentID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupEquipment = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsEquipment = new System.Windows.Forms.BindingSource(this.components);
            this.colEmployeeID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupEmployee = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsEmployees = new System.Windows.Forms.BindingSource(this.components);
            this.colDistanceStart = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDistanceEnd = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colMaterial1Type = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupStockItems = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsStockItems = new System.Windows.Forms.BindingSource(this.components);
            this.colMaterial1Qty = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colMaterial2Type = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colMaterial2Qty = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSerialType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSerialQty = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSerialNum = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colTotalDistance = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colTotalTime = new DevExpress.XtraGrid.Columns.GridColumn();
            this.bsProjects = new System.Windows.Forms.BindingSource(this.components);
            this.bsJobs = new System.Windows.Forms.BindingSource(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.bsTimeSheetActivitys)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barFilterMgr)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLayouts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupActivities)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjectActivities)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupSites)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSites)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEquipment)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipment)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmployee)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupStockItems)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockItems)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjects)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).BeginInit();
            this.SuspendLayout();
            // 
            // bsTimeSheetActivitys
            // 
            this.bsTimeSheetActivitys.DataSource = typeof(NorlaVio.BusinessEntities.TimeSheetActivity);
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
            this.btnClose,
            this.barLayout});
            this.barManager.MaxItemId = 7;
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
            this.btnRefresh.Name = "btnRefresh";
            this.btnRefresh.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnRefresh_ItemClick);
            // 
            // btnNew
            // 
            this.btnNew.Caption = "New";
            this.btnNew.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Add;
            this.btnNew.Id = 0;
            this.btnNew.Name = "btnNew";
            this.btnNew.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnAdd_ItemClick);
            // 
            // btnDelete
            // 
            this.btnDelete.Caption = "Delete";
            this.btnDelete.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Delete;
            this.btnDelete.Id = 0;
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnDelete_ItemClick);
            // 
            // btnPrint
            // 
            this.btnPrint.Caption = "Print";
            this.btnPrint.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Print;
            this.btnPrint.Id = 0;
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnPrint_ItemClick);
            // 
            // barLayout
            // 
            this.barLayout.Caption = "Filter Manager";
            this.barLayout.Edit = this.barFilterMgr;
            this.barLayout.Id = 6;
            this.barLayout.Name = "barLayout";
            this.barLayout.Width = 220;
            this.barLayout.EditValueChanged += new System.EventHandler(this.barLayout_EditValueChanged);
            // 
            // barFilterMgr
            // 
            this.barFilterMgr.AutoHeight = false;
            this.barFilterMgr.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo),
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, true, true, false, DevExpress.XtraEditors.ImageLocation.MiddleCenter, global::NorlaVio.UserInterface.Properties.Resources.Save, new DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), serializableAppearanceObject1, "", null, null, true)});
            this.barFilterMgr.DataSource = this.bsLayouts;
            this.barFilterMgr.DisplayMember = "LayoutName";
            this.barFilterMgr.Name = "barFilterMgr";
            this.barFilterMgr.NullText = "";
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
            this.btnClose.Name = "btnClose";
            this.btnClose.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnClose_ItemClick);
            // 
            // barDockControlTop
            // 
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
            this.barDockControlTop.Location = new System.Drawing.Point(0, 0);
            this.barDockControlTop.Size = new System.Drawing.Size(952, 39);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControlBottom.Location = new System.Drawing.Point(0, 600);
            this.barDockControlBottom.Size = new System.Drawing.Size(952, 0);
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControlLeft.Location = new System.Drawing.Point(0, 39);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 561);
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            this.barDockControlRight.Location = new System.Drawing.Point(952, 39);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 561);
            // 
            // xdg
            // 
            this.xdg.DataSource = this.bsTimeSheetActivitys;
            this.xdg.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdg.Location = new System.Drawing.Point(0, 39);
            this.xdg.MainView = this.gvw;
            this.xdg.MenuManager = this.barManager;
            this.xdg.Name = "xdg";
            this.xdg.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupActivities,
            this.lupEquipment,
            this.lupEmployee,
            this.lupStockItems,
            this.lupSites});
            this.xdg.Size = new System.Drawing.Size(952, 561);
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
            this.colTimeSheetID,
            this.colTimeStart,
            this.colStartTime,
            this.colTimeEnd,
            this.colActivityID,
            this.colSite,
            this.colEquipmentID,
            this.colEmployeeID,
            this.colDistanceStart,
            this.colDistanceEnd,
            this.colMaterial1Type,
            this.colMaterial1Qty,
            this.colMaterial2Type,
            this.colMaterial2Qty,
            this.colSerialType,
            this.colSerialQty,
            this.colSerialNum,
            this.colTotalDistance,
            this.colTotalTime});
            this.gvw.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvw.GridControl = this.xdg;
            this.gvw.GroupCount = 1;
            this.gvw.GroupFormat = "[#image]{1} {2}";
            this.gvw.GroupSummary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "TotalDistance", this.colTotalDistance, "")});
            this.gvw.Name = "gvw";
            this.gvw.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvw.OptionsBehavior.Editable = false;
            this.gvw.OptionsView.ColumnAutoWidth = false;
            this.gvw.OptionsView.EnableAppearanceEvenRow = true;
            this.gvw.OptionsView.EnableAppearanceOddRow = true;
            this.gvw.OptionsView.ShowFooter = true;
            this.gvw.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colTimeStart, DevExpress.Data.ColumnSortOrder.Descending),
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colTimeSheetID, DevExpress.Data.ColumnSortOrder.Descending)});
            this.gvw.DoubleClick += new System.EventHandler(this.gvw_DoubleClick);
            // 
            // colID
            // 
            this.colID.FieldName = "ID";
            this.colID.Name = "colID";
            this.colID.Width = 100;
            // 
            // colTimeSheetID
            // 
            this.colTimeSheetID.Caption = "TimeSheet #";
            this.colTimeSheetID.FieldName = "TimeSheetID";
            this.colTimeSheetID.Name = "colTimeSheetID";
            this.colTimeSheetID.Visible = true;
            this.colTimeSheetID.VisibleIndex = 0;
            this.colTimeSheetID.Width = 99;
            // 
            // colTimeStart
            // 
            this.colTimeStart.Caption = "Date";
            this.colTimeStart.DisplayFormat.FormatString = "d";
            this.colTimeStart.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.colTimeStart.FieldName = "TimeStart";
            this.colTimeStart.FieldNameSortGroup = "TimeSheetID";
            this.colTimeStart.GroupInterval = DevExpress.XtraGrid.ColumnGroupInterval.DateRange;
            this.colTimeStart.Name = "colTimeStart";
            this.colTimeStart.Visible = true;
            this.colTimeStart.VisibleIndex = 0;
            this.colTimeStart.Width = 70;
            // 
            // colStartTime
            // 
            this.colStartTime.Caption = "Start Time";
            this.colStartTime.DisplayFormat.FormatString = "t";
            this.colStartTime.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.colStartTime.FieldName = "TimeStart";
            this.colStartTime.Name = "colStartTime";
            this.colStartTime.Visible = true;
            this.colStartTime.VisibleIndex = 1;
            this.colStartTime.Width = 85;
            // 
            // colTimeEnd
            // 
            this.colTimeEnd.Caption = "Time End";
            this.colTimeEnd.DisplayFormat.FormatString = "t";
            this.colTimeEnd.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.colTimeEnd.FieldName = "TimeEnd";
            this.colTimeEnd.Name = "colTimeEnd";
            this.colTimeEnd.Visible = true;
            this.colTimeEnd.VisibleIndex = 2;
            this.colTimeEnd.Width = 71;
            // 
            // colActivityID
            // 
            this.colActivityID.Caption = "Activity";
            this.colActivityID.ColumnEdit = this.lupActivities;
            this.colActivityID.FieldName = "ActivityID";
            this.colActivityID.Name = "colActivityID";
            this.colActivityID.Visible = true;
            this.colActivityID.VisibleIndex = 4;
            this.colActivityID.Width = 230;
            // 
            // lupActivities
            // 
            this.lupActivities.AutoHeight = false;
            this.lupActivities.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupActivities.DataSource = this.bsProjectActivities;
            this.lupActivities.DisplayMember = "RateName";
            this.lupActivities.Name = "lupActivities";
            this.lupActivities.NullText = "";
            this.lupActivities.ValueMember = "ID";
            // 
            // bsProjectActivities
            // 
            this.bsProjectActivities.DataSource = typeof(NorlaVio.BusinessEntities.ProjectChargeRate);
            // 
            // colSite
            // 
            this.colSite.Caption = "Site";
            this.colSite.ColumnEdit = this.lupSites;
            this.colSite.FieldName = "Site";
            this.colSite.Name = "colSite";
            this.colSite.Visible = true;
            this.colSite.VisibleIndex = 5;
            this.colSite.Width = 100;
            // 
            // lupSites
            // 
            this.lupSites.AutoHeight = false;
            this.lupSites.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupSites.DataSource = this.bsSites;
            this.lupSites.DisplayMember = "Description";
            this.lupSites.Name = "lupSites";
            this.lupSites.NullText = "";
            this.lupSites.ValueMember = "ID";
            // 
            // bsSites
            // 
            this.bsSites.DataSource = typeof(NorlaVio.BusinessEntities.Site);
            // 
            // colEquipmentID
            // 
            this.colEquipmentID.Caption = "Equipment";
            this.colEquipmentID.ColumnEdit = this.lupEquipment;
            this.colEquipmentID.FieldName = "EquipmentID";
            this.colEquipmentID.Name = "colEquipmentID";
            this.colEquipmentID.Visible = true;
            this.colEquipmentID.VisibleIndex = 6;
            this.colEquipmentID.Width = 141;
            // 
            // lupEquipment
            // 
            this.lupEquipment.AutoHeight = false;
            this.lupEquipment.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupEquipment.DataSource = this.bsEquipment;
            this.lupEquipment.DisplayMember = "Descrip";
            this.lupEquipment.Name = "lupEquipment";
            this.lupEquipment.NullText = "";
            this.lupEquipment.ValueMember = "ID";
            // 
            // bsEquipment
            // 
            this.bsEquipment.DataSource = typeof(NorlaVio.BusinessEntities.Equipment);
            // 
            // colEmployeeID
            // 
            this.colEmployeeID.Caption = "Person";
            this.colEmployeeID.ColumnEdit = this.lupEmployee;
            this.colEmployeeID.FieldName = "EmployeeID";
            this.colEmployeeID.Name = "colEmployeeID";
            this.colEmployeeID.Visible = true;
            this.colEmployeeID.VisibleIndex = 7;
            this.colEmployeeID.Width = 61;
            // 
            // lupEmployee
            // 
            this.lupEmployee.AutoHeight = false;
            this.lupEmployee.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupEmployee.DataSource = this.bsEmployees;
            this.lupEmployee.DisplayMember = "AKA";
            this.lupEmployee.Name = "lupEmployee";
            this.lupEmployee.NullText = "";
            this.lupEmployee.ValueMember = "ID";
            // 
            // bsEmployees
            // 
            this.bsEmployees.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // 
            // colDistanceStart
            // 
            this.colDistanceStart.Caption = "Distance Start";
            this.colDistanceStart.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.colDistanceStart.FieldName = "DistanceStart";
            this.colDistanceStart.Name = "colDistanceStart";
            this.colDistanceStart.Visible = true;
            this.colDistanceStart.VisibleIndex = 9;
            this.colDistanceStart.Width = 56;
            // 
            // colDistanceEnd
            // 
            this.colDistanceEnd.Caption = "Distance End";
            this.colDistanceEnd.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.colDistanceEnd.FieldName = "DistanceEnd";
            this.colDistanceEnd.Name = "colDistanceEnd";
            this.colDistanceEnd.Visible = true;
            this.colDistanceEnd.VisibleIndex = 10;
            this.colDistanceEnd.Width = 59;
            // 
            // colMaterial1Type
            // 
            this.colMaterial1Type.Caption = "Material1";
            this.colMaterial1Type.ColumnEdit = this.lupStockItems;
            this.colMaterial1Type.FieldName = "Material1Type";
            this.colMaterial1Type.Name = "colMaterial1Type";
            this.colMaterial1Type.Visible = true;
            this.colMaterial1Type.VisibleIndex = 11;
            this.colMaterial1Type.Width = 100;
            // 
            // lupStockItems
            // 
            this.lupStockItems.AutoHeight = false;
            this.lupStockItems.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupStockItems.DataSource = this.bsStockItems;
            this.lupStockItems.DisplayMember = "Description";
            this.lupStockItems.Name = "lupStockItems";
            this.lupStockItems.NullText = "";
            this.lupStockItems.ValueMember = "ID";
            // 
            // bsStockItems
            // 
            this.bsStockItems.DataSource = typeof(NorlaVio.BusinessEntities.StockItem);
            // 
            // colMaterial1Qty
            // 
            this.colMaterial1Qty.Caption = "Qty1";
            this.colMaterial1Qty.DisplayFormat.FormatString = "N00";
            this.colMaterial1Qty.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.colMaterial1Qty.FieldName = "Material1Qty";
            this.colMaterial1Qty.Name = "colMaterial1Qty";
            this.colMaterial1Qty.Visible = true;
            this.colMaterial1Qty.VisibleIndex = 12;
            this.colMaterial1Qty.Width = 43;
            // 
            // colMaterial2Type
            // 
            this.colMaterial2Type.Caption = "Material2";
            this.colMaterial2Type.ColumnEdit = this.lupStockItems;
            this.colMaterial2Type.FieldName = "Material2Type";
            this.colMaterial2Type.Name = "colMaterial2Type";
            this.colMaterial2Type.Visible = true;
            this.colMaterial2Type.VisibleIndex = 13;
            this.colMaterial2Type.Width = 100;
            // 
            // colMaterial2Qty
            // 
            this.colMaterial2Qty.Caption = "Qty2";
            this.colMaterial2Qty.DisplayFormat.FormatString = "N00";
            this.colMaterial2Qty.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.colMaterial2Qty.FieldName = "Material2Qty";
            this.colMaterial2Qty.Name = "colMaterial2Qty";
            this.colMaterial2Qty.Visible = true;
            this.colMaterial2Qty.VisibleIndex = 14;
            this.colMaterial2Qty.Width = 60;
            // 
            // colSerialType
            // 
            this.colSerialType.Caption = "Serial Details";
            this.colSerialType.ColumnEdit = this.lupStockItems;
            this.colSerialType.FieldName = "SerialType";
            this.colSerialType.Name = "colSerialType";
            this.colSerialType.Visible = true;
            this.colSerialType.VisibleIndex = 15;
            this.colSerialType.Width = 100;
            // 
            // colSerialQty
            // 
            this.colSerialQty.Caption = "Serial Qty";
            this.colSerialQty.DisplayFormat.FormatString = "N00";
            this.colSerialQty.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.colSerialQty.FieldName = "SerialQty";
            this.colSerialQty.Name = "colSerialQty";
            this.colSerialQty.Visible = true;
            this.colSerialQty.VisibleIndex = 16;
            this.colSerialQty.Width = 52;
            // 
            // colSerialNum
            // 
            this.colSerialNum.Caption = "Serial Num";
            this.colSerialNum.FieldName = "SerialNum";
            this.colSerialNum.Name = "colSerialNum";
            this.colSerialNum.Visible = true;
            this.colSerialNum.VisibleIndex = 17;
            this.colSerialNum.Width = 100;
            // 
            // colTotalDistance
            // 
            this.colTotalDistance.Caption = "Total Distance";
            this.colTotalDistance.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.colTotalDistance.FieldName = "TotalDistance";
            this.colTotalDistance.Name = "colTotalDistance";
            this.colTotalDistance.Visible = true;
            this.colTotalDistance.VisibleIndex = 8;
            // 
            // colTotalTime
            // 
            this.colTotalTime.Caption = "Time Worked";
            this.colTotalTime.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.colTotalTime.FieldName = "TotalTime";
            this.colTotalTime.Name = "colTotalTime";
            this.colTotalTime.Visible = true;
            this.colTotalTime.VisibleIndex = 3;
            // 
            // bsProjects
            // 
            this.bsProjects.DataSource = typeof(NorlaVio.BusinessEntities.Project);
            // 
            // bsJobs
            // 
            this.bsJobs.DataSource = typeof(NorlaVio.BusinessEntities.Job);
            // 
            // BrowseTimeSheetActivitys
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(952, 600);
            this.ControlBox = false;
            this.Controls.Add(this.xdg);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.MaximizeBox = false;
            this.Name = "BrowseTimeSheetActivitys";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Browse TimeSheet Activities";
            this.Load += new System.EventHandler(this.BrowseTimeSheetActivitys_Load);
            this.DoubleClick += new System.EventHandler(this.gvw_DoubleClick);
            ((System.ComponentModel.ISupportInitialize)(this.bsTimeSheetActivitys)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barFilterMgr)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLayouts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupActivities)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjectActivities)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupSites)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSites)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEquipment)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipment)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmployee)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupStockItems)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockItems)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjects)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).EndInit();
            this.ResumeLayout(false);
        }
    }
}
