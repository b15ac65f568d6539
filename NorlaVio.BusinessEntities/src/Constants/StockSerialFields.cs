/*
 * Thirteen members numbered 0 to 12 in order; SerialNumber is 5, BatchNumber 6, and Notes last at
 * 12.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum StockSerialFields
    {
        ID,
        StockItemID,
        PurchaseOrderID,
        Condition,
        AmountUsed,
        SerialNumber,
        BatchNumber,
        StockType,
        SupplierID,
        SupplierInvoiceID,
        ProjectID,
        LocationID,
        Notes
    }
}
