/*
 * Operating hour fields, implicitly numbered from ID as 0 to Comments as 30.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum OperatingHourFields
	{
		ID,
		DocketNumber,
		DocketDate,
		Department,
		EquipmentID,
		Operator,
		EquipmentType,
		Shift,
		Crew,
		Employer,
		/// <summary>
		/// The members before StartHours (10) match OperatingHoursHeaderFields by name and value,
		/// but Comments differs: it is 30 here and 10 there.
		/// </summary>
		StartHours,
		FinishHours,
		MachineStartHours,
		MachineFinishHours,
		Location,
		Pad,
		Source,
		Destination,
		Stockpile,
		LoadTonnes,
		LoadHours,
		Material,
		Loads,
		CostCode,
		TruckNumber,
		TonnesPosted,
		MachineHoursPosted,
		HoursPosted,
		Details,
		Hazards,
		Comments
	}
}
