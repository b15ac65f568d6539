/*
 * Presentation-side supplier invoice that wraps the business entity of the same name with its
 * amounts, supplier, purchase order, category, item profiles, stock types, stock items, serials
 * and transfers.
 */
using System.Collections.Generic;

using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class SupplierInvoice
    {
        public int ID
        {
            get;
            set;
        }

        /// <summary>
        /// Qualified because the bare name here would resolve to this class itself.
        /// </summary>
        public BusinessEntities.SupplierInvoice Invoice
        {
            get;
            set;
        }

        /// <summary>
        /// InvoiceGST and InvoiceSubtotal are stored decimals defaulting to 0; neither is summed
        /// from invoiceItems here.
        /// </summary>
        public decimal InvoiceGST
        {
            get;
            set;
        }

        public decimal InvoiceSubtotal
        {
            get;
            set;
        }

        public Supplier Supplier
        {
            get;
            set; 
        }

        public PurchaseOrder PO
        {
            get;
            set;
        }

        public ProductCategory Category
        {
            get;
            set;
        }

        public List<SupplierInvoiceItemProfile> invoiceItems
        {
            get;
            set;
        }

        public List<StockItemType> StockTypes
        {
            get;
            set;
        }

        public List<StockItem> stockItems
        {
            get;
            set;
        }

        public List<StockSerial> Serials
        {
            get;
            set;
        }
        
        public List<StockTransfer> Transfers
        {
            get;
            set;
        }
    }
}
