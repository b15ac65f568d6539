/*
 * Records one activity entry as plain properties: when it happened, which user and type, the
 * related customer, job and equipment ids, and free-text details. Values pass straight through the
 * setters with no checks.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;
using System.Data.Common;


namespace NorlaVio.BusinessEntities
{
    public class Activity : BusinessEntity
    {
        private int _ID;
        private DateTime _ActivityDate;
        private int _ActivityUser;
        private int _ActivityType;
        /// <summary>
        /// The three link ids start at zero, so any link the caller never sets reads as zero rather
        /// than as missing.
        /// </summary>
        private int _CustomerID = 0;
        private int _JobID = 0;
        private int _EquipID = 0;
        /// <summary>
        /// Unlike most string fields in these entities, Details has no initializer, so it is null
        /// until set.
        /// </summary>
        private String _Details;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        public DateTime ActivityDate
        {
            get { return _ActivityDate; }
            set { _ActivityDate = value; }
        }
        public int ActivityUser
        {
            get { return _ActivityUser; }
            set { _ActivityUser = value; }
        }
        public int ActivityType
        {
            get { return _ActivityType; }
            set { _ActivityType = value; }
        }

        public int CustomerID
        {
            get { return _CustomerID; }
            set { _CustomerID = value; }
        }
        public int JobID
        {
            get { return _JobID; }
            set { _JobID = value; }
        }
        public int EquipID
        {
            get { return _EquipID; }
            set { _EquipID = value; }
        }

        public String Details
        {
            get { return _Details; }
            set { _Details = value; }
        }

    }
}
