/*
 * Holds one roster entry linking an employee, shift and crew to a date and a start and end time.
 * It also carries calendar-style fields: label, subject, description, status, location, an all-day
 * flag, an event type, and recurrence and reminder text. All values are plain stored properties;
 * nothing derives StartTime or EndTime from ShiftID or checks that the times fall on RosterDate.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Business Entity for Roster
    /// </summary>
    public class Roster : BusinessEntity
    {
        private int _ID = 0;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private String _RosterName = String.Empty;
        public String RosterName
        {
            get { return _RosterName; }
            set { _RosterName = value; }
        }

        /// <summary>
        /// Convert.ToDateTime(null) binds to the string overload and returns DateTime.MinValue, so
        /// this starts at the same value as the DateTime.MinValue initializers used elsewhere;
        /// StartTime and EndTime below start the same way.
        /// </summary>
        private DateTime _RosterDate = Convert.ToDateTime(null);
        public DateTime RosterDate
        {
            get { return _RosterDate; }
            set { _RosterDate = value; }
        }

        private int _EmployeeID = 0;
        public int EmployeeID
        {
            get { return _EmployeeID; }
            set { _EmployeeID = value; }
        }

        private int _ShiftID = 0;
        public int ShiftID
        {
            get { return _ShiftID; }
            set { _ShiftID = value; }
        }

        private int _CrewID = 0;
        public int CrewID
        {
            get { return _CrewID; }
            set { _CrewID = value; }
        }

        private DateTime _StartTime = Convert.ToDateTime(null);
        public DateTime StartTime
        {
            get { return _StartTime; }
            set { _StartTime = value; }
        }

        /// <summary>
        /// No check keeps EndTime after StartTime. An entry that crosses midnight needs EndTime on
        /// the following day, or subtracting the two gives a negative span: a start of 22:00 and an
        /// end of 06:00 on the same date give minus sixteen hours.
        /// </summary>
        private DateTime _EndTime = Convert.ToDateTime(null);
        public DateTime EndTime
        {
            get { return _EndTime; }
            set { _EndTime = value; }
        }

        private int _Label = 0;
        public int Label
        {
            get { return _Label; }
            set { _Label = value; }
        }

        private String _Subject = String.Empty;
        public String Subject
        {
            get { return _Subject; }
            set { _Subject = value; }
        }

        private String _Description = String.Empty;
        public String Description
        {
            get { return _Description; }
            set { _Description = value; }
        }

        private int _Status = 0;
        public int Status
        {
            get { return _Status; }
            set { _Status = value; }
        }

        private String _Location = String.Empty;
        public String Location
        {
            get { return _Location; }
            set { _Location = value; }
        }

        private bool _AllDay = false;
        public bool AllDay
        {
            get { return _AllDay; }
            set { _AllDay = value; }
        }

        private int _EventType = 0;
        public int EventType
        {
            get { return _EventType; }
            set { _EventType = value; }
        }

        /// <summary>
        /// RecurrenceInfo and ReminderInfo are opaque strings here; the class neither parses nor
        /// validates them.
        /// </summary>
        private String _RecurrenceInfo = String.Empty;
        public String RecurrenceInfo
        {
            get { return _RecurrenceInfo; }
            set { _RecurrenceInfo = value; }
        }

        private String _ReminderInfo = String.Empty;
        public String ReminderInfo
        {
            get { return _ReminderInfo; }
            set { _ReminderInfo = value; }
        }

        public Roster() { }
    }
    
    
}
