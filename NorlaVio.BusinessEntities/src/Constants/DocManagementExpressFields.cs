/*
 * Field names of the DocManagementExpress entity, valued 0 to 16; it has no ReviewDate or
 * DocTitle, so FileType is 2 here but 3 in DocManagementFields.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///DocManagementExpress Entity
	/// </summary>
    public enum DocManagementExpressFields
	{
		ID,
		DateIn,
		FileType,
		DocType,
		DocCategory,
		DocPath,
		Revision,
		Supervisor,
		DocUsed,
		CustomerID,
		EquipID,
		EquipTypeID,
		JobID,
		JobTypeID,
		ProjectID,
		ChangeDate,
		ChangedBy
	}
}
