/*
 * Pre-start fields with implicit values in declaration order, from ID as 0 to Notes as 11.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum PreStartFields
	{
        ID,
        EquipmentID,
        AssetTypeID,
        PreStartDate,
        Operator,
        FormNum,
        EquipHours,
        EquipKlms,
        FuelUsed,
        ProjectID,
        JobID,
        Notes
	}
}
