/*
 * Holds one license record as a mutable property bag over BusinessEntity, where each public
 * property reads or overwrites its own private field with no checks, so any int, string or date is
 * stored as given. The integer references such as EmpID, AuthorisedBy and DocID start at 0,
 * LicenseDetails starts as an empty string rather than null, and both dates start at
 * DateTime.MinValue.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class Licenses: BusinessEntity
    {        
        private int _ID;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        private int _EmpID;
        public int EmpID
        {
            get { return _EmpID; }
            set { _EmpID = value; }
        }
        private int _LicenseType;
        public int LicenseType
        {
            get { return _LicenseType; }
            set { _LicenseType = value; }
        }
        private int _EquipmentTypeID;
        public int EquipmentTypeID
        {
            get { return _EquipmentTypeID; }
            set { _EquipmentTypeID = value; }
        }
        private string _LicenseDetails = string.Empty;
        public string LicenseDetails
        {
            get { return _LicenseDetails; }
            set { _LicenseDetails = value; }
        }
        /// <summary>
        /// Convert.ToDateTime(null) yields DateTime.MinValue, the same value an uninitialised
        /// DateTime field would hold, so AcquiredDate and RenewalDate read MinValue until a date is
        /// assigned.
        /// </summary>
        private DateTime _AcquiredDate = Convert.ToDateTime(null);
        public DateTime AcquiredDate
        {
            get { return _AcquiredDate; }
            set { _AcquiredDate = value; }
        }
        private DateTime _RenewalDate = Convert.ToDateTime(null);
        public DateTime RenewalDate
        {
            get { return _RenewalDate; }
            set { _RenewalDate = value; }
        }
        private int _AuthorisedBy;
        public int AuthorisedBy
        {
            get { return _AuthorisedBy; }
            set { _AuthorisedBy = value; }
        }
        private int _DocID;
        public int DocID
        {
            get { return _DocID; }
            set { _DocID = value; }
        }
    }
}
