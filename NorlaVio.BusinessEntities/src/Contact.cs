/*
 * Holds one contact row: links to a customer and a supplier, name and role text, a postal address,
 * phone, email and social fields, and who last changed it and when. Each property is a plain get
 * and set with no validation; strings start as String.Empty, ints at 0 and Updated at
 * DateTime.MinValue.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Contact record.
    /// </summary>
    public class Contact : BusinessEntity
    {
        private int _ID;
        /// <summary>
        /// CustomerID and SupplierID are separate ints, and nothing here makes them exclusive, so a
        /// contact can carry both, either or neither (both 0).
        /// </summary>
        private int _CustomerID;
        private int _SupplierID;
        private String _Position = String.Empty;
        private String _Department = String.Empty;
        private String _ContactType = String.Empty;
        private String _AKA = String.Empty;
        private String _Surname = String.Empty;
        private String _FirstNames = String.Empty;
        /// <summary>
        /// The address is three free-text lines plus Suburb, State, PostCode and Country, all
        /// strings, so no postcode or country format is checked.
        /// </summary>
        private String _Addr1 = String.Empty;
        private String _Addr2 = String.Empty;
        private String _Addr3 = String.Empty;
        private String _Suburb = String.Empty;
        private String _State = String.Empty;
        private String _PostCode = String.Empty;
        private String _Country = String.Empty;
        /// <summary>
        /// Phone numbers are strings, so leading zeros, spaces and punctuation are kept exactly as
        /// entered.
        /// </summary>
        private String _WorkPhone = String.Empty;
        private String _HomePhone = String.Empty;
        private String _Mobile = String.Empty;
        private String _Fax = String.Empty;
        /// <summary>
        /// Email and the Skype, Twitter, Facebook and LinkedIn fields are stored as given, with no
        /// format check.
        /// </summary>
        private String _Email = String.Empty;
        private String _Skype = String.Empty;
        private String _Twitter = String.Empty;
        private String _Facebook = String.Empty;
        private String _LinkedIn = String.Empty;
        private String _International = String.Empty;
        /// <summary>
        /// UpdateUser is a bare int that starts at 0, and this class does not check it against any
        /// user.
        /// </summary>
        private int _UpdateUser;
        /// <summary>
        /// Updated starts as DateTime.MinValue, the default for an unset DateTime, which can be
        /// read as never updated.
        /// </summary>
        private DateTime _Updated;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        public int CustomerID
        {
            get { return _CustomerID; }
            set { _CustomerID = value; }
        }

        public int SupplierID
        {
            get { return _SupplierID; }
            set { _SupplierID = value; }
        }

        public String Position
        {
            get { return _Position; }
            set { _Position = value; }
        }

        public String Department
        {
            get { return _Department; }
            set { _Department = value; }
        }

        public String ContactType
        {
            get { return _ContactType; }
            set { _ContactType = value; }
        }

        public String AKA
        {
            get { return _AKA; }
            set { _AKA = value; }
        }

        public String Surname
        {
            get { return _Surname; }
            set { _Surname = value; }
        }

        public String FirstNames
        {
            get { return _FirstNames; }
            set { _FirstNames = value; }
        }

        public String Addr1
        {
            get { return _Addr1; }
            set { _Addr1 = value; }
        }

        public String Addr2
        {
            get { return _Addr2; }
            set { _Addr2 = value; }
        }

        public String Addr3
        {
            get { return _Addr3; }
            set { _Addr3 = value; }
        }

        public String Suburb
        {
            get { return _Suburb; }
            set { _Suburb = value; }
        }

        public String State
        {
            get { return _State; }
            set { _State = value; }
        }

        public String PostCode
        {
            get { return _PostCode; }
            set { _PostCode = value; }
        }

        public String Country
        {
            get { return _Country; }
            set { _Country = value; }
        }

        public String WorkPhone
        {
            get { return _WorkPhone; }
            set { _WorkPhone = value; }
        }

        public String HomePhone
        {
            get { return _HomePhone; }
            set { _HomePhone = value; }
        }

        public String Mobile
        {
            get { return _Mobile; }
            set { _Mobile = value; }
        }

        public String Fax
        {
            get { return _Fax; }
            set { _Fax = value; }
        }

        public String Email
        {
            get { return _Email; }
            set { _Email = value; }
        }

        public String Skype
        {
            get { return _Skype; }
            set { _Skype = value; }
        }

        public String Twitter
        {
            get { return _Twitter; }
            set { _Twitter = value; }
        }

        public String Facebook
        {
            get { return _Facebook; }
            set { _Facebook = value; }
        }

        public String LinkedIn
        {
            get { return _LinkedIn; }
            set { _LinkedIn = value; }
        }

        public String International
        {
            get { return _International; }
            set { _International = value; }
        }

        public int UpdateUser
        {
            get { return _UpdateUser; }
            set { _UpdateUser = value; }
        }

        /// <summary>
        /// No setter here stamps the time or the user, so whoever saves a change must set Updated
        /// and UpdateUser themselves.
        /// </summary>
        public DateTime Updated
        {
            get { return _Updated; }
            set { _Updated = value; }
        }
    }
}
