/*
 * Shows to-do items in a read-only grid and lets the user open, create, delete and print them,
 * reloading the grid after each of those actions. RefreshData fills the to-do and employee binding
 * sources, with either the signed-in user's items or every item, depending on the Show All box.
 * Grid layouts are saved as XML text in Layout records that carry the upper-cased form name and
 * the user's ID. Those records are listed in the Filter Manager lookup, and choosing one restores
 * it. On load, when layout saving is enabled, the layout list is bound and a layout named DEFAULT
 * is selected, which restores it before the first data load.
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
    using DevExpress.XtraGrid.Views.Base;
    using DevExpress.XtraGrid.Views.Grid;
    using System;
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.Drawing;
    using System.Drawing.Drawing2D;
    using System.IO;
    using System.Windows.Forms;
    using NorlaVio.BusinessEntities;
    using NorlaVio.BusinessLogicLayer;
    using NorlaVio.UserInterface.Properties;

    /// <summary>
    /// Browses to-do items for the current user or for everyone, and stores named grid layouts
    /// under this form's name.
    /// </summary>
    public class BrowseToDoLists : XtraForm
    {
        /// <summary>
        /// Holds the focused row's ID as captured by the delete handler after the user confirms.
        /// </summary>
        private int intID;
        public string layoutFile;
        /// <summary>
        /// The to-do list currently bound to the grid; RefreshData replaces it with a new list
        /// rather than updating it.
        /// </summary>
        private List<ToDoList> ToDoLists;
        /// <summary>
        /// The employee list behind the Employee column lookup, reloaded together with the to-do
        /// list.
        /// </summary>
        private List<Employee> employees;
        private IContainer components;
        private BindingSource bsToDoLists;
        private BarManager barManager;
        private Bar bar1;
        private BarButtonItem btnRefresh;
        private BarButtonItem btnNew;
        private BarButtonItem btnDelete;
        private BarButtonItem btnPrint;
        private BarButtonItem btnClose;
        private BarDockControl barDockControlTop;
        private BarDockControl barDockControlBottom;
        private BarDockControl barDockControlLeft;
        private BarDockControl barDockControlRight;
        /// <summary>
        /// Toolbar lookup whose EditValue is the selected layout's ID; any change to it restores
        /// that layout into the grid.
        /// </summary>
        private BarEditItem barLayout;
        /// <summary>
        /// Editor behind barLayout, with a Combo button for the drop-down and a Glyph button that
        /// saves the current layout under the typed name.
        /// </summary>
        private RepositoryItemLookUpEdit barFilterMgr;
        private BindingSource bsLayouts;
        private GridControl xdg;
        private GridView gvw;
        private GridColumn colID;
        private GridColumn colItemName;
        private GridColumn colDueDate;
        private GridColumn colPromptDate;
        private GridColumn colDescription;
        private GridColumn colStatusID;
        private GridColumn colActive;
        private GridColumn colPriority;
        private GridColumn colAssetID;
        private GridColumn colCustomerID;
        private GridColumn colDocID;
        private GridColumn colEmpID;
        private GridColumn colProjectID;
        private GridColumn colJobID;
        private GridColumn colStockID;
        private BindingSource bsEmployees;
        /// <summary>
        /// Shows each row's EmpID as the matching employee's AKA, looked up through bsEmployees.
        /// </summary>
        private RepositoryItemLookUpEdit lupEmps;
        private CheckEdit chkAll;

        public BrowseToDoLists()
        {
            this.InitializeComponent();
        }

        /// <summary>
        /// The Combo button only opens the drop-down, so the save runs only for the Glyph button.
        /// </summary>
        private void barFilterMgr_ButtonClick(object sender, ButtonPressedEventArgs e)
        {
            if (e.Button.Kind == ButtonPredefines.Glyph)
            {
                // The text typed or shown in the lookup becomes the layout name, so saving under
                // "DEFAULT" makes it the layout applied on opening.
                string editValue = (sender as LookUpEdit).Text;
                // The layout XML is serialised into memory and stored in the database row rather
                // than a file, so FileName stays empty.
                MemoryStream stream = new MemoryStream();
                this.xdg.MainView.SaveLayoutToStream(stream, OptionsLayoutBase.FullLayout);
                // Rewind before reading; SaveLayoutToStream leaves the position at the end, and
                // ReadToEnd would return an empty string.
                stream.Position = 0L;
                StreamReader reader = new StreamReader(stream);
                string a = reader.ReadToEnd();
                Layout layout = new Layout();
                // The layout records the current user's ID, but the Load handler lists layouts by
                // form name only, so any user's saved layouts appear in the list.
                layout.EmpID = GlobalVars.gintUserID;
                layout.FileName = string.Empty;
                layout.LayoutName = editValue;
                // LayoutType is the upper-cased form name; the Load handler queries by the same
                // key, so renaming the form orphans saved layouts.
                layout.LayoutType = base.Name.ToUpper();
                layout.XMLFile = a;
                Layout obj2 = layout;
                // Save takes the layout by reference, so the audit entry reads the name from the
                // object Save hands back.
                Layouts.Save(ref obj2);
                Utils.UpdateAudit("Save Layout: " + obj2.LayoutName, GlobalVars.gintUserID);
            }
        }

        private void barLayout_EditValueChanged(object sender, EventArgs e)
        {
            // Runs for every change to the value, including the one the Load handler makes when it
            // selects DEFAULT.
            this.GetLayout();
        }

        /// <summary>
        /// Opens the editor with ID 0 for a new item and reloads the grid once the modal dialog
        /// closes, whatever the dialog returned.
        /// </summary>
        private void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            using (CRUDToDoList list = new CRUDToDoList(0))
            {
                list.ShowDialog();
            }
            this.RefreshData();
        }

        private void btnClose_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Dispose runs before Close, so Close operates on an already disposed form.
            this.Dispose(true);
            base.Close();
        }

        private void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Button2 (No) is the default, so pressing Enter on the prompt cancels the delete.
            if (MessageBox.Show("Are you sure you want to delete this ToDoList?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // The ID is read only after confirmation; with no focused row, Convert.ToInt32 of
                // null gives 0 and FindByID is called with 0.
                this.intID = Convert.ToInt32(this.gvw.GetFocusedRowCellValue("ID"));
                ToDoList ToDoList = NorlaVio.BusinessLogicLayer.ToDoLists.FindByID(this.intID);
                // Delete receives the entity that FindByID returned for the focused row's ID.
                if (NorlaVio.BusinessLogicLayer.ToDoLists.Delete(ToDoList))
                {
                    // The audit is written only when Delete reports success, but the grid is
                    // refreshed either way.
                    Utils.UpdateAudit("DELETE ToDoList: " + ToDoList.Description);
                }
                this.RefreshData();
            }
        }

        /// <summary>
        /// Prints headers, footers, group footers, detail views and the filter text without fitting
        /// the columns to page width, then opens a ribbon print preview.
        /// </summary>
        private void btnPrint_ItemClick(object sender, ItemClickEventArgs e)
        {
            this.gvw.OptionsPrint.AllowCancelPrintExport = true;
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
            // These print options are reset on every print, so changes made to them elsewhere do
            // not last.
            this.gvw.ShowRibbonPrintPreview();
        }

        private void btnRefresh_ItemClick(object sender, ItemClickEventArgs e)
        {
            this.RefreshData();
        }

        private void chkAll_CheckedChanged(object sender, EventArgs e)
        {
            this.RefreshData();
        }

        /// <summary>
        /// Shared by the double-click and Enter handlers; the ID comes from the focused row, not
        /// from the point that was clicked.
        /// </summary>
        private void CrudToDoList(object sender, EventArgs e)
        {
            object focusedRowCellValue;
            // Only events raised by the grid view open an item, so a double-click or Enter
            // elsewhere does nothing.
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                focusedRowCellValue = this.gvw.GetFocusedRowCellValue("ID");
                // The focused row's ID opens the editor on that item; ID 0, as used by New, opens
                // a blank item.
                using (CRUDToDoList list = new CRUDToDoList(Convert.ToInt32(focusedRowCellValue)))
                {
                    list.ShowDialog();
                }
                this.RefreshData();
            }
        }

        /// <summary>
        /// The designer container owns the binding sources and the bar manager created with it, so
        /// disposing the container releases them.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (this.components != null))
            {
                this.components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Called from EditValueChanged; a null EditValue converts to 0, which is passed to
        /// FindByID like any other ID.
        /// </summary>
        private void GetLayout()
        {
            // EditValue holds the layout ID, because the lookup's ValueMember is "ID".
            int id = Convert.ToInt32(this.barLayout.EditValue);
            Layout layout = NorlaVio.BusinessLogicLayer.Layouts.FindByID(id);
            // An ID with no stored layout leaves the grid's current layout untouched.
            if (layout != null)
            {
                // The stored XML is encoded as UTF-8 before restoring, the encoding it was read
                // with when saved.
                byte[] bytes = System.Text.Encoding.UTF8.GetBytes(layout.XMLFile);
                MemoryStream data = new MemoryStream(bytes);
                // The stream is newly built over the bytes, so it is already at position 0 and
                // needs no rewind.
                this.xdg.MainView.RestoreLayoutFromStream(data, OptionsLayoutBase.FullLayout);
            }
        }

        /// <summary>
        /// Layouts are applied before the first RefreshData, so a DEFAULT layout's columns, filters
        /// and sorting are already in place when the data arrives.
        /// </summary>
        private void BrowseToDoLists_Load(object sender, EventArgs e)
        {
            if (GlobalVars.gboolSaveLayouts && GlobalVars.gboolSaveLayouts)
            {
                // For this form the key is "BROWSETODOLISTS", the upper-cased Name set in
                // InitializeComponent.
                List<Layout> objList = Layouts.FindBy(NorlaVio.BusinessEntities.Constants.LayoutFields.LayoutType, base.Name.ToUpper());
                this.bsLayouts.DataSource = objList;
                this.barFilterMgr.DataSource = this.bsLayouts;
                foreach (Layout layout in objList)
                {
                    // The comparison trims spaces but is case-sensitive, so " DEFAULT " matches
                    // and "Default" does not.
                    if (layout.LayoutName.Trim() == "DEFAULT")
                    {
                        // Setting EditValue raises EditValueChanged, which restores the layout
                        // before the data is loaded below. If several layouts are trimmed to
                        // "DEFAULT", the last one in the list wins.
                        this.barLayout.EditValue = layout.ID;
                    }
                }
            }
            // Runs whether or not layout saving is enabled.
            this.RefreshData();
        }

        private void gvw_DoubleClick(object sender, EventArgs e)
        {
            this.CrudToDoList(sender, e);
        }

        /// <summary>
        /// Only Enter opens the editor; other keys reach the grid, where incremental search is
        /// enabled.
        /// </summary>
        private void gvw_KeyDown(object sender, KeyEventArgs e)
        {
            // Marking the key handled stops the grid from also processing Enter after the dialog
            // closes.
            if (e.KeyCode == Keys.Return)
            {
                this.CrudToDoList(sender, e);
                e.Handled = true;
            }
        }

        /// <summary>
        /// Builds the toolbar, the Filter Manager lookup, the grid and its columns, and the Show
        /// All box. The grid view has Editable set to false. Only columns marked Visible show at
        /// first, in VisibleIndex order: Due Date, Item, Employee, Description, Active, Priority,
        /// Prompt Date, Status. ID, Asset, Customer, Doc, Project, Job and Stock start hidden and
        /// can be shown by a restored layout.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new Container();
            SerializableAppearanceObject editAppearance = new SerializableAppearanceObject();
            this.bsToDoLists = new BindingSource(this.components);
            this.barLayout = new BarEditItem();
            this.barFilterMgr = new RepositoryItemLookUpEdit();
            this.bsLayouts = new BindingSource(this.components);
            this.barManager = new BarManager(this.components);
            this.bar1 = new Bar();
            this.btnRefresh = new BarButtonItem();
            this.btnNew = new BarButtonItem();
            this.btnDelete = new BarButtonItem();
            this.btnPrint = new BarButtonItem();
            this.btnClose = new BarButtonItem();
            this.barDockControlTop = new BarDockControl();
            this.barDockControlBottom = new BarDockControl();
            this.barDockControlLeft = new BarDockControl();
            this.barDockControlRight = new BarDockControl();
            this.xdg = new DevExpress.XtraGrid.GridControl();
            this.gvw = new GridView();
            this.colID = new GridColumn();
            this.colItemName = new GridColumn();
            this.colDueDate = new GridColumn();
            this.colPromptDate = new GridColumn();
            this.colDescription = new GridColumn();
            this.colStatusID = new GridColumn();
            this.colActive = new GridColumn();
            this.colPriority = new GridColumn();
            this.colEmpID = new GridColumn();
            this.lupEmps = new RepositoryItemLookUpEdit();
            this.bsEmployees = new BindingSource(this.components);
            this.colAssetID = new GridColumn();
            this.colCustomerID = new GridColumn();
            this.colDocID = new GridColumn();
            this.colProjectID = new GridColumn();
            this.colJobID = new GridColumn();
            this.colStockID = new GridColumn();
            this.chkAll = new CheckEdit();
            ((ISupportInitialize) this.bsToDoLists).BeginInit();
            ((ISupportInitialize) this.barFilterMgr).BeginInit();
            ((ISupportInitialize) this.bsLayouts).BeginInit();
            ((ISupportInitialize) this.barManager).BeginInit();
            ((ISupportInitialize) this.xdg).BeginInit();
            ((ISupportInitialize) this.gvw).BeginInit();
            ((ISupportInitialize) this.lupEmps).BeginInit();
            ((ISupportInitialize) this.bsEmployees).BeginInit();
            ((ISupportInitialize) this.chkAll.Properties).BeginInit();
            base.SuspendLayout();
            this.bsToDoLists.DataSource = typeof(NorlaVio.BusinessEntities.ToDoList);
            this.barLayout.Caption = "Filter Manager";
            this.barLayout.Edit = this.barFilterMgr;
            this.barLayout.Id = 6;
            this.barLayout.Name = "barLayout";
            this.barLayout.Width = 0xfd;
            this.barLayout.EditValueChanged += new EventHandler(this.barLayout_EditValueChanged);
            this.barFilterMgr.AutoHeight = false;
            this.barFilterMgr.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo), new EditorButton(ButtonPredefines.Glyph, "", -1, true, true, false, ImageLocation.MiddleCenter, Resources.Save, new KeyShortcut(Keys.None), editAppearance, "Save current Filter/Layout", null, null, true) });
            this.barFilterMgr.Columns.AddRange(new LookUpColumnInfo[] { new LookUpColumnInfo("ID", "ID", 0x22, FormatType.Numeric, "", false, HorzAlignment.Far), new LookUpColumnInfo("LayoutName", "Layout Name", 200, FormatType.None, "", true, HorzAlignment.Near), new LookUpColumnInfo("ID", "ID", 0x22, FormatType.Numeric, "", false, HorzAlignment.Far), new LookUpColumnInfo("LayoutName", "Layout Name", 250, FormatType.None, "", true, HorzAlignment.Near) });
            this.barFilterMgr.DataSource = this.bsLayouts;
            this.barFilterMgr.DisplayMember = "LayoutName";
            this.barFilterMgr.DropDownRows = 20;
            this.barFilterMgr.Name = "barFilterMgr";
            this.barFilterMgr.NullText = "";
            this.barFilterMgr.TextEditStyle = TextEditStyles.Standard;
            this.barFilterMgr.ValueMember = "ID";
            this.barFilterMgr.ButtonClick += new ButtonPressedEventHandler(this.barFilterMgr_ButtonClick);
            this.bsLayouts.DataSource = typeof(NorlaVio.BusinessEntities.Layout);
            this.barManager.Bars.AddRange(new Bar[] { this.bar1 });
            this.barManager.DockControls.Add(this.barDockControlTop);
            this.barManager.DockControls.Add(this.barDockControlBottom);
            this.barManager.DockControls.Add(this.barDockControlLeft);
            this.barManager.DockControls.Add(this.barDockControlRight);
            this.barManager.Form = this;
            this.barManager.Items.AddRange(new BarItem[] { this.btnRefresh, this.btnNew, this.btnDelete, this.btnPrint, this.btnClose, this.barLayout });
            this.barManager.MaxItemId = 9;
            this.barManager.RepositoryItems.AddRange(new RepositoryItem[] { this.barFilterMgr });
            this.bar1.BarName = "Tools";
            this.bar1.DockCol = 0;
            this.bar1.DockRow = 0;
            this.bar1.DockStyle = BarDockStyle.Top;
            this.bar1.LinksPersistInfo.AddRange(new LinkPersistInfo[] { new LinkPersistInfo(this.btnRefresh), new LinkPersistInfo(this.btnNew), new LinkPersistInfo(this.btnDelete), new LinkPersistInfo(this.btnPrint), new LinkPersistInfo(BarLinkUserDefines.PaintStyle, this.barLayout, "", true, true, true, 0, null, BarItemPaintStyle.CaptionGlyph), new LinkPersistInfo(this.btnClose) });
            this.bar1.OptionsBar.UseWholeRow = true;
            this.bar1.Text = "Tools";
            this.btnRefresh.Caption = "Refresh";
            this.btnRefresh.Glyph = Resources.Refresh;
            this.btnRefresh.Id = 0;
            this.btnRefresh.Name = "btnRefresh";
            this.btnRefresh.ItemClick += new ItemClickEventHandler(this.btnRefresh_ItemClick);
            this.btnNew.Caption = "New";
            this.btnNew.Glyph = Resources.Add;
            this.btnNew.Id = 0;
            this.btnNew.Name = "btnNew";
            this.btnNew.ItemClick += new ItemClickEventHandler(this.btnAdd_ItemClick);
            this.btnDelete.Caption = "Delete";
            this.btnDelete.Glyph = Resources.Delete;
            this.btnDelete.Id = 0;
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.ItemClick += new ItemClickEventHandler(this.btnDelete_ItemClick);
            this.btnPrint.Caption = "Print";
            this.btnPrint.Glyph = Resources.Print;
            this.btnPrint.Id = 0;
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.ItemClick += new ItemClickEventHandler(this.btnPrint_ItemClick);
            this.btnClose.Alignment = BarItemLinkAlignment.Right;
            this.btnClose.Caption = "Close";
            this.btnClose.Glyph = Resources.close_32x32;
            this.btnClose.Id = 0;
            this.btnClose.Name = "btnClose";
            this.btnClose.ItemClick += new ItemClickEventHandler(this.btnClose_ItemClick);
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = DockStyle.Top;
            this.barDockControlTop.Location = new Point(0, 0);
            this.barDockControlTop.Size = new Size(0x340, 40);
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = DockStyle.Bottom;
            this.barDockControlBottom.Location = new Point(0, 0x1cb);
            this.barDockControlBottom.Size = new Size(0x340, 0);
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = DockStyle.Left;
            this.barDockControlLeft.Location = new Point(0, 40);
            this.barDockControlLeft.Size = new Size(0, 0x1a3);
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = DockStyle.Right;
            this.barDockControlRight.Location = new Point(0x340, 40);
            this.barDockControlRight.Size = new Size(0, 0x1a3);
            this.xdg.DataSource = this.bsToDoLists;
            this.xdg.Dock = DockStyle.Fill;
            this.xdg.Location = new Point(0, 40);
            this.xdg.MainView = this.gvw;
            this.xdg.MenuManager = this.barManager;
            this.xdg.Name = "xdg";
            this.xdg.RepositoryItems.AddRange(new RepositoryItem[] { this.lupEmps });
            this.xdg.Size = new Size(0x340, 0x1a3);
            this.xdg.TabIndex = 10;
            this.xdg.ViewCollection.AddRange(new BaseView[] { this.gvw });
            this.gvw.Appearance.ColumnFilterButton.BackColor = Color.DimGray;
            this.gvw.Appearance.ColumnFilterButton.BackColor2 = Color.DarkGray;
            this.gvw.Appearance.ColumnFilterButton.BorderColor = Color.DimGray;
            this.gvw.Appearance.ColumnFilterButton.ForeColor = Color.Silver;
            this.gvw.Appearance.ColumnFilterButton.GradientMode = LinearGradientMode.ForwardDiagonal;
            this.gvw.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvw.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvw.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvw.Appearance.ColumnFilterButtonActive.BackColor = Color.DarkGray;
            this.gvw.Appearance.ColumnFilterButtonActive.BackColor2 = Color.Silver;
            this.gvw.Appearance.ColumnFilterButtonActive.BorderColor = Color.DarkGray;
            this.gvw.Appearance.ColumnFilterButtonActive.ForeColor = Color.Blue;
            this.gvw.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvw.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvw.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvw.Appearance.Empty.BackColor = Color.FromArgb(0xbd, 0xbd, 0xbd);
            this.gvw.Appearance.Empty.Options.UseBackColor = true;
            this.gvw.Appearance.EvenRow.BackColor = Color.DarkGray;
            this.gvw.Appearance.EvenRow.BackColor2 = Color.GhostWhite;
            this.gvw.Appearance.EvenRow.Font = new Font("Tahoma", 8f, FontStyle.Bold);
            this.gvw.Appearance.EvenRow.ForeColor = Color.Black;
            this.gvw.Appearance.EvenRow.GradientMode = LinearGradientMode.ForwardDiagonal;
            this.gvw.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvw.Appearance.EvenRow.Options.UseFont = true;
            this.gvw.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvw.Appearance.FilterCloseButton.BackColor = Color.FromArgb(0xd4, 0xd0, 200);
            this.gvw.Appearance.FilterCloseButton.BackColor2 = Color.FromArgb(0xfc, 0xfc, 0xfc);
            this.gvw.Appearance.FilterCloseButton.BorderColor = Color.FromArgb(0xd4, 0xd0, 200);
            this.gvw.Appearance.FilterCloseButton.ForeColor = Color.Black;
            this.gvw.Appearance.FilterCloseButton.GradientMode = LinearGradientMode.ForwardDiagonal;
            this.gvw.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvw.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvw.Appearance.FilterCloseButton.Options.UseForeColor = true;
            this.gvw.Appearance.FilterPanel.BackColor = Color.FromArgb(0xa2, 0xa2, 0xa2);
            this.gvw.Appearance.FilterPanel.BackColor2 = Color.FromArgb(0xd4, 0xd0, 200);
            this.gvw.Appearance.FilterPanel.ForeColor = Color.Black;
            this.gvw.Appearance.FilterPanel.GradientMode = LinearGradientMode.ForwardDiagonal;
            this.gvw.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvw.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvw.Appearance.FixedLine.BackColor = Color.FromArgb(0x3a, 0x3a, 0x3a);
            this.gvw.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvw.Appearance.FocusedCell.BackColor = Color.White;
            this.gvw.Appearance.FocusedCell.ForeColor = Color.Black;
            this.gvw.Appearance.FocusedCell.Options.UseBackColor = true;
            this.gvw.Appearance.FocusedCell.Options.UseForeColor = true;
            this.gvw.Appearance.FocusedRow.BackColor = Color.Black;
            this.gvw.Appearance.FocusedRow.BackColor2 = Color.FromArgb(100, 100, 100);
            this.gvw.Appearance.FocusedRow.ForeColor = Color.White;
            this.gvw.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvw.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvw.Appearance.FooterPanel.BackColor = Color.DimGray;
            this.gvw.Appearance.FooterPanel.BorderColor = Color.DimGray;
            this.gvw.Appearance.FooterPanel.ForeColor = Color.White;
            this.gvw.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvw.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvw.Appearance.FooterPanel.Options.UseForeColor = true;
            this.gvw.Appearance.GroupButton.BackColor = Color.FromArgb(0x8a, 0x8a, 0x8a);
            this.gvw.Appearance.GroupButton.BorderColor = Color.FromArgb(0x8a, 0x8a, 0x8a);
            this.gvw.Appearance.GroupButton.ForeColor = Color.Black;
            this.gvw.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvw.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvw.Appearance.GroupButton.Options.UseForeColor = true;
            this.gvw.Appearance.GroupFooter.BackColor = Color.FromArgb(0x73, 0x73, 0x73);
            this.gvw.Appearance.GroupFooter.BorderColor = Color.FromArgb(0x73, 0x73, 0x73);
            this.gvw.Appearance.GroupFooter.ForeColor = Color.White;
            this.gvw.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvw.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvw.Appearance.GroupFooter.Options.UseForeColor = true;
            this.gvw.Appearance.GroupPanel.BackColor = Color.Silver;
            this.gvw.Appearance.GroupPanel.BackColor2 = Color.White;
            this.gvw.Appearance.GroupPanel.ForeColor = Color.Black;
            this.gvw.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvw.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvw.Appearance.GroupRow.BackColor = Color.Gray;
            this.gvw.Appearance.GroupRow.ForeColor = Color.White;
            this.gvw.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvw.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvw.Appearance.HeaderPanel.BackColor = Color.DimGray;
            this.gvw.Appearance.HeaderPanel.BorderColor = Color.DimGray;
            this.gvw.Appearance.HeaderPanel.Font = new Font("Tahoma", 8f, FontStyle.Bold);
            this.gvw.Appearance.HeaderPanel.ForeColor = Color.Black;
            this.gvw.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvw.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvw.Appearance.HeaderPanel.Options.UseFont = true;
            this.gvw.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvw.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvw.Appearance.HeaderPanel.TextOptions.HAlignment = HorzAlignment.Center;
            this.gvw.Appearance.HeaderPanel.TextOptions.WordWrap = WordWrap.Wrap;
            this.gvw.Appearance.HideSelectionRow.BackColor = Color.Gray;
            this.gvw.Appearance.HideSelectionRow.ForeColor = Color.FromArgb(0xd4, 0xd0, 200);
            this.gvw.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvw.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvw.Appearance.HorzLine.BackColor = Color.Black;
            this.gvw.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvw.Appearance.Preview.BackColor = Color.FromArgb(0xe5, 0xe5, 0xe5);
            this.gvw.Appearance.Preview.BackColor2 = Color.White;
            this.gvw.Appearance.Preview.ForeColor = Color.DimGray;
            this.gvw.Appearance.Preview.Options.UseBackColor = true;
            this.gvw.Appearance.Preview.Options.UseForeColor = true;
            this.gvw.Appearance.Row.BackColor = Color.White;
            this.gvw.Appearance.Row.ForeColor = Color.Black;
            this.gvw.Appearance.Row.Options.UseBackColor = true;
            this.gvw.Appearance.Row.Options.UseForeColor = true;
            this.gvw.Appearance.RowSeparator.BackColor = Color.White;
            this.gvw.Appearance.RowSeparator.BackColor2 = Color.FromArgb(0xbd, 0xbd, 0xbd);
            this.gvw.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvw.Appearance.SelectedRow.BackColor = Color.FromArgb(10, 10, 10);
            this.gvw.Appearance.SelectedRow.ForeColor = Color.White;
            this.gvw.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvw.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvw.Appearance.VertLine.BackColor = Color.Black;
            this.gvw.Appearance.VertLine.Options.UseBackColor = true;
            this.gvw.ColumnPanelRowHeight = 0x23;
            this.gvw.Columns.AddRange(new GridColumn[] { this.colID, this.colItemName, this.colDueDate, this.colPromptDate, this.colDescription, this.colStatusID, this.colActive, this.colPriority, this.colEmpID, this.colAssetID, this.colCustomerID, this.colDocID, this.colProjectID, this.colJobID, this.colStockID });
            this.gvw.FocusRectStyle = DrawFocusRectStyle.CellFocus;
            this.gvw.GridControl = this.xdg;
            this.gvw.GroupFormat = "[#image]{1} {2}";
            this.gvw.Name = "gvw";
            this.gvw.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvw.OptionsBehavior.Editable = false;
            this.gvw.OptionsView.ColumnAutoWidth = false;
            this.gvw.OptionsView.EnableAppearanceEvenRow = true;
            this.gvw.OptionsView.ShowFooter = true;
            this.gvw.PaintStyleName = "Office2003";
            this.gvw.DoubleClick += new EventHandler(this.gvw_DoubleClick);
            this.colID.FieldName =  "ID";
            this.colID.Name = "colID";
            this.colID.Width = 100;
            this.colItemName.Caption = "Item";
            this.colItemName.FieldName =  "ItemName";
            this.colItemName.Name = "colItemName";
            this.colItemName.Visible = true;
            this.colItemName.VisibleIndex = 1;
            this.colItemName.Width = 0xc6;
            this.colDueDate.Caption = "Due Date";
            this.colDueDate.FieldName =  "DueDate";
            this.colDueDate.Name = "colDueDate";
            this.colDueDate.Visible = true;
            this.colDueDate.VisibleIndex = 0;
            this.colDueDate.Width = 100;
            this.colPromptDate.Caption = "Prompt Date";
            this.colPromptDate.FieldName =  "PromptDate";
            this.colPromptDate.Name = "colPromptDate";
            this.colPromptDate.Visible = true;
            this.colPromptDate.VisibleIndex = 6;
            this.colPromptDate.Width = 100;
            this.colDescription.Caption = "Description";
            this.colDescription.FieldName =  "Description";
            this.colDescription.Name = "colDescription";
            this.colDescription.Visible = true;
            this.colDescription.VisibleIndex = 3;
            this.colDescription.Width = 0xc3;
            this.colStatusID.Caption = "Status";
            this.colStatusID.FieldName =  "StatusID";
            this.colStatusID.Name = "colStatusID";
            this.colStatusID.Visible = true;
            this.colStatusID.VisibleIndex = 7;
            this.colStatusID.Width = 0x61;
            this.colActive.Caption = "Active";
            this.colActive.FieldName =  "Active";
            this.colActive.Name = "colActive";
            this.colActive.Visible = true;
            this.colActive.VisibleIndex = 4;
            this.colActive.Width = 0x30;
            this.colPriority.Caption = "Priority";
            this.colPriority.FieldName =  "Priority";
            this.colPriority.Name = "colPriority";
            this.colPriority.Visible = true;
            this.colPriority.VisibleIndex = 5;
            this.colPriority.Width = 0x47;
            this.colEmpID.Caption = "Employee";
            this.colEmpID.ColumnEdit = this.lupEmps;
            this.colEmpID.FieldName =  "EmpID";
            this.colEmpID.Name = "colEmpID";
            this.colEmpID.Visible = true;
            this.colEmpID.VisibleIndex = 2;
            this.colEmpID.Width = 100;
            this.lupEmps.AutoHeight = false;
            this.lupEmps.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo) });
            this.lupEmps.DataSource = this.bsEmployees;
            this.lupEmps.DisplayMember = "AKA";
            this.lupEmps.Name = "lupEmps";
            this.lupEmps.NullText = "";
            this.lupEmps.ValueMember = "ID";
            this.bsEmployees.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            this.colAssetID.Caption = "Asset";
            this.colAssetID.FieldName =  "AssetID";
            this.colAssetID.Name = "colAssetID";
            this.colAssetID.Width = 100;
            this.colCustomerID.Caption = "Customer";
            this.colCustomerID.FieldName =  "CustomerID";
            this.colCustomerID.Name = "colCustomerID";
            this.colCustomerID.Width = 100;
            this.colDocID.Caption = "Doc";
            this.colDocID.FieldName =  "DocID";
            this.colDocID.Name = "colDocID";
            this.colDocID.Width = 100;
            this.colProjectID.Caption = "Project";
            this.colProjectID.FieldName =  "ProjectID";
            this.colProjectID.Name = "colProjectID";
            this.colProjectID.Width = 100;
            this.colJobID.Caption = "Job";
            this.colJobID.FieldName =  "JobID";
            this.colJobID.Name = "colJobID";
            this.colJobID.Width = 100;
            this.colStockID.Caption = "Stock";
            this.colStockID.FieldName =  "StockID";
            this.colStockID.Name = "colStockID";
            this.colStockID.Width = 100;
            this.chkAll.Location = new Point(0x1cd, 12);
            this.chkAll.MenuManager = this.barManager;
            this.chkAll.Name = "chkAll";
            this.chkAll.Properties.Caption = "Show All";
            this.chkAll.Size = new Size(0x4b, 0x11);
            this.chkAll.TabIndex = 15;
            this.chkAll.CheckedChanged += new EventHandler(this.chkAll_CheckedChanged);
            base.AutoScaleDimensions = new SizeF(6f, 13f);
            base.AutoScaleMode = AutoScaleMode.Font;
            base.ClientSize = new Size(0x340, 0x1cb);
            base.ControlBox = false;
            base.Controls.Add(this.chkAll);
            base.Controls.Add(this.xdg);
            base.Controls.Add(this.barDockControlLeft);
            base.Controls.Add(this.barDockControlRight);
            base.Controls.Add(this.barDockControlBottom);
            base.Controls.Add(this.barDockControlTop);
            base.Name = "BrowseToDoLists";
            base.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Browse ToDo Items";
            base.Load += new EventHandler(this.BrowseToDoLists_Load);
            ((ISupportInitialize) this.bsToDoLists).EndInit();
            ((ISupportInitialize) this.barFilterMgr).EndInit();
            ((ISupportInitialize) this.bsLayouts).EndInit();
            ((ISupportInitialize) this.barManager).EndInit();
            ((ISupportInitialize) this.xdg).EndInit();
            ((ISupportInitialize) this.gvw).EndInit();
            ((ISupportInitialize) this.lupEmps).EndInit();
            ((ISupportInitialize) this.bsEmployees).EndInit();
            ((ISupportInitialize) this.chkAll.Properties).EndInit();
            base.ResumeLayout(false);
        }

        /// <summary>
        /// Assigns new lists to both binding sources rather than editing the old ones, so every
        /// refresh reloads the items and employees in full.
        /// </summary>
        private void RefreshData()
        {
            // Unchecked shows only items whose EmpID matches the signed-in user; checked shows
            // every item.
            if (this.chkAll.Checked)
            {
                this.ToDoLists = NorlaVio.BusinessLogicLayer.ToDoLists.Find();
            }
            else
            {
                // Filters on EmpID equal to the signed-in user's ID, the same ID stored on saved
                // layouts.
                this.ToDoLists = NorlaVio.BusinessLogicLayer.ToDoLists.FindBy(NorlaVio.BusinessEntities.Constants.ToDoListFields.EmpID, GlobalVars.gintUserID);
            }
            // Employees are reloaded each time so the Employee column lookup can show the AKA for
            // every EmpID in the list.
            this.employees = NorlaVio.BusinessLogicLayer.Employees.Find();
            this.bsToDoLists.DataSource = this.ToDoLists;
            // lupEmps reads from bsEmployees, so this assignment updates the names shown in the
            // Employee column.
            this.bsEmployees.DataSource = this.employees;
        }
    }
}
