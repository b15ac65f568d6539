/*
 * Field names of the Customer_Prefs entity, numbered 0 to 16 by position; EncryptCCDetails (15)
 * sits directly before EncryptionKey (16).
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///Customer_Prefs Entity
	/// </summary>
    public enum Customer_PrefsFields
	{
		ID,
		TradingAs,
		LastCustomerID,
		Prefix,
		LastContactDate,
		DaysNoContact,
		SingleCustomer,
		CRUDForm,
		DefaultTab,
		EnforceQA,
		NotificationEmails,
		AutoEdit,
		AutoConfirm,
		AutoEmail,
		AutoClose,
		EncryptCCDetails,
		EncryptionKey
	}
}
