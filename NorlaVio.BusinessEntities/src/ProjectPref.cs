/*
 * Holds a settings record: text values, a last project number and date, several on/off switches, a
 * form number and an update stamp, each a plain field behind a get/set property. All fields have
 * explicit initializers, so a new instance has empty strings, false switches, zero and
 * DateTime.MinValue throughout. Nothing here generates project numbers or sends notifications; the
 * values are only stored and returned.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class ProjectPref:BusinessEntity
    {
        #region Private Class Variables
        private int _ID = 0;
        private string _TradingAs = string.Empty;
        /// <summary>
        /// LastProjectNum is a string, not a number, and starts empty. These members do no
        /// incrementing and never combine it with ProjectPrefix or act on AutoProjectNum.
        /// </summary>
        private string _LastProjectNum = string.Empty;
        /// <summary>
        /// LastProjectDate and Updated both start at DateTime.MinValue until assigned.
        /// </summary>
        private DateTime _LastProjectDate = DateTime.MinValue;
        private string _ProjectPrefix = string.Empty;
        private bool _AutoProjectNum = false;
        private bool _AutoEmail = false;
        /// <summary>
        /// The notification switches start false and are independent; for example, ClientNotif can
        /// be true while AutoEmail is false.
        /// </summary>
        private bool _EveryChange = false;
        private bool _ClientNotif = false;
        private bool _CustNotif = false;
        private bool _SuperNotif = false;
        /// <summary>
        /// NotificationEmails and ProjectConditions are single strings kept exactly as assigned,
        /// without splitting or length checks.
        /// </summary>
        private string _NotificationEmails = string.Empty;
        private string _ProjectConditions = string.Empty;
        /// <summary>
        /// ProjectForm is an int that starts at zero.
        /// </summary>
        private int _ProjectForm = 0;
        private bool _ComplexCalculations = false;
        private bool _UseProjectStores = false;
        private bool _GetAssetsFromProjectCharges = false;
        /// <summary>
        /// No setter here updates UpdateUser or Updated, so changing another property leaves them
        /// as they were.
        /// </summary>
        private string _UpdateUser = string.Empty;
        private DateTime _Updated = DateTime.MinValue;
        #endregion

        public ProjectPref()
        { }

        #region Public Access Properties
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
        public String LastProjectNum
        {
            get { return _LastProjectNum; }
            set { _LastProjectNum = value; }
        }
        public DateTime LastProjectDate
        {
            get { return _LastProjectDate; }
            set { _LastProjectDate = value; }
        }
        public String ProjectPrefix
        {
            get { return _ProjectPrefix; }
            set { _ProjectPrefix = value; }
        }
        public bool AutoProjectNum
        {
            get { return _AutoProjectNum; }
            set { _AutoProjectNum = value; }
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
        public string NotificationEmails
        {
            get { return _NotificationEmails; }
            set { _NotificationEmails = value; }
        }
        public string ProjectConditions
        {
            get { return _ProjectConditions; }
            set { _ProjectConditions = value; }
        }
        public int ProjectForm
        {
            get { return _ProjectForm; }
            set { _ProjectForm = value; }
        }
        public bool ComplexCalculations
        {
            get { return _ComplexCalculations; }
            set { _ComplexCalculations = value; }
        }
        public bool UseProjectStores
        {
            get { return _UseProjectStores; }
            set { _UseProjectStores = value; }
        }

        public bool GetAssetsFromProjectCharges
        {
            get { return _GetAssetsFromProjectCharges; }
            set { _GetAssetsFromProjectCharges = value; }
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
        #endregion
    }
}
