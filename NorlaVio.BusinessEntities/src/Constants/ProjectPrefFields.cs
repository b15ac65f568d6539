/*
 * Project preference fields with implicit values in declaration order, from ID as 0 to Updated as
 * 18.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum ProjectPrefFields
	{
		ID,
		TradingAs,
		LastProjectNum,
        LastProjectDate,
		ProjectPrefix,
		AutoProjectNum,
		AutoEmail,
		EveryChange,
		ClientNotif,
		CustNotif,
		SuperNotif,
		NotificationEmails,
		ProjectConditions,
		ProjectForm,
        /// <summary>
        /// ComplexCalculations is 14, which places it before UpdateUser at 17.
        /// </summary>
        ComplexCalculations,
        UseProjectStores,
        GetAssetsFromProjectCharges,
		UpdateUser,
		Updated
	}
}
