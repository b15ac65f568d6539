/*
 * Defines two data holders, Booking and Bookmark, each deriving from BusinessEntity and made only
 * of field-backed properties with no validation or side effects. A Booking ties schedule,
 * resource, customer and job ids to a start and end time, along with text, status, event-type,
 * recurrence and reminder details. A Bookmark ties job, EqupID and customer ids to a single date.
 * Booking initialises its strings to empty and its times to DateTime.MinValue, so a new Booking
 * returns no null until a caller assigns one.
 */
using System;

using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    #region BOOKING

    public class Booking : BusinessEntity
    {
        #region Variables

        private int _ScheduleID;
        /// <summary>
        /// ScheduleID, ResourceID, CustomerID and JobID all start at 0 and hold only what callers
        /// set, with no lookup to confirm they exist.
        /// </summary>
        public int ScheduleID
        {
            get { return _ScheduleID; }
            set { _ScheduleID = value; }
        }

        private int _ResourceID;
        public int ResourceID
        {
            get { return _ResourceID; }
            set { _ResourceID = value; }
        }

        private int _CustomerID;
        public int CustomerID
        {
            get { return _CustomerID; }
            set { _CustomerID = value; }
        }

        private int _JobID;
        public int JobID
        {
            get { return _JobID; }
            set { _JobID = value; }
        }

        private int _Label;
        public int Label
        {
            get { return _Label; }
            set { _Label = value; }
        }

        /// <summary>
        /// StartTime and EndTime are never compared here, so an EndTime earlier than StartTime is
        /// stored as given. The explicit MinValue is the same as the DateTime default.
        /// </summary>
        private DateTime _StartTime = DateTime.MinValue;
        public DateTime StartTime
        {
            get { return _StartTime; }
            set { _StartTime = value; }
        }

        private DateTime _EndTime = DateTime.MinValue;
        public DateTime EndTime
        {
            get { return _EndTime; }
            set { _EndTime = value; }
        }

        private string _Subject = string.Empty;
        public string Subject
        {
            get { return _Subject; }
            set { _Subject = value; }
        }

        private string _Description = string.Empty;
        public string Description
        {
            get { return _Description; }
            set { _Description = value; }
        }

        private int _Status;
        /// <summary>
        /// Status, Label and EventType are int codes that default to 0. The class attaches no
        /// meaning to any value.
        /// </summary>
        public int Status
        {
            get { return _Status; }
            set { _Status = value; }
        }

        private string _Location = string.Empty;
        public string Location
        {
            get { return _Location; }
            set { _Location = value; }
        }

        private bool _AllDay;
        /// <summary>
        /// AllDay is kept separately and does not change StartTime or EndTime when set.
        /// </summary>
        public bool AllDay
        {
            get { return _AllDay; }
            set { _AllDay = value; }
        }

        private int _EventType;
        public int EventType
        {
            get { return _EventType; }
            set { _EventType = value; }
        }

        private string _RecurrenceInfo = string.Empty;
        /// <summary>
        /// RecurrenceInfo and ReminderInfo are opaque strings that this class neither parses nor
        /// checks.
        /// </summary>
        public string RecurrenceInfo
        {
            get { return _RecurrenceInfo; }
            set { _RecurrenceInfo = value; }
        }

        private string _ReminderInfo = string.Empty;
        public string ReminderInfo
        {
            get { return _ReminderInfo; }
            set { _ReminderInfo = value; }
        }

        private string _Employee = string.Empty;
        public string Employee
        {
            get { return _Employee; }
            set { _Employee = value; }
        }
        #endregion
    }

    /// <summary>
    /// Unlike Booking, Bookmark has no initialisers, so its ids read 0 and BookmarkDate reads
    /// DateTime.MinValue until assigned.
    /// </summary>
    public class Bookmark : BusinessEntity
    {
        #region Variables

        private int _ID;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private int _JobID;
        public int JobID
        {
            get { return _JobID; }
            set { _JobID = value; }
        }

        private int _EqupID;
        public int EqupID
        {
            get { return _EqupID; }
            set { _EqupID = value; }
        }

        private int _CustomerID;
        public int CustomerID
        {
            get { return _CustomerID; }
            set { _CustomerID = value; }
        }

        private DateTime _BookmarkDate;
        public DateTime BookmarkDate
        {
            get { return _BookmarkDate; }
            set { _BookmarkDate = value; }
        }

        #endregion
    }

    #endregion
}
