/*
 * Field names of the CoalPrep entity, each valued by its position, from ID 0 to SafetyComment 8.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///CoalPrep Entity
	/// </summary>
    public enum CoalPrepFields
	{
		ID,
		PrepDate,
		PlantFeed,
		WashedProduct,
		HoursRun,
		AshPercentage,
		Shift,
		DailyComment,
		SafetyComment
	}
}
