/*
 * Describes one issue entry: a title, a description, severity text, two flags, three integer IDs
 * and a NonBoolean switch. All are plain fields behind get/set properties with no behaviour of
 * their own.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class PreStartIssue:BusinessEntity
    {
        #region private Class Variables
        private int _ID = 0;
        private string _Title = string.Empty;
        private string _Description = string.Empty;
        /// <summary>
        /// Severity is free text that starts empty, and no set of allowed values is enforced here.
        /// </summary>
        private string _Severity = string.Empty;
        private bool _ReportForService = false;
        /// <summary>
        /// Active starts false, so a newly built issue is inactive until the flag is set.
        /// </summary>
        private bool _Active = false;
        /// <summary>
        /// AssetTypeID, JobTypeID and DocID start at zero and are stored without any lookup.
        /// </summary>
        private int _AssetTypeID = 0;
        private int _JobTypeID = 0;
        private int _DocID = 0;
        /// <summary>
        /// NonBoolean is the only flag that starts true, so a caller that never assigns it gets
        /// true, unlike ReportForService and Active.
        /// </summary>
        private bool _NonBoolean = true;
        #endregion

        public PreStartIssue()
        { }

        #region Public Access Properties
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public string Title
        {
            get { return _Title; }
            set { _Title = value; }
        }
        public string Description
        {
            get { return _Description; }
            set { _Description = value; }
        }
        public string Severity
        {
            get { return _Severity; }
            set { _Severity = value; }
        }
        public bool ReportForService
        {
            get { return _ReportForService; }
            set { _ReportForService = value; }
        }
        public bool Active
        {
            get { return _Active; }
            set { _Active = value; }
        }
        public int AssetTypeID
        {
            get { return _AssetTypeID; }
            set { _AssetTypeID = value; }
        }
        public int JobTypeID
        {
            get { return _JobTypeID; }
            set { _JobTypeID = value; }
        }
        public int DocID
        {
            get { return _DocID; }
            set { _DocID = value; }
        }
        public bool NonBoolean
        {
            get { return _NonBoolean; }
            set { _NonBoolean = value; }
        }
        #endregion
    }
}
