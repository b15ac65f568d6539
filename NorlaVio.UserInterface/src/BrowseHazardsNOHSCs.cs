/*
 * Shows every HazardsNOHSC record in a read-only DevExpress grid and offers Refresh, New, Delete,
 * Print and saved grid layouts from one toolbar. RefreshData is the only way rows reach the grid:
 * it rebinds bsHazardsNOHSCs, which InitializeComponent sets as the grid's DataSource. Load
 * restores a DEFAULT layout before the first data load, then shows or hides the New and Delete
 * buttons by permission. Layouts are stored as XML text in Layout records keyed by the form name.
 * Saving a layout goes through barFilterMgr_ButtonClick, and choosing one goes through
 * barLayout_EditValueChanged and GetLayout. Editing opens CRUDHazardsNOHSC with a record ID taken
 * from the focused row.
 */
namespace NorlaVio.UserInterface
{
    using DevExpress.XtraEditors;
    using System;
    using System.Collections.Generic;
    using System.IO;
    using System.Text;
    using NorlaVio.BusinessEntities;
    using NorlaVio.BusinessLogicLayer;

    /// <summary>
    /// The toolbar, the grid and its columns are all built in InitializeComponent, and each toolbar
    /// action runs in one of the handlers below.
    /// </summary>
    public class BrowseHazardsNOHSCs : XtraForm
    {
        /// <summary>
        /// Holds the ID of the row last confirmed for deletion and is set only in
        /// btnDelete_ItemClick. GetLayout declares a local of the same name that hides this field.
        /// </summary>
        private int intID;
        public string layoutFile = "";
        /// <summary>
        /// Holds the list most recently fetched by RefreshData. Because this field shares its name
        /// with the business-logic class, calls to that class must be fully qualified inside this
        /// form.
        /// </summary>
        private List<NorlaVio.BusinessEntities.HazardsNOHSC> HazardsNOHSCs;

        /// <summary>
        /// Only builds the controls and wires their handlers; no data is read until the Load event.
        /// </summary>
        public BrowseHazardsNOHSCs()
        {
            this.InitializeComponent();
        }

