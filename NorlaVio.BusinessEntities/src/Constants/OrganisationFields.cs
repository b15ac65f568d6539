/*
 * Organisation fields with implicit values in declaration order, from ID as 0 to Updated as 20.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum OrganisationFields
	{
		ID,
		OrganisationName,
		TradingName,
		ABN,
		Contact,
		ContactEmail,
		UserName,
		Password,
		Address,
		Suburb,
		State,
		PostCode,
		Phone,
		Email,
		StartDate,
		ExpiryDate,
		RegoCode,
		UnlockCode,
        UserLimit,
		UpdateUser,
		Updated
	}
}
