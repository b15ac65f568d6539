/*
 * Holds a set of display and enforcement switches plus a history depth as plain mutable state. No
 * field has an initializer, so a new instance has every flag false, JobHistoryDepth 0 and ID 0
 * until a caller assigns them. Each property is a bare get/set over its own field, with no
 * validation and no dependency between properties.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities
{
	///<summary>
	///WebJob_Prefs Entity
	/// </summary>
	public class WebJob_Prefs : BusinessEntity
	{
        #region Private members
        private int _ID;
        /// <summary>
        /// Defaults to false, as do the other Display flags, so every display option starts off.
        /// </summary>
        private bool _DisplayQuote;
        private bool _DisplayOrderNum;
        private bool _DisplayAsset;
        /// <summary>
        /// The three Enforce flags are independent; setting one changes neither of the others.
        /// </summary>
        private bool _EnforceJobQA;
        private bool _EnforceCustomerQA;
        private bool _EnforceAssetQA;
        private bool _DisplayParent;
        /// <summary>
        /// No range check: the setter accepts 0 or negative depths, and 0 is also what an
        /// unassigned instance reports.
        /// </summary>
        private int _JobHistoryDepth;
        /// <summary>
        /// Like the other capture flags below it, false unless set.
        /// </summary>
        private bool _GetGPS;
        private bool _GetSignature;
        private bool _GetFuel;
        private bool _TimeAudit;
        /// <summary>
        /// False until assigned, so a fresh instance has email sending switched off.
        /// </summary>
        private bool _SendEmails;
        #endregion
        #region Public properties
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public bool DisplayQuote
        {
            get { return _DisplayQuote; }
            set { _DisplayQuote = value; }
        }
        public bool DisplayOrderNum
        {
            get { return _DisplayOrderNum; }
            set { _DisplayOrderNum = value; }
        }
        public bool DisplayAsset
        {
            get { return _DisplayAsset; }
            set { _DisplayAsset = value; }
        }
        public bool EnforceJobQA
        {
            get { return _EnforceJobQA; }
            set { _EnforceJobQA = value; }
        }
        public bool EnforceCustomerQA
        {
            get { return _EnforceCustomerQA; }
            set { _EnforceCustomerQA = value; }
        }
        public bool EnforceAssetQA
        {
            get { return _EnforceAssetQA; }
            set { _EnforceAssetQA = value; }
        }
        public bool DisplayParent
        {
            get { return _DisplayParent; }
            set { _DisplayParent = value; }
        }
        public int JobHistoryDepth
        {
            get { return _JobHistoryDepth; }
            set { _JobHistoryDepth = value; }
        }
        public bool GetGPS
        {
            get { return _GetGPS; }
            set { _GetGPS = value; }
        }
        public bool GetSignature
        {
            get { return _GetSignature; }
            set { _GetSignature = value; }
        }
        public bool GetFuel
        {
            get { return _GetFuel; }
            set { _GetFuel = value; }
        }
        public bool TimeAudit
        {
            get { return _TimeAudit; }
            set { _TimeAudit = value; }
        }
        public bool SendEmails
        {
            get { return _SendEmails; }
            set { _SendEmails = value; }
        }
        #endregion
	}
}
