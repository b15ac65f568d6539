/*
 * Field names of the Comms_Pref entity: 36 members valued 0 to 35 by position, so any insertion
 * shifts every later value.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///Comms_Pref Entity
	/// </summary>
    public enum Comms_PrefFields
	{
		ID,
		TradingAs,
		SMTPServer,
		SenderEmail,
		BCCEmail,
		SQLPort,
		CashDrawerPort,
		PoleDisplayPort,
		DocketPrinterPort,
		OrganisationID,
		HasEmail,
		HasSMS,
		SMSUsername,
		SMSPassword,
		SMSOriginator,
		SMSURL,
		HasSkype,
		HasTwitter,
		TwitterAPIKey,
		TwitterAccessToken,
		TwitterAccessTokenSecret,
		TwitterConsumerKey,
		TwitterConsumerSecret,
		TwitterRequestURI,
		TwitterUsername,
		TwitterPassword,
		HasLinkedIn,
		LinkedInAPIKey,
		LinkedInAccessToken,
		LinkedInAccessTokenSecret,
		LinkedInConsumerKey,
		LinkedInConsumerSecret,
		LinkedInRequestURI,
		LinkedInUsername,
		LinkedInPassword,
		/// <summary>
		/// HasFacebook, value 35, is the last member; unlike the Twitter and LinkedIn groups it has
		/// no key, token or credential members.
		/// </summary>
		HasFacebook
	}
}
