/*
 * Ten members take implicit values 0 to 9 by position; Paid is 9.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum SupplierInvoiceFields
    {
        ID,
        SupplierID,
        InvoiceNum,
        InvoiceDate,
        PurchaseOrderID,
        InvoiceTotal,
        Comments,
        Invoice,
        DeliveryDocket,
        Paid
    }
}
