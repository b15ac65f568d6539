/*
 * Holds one task as plain values: links to a job both by JobID and by JobNum text, a project, an
 * item, an employee and equipment; start and end times and a duration; integer type and status
 * codes; parts tracking; charging and invoicing flags; and who last updated it and when. Each
 * property reads or writes its field with no checks, so Duration is not recalculated from the two
 * times, and PartsOrdered or PartsReceived can be set whatever PartsRequired holds.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Code that also imports System.Threading.Tasks sees two types named Task and must qualify
    /// this one with its namespace.
    /// </summary>
    public class Task : BusinessEntity
    {
        private int _ID;
        private int _JobID;
        private int _ProjectID;
        private int _TaskNum;
        /// <summary>
        /// JobNum holds the job as text next to the integer JobID; the two are not kept in step
        /// here.
        /// </summary>
        private string _JobNum = String.Empty;
        private int _ItemID;
        private string _Details = String.Empty;
        /// <summary>
        /// The date fields start at DateTime.MinValue, which callers can compare against to detect
        /// an unset value.
        /// </summary>
        private DateTime _StartDateTime = DateTime.MinValue;
        private DateTime _EndDateTime = DateTime.MinValue;
        /// <summary>
        /// Duration starts at 0.00M and is held apart from the two times: setting a start and an
        /// end leaves Duration at 0.00M until a caller stores a value.
        /// </summary>
        private decimal _Duration = 0.00M;
        private int _EmpID;
        private int _TaskType;
        /// <summary>
        /// TaskStatus is a bare integer; this class holds no TaskStatuses object, only the number.
        /// </summary>
        private int _TaskStatus;
        private int _EquipID;
        private string _TaskContact = String.Empty;
        private bool _PartsRequired;
        private DateTime _PartsOrdered = DateTime.MinValue;
        private DateTime _PartsReceived = DateTime.MinValue;
        /// <summary>
        /// Charge and Invoiced both start false and are set independently of each other.
        /// </summary>
        private bool _Charge;
        private int _GLAccount;
        private bool _Invoiced;
        /// <summary>
        /// UpdateUser and Updated are not filled in when other properties change; callers have to
        /// assign them.
        /// </summary>
        private int _UpdateUser;
        private DateTime _Updated=DateTime.MinValue;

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

        public int ProjectID
        {
            get { return _ProjectID; }
            set { _ProjectID = value; }
        }

        public int TaskNum
        {
            get { return _TaskNum; }
            set { _TaskNum = value; }
        }

        public string JobNum
        {
            get { return _JobNum; }
            set { _JobNum = value; }
        }

        public int ItemID
        {
            get { return _ItemID; }
            set { _ItemID = value; }
        }

        public string Details
        {
            get { return _Details; }
            set { _Details = value; }
        }

        public DateTime StartDateTime
        {
            get { return _StartDateTime; }
            set { _StartDateTime = value; }
        }

        public DateTime EndDateTime
        {
            get { return _EndDateTime; }
            set { _EndDateTime = value; }
        }

        public decimal Duration
        {
            get { return _Duration; }
            set { _Duration = value; }
        }

        public int EmpID
        {
            get { return _EmpID; }
            set { _EmpID = value; }
        }

        public int TaskType
        {
            get { return _TaskType; }
            set { _TaskType = value; }
        }

        public int TaskStatus
        {
            get { return _TaskStatus; }
            set { _TaskStatus = value; }
        }

        public int EquipID
        {
            get { return _EquipID; }
            set { _EquipID = value; }
        }

        public string TaskContact
        {
            get { return _TaskContact; }
            set { _TaskContact = value; }
        }

        public bool PartsRequired
        {
            get { return _PartsRequired; }
            set { _PartsRequired = value; }
        }

        public DateTime PartsOrdered
        {
            get { return _PartsOrdered; }
            set { _PartsOrdered = value; }
        }

        public DateTime PartsReceived
        {
            get { return _PartsReceived; }
            set { _PartsReceived = value; }
        }

        public bool Charge
        {
            get { return _Charge; }
            set { _Charge = value; }
        }

        public int GLAccount
        {
            get { return _GLAccount; }
            set { _GLAccount = value; }
        }

        public bool Invoiced
        {
            get { return _Invoiced; }
            set { _Invoiced = value; }
        }

        public int UpdateUser
        {
            get { return _UpdateUser; }
            set { _UpdateUser = value; }
        }

        public DateTime Updated
        {
            get { return _Updated; }
            set { _Updated = value; }
        }
    }
}
