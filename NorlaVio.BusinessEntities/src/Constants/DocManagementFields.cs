/*
 * Field names of the DocManagement entity: 34 members valued 0 to 33 by position, ending with
 * DocBlob.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///DocManagement Entity
	/// </summary>
    public enum DocManagementFields
	{
		ID,
		DateIn,
		ReviewDate,
		FileType,
		DocType,
		DocTitle,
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
		/// <summary>
		/// EmployeeID through QuoteID (17 to 27) have no counterpart in DocManagementExpressFields,
		/// which is why ChangeDate is 28 here but 15 there.
		/// </summary>
		EmployeeID,
		TimeSheetID,
		PreStartID,
		TrainingID,
		PurchaseOrderID,
		StockItemID,
		SupplierID,
		MSDSID,
		SOPID,
		CertificationID,
		QuoteID,
		ChangeDate,
		ChangedBy,
		Password,
		RFIDTag,
		DocTags,
		DocBlob
	}
}
