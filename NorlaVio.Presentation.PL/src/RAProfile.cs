/*
 * Builds a PE.RAProfile for one return approval, with its stock item, its supplier, its supplier
 * invoice and the purchase order that invoice belongs to. An unknown ID returns an empty profile.
 */
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.Presentation.PE;

namespace NorlaVio.Presentation.PL
{
    public class RAProfile
    {
        public static NorlaVio.Presentation.PE.RAProfile FindByID(int nID)
        {
            NorlaVio.Presentation.PE.RAProfile RAProfile = new NorlaVio.Presentation.PE.RAProfile();
            ReturnApproval oRA = ReturnApprovals.FindByID(nID);
            if (oRA != null)
            {
                RAProfile.ReturnApproval = oRA;

                StockItem oStockItem = StockItems.FindByID(oRA.StockItemID);
                RAProfile.StockItem = oStockItem;

                Supplier oSupplier = Suppliers.FindByID(oRA.SupplierID);
                RAProfile.Supplier = oSupplier;

                NorlaVio.BusinessEntities.SupplierInvoice oSupInvoice = SupplierInvoices.FindByID(oRA.InvoiceID);
                RAProfile.Invoice = oSupInvoice;

                // The purchase order is reached through the invoice, not the approval. The invoice
                // must therefore exist, because its PurchaseOrderID is read without a null check.
                PurchaseOrder oPurchaseOrder = PurchaseOrders.FindByID(oSupInvoice.PurchaseOrderID);
                RAProfile.PurchaseOrder = oPurchaseOrder;
            }
            return RAProfile;
        }
    }
}
