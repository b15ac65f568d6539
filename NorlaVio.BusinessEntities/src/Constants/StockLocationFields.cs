/*
 * Four members with implicit values 0 to 3; Qty is 3.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum StockLocationFields
    {
        ID,
        StockItemID,
        LocationID,
        Qty
    }
}
