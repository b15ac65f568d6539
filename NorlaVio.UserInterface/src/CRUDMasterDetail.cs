/*
 * Editors for records that have lines: purchase orders, quotes, invoices and service templates.
 * Each constructor hands find, save and delete functions to CRUDRecord, sets Defaults, registers
 * header fields and lookups, and registers one detail list. That detail list gets a loader keyed
 * by the header ID, a factory for the line editor and a deleter. Line saves go through a function
 * here that stamps the header's RecordID on the line and works out the line amount. The purchase
 * order, quote and invoice rebuild their header total in GetDataFromControls from the lines
 * already stored, so only saved line values count. The "Add Stock Items..." buttons save an
 * unsaved header first, so the stock browser has an ID to attach items to, and then reload the
 * lines.
 */
using System;
using System.Collections.Generic;

using BE = NorlaVio.BusinessEntities;
using BLL = NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.UserInterface
{
    // Editors of a record with lines: purchase orders, quotes, invoices and service templates.
    // The header is edited as in the other editors; the lines are listed under it and each line
    // opens its own small editor. The header total is the sum of its lines.

    public class CRUDPurchaseOrder : CRUDRecord<BE.PurchaseOrder>
    {
        /// <summary>
        /// A stock item ID and quantity for an opening line, added by AfterSave; a zero stockItemID
        /// means no opening line is added.
        /// </summary>
        private readonly int stockItemID;
        private readonly decimal orderQty;
        /// <summary>
        /// The service form that gets this order's ID after each save; it is null unless the
        /// equipment constructor was used.
        /// </summary>
        private readonly CRUDEquipmentService callingService;

        public CRUDPurchaseOrder(int id)
            : this(id, 0, 0, 0, 0, null)
        {
        }

        /// <summary>A new order to this supplier, starting with a line for the stock item.</summary>
        public CRUDPurchaseOrder(int id, int supplierID, int stockItemID, decimal orderQty)
            : this(id, supplierID, stockItemID, orderQty, 0, null)
        {
        }

        /// <summary>A new order for a piece of equipment; its ID is handed back to the service form.</summary>
        public CRUDPurchaseOrder(int id, int equipmentID, CRUDEquipmentService callingForm)
            : this(id, 0, 0, 0, equipmentID, callingForm)
        {
        }

        /// <summary>
        /// Every public constructor comes through here; a zero supplier, stock item or equipment ID
        /// means that value is not given, and a null callingForm means nothing is reported back.
        /// </summary>
        private CRUDPurchaseOrder(int id, int supplierID, int stockItemID, decimal orderQty, int equipmentID, CRUDEquipmentService callingForm)
            : base("Purchase Order", id, BLL.PurchaseOrders.FindByID, BLL.PurchaseOrders.Save, BLL.PurchaseOrders.Delete)
        {
            this.stockItemID = stockItemID;
            this.orderQty = orderQty;
            this.callingService = callingForm;
            // The lambda captures supplierID and equipmentID, which are not kept as fields, and
            // takes the next PO number only when the defaults run.
            Defaults = po =>
            {
                po.PONumber = BLL.StockControl_Prefs.GetNextPONum();
                po.OrderDate = DateTime.Today;
                po.SupplierID = supplierID;
                po.EquipmentID = equipmentID;
            };
            AddField("PONumber", "PO Number");
            AddField("OrderDate");
            AddLookup("SupplierID", "Supplier", BLL.Suppliers.Find(), "SupplierName");
            AddField("DeliveryDate");
            AddField("PaymentTerms");
            AddField("FreightCost");
            AddLookup("ProjectID", "Project", BLL.Projects.Find(), "ProjectName");
            AddLookup("EquipmentID", "Equipment", BLL.Equipments.Find(), "PlantID");
            AddField("JobID", "Job ID");
            AddField("Approved");
            AddField("POCompleted", "Completed");
            // RecordID is read when the factory lambda runs, not here, so a line opened after the
            // first save gets the order's real ID.
            AddDetail("Order Lines",
                poID => BLL.PurchaseOrderItems.FindBy(PurchaseOrderItemFields.PurchaseOrderID, poID),
                itemID => new CRUDPurchaseOrderItem(itemID, RecordID),
                itemID => BLL.PurchaseOrderItems.Delete(BLL.PurchaseOrderItems.FindByID(itemID)),
                "ProductDesc", "SupplierCode", "OrderQty", "ItemCost", "ItemTotal", "DeliveredQty");
        }

        /// <summary>
        /// OrderTotal starts from FreightCost and adds each stored line's ItemTotal. For example,
        /// freight 20 with lines of 100 and 50 gives 170. An order without an ID totals its freight
        /// alone.
        /// </summary>
        protected override void GetDataFromControls()
        {
            base.GetDataFromControls();
            Record.OrderTotal = Record.FreightCost;
            if (RecordID > 0)
            {
                foreach (BE.PurchaseOrderItem item in BLL.PurchaseOrderItems.FindBy(PurchaseOrderItemFields.PurchaseOrderID, RecordID))
                {
                    Record.OrderTotal += item.ItemTotal;
                }
            }
        }

        /// <summary>
        /// Runs after each save, so the calling service form always holds the latest order ID.
        /// </summary>
        protected override void AfterSave()
        {
            if (callingService != null)
            {
                callingService.purchaseOrderID = RecordID;
            }

            // The stock item the caller asked for becomes the first line of the new order.
            if (stockItemID > 0 && BLL.PurchaseOrderItems.FindBy(PurchaseOrderItemFields.PurchaseOrderID, RecordID).Count == 0)
            {
                // The line is built from the stock item's current description, supplier code and
                // cost, with the caller's quantity.
                BE.PurchaseOrderItem item = CRUDPurchaseOrderItem.ForStockItem(RecordID, BLL.StockItems.FindByID(stockItemID), orderQty);
                BLL.PurchaseOrderItems.Save(ref item);
                // Refreshes the detail list so the line just saved appears under the header.
                ReloadItems();
            }
        }
    }

    /// <summary>One line of a purchase order; choosing a stock item fills its description and cost.</summary>
    public class CRUDPurchaseOrderItem : CRUDRecord<BE.PurchaseOrderItem>
    {
        /// <summary>
        /// New lines get the parent order's ID through Defaults; an existing line keeps its stored
        /// order ID.
        /// </summary>
        public CRUDPurchaseOrderItem(int id, int purchaseOrderID)
            : base("Purchase Order Item", id, BLL.PurchaseOrderItems.FindByID, BLL.PurchaseOrderItems.Save, BLL.PurchaseOrderItems.Delete)
        {
            Defaults = i => i.PurchaseOrderID = purchaseOrderID;
            AddLookup("ProductID", "Stock Item", BLL.StockItems.Find(), "Description");
            AddField("ProductDesc", "Description");
            AddField("SupplierCode");
            AddField("OrderQty");
            AddField("ItemCost");
            AddField("DeliveredQty");
            AddField("NoGST", "No GST");
        }

        /// <summary>
        /// Builds an unsaved line from a stock item, with ItemTotal set to quantity times
        /// ProductCost. For example, 3 at 12.50 gives 37.50.
        /// </summary>
        internal static BE.PurchaseOrderItem ForStockItem(int purchaseOrderID, BE.StockItem stock, decimal qty)
        {
            BE.PurchaseOrderItem item = new BE.PurchaseOrderItem();
            item.PurchaseOrderID = purchaseOrderID;
            item.ProductID = stock.ID;
            item.ProductDesc = stock.Description;
            item.SupplierCode = stock.SupplierItemCode;
            item.BarCode = stock.BarCode;
            item.OrderQty = qty;
            item.ItemCost = stock.ProductCost;
            item.ItemTotal = qty * stock.ProductCost;
            return item;
        }

        protected override void GetDataFromControls()
        {
            base.GetDataFromControls();
            // No stock lookup happens when no stock item is chosen (ProductID of 0 or less).
            BE.StockItem stock = Record.ProductID > 0 ? BLL.StockItems.FindByID(Record.ProductID) : null;
            // Stock values fill only an empty description, so text the user typed is kept. The
            // cost is copied only when it is still zero.
            if (stock != null && string.IsNullOrEmpty(Record.ProductDesc))
            {
                Record.ProductDesc = stock.Description;
                Record.SupplierCode = stock.SupplierItemCode;
                if (Record.ItemCost == 0)
                {
                    Record.ItemCost = stock.ProductCost;
                }
            }
            // The total is recomputed on every read from the controls, whether or not a stock item
            // is chosen. For example, 4 at 2.25 gives 9.00.
            Record.ItemTotal = Record.OrderQty * Record.ItemCost;
        }
    }

    public class CRUDQuote : CRUDRecord<BE.Quote>
    {
        public CRUDQuote(int id)
            : base("Quote", id, BLL.Quotes.FindByID, BLL.Quotes.Save, BLL.Quotes.Delete)
        {
            // New quotes take the next quote number, the current date and time, and the logged-in
            // user's ID as CreatedBy.
            Defaults = q =>
            {
                q.QuoteNum = BLL.Quote_Prefs.GetNextQuoteNum();
                q.QuoteDateTime = DateTime.Now;
                q.CreatedBy = BLL.GlobalVars.gintUserID;
            };
            AddField("QuoteNum", "Quote Number");
            AddField("QuoteName");
            AddLookup("CustomerID", "Customer", BLL.Customers.Find(), "MainName");
            AddField("QuoteDateTime", "Date");
            AddLookup("QuoteStatus", "Status", BLL.QuoteStatus.Find(), "Description");
            AddLookup("RequestedBy", "Requested By", BLL.Employees.Find(), "AKA");
            AddLookup("Supervisor", "Supervisor", BLL.Employees.Find(), "AKA");
            AddField("Margin");
            AddField("Notes");
            AddButton("Add Stock Items...", delegate
            {
                // The stock list adds its chosen items to this quote, so the quote needs its ID.
                if (RecordID > 0 || SaveRecord())
                {
                    // The browser is given this editor and reads the quote's ID through the Quote
                    // property.
                    using (BrowseStockItems stock = new BrowseStockItems(this))
                    {
                        stock.ShowDialog();
                    }
                    // Items the browser added are stored directly, so the list is reloaded to show
                    // them.
                    ReloadItems();
                }
            });
            // Line edits save through SaveQuoteItem rather than the plain save, so every line
            // saved here carries this quote's ID and a computed price.
            AddDetail("Quote Items",
                quoteID => BLL.QuoteItems.FindBy(QuoteItemFields.QuoteID, quoteID),
                itemID => new CRUDLookup<BE.QuoteItem>("Quote Item", itemID, BLL.QuoteItems.FindByID, SaveQuoteItem, BLL.QuoteItems.Delete,
                    "Quantity", "ItemCost", "DateRequiredBy", "ItemNotes"),
                itemID => BLL.QuoteItems.Delete(BLL.QuoteItems.FindByID(itemID)),
                "StockItemID", "Quantity", "ItemCost", "ItemPrice", "ItemNotes");
        }

        /// <summary>The quote being edited; the stock list reads its ID.</summary>
        public BE.Quote Quote
        {
            // Returns the live record, so the ID read is the one set by the most recent save.
            get { return Record; }
        }

        private bool SaveQuoteItem(ref BE.QuoteItem item)
        {
            // A line added here belongs to this quote; its price is the line total, as the stock list keeps it.
            item.QuoteID = RecordID;
            // For example, 2 at 45 gives an ItemPrice of 90. Any price typed on the line is
            // replaced.
            item.ItemPrice = item.Quantity * item.ItemCost;
            return BLL.QuoteItems.Save(ref item);
        }

        /// <summary>
        /// QuoteValue becomes the sum of stored ItemPrice values, for example 90 + 30 = 120. An
        /// unsaved quote keeps whatever QuoteValue it already had.
        /// </summary>
        protected override void GetDataFromControls()
        {
            base.GetDataFromControls();
            if (RecordID > 0)
            {
                decimal total = 0;
                foreach (BE.QuoteItem item in BLL.QuoteItems.FindBy(QuoteItemFields.QuoteID, RecordID))
                {
                    total += item.ItemPrice;
                }
                Record.QuoteValue = total;
            }
        }
    }

    public class CRUDInvoiceHeader : CRUDRecord<BE.InvoiceHeader>
    {
        public CRUDInvoiceHeader(int id)
            : this(id, 0, 0, null)
        {
        }

        /// <summary>A new invoice for a project's client.</summary>
        public CRUDInvoiceHeader(int clientID, int projectID)
            : this(0, clientID, projectID, null)
        {
        }

        /// <summary>The job's invoice: the one already raised for it, or a new one.</summary>
        public CRUDInvoiceHeader(BE.Job job)
            : this(JobInvoiceID(job), job.CustomerID, 0, job)
        {
        }

        /// <summary>
        /// All constructors end here; job is null except when invoicing a job, and then the project
        /// ID passed is 0.
        /// </summary>
        private CRUDInvoiceHeader(int id, int clientID, int projectID, BE.Job job)
            : base("Invoice", id, BLL.InvoiceHeaders.FindByID, BLL.InvoiceHeaders.Save, BLL.InvoiceHeaders.Delete)
        {
            // Order and quote numbers are copied from the job so the invoice can be matched back
            // to it.
            Defaults = inv =>
            {
                inv.InvoiceNum = BLL.Invoice_Prefs.GetNextInvoiceNum();
                inv.InvDate = DateTime.Today;
                inv.InvClient = clientID;
                inv.ProjectID = projectID;
                inv.RaisedBy = BLL.GlobalVars.gstrUser;
                if (job != null)
                {
                    inv.MasterJobNum = job.ID;
                    inv.OrderNum = job.CustJobNum;
                    inv.QuoteNum = job.QuoteNum;
                }
            };
            AddField("InvoiceNum", "Invoice Number");
            AddField("InvDate", "Date");
            AddLookup("InvClient", "Client", BLL.Customers.Find(), "MainName");
            AddField("OrderNum", "Order Number");
            AddField("QuoteNum", "Quote Number");
            AddLookup("InvStatus", "Status", BLL.InvoiceStatus.Find(), "Description");
            AddField("CreditNote");
            AddField("Paid");
            AddDetail("Invoice Lines",
                invID => BLL.InvoiceItems.FindBy(InvoiceItemFields.InvoiceID, invID),
                itemID => new CRUDLookup<BE.InvoiceItem>("Invoice Line", itemID, BLL.InvoiceItems.FindByID, SaveInvoiceItem, BLL.InvoiceItems.Delete,
                    "Descrip|Description", "Qty", "Rate", "GST"),
                itemID => BLL.InvoiceItems.Delete(BLL.InvoiceItems.FindByID(itemID)),
                "Descrip", "Qty", "Rate", "ItemAmount", "GST");
        }

        /// <summary>
        /// Returns the ID of the first invoice whose MasterJobNum equals the job's ID, or 0 when
        /// none is found; the constructor passes that value on as the record ID.
        /// </summary>
        private static int JobInvoiceID(BE.Job job)
        {
            List<BE.InvoiceHeader> raised = BLL.InvoiceHeaders.FindBy(InvoiceHeaderFields.MasterJobNum, job.ID);
            return raised.Count > 0 ? raised[0].ID : 0;
        }

        private bool SaveInvoiceItem(ref BE.InvoiceItem item)
        {
            item.InvoiceID = RecordID;
            // For example, 5 at 80 gives an ItemAmount of 400. The GST field is saved as entered
            // and is not part of this amount.
            item.ItemAmount = item.Qty * item.Rate;
            return BLL.InvoiceItems.Save(ref item);
        }

        /// <summary>
        /// InvTotal is the sum of stored ItemAmount values. BalanceOwing is 0 when Paid is ticked
        /// and the full total otherwise, so an unpaid 400 invoice owes 400.
        /// </summary>
        protected override void GetDataFromControls()
        {
            base.GetDataFromControls();
            if (RecordID > 0)
            {
                decimal total = 0;
                foreach (BE.InvoiceItem item in BLL.InvoiceItems.FindBy(InvoiceItemFields.InvoiceID, RecordID))
                {
                    total += item.ItemAmount;
                }
                Record.InvTotal = total;
                Record.BalanceOwing = Record.Paid ? 0 : total;
            }
        }
    }

    /// <summary>A service template with the stock items its service uses.</summary>
    public class CRUDEquipmentServiceTemplate : CRUDRecord<BE.EquipmentServiceTemplate>
    {
        /// <summary>Read by the stock list when it adds items to this template.</summary>
        public int serviceTemplateID;

        /// <summary>
        /// No Defaults are set, so a new template starts with the entity's own initial values.
        /// </summary>
        public CRUDEquipmentServiceTemplate(int id)
            : base("Service Template", id, BLL.EquipmentServiceTemplates.FindByID, BLL.EquipmentServiceTemplates.Save, BLL.EquipmentServiceTemplates.Delete)
        {
            AddField("ServiceName");
            AddField("ServiceType");
            AddLookup("EquipType", "Equipment Type", BLL.EquipmentTypes.Find(), "Description");
            AddField("IntervalHours");
            AddField("IntervalKilometres");
            AddField("PartsRequired");
            AddField("ServiceDetails");
            AddButton("Add Stock Items...", delegate
            {
                if (RecordID > 0 || SaveRecord())
                {
                    // Set before the browser opens, because the browser reads this field to know
                    // which template it is adding to.
                    serviceTemplateID = RecordID;
                    using (BrowseStockItems stock = new BrowseStockItems(this))
                    {
                        stock.ShowDialog();
                    }
                    ReloadItems();
                }
            });
            AddDetail("Stock Items",
                templateID => BLL.EquipmentServiceTemplateStockItems.FindBy(EquipmentServiceTemplateStockItemFields.ServiceTemplateID, templateID),
                itemID => new CRUDLookup<BE.EquipmentServiceTemplateStockItem>("Template Stock Item", itemID, BLL.EquipmentServiceTemplateStockItems.FindByID, SaveTemplateItem, BLL.EquipmentServiceTemplateStockItems.Delete,
                    "StockItemID|Stock Item ID", "Qty"),
                itemID => BLL.EquipmentServiceTemplateStockItems.Delete(BLL.EquipmentServiceTemplateStockItems.FindByID(itemID)),
                "StockItemID", "Qty");
        }

        /// <summary>
        /// Only the template ID is stamped; template lines have no amount to compute.
        /// </summary>
        private bool SaveTemplateItem(ref BE.EquipmentServiceTemplateStockItem item)
        {
            item.ServiceTemplateID = RecordID;
            return BLL.EquipmentServiceTemplateStockItems.Save(ref item);
        }

        /// <summary>
        /// Keeps serviceTemplateID in step with the loaded record and refreshes the stock item list
        /// with it.
        /// </summary>
        public override void RefreshData()
        {
            base.RefreshData();
            serviceTemplateID = RecordID;
            ReloadItems();
        }
    }
}
