/*
 * Form for viewing, creating and editing one stock item together with its stock locations,
 * transfers, serials, supplier items and purchase orders. The constructor only records the item
 * id, with zero meaning a new item. On load, RefreshData fetches the item, its child lists and
 * every lookup table from the business layer and attaches them to the binding sources, and only
 * after that is BindDataToControls called. The Load handler then shows or hides toolbar buttons by
 * the current employee's permissions, calls LockControls(false) for a blank item or writes an
 * audit entry for an existing one, and shows the locations tab only when multiple stock locations
 * are enabled.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.UserInterface
{
    public partial class CRUDStockItem : DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// Id passed to the constructor, where zero requests a new item. RefreshData uses it
        /// directly for the item lookup, the stock location lookup and the purchase order line
        /// lookup, while the other child lists are filtered by the loaded item's ID.
        /// </summary>
        int intID;
        /// <summary>
        /// boolNew is set only by the constructor, and only when the id is zero. RefreshData uses
        /// it to choose between loading the record a second time and creating an empty one.
        /// </summary>
        bool boolNew, boolCopy, stockMoved;

        /// <summary>
        /// Second instance of the item, separate from the StockItem property. For an existing
        /// record it is loaded again by id and becomes the data source of bsStockItems, so bound
        /// editors change this object rather than StockItem. For a new record it is only a blank
        /// instance.
        /// </summary>
        StockItem stock;
        Supplier Supplier;
        /// <summary>
        /// Every stock item, fetched without a filter and bound to bsLinkedProducts.
        /// </summary>
        List<StockItem> linkedStockItems;
        List<StockItem> stockItems;
        /// <summary>
        /// These lookup lists are each read in full in RefreshData and handed to the binding source
        /// of matching name.
        /// </summary>
        List<ProductCategory> categories;
        List<Barcode> barCodes;
        List<Supplier> suppliers;
        List<Department> departments;
        List<Group> groups;
        List<Area> areas;
        List<Unit> units;
        List<StockItemType> stockTypes;
        List<Customer> customers;
        List<Equipment> equipment;
        List<Courier> couriers;
        private StockItem _stockItem;
        /// <summary>
        /// The getter creates an empty StockItem on first read if none has been assigned. Because
        /// of this, CRUDStockItem_Load can read StockItem.ID and StockItem.AlternativeItem without
        /// a null check, even if FindByID returned null.
        /// </summary>
        public StockItem StockItem
        {
            get
            {
                if (_stockItem == null)
                {
                    _stockItem = new StockItem();
                }
                return _stockItem;
            }
            // Assigning null is allowed; the next read then replaces it with a fresh empty item.
            set { _stockItem = value; }
        }
        /// <summary>
        /// Serials filtered by StockItem.ID in RefreshData and bound to bsStockSerials.
        /// </summary>
        List<StockSerial> stockSerials;
        /// <summary>
        /// Supplier links filtered by StockItem.ID and bound to bsSupplierItems.
        /// </summary>
        List<SupplierItem> supplierItems;
        /// <summary>
        /// Created with the field rather than in RefreshData, which only appends to it. One entry
        /// is added for each purchase order line that references this item.
        /// </summary>
        List<PurchaseOrder> purchaseOrders = new List<PurchaseOrder>();
        List<SupplierInvoice> supInvoices;
        List<Project> projs;
        List<Location> locations;
        /// <summary>
        /// Filtered by the constructor id rather than by StockItem.ID, then bound to
        /// bsStockLocations.
        /// </summary>
        List<StockLocation> stockLocations;
        List<StockTransfer> stockTransfers;
        List<Employee> employees;
        List<HazardsNOHSC> hazards;
        /// <summary>
        /// The whole register, bound to bsMSDS.
        /// </summary>
        List<MSDSRegister> msds;
        /// <summary>
        /// Only the register entries whose StockID equals StockItem.ID.
        /// </summary>
        List<MSDSRegister> msdsStocks;

        /// <summary>
        /// Designer container for the form's components.
        /// </summary>
        private System.ComponentModel.IContainer components;
        /// <summary>
        /// Points at StockItem for a new item and at the separately loaded stock object for an
        /// existing one.
        /// </summary>
        private System.Windows.Forms.BindingSource bsStockItems;
        private DevExpress.XtraBars.BarManager barManager;
        private DevExpress.XtraBars.Bar bar1;
        /// <summary>
        /// Shown only when the employee has the add permission.
        /// </summary>
        private DevExpress.XtraBars.BarButtonItem btnNew;
        /// <summary>
        /// Shown on the same add permission as btnNew, so the two buttons appear and disappear
        /// together.
        /// </summary>
        private DevExpress.XtraBars.BarButtonItem btnEdit;
        /// <summary>
        /// Shown only when the employee has the delete permission.
        /// </summary>
        private DevExpress.XtraBars.BarButtonItem btnDelete;
        private DevExpress.XtraBars.BarButtonItem btnSave;
        private DevExpress.XtraBars.BarButtonItem btnPrint;
        private DevExpress.XtraBars.BarButtonItem btnClose;
        private DevExpress.XtraBars.BarDockControl barDockControlTop;
        private DevExpress.XtraBars.BarDockControl barDockControlBottom;
        private DevExpress.XtraBars.BarDockControl barDockControlLeft;
        private DevExpress.XtraBars.BarDockControl barDockControlRight;
        private DevExpress.XtraEditors.SpinEdit spinID;
        private DevExpress.XtraEditors.TextEdit txtPrintDesc;
        private DevExpress.XtraEditors.TextEdit txtBarCode;
        private DevExpress.XtraEditors.CheckEdit chkActive;
        private DevExpress.XtraEditors.LabelControl lblID;
        private DevExpress.XtraEditors.LabelControl lblProductDesc;
        private DevExpress.XtraEditors.LabelControl lblPrintDesc;
        private DevExpress.XtraEditors.LabelControl lblBarCode;
        private DevExpress.XtraEditors.LabelControl lblDeptID;
        private DevExpress.XtraEditors.LabelControl lblCategoryID;
        private System.Windows.Forms.BindingSource bsDepartments;
        private System.Windows.Forms.BindingSource bsGroups;
        private System.Windows.Forms.BindingSource bsUnits;
        private System.Windows.Forms.BindingSource bsSuppliers;
        private System.Windows.Forms.BindingSource bsBarcodes;
        private System.Windows.Forms.BindingSource bsProductCategories;
        private System.Windows.Forms.BindingSource bsLinkedProducts;
        private System.Windows.Forms.BindingSource bsAreas;
        private DevExpress.XtraEditors.PictureEdit picProductImage;
        private DevExpress.XtraEditors.LabelControl lblProductImage;
        private DevExpress.XtraTab.XtraTabControl xtabProducts;
        private DevExpress.XtraTab.XtraTabPage xtabPrices;
        private DevExpress.XtraTab.XtraTabPage xtabWeb;
        private DevExpress.XtraEditors.LabelControl lblFullDesc;
        private DevExpress.XtraEditors.CheckEdit chkDisplayOnWeb;
        private DevExpress.XtraEditors.SpinEdit spinWebID;
        private DevExpress.XtraEditors.LabelControl lblWebID;
        private DevExpress.XtraEditors.CheckEdit chkUpdateToWeb;
        private DevExpress.XtraEditors.MemoEdit memoFullDesc;
        private DevExpress.XtraEditors.LookUpEdit xcbDepartments;
        private DevExpress.XtraEditors.LookUpEdit xcbCategories;
        private DevExpress.XtraEditors.GroupControl grpBuy;
        private DevExpress.XtraEditors.TextEdit txtSupplierCode;
        private DevExpress.XtraEditors.LabelControl lblSupplierCode;
        private DevExpress.XtraEditors.SpinEdit spinProductCost;
        private DevExpress.XtraEditors.LabelControl lblProductCost;
        private DevExpress.XtraEditors.SpinEdit spinLastCost;
        private DevExpress.XtraEditors.LabelControl lblLastCost;
        private DevExpress.XtraEditors.SpinEdit spinAverageCost;
        private DevExpress.XtraEditors.LabelControl lblAverageCost;
        private DevExpress.XtraEditors.LabelControl lblSellUnit;
        private DevExpress.XtraEditors.LabelControl lblBuyUnit;
        private DevExpress.XtraEditors.SpinEdit spinSellBuyUnits;
        private DevExpress.XtraEditors.LabelControl lblSellBuyUnits;
        private DevExpress.XtraEditors.LookUpEdit xcbBuyUnits;
        private DevExpress.XtraEditors.LookUpEdit xcbSellUnits;
        private DevExpress.XtraEditors.GroupControl grpQty;
        private DevExpress.XtraEditors.CheckEdit chkTrackStock;
        private DevExpress.XtraEditors.CheckEdit chkAutoReOrder;
        private DevExpress.XtraEditors.SpinEdit spinOnHandQty;
        private DevExpress.XtraEditors.LabelControl lblOnHandQty;
        private DevExpress.XtraEditors.SpinEdit spinOnOrderQty;
        private DevExpress.XtraEditors.LabelControl lblOnOrderQty;
        private DevExpress.XtraEditors.SpinEdit spinReOrderQty;
        private DevExpress.XtraEditors.LabelControl lblReOrderQty;
        private DevExpress.XtraEditors.SpinEdit spinReOrderLevel;
        private DevExpress.XtraEditors.LabelControl lblReOrderLevel;
        private DevExpress.XtraEditors.GroupControl grpPrices;
        private DevExpress.XtraEditors.CheckEdit chkSoldByWeight;
        private DevExpress.XtraEditors.CheckEdit chkOnSpecial;
        /// <summary>
        /// Cleared on load whenever the item has ID zero.
        /// </summary>
        private DevExpress.XtraEditors.CheckEdit chkNoGST;
        private DevExpress.XtraEditors.CheckEdit chkAutoAdjustPrice;
        private DevExpress.XtraEditors.SpinEdit spinRRPPrice;
        private DevExpress.XtraEditors.LabelControl lblRRPPrice;
        private DevExpress.XtraEditors.SpinEdit spinSellPrice;
        private DevExpress.XtraEditors.LabelControl lblSellPrice;
        private DevExpress.XtraEditors.SpinEdit spinPrice4;
        private DevExpress.XtraEditors.LabelControl lblPrice4;
        private DevExpress.XtraEditors.SpinEdit spinPrice5;
        private DevExpress.XtraEditors.LabelControl lblPrice5;
        private DevExpress.XtraEditors.SpinEdit spinPrice6;
        private DevExpress.XtraEditors.LabelControl lblPrice6;
        private DevExpress.XtraEditors.SpinEdit spinDiscountPrice;
        private DevExpress.XtraEditors.LabelControl lblDiscountPrice;
        private DevExpress.XtraEditors.SpinEdit spinSpecialPrice;
        private DevExpress.XtraEditors.LabelControl lblSpecialPrice;
        private DevExpress.XtraEditors.SpinEdit spinWebPrice;
        private DevExpress.XtraEditors.LabelControl lblWebPrice;
        private DevExpress.XtraEditors.LookUpEdit xcbWebCategory;
        private DevExpress.XtraEditors.SpinEdit spinWebSitePrice;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        private DevExpress.XtraTab.XtraTabPage xtabMisc;
        private DevExpress.XtraEditors.GroupControl grpStats;
        private DevExpress.XtraEditors.SpinEdit spinTotalPurchased;
        private DevExpress.XtraEditors.LabelControl lblTotalPurchased;
        private DevExpress.XtraEditors.SpinEdit spinAverageSellprice;
        private DevExpress.XtraEditors.LabelControl lblAverageSellprice;
        private DevExpress.XtraEditors.DateEdit dteLastPurchased;
        private DevExpress.XtraEditors.LabelControl lblLastPurchased;
        private DevExpress.XtraEditors.DateEdit dteLastSold;
        private DevExpress.XtraEditors.LabelControl lblLastSold;
        private DevExpress.XtraEditors.SpinEdit spinTotalSold;
        private DevExpress.XtraEditors.LabelControl lblTotalSold;
        private DevExpress.XtraEditors.CheckEdit chkExtras;
        private DevExpress.XtraEditors.CheckEdit chkCountDown;
        private DevExpress.XtraEditors.SpinEdit spinCountDownNum;
        private DevExpress.XtraEditors.LabelControl lblCountDownNum;
        private DevExpress.XtraEditors.LabelControl lblComments;
        private DevExpress.XtraEditors.MemoEdit memoComments;
        private DevExpress.XtraEditors.LabelControl labelControl3;
        private DevExpress.XtraEditors.LookUpEdit xcbGroups;
        private DevExpress.XtraEditors.TextEdit txtModel;
        private DevExpress.XtraEditors.TextEdit txtBrand;
        private DevExpress.XtraEditors.LabelControl lblModel;
        private DevExpress.XtraEditors.LabelControl lblBrand;
        private DevExpress.XtraEditors.LabelControl lblStockCode;
        private DevExpress.XtraEditors.TextEdit txtStockCode;
        private DevExpress.XtraEditors.TextEdit txtSize;
        private DevExpress.XtraEditors.LabelControl lblSize;
        private DevExpress.XtraEditors.LabelControl lblAutoAdjustPrice;
        private DevExpress.XtraEditors.SpinEdit spinAdjustPrice;
        private DevExpress.XtraEditors.GroupControl grpLink;
        private DevExpress.XtraEditors.LabelControl lblLinkedProductID;
        private DevExpress.XtraEditors.SpinEdit spinLinkQty;
        private DevExpress.XtraEditors.LabelControl lblLinkQty;
        private DevExpress.XtraEditors.LookUpEdit xcbLinkedProducts;
        private DevExpress.XtraEditors.LabelControl lblGroupID;
        private DevExpress.XtraEditors.LookUpEdit xcbAreas;
        private DevExpress.XtraEditors.LabelControl labelControl4;
        private DevExpress.XtraEditors.LookUpEdit xcbStockType;
        private System.Windows.Forms.BindingSource bsStockTypes;
        private DevExpress.XtraTab.XtraTabPage xtabPOs;
        private DevExpress.XtraGrid.GridControl xdgPurchaseOrders;
        /// <summary>
        /// Receives the purchase orders collected from this item's order lines in RefreshData.
        /// </summary>
        private System.Windows.Forms.BindingSource bsPurchaseOrders;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwPurchaseOrders;
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn colOrderDate;
        private DevExpress.XtraGrid.Columns.GridColumn colOrderTotal;
        private DevExpress.XtraGrid.Columns.GridColumn colOrderGST;
        private DevExpress.XtraGrid.Columns.GridColumn colDeliveryDate;
        private DevExpress.XtraGrid.Columns.GridColumn colSupplierID;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupSupplier;
        private DevExpress.XtraGrid.Columns.GridColumn colPaymentTerms;
        private DevExpress.XtraGrid.Columns.GridColumn colFreightCost;
        private DevExpress.XtraGrid.Columns.GridColumn colFreightBy;
        private DevExpress.XtraGrid.Columns.GridColumn colPOCompleted;
        private DevExpress.XtraGrid.Columns.GridColumn colEquipmentID;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEquipment;
        private System.Windows.Forms.BindingSource bsEquipment;
        private DevExpress.XtraGrid.Columns.GridColumn colCustomerID;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCustomer;
        private System.Windows.Forms.BindingSource bsCustomer;
        private DevExpress.XtraGrid.Columns.GridColumn colApproved;
        private DevExpress.XtraGrid.Columns.GridColumn colApprovedBy;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCourier;
        private System.Windows.Forms.BindingSource bsCouriers;
        private DevExpress.XtraBars.BarButtonItem btnCopy;
        private DevExpress.XtraEditors.LabelControl labelControl5;
        private DevExpress.XtraEditors.SpinEdit spinAdjustPercentage;
        private System.Windows.Forms.BindingSource bsStockSerials;
        private DevExpress.XtraTab.XtraTabPage xtabSerials;
        private DevExpress.XtraGrid.GridControl xdgSerials;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwSerials;
        private DevExpress.XtraGrid.Columns.GridColumn colID1;
        private DevExpress.XtraGrid.Columns.GridColumn colStockItemID;
        private DevExpress.XtraGrid.Columns.GridColumn colPurchaseOrderID;
        private DevExpress.XtraGrid.Columns.GridColumn colCondition;
        private DevExpress.XtraGrid.Columns.GridColumn colAmountUsed;
        private DevExpress.XtraGrid.Columns.GridColumn colSerialNumber;
        private DevExpress.XtraGrid.Columns.GridColumn colBatchNumber;
        private DevExpress.XtraGrid.Columns.GridColumn colType;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupTypes;
        private DevExpress.XtraEditors.SimpleButton btnSupplier;
        private DevExpress.XtraBars.BarButtonItem btnAddSerial;
        private DevExpress.XtraEditors.GridLookUpEdit xcbSupplier;
        private System.Windows.Forms.BindingSource bsSupplierItems;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupSupp;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwSuppliers;
        private DevExpress.XtraGrid.Columns.GridColumn colID2;
        private DevExpress.XtraGrid.Columns.GridColumn colSupplierID1;
        private DevExpress.XtraGrid.Columns.GridColumn colStockItemID1;
        private DevExpress.XtraGrid.Columns.GridColumn colSupplierStockCode;
        private DevExpress.XtraBars.StandaloneBarDockControl standaloneBarDockControl;
        private DevExpress.XtraBars.BarDockControl barDockControl3;
        private DevExpress.XtraBars.BarDockControl barDockControl4;
        private DevExpress.XtraBars.BarDockControl barDockControl2;
        private DevExpress.XtraBars.BarDockControl barDockControl1;
        private DevExpress.XtraBars.BarManager barSuppliers;
        private DevExpress.XtraBars.Bar bar3;
        private DevExpress.XtraBars.BarButtonItem btnAddSupplier;
        private DevExpress.XtraBars.Bar bar2;
        private DevExpress.XtraEditors.TextEdit txtSupplier;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupPOs;
        private DevExpress.XtraGrid.Columns.GridColumn colPONUm;
        private DevExpress.XtraGrid.Columns.GridColumn colSupplier;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupSuppliers;
        private DevExpress.XtraBars.BarButtonItem btnBrowseSuppliers;
        private DevExpress.XtraBars.BarButtonItem btnPOrder;
        private DevExpress.XtraGrid.Columns.GridColumn colInvoice;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupInvoice;
        private System.Windows.Forms.BindingSource bsSupplierInvoices;
        private DevExpress.XtraGrid.Columns.GridColumn colProject;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupProject;
        private System.Windows.Forms.BindingSource bsProjects;
        private DevExpress.XtraGrid.Columns.GridColumn colLocation;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupLocation;
        private System.Windows.Forms.BindingSource bsLocation;
        private System.Windows.Forms.BindingSource bsSupplierInvoice;
        private System.Windows.Forms.BindingSource bsProject;
        private System.Windows.Forms.BindingSource bsLocations;
        /// <summary>
        /// Made visible only when GlobalVars.gboolMultiStockLocations is set.
        /// </summary>
        private DevExpress.XtraTab.XtraTabPage xtabLocations;
        private DevExpress.XtraEditors.LabelControl labelControl9;
        private DevExpress.XtraEditors.LookUpEdit xcbLocations;
        private DevExpress.XtraGrid.GridControl xdgStockLocations;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwStockLocations;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit1;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit2;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit3;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit4;
        /// <summary>
        /// Receives the stock location rows found by the constructor id.
        /// </summary>
        private System.Windows.Forms.BindingSource bsStockLocations;
        private DevExpress.XtraGrid.Columns.GridColumn colID3;
        private DevExpress.XtraGrid.Columns.GridColumn colLocationID;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupLocations;
        private DevExpress.XtraGrid.Columns.GridColumn colQty;
        private DevExpress.XtraBars.BarDockControl barDockControl5;
        private DevExpress.XtraBars.BarDockControl barDockControl6;
        private DevExpress.XtraBars.BarDockControl barDockControl7;
        private DevExpress.XtraBars.BarDockControl barDockControl8;
        private DevExpress.XtraBars.BarManager barLocations;
        private DevExpress.XtraBars.Bar bar4;
        private DevExpress.XtraBars.BarButtonItem btnTransferStock;
        private DevExpress.XtraTab.XtraTabPage xtabTransfers;
        private DevExpress.XtraGrid.GridControl xdgTransfers;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwTransfers;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit5;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit6;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit7;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit8;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit9;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit repositoryItemLookUpEdit10;
        /// <summary>
        /// Receives the transfers found by the loaded item's ID.
        /// </summary>
        private System.Windows.Forms.BindingSource bsTransfers;
        private DevExpress.XtraGrid.Columns.GridColumn colID4;
        private DevExpress.XtraGrid.Columns.GridColumn colActivityDate;
        private DevExpress.XtraGrid.Columns.GridColumn colStockItemID2;
        private DevExpress.XtraGrid.Columns.GridColumn colQtyTransferred;
        private DevExpress.XtraGrid.Columns.GridColumn colFromLocation;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupFromLocation;
        private DevExpress.XtraGrid.Columns.GridColumn colToLocation;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupToLocation;
        private DevExpress.XtraGrid.Columns.GridColumn colEmpID;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEmpID;
        private System.Windows.Forms.BindingSource bsEmployees;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupStockItem;
        /// <summary>
        /// Receives the input focus on load when the item has ID zero.
        /// </summary>
        public DevExpress.XtraEditors.TextEdit txtProductDesc;
        private DevExpress.XtraEditors.LabelControl labelControl10;
        private DevExpress.XtraEditors.LookUpEdit xcbAltProducts;
        /// <summary>
        /// Made visible on load when the item has an alternative item. The load code never hides
        /// it, so otherwise it keeps its designer setting.
        /// </summary>
        private DevExpress.XtraEditors.SimpleButton btnAltItem;
        private DevExpress.XtraEditors.DateEdit dteUseBy;
        private DevExpress.XtraEditors.LabelControl labelControl11;
        private System.Windows.Forms.BindingSource bsMSDS;
        private System.Windows.Forms.BindingSource bsHazardsNOHSC;
        private DevExpress.XtraEditors.SimpleButton btnAddMSDS;
        private DevExpress.XtraEditors.LabelControl lblTotalValue;
        private DevExpress.XtraEditors.PictureEdit picHazardSymbol;
        private DevExpress.XtraBars.StandaloneBarDockControl standaloneBarDockControl1;
        private DevExpress.XtraEditors.GroupControl grpLocation;
        private DevExpress.XtraEditors.SpinEdit spinLocationRow;
        private DevExpress.XtraEditors.LabelControl labelControl6;
        private DevExpress.XtraEditors.SpinEdit spinLocationBin;
        private DevExpress.XtraEditors.LabelControl labelControl7;
        private DevExpress.XtraEditors.TextEdit txtLocationBay;
        private DevExpress.XtraEditors.LabelControl labelControl8;
        private DevExpress.XtraBars.BarButtonItem btnRA;
        private DevExpress.XtraBars.BarButtonItem btnStockLabel;
        private DevExpress.XtraEditors.SpinEdit spinReservedQty;
        private DevExpress.XtraEditors.LabelControl labelControl12;
        private DevExpress.XtraEditors.SpinEdit spinLeadTime;
        private DevExpress.XtraEditors.LabelControl labelControl13;

        /// <summary>
        /// Stores the id and flags a new record. No data is read until CRUDStockItem_Load runs
        /// RefreshData.
        /// </summary>
        public CRUDStockItem(int id)
        {
            // Creates the controls and binding sources that RefreshData and the Load handler later
            // assign to, so it has to come first.
            InitializeComponent();

            this.intID = id;

            // Only zero marks a new record. Any other value, including a negative one, is treated
            // as an existing id.
            if (this.intID == 0)
            {
                this.boolNew = true;
            }
        }

        private void CRUDStockItem_Load(object sender, EventArgs e)
        {
            // RefreshData must come first because it assigns StockItem and every binding source
            // that BindDataToControls and the checks below read.
            this.RefreshData();
            this.BindDataToControls();

            /*
            * check access rights for records
            */
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.CanAdd))
            {
                this.btnNew.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
            }
            else
            {
                this.btnNew.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            }

            // Visibility of the edit button follows the add permission as well.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.CanAdd))
            {
                btnEdit.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
            }
            else
            {
                btnEdit.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            }

            // Delete is gated separately on its own permission.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.CanDelete))
            {
                btnDelete.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
            }
            else
            {
                btnDelete.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            }

            // ID zero means a blank item, either because the form was opened with id 0 or because
            // the item read back has that ID. In that case LockControls(false) is called straight
            // away, GST is unchecked and focus goes to the description. Opening a blank item
            // writes no audit entry.
            if (this.StockItem.ID == 0)
            {
                this.LockControls(false);
                chkNoGST.Checked = false;
                this.txtProductDesc.Focus();
            }
            else
            {
                // Only existing items are audited on open, and the entry uses the stock code,
                // while the edit entry uses the numeric ID.
                Utils.UpdateAudit("Open CRUD Stock Item: " + this.StockItem.StockCode);
            }

            // The locations tab is hidden or shown purely from the global setting, whatever the
            // item's own location data holds.
            if (GlobalVars.gboolMultiStockLocations)
            {
                this.xtabLocations.PageVisible = true;
            }
            else
            {
                this.xtabLocations.PageVisible = false;
            }

            // Any AlternativeItem above zero counts as having an alternative, so zero or a
            // negative value leaves the button as designed.
            if (StockItem.AlternativeItem > 0)
            {
                this.btnAltItem.Visible = true;
            }
        }

        private void RefreshData()
        {
            /*
            * get lists from data classes
            */
            this.StockItem = StockItems.FindByID(intID);
            this.bsStockItems.DataSource = this.StockItem;

            // For an existing item the record is fetched a second time into stock, and
            // bsStockItems is rebound to it, replacing the StockItem binding. For a new item
            // bsStockItems stays on StockItem, and stock is just a blank instance.
            if (!boolNew)
            {
                this.stock = StockItems.FindByID(this.intID);
                this.bsStockItems.DataSource = stock;
            }
            else
            {
                stock = new StockItem();
            }

            // Locations are filtered by the constructor id, while MSDS, serial and supplier lists
            // use StockItem.ID and transfers use stock.ID.
            stockLocations = StockLocations.FindBy(StockLocationFields.StockItemID, this.intID);

            // Transfers are matched on the numeric id, the same key that the other child lists
            // use.
            stockTransfers = StockTransfers.FindBy(StockTransferFields.StockItemID, stock.ID);

            // msdsStocks is filled here but is not bound to any binding source in this method.
            msdsStocks = MSDSRegisters.FindBy(MSDSRegisterFields.StockID, StockItem.ID);

            stockSerials = StockSerials.FindBy(StockSerialFields.StockItemID, this.StockItem.ID);

            supplierItems = SupplierItems.FindBy(SupplierItemFields.StockItemID, this.StockItem.ID);
            // From here each lookup table is read in full with no filter, one business layer call
            // per table, so the cost of opening the form does not depend on the item.
            linkedStockItems = StockItems.Find();
            barCodes = Barcodes.Find();
            suppliers = Suppliers.Find();
            categories = ProductCategorys.Find();
            departments = Departments.Find();
            groups = Groups.Find();
            areas = Areas.Find();
            units = Units.Find();
            stockTypes = StockItemTypes.Find();
            customers = Customers.Find();
            equipment = Equipments.Find();
            couriers = Couriers.Find();
            supInvoices = SupplierInvoices.Find();
            projs = Projects.Find();
            locations = Locations.Find();
            employees = Employees.Find();
            hazards = HazardsNOHSCs.Find();
            msds = MSDSRegisters.Find();

            // Purchase orders are reached through their lines. Each line whose ProductID equals
            // the constructor id causes one FindByID call and one Add. For example, an order with
            // two lines for this item appears twice in purchaseOrders. The list is appended to
            // without being cleared first.
            List<PurchaseOrderItem> stockPurchases = PurchaseOrderItems.FindBy(PurchaseOrderItemFields.ProductID, this.intID);
            PurchaseOrder po;
            foreach (PurchaseOrderItem item in stockPurchases)
            {
                po = PurchaseOrders.FindByID(item.PurchaseOrderID);
                this.purchaseOrders.Add(po);
            }

            // Binding happens only after every list has been fetched, so each binding source
            // receives a complete list in one assignment.
            this.bsBarcodes.DataSource = barCodes;
            this.bsLinkedProducts.DataSource = linkedStockItems;

            this.bsStockSerials.DataSource = stockSerials;
            this.bsSupplierItems.DataSource = supplierItems;

            this.bsSuppliers.DataSource = suppliers;
            this.bsProductCategories.DataSource = categories;
            this.bsDepartments.DataSource = departments;
            this.bsGroups.DataSource = groups;
            this.bsAreas.DataSource = areas;
            this.bsUnits.DataSource = units;
            this.bsStockTypes.DataSource = stockTypes;
            this.bsCustomer.DataSource = customers;
            this.bsEquipment.DataSource = equipment;

            // The purchase order grid gets the list built in the loop above, duplicates included.
            this.bsPurchaseOrders.DataSource = purchaseOrders;

            this.bsCouriers.DataSource = couriers;
            this.bsSupplierInvoice.DataSource = supInvoices;
            this.bsProject.DataSource = projs;
            this.bsLocations.DataSource = locations;
            // Child lists are bound here alongside the lookup tables they display against.
            this.bsStockLocations.DataSource = stockLocations;
            this.bsTransfers.DataSource = stockTransfers;
            this.bsEmployees.DataSource = employees;
            this.bsHazardsNOHSC.DataSource = hazards;
            // bsMSDS receives the full register rather than the msdsStocks subset.
            this.bsMSDS.DataSource = msds;
        }

        /// <summary>
        /// Opens a separate, non-modal form with id 0 for a blank item. This form and its record
        /// stay as they are, and the two forms load their data independently.
        /// </summary>
        private void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            CRUDStockItem c = new CRUDStockItem(0);
            c.Show();
        }

        /// <summary>
        /// Calls LockControls(false) on the current record. The audit entry logs the item's numeric
        /// ID with the current user id, unlike the open entry in CRUDStockItem_Load, which logs the
        /// stock code without a user id.
        /// </summary>
        private void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            LockControls(false);
            Utils.UpdateAudit("Edit Product: " + this.StockItem.ID, GlobalVars.gintUserID);
        }
    }
}
