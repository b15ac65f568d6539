/*
 * Lists the given stock items and, when CreatePurchaseOrders runs, raises one purchase order per
 * supplier found among them. For each item it adds an order line, raises the item's on-order
 * quantity and saves both. It then saves each order's total and writes an audit entry per order.
 * The orders go into the public PurchaseOrders list, which the second grid shows through bsOrders.
 * Double-clicking a row there opens that order. Items without a supplier are not ordered and are
 * named in a message at the end.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;

using DevExpress.XtraEditors;
using DevExpress.XtraGrid.Views.Grid;

using BE = NorlaVio.BusinessEntities;
using BLL = NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Raises purchase orders for stock items that are short: one order per supplier, a line per
    /// item for its re-order quantity (at least one), for the job when one is given. The items and
    /// the orders raised are listed; an order opens on double-click.
    /// </summary>
    public class ProcessJobParts : DialogForm
    {
        /// <summary>
        /// Kept by reference and read only when CreatePurchaseOrders runs, so the grid and the
        /// orders both use the caller's list.
        /// </summary>
        private readonly List<BE.StockItem> items;
        /// <summary>
        /// 0 when built through the title constructor; the audit text names a job only when this is
        /// above 0.
        /// </summary>
        private readonly int jobID;
        private readonly BindingSource bsOrders = new BindingSource();

        /// <summary>The orders raised by CreatePurchaseOrders.</summary>
        public List<BE.PurchaseOrder> PurchaseOrders = new List<BE.PurchaseOrder>();

        public ProcessJobParts(List<BE.StockItem> items, int jobID)
            : this(items, jobID, "Order Parts for Job")
        {
        }

        public ProcessJobParts(List<BE.StockItem> items, string title)
            : this(items, 0, title)
        {
        }

        private ProcessJobParts(List<BE.StockItem> items, int jobID, string title)
        {
            this.items = items;
            this.jobID = jobID;
            this.Text = title;
            this.FormBorderStyle = FormBorderStyle.Sizable;
            AddGrid(items, 200, "StockCode", "Description", "SupplierID", "OnHandQty", "OnOrderQty", "ReOrderQty");
            // Bound to the same list instance that CreatePurchaseOrders fills, so orders added
            // there show once ResetBindings is called.
            bsOrders.DataSource = PurchaseOrders;
            GridView gvwOrders = AddGrid(bsOrders, 150, "PONumber", "SupplierID", "OrderDate", "OrderTotal", "JobID");
            gvwOrders.DoubleClick += delegate
            {
                if (gvwOrders.GetFocusedRow() != null)
                {
                    // The order's ID comes from the focused row; the row is a saved order, since
                    // orders are saved before they are added to the list.
                    using (CRUDPurchaseOrder po = new CRUDPurchaseOrder(Convert.ToInt32(gvwOrders.GetFocusedRowCellValue("ID"))))
                    {
                        po.ShowDialog();
                    }
                }
            };
            AddButton("Close", DialogResult.Cancel, delegate { Close(); });
        }

        public List<BE.PurchaseOrder> CreatePurchaseOrders()
        {
            Dictionary<int, BE.PurchaseOrder> bySupplier = new Dictionary<int, BE.PurchaseOrder>();
            List<string> noSupplier = new List<string>();
            // IDs of items already handled, local to one call.
            HashSet<int> done = new HashSet<int>();

            foreach (BE.StockItem item in items)
            {
                // An item listed twice (two job lines) is ordered once.
                if (item == null || !done.Add(item.ID))
                {
                    continue;
                }
                // A SupplierID of 0 is taken as no supplier; the item is named in the closing
                // message and its stock is left unchanged.
                if (item.SupplierID == 0)
                {
                    noSupplier.Add(item.Description);
                    continue;
                }

                BE.PurchaseOrder po;
                // The first item of a supplier creates and saves the order, so po.ID is ready for
                // its lines; later items reuse it. For example, items with suppliers 5, 7 and 5
                // give two orders, the first with two lines.
                if (!bySupplier.TryGetValue(item.SupplierID, out po))
                {
                    po = new BE.PurchaseOrder();
                    po.PONumber = BLL.StockControl_Prefs.GetNextPONum();
                    po.OrderDate = DateTime.Today;
                    po.SupplierID = item.SupplierID;
                    po.JobID = jobID;
                    BLL.PurchaseOrders.Save(ref po);
                    bySupplier.Add(item.SupplierID, po);
                    PurchaseOrders.Add(po);
                }

                // A ReOrderQty of 12 orders 12; a ReOrderQty of 0 or below orders 1.
                decimal qty = item.ReOrderQty > 0 ? item.ReOrderQty : 1;
                BE.PurchaseOrderItem line = CRUDPurchaseOrderItem.ForStockItem(po.ID, item, qty);
                BLL.PurchaseOrderItems.Save(ref line);
                // The total is built up in memory and written by the second Save below.
                po.OrderTotal += line.ItemTotal;

                // Copied to a local because a foreach variable is read-only and cannot be passed
                // by ref.
                BE.StockItem stock = item;
                stock.OnOrderQty += qty;
                BLL.StockItems.Save(ref stock);
            }

            foreach (BE.PurchaseOrder po in PurchaseOrders)
            {
                // Same ref restriction as above; this second Save stores the totals built up in
                // the loop.
                BE.PurchaseOrder saved = po;
                BLL.PurchaseOrders.Save(ref saved);
                BLL.Utils.UpdateAudit("RAISE Purchase Order: " + po.PONumber + (jobID > 0 ? " for job " + jobID : ""));
            }
            bsOrders.ResetBindings(false);

            if (noSupplier.Count > 0)
            {
                XtraMessageBox.Show("These items have no default supplier and were not ordered:" + Environment.NewLine + string.Join(Environment.NewLine, noSupplier.ToArray()), "Not ordered");
            }
            // Returns the field itself, not a copy.
            return PurchaseOrders;
        }
    }
}
