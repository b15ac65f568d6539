/*
 * Holds an employee's code, next of kin, employment dates and type, and RFID tag. Unlike Customer,
 * it leaves its Phone property null until it is assigned, and the dates stay at DateTime.MinValue
 * until set.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace BrideRa.BusinessTier.BusinessEntities
{
    /// <summary>
    /// Derives straight from BusinessEntity, not from User as Customer does.
    /// </summary>
    public class Employee : BusinessEntity
    {
        private string _empCode;
        public string EmpCode
        {
            get { return _empCode; }
            set { _empCode = value; }
        }

        private string _NextOfKin;
        public string NextOfKin
        {
            get { return _NextOfKin; }
            set { _NextOfKin = value; }
        }

        private Phone _KinContactNumber;
        public Phone KinContactNumber
        {
            // There is no lazy creation here, so reading this before assignment returns null.
            get { return _KinContactNumber; }
            set { _KinContactNumber = value; }
        }

        private DateTime _StartDate;
        public DateTime StartDate
        {
            get { return _StartDate; }
            set { _StartDate = value; }
        }

        /// <summary>
        /// StartDate gets the same MinValue default through normal field initialisation, so an
        /// unset start and end look alike.
        /// </summary>
        private DateTime _EndDate = new DateTime();
        public DateTime EndDate
        {
            get { return _EndDate; }
            set { _EndDate = value; }
        }

        /// <summary>
        /// Defaults to Fulltime, the first EmploymentType member.
        /// </summary>
        private EmploymentType _EmploymentType;
        public EmploymentType EmploymentType
        {
            get { return _EmploymentType; }
            set { _EmploymentType = value; }
        }

        private string _RFIDTag;
        public string RFIDTag
        {
            get { return _RFIDTag; }
            set { _RFIDTag = value; }
        }

    }
}
