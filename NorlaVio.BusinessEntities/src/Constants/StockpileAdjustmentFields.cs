/*
 * Five members numbered 0 to 4 by position; Tonnes is 2.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum StockpileAdjustmentFields
    {
        ID,
        StockpileParent,
        Tonnes,
        DateAdjusted,
        AdjustmentReason
    }
}
