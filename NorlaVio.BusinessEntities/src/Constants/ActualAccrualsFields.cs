/*
 * Field names of the ActualAccruals entity, numbered from 0; the twelve month members follow YTD
 * in one unbroken run, January 9 through December 20.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///ActualAccruals Entity
	/// </summary>
    public enum ActualAccrualsFields
	{
		ID,
		ActualYear,
		DateUpdated,
		Activity,
		Department,
		BudgetItem,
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
		December,
		UpdateTo
	}
}
