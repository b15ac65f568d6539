/*
 * Holds the docket-level fields that OperatingHour also carries under the same names (ID, docket
 * number and date, department, equipment, operator, equipment type, shift, crew, employer and
 * comments) without any hours, load or posted fields. Properties are plain get/set pairs over
 * private fields with no checks.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class OperatingHoursHeader: BusinessEntity
    {        
        private int _ID;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private int _DocketNumber;
        public int DocketNumber
        {
            get { return _DocketNumber; }
            set { _DocketNumber = value; }
        }

        /// <summary>
        /// Left without an initializer, so DocketDate reads DateTime.MinValue until assigned.
        /// </summary>
        private DateTime _DocketDate;
        public DateTime DocketDate
        {
            get { return _DocketDate; }
            set { _DocketDate = value; }
        }

        private int _Department;
        public int Department
        {
            get { return _Department; }
            set { _Department = value; }
        }

        private int _EquipmentID;
        public int EquipmentID
        {
            get { return _EquipmentID; }
            set { _EquipmentID = value; }
        }

        private int _Operator;
        public int Operator
        {
            get { return _Operator; }
            set { _Operator = value; }
        }

        private int _EquipmentType;
        public int EquipmentType
        {
            get { return _EquipmentType; }
            set { _EquipmentType = value; }
        }

        private int _Shift;
        public int Shift
        {
            get { return _Shift; }
            set { _Shift = value; }
        }

        private int _Crew;
        public int Crew
        {
            get { return _Crew; }
            set { _Crew = value; }
        }

        private int _Employer;
        public int Employer
        {
            get { return _Employer; }
            set { _Employer = value; }
        }

        /// <summary>
        /// Comments is null until set; there is no empty-string default, so a header read back
        /// before assignment gives null.
        /// </summary>
        private string _Comments;
        public string Comments
        {
            get { return _Comments; }
            set { _Comments = value; }
        }
    }

}
