/*
 * Carries one configuration record as mutable state: a minutes interval, folder paths for
 * received, archived, processed and imported files, email strings named per area, two update
 * status integers, an employee ID and an Exchange flag. Unlike the other entity classes here, most
 * fields have initializers, so a newly constructed instance already holds defaults: 30 for
 * FrequencyMinutes, 1 for WAPEmployeeID and string.Empty for every string. Properties are plain
 * get/set over their backing fields with no validation, so a setter can still store null or a
 * non-positive number after construction.
 */
using System.Data;
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities
{
	///<summary>
	///WAP_Sys Entity
	/// </summary>
	public class WAP_Sys : BusinessEntity
	{
        #region Private members
        /// <summary>
        /// Has no initializer, so it starts at 0.
        /// </summary>
        private int _ID;
        /// <summary>
        /// Defaults to 30 when never set; an assigned 0 or negative value is kept as is, since
        /// neither the field nor the property clamps it.
        /// </summary>
        private int _FrequencyMinutes = 30;
        /// <summary>
        /// Each path and email string starts as string.Empty rather than null, so a fresh instance
        /// can be concatenated or have its Length read without a null check; only an explicit null
        /// assignment changes that.
        /// </summary>
        private string _ReceivedJobsFolder = string.Empty;
        private string _PDFArchiveFolder = string.Empty;
        private string _ProcessedFormsFolder = string.Empty;
        private string _JobImportFolder = string.Empty;
        private string _StockImportFolder = string.Empty;
        private string _TimesheetImportFolder = string.Empty;
        private string _JobAdjustImportFolder = string.Empty;
        private string _OtherImportFolder = string.Empty;
        /// <summary>
        /// Each Emails value is a single string; the class neither splits it into addresses nor
        /// checks its format.
        /// </summary>
        private string _QuoteEmails = string.Empty;
        private string _CustomerEmails = string.Empty;
        private string _EquipmentEmails = string.Empty;
        private string _EmployeeEmails = string.Empty;
        private string _JobEmails = string.Empty;
        private string _FaxEmails = string.Empty;
        private string _StockEmails = string.Empty;
        private string _WorkshopEmails = string.Empty;
        private string _ProjectEmails = string.Empty;
        private string _ComplianceEmails = string.Empty;
        private string _ErrorEmails = string.Empty;
        /// <summary>
        /// Both status fields have no initializer and start at 0; nothing in this class gives
        /// meaning to other values.
        /// </summary>
        private int _UpdateStatus;
        private int _UpdateStatusProj;
        /// <summary>
        /// Starts at 1, not 0, so an instance that is never loaded still carries 1 as its employee
        /// ID.
        /// </summary>
        private int _WAPEmployeeID = 1;
        /// <summary>
        /// False until set.
        /// </summary>
        private bool _UseExchange;
        #endregion
        #region Public properties
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public int FrequencyMinutes
        {
            get { return _FrequencyMinutes; }
            set { _FrequencyMinutes = value; }
        }
        public string ReceivedJobsFolder
        {
            get { return _ReceivedJobsFolder; }
            // Accepts null, which would replace the string.Empty default set by the field
            // initializer.
            set { _ReceivedJobsFolder = value; }
        }
        public string PDFArchiveFolder
        {
            get { return _PDFArchiveFolder; }
            set { _PDFArchiveFolder = value; }
        }
        public string ProcessedFormsFolder
        {
            get { return _ProcessedFormsFolder; }
            set { _ProcessedFormsFolder = value; }
        }
        public string JobImportFolder
        {
            get { return _JobImportFolder; }
            set { _JobImportFolder = value; }
        }
        public string StockImportFolder
        {
            get { return _StockImportFolder; }
            set { _StockImportFolder = value; }
        }
        public string TimesheetImportFolder
        {
            get { return _TimesheetImportFolder; }
            set { _TimesheetImportFolder = value; }
        }
        public string JobAdjustImportFolder
        {
            get { return _JobAdjustImportFolder; }
            set { _JobAdjustImportFolder = value; }
        }
        public string OtherImportFolder
        {
            get { return _OtherImportFolder; }
            set { _OtherImportFolder = value; }
        }
        public string QuoteEmails
        {
            get { return _QuoteEmails; }
            set { _QuoteEmails = value; }
        }
        public string CustomerEmails
        {
            get { return _CustomerEmails; }
            set { _CustomerEmails = value; }
        }
        public string EquipmentEmails
        {
            get { return _EquipmentEmails; }
            set { _EquipmentEmails = value; }
        }
        public string EmployeeEmails
        {
            get { return _EmployeeEmails; }
            set { _EmployeeEmails = value; }
        }
        public string JobEmails
        {
            get { return _JobEmails; }
            set { _JobEmails = value; }
        }
        public string FaxEmails
        {
            get { return _FaxEmails; }
            set { _FaxEmails = value; }
        }
        public string StockEmails
        {
            get { return _StockEmails; }
            set { _StockEmails = value; }
        }
        public string WorkshopEmails
        {
            get { return _WorkshopEmails; }
            set { _WorkshopEmails = value; }
        }
        public string ProjectEmails
        {
            get { return _ProjectEmails; }
            set { _ProjectEmails = value; }
        }
        public string ComplianceEmails
        {
            get { return _ComplianceEmails; }
            set { _ComplianceEmails = value; }
        }
        public string ErrorEmails
        {
            get { return _ErrorEmails; }
            set { _ErrorEmails = value; }
        }
        public int UpdateStatus
        {
            get { return _UpdateStatus; }
            set { _UpdateStatus = value; }
        }
        public int UpdateStatusProj
        {
            get { return _UpdateStatusProj; }
            set { _UpdateStatusProj = value; }
        }
        public int WAPEmployeeID
        {
            get { return _WAPEmployeeID; }
            set { _WAPEmployeeID = value; }
        }
        public bool UseExchange
        {
            get { return _UseExchange; }
            set { _UseExchange = value; }
        }
        #endregion
	}
}
