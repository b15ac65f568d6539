/*
 * Holds one customer record: codes and names, postal address, phone, fax and email contacts,
 * category, type and market codes, account and credit flags, a GLAccount number, coordinates,
 * notes and social handles, update details, and client, price, payment and site settings. Each
 * property is a plain getter and setter. Strings start as string.Empty and Updated as
 * DateTime.MinValue, so an unassigned value reads as empty or MinValue, never null. Nothing here
 * validates formats or keeps fields consistent with each other, so such rules are left to the
 * callers that fill and read the record.
 */
using System;

using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    #region CUST & COMPANY

    public class Customer : BusinessEntity
    {
        #region Variables

        private int _ID;
        /// <summary>
        /// ID starts at 0 and is only what callers set.
        /// </summary>
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private string _CustCode = string.Empty;
        /// <summary>
        /// Assigning null to any string property stores null, so the empty-string default holds
        /// only until a caller overwrites it.
        /// </summary>
        public string CustCode
        {
            get { return _CustCode; }
            set { _CustCode = value; }
        }

        private string _MainName = string.Empty;
        /// <summary>
        /// MainName, Company, Surname and FirstNames are independent, and none is built from the
        /// others.
        /// </summary>
        public string MainName
        {
            get { return _MainName; }
            set { _MainName = value; }
        }

        private string _Company = string.Empty;
        public string Company
        {
            get { return _Company; }
            set { _Company = value; }
        }

        private string _Surname = string.Empty;
        public string Surname
        {
            get { return _Surname; }
            set { _Surname = value; }
        }

        private string _FirstNames = string.Empty;
        public string FirstNames
        {
            get { return _FirstNames; }
            set { _FirstNames = value; }
        }

        private string _Initial = string.Empty;
        /// <summary>
        /// Initial is an unbounded string, so more than one character is accepted.
        /// </summary>
        public string Initial
        {
            get { return _Initial; }
            set { _Initial = value; }
        }

        private string _Title = string.Empty;
        public string Title
        {
            get { return _Title; }
            set { _Title = value; }
        }

        private string _Addr1 = string.Empty;
        public string Addr1
        {
            get { return _Addr1; }
            set { _Addr1 = value; }
        }

        private string _Addr2 = string.Empty;
        public string Addr2
        {
            get { return _Addr2; }
            set { _Addr2 = value; }
        }

        private string _Suburb = string.Empty;
        public string Suburb
        {
            get { return _Suburb; }
            set { _Suburb = value; }
        }

        private string _PostCode = string.Empty;
        /// <summary>
        /// PostCode is a string, so a leading zero as in 0800 is kept, where an int would drop it.
        /// </summary>
        public string PostCode
        {
            get { return _PostCode; }
            set { _PostCode = value; }
        }

        private string _State = string.Empty;
        public string State
        {
            get { return _State; }
            set { _State = value; }
        }

        private string _Country = string.Empty;
        public string Country
        {
            get { return _Country; }
            set { _Country = value; }
        }

        private string _WorkPhone = string.Empty;
        /// <summary>
        /// Phone, mobile and fax numbers are free text, with no digit or length check.
        /// </summary>
        public string WorkPhone
        {
            get { return _WorkPhone; }
            set { _WorkPhone = value; }
        }

        private string _HomePhone = string.Empty;
        public string HomePhone
        {
            get { return _HomePhone; }
            set { _HomePhone = value; }
        }

        private string _Mobile = string.Empty;
        public string Mobile
        {
            get { return _Mobile; }
            set { _Mobile = value; }
        }

        private string _Fax = string.Empty;
        public string Fax
        {
            get { return _Fax; }
            set { _Fax = value; }
        }

        private string _Email = string.Empty;
        public string Email
        {
            get { return _Email; }
            set { _Email = value; }
        }

        private string _International = string.Empty;
        public string International
        {
            get { return _International; }
            set { _International = value; }
        }

        private int _CustCategory;
        /// <summary>
        /// CustCategory, CustType and MarketType are int codes defaulting to 0, and no lookup
        /// checks them here.
        /// </summary>
        public int CustCategory
        {
            get { return _CustCategory; }
            set { _CustCategory = value; }
        }

        private int _CustType;
        public int CustType
        {
            get { return _CustType; }
            set { _CustType = value; }
        }

        private int _MarketType;
        public int MarketType
        {
            get { return _MarketType; }
            set { _MarketType = value; }
        }

        private bool _Account;
        /// <summary>
        /// Account, Credit and AccountOnHold are separate flags, so for example AccountOnHold can
        /// be true while Account is false.
        /// </summary>
        public bool Account
        {
            get { return _Account; }
            set { _Account = value; }
        }

        private bool _Credit;
        public bool Credit
        {
            get { return _Credit; }
            set { _Credit = value; }
        }

        private bool _AccountOnHold;
        public bool AccountOnHold
        {
            get { return _AccountOnHold; }
            set { _AccountOnHold = value; }
        }

        private int _GLAccount;
        /// <summary>
        /// GLAccount is an int, unlike the string AccountCode and ClientCode below, and defaults to
        /// 0.
        /// </summary>
        public int GLAccount
        {
            get { return _GLAccount; }
            set { _GLAccount = value; }
        }

        private bool _Active;
        /// <summary>
        /// Active defaults to false, so a new Customer reads as inactive until set.
        /// </summary>
        public bool Active
        {
            get { return _Active; }
            set { _Active = value; }
        }

        private string _Longtitude = string.Empty;
        /// <summary>
        /// Longtitude and Latitude are strings, so no numeric range such as -90 to 90 for latitude
        /// is enforced, and parsing falls to whoever reads them.
        /// </summary>
        public string Longtitude
        {
            get { return _Longtitude; }
            set { _Longtitude = value; }
        }

        private string _Latitude = string.Empty;
        public string Latitude
        {
            get { return _Latitude; }
            set { _Latitude = value; }
        }

        private string _IPAddress = string.Empty;
        /// <summary>
        /// IPAddress is unparsed text, so any string is stored the same way whether or not it is a
        /// valid address.
        /// </summary>
        public string IPAddress
        {
            get { return _IPAddress; }
            set { _IPAddress = value; }
        }

        private string _Notes = string.Empty;
        public string Notes
        {
            get { return _Notes; }
            set { _Notes = value; }
        }

        private string _Comments = string.Empty;
        public string Comments
        {
            get { return _Comments; }
            set { _Comments = value; }
        }

        private string _Skype = string.Empty;
        public string Skype
        {
            get { return _Skype; }
            set { _Skype = value; }
        }

        private string _Twitter = string.Empty;
        public string Twitter
        {
            get { return _Twitter; }
            set { _Twitter = value; }
        }

        private string _Facebook = string.Empty;
        public string Facebook
        {
            get { return _Facebook; }
            set { _Facebook = value; }
        }

        private int _UpdateUser;
        /// <summary>
        /// UpdateUser and Updated are not stamped automatically. A caller must set both on change,
        /// or Updated stays DateTime.MinValue.
        /// </summary>
        public int UpdateUser
        {
            get { return _UpdateUser; }
            set { _UpdateUser = value; }
        }

        private DateTime _Updated = DateTime.MinValue;
        public DateTime Updated
        {
            get { return _Updated; }
            set { _Updated = value; }
        }

        private int _ClientID;
        /// <summary>
        /// ClientID is an int and ClientCode is a string, and nothing keeps the two in step.
        /// </summary>
        public int ClientID
        {
            get { return _ClientID; }
            set { _ClientID = value; }
        }

        private string _AccountCode = string.Empty;
        public string AccountCode
        {
            get { return _AccountCode; }
            set { _AccountCode = value; }
        }

        private string _ClientCode = string.Empty;
        public string ClientCode
        {
            get { return _ClientCode; }
            set { _ClientCode = value; }
        }

        private int _PriceCode;
        /// <summary>
        /// PriceCode, PaymentMethod and SiteCondition are int codes that default to 0, with no
        /// allowed set checked here.
        /// </summary>
        public int PriceCode
        {
            get { return _PriceCode; }
            set { _PriceCode = value; }
        }

        private string _WebURL = string.Empty;
        public string WebURL
        {
            get { return _WebURL; }
            set { _WebURL = value; }
        }

        private string _DefaultTab = string.Empty;
        /// <summary>
        /// DefaultTab is free text, and nothing checks it against a list of tabs.
        /// </summary>
        public string DefaultTab
        {
            get { return _DefaultTab; }
            set { _DefaultTab = value; }
        }

        private int _PaymentMethod;
        public int PaymentMethod
        {
            get { return _PaymentMethod; }
            set { _PaymentMethod = value; }
        }

        private int _SiteCondition;
        public int SiteCondition
        {
            get { return _SiteCondition; }
            set { _SiteCondition = value; }
        }
        #endregion
    }

    #endregion
}
