using System;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraEditors;

namespace NorlaVio.UserInterface
{
    partial class CRUDStockItem
    {
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            DevExpress.Utils.SuperToolTip superToolTip1 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem1 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem3 = new DevExpress.Utils.ToolTipItem();
            this.bsStockItems = new System.Windows.Forms.BindingSource(this.components);
            this.barManager = new DevExpress.XtraBars.BarManager(this.components);
            this.bar1 = new DevExpress.XtraBars.Bar();
            this.btnNew = new DevExpress.XtraBars.BarButtonItem();
            this.btnCopy = new DevExpress.XtraBars.BarButtonItem();
            this.btnEdit = new DevExpress.XtraBars.BarButtonItem();
            this.btnDelete = new DevExpress.XtraBars.BarButtonItem();
            this.btnSave = new DevExpress.XtraBars.BarButtonItem();
            this.btnPrint = new DevExpress.XtraBars.BarButtonItem();
            this.btnPOrder = new DevExpress.XtraBars.BarButtonItem();
            this.btnRA = new DevExpress.XtraBars.BarButtonItem();
            this.btnAddSerial = new DevExpress.XtraBars.BarButtonItem();
            this.btnStockLabel = new DevExpress.XtraBars.BarButtonItem();
            this.btnClose = new DevExpress.XtraBars.BarButtonItem();
            this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            this.standaloneBarDockControl = new DevExpress.XtraBars.StandaloneBarDockControl();
            this.standaloneBarDockControl1 = new DevExpress.XtraBars.StandaloneBarDockControl();
            this.spinID = new DevExpress.XtraEditors.SpinEdit();
            this.txtProductDesc = new DevExpress.XtraEditors.TextEdit();
            this.txtPrintDesc = new DevExpress.XtraEditors.TextEdit();
            this.txtBarCode = new DevExpress.XtraEditors.TextEdit();
            this.chkActive = new DevExpress.XtraEditors.CheckEdit();
            this.lblID = new DevExpress.XtraEditors.LabelControl();
            this.lblProductDesc = new DevExpress.XtraEditors.LabelControl();
            this.lblPrintDesc = new DevExpress.XtraEditors.LabelControl();
            this.lblBarCode = new DevExpress.XtraEditors.LabelControl();
            this.lblDeptID = new DevExpress.XtraEditors.LabelControl();
            this.lblCategoryID = new DevExpress.XtraEditors.LabelControl();
            this.bsDepartments = new System.Windows.Forms.BindingSource(this.components);
            this.bsGroups = new System.Windows.Forms.BindingSource(this.components);
            this.bsUnits = new System.Windows.Forms.BindingSource(this.components);
            this.bsSuppliers = new System.Windows.Forms.BindingSource(this.components);
            this.bsBarcodes = new System.Windows.Forms.BindingSource(this.components);
            this.bsProductCategories = new System.Windows.Forms.BindingSource(this.components);
            this.bsLinkedProducts = new System.Windows.Forms.BindingSource(this.components);
            this.bsAreas = new System.Windows.Forms.BindingSource(this.components);
            this.picProductImage = new DevExpress.XtraEditors.PictureEdit();
            this.lblProductImage = new DevExpress.XtraEditors.LabelControl();
            this.xcbDepartments = new DevExpress.XtraEditors.LookUpEdit();
            this.xcbCategories = new DevExpress.XtraEditors.LookUpEdit();
            this.xtabWeb = new DevExpress.XtraTab.XtraTabPage();
            this.xcbWebCategory = new DevExpress.XtraEditors.LookUpEdit();
            this.spinWebSitePrice = new DevExpress.XtraEditors.SpinEdit();
            this.lblFullDesc = new DevExpress.XtraEditors.LabelControl();
            this.chkDisplayOnWeb = new DevExpress.XtraEditors.CheckEdit();
            this.spinWebID = new DevExpress.XtraEditors.SpinEdit();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.lblWebID = new DevExpress.XtraEditors.LabelControl();
            this.chkUpdateToWeb = new DevExpress.XtraEditors.CheckEdit();
            this.memoFullDesc = new DevExpress.XtraEditors.MemoEdit();
            this.xtabPrices = new DevExpress.XtraTab.XtraTabPage();
            this.btnAddMSDS = new DevExpress.XtraEditors.SimpleButton();
            this.dteUseBy = new DevExpress.XtraEditors.DateEdit();
            this.labelControl11 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl5 = new DevExpress.XtraEditors.LabelControl();
            this.spinAdjustPercentage = new DevExpress.XtraEditors.SpinEdit();
            this.lblAutoAdjustPrice = new DevExpress.XtraEditors.LabelControl();
            this.spinAdjustPrice = new DevExpress.XtraEditors.SpinEdit();
            this.grpBuy = new DevExpress.XtraEditors.GroupControl();
            this.lblTotalValue = new DevExpress.XtraEditors.LabelControl();
            this.xcbSupplier = new DevExpress.XtraEditors.GridLookUpEdit();
            this.bsSupplierItems = new System.Windows.Forms.BindingSource(this.components);
            this.lupSupp = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.gvwSuppliers = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID2 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSupplierID1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colStockItemID1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSupplierStockCode = new DevExpress.XtraGrid.Columns.GridColumn();
            this.btnSupplier = new DevExpress.XtraEditors.SimpleButton();
            this.txtSupplier = new DevExpress.XtraEditors.TextEdit();
            this.txtSupplierCode = new DevExpress.XtraEditors.TextEdit();
            this.lblSupplierCode = new DevExpress.XtraEditors.LabelControl();
            this.spinProductCost = new DevExpress.XtraEditors.SpinEdit();
            this.lblProductCost = new DevExpress.XtraEditors.LabelControl();
            this.spinLastCost = new DevExpress.XtraEditors.SpinEdit();
            this.lblLastCost = new DevExpress.XtraEditors.LabelControl();
            this.spinAverageCost = new DevExpress.XtraEditors.SpinEdit();
            this.lblAverageCost = new DevExpress.XtraEditors.LabelControl();           
            this.lblSellUnit = new DevExpress.XtraEditors.LabelControl();
            this.lblBuyUnit = new DevExpress.XtraEditors.LabelControl();
            this.spinSellBuyUnits = new DevExpress.XtraEditors.SpinEdit();
            this.lblSellBuyUnits = new DevExpress.XtraEditors.LabelControl();
            this.xcbBuyUnits = new DevExpress.XtraEditors.LookUpEdit();
            this.xcbSellUnits = new DevExpress.XtraEditors.LookUpEdit();
            this.grpQty = new DevExpress.XtraEditors.GroupControl();
            this.chkTrackStock = new DevExpress.XtraEditors.CheckEdit();
            this.chkAutoReOrder = new DevExpress.XtraEditors.CheckEdit();
            this.spinReservedQty = new DevExpress.XtraEditors.SpinEdit();
            this.labelControl12 = new DevExpress.XtraEditors.LabelControl();
            this.spinOnHandQty = new DevExpress.XtraEditors.SpinEdit();
            this.lblOnHandQty = new DevExpress.XtraEditors.LabelControl();
            this.spinOnOrderQty = new DevExpress.XtraEditors.SpinEdit();
            this.lblOnOrderQty = new DevExpress.XtraEditors.LabelControl();
            this.spinReOrderQty = new DevExpress.XtraEditors.SpinEdit();
            this.lblReOrderQty = new DevExpress.XtraEditors.LabelControl();
            this.spinLeadTime = new DevExpress.XtraEditors.SpinEdit();
            this.labelControl13 = new DevExpress.XtraEditors.LabelControl();
            this.spinReOrderLevel = new DevExpress.XtraEditors.SpinEdit();
            this.lblReOrderLevel = new DevExpress.XtraEditors.LabelControl();
            this.grpPrices = new DevExpress.XtraEditors.GroupControl();
            this.chkSoldByWeight = new DevExpress.XtraEditors.CheckEdit();
            this.chkOnSpecial = new DevExpress.XtraEditors.CheckEdit();
            this.chkNoGST = new DevExpress.XtraEditors.CheckEdit();
            this.chkAutoAdjustPrice = new DevExpress.XtraEditors.CheckEdit();
            this.spinRRPPrice = new DevExpress.XtraEditors.SpinEdit();
            this.lblRRPPrice = new DevExpress.XtraEditors.LabelControl();
            this.spinSellPrice = new DevExpress.XtraEditors.SpinEdit();
            this.lblSellPrice = new DevExpress.XtraEditors.LabelControl();
            this.spinPrice4 = new DevExpress.XtraEditors.SpinEdit();
            this.lblPrice4 = new DevExpress.XtraEditors.LabelControl();
            this.spinPrice5 = new DevExpress.XtraEditors.SpinEdit();
            this.lblPrice5 = new DevExpress.XtraEditors.LabelControl();
            this.spinPrice6 = new DevExpress.XtraEditors.SpinEdit();
            this.lblPrice6 = new DevExpress.XtraEditors.LabelControl();
            this.spinDiscountPrice = new DevExpress.XtraEditors.SpinEdit();
            this.lblDiscountPrice = new DevExpress.XtraEditors.LabelControl();
            this.spinSpecialPrice = new DevExpress.XtraEditors.SpinEdit();
            this.lblSpecialPrice = new DevExpress.XtraEditors.LabelControl();
            this.spinWebPrice = new DevExpress.XtraEditors.SpinEdit();
            this.lblWebPrice = new DevExpress.XtraEditors.LabelControl();
            this.xtabProducts = new DevExpress.XtraTab.XtraTabControl();
            this.xtabMisc = new DevExpress.XtraTab.XtraTabPage();
            this.grpLocation = new DevExpress.XtraEditors.GroupControl();
            this.spinLocationRow = new DevExpress.XtraEditors.SpinEdit();
            this.labelControl6 = new DevExpress.XtraEditors.LabelControl();
            this.spinLocationBin = new DevExpress.XtraEditors.SpinEdit();
            this.labelControl7 = new DevExpress.XtraEditors.LabelControl();
            this.txtLocationBay = new DevExpress.XtraEditors.TextEdit();
            this.labelControl8 = new DevExpress.XtraEditors.LabelControl();
            this.btnAltItem = new DevExpress.XtraEditors.SimpleButton();
            this.labelControl10 = new DevExpress.XtraEditors.LabelControl();
            this.xcbAltProducts = new DevExpress.XtraEditors.LookUpEdit();
            this.lblGroupID = new DevExpress.XtraEditors.LabelControl();
            this.xcbAreas = new DevExpress.XtraEditors.LookUpEdit();
            this.grpLink = new DevExpress.XtraEditors.GroupControl();
            this.lblLinkedProductID = new DevExpress.XtraEditors.LabelControl();
            this.spinLinkQty = new DevExpress.XtraEditors.SpinEdit();
            this.lblLinkQty = new DevExpress.XtraEditors.LabelControl();
            this.xcbLinkedProducts = new DevExpress.XtraEditors.LookUpEdit();
            this.grpStats = new DevExpress.XtraEditors.GroupControl();
            this.spinTotalPurchased = new DevExpress.XtraEditors.SpinEdit();
            this.lblTotalPurchased = new DevExpress.XtraEditors.LabelControl();
            this.spinAverageSellprice = new DevExpress.XtraEditors.SpinEdit();
            this.lblAverageSellprice = new DevExpress.XtraEditors.LabelControl();
            this.dteLastPurchased = new DevExpress.XtraEditors.DateEdit();
            this.lblLastPurchased = new DevExpress.XtraEditors.LabelControl();
            this.dteLastSold = new DevExpress.XtraEditors.DateEdit();
            this.lblLastSold = new DevExpress.XtraEditors.LabelControl();
            this.spinTotalSold = new DevExpress.XtraEditors.SpinEdit();
            this.lblTotalSold = new DevExpress.XtraEditors.LabelControl();
            this.chkExtras = new DevExpress.XtraEditors.CheckEdit();
            this.chkCountDown = new DevExpress.XtraEditors.CheckEdit();
            this.spinCountDownNum = new DevExpress.XtraEditors.SpinEdit();
            this.lblCountDownNum = new DevExpress.XtraEditors.LabelControl();
            this.lblComments = new DevExpress.XtraEditors.LabelControl();
            this.memoComments = new DevExpress.XtraEditors.MemoEdit();
            this.xtabPOs = new DevExpress.XtraTab.XtraTabPage();
            this.xdgPurchaseOrders = new DevExpress.XtraGrid.GridControl();
            this.bsPurchaseOrders = new System.Windows.Forms.BindingSource(this.components);
            this.gvwPurchaseOrders = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colOrderDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colOrderTotal = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colOrderGST = new DevExpress.XtraGrid.Columns.GridColumn();            
            this.colDeliveryDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSupplierID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupSupplier = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colPaymentTerms = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colFreightCost = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colFreightBy = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupCourier = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsCouriers = new System.Windows.Forms.BindingSource(this.components);
            this.colPOCompleted = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colEquipmentID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupEquipment = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsEquipment = new System.Windows.Forms.BindingSource(this.components);
            this.colCustomerID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupCustomer = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsCustomer = new System.Windows.Forms.BindingSource(this.components);
            this.colApproved = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colApprovedBy = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colPONUm = new DevExpress.XtraGrid.Columns.GridColumn();
            this.xtabSerials = new DevExpress.XtraTab.XtraTabPage();
            this.xdgSerials = new DevExpress.XtraGrid.GridControl();
            this.bsStockSerials = new System.Windows.Forms.BindingSource(this.components);
            this.gvwSerials = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colStockItemID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSupplier = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupSuppliers = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colPurchaseOrderID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupPOs = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colCondition = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colAmountUsed = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSerialNumber = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colBatchNumber = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupTypes = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsStockTypes = new System.Windows.Forms.BindingSource(this.components);
            this.colInvoice = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupInvoice = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsSupplierInvoice = new System.Windows.Forms.BindingSource(this.components);
            this.colProject = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupProject = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsProject = new System.Windows.Forms.BindingSource(this.components);
            this.colLocation = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupLocation = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsLocations = new System.Windows.Forms.BindingSource(this.components);
            this.xtabLocations = new DevExpress.XtraTab.XtraTabPage();
            this.labelControl9 = new DevExpress.XtraEditors.LabelControl();
            this.xcbLocations = new DevExpress.XtraEditors.LookUpEdit();
            this.xdgStockLocations = new DevExpress.XtraGrid.GridControl();
            this.bsStockLocations = new System.Windows.Forms.BindingSource(this.components);
            this.gvwStockLocations = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID3 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLocationID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupLocations = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colQty = new DevExpress.XtraGrid.Columns.GridColumn();
            this.repositoryItemLookUpEdit1 = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.repositoryItemLookUpEdit3 = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.repositoryItemLookUpEdit4 = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.repositoryItemLookUpEdit2 = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.barDockControl7 = new DevExpress.XtraBars.BarDockControl();
            this.barDockControl8 = new DevExpress.XtraBars.BarDockControl();
            this.barDockControl6 = new DevExpress.XtraBars.BarDockControl();
            this.barDockControl5 = new DevExpress.XtraBars.BarDockControl();
            this.xtabTransfers = new DevExpress.XtraTab.XtraTabPage();
            this.xdgTransfers = new DevExpress.XtraGrid.GridControl();
            this.bsTransfers = new System.Windows.Forms.BindingSource(this.components);
            this.gvwTransfers = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID4 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colActivityDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colStockItemID2 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupStockItem = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colQtyTransferred = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colFromLocation = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupFromLocation = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colToLocation = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupToLocation = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colEmpID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupEmpID = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsEmployees = new System.Windows.Forms.BindingSource(this.components);
            this.repositoryItemLookUpEdit7 = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.repositoryItemLookUpEdit6 = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.repositoryItemLookUpEdit5 = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.repositoryItemLookUpEdit8 = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.repositoryItemLookUpEdit9 = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.repositoryItemLookUpEdit10 = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.xcbGroups = new DevExpress.XtraEditors.LookUpEdit();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            this.lblBrand = new DevExpress.XtraEditors.LabelControl();
            this.lblModel = new DevExpress.XtraEditors.LabelControl();
            this.txtBrand = new DevExpress.XtraEditors.TextEdit();
            this.txtModel = new DevExpress.XtraEditors.TextEdit();
            this.txtStockCode = new DevExpress.XtraEditors.TextEdit();
            this.lblStockCode = new DevExpress.XtraEditors.LabelControl();
            this.lblSize = new DevExpress.XtraEditors.LabelControl();
            this.txtSize = new DevExpress.XtraEditors.TextEdit();
            this.xcbStockType = new DevExpress.XtraEditors.LookUpEdit();
            this.labelControl4 = new DevExpress.XtraEditors.LabelControl();
            this.barSuppliers = new DevExpress.XtraBars.BarManager(this.components);
            this.bar3 = new DevExpress.XtraBars.Bar();
            this.btnAddSupplier = new DevExpress.XtraBars.BarButtonItem();
            this.btnBrowseSuppliers = new DevExpress.XtraBars.BarButtonItem();
            this.barDockControl1 = new DevExpress.XtraBars.BarDockControl();
            this.barDockControl2 = new DevExpress.XtraBars.BarDockControl();
            this.barDockControl3 = new DevExpress.XtraBars.BarDockControl();
            this.barDockControl4 = new DevExpress.XtraBars.BarDockControl();
            this.bar2 = new DevExpress.XtraBars.Bar();
            this.barLocations = new DevExpress.XtraBars.BarManager(this.components);
            this.bar4 = new DevExpress.XtraBars.Bar();
            this.btnTransferStock = new DevExpress.XtraBars.BarButtonItem();
            this.bsMSDS = new System.Windows.Forms.BindingSource(this.components);
            this.bsHazardsNOHSC = new System.Windows.Forms.BindingSource(this.components);
            this.picHazardSymbol = new DevExpress.XtraEditors.PictureEdit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockItems)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinID.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtProductDesc.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPrintDesc.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBarCode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkActive.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDepartments)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsGroups)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsUnits)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSuppliers)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsBarcodes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProductCategories)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLinkedProducts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsAreas)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.picProductImage.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDepartments.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCategories.Properties)).BeginInit();
            this.xtabWeb.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xcbWebCategory.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinWebSitePrice.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkDisplayOnWeb.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinWebID.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkUpdateToWeb.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoFullDesc.Properties)).BeginInit();
            this.xtabPrices.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.dteUseBy.Properties.CalendarTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteUseBy.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinAdjustPercentage.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinAdjustPrice.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpBuy)).BeginInit();
            this.grpBuy.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSupplier.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSupplierItems)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupSupp)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwSuppliers)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSupplier.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSupplierCode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinProductCost.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinLastCost.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinAverageCost.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinSellBuyUnits.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbBuyUnits.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSellUnits.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpQty)).BeginInit();
            this.grpQty.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkTrackStock.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAutoReOrder.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinReservedQty.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinOnHandQty.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinOnOrderQty.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinReOrderQty.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinLeadTime.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinReOrderLevel.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpPrices)).BeginInit();
            this.grpPrices.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkSoldByWeight.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkOnSpecial.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkNoGST.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAutoAdjustPrice.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinRRPPrice.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinSellPrice.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinPrice4.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinPrice5.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinPrice6.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinDiscountPrice.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinSpecialPrice.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinWebPrice.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xtabProducts)).BeginInit();
            this.xtabProducts.SuspendLayout();
            this.xtabMisc.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grpLocation)).BeginInit();
            this.grpLocation.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.spinLocationRow.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinLocationBin.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLocationBay.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbAltProducts.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbAreas.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpLink)).BeginInit();
            this.grpLink.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.spinLinkQty.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbLinkedProducts.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpStats)).BeginInit();
            this.grpStats.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.spinTotalPurchased.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinAverageSellprice.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastPurchased.Properties.CalendarTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastPurchased.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastSold.Properties.CalendarTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteLastSold.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinTotalSold.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkExtras.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCountDown.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinCountDownNum.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoComments.Properties)).BeginInit();
            this.xtabPOs.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgPurchaseOrders)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsPurchaseOrders)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwPurchaseOrders)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupSupplier)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCourier)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCouriers)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEquipment)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipment)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCustomer)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCustomer)).BeginInit();
            this.xtabSerials.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgSerials)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockSerials)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwSerials)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupSuppliers)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupPOs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupInvoice)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSupplierInvoice)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupProject)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProject)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupLocation)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLocations)).BeginInit();
            this.xtabLocations.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xcbLocations.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdgStockLocations)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockLocations)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwStockLocations)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupLocations)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit4)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit2)).BeginInit();
            this.xtabTransfers.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgTransfers)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTransfers)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwTransfers)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupStockItem)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupFromLocation)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupToLocation)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmpID)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit7)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit6)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit5)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit8)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit9)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit10)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbGroups.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBrand.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtModel.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtStockCode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSize.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbStockType.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barSuppliers)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barLocations)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsMSDS)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsHazardsNOHSC)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.picHazardSymbol.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsStockItems
            // 
            this.bsStockItems.DataSource = typeof(NorlaVio.BusinessEntities.StockItem);
            // 
            // barManager
            // 
            this.barManager.Bars.AddRange(new DevExpress.XtraBars.Bar[] {
            this.bar1});
            this.barManager.DockControls.Add(this.barDockControlTop);
            this.barManager.DockControls.Add(this.barDockControlBottom);
            this.barManager.DockControls.Add(this.barDockControlLeft);
            this.barManager.DockControls.Add(this.barDockControlRight);
            this.barManager.DockControls.Add(this.standaloneBarDockControl);
            this.barManager.DockControls.Add(this.standaloneBarDockControl1);
            this.barManager.Form = this;
            this.barManager.HideBarsWhenMerging = false;
            this.barManager.Items.AddRange(new DevExpress.XtraBars.BarItem[] {
            this.btnNew,
            this.btnEdit,
            this.btnDelete,
            this.btnSave,
            this.btnPrint,
            this.btnClose,
            this.btnCopy,
            this.btnAddSerial,
            this.btnPOrder,
            this.btnRA,
            this.btnStockLabel});
            this.barManager.MaxItemId = 11;
            // 
            // bar1
            // 
            this.bar1.BarName = "Tools";
            this.bar1.DockCol = 0;
            this.bar1.DockRow = 0;
            this.bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
            this.bar1.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.btnNew),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnCopy),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnEdit),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnDelete),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnSave),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnPrint),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnPOrder, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnRA),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnAddSerial),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnStockLabel),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnClose)});
            this.bar1.OptionsBar.UseWholeRow = true;
            this.bar1.Text = "Tools";
            // 
            // btnNew
            // 
            this.btnNew.Caption = "New";
            this.btnNew.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Add;
            this.btnNew.Id = 0;
            this.btnNew.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.N | System.Windows.Forms.Keys.Control));
            this.btnNew.Name = "btnNew";
            this.btnNew.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnAdd_ItemClick);
            // 
            // btnCopy
            // 
            this.btnCopy.Caption = "Copy";
            this.btnCopy.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Copy16;
            this.btnCopy.Id = 6;
            this.btnCopy.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.C | System.Windows.Forms.Keys.Control));
            this.btnCopy.Name = "btnCopy";
            this.btnCopy.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnCopy_ItemClick);
            // 
            // btnEdit
            // 
            this.btnEdit.Caption = "Edit";
            this.btnEdit.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Edit;
            this.btnEdit.Id = 1;
            this.btnEdit.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.E | System.Windows.Forms.Keys.Control));
            this.btnEdit.Name = "btnEdit";
            this.btnEdit.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnEdit_ItemClick);
            // 
            // btnDelete
            // 
            this.btnDelete.Caption = "Delete";
            this.btnDelete.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Delete;
            this.btnDelete.Id = 2;
            this.btnDelete.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.D | System.Windows.Forms.Keys.Control));
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnDelete_ItemClick);
            // 
            // btnSave
            // 
            this.btnSave.Caption = "Save";
            this.btnSave.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Save;
            this.btnSave.Id = 3;
            this.btnSave.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.S | System.Windows.Forms.Keys.Control));
            this.btnSave.Name = "btnSave";
            this.btnSave.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            this.btnSave.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnSave_ItemClick);
            // 
            // btnPrint
            // 
            this.btnPrint.Caption = "Print";
            this.btnPrint.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Print;
            this.btnPrint.Id = 4;
            this.btnPrint.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.P | System.Windows.Forms.Keys.Control));
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnPrint_ItemClick);
            // 
            // btnPOrder
            // 
            this.btnPOrder.Caption = "Raise Order";
            this.btnPOrder.Glyph = global::NorlaVio.UserInterface.Properties.Resources.PurchaseOrder16;
            this.btnPOrder.Id = 8;
            this.btnPOrder.Name = "btnPOrder";
            this.btnPOrder.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnPOrder_ItemClick);
            // 
            // btnRA
            // 
            this.btnRA.Caption = "RA";
            this.btnRA.Id = 9;
            this.btnRA.Name = "btnRA";
            this.btnRA.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnRA_ItemClick);
            // 
            // btnAddSerial
            // 
            this.btnAddSerial.Caption = "AddSerial";
            this.btnAddSerial.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Barcode16;
            this.btnAddSerial.Id = 7;
            this.btnAddSerial.Name = "btnAddSerial";
            toolTipTitleItem1.Text = "Add Serial";
            toolTipItem3.LeftIndent = 6;
            toolTipItem3.Text = "Add a new serialised item to this record.";
            superToolTip1.Items.Add(toolTipTitleItem1);
            superToolTip1.Items.Add(toolTipItem3);
            this.btnAddSerial.SuperTip = superToolTip1;
            this.btnAddSerial.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnAddSerial_ItemClick);
            // 
            // btnStockLabel
            // 
            this.btnStockLabel.Caption = "Label";
            this.btnStockLabel.Id = 10;
            this.btnStockLabel.Name = "btnStockLabel";
            this.btnStockLabel.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnStockLabel_ItemClick);
            // 
            // btnClose
            // 
            this.btnClose.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right;
            this.btnClose.Caption = "Close";
            this.btnClose.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Exit;
            this.btnClose.Id = 10;
            this.btnClose.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.X | System.Windows.Forms.Keys.Control));
            this.btnClose.Name = "btnClose";
            this.btnClose.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnClose_ItemClick);
            // 
            // barDockControlTop
            // 
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
            this.barDockControlTop.Location = new System.Drawing.Point(0, 0);
            this.barDockControlTop.Size = new System.Drawing.Size(984, 40);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControlBottom.Location = new System.Drawing.Point(0, 562);
            this.barDockControlBottom.Size = new System.Drawing.Size(984, 0);
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControlLeft.Location = new System.Drawing.Point(0, 40);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 522);
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            this.barDockControlRight.Location = new System.Drawing.Point(984, 40);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 522);
            // 
            // standaloneBarDockControl
            // 
            this.standaloneBarDockControl.CausesValidation = false;
            this.standaloneBarDockControl.Location = new System.Drawing.Point(3, 19);
            this.standaloneBarDockControl.Name = "standaloneBarDockControl";
            this.standaloneBarDockControl.Size = new System.Drawing.Size(325, 23);
            this.standaloneBarDockControl.Text = "standaloneBarDockControl1";
            // 
            // standaloneBarDockControl1
            // 
            this.standaloneBarDockControl1.CausesValidation = false;
            this.standaloneBarDockControl1.Location = new System.Drawing.Point(279, 19);
            this.standaloneBarDockControl1.Name = "standaloneBarDockControl1";
            this.standaloneBarDockControl1.Size = new System.Drawing.Size(689, 22);
            this.standaloneBarDockControl1.Text = "standaloneBarDockControl1";
            // 
            // spinID
            // 
            this.spinID.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinID.Location = new System.Drawing.Point(104, 47);
            this.spinID.MenuManager = this.barManager;
            this.spinID.Name = "spinID";
            this.spinID.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinID.Properties.DisplayFormat.FormatString = "n0";
            this.spinID.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinID.Properties.EditFormat.FormatString = "n0";
            this.spinID.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinID.Properties.IsFloatValue = false;
            this.spinID.Properties.Mask.EditMask = "n0";
            this.spinID.Properties.ReadOnly = true;
            this.spinID.Size = new System.Drawing.Size(100, 20);
            this.spinID.TabIndex = 0;
            // 
            // txtProductDesc
            // 
            this.txtProductDesc.EditValue = "ProductDesc";
            this.txtProductDesc.Location = new System.Drawing.Point(104, 84);
            this.txtProductDesc.MenuManager = this.barManager;
            this.txtProductDesc.Name = "txtProductDesc";
            this.txtProductDesc.Properties.ReadOnly = true;
            this.txtProductDesc.Size = new System.Drawing.Size(283, 20);
            this.txtProductDesc.TabIndex = 3;
            this.txtProductDesc.Leave += new System.EventHandler(this.txtProductDesc_Leave);
            // 
            // txtPrintDesc
            // 
            this.txtPrintDesc.EditValue = "PrintDesc";
            this.txtPrintDesc.Location = new System.Drawing.Point(536, 86);
            this.txtPrintDesc.MenuManager = this.barManager;
            this.txtPrintDesc.Name = "txtPrintDesc";
            this.txtPrintDesc.Properties.MaxLength = 25;
            this.txtPrintDesc.Properties.ReadOnly = true;
            this.txtPrintDesc.Size = new System.Drawing.Size(232, 20);
            this.txtPrintDesc.TabIndex = 4;
            // 
            // txtBarCode
            // 
            this.txtBarCode.EditValue = "BarCode";
            this.txtBarCode.Location = new System.Drawing.Point(104, 189);
            this.txtBarCode.MenuManager = this.barManager;
            this.txtBarCode.Name = "txtBarCode";
            this.txtBarCode.Properties.ReadOnly = true;
            this.txtBarCode.Size = new System.Drawing.Size(176, 20);
            this.txtBarCode.TabIndex = 8;
            this.txtBarCode.Leave += new System.EventHandler(this.txtBarCode_Leave);
            // 
            // chkActive
            // 
            this.chkActive.Location = new System.Drawing.Point(273, 48);
            this.chkActive.MenuManager = this.barManager;
            this.chkActive.Name = "chkActive";
            this.chkActive.Properties.Caption = "Active";
            this.chkActive.Properties.ReadOnly = true;
            this.chkActive.Size = new System.Drawing.Size(72, 17);
            this.chkActive.TabIndex = 1;
            // 
            // lblID
            // 
            this.lblID.Location = new System.Drawing.Point(40, 51);
            this.lblID.Name = "lblID";
            this.lblID.Size = new System.Drawing.Size(58, 13);
            this.lblID.TabIndex = 1;
            this.lblID.Text = "Product ID: ";
            // 
            // lblProductDesc
            // 
            this.lblProductDesc.Location = new System.Drawing.Point(38, 88);
            this.lblProductDesc.Name = "lblProductDesc";
            this.lblProductDesc.Size = new System.Drawing.Size(60, 13);
            this.lblProductDesc.TabIndex = 2;
            this.lblProductDesc.Text = "Description: ";
            // 
            // lblPrintDesc
            // 
            this.lblPrintDesc.Location = new System.Drawing.Point(446, 90);
            this.lblPrintDesc.Name = "lblPrintDesc";
            this.lblPrintDesc.Size = new System.Drawing.Size(85, 13);
            this.lblPrintDesc.TabIndex = 3;
            this.lblPrintDesc.Text = "Print Description: ";
            // 
            // lblBarCode
            // 
            this.lblBarCode.Location = new System.Drawing.Point(50, 192);
            this.lblBarCode.Name = "lblBarCode";
            this.lblBarCode.Size = new System.Drawing.Size(48, 13);
            this.lblBarCode.TabIndex = 4;
            this.lblBarCode.Text = "BarCode: ";
            // 
            // lblDeptID
            // 
            this.lblDeptID.Location = new System.Drawing.Point(467, 117);
            this.lblDeptID.Name = "lblDeptID";
            this.lblDeptID.Size = new System.Drawing.Size(64, 13);
            this.lblDeptID.TabIndex = 7;
            this.lblDeptID.Text = "Department: ";
            // 
            // lblCategoryID
            // 
            this.lblCategoryID.Location = new System.Drawing.Point(479, 192);
            this.lblCategoryID.Name = "lblCategoryID";
            this.lblCategoryID.Size = new System.Drawing.Size(52, 13);
            this.lblCategoryID.TabIndex = 10;
            this.lblCategoryID.Text = "Category: ";
            // 
            // bsDepartments
            // 
            this.bsDepartments.DataSource = typeof(NorlaVio.BusinessEntities.Department);
            // 
            // bsGroups
            // 
            this.bsGroups.DataSource = typeof(NorlaVio.BusinessEntities.Group);
            // 
            // bsUnits
            // 
            this.bsUnits.DataSource = typeof(NorlaVio.BusinessEntities.Unit);
            // 
            // bsSuppliers
            // 
            this.bsSuppliers.DataSource = typeof(NorlaVio.BusinessEntities.Supplier);
            // 
            // bsBarcodes
            // 
            this.bsBarcodes.DataSource = typeof(NorlaVio.BusinessEntities.Barcode);
            // 
            // bsProductCategories
            // 
            this.bsProductCategories.DataSource = typeof(NorlaVio.BusinessEntities.ProductCategory);
            // 
            // bsLinkedProducts
            // 
            this.bsLinkedProducts.DataSource = typeof(NorlaVio.BusinessEntities.Product);
            // 
            // bsAreas
            // 
            this.bsAreas.DataSource = typeof(NorlaVio.BusinessEntities.Area);
            // 
            // picProductImage
            // 
            this.picProductImage.Location = new System.Drawing.Point(783, 51);
            this.picProductImage.MenuManager = this.barManager;
            this.picProductImage.Name = "picProductImage";
            this.picProductImage.Properties.InitialImage = global::NorlaVio.UserInterface.Properties.Resources.Add;
            this.picProductImage.Properties.NullText = " ";
            this.picProductImage.Properties.PictureStoreMode = DevExpress.XtraEditors.Controls.PictureStoreMode.ByteArray;
            this.picProductImage.Properties.ReadOnly = true;
            this.picProductImage.Size = new System.Drawing.Size(196, 161);
            this.picProductImage.TabIndex = 13;
            this.picProductImage.ToolTip = "Right click for options. (JPG & PNG images give best results)";
            // 
            // lblProductImage
            // 
            this.lblProductImage.Location = new System.Drawing.Point(701, 51);
            this.lblProductImage.Name = "lblProductImage";
            this.lblProductImage.Size = new System.Drawing.Size(77, 13);
            this.lblProductImage.TabIndex = 73;
            this.lblProductImage.Text = "Product Image: ";
            // 
            // xcbDepartments
            // 
            this.xcbDepartments.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbDepartments.Location = new System.Drawing.Point(536, 111);
            this.xcbDepartments.MenuManager = this.barManager;
            this.xcbDepartments.Name = "xcbDepartments";
            this.xcbDepartments.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbDepartments.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Name", "Name", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbDepartments.Properties.DataSource = this.bsDepartments;
            this.xcbDepartments.Properties.DisplayMember = "Name";
            this.xcbDepartments.Properties.DropDownRows = 10;
            this.xcbDepartments.Properties.NullText = "";
            this.xcbDepartments.Properties.PopupWidth = 150;
            this.xcbDepartments.Properties.ReadOnly = true;
            this.xcbDepartments.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbDepartments.Properties.ValueMember = "ID";
            this.xcbDepartments.Size = new System.Drawing.Size(232, 20);
            this.xcbDepartments.TabIndex = 9;
            // 
            // xcbCategories
            // 
            this.xcbCategories.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbCategories.Location = new System.Drawing.Point(536, 189);
            this.xcbCategories.MenuManager = this.barManager;
            this.xcbCategories.Name = "xcbCategories";
            this.xcbCategories.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbCategories.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Name", "Name", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbCategories.Properties.DataSource = this.bsProductCategories;
            this.xcbCategories.Properties.DisplayMember = "Description";
            this.xcbCategories.Properties.DropDownRows = 10;
            this.xcbCategories.Properties.NullText = "";
            this.xcbCategories.Properties.PopupWidth = 250;
            this.xcbCategories.Properties.ReadOnly = true;
            this.xcbCategories.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbCategories.Properties.ValueMember = "ID";
            this.xcbCategories.Size = new System.Drawing.Size(232, 20);
            InitializeComponentPart2();
            InitializeComponentPart3();
            InitializeComponentPart4();
            InitializeComponentPart5();
        }
    }
}
