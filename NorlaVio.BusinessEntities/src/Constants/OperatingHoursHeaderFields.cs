/*
 * Operating hours header fields, implicitly numbered from ID as 0 to Comments as 10.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum OperatingHoursHeaderFields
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
		Comments
	}
}
