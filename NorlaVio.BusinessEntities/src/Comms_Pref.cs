/*
 * Carries one set of communication and device settings: a trading name, mail server and addresses,
 * ports for SQL, cash drawer, pole display and docket printer, an organisation id, and flags with
 * related settings for email, SMS, Skype, Twitter, LinkedIn and Facebook. Every property stores
 * and returns its field unchanged, with no validation, encoding or cross-check between a flag and
 * its settings. Strings start as null and flags as false, so a new instance reports every channel
 * off with no details filled in.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class Comms_Pref : BusinessEntity
    {
        #region Variables

        private int _ID;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private string _TradingAs;
        public string TradingAs
        {
            get { return _TradingAs; }
            set { _TradingAs = value; }
        }

        private string _SMTPServer;
        /// <summary>
        /// SMTPServer, SenderEmail and BCCEmail are raw strings, and no host or address format is
        /// checked.
        /// </summary>
        public string SMTPServer
        {
            get { return _SMTPServer; }
            set { _SMTPServer = value; }
        }

        private string _SenderEmail;
        public string SenderEmail
        {
            get { return _SenderEmail; }
            set { _SenderEmail = value; }
        }

        private string _BCCEmail;
        public string BCCEmail
        {
            get { return _BCCEmail; }
            set { _BCCEmail = value; }
        }

        private int _SQLPort;
        /// <summary>
        /// The four ports are plain ints, so 0 when unset, or values outside 0 to 65535, pass
        /// through unchanged.
        /// </summary>
        public int SQLPort
        {
            get { return _SQLPort; }
            set { _SQLPort = value; }
        }

        private int _CashDrawerPort;
        public int CashDrawerPort
        {
            get { return _CashDrawerPort; }
            set { _CashDrawerPort = value; }
        }

        private int _PoleDisplayPort;
        public int PoleDisplayPort
        {
            get { return _PoleDisplayPort; }
            set { _PoleDisplayPort = value; }
        }

        private int _DocketPrinterPort;
        public int DocketPrinterPort
        {
            get { return _DocketPrinterPort; }
            set { _DocketPrinterPort = value; }
        }

        private int _OrganisationID;
        /// <summary>
        /// OrganisationID defaults to 0 and is not verified against any other record here.
        /// </summary>
        public int OrganisationID
        {
            get { return _OrganisationID; }
            set { _OrganisationID = value; }
        }

        private bool _HasEmail;
        /// <summary>
        /// HasEmail does not depend on the mail fields. It can be true while SMTPServer is null, so
        /// senders need to check both.
        /// </summary>
        public bool HasEmail
        {
            get { return _HasEmail; }
            set { _HasEmail = value; }
        }

        private bool _HasSMS;
        /// <summary>
        /// HasSMS follows the same pattern: turning it on neither requires nor fills SMSUsername,
        /// SMSPassword, SMSOriginator or SMSURL.
        /// </summary>
        public bool HasSMS
        {
            get { return _HasSMS; }
            set { _HasSMS = value; }
        }

        private string _SMSUsername;
        public string SMSUsername
        {
            get { return _SMSUsername; }
            set { _SMSUsername = value; }
        }

        private string _SMSPassword;
        public string SMSPassword
        {
            get { return _SMSPassword; }
            set { _SMSPassword = value; }
        }

        private string _SMSOriginator;
        public string SMSOriginator
        {
            get { return _SMSOriginator; }
            set { _SMSOriginator = value; }
        }

        private string _SMSURL;
        public string SMSURL
        {
            get { return _SMSURL; }
            set { _SMSURL = value; }
        }

        private bool _HasSkype;
        /// <summary>
        /// HasSkype has no companion settings in this class.
        /// </summary>
        public bool HasSkype
        {
            get { return _HasSkype; }
            set { _HasSkype = value; }
        }

        private bool _HasTwitter;
        /// <summary>
        /// HasTwitter is independent of the eight Twitter strings that follow, and each of them is
        /// kept exactly as assigned.
        /// </summary>
        public bool HasTwitter
        {
            get { return _HasTwitter; }
            set { _HasTwitter = value; }
        }

        private string _TwitterAPIKey;
        public string TwitterAPIKey
        {
            get { return _TwitterAPIKey; }
            set { _TwitterAPIKey = value; }
        }

        private string _TwitterAccessToken;
        public string TwitterAccessToken
        {
            get { return _TwitterAccessToken; }
            set { _TwitterAccessToken = value; }
        }

        private string _TwitterAccessTokenSecret;
        public string TwitterAccessTokenSecret
        {
            get { return _TwitterAccessTokenSecret; }
            set { _TwitterAccessTokenSecret = value; }
        }

        private string _TwitterConsumerKey;
        public string TwitterConsumerKey
        {
            get { return _TwitterConsumerKey; }
            set { _TwitterConsumerKey = value; }
        }

        private string _TwitterConsumerSecret;
        public string TwitterConsumerSecret
        {
            get { return _TwitterConsumerSecret; }
            set { _TwitterConsumerSecret = value; }
        }

        private string _TwitterRequestURI;
        /// <summary>
        /// TwitterRequestURI is a string rather than a Uri, so it is never parsed on assignment.
        /// </summary>
        public string TwitterRequestURI
        {
            get { return _TwitterRequestURI; }
            set { _TwitterRequestURI = value; }
        }

        private string _TwitterUsername;
        public string TwitterUsername
        {
            get { return _TwitterUsername; }
            set { _TwitterUsername = value; }
        }

        private string _TwitterPassword;
        public string TwitterPassword
        {
            get { return _TwitterPassword; }
            set { _TwitterPassword = value; }
        }

        private bool _HasLinkedIn;
        /// <summary>
        /// The LinkedIn group repeats the Twitter group field for field, under its own flag.
        /// </summary>
        public bool HasLinkedIn
        {
            get { return _HasLinkedIn; }
            set { _HasLinkedIn = value; }
        }

        private string _LinkedInAPIKey;
        public string LinkedInAPIKey
        {
            get { return _LinkedInAPIKey; }
            set { _LinkedInAPIKey = value; }
        }

        private string _LinkedInAccessToken;
        public string LinkedInAccessToken
        {
            get { return _LinkedInAccessToken; }
            set { _LinkedInAccessToken = value; }
        }

        private string _LinkedInAccessTokenSecret;
        public string LinkedInAccessTokenSecret
        {
            get { return _LinkedInAccessTokenSecret; }
            set { _LinkedInAccessTokenSecret = value; }
        }

        private string _LinkedInConsumerKey;
        public string LinkedInConsumerKey
        {
            get { return _LinkedInConsumerKey; }
            set { _LinkedInConsumerKey = value; }
        }

        private string _LinkedInConsumerSecret;
        public string LinkedInConsumerSecret
        {
            get { return _LinkedInConsumerSecret; }
            set { _LinkedInConsumerSecret = value; }
        }

        private string _LinkedInRequestURI;
        public string LinkedInRequestURI
        {
            get { return _LinkedInRequestURI; }
            set { _LinkedInRequestURI = value; }
        }

        private string _LinkedInUsername;
        public string LinkedInUsername
        {
            get { return _LinkedInUsername; }
            set { _LinkedInUsername = value; }
        }

        private string _LinkedInPassword;
        public string LinkedInPassword
        {
            get { return _LinkedInPassword; }
            set { _LinkedInPassword = value; }
        }

        private bool _HasFacebook;
        /// <summary>
        /// HasFacebook is the only Facebook member, so setting it supplies no credentials or
        /// endpoint.
        /// </summary>
        public bool HasFacebook
        {
            get { return _HasFacebook; }
            set { _HasFacebook = value; }
        }
        #endregion
    }
}
