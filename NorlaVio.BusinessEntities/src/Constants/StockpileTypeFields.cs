/*
 * Three members with implicit values 0, 1 and 2; DailyReport is 2.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum StockpileTypeFields
    {
        ID,
        TypeName,
        DailyReport
    }
}
