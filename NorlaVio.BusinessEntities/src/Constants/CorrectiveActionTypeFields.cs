/*
 * Field names of the CorrectiveActionType entity, valued by position: ID 0, ActionCode 1,
 * Description 2.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///CorrectiveActionType Entity
	/// </summary>
    public enum CorrectiveActionTypeFields
	{
		ID,
		ActionCode,
		Description
	}
}
