/*
 * Equipment type fields with implicit values from ID as 0 to AutoRaiseNextJob as 8.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum EquipmentTypeFields
	{
		ID,
        Description,
        Capacity,
        HourTarget,
        HourNotifFlag,
        KilometreNotifFlag,
        MonthNotifFlag,
        ServiceCycleDays,
        AutoRaiseNextJob
	}
}
