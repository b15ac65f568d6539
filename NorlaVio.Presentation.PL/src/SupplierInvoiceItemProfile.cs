/*
 * Builds a PE.SupplierInvoiceItemProfile from one invoice line plus the stock item and purchase
 * order item it references. The line must exist, because its StockItemID and POItemID are read
 * without a null check. The two related lookups are assigned even when they return null.
 */
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.Presentation.PE;

namespace NorlaVio.Presentation.PL
{
    public class SupplierInvoiceItemProfile
    {
        public static NorlaVio.Presentation.PE.SupplierInvoiceItemProfile FindByID(int nID)
        {
            NorlaVio.Presentation.PE.SupplierInvoiceItemProfile itemProfile = new NorlaVio.Presentation.PE.SupplierInvoiceItemProfile();
            NorlaVio.BusinessEntities.SupplierInvoiceItem oItem = NorlaVio.BusinessLogicLayer.SupplierInvoiceItems.FindByID(nID);
            itemProfile.InvoiceItem = oItem;

            StockItem oSi = StockItems.FindByID(oItem.StockItemID);
            itemProfile.StockItem = oSi;

            PurchaseOrderItem oPi = PurchaseOrderItems.FindByID(oItem.POItemID);
            itemProfile.PurchaseOrderItem = oPi;

            return itemProfile;

        }
    }
}
