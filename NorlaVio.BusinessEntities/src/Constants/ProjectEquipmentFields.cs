/*
 * Project equipment fields, implicitly numbered 0 to 2, from ID to EquipID.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum ProjectEquipmentFields
	{
		ID,
		ProjectID,
		EquipID
	}
}
