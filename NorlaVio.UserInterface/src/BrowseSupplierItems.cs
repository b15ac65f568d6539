/*
 * Lists supplier stock codes in a read-only grid, optionally narrowed to one stock item, and lets
 * the user refresh, delete, open an entry in an edit dialog, or print. Loading, refreshing,
 * deleting and closing the edit dialog all lead into RefreshData, which reloads both the
 * supplier-item list and the supplier list and rebinds them. The supplier list feeds a lookup
 * editor, so the Supplier column shows supplier names for the stored IDs. Delete and edit both
 * read the ID cell of the focused row. Printing goes through a printable link over the grid, and
 * two marginal-area handlers draw its page header and footer.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    public class BrowseSupplierItems : XtraForm
    {
        private int intID;
        public string layoutFile;
        List<SupplierItem> SupplierItems;
        List<Supplier> suppliers;
        /// <summary>
        /// Zero, the default when the parameterless constructor is used, means every supplier item
        /// is shown; a positive value restricts the list to that stock item.
        /// </summary>
        private int stockID;

        private System.ComponentModel.IContainer components;
        private BindingSource bsSupplierItems;
        private BindingSource bsLayouts;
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
        private GridColumn colSupplierID;
        private GridColumn colStockItemID;
        private GridColumn colSupplierStockCode;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupSuppliers;
        private BindingSource bsSuppliers;
        private DevExpress.XtraPrinting.PrintingSystem printingSystem;
        private DevExpress.XtraPrinting.PrintableComponentLink printableComponentLink;

        public BrowseSupplierItems()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Passing 42, for example, makes RefreshData load only items whose StockItemID is 42; zero
        /// or a negative ID behaves like the parameterless constructor.
        /// </summary>
        public BrowseSupplierItems(int stockItemID)
        {
            InitializeComponent();
            stockID = stockItemID;
        }

        private void BrowseSupplierItems_Load(object sender, EventArgs e)
        {
            RefreshData();
        }

        /// <summary>
        /// Suppliers are reloaded on every call as well, so the lookup column can name suppliers
        /// that did not exist at the previous load. Assigning the new lists to the binding sources
        /// rebinds the grid and the lookup.
        /// </summary>
        private void RefreshData()
        {
            if (stockID > 0)
            {
                SupplierItems = BusinessLogicLayer.SupplierItems.FindBy(Constants.SupplierItemFields.StockItemID, stockID);
            }
            else
            {
                SupplierItems = BusinessLogicLayer.SupplierItems.Find();
            }
            suppliers = Suppliers.Find();
            bsSupplierItems.DataSource = SupplierItems;
            bsSuppliers.DataSource = suppliers;
        }

        private void btnRefresh_ItemClick(object sender, ItemClickEventArgs e)
        {
            RefreshData();
        }

        private void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
        }

        private void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (XtraMessageBox.Show("Are you sure you want to delete this Supplier Item?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // The audit entry is written only when Delete reports success, but RefreshData
                // runs either way so the grid matches the stored data.
                intID = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                var obj = BusinessLogicLayer.SupplierItems.FindByID(intID);
                if (BusinessLogicLayer.SupplierItems.Delete(obj))
                {
                    Utils.UpdateAudit("DELETE SupplierItem: " + obj.SupplierStockCode, GlobalVars.gintUserID);
                }
                RefreshData();
            }
        }

        private void btnPrint_ItemClick(object sender, ItemClickEventArgs e)
        {
            // These print options are applied just before each preview, and setting AutoWidth to
            // false keeps columns from being stretched to fit the page width.
            gvw.OptionsPrint.AllowCancelPrintExport = true;
            gvw.OptionsPrint.AutoResetPrintDocument = true;
            gvw.OptionsPrint.AutoWidth = false;
            gvw.OptionsPrint.PrintDetails = true;
            gvw.OptionsPrint.PrintFilterInfo = true;
            gvw.OptionsPrint.PrintFooter = true;
            gvw.OptionsPrint.PrintGroupFooter = true;
            gvw.OptionsPrint.PrintHeader = true;
            gvw.OptionsPrint.PrintHorzLines = true;
            gvw.OptionsPrint.ShowPrintExportProgress = true;
            gvw.OptionsPrint.UsePrintStyles = true;
            printableComponentLink.ShowPreview();
        }

        private void btnClose_ItemClick(object sender, ItemClickEventArgs e)
        {
            Dispose(true);
            this.Close();
        }

        private void gvw_DoubleClick(object sender, EventArgs e)
        {
            CrudSupplierItem(sender, e);
        }

        private void CrudSupplierItem(object sender, EventArgs e)
        {
            // The dialog is modal and disposed by the using block, so RefreshData runs only after
            // it closes and picks up any edits made in it.
            if (sender is BaseView)
            {
                int intID = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                using (CRUDSupplierItem frm = new CRUDSupplierItem(intID))
                    frm.ShowDialog();
                RefreshData();
            }
        }

        private void printableComponentLink_CreateMarginalHeaderArea(object sender, DevExpress.XtraPrinting.CreateAreaEventArgs e)
        {
            // The trading name sits on the first line and the register title on the second,
            // centred in a band 50 units high that spans the printable page width.
            string s = string.Format("{0}{1}Supplier Stock Items Register", GlobalVars.gstrTradingAs, Environment.NewLine);
            e.Graph.StringFormat = new DevExpress.XtraPrinting.BrickStringFormat(System.Drawing.StringAlignment.Center);
            e.Graph.Font = new System.Drawing.Font("Tahoma", 16, System.Drawing.FontStyle.Bold); ;
            System.Drawing.RectangleF r = new System.Drawing.RectangleF(0, 0, e.Graph.ClientPageSize.Width, 50);
            e.Graph.DrawString(s, System.Drawing.Color.Black, r, DevExpress.XtraPrinting.BorderSide.None);
        }

        private void printableComponentLink_CreateMarginalFooterArea(object sender, DevExpress.XtraPrinting.CreateAreaEventArgs e)
        {
            // The leading newline leaves the first line of the 50-unit band empty, so the footer
            // text prints on its second line.
            string s = string.Format("{0}Printed by NorlaVio            www.softwarehouse.example", Environment.NewLine);
            e.Graph.StringFormat = new DevExpress.XtraPrinting.BrickStringFormat(System.Drawing.StringAlignment.Center);
            e.Graph.Font = new System.Drawing.Font("Tahoma", 8, System.Drawing.FontStyle.Regular);
            System.Drawing.RectangleF r = new System.Drawing.RectangleF(0, 0, e.Graph.ClientPageSize.Width, 50);
            e.Graph.DrawString(s, System.Drawing.Color.Black, r, DevExpress.XtraPrinting.BorderSide.None);
        }

        /// <summary>
        /// The components container owns the binding sources, bar manager, printing system and
        /// printable link, so disposing it releases all of them.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// The grid is bound to bsSupplierItems and sorted by supplier, then by stock item. The
        /// Supplier column uses lupSuppliers, which maps each ID to a SupplierName through
        /// bsSuppliers. The New button is hidden, and the printable link targets the grid on A4
        /// paper.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(BrowseSupplierItems));
            this.bsSupplierItems = new BindingSource(this.components);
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
            this.xdg = new GridControl();
            this.gvw = new GridView();
            this.colID = new GridColumn();
            this.colSupplierID = new GridColumn();
            this.lupSuppliers = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsSuppliers = new BindingSource(this.components);
            this.colStockItemID = new GridColumn();
            this.colSupplierStockCode = new GridColumn();
            this.printingSystem = new DevExpress.XtraPrinting.PrintingSystem(this.components);
            this.printableComponentLink = new DevExpress.XtraPrinting.PrintableComponentLink(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.bsSupplierItems)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLayouts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupSuppliers)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSuppliers)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.printingSystem)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.printableComponentLink.ImageCollection)).BeginInit();
            this.SuspendLayout();
            // 
            // bsSupplierItems
            // 
            this.bsSupplierItems.DataSource = typeof(NorlaVio.BusinessEntities.SupplierItem);
            // 
            // barManager
            // 
            this.barManager.Bars.AddRange(new Bar[] {
            this.bar1});
            this.barManager.DockControls.Add(this.barDockControlTop);
            this.barManager.DockControls.Add(this.barDockControlBottom);
            this.barManager.DockControls.Add(this.barDockControlLeft);
            this.barManager.DockControls.Add(this.barDockControlRight);
            this.barManager.Form = this;
            this.barManager.Items.AddRange(new BarItem[] {
            this.btnRefresh,
            this.btnNew,
            this.btnDelete,
            this.btnPrint,
            this.btnClose});
            this.barManager.MaxItemId = 6;
            // 
            // bar1
            // 
            this.bar1.BarName = "Tools";
            this.bar1.DockCol = 0;
            this.bar1.DockRow = 0;
            this.bar1.DockStyle = BarDockStyle.Top;
            this.bar1.LinksPersistInfo.AddRange(new LinkPersistInfo[] {
            new LinkPersistInfo(this.btnRefresh),
            new LinkPersistInfo(this.btnNew),
            new LinkPersistInfo(this.btnDelete),
            new LinkPersistInfo(this.btnPrint),
            new LinkPersistInfo(this.btnClose)});
            this.bar1.OptionsBar.UseWholeRow = true;
            this.bar1.Text = "Tools";
            // 
            // btnRefresh
            // 
            this.btnRefresh.Caption = "Refresh";
            this.btnRefresh.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Refresh;
            this.btnRefresh.Id = 0;
            this.btnRefresh.Name = "btnRefresh";
            this.btnRefresh.ItemClick += new ItemClickEventHandler(this.btnRefresh_ItemClick);
            // 
            // btnNew
            // 
            this.btnNew.Caption = "New";
            this.btnNew.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Add;
            this.btnNew.Id = 0;
            this.btnNew.Name = "btnNew";
            this.btnNew.Visibility = BarItemVisibility.Never;
            this.btnNew.ItemClick += new ItemClickEventHandler(this.btnAdd_ItemClick);
            // 
            // btnDelete
            // 
            this.btnDelete.Caption = "Delete";
            this.btnDelete.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Delete;
            this.btnDelete.Id = 0;
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.ItemClick += new ItemClickEventHandler(this.btnDelete_ItemClick);
            // 
            // btnPrint
            // 
            this.btnPrint.Caption = "Print";
            this.btnPrint.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Print;
            this.btnPrint.Id = 0;
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.ItemClick += new ItemClickEventHandler(this.btnPrint_ItemClick);
            // 
            // btnClose
            // 
            this.btnClose.Alignment = BarItemLinkAlignment.Right;
            this.btnClose.Caption = "Close";
            this.btnClose.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Exit;
            this.btnClose.Id = 0;
            this.btnClose.Name = "btnClose";
            this.btnClose.ItemClick += new ItemClickEventHandler(this.btnClose_ItemClick);
            // 
            // barDockControlTop
            // 
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = DockStyle.Top;
            this.barDockControlTop.Location = new System.Drawing.Point(0, 0);
            this.barDockControlTop.Size = new System.Drawing.Size(395, 32);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = DockStyle.Bottom;
            this.barDockControlBottom.Location = new System.Drawing.Point(0, 600);
            this.barDockControlBottom.Size = new System.Drawing.Size(395, 0);
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = DockStyle.Left;
            this.barDockControlLeft.Location = new System.Drawing.Point(0, 32);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 568);
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = DockStyle.Right;
            this.barDockControlRight.Location = new System.Drawing.Point(395, 32);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 568);
            // 
            // xdg
            // 
            this.xdg.DataSource = this.bsSupplierItems;
            this.xdg.Dock = DockStyle.Fill;
            this.xdg.Location = new System.Drawing.Point(0, 32);
            this.xdg.MainView = this.gvw;
            this.xdg.MenuManager = this.barManager;
            this.xdg.Name = "xdg";
            this.xdg.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupSuppliers});
            this.xdg.Size = new System.Drawing.Size(395, 568);
            this.xdg.TabIndex = 10;
            this.xdg.ViewCollection.AddRange(new BaseView[] {
            this.gvw});
            // 
            // gvw
            // 
            this.gvw.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvw.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvw.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvw.ColumnPanelRowHeight = 35;
            this.gvw.Columns.AddRange(new GridColumn[] {
            this.colID,
            this.colSupplierID,
            this.colStockItemID,
            this.colSupplierStockCode});
            this.gvw.FocusRectStyle = DrawFocusRectStyle.RowFocus;
            this.gvw.GridControl = this.xdg;
            this.gvw.GroupCount = 1;
            this.gvw.GroupFormat = "[#image]{1} {2}";
            this.gvw.Name = "gvw";
            this.gvw.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvw.OptionsBehavior.Editable = false;
            this.gvw.OptionsView.ColumnAutoWidth = false;
            this.gvw.OptionsView.EnableAppearanceEvenRow = true;
            this.gvw.OptionsView.EnableAppearanceOddRow = true;
            this.gvw.OptionsView.ShowFooter = true;
            this.gvw.SortInfo.AddRange(new GridColumnSortInfo[] {
            new GridColumnSortInfo(this.colSupplierID, DevExpress.Data.ColumnSortOrder.Ascending),
            new GridColumnSortInfo(this.colStockItemID, DevExpress.Data.ColumnSortOrder.Ascending)});
            this.gvw.DoubleClick += new EventHandler(this.gvw_DoubleClick);
            // 
            // colID
            // 
            this.colID.FieldName = "ID";
            this.colID.Name = "colID";
            this.colID.Width = 100;
            // 
            // colSupplierID
            // 
            this.colSupplierID.Caption = "Supplier";
            this.colSupplierID.ColumnEdit = this.lupSuppliers;
            this.colSupplierID.FieldName = "SupplierID";
            this.colSupplierID.Name = "colSupplierID";
            this.colSupplierID.Visible = true;
            this.colSupplierID.VisibleIndex = 0;
            this.colSupplierID.Width = 100;
            // 
            // lupSuppliers
            // 
            this.lupSuppliers.AutoHeight = false;
            this.lupSuppliers.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupSuppliers.DataSource = this.bsSuppliers;
            this.lupSuppliers.DisplayMember = "SupplierName";
            this.lupSuppliers.Name = "lupSuppliers";
            this.lupSuppliers.NullText = "";
            this.lupSuppliers.ValueMember = "ID";
            // 
            // bsSuppliers
            // 
            this.bsSuppliers.DataSource = typeof(NorlaVio.BusinessEntities.Supplier);
            // 
            // colStockItemID
            // 
            this.colStockItemID.Caption = "Stock Item";
            this.colStockItemID.FieldName = "StockItemID";
            this.colStockItemID.Name = "colStockItemID";
            this.colStockItemID.Visible = true;
            this.colStockItemID.VisibleIndex = 0;
            this.colStockItemID.Width = 148;
            // 
            // colSupplierStockCode
            // 
            this.colSupplierStockCode.Caption = "Supplier Stock Code";
            this.colSupplierStockCode.FieldName = "SupplierStockCode";
            this.colSupplierStockCode.Name = "colSupplierStockCode";
            this.colSupplierStockCode.Visible = true;
            this.colSupplierStockCode.VisibleIndex = 1;
            this.colSupplierStockCode.Width = 114;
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
            this.printableComponentLink.Owner = null;
            this.printableComponentLink.PaperKind = System.Drawing.Printing.PaperKind.A4;
            this.printableComponentLink.PrintingSystem = this.printingSystem;
            this.printableComponentLink.PrintingSystemBase = this.printingSystem;
            this.printableComponentLink.CreateMarginalHeaderArea += new DevExpress.XtraPrinting.CreateAreaEventHandler(this.printableComponentLink_CreateMarginalHeaderArea);
            this.printableComponentLink.CreateMarginalFooterArea += new DevExpress.XtraPrinting.CreateAreaEventHandler(this.printableComponentLink_CreateMarginalFooterArea);
            // 
            // BrowseSupplierItems
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(395, 600);
            this.Controls.Add(this.xdg);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Name = "BrowseSupplierItems";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Browse Supplier Items";
            this.Load += new EventHandler(this.BrowseSupplierItems_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsSupplierItems)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLayouts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupSuppliers)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSuppliers)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.printingSystem)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.printableComponentLink.ImageCollection)).EndInit();
            this.ResumeLayout(false);
        }
    }
}
