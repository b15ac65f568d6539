/*
 * Builds a PE.SupplierInvoice for one invoice. It holds the invoice record, a profile for each
 * invoice line, a running subtotal and GST total, the serial numbers received against the invoice,
 * every stock item type, and the supplier and purchase order the invoice references. Find produces
 * one such profile per invoice by calling FindByID for each.
 */
using System.Collections.Generic;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.Presentation.PE;
using SupplierInvoiceItemFields = NorlaVio.BusinessEntities.Constants.SupplierInvoiceItemFields;
using StockSerialFields = NorlaVio.BusinessEntities.Constants.StockSerialFields;


namespace NorlaVio.Presentation.PL
{
    public class SupplierInvoice
    {
        public static NorlaVio.Presentation.PE.SupplierInvoice FindByID(int nID)
        {
            NorlaVio.Presentation.PE.SupplierInvoice itemProfile = new NorlaVio.Presentation.PE.SupplierInvoice();
            // The invoice must exist, because its SupplierID and PurchaseOrderID are read later
            // without a null check.
            NorlaVio.BusinessEntities.SupplierInvoice oItem = NorlaVio.BusinessLogicLayer.SupplierInvoices.FindByID(nID);
            itemProfile.Invoice = oItem;

            // Lines are matched by InvoiceID, so an invoice with no lines gets an empty
            // invoiceItems list and adds nothing to the totals.
            List<SupplierInvoiceItem> ssitems = SupplierInvoiceItems.FindBy(SupplierInvoiceItemFields.InvoiceID,nID);
            

            itemProfile.invoiceItems = new List<NorlaVio.Presentation.PE.SupplierInvoiceItemProfile>();
            foreach (SupplierInvoiceItem si in ssitems)
            {
                // Calculate GST
                itemProfile.InvoiceSubtotal += si.ItemTotal;
                // GST is added only for lines whose GST flag is false, at GlobalVars.gdecTaxRate.
                // Lines flagged true count toward the subtotal only. For example, lines of 100
                // (false) and 50 (true) at a rate of 0.1 give a subtotal of 150 and GST of 10.
                if (si.GST == false)
                {
                    itemProfile.InvoiceGST += si.ItemTotal * GlobalVars.gdecTaxRate;
                }

                // Each line is re-read by its ID as a SupplierInvoiceItemProfile and added as
                // returned.
                itemProfile.invoiceItems.Add(SupplierInvoiceItemProfile.FindByID(si.ID));
            }

            List<StockItem> oItems = new List<StockItem>();
            foreach (SupplierInvoiceItem suppliancy in ssitems)
            {
                StockItem o = StockItems.FindByID(suppliancy.StockItemID);
                if (o!= null)
                {
                    oItems.Add(o);
                }

            }

            // Get the serials
            List<StockSerial> oStockSerials = StockSerials.FindBy(StockSerialFields.SupplierInvoiceID, nID);
            // Serials are matched to the invoice as a whole, not to individual lines.
            itemProfile.Serials = oStockSerials;

            // Get the stock types for use later
            List<StockItemType> oSTypes = StockItemTypes.Find();
            // This is the full list of stock item types, not only the types on this invoice.
            itemProfile.StockTypes = oSTypes;

            // Get Supplier
            Supplier supplier = Suppliers.FindByID(oItem.SupplierID);
            // Supplier and PO are assigned only when found, so unmatched IDs leave them at their
            // defaults.
            if (supplier != null)
            {
                itemProfile.Supplier = supplier;
            }

            // Get PO
            PurchaseOrder po = PurchaseOrders.FindByID(oItem.PurchaseOrderID);
            if (po != null)
            {
                itemProfile.PO = po;
            }
            return itemProfile;

        }

        /// <summary>
        /// Each invoice is rebuilt through FindByID, so the cost grows with every invoice's line
        /// count.
        /// </summary>
        public static List<NorlaVio.Presentation.PE.SupplierInvoice> Find()
        {
            List<NorlaVio.Presentation.PE.SupplierInvoice> itemProfiles = new List<NorlaVio.Presentation.PE.SupplierInvoice>();
            List<NorlaVio.BusinessEntities.SupplierInvoice> oItems = NorlaVio.BusinessLogicLayer.SupplierInvoices.Find();
            foreach (NorlaVio.BusinessEntities.SupplierInvoice oItem in oItems)
            {
                NorlaVio.Presentation.PE.SupplierInvoice itemProfile = NorlaVio.Presentation.PL.SupplierInvoice.FindByID(oItem.ID);
                itemProfiles.Add(itemProfile);
            }
            return itemProfiles;
        }
    }
}
