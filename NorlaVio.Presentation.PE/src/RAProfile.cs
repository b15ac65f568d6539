/*
 * Pairs a return approval with its stock item, supplier, purchase order and supplier invoice.
 */
using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class RAProfile
    {
        public ReturnApproval ReturnApproval
        { 
            get;
            set; 
        }

        public StockItem StockItem
        {
            get;
            set;
        }

        public Supplier Supplier
        {
            get;
            set;
        }

        public PurchaseOrder PurchaseOrder
        {
            get;
            set;
        }

        /// <summary>
        /// Qualified to pick the business entity rather than this namespace's own SupplierInvoice
        /// class.
        /// </summary>
        public BusinessEntities.SupplierInvoice Invoice
        {
            get;
            set;
        }
    }
}
