/*
 * Field names of the CustomerSiteCondition entity: ID is 0 and Description is 1.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///CustomerSiteCondition Entity
	/// </summary>
    public enum CustomerSiteConditionFields
	{
		ID,
		Description
	}
}
