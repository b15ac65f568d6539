/*
 * Lists stock item types in a read-only grid, with a toolbar to refresh, add, delete, print and
 * close, and lets the user save and restore grid layouts. On Load, layouts stored under this
 * form's upper-cased name are bound to the layout picker, and the one named DEFAULT is selected,
 * which makes GetLayout restore it. RefreshData then fills the grid, and permission checks show or
 * hide New and Delete. Saving a layout writes the grid view to XML under the current user, and
 * picking a layout reads it back by ID. Delete, double-click editing and Refresh all end in
 * RefreshData, which rebinds the grid to a newly fetched list.
 */
namespace NorlaVio.UserInterface
{
    using DevExpress.Utils;
    using DevExpress.XtraBars;
    using DevExpress.XtraEditors;
    using DevExpress.XtraEditors.Controls;
    using DevExpress.XtraEditors.Mask;
    using DevExpress.XtraEditors.Repository;
    using DevExpress.XtraGrid;
    using DevExpress.XtraGrid.Columns;
    using DevExpress.XtraGrid.Views.Base;
    using DevExpress.XtraGrid.Views.Grid;
    using DevExpress.XtraPrinting;
    using System;
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.Data;
    using System.Drawing;
    using System.IO;
    using System.Text;
    using System.Windows.Forms;
    using NorlaVio.BusinessEntities;
    using NorlaVio.BusinessEntities.Constants;
    using NorlaVio.BusinessLogicLayer;

    /// <summary>
    /// The form is built with ControlBox off, so the title bar has no close, minimise or maximise
    /// buttons, and the toolbar's Close item closes it.
    /// </summary>
    public class BrowseStockItemTypes : XtraForm
    {
        /// <summary>
        /// Holds the ID of the row being deleted; only the delete handler sets and reads it.
        /// </summary>
        private int intID;
        public string layoutFile;
        /// <summary>
        /// The list RefreshData last fetched, which is also the grid binding source's data source.
        /// </summary>
        private List<StockItemType> StockItemTypes;
        private List<Layout> layouts;
        private IContainer components;
        private BindingSource bsStockItemTypes;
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
        private GridControl xdg;
        private GridView gvw;
        private GridColumn colID;
        private GridColumn colDescription;
        /// <summary>
        /// Feeds saved Layout objects to the picker, which shows LayoutName and uses ID as its edit
        /// value.
        /// </summary>
        private BindingSource bsLayouts;
        /// <summary>
        /// Hosts the layout picker on the toolbar; its EditValue is the selected layout ID, and
        /// each change restores that layout.
        /// </summary>
        private BarEditItem barLayout;
        /// <summary>
        /// Lookup editor with a dropdown button and a glyph button that saves the current layout.
        /// </summary>
        private RepositoryItemLookUpEdit barFilterMgr;

        /// <summary>
        /// Builds the controls only; layouts and data load in the Load handler.
        /// </summary>
        public BrowseStockItemTypes()
        {
            this.InitializeComponent();
        }

        /// <summary>
        /// Only the glyph button saves; the combo button just opens the list. The typed text
        /// becomes the layout name, and nothing checks it for empty or duplicate names.
        /// </summary>
        private void barFilterMgr_ButtonClick(object sender, ButtonPressedEventArgs e)
        {
            if (e.Button.Kind == DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)
            {
                string layoutName = (sender as LookUpEdit).Text;
                MemoryStream stream = new MemoryStream();
                // The full grid layout is written as XML, then the stream is rewound so the reader
                // starts at the first byte rather than at the end.
                this.gvw.SaveLayoutToStream(stream, OptionsLayoutBase.FullLayout);
                stream.Position = 0L;
                StreamReader rdr = new StreamReader(stream);
                string buffer = rdr.ReadToEnd();
                // The layout is keyed to the current user and to the form name in upper case,
                // which is the same key the Load handler searches by.
                Layout layout = new Layout {
                    EmpID = GlobalVars.gintUserID,
                    FileName = string.Empty,
                    LayoutName = layoutName,
                    LayoutType = base.Name.ToUpper(),
                    XMLFile = buffer
                };
                // Save receives the layout by reference, so the audit line reads the layout as
                // Save left it. The picker's list is filled only in Load, so a newly saved layout
                // appears there only when the form is opened again.
                Layouts.Save(ref layout);
                Utils.UpdateAudit("Save Layout: " + layout.LayoutName, GlobalVars.gintUserID);
            }
        }

