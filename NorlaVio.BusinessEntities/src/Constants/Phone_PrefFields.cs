/*
 * Phone preference fields, implicitly numbered from ID as 0 to NotificationEmails as 5.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum Phone_PrefFields
	{
		ID,
		AutoEmail,
		EmailToCustomer,
		EmailToReferred,
		EnforceQA,
		NotificationEmails
	}
}
