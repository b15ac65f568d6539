/*
 * Holds one history entry as get/set properties derived from BusinessEntity: job, customer,
 * equipment and employee ints, a contact time, a new status int, details text and start and end
 * times. Each property just stores its value.
 */
using BrideRa.BusinessTier.BusinessEntities;
using System;

namespace NorlaVio.BusinessEntities
{ 
    public class JobHistory : BusinessEntity
    {
        private int _ID;
        private int _JobID;
        private int _CustomerID;
        private int _EquipmentID;
        private int _EmpID;
        private System.DateTime _ContactWhen;
        /// <summary>
        /// Same int type as Job.JobStatus; setting it does not update any Job.
        /// </summary>
        private int _NewStatus;
        private string _Details;
        /// <summary>
        /// No order is enforced: a TimeEnd earlier than TimeStart is stored as given, so TimeEnd -
        /// TimeStart can come out negative, and either time reads as DateTime.MinValue until set.
        /// </summary>
        private System.DateTime _TimeStart;
        private System.DateTime _TimeEnd;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public int JobID
        {
            get { return _JobID; }
            set { _JobID = value; }
        }
        public int CustomerID
        {
            get { return _CustomerID; }
            set { _CustomerID = value; }
        }
        public int EquipmentID
        {
            get { return _EquipmentID; }
            set { _EquipmentID = value; }
        }
        public int EmpID
        {
            get { return _EmpID; }
            set { _EmpID = value; }
        }
        public System.DateTime ContactWhen
        {
            get { return _ContactWhen; }
            set { _ContactWhen = value; }
        }
        public int NewStatus
        {
            get { return _NewStatus; }
            set { _NewStatus = value; }
        }
        public string Details
        {
            get { return _Details; }
            set { _Details = value; }
        }
        public System.DateTime TimeStart
        {
            get { return _TimeStart; }
            set { _TimeStart = value; }
        }
        public System.DateTime TimeEnd
        {
            get { return _TimeEnd; }
            set { _TimeEnd = value; }
        }
        

    }
}
