/*
 * Names three fields, implicitly numbered 0 to 2, from ID to CertificationID.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum EquipTypeCertificationFields
	{
		ID,
		EquipTypeID,
		CertificationID
	}
}
