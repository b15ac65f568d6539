/*
 * Carries one set of customer-related preferences as plain properties. These include a trading
 * name, a last-customer id and prefix, contact tracking, form and tab choices, notification
 * addresses, several on/off automation switches, and a card-detail encryption switch with its key.
 * Nothing in the accessors reacts to a value; setting EncryptCCDetails, for example, does not
 * itself encrypt anything. No pairing between a switch and its related value is enforced.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;
using System.Data.Common;


namespace NorlaVio.BusinessEntities
{
    public class Customer_Prefs : BusinessEntity
    {
        private int _ID;
        private String _TradingAs = String.Empty;
        /// <summary>
        /// LastCustomerID is a string, unlike the integer ids in the other entities. No parsing or
        /// incrementing happens here.
        /// </summary>
        private String _LastCustomerID = String.Empty;
        private String _Prefix = String.Empty;
        /// <summary>
        /// Starts at DateTime.MinValue, which callers can compare against to tell that no contact
        /// date has been stored.
        /// </summary>
        private DateTime _LastContactDate = DateTime.MinValue;
        /// <summary>
        /// DaysNoContact is a plain integer that defaults to zero, with no range check.
        /// </summary>
        private int _DaysNoContact = 0;
        private bool _SingleCustomer = false;
        private int _CRUDForm = 0;
        private String _DefaultTab = String.Empty;
        private bool _EnforceQA = false;
        /// <summary>
        /// NotificationEmails is a single string. Any splitting into separate addresses happens
        /// outside this class.
        /// </summary>
        private String _NotificationEmails = String.Empty;
        private bool _AutoEdit = false;
        private bool _AutoConfirm = false;
        private bool _AutoEmail = false;
        private bool _AutoClose = false;
        /// <summary>
        /// EncryptCCDetails and EncryptionKey are stored independently: turning the switch on does
        /// not require or check a key. They default to off and empty.
        /// </summary>
        private bool _EncryptCCDetails = false;
        private String _EncryptionKey = String.Empty;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public String TradingAs
        {
            get { return _TradingAs; }
            set { _TradingAs = value; }
        }

        public String LastCustomerID
        {
            get { return _LastCustomerID; }
            set { _LastCustomerID = value; }
        }

        public String Prefix
        {
            get { return _Prefix; }
            set { _Prefix = value; }
        }

        public DateTime LastContactDate
        {
            get { return _LastContactDate; }
            set { _LastContactDate = value; }
        }

        public int DaysNoContact
        {
            get { return _DaysNoContact; }
            set { _DaysNoContact = value; }
        }
        public bool SingleCustomer
        {
            get { return _SingleCustomer; }
            set { _SingleCustomer = value; }

        }

        public int CRUDForm
        {
            get { return _CRUDForm; }
            set { _CRUDForm = value; }

        }

        public String DefaultTab
        {
            get { return _DefaultTab; }
            set { _DefaultTab = value; }

        }

        public bool EnforceQA
        {
            get { return _EnforceQA; }
            set { _EnforceQA = value; }

        }

        public String NotificationEmails
        {
            get { return _NotificationEmails; }
            set { _NotificationEmails = value; }
        }

        public bool AutoEdit
        {
            get { return _AutoEdit; }
            set { _AutoEdit = value; }

        }

        public bool AutoConfirm
        {
            get { return _AutoConfirm; }
            set { _AutoConfirm = value; }

        }

        public bool AutoEmail
        {
            get { return _AutoEmail; }
            set { _AutoEmail = value; }

        }

        public bool AutoClose
        {
            get { return _AutoClose; }
            set { _AutoClose = value; }

        }

        public bool EncryptCCDetails
        {
            get { return _EncryptCCDetails; }
            set { _EncryptCCDetails = value; }
        }

        public String EncryptionKey
        {
            get { return _EncryptionKey; }
            set { _EncryptionKey = value; }
        }
    }
}
