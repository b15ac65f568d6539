/*
 * Field names of the Customer entity: 46 members valued 0 to 45 by position, ending with
 * SiteCondition.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///Customer Entity
	/// </summary>
    public enum CustomerFields
	{
		ID,
		CustCode,
		MainName,
		Company,
		Surname,
		FirstNames,
		Initial,
		Title,
		Addr1,
		Addr2,
		Suburb,
		/// <summary>
		/// PostCode (11) comes before State (12) here, the reverse of ContactFields, so names the
		/// two enums share do not sit at matching values.
		/// </summary>
		PostCode,
		State,
		Country,
		WorkPhone,
		HomePhone,
		Mobile,
		Fax,
		Email,
		International,
		CustCategory,
		CustType,
		MarketType,
		Account,
		Credit,
		AccountOnHold,
		GLAccount,
		Active,
		Longtitude,
		Latitude,
		IPAddress,
		Notes,
		Comments,
		Skype,
		Twitter,
		Facebook,
		UpdateUser,
		Updated,
		ClientID,
		AccountCode,
		ClientCode,
		PriceCode,
		WebURL,
		DefaultTab,
		PaymentMethod,
		SiteCondition
	}
}
