/*
 * License fields with implicit values from ID as 0 to DocID as 8.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum LicensesFields
	{
		ID,
		EmpID,
		LicenseType,
		EquipmentTypeID,
		LicenseDetails,
		AcquiredDate,
		RenewalDate,
		AuthorisedBy,
		DocID
	}
}
