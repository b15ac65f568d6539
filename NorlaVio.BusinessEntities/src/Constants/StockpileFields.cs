/*
 * Nine members numbered 0 to 8; Tonnes is 5 here against 2 in StockpileAdjustmentFields.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum StockpileFields
    {
        ID,
        StockpileLocation,
        StockpileName,
        StockpileType,
        OpeningBalance,
        Tonnes,
        DateAdjusted,
        PrintOrder,
        RunningTotalID
    }
}
