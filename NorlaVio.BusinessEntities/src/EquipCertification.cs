/*
 * Records one certification for an item of equipment as plain properties: equipment id,
 * certification type, a Certified flag, approval text, expiry date and document id. None of the
 * fields has an initializer, so a new instance holds the language defaults.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;
using System.Data.Common;


namespace NorlaVio.BusinessEntities
{
    public class EquipCertification : BusinessEntity
    {
        private int _ID;
        private int _EquipID;
        private int _CertificationType;
        private bool _Certified;
        /// <summary>
        /// Those defaults are null for CertificationApproval, DateTime.MinValue for ExpiryDate,
        /// false for Certified and zero for the ids. Certified is not tied to ExpiryDate, so a past
        /// expiry date does not clear the flag.
        /// </summary>
        private String _CertificationApproval;
        private DateTime _ExpiryDate;
        private int _DocID;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        public int EquipID
        {
            get { return _EquipID; }
            set { _EquipID = value; }
        }
        public int CertificationType
        {
            get { return _CertificationType; }
            set { _CertificationType = value; }
        }
        public bool Certified
        {
            get { return _Certified; }
            set { _Certified = value; }
        }
        public String CertificationApproval
        {
            get { return _CertificationApproval; }
            set { _CertificationApproval = value; }
        }
        public DateTime ExpiryDate
        {
            get { return _ExpiryDate; }
            set { _ExpiryDate = value; }
        }
        public int DocID
        {
            get { return _DocID; }
            set { _DocID = value; }
        }
    }
}
