/*
 * Field names of the DailyReport entity, valued 0 to 16; the Month and Year actual, target and
 * variance triples fill 9 through 14.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///DailyReport Entity
	/// </summary>
    public enum DailyReportFields
	{
		ID,
		ReportDate,
		ReportSection,
		Department,
		Shift,
		Crew,
		Activity,
		Actual,
		Target,
		MonthActual,
		MonthTarget,
		MonthVariance,
		YearActual,
		YearTarget,
		YearVariance,
		OpeningBalance,
		Comments
	}
}
