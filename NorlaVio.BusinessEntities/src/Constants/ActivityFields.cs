/*
 * Field names of the Activity entity, valued in declaration order from ID 0 through Details 7.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///Activity Entity
	/// </summary>
    public enum ActivityFields
	{
		ID,
		ActivityDate,
		ActivityUser,
		ActivityType,
		CustomerID,
		JobID,
		EquipID,
		Details
	}
}
