/*
 * Describes one job type: code, description, active and timed flags, a rate, an account code, two
 * AIForm strings, an average duration and three further flags. It derives from BusinessEntity. Its
 * strings start empty, and it gives IsActive, Rate and AverageDuration starting values other than
 * the defaults.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{ 
    public class JobType : BusinessEntity
    {
        private int _ID;
        private string _TypeCode = string.Empty;
        private string _Description = string.Empty;
        /// <summary>
        /// A new JobType starts active; its other flags start false.
        /// </summary>
        private bool _IsActive = true;
        private bool _Timed;
        /// <summary>
        /// decimal(lo, mid, hi, isNegative, scale) with lo 0 and scale 2 gives 0.00, which equals 0
        /// but keeps two decimal places and prints as 0.00.
        /// </summary>
        private decimal _Rate = new decimal(0,0,0,false,2);
        /// <summary>
        /// The account code is a string here, while Invoice_Pref.DefaultGLAccount and
        /// InvoiceItem.GLCode are ints.
        /// </summary>
        private string _GLAccount = string.Empty;
        private string _AIForm1 = string.Empty;
        private string _AIForm2 = string.Empty;
        /// <summary>
        /// lo 100 with scale 2 gives 100 / 10^2 = 1.00, so a new type's average duration is 1.00,
        /// printed with two places.
        /// </summary>
        private decimal _AverageDuration = new decimal(100,0,0,false,2);
        private bool _FillAIFormWithInspectionIssues;
        private bool _AutoRaiseNewJob;
        private bool _SWMSRequired;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public string TypeCode
        {
            get { return _TypeCode; }
            set { _TypeCode = value; }
        }
        public string Description
        {
            get { return _Description; }
            set { _Description = value; }
        }
        public bool IsActive
        {
            get { return _IsActive; }
            set { _IsActive = value; }
        }
        public bool Timed
        {
            get { return _Timed; }
            set { _Timed = value; }
        }
        public decimal Rate
        {
            get { return _Rate; }
            set { _Rate = value; }
        }
        public string GLAccount
        {
            get { return _GLAccount; }
            set { _GLAccount = value; }
        }
        public string AIForm1
        {
            get { return _AIForm1; }
            set { _AIForm1 = value; }
        }
        public string AIForm2
        {
            get { return _AIForm2; }
            set { _AIForm2 = value; }
        }
        public decimal AverageDuration
        {
            get { return _AverageDuration; }
            set { _AverageDuration = value; }
        }
        public bool FillAIFormWithInspectionIssues
        {
            get { return _FillAIFormWithInspectionIssues; }
            set { _FillAIFormWithInspectionIssues = value; }
        }
        public bool AutoRaiseNewJob
        {
            get { return _AutoRaiseNewJob; }
            set { _AutoRaiseNewJob = value; }
        }
        public bool SWMSRequired
        {
            get { return _SWMSRequired; }
            set { _SWMSRequired = value; }
        }
        

    }
}
