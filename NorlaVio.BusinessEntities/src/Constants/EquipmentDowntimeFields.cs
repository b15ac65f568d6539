/*
 * Equipment downtime fields with implicit values 0 to 5, ending with Shift as 5.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum EquipmentDowntimeFields
	{
		ID,
        EquipmentID,
        EquipmentType,
        DowntimeReason,
        DowntimeDate,
        Shift
	}
}
