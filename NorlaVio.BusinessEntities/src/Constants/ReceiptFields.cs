/*
 * Eight members numbered 0 to 7 by position, ending with UpdateUser at 6 and Updated at 7.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum ReceiptFields
    {
        ID,
        ReceiptNum,
        ReceiptDate,
        InvoiceNum,
        PaymentType,
        Banked,
        UpdateUser,
        Updated
    }
}
