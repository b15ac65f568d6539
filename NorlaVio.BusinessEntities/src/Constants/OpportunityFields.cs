/*
 * Opportunity fields with implicit values from ID as 0 to EquipID as 9.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum OpportunityFields
	{
		ID,
		OpportunityType,
		VisitDate,
		EmpID,
		ContactID,
		Notes,
		FollowUpDate,
		CustomerID,
		JobID,
		EquipID
	}
}
