/*
 * Records one opportunity entry as plain get/set properties over private fields: a type string, a
 * visit date, integer references to an employee, contact, customer, job and equipment, free notes
 * and a follow-up date. No value or link between values is checked.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class Opportunity: BusinessEntity
    {        
        private int _ID;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        /// <summary>
        /// OpportunityType is free text rather than an int code like the reference fields, and it
        /// is null until set.
        /// </summary>
        private string _OpportunityType;
        public string OpportunityType
        {
            get { return _OpportunityType; }
            set { _OpportunityType = value; }
        }

        /// <summary>
        /// VisitDate and FollowUpDate have no initializer and read DateTime.MinValue until set;
        /// nothing requires FollowUpDate to fall after VisitDate.
        /// </summary>
        private DateTime _VisitDate;
        public DateTime VisitDate
        {
            get { return _VisitDate; }
            set { _VisitDate = value; }
        }

        private int _EmpID;
        public int EmpID
        {
            get { return _EmpID; }
            set { _EmpID = value; }
        }

        private int _ContactID;
        public int ContactID
        {
            get { return _ContactID; }
            set { _ContactID = value; }
        }

        private string _Notes;
        public string Notes
        {
            get { return _Notes; }
            set { _Notes = value; }
        }

        private DateTime _FollowUpDate;
        public DateTime FollowUpDate
        {
            get { return _FollowUpDate; }
            set { _FollowUpDate = value; }
        }

        private int _CustomerID;
        public int CustomerID
        {
            get { return _CustomerID; }
            set { _CustomerID = value; }
        }

        private int _JobID;
        public int JobID
        {
            get { return _JobID; }
            set { _JobID = value; }
        }

        private int _EquipID;
        public int EquipID
        {
            get { return _EquipID; }
            set { _EquipID = value; }
        }

    }
}
