/*
 * Field names of the BudgetForecast entity, numbered from 0; the months run from January 7 to
 * December 18, and YearTotal 19 follows them.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///BudgetForecast Entity
	/// </summary>
    public enum BudgetForecastFields
	{
		ID,
		BudgetYear,
		DateCommenced,
		Activity,
		Department,
		BudgetItem,
		OpeningBalance,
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
		December,
		YearTotal
	}
}
