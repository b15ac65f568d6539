/*
 * Field names of the DamageResponse entity: ID 0, Description 1, IsActive 2.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///DamageResponse Entity
	/// </summary>
    public enum DamageResponseFields
	{
		ID,
		Description,
		IsActive
	}
}
