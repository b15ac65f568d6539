/*
 * Ten members take implicit values 0 through 9 in declaration order, so ItemNotes is 9.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum QuoteItemFields
    {
        ID,
        QuoteID,
        EmployeeID,
        StockItemID,
        Quantity,
        ItemCost,
        ItemPrice,
        DateToOrderBy,
        DateRequiredBy,
        ItemNotes
    }
}
