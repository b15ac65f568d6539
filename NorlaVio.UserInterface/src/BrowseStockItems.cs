/*
 * Shows every stock item in a grid and, depending on which constructor opened the form, either
 * edits the double-clicked item or adds it to the calling form's template, job, task, quote or
 * store transfer. Each constructor stores one calling form and sets the mode flags, and
 * gvw_DoubleClick later reads those flags to route the focused row to AddToTemplate, AddToJob,
 * AddToStockStore, AddToQuote or the item editor. The quantity for those additions comes from the
 * toolbar spin editor, held in transferQty. On load the form restores a saved grid layout, loads
 * the item and lookup lists through RefreshData, and then scans those items for low stock to
 * enable the Alert button. RefreshData must run before CheckAlerts, which walks StockItems.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.IO;
using System.Text;
using System.Windows.Forms;
using DevExpress.Utils.Menu;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraReports.UI;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.Presentation.PE;
using NorlaVio.Presentation.PL;


namespace NorlaVio.UserInterface
{

    public partial class BrowseStockItems : XtraForm
    {
        #region Form Level variables

        /// <summary>
        /// ID of the row last read for delete or edit; it is set from the focused row just before
        /// it is used.
        /// </summary>
        private int intID = 0;

        //transfer stock
        private int fromStoreID = 0;
        /// <summary>
        /// Store IDs for transfer mode, set only by the BulkTransfer constructor; a positive
        /// fromStoreID makes RefreshData list only that store's items.
        /// </summary>
        private int toStoreID = 0;
        /// <summary>
        /// Quantity typed in the toolbar spin editor. Job, task, transfer and quote additions
        /// happen only while it is above zero.
        /// </summary>
        private decimal transferQty = 0.0m;

        /// <summary>
        /// Keeps the last positive quote ID seen from the calling quote, so later additions go to
        /// the same quote.
        /// </summary>
        private int quoteID = 0 ;

        //products already added in the current linked chain
        private readonly HashSet<int> linkedVisited = new HashSet<int>();

        //calling form - CRUDEquipmentService -> no return info required
        private readonly CRUDEquipmentService callingForm;

        /// <summary>
        /// Each of these caller fields is set by its own constructor, so at most one of them is
        /// non-null for a given form.
        /// </summary>
        private readonly CRUDEquipmentServiceTemplate callingTemplate;

        private readonly CRUDEquipment callingEquipment;

        private readonly BulkTransfer callingTransfer;

        //calling form -job  
        private bool isTemplate = false;
        private bool isJob = false;
        private bool isTask=false;
        private bool isTransfer = false;
        private bool isQuote = false;

        //multiple inheritance limitations requires multiple calls with separate overloads
        private readonly BaseJob ocallingBaseJob;

        /// <summary>
        /// One field per job form type. AddToJob checks every one of them, and only the one its
        /// constructor set is non-null.
        /// </summary>
        private readonly CRUD1Job ocallingJob;

        private readonly CRUD2Job ocallingJob2;

        private readonly CRUD3Job ocallingJob3;

        private readonly CRUD4Job ocallingJob4;

        private readonly CRUDTask ocallingTask;

        private readonly CRUDQuote ocallingQuote;

        //layouts
        public string layoutFile;

        //objects
        private List<StockItem> StockItems;

        /// <summary>
        /// The row focused at the last double-click. AddToStockStore reads its ID and StockCode.
        /// </summary>
        private StockItem sItem;

        //alert
        private List<StockItem> ItemsToBeOrdered = new List<StockItem>();

        //lookup tables
        private List<Supplier> suppliers;
        /// <summary>
        /// Lookup lists that RefreshData reloads and binds to the grid's lookup editors, which turn
        /// the ID columns into names.
        /// </summary>
        private List<ProductCategory> categories;
        private List<Layout> layouts;
        private List<Department> departments;
        private List<Group> groups;
        private List<Unit> units;
        private List<StockItemType> stockTypes = new List<StockItemType>();
        private List<Location> locations;

        #endregion

        #region Class Constructors

        /// <summary>
        /// Plain browse mode: no caller and no mode flags, so a double-click opens the item editor.
        /// </summary>
        public BrowseStockItems()
        {
            InitializeComponent();
        }

        /// <summary>
        /// The three equipment constructors all set isTemplate, so a double-click goes to
        /// AddToTemplate, which writes to whichever equipment caller is non-null.
        /// </summary>
        public BrowseStockItems(CRUDEquipmentService form)
        {
            InitializeComponent();
            callingForm = form;

            isTemplate = true;
            isJob = false;
            isQuote = false;
        }

        public BrowseStockItems(CRUDEquipmentServiceTemplate form)
        {
            InitializeComponent();
            callingTemplate = form;
            isTemplate = true;
            isJob = false;
            isQuote = false;
        }

        public BrowseStockItems(CRUDEquipment form)
        {
            InitializeComponent();
            callingEquipment = form;
            isTemplate = true;
            isJob = false;
            isQuote = false;
        }

        /// <summary>
        /// Transfer mode. fromID limits the grid to that store's items, and toID is the store that
        /// receives transferred quantities.
        /// </summary>
        public BrowseStockItems(BulkTransfer transferForm, int fromID, int toID)
        {
            InitializeComponent();
            callingTransfer = transferForm;
            fromStoreID = fromID;
            toStoreID = toID;
            isTransfer = true;
            isTemplate = false;
            isJob = false;
            isQuote = false;
        }

        public BrowseStockItems(CRUDQuote form)
        {
            InitializeComponent();
            ocallingQuote = form;
            isTemplate = false;
            isJob = false;
            isQuote = true;
        }

        public BrowseStockItems(BaseJob form)
        {
            InitializeComponent();
            ocallingBaseJob = form;
            isTemplate = false;
            isJob = true;
            isQuote = false;
        }

        /// <summary>
        /// The CRUD1Job to CRUD4Job constructors leave isQuote at its default of false. Their only
        /// difference is which caller field they set.
        /// </summary>
        public BrowseStockItems(CRUD1Job form)
        {
            InitializeComponent();
            ocallingJob = form;
            isTemplate = false;
            isJob = true;

        }

        public BrowseStockItems(CRUD2Job form)
        {
            InitializeComponent();
            ocallingJob2 = form;
            isTemplate = false;
            isJob = true;

        }

        public BrowseStockItems(CRUD3Job form)
        {
            InitializeComponent();
            ocallingJob3 = form;
            isTemplate = false;
            isJob = true;
        }

        public BrowseStockItems(CRUD4Job form)
        {
            InitializeComponent();
            ocallingJob4 = form;
            isTemplate = false;
            isJob = true;
        }

        /// <summary>
        /// isJob stays false here, so gvw_DoubleClick reaches the isTask branch, which still calls
        /// AddToJob.
        /// </summary>
        public BrowseStockItems(CRUDTask form)
        {
            InitializeComponent();
            ocallingTask = form;
            isTemplate = false;
            isJob = false;
            isTask = true;
        }

        #endregion

        #region ALL Event Handlers

        #region General events

        /// <summary>
        /// Runs the startup steps in order: layouts, data, alerts, permission-based buttons, row
        /// highlighting, audit, and mode-specific toolbar items.
        /// </summary>
        private void BrowseStockItems_Load(object sender, EventArgs e)
        {

            // A user preference decides whether the layout list holds only this user's layouts or
            // everyone's layouts for this form, keyed by the form name in upper case.
            if (GlobalVars.gboolSaveLayouts)
            {
                //need to check whether to save layout for this user  and load layouts for this user or all users as per Layout  setting
                var showUserLayout = Convert.ToBoolean(NorlaVio_Prefs.GetField(NorlaVio_PrefFields.UserLayouts));
                if (showUserLayout)
                {
                    layouts = Layouts.FindBy(LayoutFields.LayoutType, "=", Name.ToUpper(), LayoutFields.EmpID, "=", GlobalVars.gintUserID);
                }
                else
                {
                    layouts = Layouts.FindBy(LayoutFields.LayoutType, "=", Name.ToUpper());
                }
                bsLayouts.DataSource = layouts;
                barFilterMgr.DataSource = bsLayouts;
                foreach (var layout in layouts)
                {
                    // Setting barLayout.EditValue fires barLayout_EditValueChanged, which applies
                    // the layout. If more than one layout is named DEFAULT after trimming, the
                    // last one in the list is applied.
                    if (layout.LayoutName.Trim() == "DEFAULT")
                    {
                        barLayout.EditValue = layout.ID;
                    }
                }
            }
            // StockItems must be loaded before CheckAlerts walks it.
            RefreshData();

            CheckAlerts();

            // The New and Delete buttons are shown only when the user's effective permissions
            // include add or delete.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.CanAdd))
            {
                btnNew.Visibility = BarItemVisibility.Always;
            }
            else
            {
                btnNew.Visibility = BarItemVisibility.Never;
            }

            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.CanDelete))
            {
                btnDelete.Visibility = BarItemVisibility.Always;
            }
            else
            {
                btnDelete.Visibility = BarItemVisibility.Never;
            }

            SetColours();
            Utils.UpdateAudit("Open Browse Stock Items");

            // Every mode that uses a quantity shows the qty spin editor. Transfer mode also hides
            // Bulk Transfer, because this form was opened from that screen.
            if (isTransfer)
            {
                btnBulkTransfer.Visibility = BarItemVisibility.Never;
                toolTransferQty.Visibility = BarItemVisibility.Always;
            }

            if (isQuote)
            {
                toolTransferQty.Visibility = BarItemVisibility.Always;
            }

            if (isJob || isTask)
            {
                toolTransferQty.Visibility = BarItemVisibility.Always;
            }
        }

        /// <summary>
        /// Reloads the stock list and all lookup lists, then rebinds each BindingSource so the grid
        /// and its lookup columns show current data.
        /// </summary>
        private void RefreshData()
        {
            if (chkViewActive.Checked)
            {
                StockItems = NorlaVio.BusinessLogicLayer.StockItems.FindBy(StockItemFields.IsActive, true);
            }
            else
            {
                StockItems = NorlaVio.BusinessLogicLayer.StockItems.Find() ;
            }

            // In transfer mode the list is replaced by the source store's items, so the
            // active-only choice above has no effect on what is shown.
            if (fromStoreID > 0)
            {
                StockItems = NorlaVio.BusinessLogicLayer.StockItems.FindBy(StockItemFields.StockLocation, fromStoreID);
            }

            suppliers = Suppliers.Find();
            categories = ProductCategorys.Find();
            departments = Departments.Find();
            stockTypes = StockItemTypes.Find();
            groups = Groups.Find();
            units = Units.Find();
            locations = Locations.Find();

            bsStockItems.DataSource = StockItems;
            bsSuppliers.DataSource = suppliers;
            bsCategory.DataSource = categories;
            bsDept.DataSource = departments;
            bsGroup.DataSource = groups;
            bsUnits.DataSource = units;
            bsStockItemTypes.DataSource = stockTypes;
            bsStore.DataSource = locations;
        }

        /// <summary>
        /// Hightlights row if OnHandQty is &lt;= ReOrderLevel
        /// </summary>
        private void SetColours()
        {
            // Sets a bold white-on-orange-red row style. For example, OnHandQty 3 with
            // ReOrderLevel 5 turns the whole row red, while 6 against 5 does not.
            styleFormatCondition1.Appearance.BackColor = Color.OrangeRed;
            styleFormatCondition1.Appearance.BackColor2 = Color.OrangeRed;
            styleFormatCondition1.Appearance.ForeColor = Color.White;
            styleFormatCondition1.Appearance.Font = new Font("Tahoma", 8.25F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
            styleFormatCondition1.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            styleFormatCondition1.Appearance.Options.UseBackColor = true;
            styleFormatCondition1.Appearance.Options.UseFont = true;
            styleFormatCondition1.ApplyToRow = true;
            styleFormatCondition1.Column = colOnHandQty;
            styleFormatCondition1.Condition = FormatConditionEnum.Expression;
            styleFormatCondition1.Expression = "[OnHandQty] <= [ReOrderLevel]";
            // Each call adds the condition to the view again; Load is the only caller.
            gvw.FormatConditions.AddRange(new StyleFormatCondition[] { styleFormatCondition1 });
        }
        #endregion

        #region BarButton Events

        private void btnRefresh_ItemClick(object sender, ItemClickEventArgs e)
        {
            RefreshData();
        }

        /// <summary>
        /// Opens the editor with ID 0 for a new item, then always refreshes after the dialog
        /// closes, whatever the Refresh on return box says.
        /// </summary>
        private void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            using (var form = new CRUDStockItem(0))
            {
                form.ShowDialog();
            }
            RefreshData();

        }

        private void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            // The default button is No, so pressing Enter at the prompt does not delete.
            if (XtraMessageBox.Show("Are you sure you want to delete this Product?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // The item is fetched again by ID, so the delete and the audit text use the stored
                // record rather than the grid row.
                intID = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                var stockItem = NorlaVio.BusinessLogicLayer.StockItems.FindByID(intID);
                if (NorlaVio.BusinessLogicLayer.StockItems.Delete(stockItem))
                {
                    // The audit entry is written only when Delete reports success. The list is
                    // refreshed either way.
                    Utils.UpdateAudit("DELETE StockItem: " + stockItem.Description, GlobalVars.gintUserID);
                }
                RefreshData();
            }
        }

        private void btnPrint_ItemClick(object sender, ItemClickEventArgs e)
        {

            // The print options are applied on every click, just before previewing. The preview
            // prints the grid through printableComponentLink, whose component is xdg.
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
            gvw.OptionsPrint.PrintHorzLines = true;

            printableComponentLink.ShowPreview();
        }

        private void btnClose_ItemClick(object sender, ItemClickEventArgs e)
        {
            Dispose();
            Close();
        }

        #endregion

        #region Grid events

        private void gvw_DoubleClick(object sender, EventArgs e)
        {
            // The focused row's StockItem is kept in sItem for AddToStockStore, which reads its ID
            // and StockCode.
            sItem = new StockItem();
            sItem = (StockItem)gvw.GetFocusedRow();

            // Template mode adds at once, without checking the quantity.
            if (isTemplate)
            {
                AddToTemplate();
                return;
            }

            // In job, task, transfer and quote modes, a quantity of zero or less makes the
            // double-click do nothing, and no editor opens.
            if (isJob)
            {
                if (transferQty > 0)
                {
                    AddToJob();
                    return;
                }
            }
            else if (isTask)
            {
                if (transferQty > 0)
                {
                    AddToJob();
                    return;
                }
            }
            else if (isTransfer)
            {
                if (transferQty > 0)
                {
                    AddToStockStore();
                    return;
                }
            }
            else if (isQuote)
            {
                if (transferQty > 0)
                {
                    AddToQuote();
                    return;
                }
            }
            else
            {
                CrudStockItem(sender, e);
            }

        }

        /// <summary>
        /// Enter opens the editor in every mode, unlike a double-click. Handled stops the grid from
        /// also processing the key.
        /// </summary>
        private void gvw_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                CrudStockItem(sender, e);
                e.Handled = true;
            }
        }

        /// <summary>
        /// The grid view raises these events with itself as the sender, which passes the BaseView
        /// check. The item is fetched again by ID, and nothing happens if it is not found.
        /// </summary>
        private void CrudStockItem(Object sender, EventArgs e)
        {
            if (sender is BaseView)
            {
                intID = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                var stockItem = NorlaVio.BusinessLogicLayer.StockItems.FindByID(intID);
                if (stockItem != null)
                {

                    using (var form = new CRUDStockItem(stockItem.ID))
                    {
                        form.ShowDialog();
                        form.BringToFront();

                    }
                    // The grid is reloaded only when Refresh on return is ticked, which the
                    // designer ticks by default.
                    if (chkReturnRefresh.Checked)
                    {
                        RefreshData();
                    }
                }
            }
        }


        #endregion

        #region Search routine

        /// <summary>
        /// Flags items whose stock on hand plus on order is at or below the reorder level. For
        /// example, 3 on hand, 4 on order and level 5 gives 7, which is above 5, so no alert,
        /// although SetColours still paints that row because 3 &lt;= 5. The button stays hidden
        /// unless at least one item matches. Items are appended without clearing the list; Load is
        /// the only caller.
        /// </summary>
        private void CheckAlerts()
        {
            foreach (StockItem si in StockItems)
            {
                if ((si.OnHandQty + si.OnOrderQty) <= si.ReOrderLevel)
                {
                    btnAlert.Visibility = BarItemVisibility.Always;
                    ItemsToBeOrdered.Add(si);
                }
            }
        }

        private void SearchByBarCode()
        {
        }

        private void chkViewActive_CheckedChanged(object sender, EventArgs e)
        {
            RefreshData();
        }

        private void txtBarCode_Enter(object sender, EventArgs e)
        {
            gvw.ClearColumnsFilter();
        }

        private void txtBarCode_Leave(object sender, EventArgs e)
        {
            SearchByBarCode();
        }

        private void txtBarCode_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (Char)13)
            {
                SearchByBarCode();
            }
        }

        #endregion

        #region Popups and associated functions

        /// <summary>
        /// Saves the focused item into whichever equipment caller is set, using transferQty as the
        /// quantity for service and service-template rows, then tells that caller to refresh.
        /// </summary>
        private void AddToTemplate()
        {
            var item = new StockItem();
            item = (StockItem)gvw.GetFocusedRow();

            if (callingForm != null)
            {
                var esi = new EquipmentServiceStockItem();
                esi.Qty = transferQty;
                esi.ServiceID = callingForm.equipServiceID;
                esi.StockItemID = item.ID;

                EquipmentServiceStockItems.Save(ref esi);
                callingForm.RefreshData();
            }

            if (callingTemplate != null)
            {
                var esi = new EquipmentServiceTemplateStockItem();
                esi.Qty = transferQty;
                esi.ServiceTemplateID = callingTemplate.serviceTemplateID;
                esi.StockItemID = item.ID;

                EquipmentServiceTemplateStockItems.Save(ref esi);
                callingTemplate.RefreshData() ;
            }

            // Approved parts record only the equipment and the stock item, with no quantity.
            if (callingEquipment != null)
            {
                var part = new ApprovedPart();
                part.EquipmentID = callingEquipment.intID;
                part.StockItemID = item.ID;
                ApprovedParts.Save(ref part);
                callingEquipment.RefreshData();
            }

        }

        /// <summary>
        /// Builds a Part from the focused item and the quantity, ties it to the job of whichever
        /// caller is set, saves it, and then tells that caller to reload.
        /// </summary>
        private void AddToJob()
        {
            var item = new StockItem();
            item = (StockItem)gvw.GetFocusedRow();

            var part = new Part();
            part.Qty = transferQty;
            part.StockItemID = item.ID ;

            if (ocallingBaseJob != null)
            {
                part.JobID = ocallingBaseJob.Job.ID ;
                
            }
            if (ocallingJob != null)
            {
                part.JobID = ocallingJob.Job.ID;
            }
            if (ocallingJob3 != null)
            {
                part.JobID = ocallingJob3.Job.ID;
            }
            if (ocallingJob2 != null)
            {
                part.JobID = ocallingJob2.Job.ID;
            }
            if (ocallingJob4 != null)
            {
                part.JobID = ocallingJob4.Job.ID;
            }
            // A task caller supplies both the job ID, taken from its task, and the task ID. Every
            // other caller gets TaskID 0.
            if (ocallingTask != null)
            {
                part.JobID = ocallingTask.Task.JobID;
            }

            part.PartParent = item.ParentID;
            part.StockSerialID = 0;
            if (ocallingTask != null)
            {
                part.TaskID = ocallingTask.Task.ID;
            }
            else
            {
                part.TaskID = 0;
            }

            // The cost code and buy price come from the stock item. Courier, location, vehicle and
            // sale-code fields start at zero or empty.
            part.GLCostCode = item.COGSAccount;
            part.BuyPrice = item.ProductCost;
            part.GLSaleCode = 0;
            part.OrderNum = string.Empty;
            // Convert.ToDateTime(null) gives DateTime.MinValue, so DateOut starts at that value.
            part.DateOut = Convert.ToDateTime(null);
            part.CourierIn = 0;
            part.CourierOut = 0;
            part.InConsignmentNote = string.Empty;
            part.OutConsignmentNote = string.Empty;
            part.LocationCode = string.Empty;
            part.LocationID = 0;
            part.VehicleID = 0;

            Parts.Save(ref part);
            if (ocallingBaseJob!=null)
            {
                ocallingBaseJob.ReloadParts();

            }
            if (ocallingJob != null)
            {
                ocallingJob.ReloadParts();
            }
            if (ocallingJob2 != null)
            {
                ocallingJob2.ReloadParts();
            }
            if (ocallingJob3 != null)
            {
                ocallingJob3.ReloadParts();
            }
            if (ocallingJob4 != null)
            {
                ocallingJob4.ReloadParts();
            }
            if (ocallingTask != null)
            {
                ocallingTask.RefreshData();
            }


        }

        /// <summary>
        /// Moves transferQty of the focused item from fromStoreID to toStoreID. The source row is
        /// matched by location and ID, and the destination row by location and StockCode. For
        /// example, moving 5 when the source holds 12 and the destination holds 3 leaves 7 and 8.
        /// If the destination has no matching code, a new row is created holding 5.
        /// </summary>
        private void AddToStockStore()
        {
            if (callingTransfer != null)
            {
                //find item from this store
                var fromitem = NorlaVio.BusinessLogicLayer.StockItems.FindBy(StockItemFields.StockLocation, "=", fromStoreID, StockItemFields.ID, "=", sItem.ID);

                //find the item if it already exists at the destination
                var toitem = NorlaVio.BusinessLogicLayer.StockItems.FindBy(StockItemFields.StockLocation, "=", toStoreID, StockItemFields.StockCode, "=", sItem.StockCode);

                // Stops without any change if the focused item is not found in the source store.
                if (fromitem.Count == 0)
                {
                    return;
                }

                //reduce the number of items on hand in the from location
                var fromStoreItem = fromitem[0];

                StockItem toStoreItem;

                if (toitem.Count > 0)
                {
                    toStoreItem = toitem[0];
                    toStoreItem.OnHandQty += transferQty;
                }
                else
                {
                    //create the items on hand in the 'to' store
                    toStoreItem = NorlaVio.BusinessLogicLayer.StockItems.FindByID(sItem.ID);
                    // The copy is a fresh fetch of the source record with its ID set to 0 and its
                    // store and quantity replaced, so every other field matches the source.
                    toStoreItem.ID = 0;
                    toStoreItem.OnHandQty = transferQty;
                    toStoreItem.StockLocation = toStoreID;

                    // When the source has no valid sell unit, the new destination row gets 1.
                    if (fromStoreItem.SellUnit <= 0)
                    {
                        toStoreItem.SellUnit = 1;
                    }
                }

                fromStoreItem.OnHandQty -= transferQty;

                // The destination is saved first. The transfer record below then reads
                // toStoreItem.ID after Save, which takes the item by ref.
                NorlaVio.BusinessLogicLayer.StockItems.Save(ref toStoreItem);
                NorlaVio.BusinessLogicLayer.StockItems.Save(ref fromStoreItem);

                // The calling BulkTransfer form is refreshed before the transfer record and audit
                // entry are written.
                callingTransfer.RefreshStoreItems();

                var oStockTx = new StockTransfer
                                    {
                                        StockItemID = toStoreItem.ID,
                                        StockCode = fromStoreItem.StockCode,
                                        QtyTransferred = transferQty,
                                        FromLocation = fromStoreID,
                                        ToLocation = toStoreID,
                                        ActivityDate = DateTime.Now,
                                        EmpID = GlobalVars.gintUserID,
                                        ActivityType = "Store to store transfer"
                                    };

                StockTransfers.Save(ref oStockTx);

                Utils.UpdateAudit("TRANSFER Stock: " + transferQty + " x " + fromStoreItem.Description + " from " + fromStoreID + " to " + toStoreID, GlobalVars.gintUserID);

            }
        }

        /// <summary>
        /// Adds the focused item to the caller's quote and then walks its chain of linked products.
        /// ItemPrice is cost times quantity, for example 2.50 x 4 = 10.00.
        /// </summary>
        private void AddToQuote()
        {
            var item = new StockItem();
            item = (StockItem)gvw.GetFocusedRow();

            var quoteItem = new QuoteItem();
            // A caller whose quote has no positive ID leaves quoteID at its previous value, which
            // is 0 if no quote has been seen yet.
            if (ocallingQuote!=null && ocallingQuote.Quote.ID > 0)
            {
                quoteID = ocallingQuote.Quote.ID ;
            }
            quoteItem.QuoteID = quoteID ;
            quoteItem.Quantity = transferQty;
            quoteItem.StockItemID = item.ID;
            quoteItem.ItemCost = item.ProductCost;
            quoteItem.ItemPrice = item.ProductCost * transferQty;

            QuoteItems.Save(ref quoteItem);
            if (ocallingQuote!=null)
            {
                ocallingQuote.ReloadItems();
            }
            // The visited set is reset and seeded with the root item, so a chain that leads back
            // to it stops. For example, if A links to B, B to C and C to A, the chain adds A, then
            // B, then C, and stops before adding A again.
            linkedVisited.Clear();
            linkedVisited.Add(item.ID);
            if (item.LinkQty > 0 && item.LinkedProductID > 0 && linkedVisited.Add(item.LinkedProductID))
            {
                // The linked product's quantity is the parent's LinkQty, not transferQty times
                // LinkQty. If A has LinkQty 2 toward B, B is added with quantity 2 whatever
                // quantity of A was chosen.
                AddToQuote(item.LinkedProductID, item.LinkQty, quoteItem.QuoteID);
            }
        }

        /// <summary>
        /// Adds a linked product to the quote, then follows that product's own link. The chain
        /// stops at the first item whose LinkQty or LinkedProductID is zero or less, or whose
        /// linked product is already in the chain.
        /// </summary>
        private void AddToQuote(int stockID, decimal linkedQty, int qteID)
        {
            // Each linked item is reloaded by ID and priced from its own ProductCost. The caller
            // reloads its items after each save in the chain.
            var item = NorlaVio.BusinessLogicLayer.StockItems.FindByID(stockID);

            var quoteItem = new QuoteItem();
            quoteItem.QuoteID = qteID;
            quoteItem.Quantity = linkedQty;
            quoteItem.StockItemID = item.ID;
            quoteItem.ItemCost = item.ProductCost;
            quoteItem.ItemPrice = item.ProductCost * linkedQty;

            QuoteItems.Save(ref quoteItem);

            if (ocallingQuote!=null)
            {
                ocallingQuote.ReloadItems();
            }
            if (item.LinkQty > 0 && item.LinkedProductID > 0 && linkedVisited.Add(item.LinkedProductID))
            {
                AddToQuote(item.LinkedProductID, item.LinkQty, qteID);
            }

        }
        #endregion

        #region Reports
        private void btnRptPriceList_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Both report buttons open a preview. The supplier report is created with the fixed
            // argument 1.
            var rpt = new rptStockList();
            rpt.ShowPreview();
        }

        private void btnRptProductsBySupplier_ItemClick(object sender, ItemClickEventArgs e)
        {
            var rpt = new rptSupplierProducts(1);
            rpt.ShowPreview();
        }

        private void btnRptStocktake_ItemClick(object sender, ItemClickEventArgs e)
        {

        }

        private void btnRptItemsToOrder_ItemClick(object sender, ItemClickEventArgs e)
        {

        }
        #endregion
        #endregion

        #region Layout management
        /// <summary>
        /// Runs whenever the Filter Manager selection changes, including when Load sets it to the
        /// DEFAULT layout.
        /// </summary>
        private void barLayout_EditValueChanged(object sender, EventArgs e)
        {
            GetLayout();
        }

        private void GetLayout()
        {
            // The layout's XML text is turned into UTF-8 bytes and restored as the grid's full
            // layout. The saved form size and position are then applied too. A layout ID that is
            // not found changes nothing.
            var id = Convert.ToInt32(barLayout.EditValue);
            var layout = Layouts.FindByID(id);
            if (layout != null)
            {
                var byteArray = Encoding.UTF8.GetBytes(layout.XMLFile);
                var memStream = new MemoryStream(byteArray);
                xdg.MainView.RestoreLayoutFromStream(memStream, DevExpress.Utils.OptionsLayoutBase.FullLayout);
                Width = layout.FormWidth;
                Height = layout.FormHeight;
                Location = new Point(layout.FormX, layout.FormY);
            }
        }

        /// <summary>
        /// Only the glyph button saves. The other button on this editor, the combo arrow, just
        /// opens the list. The current grid and form geometry are saved under the typed name, and
        /// on success the layout list is reloaded using the same per-user rule as Load.
        /// </summary>
        private void barFilterMgr_ButtonClick(object sender, ButtonPressedEventArgs e)
        {
            if (e.Button.Kind == ButtonPredefines.Glyph)
            {
                var layoutName = (sender as LookUpEdit).Text;

                if (FormUtils.SaveLayout(layoutName, xdg, Name, Width, Height, Location.X, Location.Y) == true)
                {
                    //need to check whether to save layout for this user  and load layouts for this user or all users as per Layout  setting
                    var showUserLayout = Convert.ToBoolean(NorlaVio_Prefs.GetField(NorlaVio_PrefFields.UserLayouts));
                    if (showUserLayout)
                    {
                        layouts = Layouts.FindBy(LayoutFields.LayoutType, "=", Name.ToUpper(), LayoutFields.EmpID, "=", GlobalVars.gintUserID);
                    }
                    else
                    {
                        layouts = Layouts.FindBy(LayoutFields.LayoutType, "=", Name.ToUpper());
                    }
                    bsLayouts.DataSource = layouts;
                }
            }
        }
        #endregion

        /// <summary>
        /// Only flagged items with a non-zero SupplierID go on to the purchase-order screen. If
        /// none qualify, the user is told that items without a default supplier cannot be ordered
        /// automatically.
        /// </summary>
        private void btnAlert_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (XtraMessageBox.Show("There are stock levels that have fallen below set re-order points." + Environment.NewLine + "Do you want to raise Purchase orders now?",
                    "Alert !",
                    MessageBoxButtons.YesNo,
                    MessageBoxIcon.Question,
                    MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                //raise purchase orders
                var processList = new List<StockItem>();

                foreach (var stockItem in ItemsToBeOrdered)
                {
                    if (stockItem.SupplierID != 0)
                    {
                        processList.Add(stockItem);
                    }
                }

                if (processList.Count > 0)
                {
                    // The screen is shown without blocking, and CreatePurchaseOrders is then
                    // called on it straight away.
                    var processItems = new ProcessJobParts(processList, "Auto Order Stock Items");
                    processItems.Show();
                    processItems.CreatePurchaseOrders();
                }
                else
                {
                    XtraMessageBox.Show("There are no items with default suppliers" +
                                        " that require stock levels to be increased." + Environment.NewLine +
                                        "(Items with no default supplier set" +
                                        " cannot have Purchase Orders automatically raised)",
                                        "Take note !");
                }
            }
        }

        /// <summary>
        /// Draws the trading name and the register title on two centred lines in a band 50 units
        /// high across the full printable width of each page.
        /// </summary>
        private void printableComponentLink_CreateMarginalHeaderArea(object sender, DevExpress.XtraPrinting.CreateAreaEventArgs e)
        {
            var headerString = string.Format("{0}{1}{2}", GlobalVars.gstrTradingAs, Environment.NewLine, "Stock Items Register");
            e.Graph.StringFormat = new DevExpress.XtraPrinting.BrickStringFormat(StringAlignment.Center);
            e.Graph.Font = new Font("Tahoma", 16, FontStyle.Bold);
            var r = new RectangleF(0, 0, e.Graph.ClientPageSize.Width, 50);
            e.Graph.DrawString(headerString, Color.Black, r, DevExpress.XtraPrinting.BorderSide.None);
        }

        /// <summary>
        /// Draws a small centred product credit line in the same 50-unit band, starting with a
        /// blank line.
        /// </summary>
        private void printableComponentLink_CreateMarginalFooterArea(object sender, DevExpress.XtraPrinting.CreateAreaEventArgs e)
        {
            var footerString = string.Format("{0}Printed by NorlaVio            www.norlavio-vendor.example",Environment.NewLine);
            e.Graph.StringFormat = new DevExpress.XtraPrinting.BrickStringFormat(StringAlignment.Center);
            e.Graph.Font = new Font("Tahoma", 8, FontStyle.Regular);
            var r = new RectangleF(0, 0, e.Graph.ClientPageSize.Width, 50);
            e.Graph.DrawString(footerString, Color.Black, r, DevExpress.XtraPrinting.BorderSide.None);
        }

        private void btnBulkTransfer_ItemClick(object sender, ItemClickEventArgs e)
        {
            // The bulk transfer screen opens modally and is disposed when closed. This grid is not
            // refreshed afterwards.
            using (var form = new BulkTransfer())
            {
                form.ShowDialog();
            }
        }

        /// <summary>
        /// Each change in the spin editor updates transferQty at once, and the next double-click
        /// uses it.
        /// </summary>
        private void spinTransferQty_EditValueChanged(object sender, EventArgs e)
        {
            var editor = sender as SpinEdit;
            transferQty = Convert.ToDecimal(editor.EditValue);
        }

        private void btnStockLabels_ItemClick(object sender, ItemClickEventArgs e)
        {
            var stockProfiles = new List<NorlaVio.Presentation.PE.StockProfile>();
            // Labels are built for the rows that pass the grid's current filter, in their
            // displayed order. Row handles 0 to DataRowCount-1 address those data rows. IDs with
            // no profile are skipped, so the report may have fewer labels than rows.
            var idColumn = gvw.Columns.ColumnByFieldName("ID");

            if (idColumn != null)
            {

                StockItems = new List<StockItem>();

                // BeginSort and EndSort bracket the loop so the view does not re-sort while rows
                // are read. The finally block ensures EndSort runs even if a lookup throws.
                gvw.BeginSort();
                try
                {
                    var details = gvw.DataRowCount;
                    for (var i = 0; i < details; i++)
                    {
                        var id = gvw.GetRowCellValue(i, idColumn);

                        var stockProfile = NorlaVio.Presentation.PL.StockProfile.FindByID(Convert.ToInt32(id));
                        if (stockProfile != null) { stockProfiles.Add(stockProfile); } 
                    }
                }
                finally
                {
                    gvw.EndSort();
                }
            }

            var rpt = new rptStockLabel(stockProfiles);
            rpt.ShowPreviewDialog();

        }
    }
}
