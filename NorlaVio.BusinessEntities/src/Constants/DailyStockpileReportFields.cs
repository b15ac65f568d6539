/*
 * Field names of the DailyStockpileReport entity, valued by position: ID 0, ReportDate 1, Activity
 * 2, Stockpile 3, Amount 4.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///DailyStockpileReport Entity
	/// </summary>
    public enum DailyStockpileReportFields
	{
		ID,
		ReportDate,
		Activity,
		Stockpile,
		Amount
	}
}
