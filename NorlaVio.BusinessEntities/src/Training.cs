/*
 * Records one employee training entry: the SOP and employee it belongs to, commencement,
 * completion, renewal and assessment dates, code, level, assessor, notes, a document link, and
 * competence and authorisation details. Dates start at DateTime.MinValue and most strings start
 * empty. Every property stores exactly what is assigned; nothing checks date order or ties
 * Competent to Authorised.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class Training : BusinessEntity
    {
        private int _ID;
        private int _SOPID;
        private int _EmpID;
        /// <summary>
        /// Convert.ToDateTime(null) returns DateTime.MinValue, the same as an uninitialised
        /// DateTime, so each of these dates reads MinValue until it is set.
        /// </summary>
        private DateTime _DateCommenced = Convert.ToDateTime(null);
        private DateTime _DateCompleted = Convert.ToDateTime(null);
        private DateTime _RenewalDate = Convert.ToDateTime(null);
        private string _TrainingCode = string.Empty;
        private string _TrainingLevel = string.Empty;
        private DateTime _AssessmentIssued = Convert.ToDateTime(null);
        private string _Assessor = string.Empty;
        private string _Notes = string.Empty;
        private int _DocID;
        /// <summary>
        /// Competent and Authorised both start false and are independent; either can be true
        /// without the other.
        /// </summary>
        private bool _Competent;
        private bool _Authorised;
        /// <summary>
        /// AuthorisedBy has no initialiser, so unlike the other strings here it reads null until
        /// set.
        /// </summary>
        private string _AuthorisedBy;

        public int ID
        {
            set { _ID = value; }
            get { return _ID; }
        }
        public int SOPID
        {
            set { _SOPID = value; }
            get { return _SOPID; }
        }
        public int EmpID
        {
            set { _EmpID = value; }
            get { return _EmpID; }
        }
        public DateTime DateCommenced
        {
            set { _DateCommenced = value; }
            get { return _DateCommenced; }
        }
        public DateTime DateCompleted
        {
            set { _DateCompleted = value; }
            get { return _DateCompleted; }
        }
        public DateTime RenewalDate
        {
            set { _RenewalDate = value; }
            get { return _RenewalDate; }
        }
        public string TrainingCode
        {
            set { _TrainingCode = value; }
            get { return _TrainingCode; }
        }
        public string TrainingLevel
        {
            set { _TrainingLevel = value; }
            get { return _TrainingLevel; }
        }
        public DateTime AssessmentIssued
        {
            set { _AssessmentIssued = value; }
            get { return _AssessmentIssued; }
        }
        public string Assessor
        {
            set { _Assessor = value; }
            get { return _Assessor; }
        }
        public string Notes
        {
            set { _Notes = value; }
            get { return _Notes; }
        }
        public int DocID
        {
            set { _DocID = value; }
            get { return _DocID; }
        }
        /// <summary>
        /// Boolean and String are the System names for bool and string, so these properties match
        /// their fields' types.
        /// </summary>
        public Boolean Competent
        {
            set { _Competent = value; }
            get { return _Competent; }
        }
        public Boolean Authorised
        {
            set { _Authorised = value; }
            get { return _Authorised; }
        }
        public String AuthorisedBy
        {
            set { _AuthorisedBy = value; }
            get { return _AuthorisedBy; }
        }
    }
}
