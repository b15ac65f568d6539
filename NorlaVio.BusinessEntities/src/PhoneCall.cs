/*
 * Carries one call entry in fourteen fields behind plain get/set properties. Every field has an
 * explicit initializer, so a new instance has MinValue for its date, false for its flag, empty
 * strings for its text and zero for each number.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class PhoneCall:BusinessEntity
    {
        #region Private Class Variables
        private int _ID = 0;
        /// <summary>
        /// An unassigned call date can only be told apart by comparing it with DateTime.MinValue.
        /// </summary>
        private DateTime _CallDate = DateTime.MinValue;
        private bool _CallIn = false;
        /// <summary>
        /// Text fields start as String.Empty rather than null, but the setters store whatever is
        /// passed, so null can still be assigned later.
        /// </summary>
        private string _CallParty = String.Empty;
        private string _PhoneNumber = String.Empty;
        /// <summary>
        /// TakenBy and ReferredTo are int values that start at zero, and nothing here resolves them
        /// to other records.
        /// </summary>
        private int _TakenBy = 0;
        private int _ReferredTo = 0;
        /// <summary>
        /// Duration is a bare int with no unit enforced by this class, and any value, including a
        /// negative one, is kept as given.
        /// </summary>
        private int _Duration = 0;
        private int _CallPriority = 0;
        private int _CallStatus = 0;
        private string _CallNotes = String.Empty;
        /// <summary>
        /// JobID, ProjectID and CustomerID each start at zero and are set independently, so an
        /// instance may carry any combination of them.
        /// </summary>
        private int _JobID = 0;
        private int _ProjectID = 0;
        private int _CustomerID = 0;
        #endregion

        public PhoneCall()
        { }

        #region Public Access Properties
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public DateTime CallDate
        {
            get { return _CallDate; }
            set { _CallDate = value; }
        }
        public bool CallIn
        {
            get { return _CallIn; }
            set { _CallIn = value; }
        }
        public String CallParty
        {
            get { return _CallParty; }
            set { _CallParty = value; }
        }
        public String PhoneNumber
        {
            get { return _PhoneNumber; }
            set { _PhoneNumber = value; }
        }
        public int TakenBy
        {
            get { return _TakenBy; }
            set { _TakenBy = value; }
        }
        public int ReferredTo
        {
            get { return _ReferredTo; }
            set { _ReferredTo = value; }
        }
        public int Duration
        {
            get { return _Duration; }
            set { _Duration = value; }
        }
        public int CallPriority
        {
            get { return _CallPriority; }
            set { _CallPriority = value; }
        }
        public int CallStatus
        {
            get { return _CallStatus; }
            set { _CallStatus = value; }
        }
        public String CallNotes
        {
            get { return _CallNotes; }
            set { _CallNotes = value; }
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
        public int CustomerID
        {
            get { return _CustomerID; }
            set { _CustomerID = value; }
        }
        #endregion
    }
}
