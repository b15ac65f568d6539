/*
 * Nine members take values 0 to 8; FromLocation is 4 and ToLocation 5.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum StockTransferFields
    {
        ID,
        StockItemID,
        StockCode,
        QtyTransferred,
        FromLocation,
        ToLocation,
        ActivityDate,
        EmpID,
        ActivityType
    }
}
