/*
 * Holds job-handling settings in one object: numbering, rates and billing, escalation, targets,
 * notification switches, ordering limit and note, form and display choices, and who last changed
 * it and when. It does not derive from BusinessEntity. Every property is a plain get/set over a
 * private field with no initializer, so strings start null, numbers 0, flags false and dates
 * DateTime.MinValue, and nothing is computed or cross-checked when a value is set.
 */
using System;

namespace NorlaVio.BusinessEntities
{
    public class Job_Pref
    {
        private int _ID;
        private String _TradingAs;
        /// <summary>
        /// The last job number is text, matching Job.JobNum and unlike Invoice_Pref.LastInvoiceNum,
        /// which is an int; nothing here increments it.
        /// </summary>
        private String _LastJobNum;
        private DateTime _LastJobDate;
        /// <summary>
        /// JobPrefix and AutoJobNum are independent, and this class builds no number from them, so
        /// a prefix such as J is stored whether AutoJobNum is true or false.
        /// </summary>
        private String _JobPrefix;
        private bool _AutoJobNum;
        private bool _JobIsTask;
        /// <summary>
        /// RoundHours and BillingInterval are stored separately; the interval is an int whose unit
        /// is not stated here, and no rounding happens in this class.
        /// </summary>
        private bool _RoundHours;
        /// <summary>
        /// A decimal kept apart from each JobType.Rate, which starts at 0.00.
        /// </summary>
        private decimal _DefaultRate;
        private int _BillingInterval;
        /// <summary>
        /// AutoEscalate and EscalateRate sit beside each status's EscalateTo and EscalateTime in
        /// JobStatuses; turning AutoEscalate off leaves the rate as it was.
        /// </summary>
        private bool _AutoEscalate;
        private decimal _EscalateRate;
        /// <summary>
        /// Targets are decimals with no range check, so 95 and 0.95 are both accepted as given.
        /// </summary>
        private decimal _TATTarget;
        private decimal _FTFTarget;
        private decimal _RRUWTarget;
        /// <summary>
        /// AutoEmail, EveryChange and the four Notif flags are six separate bools; setting
        /// AutoEmail false does not clear the others.
        /// </summary>
        private bool _AutoEmail;
        private bool _EveryChange;
        private bool _ClientNotif;
        private bool _CustNotif;
        private bool _SuperNotif;
        private bool _TechNotif;
        /// <summary>
        /// A decimal with no sign check, kept apart from Invoice_Pref.InvoiceLimit.
        /// </summary>
        private decimal _OrderLimit;
        private string _DefaultOrderNote;
        /// <summary>
        /// GoodsTime and JobForm are ints whose units or meanings this class does not fix.
        /// </summary>
        private int _GoodsTime;
        private string _JobConditions;
        private int _JobForm;
        private bool _TaskUpdatesJob;
        private string _UpdateUser;
        private DateTime _Updated;
        /// <summary>
        /// Plain flags that start false; this class acts on none of them.
        /// </summary>
        private bool _UnifyInspectionJobs;
        private bool _ShowThresholdOnly;
        private bool _ShowAllPartsOrdering;
        /// <summary>
        /// Same int type as Job.JobStatus and JobStatuses.ID, starting at 0; nothing checks that a
        /// matching status exists.
        /// </summary>
        private int _NewJobStatus;
        private bool _EnforcePartsPOs;
        private bool _CheckPartStocks;
        /// <summary>
        /// A string, not an int index, and it starts null.
        /// </summary>
        private string _DefaultTab;
        /// <summary>
        /// An int with no range check; a new Job_Pref holds 0.
        /// </summary>
        private int _FillAddressPriority;
        /// <summary>
        /// Separate from Job.UseSWMS and JobType.SWMSRequired; changing this does not update
        /// either.
        /// </summary>
        private bool _UseSWMS;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public String TradingAs
        {
            get { return _TradingAs; }
            set { _TradingAs = value; }
        }
        public String LastJobNum
        {
            get { return _LastJobNum; }
            set { _LastJobNum = value; }
        }
        public DateTime LastJobDate
        {
            get { return _LastJobDate; }
            set { _LastJobDate = value; }
        }
        public String JobPrefix
        {
            get { return _JobPrefix; }
            set { _JobPrefix = value; }
        }
        public bool AutoJobNum
        {
            get { return _AutoJobNum; }
            set { _AutoJobNum = value; }
        }
        public bool JobIsTask
        {
            get { return _JobIsTask; }
            set { _JobIsTask = value; }
        }
        public bool RoundHours
        {
            get { return _RoundHours; }
            set { _RoundHours = value; }
        }
        public decimal DefaultRate
        {
            get { return _DefaultRate; }
            set { _DefaultRate = value; }
        }
        public int BillingInterval
        {
            get { return _BillingInterval; }
            set { _BillingInterval = value; }
        }
        public bool AutoEscalate
        {
            get { return _AutoEscalate; }
            set { _AutoEscalate = value; }
        }
        public decimal EscalateRate
        {
            get { return _EscalateRate; }
            set { _EscalateRate = value; }
        }
        public decimal TATTarget
        {
            get { return _TATTarget; }
            set { _TATTarget = value; }
        }
        public decimal FTFTarget
        {
            get { return _FTFTarget; }
            set { _FTFTarget = value; }
        }
        public decimal RRUWTarget
        {
            get { return _RRUWTarget; }
            set { _RRUWTarget = value; }
        }
        public bool AutoEmail
        {
            get { return _AutoEmail; }
            set { _AutoEmail = value; }
        }
        public bool EveryChange
        {
            get { return _EveryChange; }
            set { _EveryChange = value; }
        }
        public bool ClientNotif
        {
            get { return _ClientNotif; }
            set { _ClientNotif = value; }
        }
        public bool CustNotif
        {
            get { return _CustNotif; }
            set { _CustNotif = value; }
        }
        public bool SuperNotif
        {
            get { return _SuperNotif; }
            set { _SuperNotif = value; }
        }
        public bool TechNotif
        {
            get { return _TechNotif; }
            set { _TechNotif = value; }
        }
        public decimal OrderLimit
        {
            get { return _OrderLimit; }
            set { _OrderLimit = value; }
        }
        public string DefaultOrderNote
        {
            get { return _DefaultOrderNote; }
            set { _DefaultOrderNote = value; }
        }
        public int GoodsTime
        {
            get { return _GoodsTime; }
            set { _GoodsTime = value; }
        }
        public string JobConditions
        {
            get { return _JobConditions; }
            set { _JobConditions = value; }
        }
        public int JobForm
        {
            get { return _JobForm; }
            set { _JobForm = value; }
        }
        public bool TaskUpdatesJob
        {
            get { return _TaskUpdatesJob; }
            set { _TaskUpdatesJob = value; }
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
        public bool UnifyInspectionJobs
        {
            get { return _UnifyInspectionJobs; }
            set { _UnifyInspectionJobs = value; }
        }

        public bool ShowThresholdOnly
        {
            get { return _ShowThresholdOnly; }
            set { _ShowThresholdOnly = value; }
        }

        public bool ShowAllPartsOrdering
        {
            get { return _ShowAllPartsOrdering; }
            set { _ShowAllPartsOrdering = value; }
        }
        public int NewJobStatus
        {
            get { return _NewJobStatus; }
            set { _NewJobStatus = value; }
        }
        public bool EnforcePartsPOs
        {
            get { return _EnforcePartsPOs; }
            set { _EnforcePartsPOs = value; }
        }
        public bool CheckPartStocks
        {
            get { return _CheckPartStocks; }
            set { _CheckPartStocks = value; }
        }
        public string DefaultTab
        {
            get { return _DefaultTab; }
            set { _DefaultTab = value; }
        }
        public int FillAddressPriority
        {
            get { return _FillAddressPriority; }
            set { _FillAddressPriority = value; }
        }
        public bool UseSWMS
        {
            get { return _UseSWMS; }
            set { _UseSWMS = value; }
        }

    }
}
