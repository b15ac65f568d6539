/*
 * Ten members take values 0 through 9 in declaration order, so Outcome is 7.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum ReturnApprovalFields
    {
        ID,
        StockItemID,
        SerialID,
        RANum,
        RADate,
        SupplierID,
        InvoiceID,
        Outcome,
        Notes,
        Comments
    }
}
