/*
 * Holds one job record as get/set properties over private fields: number and parent, customer and
 * client references, category codes, site details, a series of milestone dates, assigned staff,
 * flags, notes and map position. It does not derive from BusinessEntity. Like JobType and unlike
 * the other entities here, every string field starts as String.Empty, and every date field has an
 * explicit starting value, so a new Job returns no null strings. Setters store values unchecked,
 * so the class keeps no date order and no ID links.
 */
using System;

namespace NorlaVio.BusinessEntities
{
    public class Job
    {
        private int _ID;
        /// <summary>
        /// Strings start empty rather than null, so a call such as JobNum.Length works on a fresh
        /// Job; a caller can still set null back in.
        /// </summary>
        private string _JobNum = String.Empty;
        /// <summary>
        /// ParentJob is an int, not a Job reference; a new Job holds 0 here.
        /// </summary>
        private int _ParentJob;
        private string _QuoteNum = String.Empty;
        /// <summary>
        /// Customer and client each have an ID, their own job number and a contact ID, kept as
        /// separate fields with nothing tying them together here.
        /// </summary>
        private int _CustomerID;
        private string _CustJobNum = String.Empty;
        private int _CustContactID;
        private int _ClientID;
        private string _ClientJobNum = String.Empty;
        private int _ClientContactID;
        private int _SerialNum;
        private string _Descrip = String.Empty;
        /// <summary>
        /// JobType, JobCategory, JobStatus, Response, FailureMode, Cause, Location and Department
        /// are plain ints; JobType, JobStatuses, JobResponse and JobCauses in this document each
        /// carry an int ID of the same type, but no lookup happens here.
        /// </summary>
        private int _JobType;
        private int _JobCategory;
        private int _JobStatus;
        private int _Response;
        private int _FailureMode;
        private int _Cause;
        private int _Location;
        private int _Department;
        private string _SiteAddress = String.Empty;
        private string _SiteContact = String.Empty;
        /// <summary>
        /// Convert.ToDateTime with a null string returns DateTime.MinValue, so each of these dates
        /// starts at the same value an uninitialized field would hold, and a date not yet set reads
        /// as DateTime.MinValue.
        /// </summary>
        private DateTime _JobIn = Convert.ToDateTime(null);
        private DateTime _EquipmentIn = Convert.ToDateTime(null);
        private DateTime _Quoted = Convert.ToDateTime(null);
        private DateTime _CustApproved = Convert.ToDateTime(null);
        /// <summary>
        /// Nothing keeps these dates in sequence: DueDate may be set earlier than JobIn, and
        /// Repaired may be set while EquipmentIn is still DateTime.MinValue.
        /// </summary>
        private DateTime _DueDate = Convert.ToDateTime(null);
        private DateTime _Repaired = Convert.ToDateTime(null);
        private DateTime _CustNotified = Convert.ToDateTime(null);
        private DateTime _ClientNotified = Convert.ToDateTime(null);
        private DateTime _PickedUp = Convert.ToDateTime(null);
        private DateTime _InvoiceRaised = Convert.ToDateTime(null);
        private DateTime _JobCompleted = Convert.ToDateTime(null);
        /// <summary>
        /// Staff fields hold ints; a new Job holds 0 in each until set.
        /// </summary>
        private int _TakenBy;
        private int _RequestedBy;
        private int _AllocatedTo;
        private int _Tech2;
        private int _Supervisor;
        /// <summary>
        /// Charge is an int, not an amount; this class has no decimal money field at all.
        /// </summary>
        private int _Charge;
        /// <summary>
        /// Four flags that start false and are independent of each other and of JobType.
        /// </summary>
        private bool _SLAJob;
        private bool _SchedMaintJob;
        private bool _FTF;
        private bool _JobBookmark;
        /// <summary>
        /// Free-text fields with no length check here.
        /// </summary>
        private string _JobNotes = String.Empty;
        private string _JobComments = String.Empty;
        private string _SafetyNotes = String.Empty;
        private string _UpdateUser = String.Empty;
        private DateTime _Updated = Convert.ToDateTime(null);
        /// <summary>
        /// Longtitude and Latitude are strings, so no numeric parsing or range check happens here;
        /// a caller holding, say, -33.5 must format it as text before setting it and parse it back
        /// on reading.
        /// </summary>
        private String _Longtitude = String.Empty;
        private String _Latitude = String.Empty;
        /// <summary>
        /// An int with no range enforced; a new Job holds 0.
        /// </summary>
        private int _CustomerSatisfaction;
        /// <summary>
        /// Separate from JobType.SWMSRequired and Job_Pref.UseSWMS; setting one does not change the
        /// others.
        /// </summary>
        private bool _UseSWMS;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public string JobNum
        {
            get { return _JobNum; }
            set { _JobNum = value; }
        }
        public int ParentJob
        {
            get { return _ParentJob; }
            set { _ParentJob = value; }
        }
        public string QuoteNum
        {
            get { return _QuoteNum; }
            set { _QuoteNum = value; }
        }
        public int CustomerID
        {
            get { return _CustomerID; }
            set { _CustomerID = value; }
        }
        public string CustJobNum
        {
            get { return _CustJobNum; }
            set { _CustJobNum = value; }
        }
        public int CustContactID
        {
            get { return _CustContactID; }
            set { _CustContactID = value; }
        }
        public int ClientID
        {
            get { return _ClientID; }
            set { _ClientID = value; }
        }
        public string ClientJobNum
        {
            get { return _ClientJobNum; }
            set { _ClientJobNum = value; }
        }
        public int ClientContactID
        {
            get { return _ClientContactID; }
            set { _ClientContactID = value; }
        }
        public int SerialNum
        {
            get { return _SerialNum; }
            set { _SerialNum = value; }
        }
        public string Descrip
        {
            get { return _Descrip; }
            set { _Descrip = value; }
        }
        /// <summary>
        /// Inside this class the name JobType binds to this int property, so the JobType entity
        /// type must be written with its namespace, as NorlaVio.BusinessEntities.JobType, to be
        /// used here.
        /// </summary>
        public int JobType
        {
            get { return _JobType; }
            set { _JobType = value; }
        }
        public int JobCategory
        {
            get { return _JobCategory; }
            set { _JobCategory = value; }
        }
        /// <summary>
        /// An int here, whereas JobStatuses.JobStatus is a string, so the two same-named members
        /// cannot be assigned to each other directly.
        /// </summary>
        public int JobStatus
        {
            get { return _JobStatus; }
            set { _JobStatus = value; }
        }
        public int Response
        {
            get { return _Response; }
            set { _Response = value; }
        }
        public int FailureMode
        {
            get { return _FailureMode; }
            set { _FailureMode = value; }
        }
        public int Cause
        {
            get { return _Cause; }
            set { _Cause = value; }
        }
        public int Location
        {
            get { return _Location; }
            set { _Location = value; }
        }
        public int Department
        {
            get { return _Department; }
            set { _Department = value; }
        }
        public string SiteAddress
        {
            get { return _SiteAddress; }
            set { _SiteAddress = value; }
        }
        public string SiteContact
        {
            get { return _SiteContact; }
            set { _SiteContact = value; }
        }
        public DateTime JobIn
        {
            get { return _JobIn; }
            set { _JobIn = value; }
        }
        public DateTime EquipmentIn
        {
            get { return _EquipmentIn; }
            set { _EquipmentIn = value; }
        }
        public DateTime Quoted
        {
            get { return _Quoted; }
            set { _Quoted = value; }
        }
        public DateTime CustApproved
        {
            get { return _CustApproved; }
            set { _CustApproved = value; }
        }
        public DateTime DueDate
        {
            get { return _DueDate; }
            set { _DueDate = value; }
        }
        public DateTime Repaired
        {
            get { return _Repaired; }
            set { _Repaired = value; }
        }
        public DateTime CustNotified
        {
            get { return _CustNotified; }
            set { _CustNotified = value; }
        }
        public DateTime ClientNotified
        {
            get { return _ClientNotified; }
            set { _ClientNotified = value; }
        }
        public DateTime PickedUp
        {
            get { return _PickedUp; }
            set { _PickedUp = value; }
        }
        public DateTime InvoiceRaised
        {
            get { return _InvoiceRaised; }
            set { _InvoiceRaised = value; }
        }
        public DateTime JobCompleted
        {
            get { return _JobCompleted; }
            set { _JobCompleted = value; }
        }
        public int TakenBy
        {
            get { return _TakenBy; }
            set { _TakenBy = value; }
        }
        public int RequestedBy
        {
            get { return _RequestedBy; }
            set { _RequestedBy = value; }
        }
        public int AllocatedTo
        {
            get { return _AllocatedTo; }
            set { _AllocatedTo = value; }
        }
        public int Tech2
        {
            get { return _Tech2; }
            set { _Tech2 = value; }
        }
        public int Supervisor
        {
            get { return _Supervisor; }
            set { _Supervisor = value; }
        }
        public int Charge
        {
            get { return _Charge; }
            set { _Charge = value; }
        }
        public bool SLAJob
        {
            get { return _SLAJob; }
            set { _SLAJob = value; }
        }
        public bool SchedMaintJob
        {
            get { return _SchedMaintJob; }
            set { _SchedMaintJob = value; }
        }
        public bool FTF
        {
            get { return _FTF; }
            set { _FTF = value; }
        }
        public bool JobBookmark
        {
            get { return _JobBookmark; }
            set { _JobBookmark = value; }
        }
        public int CustomerSatisfaction
        {
            get { return _CustomerSatisfaction; }
            set { _CustomerSatisfaction = value; }
        }
        public string JobNotes
        {
            get { return _JobNotes; }
            set { _JobNotes = value; }
        }
        public string JobComments
        {
            get { return _JobComments; }
            set { _JobComments = value; }
        }
        public string SafetyNotes
        {
            get { return _SafetyNotes; }
            set { _SafetyNotes = value; }
        }
        public string UpdateUser
        {
            get { return _UpdateUser; }
            set { _UpdateUser = value; }
        }
        public DateTime Updated
        {
            get { return _Updated; }
            set { _Updated = value; }
        }
        /// <summary>
        /// The property keeps the field's spelling, so code that binds by name must use Longtitude.
        /// </summary>
        public string Longtitude
        {
            get { return _Longtitude; }
            set { _Longtitude = value; }
        }
        public string Latitude
        {
            get { return _Latitude; }
            set { _Latitude = value; }
        }
        public bool UseSWMS
        {
            get { return _UseSWMS; }
            set { _UseSWMS = value; }
        }

    }
}
