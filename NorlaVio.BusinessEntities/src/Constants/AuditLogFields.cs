/*
 * Field names of the AuditLog entity, implicitly valued from ID 0 through WSID 4.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///AuditLog Entity
	/// </summary>
    public enum AuditLogFields
	{
		ID,
		ActivityDate,
		ActivityType,
		EmpID,
		WSID
	}
}
