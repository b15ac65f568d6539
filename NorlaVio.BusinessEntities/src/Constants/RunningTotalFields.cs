/*
 * Members are numbered from 0 by position, so each month member equals its calendar month plus 7:
 * January is 8, December is 19.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum RunningTotalFields
    {
        ID,
        ActualYear,
        DateUpdated,
        Department,
        Activity,
        OpeningBalance,
        MTD,
        YTD,
        January,
        February,
        March,
        April,
        May,
        June,
        July,
        August,
        September,
        October,
        November,
        December
    }
}
