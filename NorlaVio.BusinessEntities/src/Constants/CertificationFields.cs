/*
 * Field names of the Certification entity: fifteen members numbered 0 to 14 in order, so adding
 * one mid-list shifts the value of every later member.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///Certification Entity
	/// </summary>
    public enum CertificationFields
	{
		ID,
		CertifName,
		GroupID,
		TypeID,
		CategoryID,
		AssetID,
		AssetTypeID,
		EmployeeID,
		DocID,
		AuthorisedBy,
		CertificationDate,
		ExpiryDate,
		RenewalInterval,
		CertificationApproval,
		Notes
	}
}
