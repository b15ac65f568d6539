/*
 * Field names of the Blasting entity, valued from ID 0 to Comments 9; inserting a member renumbers
 * every member after it.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///Blasting Entity
	/// </summary>
    public enum BlastingFields
	{
		ID,
		BlastDate,
		DocketNumber,
		PatternID,
		ShotFirer,
		Burden,
		Spacing,
		HolesLoaded,
		AverageDepth,
		Comments
	}
}
