/*
 * Holds one record of preference values as a plain property bag that extends BusinessEntity. Each
 * public property reads and writes exactly one private field, with no validation, conversion or
 * notification, so a getter returns whatever the last setter stored. The fields are independent of
 * one another, so properties can be set in any order, and a fresh instance carries only the
 * initial values given at declaration.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities
{
	///<summary>
	///NorlaVio_Pref Entity
	/// </summary>
	public class NorlaVio_Pref : BusinessEntity
	{
        #region Private members
        /// <summary>
        /// Apart from SaveLayouts, GSTRate and DestFax, every field takes the language default:
        /// false, zero or null.
        /// </summary>
        private int _ID;
        /// <summary>
        /// TradingAs starts null, so code that reads it on a new instance must check for null
        /// before calling string members on it.
        /// </summary>
        private string _TradingAs;
        private bool _AutoEdit;
        private bool _AutoConfirm;
        private bool _CloseAfterSaving;
        private bool _AutoEmail;
        private bool _EnforceQA;
        private bool _SimpleJob;
        private bool _AppLaunch;
        private bool _ShowTips;
        private bool _StartJobs;
        private bool _StartDiary;
        /// <summary>
        /// The only flag that defaults to true; every other bool starts false.
        /// </summary>
        private bool _SaveLayouts = true;
        /// <summary>
        /// UserLayouts is independent of SaveLayouts: setting one never changes the other, so
        /// UserLayouts can be true while SaveLayouts is false.
        /// </summary>
        private bool _UserLayouts;
        /// <summary>
        /// Stored as a fraction, so 0.10 is 10 percent. Decimal keeps the value exact, and 0.10 ×
        /// 200.00 gives exactly 20.00.
        /// </summary>
        private decimal _GSTRate = 0.10m;
        private bool _ManagerRpt;
        /// <summary>
        /// MgrRptFreq is tied to ManagerRpt only by name; the two are set separately, and neither
        /// setter reads the other field.
        /// </summary>
        private int _MgrRptFreq;
        /// <summary>
        /// DestFax starts as "", but DestEmail and the path and theme strings start as null.
        /// Callers must handle both.
        /// </summary>
        private string _DestFax = string.Empty;
        private string _DestEmail;
        private string _RptPath;
        private string _BackupPath;
        private string _MDFPath;
        private string _ThemeStyle;
        private string _ThemeSkin;
        /// <summary>
        /// SQLExpress starts false and, like the path fields above, is only stored here; nothing in
        /// this class acts on its value.
        /// </summary>
        private bool _SQLExpress;
        #endregion
        #region Public properties
        /// <summary>
        /// ID is stored exactly as given; nothing here checks that it is positive or unique, and a
        /// new instance reports zero.
        /// </summary>
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public string TradingAs
        {
            get { return _TradingAs; }
            set { _TradingAs = value; }
        }
        public bool AutoEdit
        {
            get { return _AutoEdit; }
            set { _AutoEdit = value; }
        }
        public bool AutoConfirm
        {
            get { return _AutoConfirm; }
            set { _AutoConfirm = value; }
        }

        public bool CloseAfterSaving
        {
            get { return _CloseAfterSaving; }
            set { _CloseAfterSaving = value; }
        }
        public bool AutoEmail
        {
            get { return _AutoEmail; }
            set { _AutoEmail = value; }
        }
        public bool EnforceQA
        {
            get { return _EnforceQA; }
            set { _EnforceQA = value; }
        }
        public bool SimpleJob
        {
            get { return _SimpleJob; }
            set { _SimpleJob = value; }
        }
        public bool AppLaunch
        {
            get { return _AppLaunch; }
            set { _AppLaunch = value; }
        }
        public bool ShowTips
        {
            get { return _ShowTips; }
            set { _ShowTips = value; }
        }
        public bool StartJobs
        {
            get { return _StartJobs; }
            set { _StartJobs = value; }
        }
        public bool StartDiary
        {
            get { return _StartDiary; }
            set { _StartDiary = value; }
        }
        public bool SaveLayouts
        {
            // Field initializers run before any constructor body, so a new instance reports true
            // here until a caller sets it to false.
            get { return _SaveLayouts; }
            set { _SaveLayouts = value; }
        }
        public bool UserLayouts
        {
            get { return _UserLayouts; }
            set { _UserLayouts = value; }
        }
        /// <summary>
        /// Any decimal is stored, including zero, negative or values above 1.
        /// </summary>
        public decimal GSTRate
        {
            get { return _GSTRate; }
            // A percentage passed as a whole number is stored unchanged: assigning 10 instead of
            // 0.10 makes 200.00 × rate give 2000.00 rather than 20.00, so callers must pass the
            // fraction.
            set { _GSTRate = value; }
        }
        public bool ManagerRpt
        {
            get { return _ManagerRpt; }
            set { _ManagerRpt = value; }
        }
        /// <summary>
        /// No range is enforced; zero is the default.
        /// </summary>
        public int MgrRptFreq
        {
            get { return _MgrRptFreq; }
            set { _MgrRptFreq = value; }
        }
        /// <summary>
        /// Assigning null replaces the empty-string default, so after such a call this getter can
        /// return null even though a new instance never does.
        /// </summary>
        public string DestFax
        {
            get { return _DestFax; }
            set { _DestFax = value; }
        }
        public string DestEmail
        {
            get { return _DestEmail; }
            set { _DestEmail = value; }
        }
        public string RptPath
        {
            get { return _RptPath; }
            set { _RptPath = value; }
        }
        public string BackupPath
        {
            get { return _BackupPath; }
            set { _BackupPath = value; }
        }
        /// <summary>
        /// Path strings are kept exactly as given, with no check that they are well formed, rooted
        /// or point to anything that exists.
        /// </summary>
        public string MDFPath
        {
            get { return _MDFPath; }
            set { _MDFPath = value; }
        }
        public string ThemeStyle
        {
            get { return _ThemeStyle; }
            set { _ThemeStyle = value; }
        }
        public string ThemeSkin
        {
            get { return _ThemeSkin; }
            set { _ThemeSkin = value; }
        }
        public bool SQLExpress
        {
            get { return _SQLExpress; }
            set { _SQLExpress = value; }
        }
        #endregion
	}
}
