/*
 * Field names of the DailyShiftReport entity, numbered from ID 0 to Target 9, with SubActivty at
 * 7.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///DailyShiftReport Entity
	/// </summary>
    public enum DailyShiftReportFields
	{
		ID,
		ReportDate,
		ReportSection,
		Department,
		Shift,
		Crew,
		Activity,
		SubActivty,
		Actual,
		Target
	}
}
