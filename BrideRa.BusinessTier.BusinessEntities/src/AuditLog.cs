/*
 * Holds one audit record: when an activity happened, what kind it was, which employee did it, and
 * the transaction, till and free-text description it concerns. It has no logic of its own, and the
 * Id and update stamps come from BusinessEntity.
 */
using System;

namespace BrideRa.BusinessTier.BusinessEntities
{
    public class AuditLog : BusinessEntity
    {
        #region "Private Members"
        private DateTime _activityDate;
        private ActivityType _activityType;
        /// <summary>
        /// Despite the name, this holds a whole Employee object rather than a number, and the
        /// Employee property reads and writes it.
        /// </summary>
        private Employee _empID;
        /// <summary>
        /// TransID and TillID are plain ints, so an unset record reads 0 for both.
        /// </summary>
        private int _transID;
        private string _description;
        private int _TillID;
        #endregion

        #region "Public Properties"
        public DateTime ActivityDate
        {
            get { return _activityDate; }
            set { _activityDate = value; }

        }

        public ActivityType ActivityType
        {
            get { return _activityType; }
            set { _activityType = value; }

        }

        public Employee Employee
        {
            get { return _empID; }
            set { _empID = value; }

        }

        public int TransID
        {
            get { return _transID; }
            set { _transID = value; }
        }

        public string Description
        {
            get { return _description; }
            set { _description = value; }

        }

        public int TillID
        {
            get { return _TillID; }
            set { _TillID = value; }
        }
        #endregion
    }
}
