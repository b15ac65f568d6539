/*
 * Describes one audit log entry as plain properties: a time, a text activity type and two integer
 * ids, all stored and returned unchanged.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;
using System.Data.Common;


namespace NorlaVio.BusinessEntities
{
    public class AuditLog : BusinessEntity
    {
        private int _ID;
        private DateTime _ActivityDate;
        /// <summary>
        /// ActivityType is text here, unlike the integer ActivityType on Activity. With no
        /// initializer, it reads as null until assigned.
        /// </summary>
        private String _ActivityType;
        private int _EmpID;
        private int _WSID;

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

        public String ActivityType
        {
            get { return _ActivityType; }
            set { _ActivityType = value; }
        }

        public int EmpID
        {
            get { return _EmpID; }
            set { _EmpID = value; }
        }
        public int WSID
        {
            get { return _WSID; }
            set { _WSID = value; }
        }
    }
}
