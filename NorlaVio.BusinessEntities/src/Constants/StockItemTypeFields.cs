/*
 * Three members numbered 0, 1 and 2; UsageType is 2.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum StockItemTypeFields
    {
        ID,
        Description,
        UsageType
    }
}