        private void BrowseHazardsNOHSCs_Load(object sender, EventArgs e)
        {
            // Both operands are the same flag, so the layouts lookup is filled only when layout
            // saving is on; otherwise the Filter Manager list stays empty and no layout is
            // restored.
            if (GlobalVars.gboolSaveLayouts && GlobalVars.gboolSaveLayouts)
            {
                // Layouts are keyed by the upper-cased form name, matching the LayoutType written
                // in barFilterMgr_ButtonClick; renaming the form orphans layouts saved under the
                // old name.
                List<Layout> list = Layouts.FindBy(Constants.LayoutFields.LayoutType, base.Name.ToUpper());
                this.bsLayouts.DataSource = list;
                this.barFilterMgr.DataSource = this.bsLayouts;
                foreach (Layout layout in list)
                {
                    if (layout.LayoutName.Trim() == "DEFAULT")
                    {
                        // Selecting the DEFAULT entry raises barLayout_EditValueChanged, so that
                        // layout is restored onto the grid while the form loads. If several
                        // entries are named DEFAULT, the last one in the list wins.
                        this.barLayout.EditValue = layout.ID;
                    }
                }
            }
            // Rows are bound after any DEFAULT layout has been applied and before the permission
            // check runs.
            this.RefreshData();
            // New and Delete share the same settings permission; without it both buttons are
            // hidden, and only editing through a double-click stays available.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.SettingsModuleActive))
            {
                this.btnNew.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
            }
            else
            {
                this.btnNew.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            }
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.SettingsModuleActive))
            {
                this.btnDelete.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
            }
            else
            {
                this.btnDelete.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            }
        }

        /// <summary>
        /// This handler is wired to btnNew in InitializeComponent, so it runs only when that button
        /// is visible.
        /// </summary>
        private void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            CRUDHazardsNOHSC chazardsnohsc = new CRUDHazardsNOHSC(0);
            chazardsnohsc.Show();
        }

        /// <summary>
        /// Dispose(true) goes through the override below, which releases the designer container
        /// before the base form is disposed. The form is then closed.
        /// </summary>
        private void btnClose_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            this.Dispose(true);
            base.Close();
        }

        private void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // The default button is No (Button2), so pressing Enter at the prompt cancels the
            // deletion.
            if (XtraMessageBox.Show("Are you sure you want to delete this HazardsNOHSC?", "Are you sure", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button2) == System.Windows.Forms.DialogResult.Yes)
            {
                // The row is read from the grid focus only after the user confirms. The audit line
                // is written only when Delete reports success, while the list is reloaded either
                // way.
                this.intID = Convert.ToInt32(this.gvw.GetFocusedRowCellValue("ID"));
                // The record is fetched again by ID instead of being taken from the grid row, so
                // Delete and the audit text work on the stored entity.
                HazardsNOHSC hazardsNOHSCByID = NorlaVio.BusinessLogicLayer.HazardsNOHSCs.FindByID(this.intID);
                if (NorlaVio.BusinessLogicLayer.HazardsNOHSCs.Delete(hazardsNOHSCByID))
                {
                    // The audit text is built from the Description of the record fetched just
                    // before it was deleted.
                    NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("DELETE HazardsNOHSC: " + hazardsNOHSCByID.Description, GlobalVars.gintUserID);
                }
                this.RefreshData();
            }
        }

        private void btnPrint_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // These print options are set on each click so the preview always uses the same
            // settings, whatever a restored layout left in place.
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
            // The preview shows the grid as it is currently arranged, so filters, grouping and
            // column order from a restored layout carry into the printout.
            this.gvw.ShowRibbonPrintPreview();
        }

        private void btnRefresh_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            this.RefreshData();
        }

        /// <summary>
        /// Shared by the double-click path. The sender check runs first so that a call that does
        /// not come from a grid view does nothing.
        /// </summary>
        private void CrudHazardsNOHSC(object sender, EventArgs e)
        {
            // Only a double-click raised by the grid view opens the editor; the focused row's ID
            // selects the record to edit.
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                int iD = Convert.ToInt32(this.gvw.GetFocusedRowCellValue("ID"));
                // The editor is modal and the list is reloaded after it closes, so edits show at
                // once. The New button instead opens a non-modal editor with ID 0, and its result
                // appears only after Refresh.
                using (CRUDHazardsNOHSC chazardsnohsc = new CRUDHazardsNOHSC(iD))
                {
                    chazardsnohsc.ShowDialog();
                }
                this.RefreshData();
            }
        }

        /// <summary>
        /// Runs each time barLayout's value changes. That happens when Load selects DEFAULT and
        /// when the user picks an entry in the Filter Manager lookup.
        /// </summary>
        private void GetLayout()
        {
            // EditValue holds the ID of the chosen Layout; if FindByID returns null the grid keeps
            // its current layout.
            int intID = Convert.ToInt32(this.barLayout.EditValue);
            Layout layout = NorlaVio.BusinessLogicLayer.Layouts.FindByID(intID);
            if (layout != null)
            {
                // The stored layout XML is turned back into bytes as UTF-8, the same encoding the
                // save path reads it with.
                MemoryStream stream = new MemoryStream(Encoding.UTF8.GetBytes(layout.XMLFile));
                // FullLayout is the same option set used by SaveLayoutToStream in
                // barFilterMgr_ButtonClick, so a restore applies everything that the save wrote.
                this.xdg.MainView.RestoreLayoutFromStream(stream, DevExpress.Utils.OptionsLayoutBase.FullLayout);
            }
        }

        /// <summary>
        /// Passes on the view's own sender, which is what the BaseView check in CrudHazardsNOHSC
        /// tests.
        /// </summary>
        private void gvw_DoubleClick(object sender, EventArgs e)
        {
            this.CrudHazardsNOHSC(sender, e);
        }

        /// <summary>
        /// Called from Load, Refresh, after a confirmed delete and after the modal editor closes.
        /// </summary>
        private void RefreshData()
        {
            // The whole list is fetched again and rebound on every refresh, replacing the grid's
            // rows.
            this.HazardsNOHSCs = NorlaVio.BusinessLogicLayer.HazardsNOHSCs.Find();
            this.bsHazardsNOHSCs.DataSource = this.HazardsNOHSCs;
        }

        /// <summary>
        /// The components container owns the binding sources and the bar manager created against it
        /// in InitializeComponent, so disposing it releases them along with the form.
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
        /// The lookup has two buttons: Combo opens the list of saved layouts as usual, and only the
        /// Glyph button saves the current grid layout.
        /// </summary>
        private void barFilterMgr_ButtonClick(object sender, DevExpress.XtraEditors.Controls.ButtonPressedEventArgs e)
        {
            if (e.Button.Kind == DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)
            {
                // The text typed into the lookup becomes the layout name. A new Layout is built on
                // each click, and the list in bsLayouts is not reloaded here, so the saved entry
                // does not show in the lookup until the form is opened again.
                string text = (sender as LookUpEdit).Text;
                MemoryStream stream = new MemoryStream();
                this.xdg.MainView.SaveLayoutToStream(stream, DevExpress.Utils.OptionsLayoutBase.FullLayout);
                // SaveLayoutToStream leaves the position at the end, so it is rewound before the
                // XML is read back as text.
                stream.Position = 0L;
                string str2 = new StreamReader(stream).ReadToEnd();
                Layout layout = new Layout();
                layout.EmpID = GlobalVars.gintUserID;
                layout.FileName = string.Empty;
                layout.LayoutName = text;
                layout.LayoutType = base.Name.ToUpper();
                layout.XMLFile = str2;
                // Save takes the layout by ref and may replace the instance, so the audit line
                // reads LayoutName from whatever instance Save leaves behind.
                NorlaVio.BusinessLogicLayer.Layouts.Save(ref layout);
                NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("Save Layout: " + layout.LayoutName, GlobalVars.gintUserID);
            }
        }

        /// <summary>
        /// This is raised both when code assigns EditValue and when the user makes a choice, so
        /// setting EditValue anywhere restores a layout.
        /// </summary>
        private void barLayout_EditValueChanged(object sender, EventArgs e)
        {
            this.GetLayout();
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(BrowseHazardsNOHSCs));
            DevExpress.Utils.SerializableAppearanceObject serializableAppearanceObject1 = new DevExpress.Utils.SerializableAppearanceObject();
            this.bsHazardsNOHSCs = new System.Windows.Forms.BindingSource(this.components);
            this.bsLayouts = new System.Windows.Forms.BindingSource(this.components);
            this.barManager = new DevExpress.XtraBars.BarManager(this.components);
            this.bar1 = new DevExpress.XtraBars.Bar();
            this.btnRefresh = new DevExpress.XtraBars.BarButtonItem();
            this.btnNew = new DevExpress.XtraBars.BarButtonItem();
            this.btnDelete = new DevExpress.XtraBars.BarButtonItem();
            this.btnPrint = new DevExpress.XtraBars.BarButtonItem();
            this.barLayout = new DevExpress.XtraBars.BarEditItem();
            this.barFilterMgr = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.btnClose = new DevExpress.XtraBars.BarButtonItem();
            this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            this.xdg = new DevExpress.XtraGrid.GridControl();
            this.gvw = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDescription = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colBackColor1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colBackColor2 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colForeColor = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colFont = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colFontStyle = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSymbol = new DevExpress.XtraGrid.Columns.GridColumn();
            this.picSymbol = new DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit();
            ((System.ComponentModel.ISupportInitialize)(this.bsHazardsNOHSCs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLayouts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barFilterMgr)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.picSymbol)).BeginInit();
            this.SuspendLayout();
            // 
            // bsHazardsNOHSCs
            // 
            this.bsHazardsNOHSCs.DataSource = typeof(NorlaVio.BusinessEntities.HazardsNOHSC);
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
            this.barLayout.Width = 203;
            this.barLayout.EditValueChanged += new System.EventHandler(this.barLayout_EditValueChanged);
            // 
            // barFilterMgr
            // 
            this.barFilterMgr.AutoHeight = false;
            this.barFilterMgr.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo),
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, true, true, false, DevExpress.XtraEditors.ImageLocation.MiddleCenter, ((System.Drawing.Image)(resources.GetObject("barFilterMgr.Buttons"))), new DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), serializableAppearanceObject1, "", null, null, true)});
            this.barFilterMgr.Name = "barFilterMgr";
            this.barFilterMgr.NullText = "";
            this.barFilterMgr.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.barFilterMgr.ButtonClick += new DevExpress.XtraEditors.Controls.ButtonPressedEventHandler(this.barFilterMgr_ButtonClick);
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
            this.barDockControlTop.Size = new System.Drawing.Size(477, 40);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControlBottom.Location = new System.Drawing.Point(0, 600);
            this.barDockControlBottom.Size = new System.Drawing.Size(477, 0);
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControlLeft.Location = new System.Drawing.Point(0, 40);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 560);
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            this.barDockControlRight.Location = new System.Drawing.Point(477, 40);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 560);
            // 
            // xdg
            // 
            this.xdg.DataSource = this.bsHazardsNOHSCs;
            this.xdg.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdg.Location = new System.Drawing.Point(0, 40);
            this.xdg.MainView = this.gvw;
            this.xdg.MenuManager = this.barManager;
            this.xdg.Name = "xdg";
            this.xdg.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.picSymbol});
            this.xdg.Size = new System.Drawing.Size(477, 560);
            this.xdg.TabIndex = 10;
            this.xdg.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvw});
            // 
            // gvw
            // 
            this.gvw.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(208, 176, 184);
            this.gvw.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(228, 196, 204);
            this.gvw.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(208, 176, 184);
            this.gvw.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Gray;
            this.gvw.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvw.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvw.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvw.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(228, 196, 204);
            this.gvw.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(235, 211, 218);
            this.gvw.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(228, 196, 204);
            this.gvw.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Blue;
            this.gvw.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvw.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvw.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvw.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(228, 196, 204);
            this.gvw.Appearance.Empty.Options.UseBackColor = true;
            this.gvw.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(208, 176, 184);
            this.gvw.Appearance.EvenRow.BackColor2 = System.Drawing.Color.GhostWhite;
            this.gvw.Appearance.EvenRow.Font = new System.Drawing.Font("Tahoma", 10F);
            this.gvw.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.EvenRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvw.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvw.Appearance.EvenRow.Options.UseFont = true;
            this.gvw.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvw.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(212, 208, 200);
            this.gvw.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(188, 188, 188);
            this.gvw.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(212, 208, 200);
            this.gvw.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvw.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvw.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvw.Appearance.FilterCloseButton.Options.UseForeColor = true;
            this.gvw.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(98, 98, 98);
            this.gvw.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.FromArgb(212, 208, 200);
            this.gvw.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White;
            this.gvw.Appearance.FilterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvw.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvw.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvw.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(90, 26, 42);
            this.gvw.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvw.Appearance.FocusedCell.Font = new System.Drawing.Font("Tahoma", 10F);
            this.gvw.Appearance.FocusedCell.Options.UseFont = true;
            this.gvw.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(160, 96, 112);
            this.gvw.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.FromArgb(210, 146, 162);
            this.gvw.Appearance.FocusedRow.Font = new System.Drawing.Font("Tahoma", 10F);
            this.gvw.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
            this.gvw.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvw.Appearance.FocusedRow.Options.UseFont = true;
            this.gvw.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvw.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(208, 176, 184);
            this.gvw.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(208, 176, 184);
            this.gvw.Appearance.FooterPanel.Font = new System.Drawing.Font("Tahoma", 10F);
            this.gvw.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvw.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvw.Appearance.FooterPanel.Options.UseFont = true;
            this.gvw.Appearance.FooterPanel.Options.UseForeColor = true;
            this.gvw.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(208, 176, 184);
            this.gvw.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(208, 176, 184);
            this.gvw.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvw.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvw.Appearance.GroupButton.Options.UseForeColor = true;
            this.gvw.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(218, 186, 194);
            this.gvw.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(218, 186, 194);
            this.gvw.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvw.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvw.Appearance.GroupFooter.Options.UseForeColor = true;
            this.gvw.Appearance.GroupPanel.BackColor = System.Drawing.Color.Gray;
            this.gvw.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White;
            this.gvw.Appearance.GroupPanel.Font = new System.Drawing.Font("Times New Roman", 10F);
            this.gvw.Appearance.GroupPanel.ForeColor = System.Drawing.Color.White;
            this.gvw.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvw.Appearance.GroupPanel.Options.UseFont = true;
            this.gvw.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvw.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(160, 96, 112);
            this.gvw.Appearance.GroupRow.Font = new System.Drawing.Font("Tahoma", 10F);
            this.gvw.Appearance.GroupRow.ForeColor = System.Drawing.Color.FromArgb(221, 221, 221);
            this.gvw.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvw.Appearance.GroupRow.Options.UseFont = true;
            this.gvw.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvw.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(208, 176, 184);
            this.gvw.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(208, 176, 184);
            this.gvw.Appearance.HeaderPanel.Font = new System.Drawing.Font("Times New Roman", 10F);
            this.gvw.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvw.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvw.Appearance.HeaderPanel.Options.UseFont = true;
            this.gvw.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvw.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.Gray;
            this.gvw.Appearance.HideSelectionRow.Font = new System.Drawing.Font("Tahoma", 10F);
            this.gvw.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(212, 208, 200);
            this.gvw.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvw.Appearance.HideSelectionRow.Options.UseFont = true;
            this.gvw.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvw.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(208, 176, 184);
            this.gvw.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvw.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(232, 216, 224);
            this.gvw.Appearance.OddRow.BackColor2 = System.Drawing.Color.White;
            this.gvw.Appearance.OddRow.Font = new System.Drawing.Font("Tahoma", 10F);
            this.gvw.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.OddRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal;
            this.gvw.Appearance.OddRow.Options.UseBackColor = true;
            this.gvw.Appearance.OddRow.Options.UseFont = true;
            this.gvw.Appearance.OddRow.Options.UseForeColor = true;
            this.gvw.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(255, 236, 244);
            this.gvw.Appearance.Preview.BackColor2 = System.Drawing.Color.White;
            this.gvw.Appearance.Preview.Font = new System.Drawing.Font("Tahoma", 10F);
            this.gvw.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(160, 96, 112);
            this.gvw.Appearance.Preview.Options.UseBackColor = true;
            this.gvw.Appearance.Preview.Options.UseFont = true;
            this.gvw.Appearance.Preview.Options.UseForeColor = true;
            this.gvw.Appearance.Row.BackColor = System.Drawing.Color.White;
            this.gvw.Appearance.Row.Font = new System.Drawing.Font("Tahoma", 10F);
            this.gvw.Appearance.Row.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.Row.Options.UseBackColor = true;
            this.gvw.Appearance.Row.Options.UseFont = true;
            this.gvw.Appearance.Row.Options.UseForeColor = true;
            this.gvw.Appearance.RowSeparator.BackColor = System.Drawing.Color.White;
            this.gvw.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.FromArgb(228, 196, 204);
            this.gvw.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvw.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(170, 106, 122);
            this.gvw.Appearance.SelectedRow.Font = new System.Drawing.Font("Tahoma", 10F);
            this.gvw.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
            this.gvw.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvw.Appearance.SelectedRow.Options.UseFont = true;
            this.gvw.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvw.Appearance.TopNewRow.Font = new System.Drawing.Font("Tahoma", 10F);
            this.gvw.Appearance.TopNewRow.Options.UseFont = true;
            this.gvw.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(208, 176, 184);
            this.gvw.Appearance.VertLine.Options.UseBackColor = true;
            this.gvw.ColumnPanelRowHeight = 35;
            this.gvw.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID,
            this.colDescription,
            this.colBackColor1,
            this.colBackColor2,
            this.colForeColor,
            this.colFont,
            this.colFontStyle,
            this.colSymbol});
            this.gvw.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvw.GridControl = this.xdg;
            this.gvw.GroupFormat = "[#image]{1} {2}";
            this.gvw.Name = "gvw";
            this.gvw.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvw.OptionsBehavior.Editable = false;
            this.gvw.OptionsView.ColumnAutoWidth = false;
            this.gvw.OptionsView.EnableAppearanceEvenRow = true;
            this.gvw.OptionsView.EnableAppearanceOddRow = true;
            this.gvw.OptionsView.RowAutoHeight = true;
            this.gvw.OptionsView.ShowFooter = true;
            this.gvw.DoubleClick += new System.EventHandler(this.gvw_DoubleClick);
            // 
            // colID
            // 
            this.colID.FieldName = "ID";
            this.colID.Name = "colID";
            this.colID.Width = 100;
            // 
            // colDescription
            // 
            this.colDescription.Caption = "Description";
            this.colDescription.FieldName = "Description";
            this.colDescription.Name = "colDescription";
            this.colDescription.Visible = true;
            this.colDescription.VisibleIndex = 0;
            this.colDescription.Width = 302;
            // 
            // colBackColor1
            // 
            this.colBackColor1.Caption = "BackColor1";
            this.colBackColor1.FieldName = "BackColor1";
            this.colBackColor1.Name = "colBackColor1";
            this.colBackColor1.Width = 100;
            // 
            // colBackColor2
            // 
            this.colBackColor2.Caption = "BackColor2";
            this.colBackColor2.FieldName = "BackColor2";
            this.colBackColor2.Name = "colBackColor2";
            this.colBackColor2.Width = 100;
            // 
            // colForeColor
            // 
            this.colForeColor.Caption = "ForeColor";
            this.colForeColor.FieldName = "ForeColor";
            this.colForeColor.Name = "colForeColor";
            this.colForeColor.Width = 100;
            // 
            // colFont
            // 
            this.colFont.Caption = "Font";
            this.colFont.FieldName = "Font";
            this.colFont.Name = "colFont";
            this.colFont.Width = 100;
            // 
            // colFontStyle
            // 
            this.colFontStyle.Caption = "FontStyle";
            this.colFontStyle.FieldName = "FontStyle";
            this.colFontStyle.Name = "colFontStyle";
            this.colFontStyle.Width = 100;
            // 
            // colSymbol
            // 
            this.colSymbol.Caption = "Symbol";
            this.colSymbol.ColumnEdit = this.picSymbol;
            this.colSymbol.FieldName = "Symbol";
            this.colSymbol.Name = "colSymbol";
            this.colSymbol.Visible = true;
            this.colSymbol.VisibleIndex = 1;
            this.colSymbol.Width = 100;
            // 
            // picSymbol
            // 
            this.picSymbol.Name = "picSymbol";
            // 
            // BrowseHazardsNOHSCs
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(477, 600);
            this.ControlBox = false;
            this.Controls.Add(this.xdg);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Name = "BrowseHazardsNOHSCs";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "NOHSC Hazards";
            this.Load += new System.EventHandler(this.BrowseHazardsNOHSCs_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsHazardsNOHSCs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLayouts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barFilterMgr)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.picSymbol)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        /// <summary>
        /// This container is created first in InitializeComponent and is the one released by the
        /// Dispose override.
        /// </summary>
        private System.ComponentModel.IContainer components;
        private System.Windows.Forms.BindingSource bsHazardsNOHSCs;
        private System.Windows.Forms.BindingSource bsLayouts;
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
        /// MainView is gvw, and both layout saving and layout restoring act on that view.
        /// </summary>
        private DevExpress.XtraGrid.GridControl xdg;
        private DevExpress.XtraGrid.Views.Grid.GridView gvw;
        /// <summary>
        /// The ID column is never made visible, yet the edit and delete paths read "ID" from the
        /// focused row through this field name.
        /// </summary>
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn colDescription;
        private DevExpress.XtraGrid.Columns.GridColumn colBackColor1;
        private DevExpress.XtraGrid.Columns.GridColumn colBackColor2;
        private DevExpress.XtraGrid.Columns.GridColumn colForeColor;
        private DevExpress.XtraGrid.Columns.GridColumn colFont;
        private DevExpress.XtraGrid.Columns.GridColumn colFontStyle;
        private DevExpress.XtraGrid.Columns.GridColumn colSymbol;
        /// <summary>
        /// The EditValue of barLayout is a Layout ID. Its editor, barFilterMgr, lists the entries
        /// in bsLayouts, which are filled only at Load when layout saving is on.
        /// </summary>
        private DevExpress.XtraBars.BarEditItem barLayout;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit barFilterMgr;
        /// <summary>
        /// This editor is assigned to colSymbol, so the Symbol value is shown as a picture rather
        /// than as text.
        /// </summary>
        private DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit picSymbol;
    }
}
