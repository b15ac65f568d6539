/*
 * Holds one supplier's record: identity codes, name, postal address, contact channels, payment
 * details and status flags. Every property is a plain get/set pair over its field, so values are
 * stored as given without trimming, format checks or lookups. String fields start as String.Empty
 * and the int and bool fields as 0 and false, so text fields hold no nulls until a caller assigns
 * one.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Supplier record.
    /// </summary>
    public class Supplier : BusinessEntity
    {
        private int _ID;
        /// <summary>
        /// SupplierCode is separate from ID, and nothing here keeps the code unique or ties it to
        /// the ID.
        /// </summary>
        private String _SupplierCode = String.Empty;
        /// <summary>
        /// Kept as a string, so spacing and leading zeros survive as entered, and no validation is
        /// applied here.
        /// </summary>
        private String _ABN = String.Empty;
        private String _SupplierName = String.Empty;
        private String _Address1 = String.Empty;
        private String _Address2 = String.Empty;
        private String _Suburb = String.Empty;
        /// <summary>
        /// PostCode is text rather than a number, so a value such as 0800 keeps its leading zero.
        /// </summary>
        private String _PostCode = String.Empty;
        private String _State = String.Empty;
        private String _Phone = String.Empty;
        private String _Mobile = String.Empty;
        private String _Fax = String.Empty;
        private String _Email = String.Empty;
        private String _Skype = String.Empty;
        private String _Web = String.Empty;
        /// <summary>
        /// Holds a contact's id as an int and is 0 until set; no contact object is loaded here.
        /// </summary>
        private int _ContactID;
        private String _Terms = String.Empty;
        /// <summary>
        /// BankBSB and BankAccountNum are strings, so leading zeros are kept, and their format is
        /// not checked.
        /// </summary>
        private String _BankBSB = String.Empty;
        private String _BankAccountNum = String.Empty;
        /// <summary>
        /// Starts false, so a new supplier is not flagged as GST registered until a caller sets it.
        /// </summary>
        private bool _Registered4GST = false;
        /// <summary>
        /// An int id with no initialiser, so it is 0 until set and is not checked against any
        /// supplier type.
        /// </summary>
        private int _SupplierTypeID;
        /// <summary>
        /// Starts false, so a new supplier is inactive until a caller sets it.
        /// </summary>
        private bool _Active = false;
        /// <summary>
        /// Has no initialiser and starts at 0; any int, including a negative one, is accepted by
        /// its setter.
        /// </summary>
        private int _NumBeds;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        public String SupplierCode
        {
            get { return _SupplierCode; }
            set { _SupplierCode = value; }
        }

        public String ABN
        {
            get { return _ABN; }
            set { _ABN = value; }
        }

        public String SupplierName
        {
            get { return _SupplierName; }
            set { _SupplierName = value; }
        }

        public String Address1
        {
            get { return _Address1; }
            set { _Address1 = value; }
        }

        public String Address2
        {
            get { return _Address2; }
            set { _Address2 = value; }
        }

        public String Suburb
        {
            get { return _Suburb; }
            set { _Suburb = value; }
        }

        public String PostCode
        {
            get { return _PostCode; }
            set { _PostCode = value; }
        }

        public String State
        {
            get { return _State; }
            set { _State = value; }
        }

        public String Phone
        {
            get { return _Phone; }
            set { _Phone = value; }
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

        public String Web
        {
            get { return _Web; }
            set { _Web = value; }
        }

        public int ContactID
        {
            get { return _ContactID; }
            set { _ContactID = value; }
        }

        public String Terms
        {
            get { return _Terms; }
            set { _Terms = value; }
        }

        public String BankBSB
        {
            get { return _BankBSB; }
            set { _BankBSB = value; }
        }

        public String BankAccountNum
        {
            get { return _BankAccountNum; }
            set { _BankAccountNum = value; }
        }

        public bool Registered4GST
        {
            get { return _Registered4GST; }
            set { _Registered4GST = value; }
        }

        public int SupplierTypeID
        {
            get { return _SupplierTypeID; }
            set { _SupplierTypeID = value; }
        }

        public bool Active
        {
            get { return _Active; }
            set { _Active = value; }
        }

        public int NumBeds
        {
            get { return _NumBeds; }
            set { _NumBeds = value; }
        }
    }
}