        private void barLayout_EditValueChanged(object sender, EventArgs e)
        {
            // Runs on every selection change, including the one Load makes when it picks DEFAULT.
            this.GetLayout();
        }

        private void BrowseStockItemTypes_Load(object sender, EventArgs e)
        {
            // Saved layouts load only when layout saving is on; the DEFAULT entry is then
            // selected, which raises EditValueChanged and restores it before the data loads.
            if (GlobalVars.gboolSaveLayouts && GlobalVars.gboolSaveLayouts)
            {
                // The lookup passes only the layout type, not the EmpID that saving records.
                List<Layout> layouts = BusinessLogicLayer.Layouts.FindBy(LayoutFields.LayoutType, base.Name.ToUpper());
                this.bsLayouts.DataSource = layouts;
                this.barFilterMgr.DataSource = this.bsLayouts;
                foreach (Layout layout in layouts)
                {
                    // The name is trimmed before comparing, but the match is case-sensitive; if
                    // several layouts are named DEFAULT, the last one wins.
                    if (layout.LayoutName.Trim() == "DEFAULT")
                    {
                        this.barLayout.EditValue = layout.ID;
                    }
                }
            }
            this.RefreshData();
            // Buttons are hidden rather than disabled, so users without the permission never see
            // New or Delete.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.NEW_RECORDS_ALLOWED))
            {
                this.btnNew.Visibility = BarItemVisibility.Always;
            }
            else
            {
                this.btnNew.Visibility = BarItemVisibility.Never;
            }
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.DELETE_RECORDS_ALLOWED))
            {
                this.btnDelete.Visibility = BarItemVisibility.Always;
            }
            else
            {
                this.btnDelete.Visibility = BarItemVisibility.Never;
            }
        }

        /// <summary>
        /// Opens the edit form with ID 0, the value this form passes for a new record.
        /// </summary>
        private void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            // The add form opens modeless, so the grid does not refresh after a save; the user
            // must press Refresh.
            CRUDStockItemType aForm = new CRUDStockItemType(0);
            aForm.Show();
        }

        private void btnClose_ItemClick(object sender, ItemClickEventArgs e)
        {
            this.Dispose(true);
            base.Close();
        }

        private void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Button2 makes No the default, so pressing Enter cancels the delete.
            if (XtraMessageBox.Show("Are you sure you want to delete this Stock Item Type?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // The ID is read from the focused row after confirmation; with an empty grid the
                // cell value is null and Convert gives 0.
                this.intID = Convert.ToInt32(this.gvw.GetFocusedRowCellValue("ID"));
                // The full entity is fetched so it can be handed to Delete and its Description
                // used in the audit text.
                StockItemType sType = NorlaVio.BusinessLogicLayer.StockItemTypes.FindByID(this.intID);
                if (NorlaVio.BusinessLogicLayer.StockItemTypes.Delete(sType))
                {
                    // The audit entry is written only when the delete succeeds, but the grid is
                    // refreshed either way.
                    Utils.UpdateAudit("DELETE Stock Item Type: " + sType.Description, GlobalVars.gintUserID);
                }
                this.RefreshData();
            }
        }

        private void btnPrint_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Print options are set again on every print, so layout changes restored from a saved
            // layout cannot turn off headers or filter info in the printout.
            this.gvw.OptionsPrint.AllowCancelPrintExport = true;
            this.gvw.OptionsPrint.AutoResetPrintDocument = true;
            // With AutoWidth off, columns print at their grid widths instead of being stretched to
            // the page.
            this.gvw.OptionsPrint.AutoWidth = false;
            this.gvw.OptionsPrint.PrintDetails = true;
            this.gvw.OptionsPrint.PrintFilterInfo = true;
            this.gvw.OptionsPrint.PrintFooter = true;
            this.gvw.OptionsPrint.PrintGroupFooter = true;
            this.gvw.OptionsPrint.PrintHeader = true;
            this.gvw.OptionsPrint.PrintHorzLines = true;
            this.gvw.OptionsPrint.ShowPrintExportProgress = true;
            this.gvw.OptionsPrint.UsePrintStyles = true;
            // Opens a ribbon preview, from which the user prints or exports.
            this.gvw.ShowRibbonPrintPreview();
        }

        private void btnRefresh_ItemClick(object sender, ItemClickEventArgs e)
        {
            this.RefreshData();
        }

        private void CrudStockItemType(object sender, EventArgs e)
        {
            // Double-clicks only act when raised by a grid view; the edit form is modal, so the
            // refresh runs after it closes.
            if (sender is BaseView)
            {
                // With no focused row the value is null and converts to 0, the same ID the New
                // button passes.
                int iD = Convert.ToInt32(this.gvw.GetFocusedRowCellValue("ID"));
                // The using block disposes the dialog after ShowDialog returns, because WinForms
                // does not dispose modal forms when they close.
                using (CRUDStockItemType CrudForm = new CRUDStockItemType(iD))
                {
                    CrudForm.ShowDialog();
                }
                this.RefreshData();
            }
        }

        /// <summary>
        /// The components container owns both binding sources and the bar manager, so disposing it
        /// releases them too.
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
        /// Restores onto xdg.MainView, which InitializeComponent sets to gvw, the same view the
        /// save handler writes from.
        /// </summary>
        private void GetLayout()
        {
            // A null or cleared selection converts to 0, and the lookup then returns no layout, so
            // nothing is restored.
            int layoutID = Convert.ToInt32(this.barLayout.EditValue);
            Layout layout = Layouts.FindByID(layoutID);
            if (layout != null)
            {
                // The layout XML is re-encoded as UTF-8, the encoding it was read with when
                // saved.
                byte[] buffer = Encoding.UTF8.GetBytes(layout.XMLFile);
                // A stream built over a byte array starts at position 0, so no rewind is needed
                // before restoring.
                MemoryStream stream = new MemoryStream(buffer);
                this.xdg.MainView.RestoreLayoutFromStream(stream, OptionsLayoutBase.FullLayout);
            }
        }

        /// <summary>
        /// The sender is the view that raised the event, which is what CrudStockItemType checks
        /// for.
        /// </summary>
        private void gvw_DoubleClick(object sender, EventArgs e)
        {
            this.CrudStockItemType(sender, e);
        }

        /// <summary>
        /// Creates and wires the controls. The toolbar holds Refresh, New, Delete, Print, the
        /// layout picker and a right-aligned Close. The grid is bound to the stock item types
        /// binding source with editing off, so records change only through the edit form. Only
        /// Description is visible, because colID has no VisibleIndex, yet the handlers still read
        /// ID by field name. BeginInit and EndInit wrap the setup so each component applies its
        /// settings together.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new Container();
            ComponentResourceManager resources = new ComponentResourceManager(typeof(BrowseStockItemTypes));
            SerializableAppearanceObject serializableAppearanceObject4 = new SerializableAppearanceObject();
            this.bsStockItemTypes = new BindingSource(this.components);
            this.barManager = new BarManager(this.components);
            this.bar1 = new Bar();
            this.btnRefresh = new BarButtonItem();
            this.btnNew = new BarButtonItem();
            this.btnDelete = new BarButtonItem();
            this.btnPrint = new BarButtonItem();
            this.barLayout = new BarEditItem();
            this.barFilterMgr = new RepositoryItemLookUpEdit();
            this.bsLayouts = new BindingSource(this.components);
            this.btnClose = new BarButtonItem();
            this.barDockControlTop = new BarDockControl();
            this.barDockControlBottom = new BarDockControl();
            this.barDockControlLeft = new BarDockControl();
            this.barDockControlRight = new BarDockControl();
            this.xdg = new GridControl();
            this.gvw = new GridView();
            this.colID = new GridColumn();
            this.colDescription = new GridColumn();
            ((ISupportInitialize) this.bsStockItemTypes).BeginInit();
            ((ISupportInitialize) this.barManager).BeginInit();
            ((ISupportInitialize) this.barFilterMgr).BeginInit();
            ((ISupportInitialize) this.bsLayouts).BeginInit();
            ((ISupportInitialize) this.xdg).BeginInit();
            ((ISupportInitialize) this.gvw).BeginInit();
            base.SuspendLayout();
            this.bsStockItemTypes.DataSource = typeof(StockItemType);
            this.barManager.Bars.AddRange(new Bar[] { this.bar1 });
            this.barManager.DockControls.Add(this.barDockControlTop);
            this.barManager.DockControls.Add(this.barDockControlBottom);
            this.barManager.DockControls.Add(this.barDockControlLeft);
            this.barManager.DockControls.Add(this.barDockControlRight);
            this.barManager.Form = this;
            this.barManager.HideBarsWhenMerging = false;
            this.barManager.Items.AddRange(new BarItem[] { this.btnRefresh, this.btnNew, this.btnDelete, this.btnPrint, this.btnClose, this.barLayout });
            this.barManager.MaxItemId = 7;
            this.barManager.RepositoryItems.AddRange(new RepositoryItem[] { this.barFilterMgr });
            this.bar1.BarName = "Tools";
            this.bar1.DockCol = 0;
            this.bar1.DockRow = 0;
            this.bar1.DockStyle = BarDockStyle.Top;
            this.bar1.LinksPersistInfo.AddRange(new LinkPersistInfo[] { new LinkPersistInfo(this.btnRefresh), new LinkPersistInfo(this.btnNew), new LinkPersistInfo(this.btnDelete), new LinkPersistInfo(this.btnPrint), new LinkPersistInfo(BarLinkUserDefines.PaintStyle, this.barLayout, "", true, true, true, 0, null, BarItemPaintStyle.CaptionInMenu), new LinkPersistInfo(this.btnClose) });
            this.bar1.OptionsBar.UseWholeRow = true;
            this.bar1.Text = "Tools";
            this.btnRefresh.Caption = "Refresh";
            this.btnRefresh.Glyph = Properties.Resources.Refresh;
            this.btnRefresh.Id = 0;
            this.btnRefresh.Name = "btnRefresh";
            this.btnRefresh.ItemClick += new ItemClickEventHandler(this.btnRefresh_ItemClick);
            this.btnNew.Caption = "New";
            this.btnNew.Glyph = Properties.Resources.Add;
            this.btnNew.Id = 0;
            this.btnNew.Name = "btnNew";
            this.btnNew.ItemClick += new ItemClickEventHandler(this.btnAdd_ItemClick);
            this.btnDelete.Caption = "Delete";
            this.btnDelete.Glyph = Properties.Resources.Delete;
            this.btnDelete.Id = 0;
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.ItemClick += new ItemClickEventHandler(this.btnDelete_ItemClick);
            this.btnPrint.Caption = "Print";
            this.btnPrint.Glyph = Properties.Resources.Print;
            this.btnPrint.Id = 0;
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.ItemClick += new ItemClickEventHandler(this.btnPrint_ItemClick);
            this.barLayout.Caption = "Filter Manager:";
            this.barLayout.Edit = this.barFilterMgr;
            this.barLayout.Id = 6;
            this.barLayout.Name = "barLayout";
            this.barLayout.Width = 0x9f;
            this.barLayout.EditValueChanged += new EventHandler(this.barLayout_EditValueChanged);
            this.barFilterMgr.AutoHeight = false;
            this.barFilterMgr.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo), new EditorButton(ButtonPredefines.Glyph, "", -1, true, true, false, ImageLocation.MiddleCenter, (Image) resources.GetObject("barFilterMgr.Buttons"), new KeyShortcut(Keys.None), serializableAppearanceObject4, "", null, null, true) });
            this.barFilterMgr.DataSource = this.bsLayouts;
            this.barFilterMgr.DisplayMember = "LayoutName";
            this.barFilterMgr.DropDownRows = 10;
            this.barFilterMgr.Name = "barFilterMgr";
            this.barFilterMgr.NullText = "";
            this.barFilterMgr.ValueMember = "ID";
            this.barFilterMgr.ButtonClick += new ButtonPressedEventHandler(this.barFilterMgr_ButtonClick);
            this.bsLayouts.DataSource = typeof(Layout);
            this.btnClose.Alignment = BarItemLinkAlignment.Right;
            this.btnClose.Caption = "Close";
            this.btnClose.Glyph = Properties.Resources.Exit;
            this.btnClose.Id = 0;
            this.btnClose.Name = "btnClose";
            this.btnClose.ItemClick += new ItemClickEventHandler(this.btnClose_ItemClick);
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = DockStyle.Top;
            this.barDockControlTop.Location = new Point(0, 0);
            this.barDockControlTop.Size = new System.Drawing.Size(0x197, 0x18);
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = DockStyle.Bottom;
            this.barDockControlBottom.Location = new Point(0, 600);
            this.barDockControlBottom.Size = new System.Drawing.Size(0x197, 0);
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = DockStyle.Left;
            this.barDockControlLeft.Location = new Point(0, 0x18);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 0x240);
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = DockStyle.Right;
            this.barDockControlRight.Location = new Point(0x197, 0x18);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 0x240);
            this.xdg.DataSource = this.bsStockItemTypes;
            this.xdg.Dock = DockStyle.Fill;
            this.xdg.Location = new Point(0, 0x18);
            this.xdg.MainView = this.gvw;
            this.xdg.MenuManager = this.barManager;
            this.xdg.Name = "xdg";
            this.xdg.Size = new System.Drawing.Size(0x197, 0x240);
            this.xdg.TabIndex = 10;
            this.xdg.ViewCollection.AddRange(new BaseView[] { this.gvw });
            this.gvw.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvw.Appearance.HeaderPanel.TextOptions.HAlignment = HorzAlignment.Center;
            this.gvw.Appearance.HeaderPanel.TextOptions.WordWrap = WordWrap.Wrap;
            this.gvw.ColumnPanelRowHeight = 0x23;
            this.gvw.Columns.AddRange(new GridColumn[] { this.colID, this.colDescription });
            this.gvw.FocusRectStyle = DrawFocusRectStyle.RowFocus;
            this.gvw.GridControl = this.xdg;
            this.gvw.GroupFormat = "[#image]{1} {2}";
            this.gvw.Name = "gvw";
            this.gvw.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvw.OptionsBehavior.Editable = false;
            this.gvw.OptionsView.ColumnAutoWidth = false;
            this.gvw.OptionsView.EnableAppearanceEvenRow = true;
            this.gvw.OptionsView.EnableAppearanceOddRow = true;
            this.gvw.OptionsView.ShowFooter = true;
            this.gvw.DoubleClick += new EventHandler(this.gvw_DoubleClick);
            this.colID.FieldName = "ID";
            this.colID.Name = "colID";
            this.colID.Width = 0x3f;
            this.colDescription.Caption = "Description";
            this.colDescription.FieldName = "Description";
            this.colDescription.Name = "colDescription";
            this.colDescription.Visible = true;
            this.colDescription.VisibleIndex = 0;
            this.colDescription.Width = 0x184;
            base.AutoScaleDimensions = new SizeF(6f, 13f);
            base.AutoScaleMode = AutoScaleMode.Font;
            base.ClientSize = new System.Drawing.Size(0x197, 600);
            base.ControlBox = false;
            base.Controls.Add(this.xdg);
            base.Controls.Add(this.barDockControlLeft);
            base.Controls.Add(this.barDockControlRight);
            base.Controls.Add(this.barDockControlBottom);
            base.Controls.Add(this.barDockControlTop);
            base.Name = "BrowseStockItemTypes";
            base.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Browse Stock ItemTypes";
            base.Load += new EventHandler(this.BrowseStockItemTypes_Load);
            ((ISupportInitialize) this.bsStockItemTypes).EndInit();
            ((ISupportInitialize) this.barManager).EndInit();
            ((ISupportInitialize) this.barFilterMgr).EndInit();
            ((ISupportInitialize) this.bsLayouts).EndInit();
            ((ISupportInitialize) this.xdg).EndInit();
            ((ISupportInitialize) this.gvw).EndInit();
            base.ResumeLayout(false);
        }

        /// <summary>
        /// Called from Load, Refresh, Delete and the double-click edit, but not after New.
        /// </summary>
        private void RefreshData()
        {
            // The binding source is given a new list each time, so the grid always shows a fresh
            // copy of the data.
            this.StockItemTypes = NorlaVio.BusinessLogicLayer.StockItemTypes.Find();
            // Keeping the field and the data source on the same list means StockItemTypes holds
            // exactly the rows the grid shows.
            this.bsStockItemTypes.DataSource = this.StockItemTypes;
        }
    }
}
