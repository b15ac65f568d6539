/*
 * Represents one certification record as plain properties: a name, the group, type and category
 * ids, and the asset, asset type and employee ids. It also holds certification and expiry dates, a
 * document id, an authoriser id, a renewal interval and free text for approval and notes. All
 * accessors store and return values unchanged. The class does not derive ExpiryDate from
 * CertificationDate and RenewalInterval, so keeping them consistent is up to callers.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;
using System.Data.Common;


namespace NorlaVio.BusinessEntities
{
    public class Certification : BusinessEntity
    {
        private int _ID;
        private String _CertifName = String.Empty;
        private int _GroupID = 0;
        private int _TypeID = 0;
        private int _CategoryID = 0;
        private int _AssetID = 0;
        private int _AssetTypeID = 0;
        private int _EmployeeID = 0;
        /// <summary>
        /// Both dates start at DateTime.MinValue, which callers can test for to find a date that
        /// was never filled in.
        /// </summary>
        private DateTime _CertificationDate = DateTime.MinValue;
        private DateTime _ExpiryDate = DateTime.MinValue;
        /// <summary>
        /// DocID has no initializer, but as an int it still starts at zero, like the explicitly
        /// zeroed ids around it.
        /// </summary>
        private int _DocID;
        private int _AuthorisedBy = 0;
        /// <summary>
        /// RenewalInterval is a bare integer with no unit stated in this code and no range check.
        /// It defaults to zero.
        /// </summary>
        private int _RenewalInterval = 0;
        private String _CertificationApproval = String.Empty;
        private String _Notes = String.Empty;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        public String CertifName
        {
            get { return _CertifName; }
            set { _CertifName = value; }
        }

        public int GroupID
        {
            get { return _GroupID; }
            set { _GroupID = value; }
        }

        public int TypeID
        {
            get { return _TypeID; }
            set { _TypeID = value; }
        }

        public int CategoryID
        {
            get { return _CategoryID; }
            set { _CategoryID = value; }
        }

        public int AssetID
        {
            get { return _AssetID; }
            set { _AssetID = value; }
        }

        public int AssetTypeID
        {
            get { return _AssetTypeID; }
            set { _AssetTypeID = value; }
        }

        public int EmployeeID
        {
            get { return _EmployeeID; }
            set { _EmployeeID = value; }
        }

        public int DocID
        {
            get { return _DocID; }
            set { _DocID = value; }
        }

        public int AuthorisedBy
        {
            get { return _AuthorisedBy; }
            set { _AuthorisedBy = value; }
        }

        public DateTime CertificationDate
        {
            get { return _CertificationDate; }
            set { _CertificationDate = value; }
        }
        public DateTime ExpiryDate
        {
            get { return _ExpiryDate; }
            set { _ExpiryDate = value; }
        }
        public int RenewalInterval
        {
            get { return _RenewalInterval; }
            set { _RenewalInterval = value; }
        }
        public String CertificationApproval
        {
            get { return _CertificationApproval; }
            set { _CertificationApproval = value; }
        }
        public String Notes
        {
            get { return _Notes; }
            set { _Notes = value; }
        }

    }
}
