/*
 * Links one supplier invoice item to its stock item and a purchase order item; SupplierInvoice
 * keeps a list of these.
 */
using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class SupplierInvoiceItemProfile
    {
        public SupplierInvoiceItem InvoiceItem
        {
            get;
            set; 
        }

        public StockItem StockItem
        {
            get;
            set; 
        }

        public PurchaseOrderItem PurchaseOrderItem
        {
            get;
            set;
        }
    }
}
