/*
 * Field names of the Drilling entity, numbered 0 to 16; the seven Hours members run in one
 * unbroken block from DrillHours 8 to MiscHours 14.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///Drilling Entity
	/// </summary>
    public enum DrillingFields
	{
		ID,
		DrillDate,
		Shift,
		DocketNumber,
		Operator,
		Pattern,
		DrillNumber,
		DrillMetres,
		DrillHours,
		StandByHours,
		TrammingHours,
		BreakdownHours,
		MineDelayHours,
		MaintHours,
		MiscHours,
		DefectNotes,
		Comments
	}
}
