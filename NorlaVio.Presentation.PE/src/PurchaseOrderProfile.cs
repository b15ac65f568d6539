/*
 * Collects a purchase order with its item profiles, stock control preferences, supplier, courier,
 * equipment, customer and supplier invoices. All members are plain auto-properties with no logic,
 * so lists are null until assigned.
 */
using System.Collections.Generic;

using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class PurchaseOrderProfile
    {
        public int ID
        {
            get;
            set;
        }

        public PurchaseOrder PurchaseOrder
        {
            get;
            set;
        }

        public List<POItemProfile> orderItems
        {
            get;
            set;
        }

        public StockControl_Pref Prefs
        {
            get;
            set;
        }

        public Supplier Supplier
        {
            get;
            set;
        }

        public Courier Courier
        {
            get;
            set;
        }

        public Equipment Equipment
        {
            get;
            set;
        }

        public Customer Customer
        {
            get;
            set;
        }

        /// <summary>
        /// Fully qualified because inside this namespace the bare name SupplierInvoice resolves to
        /// the PE class of that name.
        /// </summary>
        public List<BusinessEntities.SupplierInvoice> supInvoices
        {
            get;
            set;
        }
    }
}
