/*
 * Fire equipment fields with implicit values in declaration order, from ID as 0 to Condition as
 * 10.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum FireEquipmentFields
	{
        ID,
        ParentID,
        FireType,
        Location,
        Size,
        Rating,
        LOC,
        LastPressureTest,
        NextPressureTest,
        ServiceLevel,
        Condition
	}
}
