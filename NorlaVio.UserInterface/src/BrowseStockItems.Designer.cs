namespace NorlaVio.UserInterface
{
    partial class BrowseStockItems
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            DevExpress.Utils.SuperToolTip superToolTip1 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem1 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem1 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem1 = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem2 = new DevExpress.Utils.ToolTipTitleItem();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(BrowseStockItems));
            DevExpress.Utils.SerializableAppearanceObject serializableAppearanceObject1 = new DevExpress.Utils.SerializableAppearanceObject();
            this.colOnHandQty = new DevExpress.XtraGrid.Columns.GridColumn();
            this.bsStockItems = new System.Windows.Forms.BindingSource(this.components);
            this.barManager = new DevExpress.XtraBars.BarManager(this.components);
            this.bar1 = new DevExpress.XtraBars.Bar();
            this.btnRefresh = new DevExpress.XtraBars.BarButtonItem();
            this.btnNew = new DevExpress.XtraBars.BarButtonItem();
            this.btnDelete = new DevExpress.XtraBars.BarButtonItem();
            this.btnPrint = new DevExpress.XtraBars.BarButtonItem();
            this.menuReports = new DevExpress.XtraBars.BarSubItem();
            this.btnRptPriceList = new DevExpress.XtraBars.BarButtonItem();
            this.btnRptProductsBySupplier = new DevExpress.XtraBars.BarButtonItem();
            this.btnStocktakeForm = new DevExpress.XtraBars.BarButtonItem();
            this.btnRptItemsToOrder = new DevExpress.XtraBars.BarButtonItem();
            this.btnStockLabels = new DevExpress.XtraBars.BarButtonItem();
            this.btnAlert = new DevExpress.XtraBars.BarButtonItem();
            this.btnBulkTransfer = new DevExpress.XtraBars.BarButtonItem();
            this.barLayout = new DevExpress.XtraBars.BarEditItem();
            this.barFilterMgr = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsLayouts = new System.Windows.Forms.BindingSource(this.components);
            this.toolTransferQty = new DevExpress.XtraBars.BarEditItem();
            this.spinTransferQty = new DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit();
            this.btnClose = new DevExpress.XtraBars.BarButtonItem();
            this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            this.searchLUP = new DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit();
            this.lupStockType = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsStockItemTypes = new System.Windows.Forms.BindingSource(this.components);
            this.repositoryItemSearchLookUpEdit1View = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colItemNum = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colParentID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colStockCode1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colItemType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDescription = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colBrand1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colModel1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSize1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colIsActive = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSupplierID1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSupplierItemCode = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colTypeID1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colOnHandQty1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colOnOrderQty1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colProductCost1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.xdg = new DevExpress.XtraGrid.GridControl();
            this.gvw = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colStockCode = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colProductDesc = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colBrand = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colModel = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSize = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSupplierID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupSupplier = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsSuppliers = new System.Windows.Forms.BindingSource(this.components);
            this.colSupplierCode = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDeptID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupDepts = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsDept = new System.Windows.Forms.BindingSource(this.components);
            this.colGroupID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupGrps = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsGroup = new System.Windows.Forms.BindingSource(this.components);
            this.colAreaID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCategoryID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupCategories = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsCategory = new System.Windows.Forms.BindingSource(this.components);
            this.colTypeID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupType = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colStore = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupStoreLocs = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsStore = new System.Windows.Forms.BindingSource(this.components);
            this.colActive = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colTrackStock = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colRRPPrice = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSellPrice = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDiscountPrice = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSpecialPrice = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colWebPrice = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colOnSpecial = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colAverageSellprice = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colNoGST = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colOnOrderQty = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colReOrderQty = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colReOrderLevel = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colAutoReOrder = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colProductCost = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLastCost = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colAverageCost = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colTotalPurchased = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLastPurchased = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLastSold = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colTotalSold = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSellUnit = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupSellUnits = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsUnits = new System.Windows.Forms.BindingSource(this.components);
            this.colBuyUnit = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupBuyUnits = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colLocationRow = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLocationBin = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLocationBay = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colAutoAdjustPrice = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colAdjustPercentage = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colNotSoldByWeight = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCountDown = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCountDownNum = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDisplayOnWeb = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colWebID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colUpdateToWeb = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLinkedProductID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupStockItems = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colLinkQty = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colBarcode = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colUseByDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colTotalValue = new DevExpress.XtraGrid.Columns.GridColumn();
            this.chkViewActive = new DevExpress.XtraEditors.CheckEdit();
            this.chkReturnRefresh = new DevExpress.XtraEditors.CheckEdit();
            this.printableComponentLink1 = new DevExpress.XtraPrinting.PrintableComponentLink(this.components);
            this.printingSystem = new DevExpress.XtraPrinting.PrintingSystem(this.components);
            this.printableComponentLink = new DevExpress.XtraPrinting.PrintableComponentLink(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.bsStockItems)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barFilterMgr)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLayouts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinTransferQty)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.searchLUP)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupStockType)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockItemTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemSearchLookUpEdit1View)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupSupplier)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSuppliers)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDepts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDept)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupGrps)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsGroup)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCategories)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCategory)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupType)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupStoreLocs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStore)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupSellUnits)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsUnits)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupBuyUnits)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupStockItems)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkViewActive.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkReturnRefresh.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.printableComponentLink1.ImageCollection)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.printingSystem)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.printableComponentLink.ImageCollection)).BeginInit();
            this.SuspendLayout();
            this.colOnHandQty.Caption = "On Hand Qty";
            this.colOnHandQty.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.colOnHandQty.FieldName = "OnHandQty";
            this.colOnHandQty.Name = "colOnHandQty";
            this.colOnHandQty.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "OnHandQty", "SUM ={0:0.##}")});
            this.colOnHandQty.Visible = true;
            this.colOnHandQty.VisibleIndex = 5;
            this.colOnHandQty.Width = 60;
            this.bsStockItems.DataSource = typeof(NorlaVio.BusinessEntities.StockItem);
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
            this.menuReports,
            this.btnRptPriceList,
            this.btnRptProductsBySupplier,
            this.btnStocktakeForm,
            this.btnRptItemsToOrder,
            this.barLayout,
            this.btnAlert,
            this.btnBulkTransfer,
            this.toolTransferQty,
            this.btnStockLabels});
            this.barManager.MaxItemId = 17;
            this.barManager.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.barFilterMgr,
            this.searchLUP,
            this.spinTransferQty});
            this.bar1.BarName = "Tools";
            this.bar1.DockCol = 0;
            this.bar1.DockRow = 0;
            this.bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
            this.bar1.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.btnRefresh),
            new DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.KeyTip, this.btnNew, "", false, true, true, 0, null, DevExpress.XtraBars.BarItemPaintStyle.Standard, "ADD A NEW STOCK ITEM", ""),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnDelete),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnPrint),
            new DevExpress.XtraBars.LinkPersistInfo(this.menuReports),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnAlert),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnBulkTransfer),
            new DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, this.barLayout, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
            new DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, this.toolTransferQty, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnClose)});
            this.bar1.OptionsBar.UseWholeRow = true;
            this.bar1.Text = "Tools";
            this.btnRefresh.Caption = "Refresh";
            this.btnRefresh.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Refresh;
            this.btnRefresh.Id = 0;
            this.btnRefresh.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.R));
            this.btnRefresh.Name = "btnRefresh";
            this.btnRefresh.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnRefresh_ItemClick);
            this.btnNew.Caption = "New";
            this.btnNew.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Add;
            this.btnNew.Id = 0;
            this.btnNew.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.N));
            this.btnNew.Name = "btnNew";
            this.btnNew.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnAdd_ItemClick);
            this.btnDelete.Caption = "Delete";
            this.btnDelete.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Delete;
            this.btnDelete.Id = 0;
            this.btnDelete.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.D));
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnDelete_ItemClick);
            this.btnPrint.Caption = "Print";
            this.btnPrint.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Print;
            this.btnPrint.Id = 0;
            this.btnPrint.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.P));
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnPrint_ItemClick);
            this.menuReports.Caption = "Reports";
            this.menuReports.Id = 6;
            this.menuReports.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.btnRptPriceList),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnRptProductsBySupplier),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnStocktakeForm),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnRptItemsToOrder),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnStockLabels)});
            this.menuReports.Name = "menuReports";
            this.btnRptPriceList.Caption = "Price List";
            this.btnRptPriceList.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Stock1;
            this.btnRptPriceList.Id = 7;
            this.btnRptPriceList.Name = "btnRptPriceList";
            this.btnRptPriceList.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnRptPriceList_ItemClick);
            this.btnRptProductsBySupplier.Caption = "Products by Supplier";
            this.btnRptProductsBySupplier.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Stock2;
            this.btnRptProductsBySupplier.Id = 8;
            this.btnRptProductsBySupplier.Name = "btnRptProductsBySupplier";
            this.btnRptProductsBySupplier.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnRptProductsBySupplier_ItemClick);
            this.btnStocktakeForm.Caption = "Stocktake Form";
            this.btnStocktakeForm.Glyph = global::NorlaVio.UserInterface.Properties.Resources.properties16;
            this.btnStocktakeForm.Id = 9;
            this.btnStocktakeForm.Name = "btnStocktakeForm";
            this.btnStocktakeForm.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnRptStocktake_ItemClick);
            this.btnRptItemsToOrder.Caption = "Items to Order";
            this.btnRptItemsToOrder.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Labels4;
            this.btnRptItemsToOrder.Id = 10;
            this.btnRptItemsToOrder.Name = "btnRptItemsToOrder";
            this.btnRptItemsToOrder.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnRptItemsToOrder_ItemClick);
            this.btnStockLabels.Caption = "Stock Labels";
            this.btnStockLabels.Id = 16;
            this.btnStockLabels.Name = "btnStockLabels";
            this.btnStockLabels.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnStockLabels_ItemClick);
            this.btnAlert.Caption = "Alert";
            this.btnAlert.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Exclamation16;
            this.btnAlert.Id = 12;
            this.btnAlert.Name = "btnAlert";
            this.btnAlert.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            this.btnAlert.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnAlert_ItemClick);
            this.btnBulkTransfer.Caption = "Bulk Transfer";
            this.btnBulkTransfer.Glyph = global::NorlaVio.UserInterface.Properties.Resources.StockTransfer24;
            this.btnBulkTransfer.Id = 14;
            this.btnBulkTransfer.Name = "btnBulkTransfer";
            toolTipTitleItem1.Text = "Bulk Transfer Stock";
            toolTipItem1.LeftIndent = 6;
            toolTipItem1.Text = "Transfer multiple items to another store.";
            toolTipTitleItem2.LeftIndent = 6;
            toolTipTitleItem2.Text = "Useful for stocking a project store with stock items to be used in the project.\r\n";
            superToolTip1.Items.Add(toolTipTitleItem1);
            superToolTip1.Items.Add(toolTipItem1);
            superToolTip1.Items.Add(toolTipSeparatorItem1);
            superToolTip1.Items.Add(toolTipTitleItem2);
            this.btnBulkTransfer.SuperTip = superToolTip1;
            this.btnBulkTransfer.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnBulkTransfer_ItemClick);
            this.barLayout.Caption = "Filter Manager";
            this.barLayout.Edit = this.barFilterMgr;
            this.barLayout.Id = 11;
            this.barLayout.Name = "barLayout";
            this.barLayout.Width = 200;
            this.barLayout.EditValueChanged += new System.EventHandler(this.barLayout_EditValueChanged);
            this.barFilterMgr.AutoHeight = false;
            this.barFilterMgr.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo),
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, true, true, false, DevExpress.XtraEditors.ImageLocation.MiddleCenter, ((System.Drawing.Image)(resources.GetObject("barFilterMgr.Buttons"))), new DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), serializableAppearanceObject1, "", null, null, true)});
            this.barFilterMgr.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("LayoutName", "Layout Name", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.barFilterMgr.DataSource = this.bsLayouts;
            this.barFilterMgr.DisplayMember = "LayoutName";
            this.barFilterMgr.DropDownRows = 20;
            this.barFilterMgr.Name = "barFilterMgr";
            this.barFilterMgr.NullText = "";
            this.barFilterMgr.PopupWidth = 200;
            this.barFilterMgr.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.barFilterMgr.ValueMember = "ID";
            this.barFilterMgr.ButtonClick += new DevExpress.XtraEditors.Controls.ButtonPressedEventHandler(this.barFilterMgr_ButtonClick);
            this.bsLayouts.DataSource = typeof(NorlaVio.BusinessEntities.Layout);
            this.toolTransferQty.Caption = "Qty:";
            this.toolTransferQty.Edit = this.spinTransferQty;
            this.toolTransferQty.Id = 15;
            this.toolTransferQty.Name = "toolTransferQty";
            this.toolTransferQty.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            this.spinTransferQty.Appearance.BackColor = System.Drawing.Color.Red;
            this.spinTransferQty.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.spinTransferQty.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.spinTransferQty.Appearance.Options.UseBackColor = true;
            this.spinTransferQty.Appearance.Options.UseFont = true;
            this.spinTransferQty.Appearance.Options.UseTextOptions = true;
            this.spinTransferQty.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.spinTransferQty.AutoHeight = false;
            this.spinTransferQty.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinTransferQty.EditFormat.FormatString = "f";
            this.spinTransferQty.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinTransferQty.Mask.EditMask = "f";
            this.spinTransferQty.Name = "spinTransferQty";
            this.spinTransferQty.EditValueChanged += new System.EventHandler(this.spinTransferQty_EditValueChanged);
            this.btnClose.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right;
            this.btnClose.Caption = "Close";
            this.btnClose.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Exit;
            this.btnClose.Id = 0;
            this.btnClose.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.X));
            this.btnClose.Name = "btnClose";
            this.btnClose.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnClose_ItemClick);
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
            this.barDockControlTop.Location = new System.Drawing.Point(0, 0);
            this.barDockControlTop.Size = new System.Drawing.Size(1051, 40);
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControlBottom.Location = new System.Drawing.Point(0, 613);
            this.barDockControlBottom.Size = new System.Drawing.Size(1051, 0);
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControlLeft.Location = new System.Drawing.Point(0, 40);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 573);
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            this.barDockControlRight.Location = new System.Drawing.Point(1051, 40);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 573);
            this.searchLUP.AutoHeight = false;
            this.searchLUP.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.searchLUP.DataSource = this.bsStockItems;
            this.searchLUP.DisplayMember = "Description";
            this.searchLUP.Name = "searchLUP";
            this.searchLUP.NullText = "";
            this.searchLUP.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupStockType});
            this.searchLUP.ValueMember = "ID";
            this.searchLUP.View = this.repositoryItemSearchLookUpEdit1View;
            this.lupStockType.AutoHeight = false;
            this.lupStockType.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupStockType.DataSource = this.bsStockItemTypes;
            this.lupStockType.DisplayMember = "Description";
            this.lupStockType.DropDownRows = 10;
            this.lupStockType.Name = "lupStockType";
            this.lupStockType.NullText = "";
            this.lupStockType.ValueMember = "ID";
            this.bsStockItemTypes.DataSource = typeof(NorlaVio.BusinessEntities.StockItemType);
            this.repositoryItemSearchLookUpEdit1View.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID1,
            this.colItemNum,
            this.colParentID,
            this.colStockCode1,
            this.colItemType,
            this.colDescription,
            this.colBrand1,
            this.colModel1,
            this.colSize1,
            this.colIsActive,
            this.colSupplierID1,
            this.colSupplierItemCode,
            this.colTypeID1,
            this.colOnHandQty1,
            this.colOnOrderQty1,
            this.colProductCost1});
            this.repositoryItemSearchLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.repositoryItemSearchLookUpEdit1View.Name = "repositoryItemSearchLookUpEdit1View";
            this.repositoryItemSearchLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = false;
            this.repositoryItemSearchLookUpEdit1View.OptionsView.ColumnAutoWidth = false;
            this.repositoryItemSearchLookUpEdit1View.OptionsView.ShowGroupPanel = false;
            this.colID1.FieldName = "ID";
            this.colID1.Name = "colID1";
            this.colItemNum.FieldName = "ItemNum";
            this.colItemNum.Name = "colItemNum";
            this.colItemNum.Visible = true;
            this.colItemNum.VisibleIndex = 0;
            this.colParentID.FieldName = "ParentID";
            this.colParentID.Name = "colParentID";
            this.colParentID.Visible = true;
            this.colParentID.VisibleIndex = 14;
            this.colStockCode1.FieldName = "StockCode";
            this.colStockCode1.Name = "colStockCode1";
            this.colStockCode1.Visible = true;
            this.colStockCode1.VisibleIndex = 6;
            this.colItemType.FieldName = "ItemType";
            this.colItemType.Name = "colItemType";
            this.colItemType.Visible = true;
            this.colItemType.VisibleIndex = 7;
            this.colDescription.FieldName = "Description";
            this.colDescription.Name = "colDescription";
            this.colDescription.Visible = true;
            this.colDescription.VisibleIndex = 1;
            this.colDescription.Width = 182;
            this.colBrand1.FieldName = "Brand";
            this.colBrand1.Name = "colBrand1";
            this.colBrand1.Visible = true;
            this.colBrand1.VisibleIndex = 2;
            this.colModel1.FieldName = "Model";
            this.colModel1.Name = "colModel1";
            this.colModel1.Visible = true;
            this.colModel1.VisibleIndex = 3;
            this.colSize1.FieldName = "Size";
            this.colSize1.Name = "colSize1";
            this.colSize1.Visible = true;
            this.colSize1.VisibleIndex = 4;
            this.colSize1.Width = 49;
            this.colIsActive.FieldName = "IsActive";
            this.colIsActive.Name = "colIsActive";
            this.colIsActive.Visible = true;
            this.colIsActive.VisibleIndex = 8;
            this.colIsActive.Width = 59;
            this.colSupplierID1.FieldName = "SupplierID";
            this.colSupplierID1.Name = "colSupplierID1";
            this.colSupplierID1.Visible = true;
            this.colSupplierID1.VisibleIndex = 13;
            this.colSupplierItemCode.FieldName = "SupplierItemCode";
            this.colSupplierItemCode.Name = "colSupplierItemCode";
            this.colSupplierItemCode.Visible = true;
            this.colSupplierItemCode.VisibleIndex = 12;
            this.colSupplierItemCode.Width = 108;
            this.colTypeID1.ColumnEdit = this.lupStockType;
            this.colTypeID1.FieldName = "TypeID";
            this.colTypeID1.Name = "colTypeID1";
            this.colTypeID1.Visible = true;
            this.colTypeID1.VisibleIndex = 5;
            this.colOnHandQty1.FieldName = "OnHandQty";
            this.colOnHandQty1.Name = "colOnHandQty1";
            this.colOnHandQty1.Visible = true;
            this.colOnHandQty1.VisibleIndex = 9;
            this.colOnOrderQty1.FieldName = "OnOrderQty";
            this.colOnOrderQty1.Name = "colOnOrderQty1";
            this.colOnOrderQty1.Visible = true;
            this.colOnOrderQty1.VisibleIndex = 10;
            this.colProductCost1.FieldName = "ProductCost";
            this.colProductCost1.Name = "colProductCost1";
            this.colProductCost1.Visible = true;
            this.colProductCost1.VisibleIndex = 11;
            this.xdg.DataSource = this.bsStockItems;
            this.xdg.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdg.Location = new System.Drawing.Point(0, 40);
            this.xdg.MainView = this.gvw;
            this.xdg.MenuManager = this.barManager;
            this.xdg.Name = "xdg";
            this.xdg.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupSupplier,
            this.lupStockItems,
            this.lupCategories,
            this.lupDepts,
            this.lupGrps,
            this.lupSellUnits,
            this.lupBuyUnits,
            this.lupType,
            this.lupStoreLocs});
            this.xdg.Size = new System.Drawing.Size(1051, 573);
            this.xdg.TabIndex = 10;
            this.xdg.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvw});
            this.gvw.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(157)))), ((int)(((byte)(185)))), ((int)(((byte)(200)))));
            this.gvw.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(177)))), ((int)(((byte)(205)))), ((int)(((byte)(220)))));
            this.gvw.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(157)))), ((int)(((byte)(185)))), ((int)(((byte)(200)))));
            this.gvw.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Gray;
            this.gvw.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvw.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvw.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvw.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(177)))), ((int)(((byte)(205)))), ((int)(((byte)(220)))));
            this.gvw.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(197)))), ((int)(((byte)(218)))), ((int)(((byte)(228)))));
            this.gvw.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(177)))), ((int)(((byte)(205)))), ((int)(((byte)(220)))));
            this.gvw.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Blue;
            this.gvw.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvw.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvw.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvw.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(177)))), ((int)(((byte)(205)))), ((int)(((byte)(220)))));
            this.gvw.Appearance.Empty.Options.UseBackColor = true;
            this.gvw.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(157)))), ((int)(((byte)(185)))), ((int)(((byte)(200)))));
            this.gvw.Appearance.EvenRow.BackColor2 = System.Drawing.Color.GhostWhite;
            this.gvw.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.EvenRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvw.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvw.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvw.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvw.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(125)))), ((int)(((byte)(125)))), ((int)(((byte)(125)))));
            this.gvw.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvw.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvw.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvw.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvw.Appearance.FilterCloseButton.Options.UseForeColor = true;
            this.gvw.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(35)))), ((int)(((byte)(35)))), ((int)(((byte)(35)))));
            this.gvw.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvw.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White;
            this.gvw.Appearance.FilterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvw.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvw.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvw.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(15)))), ((int)(((byte)(58)))), ((int)(((byte)(81)))));
            this.gvw.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvw.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(85)))), ((int)(((byte)(128)))), ((int)(((byte)(151)))));
            this.gvw.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(135)))), ((int)(((byte)(178)))), ((int)(((byte)(201)))));
            this.gvw.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
            this.gvw.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvw.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvw.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(157)))), ((int)(((byte)(185)))), ((int)(((byte)(200)))));
            this.gvw.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(157)))), ((int)(((byte)(185)))), ((int)(((byte)(200)))));
            this.gvw.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvw.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvw.Appearance.FooterPanel.Options.UseForeColor = true;
            this.gvw.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(157)))), ((int)(((byte)(185)))), ((int)(((byte)(200)))));
            this.gvw.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(157)))), ((int)(((byte)(185)))), ((int)(((byte)(200)))));
            this.gvw.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvw.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvw.Appearance.GroupButton.Options.UseForeColor = true;
            this.gvw.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(167)))), ((int)(((byte)(195)))), ((int)(((byte)(210)))));
            this.gvw.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(167)))), ((int)(((byte)(195)))), ((int)(((byte)(210)))));
            this.gvw.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvw.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvw.Appearance.GroupFooter.Options.UseForeColor = true;
            this.gvw.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(65)))), ((int)(((byte)(65)))), ((int)(((byte)(65)))));
            this.gvw.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White;
            this.gvw.Appearance.GroupPanel.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.gvw.Appearance.GroupPanel.ForeColor = System.Drawing.Color.DimGray;
            this.gvw.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvw.Appearance.GroupPanel.Options.UseFont = true;
            this.gvw.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvw.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(85)))), ((int)(((byte)(128)))), ((int)(((byte)(151)))));
            this.gvw.Appearance.GroupRow.ForeColor = System.Drawing.Color.Silver;
            this.gvw.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvw.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvw.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(157)))), ((int)(((byte)(185)))), ((int)(((byte)(200)))));
            this.gvw.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(157)))), ((int)(((byte)(185)))), ((int)(((byte)(200)))));
            this.gvw.Appearance.HeaderPanel.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.gvw.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvw.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvw.Appearance.HeaderPanel.Options.UseFont = true;
            this.gvw.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvw.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvw.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvw.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap;
            this.gvw.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.Gray;
            this.gvw.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvw.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvw.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvw.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(157)))), ((int)(((byte)(185)))), ((int)(((byte)(200)))));
            this.gvw.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvw.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(206)))), ((int)(((byte)(220)))), ((int)(((byte)(227)))));
            this.gvw.Appearance.OddRow.BackColor2 = System.Drawing.Color.White;
            this.gvw.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.OddRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal;
            this.gvw.Appearance.OddRow.Options.UseBackColor = true;
            this.gvw.Appearance.OddRow.Options.UseForeColor = true;
            this.gvw.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(217)))), ((int)(((byte)(245)))), ((int)(((byte)(255)))));
            this.gvw.Appearance.Preview.BackColor2 = System.Drawing.Color.White;
            this.gvw.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(85)))), ((int)(((byte)(128)))), ((int)(((byte)(151)))));
            this.gvw.Appearance.Preview.Options.UseBackColor = true;
            this.gvw.Appearance.Preview.Options.UseForeColor = true;
            this.gvw.Appearance.Row.BackColor = System.Drawing.Color.White;
            this.gvw.Appearance.Row.ForeColor = System.Drawing.Color.Black;
            this.gvw.Appearance.Row.Options.UseBackColor = true;
            this.gvw.Appearance.Row.Options.UseForeColor = true;
            this.gvw.Appearance.RowSeparator.BackColor = System.Drawing.Color.White;
            this.gvw.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(177)))), ((int)(((byte)(205)))), ((int)(((byte)(220)))));
            this.gvw.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvw.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(95)))), ((int)(((byte)(138)))), ((int)(((byte)(161)))));
            this.gvw.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
            this.gvw.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvw.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvw.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(157)))), ((int)(((byte)(185)))), ((int)(((byte)(200)))));
            this.gvw.Appearance.VertLine.Options.UseBackColor = true;
            this.gvw.ColumnPanelRowHeight = 35;
            this.gvw.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID,
            this.colStockCode,
            this.colProductDesc,
            this.colBrand,
            this.colModel,
            this.colSize,
            this.colSupplierID,
            this.colSupplierCode,
            this.colDeptID,
            this.colGroupID,
            this.colAreaID,
            this.colCategoryID,
            this.colTypeID,
            this.colStore,
            this.colActive,
            this.colTrackStock,
            this.colRRPPrice,
            this.colSellPrice,
            this.colDiscountPrice,
            this.colSpecialPrice,
            this.colWebPrice,
            this.colOnSpecial,
            this.colAverageSellprice,
            this.colNoGST,
            this.colOnHandQty,
            this.colOnOrderQty,
            this.colReOrderQty,
            this.colReOrderLevel,
            this.colAutoReOrder,
            this.colProductCost,
            this.colLastCost,
            this.colAverageCost,
            this.colTotalPurchased,
            this.colLastPurchased,
            this.colLastSold,
            this.colTotalSold,
            this.colSellUnit,
            this.colBuyUnit,
            this.colLocationRow,
            this.colLocationBin,
            this.colLocationBay,
            this.colAutoAdjustPrice,
            this.colAdjustPercentage,
            this.colNotSoldByWeight,
            this.colCountDown,
            this.colCountDownNum,
            this.colDisplayOnWeb,
            this.colWebID,
            this.colUpdateToWeb,
            this.colLinkedProductID,
            this.colLinkQty,
            this.colBarcode,
            this.colUseByDate,
            this.colTotalValue});
            this.gvw.CustomizationFormBounds = new System.Drawing.Rectangle(634, 486, 216, 283);
            this.gvw.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvw.GridControl = this.xdg;
            this.gvw.GroupFormat = "[#image]{1} {2}";
            this.gvw.GroupSummary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "StockLocation", null, "")});
            this.gvw.Name = "gvw";
            this.gvw.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.True;
            this.gvw.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.True;
            this.gvw.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvw.OptionsBehavior.Editable = false;
            this.gvw.OptionsLayout.StoreAllOptions = true;
            this.gvw.OptionsLayout.StoreAppearance = true;
            this.gvw.OptionsNavigation.AutoFocusNewRow = true;
            this.gvw.OptionsView.ColumnAutoWidth = false;
            this.gvw.OptionsView.EnableAppearanceEvenRow = true;
            this.gvw.OptionsView.EnableAppearanceOddRow = true;
            this.gvw.OptionsView.ShowFooter = true;
            this.gvw.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colDeptID, DevExpress.Data.ColumnSortOrder.Ascending),
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colProductDesc, DevExpress.Data.ColumnSortOrder.Ascending)});
            this.gvw.KeyDown += new System.Windows.Forms.KeyEventHandler(this.gvw_KeyDown);
            this.gvw.DoubleClick += new System.EventHandler(this.gvw_DoubleClick);
            this.colID.FieldName = "ID";
            this.colID.Name = "colID";
            this.colID.Width = 57;
            this.colStockCode.Caption = "Stock Code";
            this.colStockCode.FieldName = "StockCode";
            this.colStockCode.Name = "colStockCode";
            this.colStockCode.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "StockCode", "{0}")});
            this.colStockCode.Visible = true;
            this.colStockCode.VisibleIndex = 0;
            this.colStockCode.Width = 72;
            this.colProductDesc.Caption = "Description";
            this.colProductDesc.FieldName = "Description";
            this.colProductDesc.Name = "colProductDesc";
            this.colProductDesc.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "Description", "{0}")});
            this.colProductDesc.Visible = true;
            this.colProductDesc.VisibleIndex = 2;
            this.colProductDesc.Width = 224;
            this.colBrand.Caption = "Brand";
            this.colBrand.FieldName = "Brand";
            this.colBrand.Name = "colBrand";
            this.colBrand.Visible = true;
            this.colBrand.VisibleIndex = 3;
            this.colBrand.Width = 121;
            this.colModel.Caption = "Model";
            this.colModel.FieldName = "Model";
            this.colModel.Name = "colModel";
            this.colModel.Visible = true;
            this.colModel.VisibleIndex = 4;
            this.colModel.Width = 134;
            this.colSize.Caption = "Size";
            this.colSize.FieldName = "Size";
            this.colSize.Name = "colSize";
            this.colSize.Visible = true;
            this.colSize.VisibleIndex = 8;
            this.colSize.Width = 60;
            this.colSupplierID.Caption = "Supplier";
            this.colSupplierID.ColumnEdit = this.lupSupplier;
            this.colSupplierID.FieldName = "SupplierID";
            this.colSupplierID.Name = "colSupplierID";
            this.colSupplierID.Visible = true;
            this.colSupplierID.VisibleIndex = 23;
            this.colSupplierID.Width = 88;
            this.lupSupplier.AutoHeight = false;
            this.lupSupplier.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupSupplier.DataSource = this.bsSuppliers;
            this.lupSupplier.DisplayMember = "SupplierName";
            this.lupSupplier.Name = "lupSupplier";
            this.lupSupplier.NullText = "";
            this.lupSupplier.ValueMember = "ID";
            this.bsSuppliers.DataSource = typeof(NorlaVio.BusinessEntities.Supplier);
            this.colSupplierCode.Caption = "Supplier Code";
            this.colSupplierCode.FieldName = "SupplierItemCode";
            this.colSupplierCode.Name = "colSupplierCode";
            this.colSupplierCode.Visible = true;
            this.colSupplierCode.VisibleIndex = 13;
            this.colSupplierCode.Width = 100;
            this.colDeptID.Caption = "Department";
            this.colDeptID.ColumnEdit = this.lupDepts;
            this.colDeptID.FieldName = "DeptID";
            this.colDeptID.Name = "colDeptID";
            this.colDeptID.Visible = true;
            this.colDeptID.VisibleIndex = 18;
            this.colDeptID.Width = 97;
            this.lupDepts.AutoHeight = false;
            this.lupDepts.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupDepts.DataSource = this.bsDept;
            this.lupDepts.DisplayMember = "Name";
            this.lupDepts.Name = "lupDepts";
            this.lupDepts.NullText = "";
            this.lupDepts.ValueMember = "ID";
            this.bsDept.DataSource = typeof(NorlaVio.BusinessEntities.Department);
            this.colGroupID.Caption = "Group";
            this.colGroupID.ColumnEdit = this.lupGrps;
            this.colGroupID.FieldName = "GroupID";
            this.colGroupID.Name = "colGroupID";
            this.colGroupID.Visible = true;
            this.colGroupID.VisibleIndex = 20;
            this.colGroupID.Width = 65;
            this.lupGrps.AutoHeight = false;
            this.lupGrps.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupGrps.DataSource = this.bsGroup;
            this.lupGrps.DisplayMember = "GroupDesc";
            this.lupGrps.Name = "lupGrps";
            this.lupGrps.NullText = "";
            this.lupGrps.ValueMember = "ID";
            this.bsGroup.DataSource = typeof(NorlaVio.BusinessEntities.Group);
            this.colAreaID.Caption = "Area";
            this.colAreaID.FieldName = "AreaID";
            this.colAreaID.Name = "colAreaID";
            this.colAreaID.Visible = true;
            this.colAreaID.VisibleIndex = 27;
            this.colAreaID.Width = 67;
            this.colCategoryID.Caption = "Category";
            this.colCategoryID.ColumnEdit = this.lupCategories;
            this.colCategoryID.FieldName = "CategoryID";
            this.colCategoryID.Name = "colCategoryID";
            this.colCategoryID.Visible = true;
            this.colCategoryID.VisibleIndex = 10;
            this.colCategoryID.Width = 87;
            this.lupCategories.AutoHeight = false;
            this.lupCategories.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupCategories.DataSource = this.bsCategory;
            this.lupCategories.DisplayMember = "Description";
            this.lupCategories.Name = "lupCategories";
            this.lupCategories.NullText = "";
            this.lupCategories.ValueMember = "ID";
            this.bsCategory.DataSource = typeof(NorlaVio.BusinessEntities.ProductCategory);
            this.colTypeID.Caption = "Stock Type";
            this.colTypeID.ColumnEdit = this.lupType;
            this.colTypeID.FieldName = "TypeID";
            this.colTypeID.Name = "colTypeID";
            this.colTypeID.Visible = true;
            this.colTypeID.VisibleIndex = 9;
            this.colTypeID.Width = 85;
            this.lupType.AutoHeight = false;
            this.lupType.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupType.DataSource = this.bsStockItemTypes;
            this.lupType.DisplayMember = "Description";
            this.lupType.DropDownRows = 20;
            this.lupType.Name = "lupType";
            this.lupType.NullText = "";
            this.lupType.ValueMember = "ID";
            this.colStore.Caption = "Store";
            this.colStore.ColumnEdit = this.lupStoreLocs;
            this.colStore.FieldName = "StockLocation";
            this.colStore.Name = "colStore";
            this.colStore.Visible = true;
            this.colStore.VisibleIndex = 6;
            this.lupStoreLocs.AutoHeight = false;
            this.lupStoreLocs.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupStoreLocs.DataSource = this.bsStore;
            this.lupStoreLocs.DisplayMember = "Name";
            this.lupStoreLocs.DropDownRows = 12;
            this.lupStoreLocs.Name = "lupStoreLocs";
            this.lupStoreLocs.NullText = "";
            this.lupStoreLocs.ValueMember = "ID";
            this.bsStore.DataSource = typeof(NorlaVio.BusinessEntities.Location);
            this.colActive.Caption = "Active";
            this.colActive.FieldName = "IsActive";
            this.colActive.Name = "colActive";
            this.colActive.Visible = true;
            this.colActive.VisibleIndex = 1;
            this.colActive.Width = 48;
            this.colTrackStock.Caption = "Track Stock";
            this.colTrackStock.FieldName = "TrackStock";
            this.colTrackStock.Name = "colTrackStock";
            this.colTrackStock.Visible = true;
            this.colTrackStock.VisibleIndex = 28;
            this.colTrackStock.Width = 100;
            this.colRRPPrice.Caption = "RRP Price";
            this.colRRPPrice.DisplayFormat.FormatString = "{0:c}";
            this.colRRPPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colRRPPrice.FieldName = "RRPPrice";
            this.colRRPPrice.Name = "colRRPPrice";
            this.colRRPPrice.Visible = true;
            this.colRRPPrice.VisibleIndex = 14;
            this.colRRPPrice.Width = 49;
            this.colSellPrice.Caption = "Sell Price";
            this.colSellPrice.DisplayFormat.FormatString = "{0:c}";
            this.colSellPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colSellPrice.FieldName = "SellPrice";
            this.colSellPrice.Name = "colSellPrice";
            this.colSellPrice.Visible = true;
            this.colSellPrice.VisibleIndex = 7;
            this.colSellPrice.Width = 67;
            this.colDiscountPrice.Caption = "Discount Price";
            this.colDiscountPrice.DisplayFormat.FormatString = "{0:c}";
            this.colDiscountPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colDiscountPrice.FieldName = "DiscountPrice";
            this.colDiscountPrice.Name = "colDiscountPrice";
            this.colDiscountPrice.Visible = true;
            this.colDiscountPrice.VisibleIndex = 29;
            this.colDiscountPrice.Width = 73;
            this.colSpecialPrice.Caption = "Special Price";
            this.colSpecialPrice.DisplayFormat.FormatString = "{0:c}";
            this.colSpecialPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colSpecialPrice.FieldName = "SpecialPrice";
            this.colSpecialPrice.Name = "colSpecialPrice";
            this.colSpecialPrice.Visible = true;
            this.colSpecialPrice.VisibleIndex = 30;
            this.colSpecialPrice.Width = 100;
            this.colWebPrice.Caption = "Web Price";
            this.colWebPrice.DisplayFormat.FormatString = "{0:c}";
            this.colWebPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colWebPrice.FieldName = "WebPrice";
            this.colWebPrice.Name = "colWebPrice";
            this.colWebPrice.Visible = true;
            this.colWebPrice.VisibleIndex = 31;
            this.colWebPrice.Width = 100;
            this.colOnSpecial.Caption = "On Special";
            this.colOnSpecial.FieldName = "OnSpecial";
            this.colOnSpecial.Name = "colOnSpecial";
            this.colOnSpecial.Visible = true;
            this.colOnSpecial.VisibleIndex = 32;
            this.colOnSpecial.Width = 100;
            this.colAverageSellprice.Caption = "Average Sellprice";
            this.colAverageSellprice.DisplayFormat.FormatString = "{0:c}";
            this.colAverageSellprice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colAverageSellprice.FieldName = "AverageSellprice";
            this.colAverageSellprice.Name = "colAverageSellprice";
            this.colAverageSellprice.Visible = true;
            this.colAverageSellprice.VisibleIndex = 33;
            this.colAverageSellprice.Width = 100;
            this.colNoGST.Caption = "No GST";
            this.colNoGST.FieldName = "NoGST";
            this.colNoGST.Name = "colNoGST";
            this.colNoGST.Visible = true;
            this.colNoGST.VisibleIndex = 34;
            this.colNoGST.Width = 35;
            this.colOnOrderQty.Caption = "On Order Qty";
            this.colOnOrderQty.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.colOnOrderQty.FieldName = "OnOrderQty";
            this.colOnOrderQty.Name = "colOnOrderQty";
            this.colOnOrderQty.Visible = true;
            this.colOnOrderQty.VisibleIndex = 11;
            this.colOnOrderQty.Width = 64;
            this.colReOrderQty.Caption = "ReOrder Qty";
            this.colReOrderQty.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.colReOrderQty.FieldName = "ReOrderQty";
            this.colReOrderQty.Name = "colReOrderQty";
            this.colReOrderQty.Visible = true;
            this.colReOrderQty.VisibleIndex = 35;
            this.colReOrderQty.Width = 67;
            this.colReOrderLevel.Caption = "ReOrder Level";
            this.colReOrderLevel.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.colReOrderLevel.FieldName = "ReOrderLevel";
            this.colReOrderLevel.Name = "colReOrderLevel";
            this.colReOrderLevel.Visible = true;
            this.colReOrderLevel.VisibleIndex = 26;
            this.colReOrderLevel.Width = 60;
            this.colAutoReOrder.Caption = "Auto ReOrder";
            this.colAutoReOrder.FieldName = "AutoReOrder";
            this.colAutoReOrder.Name = "colAutoReOrder";
            this.colAutoReOrder.Visible = true;
            this.colAutoReOrder.VisibleIndex = 36;
            this.colAutoReOrder.Width = 64;
            this.colProductCost.Caption = "Product Cost";
            this.colProductCost.DisplayFormat.FormatString = "{0:c}";
            this.colProductCost.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colProductCost.FieldName = "ProductCost";
            this.colProductCost.Name = "colProductCost";
            this.colProductCost.Visible = true;
            this.colProductCost.VisibleIndex = 15;
            this.colProductCost.Width = 100;
            this.colLastCost.Caption = "Last Cost";
            this.colLastCost.DisplayFormat.FormatString = "{0:c}";
            this.colLastCost.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colLastCost.FieldName = "LastCost";
            this.colLastCost.Name = "colLastCost";
            this.colLastCost.Visible = true;
            this.colLastCost.VisibleIndex = 37;
            this.colLastCost.Width = 100;
            this.colAverageCost.Caption = "Average Cost";
            this.colAverageCost.DisplayFormat.FormatString = "{0:c}";
            this.colAverageCost.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colAverageCost.FieldName = "AverageCost";
            this.colAverageCost.Name = "colAverageCost";
            this.colAverageCost.Visible = true;
            this.colAverageCost.VisibleIndex = 38;
            this.colAverageCost.Width = 100;
            this.colTotalPurchased.Caption = "Total Purchased";
            this.colTotalPurchased.DisplayFormat.FormatString = "{0:c}";
            this.colTotalPurchased.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colTotalPurchased.FieldName = "TotalPurchased";
            this.colTotalPurchased.Name = "colTotalPurchased";
            this.colTotalPurchased.Visible = true;
            this.colTotalPurchased.VisibleIndex = 39;
            this.colTotalPurchased.Width = 100;
            this.colLastPurchased.Caption = "Last Purchased";
            this.colLastPurchased.FieldName = "LastPurchased";
            this.colLastPurchased.Name = "colLastPurchased";
            this.colLastPurchased.Visible = true;
            this.colLastPurchased.VisibleIndex = 40;
            this.colLastPurchased.Width = 100;
            this.colLastSold.Caption = "Last Sold";
            this.colLastSold.FieldName = "LastSold";
            this.colLastSold.Name = "colLastSold";
            this.colLastSold.Visible = true;
            this.colLastSold.VisibleIndex = 41;
            this.colLastSold.Width = 100;
            this.colTotalSold.Caption = "Total Sold";
            this.colTotalSold.DisplayFormat.FormatString = "{0:c}";
            this.colTotalSold.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colTotalSold.FieldName = "TotalSold";
            this.colTotalSold.Name = "colTotalSold";
            this.colTotalSold.Visible = true;
            this.colTotalSold.VisibleIndex = 42;
            this.colTotalSold.Width = 100;
            this.colSellUnit.Caption = "Sell Unit";
            this.colSellUnit.ColumnEdit = this.lupSellUnits;
            this.colSellUnit.FieldName = "SellUnit";
            this.colSellUnit.Name = "colSellUnit";
            this.colSellUnit.Visible = true;
            this.colSellUnit.VisibleIndex = 17;
            this.colSellUnit.Width = 100;
            this.lupSellUnits.AutoHeight = false;
            this.lupSellUnits.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupSellUnits.DataSource = this.bsUnits;
            this.lupSellUnits.DisplayMember = "UnitDesc";
            this.lupSellUnits.Name = "lupSellUnits";
            this.lupSellUnits.NullText = "";
            this.lupSellUnits.ValueMember = "ID";
            this.bsUnits.DataSource = typeof(NorlaVio.BusinessEntities.Unit);
            this.colBuyUnit.Caption = "Buy Unit";
            this.colBuyUnit.ColumnEdit = this.lupBuyUnits;
            this.colBuyUnit.FieldName = "BuyUnit";
            this.colBuyUnit.Name = "colBuyUnit";
            this.colBuyUnit.Visible = true;
            this.colBuyUnit.VisibleIndex = 43;
            this.colBuyUnit.Width = 88;
            this.lupBuyUnits.AutoHeight = false;
            this.lupBuyUnits.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupBuyUnits.DataSource = this.bsUnits;
            this.lupBuyUnits.DisplayMember = "UnitDesc";
            this.lupBuyUnits.Name = "lupBuyUnits";
            this.lupBuyUnits.NullText = "";
            this.lupBuyUnits.ValueMember = "ID";
            this.colLocationRow.Caption = "Location Row";
            this.colLocationRow.FieldName = "LocationRow";
            this.colLocationRow.Name = "colLocationRow";
            this.colLocationRow.Visible = true;
            this.colLocationRow.VisibleIndex = 21;
            this.colLocationRow.Width = 100;
            this.colLocationBin.Caption = "Location Bin";
            this.colLocationBin.FieldName = "LocationBin";
            this.colLocationBin.Name = "colLocationBin";
            this.colLocationBin.Visible = true;
            this.colLocationBin.VisibleIndex = 22;
            this.colLocationBin.Width = 100;
            this.colLocationBay.Caption = "Location Bay";
            this.colLocationBay.FieldName = "LocationBay";
            this.colLocationBay.Name = "colLocationBay";
            this.colLocationBay.Visible = true;
            this.colLocationBay.VisibleIndex = 19;
            this.colLocationBay.Width = 100;
            this.colAutoAdjustPrice.Caption = "Auto Adjust Price";
            this.colAutoAdjustPrice.FieldName = "AutoAdjustPrice";
            this.colAutoAdjustPrice.Name = "colAutoAdjustPrice";
            this.colAutoAdjustPrice.Visible = true;
            this.colAutoAdjustPrice.VisibleIndex = 44;
            this.colAutoAdjustPrice.Width = 100;
            this.colAdjustPercentage.Caption = "Adjust Percentage";
            this.colAdjustPercentage.DisplayFormat.FormatString = "{0:c}";
            this.colAdjustPercentage.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colAdjustPercentage.FieldName = "AdjustPercentage";
            this.colAdjustPercentage.Name = "colAdjustPercentage";
            this.colAdjustPercentage.Visible = true;
            this.colAdjustPercentage.VisibleIndex = 45;
            this.colAdjustPercentage.Width = 100;
            this.colNotSoldByWeight.Caption = "Not Sold By Weight";
            this.colNotSoldByWeight.FieldName = "NotSoldByWeight";
            this.colNotSoldByWeight.Name = "colNotSoldByWeight";
            this.colNotSoldByWeight.Visible = true;
            this.colNotSoldByWeight.VisibleIndex = 46;
            this.colNotSoldByWeight.Width = 100;
            this.colCountDown.Caption = "Count Down";
            this.colCountDown.FieldName = "CountDown";
            this.colCountDown.Name = "colCountDown";
            this.colCountDown.Visible = true;
            this.colCountDown.VisibleIndex = 47;
            this.colCountDown.Width = 100;
            this.colCountDownNum.Caption = "Count Down Num";
            this.colCountDownNum.FieldName = "CountDownNum";
            this.colCountDownNum.Name = "colCountDownNum";
            this.colCountDownNum.Visible = true;
            this.colCountDownNum.VisibleIndex = 48;
            this.colCountDownNum.Width = 100;
            this.colDisplayOnWeb.Caption = "Display On Web?";
            this.colDisplayOnWeb.FieldName = "DisplayOnWeb";
            this.colDisplayOnWeb.Name = "colDisplayOnWeb";
            this.colDisplayOnWeb.Visible = true;
            this.colDisplayOnWeb.VisibleIndex = 49;
            this.colDisplayOnWeb.Width = 72;
            this.colWebID.Caption = "Web";
            this.colWebID.FieldName = "WebID";
            this.colWebID.Name = "colWebID";
            this.colWebID.Visible = true;
            this.colWebID.VisibleIndex = 50;
            this.colWebID.Width = 100;
            this.colUpdateToWeb.Caption = "Update To Web?";
            this.colUpdateToWeb.FieldName = "UpdateToWeb";
            this.colUpdateToWeb.Name = "colUpdateToWeb";
            this.colUpdateToWeb.Visible = true;
            this.colUpdateToWeb.VisibleIndex = 51;
            this.colUpdateToWeb.Width = 100;
            this.colLinkedProductID.Caption = "Linked Product";
            this.colLinkedProductID.ColumnEdit = this.lupStockItems;
            this.colLinkedProductID.FieldName = "LinkedProductID";
            this.colLinkedProductID.Name = "colLinkedProductID";
            this.colLinkedProductID.Visible = true;
            this.colLinkedProductID.VisibleIndex = 24;
            this.colLinkedProductID.Width = 100;
            this.lupStockItems.AutoHeight = false;
            this.lupStockItems.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupStockItems.DataSource = this.bsStockItems;
            this.lupStockItems.DisplayMember = "Description";
            this.lupStockItems.Name = "lupStockItems";
            this.lupStockItems.ValueMember = "ID";
            this.colLinkQty.Caption = "Link Qty";
            this.colLinkQty.DisplayFormat.FormatString = "{0:c}";
            this.colLinkQty.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colLinkQty.FieldName = "LinkQty";
            this.colLinkQty.Name = "colLinkQty";
            this.colLinkQty.Visible = true;
            this.colLinkQty.VisibleIndex = 25;
            this.colLinkQty.Width = 63;
            this.colBarcode.Caption = "Barcode";
            this.colBarcode.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colBarcode.FieldName = "BarCode";
            this.colBarcode.Name = "colBarcode";
            this.colBarcode.Visible = true;
            this.colBarcode.VisibleIndex = 52;
            this.colUseByDate.Caption = "Use By Date";
            this.colUseByDate.FieldName = "UseByDate";
            this.colUseByDate.Name = "colUseByDate";
            this.colUseByDate.Visible = true;
            this.colUseByDate.VisibleIndex = 12;
            this.colTotalValue.Caption = "Total Value";
            this.colTotalValue.DisplayFormat.FormatString = "{0:c}";
            this.colTotalValue.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.colTotalValue.FieldName = "colTotalValue";
            this.colTotalValue.Name = "colTotalValue";
            this.colTotalValue.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "colTotalValue", "SUM={0:c}")});
            this.colTotalValue.UnboundExpression = "[OnHandQty] * [ProductCost]";
            this.colTotalValue.UnboundType = DevExpress.Data.UnboundColumnType.Decimal;
            this.colTotalValue.Visible = true;
            this.colTotalValue.VisibleIndex = 16;
            this.chkViewActive.Location = new System.Drawing.Point(727, 9);
            this.chkViewActive.MenuManager = this.barManager;
            this.chkViewActive.Name = "chkViewActive";
            this.chkViewActive.Properties.Caption = "View Active Only";
            this.chkViewActive.Size = new System.Drawing.Size(108, 18);
            this.chkViewActive.TabIndex = 15;
            this.chkViewActive.CheckedChanged += new System.EventHandler(this.chkViewActive_CheckedChanged);
            this.chkReturnRefresh.EditValue = true;
            this.chkReturnRefresh.Location = new System.Drawing.Point(842, 9);
            this.chkReturnRefresh.MenuManager = this.barManager;
            this.chkReturnRefresh.Name = "chkReturnRefresh";
            this.chkReturnRefresh.Properties.Caption = "Refresh on return";
            this.chkReturnRefresh.Size = new System.Drawing.Size(117, 18);
            this.chkReturnRefresh.TabIndex = 16;
            this.printableComponentLink1.ImageCollection.ImageStream = ((DevExpress.Utils.ImageCollectionStreamer)(resources.GetObject("printableComponentLink1.ImageCollection.ImageStream")));
            this.printableComponentLink1.PrintingSystemBase = null;
            this.printingSystem.Links.AddRange(new object[] {
            this.printableComponentLink});
            this.printableComponentLink.Component = this.xdg;
            this.printableComponentLink.ImageCollection.ImageStream = ((DevExpress.Utils.ImageCollectionStreamer)(resources.GetObject("printableComponentLink.ImageCollection.ImageStream")));
            this.printableComponentLink.PaperKind = System.Drawing.Printing.PaperKind.A4;
            this.printableComponentLink.PrintingSystemBase = this.printingSystem;
            this.printableComponentLink.CreateMarginalHeaderArea += new DevExpress.XtraPrinting.CreateAreaEventHandler(this.printableComponentLink_CreateMarginalHeaderArea);
            this.printableComponentLink.CreateMarginalFooterArea += new DevExpress.XtraPrinting.CreateAreaEventHandler(this.printableComponentLink_CreateMarginalFooterArea);
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1051, 613);
            this.ControlBox = false;
            this.Controls.Add(this.xdg);
            this.Controls.Add(this.chkReturnRefresh);
            this.Controls.Add(this.chkViewActive);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Name = "BrowseStockItems";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Browse Stock Items";
            this.Load += new System.EventHandler(this.BrowseStockItems_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsStockItems)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barFilterMgr)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLayouts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinTransferQty)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.searchLUP)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupStockType)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockItemTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemSearchLookUpEdit1View)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupSupplier)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSuppliers)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDepts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDept)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupGrps)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsGroup)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCategories)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCategory)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupType)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupStoreLocs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStore)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupSellUnits)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsUnits)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupBuyUnits)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupStockItems)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkViewActive.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkReturnRefresh.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.printableComponentLink1.ImageCollection)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.printingSystem)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.printableComponentLink.ImageCollection)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.BindingSource bsStockItems;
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
        private DevExpress.XtraGrid.Views.Grid.GridView gvw;
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn colProductDesc;
        private DevExpress.XtraGrid.Columns.GridColumn colSupplierID;
        private DevExpress.XtraGrid.Columns.GridColumn colSupplierCode;
        private DevExpress.XtraGrid.Columns.GridColumn colDeptID;
        private DevExpress.XtraGrid.Columns.GridColumn colGroupID;
        private DevExpress.XtraGrid.Columns.GridColumn colAreaID;
        private DevExpress.XtraGrid.Columns.GridColumn colCategoryID;
        private DevExpress.XtraGrid.Columns.GridColumn colActive;
        private DevExpress.XtraGrid.Columns.GridColumn colTrackStock;
        private DevExpress.XtraGrid.Columns.GridColumn colRRPPrice;
        private DevExpress.XtraGrid.Columns.GridColumn colSellPrice;
        private DevExpress.XtraGrid.Columns.GridColumn colDiscountPrice;
        private DevExpress.XtraGrid.Columns.GridColumn colSpecialPrice;
        private DevExpress.XtraGrid.Columns.GridColumn colWebPrice;
        private DevExpress.XtraGrid.Columns.GridColumn colOnSpecial;
        private DevExpress.XtraGrid.Columns.GridColumn colAverageSellprice;
        private DevExpress.XtraGrid.Columns.GridColumn colNoGST;
        private DevExpress.XtraGrid.Columns.GridColumn colOnHandQty;
        private DevExpress.XtraGrid.Columns.GridColumn colOnOrderQty;
        private DevExpress.XtraGrid.Columns.GridColumn colReOrderQty;
        private DevExpress.XtraGrid.Columns.GridColumn colReOrderLevel;
        private DevExpress.XtraGrid.Columns.GridColumn colAutoReOrder;
        private DevExpress.XtraGrid.Columns.GridColumn colProductCost;
        private DevExpress.XtraGrid.Columns.GridColumn colLastCost;
        private DevExpress.XtraGrid.Columns.GridColumn colAverageCost;
        private DevExpress.XtraGrid.Columns.GridColumn colTotalPurchased;
        private DevExpress.XtraGrid.Columns.GridColumn colLastPurchased;
        private DevExpress.XtraGrid.Columns.GridColumn colLastSold;
        private DevExpress.XtraGrid.Columns.GridColumn colTotalSold;
        private DevExpress.XtraGrid.Columns.GridColumn colSellUnit;
        private DevExpress.XtraGrid.Columns.GridColumn colBuyUnit;
        private DevExpress.XtraGrid.Columns.GridColumn colLocationRow;
        private DevExpress.XtraGrid.Columns.GridColumn colLocationBin;
        private DevExpress.XtraGrid.Columns.GridColumn colLocationBay;
        private DevExpress.XtraGrid.Columns.GridColumn colAutoAdjustPrice;
        private DevExpress.XtraGrid.Columns.GridColumn colAdjustPercentage;
        private DevExpress.XtraGrid.Columns.GridColumn colNotSoldByWeight;
        private DevExpress.XtraGrid.Columns.GridColumn colCountDown;
        private DevExpress.XtraGrid.Columns.GridColumn colCountDownNum;
        private DevExpress.XtraGrid.Columns.GridColumn colDisplayOnWeb;
        private DevExpress.XtraGrid.Columns.GridColumn colWebID;
        private DevExpress.XtraGrid.Columns.GridColumn colUpdateToWeb;
        private DevExpress.XtraGrid.Columns.GridColumn colLinkedProductID;
        private DevExpress.XtraGrid.Columns.GridColumn colLinkQty;
        private DevExpress.XtraEditors.CheckEdit chkReturnRefresh;
        private DevExpress.XtraEditors.CheckEdit chkViewActive;
        private DevExpress.XtraBars.BarSubItem menuReports;
        private DevExpress.XtraBars.BarButtonItem btnRptPriceList;
        private DevExpress.XtraBars.BarButtonItem btnRptProductsBySupplier;
        private DevExpress.XtraBars.BarButtonItem btnStocktakeForm;
        private DevExpress.XtraBars.BarButtonItem btnRptItemsToOrder;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupSupplier;
        private System.Windows.Forms.BindingSource bsSuppliers;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupStockItems;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCategories;
        private System.Windows.Forms.BindingSource bsCategory;
        private DevExpress.XtraGrid.Columns.GridColumn colBrand;
        private DevExpress.XtraGrid.Columns.GridColumn colModel;
        private DevExpress.XtraGrid.Columns.GridColumn colStockCode;
        private DevExpress.XtraGrid.Columns.GridColumn colSize;
        private DevExpress.XtraBars.BarEditItem barLayout;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit barFilterMgr;
        private System.Windows.Forms.BindingSource bsLayouts;
        private System.Windows.Forms.BindingSource bsDept;
        private System.Windows.Forms.BindingSource bsGroup;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDepts;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupGrps;
        private DevExpress.XtraGrid.Columns.GridColumn colTypeID;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupSellUnits;
        private System.Windows.Forms.BindingSource bsUnits;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupBuyUnits;
        private DevExpress.XtraBars.BarButtonItem btnAlert;
        private System.Windows.Forms.BindingSource bsStockItemTypes;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupType;
        private DevExpress.XtraGrid.Columns.GridColumn colBarcode;
        private DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit searchLUP;
        private DevExpress.XtraGrid.Views.Grid.GridView repositoryItemSearchLookUpEdit1View;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupStockType;
        private DevExpress.XtraGrid.Columns.GridColumn colID1;
        private DevExpress.XtraGrid.Columns.GridColumn colItemNum;
        private DevExpress.XtraGrid.Columns.GridColumn colParentID;
        private DevExpress.XtraGrid.Columns.GridColumn colStockCode1;
        private DevExpress.XtraGrid.Columns.GridColumn colItemType;
        private DevExpress.XtraGrid.Columns.GridColumn colDescription;
        private DevExpress.XtraGrid.Columns.GridColumn colBrand1;
        private DevExpress.XtraGrid.Columns.GridColumn colModel1;
        private DevExpress.XtraGrid.Columns.GridColumn colSize1;
        private DevExpress.XtraGrid.Columns.GridColumn colIsActive;
        private DevExpress.XtraGrid.Columns.GridColumn colSupplierID1;
        private DevExpress.XtraGrid.Columns.GridColumn colSupplierItemCode;
        private DevExpress.XtraGrid.Columns.GridColumn colTypeID1;
        private DevExpress.XtraGrid.Columns.GridColumn colOnHandQty1;
        private DevExpress.XtraGrid.Columns.GridColumn colOnOrderQty1;
        private DevExpress.XtraGrid.Columns.GridColumn colProductCost1;
        private DevExpress.XtraGrid.Columns.GridColumn colUseByDate;
        private DevExpress.XtraPrinting.PrintableComponentLink printableComponentLink1;
        private DevExpress.XtraBars.BarButtonItem btnBulkTransfer;
        private DevExpress.XtraGrid.Columns.GridColumn colStore;
        private System.Windows.Forms.BindingSource bsStore;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupStoreLocs;
        private DevExpress.XtraBars.BarEditItem toolTransferQty;
        private DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit spinTransferQty;
        private DevExpress.XtraPrinting.PrintingSystem printingSystem;
        private DevExpress.XtraPrinting.PrintableComponentLink printableComponentLink;
        private DevExpress.XtraGrid.Columns.GridColumn colTotalValue;
        private DevExpress.XtraBars.BarButtonItem btnStockLabels;
        private DevExpress.XtraGrid.StyleFormatCondition styleFormatCondition1 = new DevExpress.XtraGrid.StyleFormatCondition();
    }
}
