/*
 * Service template fields with implicit values in declaration order, from ID as 0 to PartsRequired
 * as 9.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum EquipmentServiceTemplateFields
	{
		ID,
        ParentID,
        EquipID,
        EquipType,
        ServiceType,
        ServiceName,
        IntervalHours,
        IntervalKilometres,
        ServiceDetails,
        PartsRequired
	}
}
