/*
 * Holds one set of card details for a customer as plain string properties, plus the record and
 * customer ids. Every text field starts as an empty string, so a new record returns null only if a
 * caller assigns null. The setters apply no format, length or expiry checks.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;
using System.Data.Common;


namespace NorlaVio.BusinessEntities
{
    public class CCDetails : BusinessEntity
    {
        private int _ID;
        private int _CustomerID = 0;
        private String _CCType = String.Empty;
        private String _CCName = String.Empty;
        private String _CCNumber = String.Empty;
        /// <summary>
        /// The expiry is kept as a string, not a DateTime, so any parsing or date comparison is
        /// left to callers.
        /// </summary>
        private String _CCExpiry = String.Empty;
        private String _CCRefNum = String.Empty;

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

        public String CCType
        {
            get { return _CCType; }
            set { _CCType = value; }
        }

        public String CCName
        {
            get { return _CCName; }
            set { _CCName = value; }
        }

        public String CCNumber
        {
            get { return _CCNumber; }
            set { _CCNumber = value; }
        }

        public String CCExpiry
        {
            get { return _CCExpiry; }
            set { _CCExpiry = value; }
        }

        public String CCRefNum
        {
            get { return _CCRefNum; }
            set { _CCRefNum = value; }
        }
    }
}
