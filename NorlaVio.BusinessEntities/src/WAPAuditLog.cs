/*
 * Records one audit entry as an ID, an activity date and a free-text activity type; an unset date
 * reads DateTime.MinValue.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class WAPAuditLog : BusinessEntity
    {
        private int _ID;
        private DateTime _ActivityDate;
        private string _ActivityType;

        public int ID
        {
            set { _ID = value; }
            get { return _ID; }
        }
        public DateTime ActivityDate
        {
            set { _ActivityDate = value; }
            get { return _ActivityDate; }
        }
        public string ActivityType
        {
            set { _ActivityType = value; }
            get { return _ActivityType; }
        }
    }
}
