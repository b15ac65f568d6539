/*
 * Field names of the CertificationCategory entity, with implicit values ID 0, Description 1,
 * CertificationType 2 and SerialChange 3.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///CertificationCategory Entity
	/// </summary>
    public enum CertificationCategoryFields
	{
		ID,
		Description,
		CertificationType,
		SerialChange
	}
}
