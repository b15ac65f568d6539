/*
 * Equipment certification fields, implicitly numbered from ID as 0 to DocID as 6.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum EquipCertificationFields
	{
		ID,
		EquipID,
		CertificationType,
		Certified,
		CertificationApproval,
		ExpiryDate,
		DocID
	}
}
