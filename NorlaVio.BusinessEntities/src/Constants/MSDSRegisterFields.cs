/*
 * MSDS register fields with implicit values from ID as 0 to MSDSDocs as 8.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum MSDSRegisterFields
	{
		ID,
		StockID,
		SupplierID,
		IssueDate,
		EmergencyPhone,
		NOHSCClass,
		Approved,
		ApprovalDate,
		MSDSDocs
	}
}
