/*
 * Field names of the DamageType entity: ID 0, StatusCode 1, Description 2, IsActive 3.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///DamageType Entity
	/// </summary>
    public enum DamageTypeFields
	{
		ID,
		StatusCode,
		Description,
		IsActive
	}
}
