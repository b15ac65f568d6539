/*
 * Ten members numbered 0 to 9; ItemAmount, ItemTotal and GST are 6, 7 and 8.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum SupplierInvoiceItemFields
    {
        ID,
        InvoiceID,
        POItemID,
        StockCode,
        QtyDelivered,
        StockItemID,
        ItemAmount,
        ItemTotal,
        GST,
        GLCode
    }
}
