/*
 * Carries one scheduled booking: resource, customer and job IDs, a label and a status, a start and
 * end time, subject, description and location text, an all-day flag, an event type, recurrence and
 * reminder strings, and an Employee string. Fields are plain get/set with no logic, and the class
 * does not check that EndTime follows StartTime.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class ProjectBooking:BusinessEntity
    {
        #region Private Class Variables
        /// <summary>
        /// ScheduleID takes the place of the ID field the other entities use, and like the other
        /// int fields it starts at zero.
        /// </summary>
        private int _ScheduleID = 0;
        private int _ResourceID = 0;
        private int _CustomerID = 0;
        private int _JobID = 0;
        private int _Label = 0;
        /// <summary>
        /// StartTime and EndTime have no initializer, so they begin at DateTime.MinValue; AllDay
        /// begins false.
        /// </summary>
        private DateTime _StartTime;
        private DateTime _EndTime;
        /// <summary>
        /// Subject, Description, Location, RecurrenceInfo, ReminderInfo and Employee have no
        /// initializer, so they start null rather than empty.
        /// </summary>
        private String _Subject;
        private String _Description;
        private int _Status = 0;
        private String _Location;
        private Boolean _AllDay;
        private int _EventType = 0;
        /// <summary>
        /// RecurrenceInfo and ReminderInfo are kept as opaque strings that this class neither
        /// parses nor builds.
        /// </summary>
        private String _RecurrenceInfo;
        private String _ReminderInfo;
        private string _Employee;
        #endregion

        public ProjectBooking()
        { }

        #region Public Access Properties
        public int ScheduleID
        {
            get { return _ScheduleID; }
            set { _ScheduleID = value; }
        }
        public int ResourceID
        {
            get { return _ResourceID; }
            set { _ResourceID = value; }
        }
        public int CustomerID
        {
            get { return _CustomerID; }
            set { _CustomerID = value; }
        }
        public int JobID
        {
            get { return _JobID; }
            set { _JobID = value; }
        }
        public int Label
        {
            get { return _Label; }
            set { _Label = value; }
        }
        public DateTime StartTime
        {
            get { return _StartTime; }
            set { _StartTime = value; }
        }
        public DateTime EndTime
        {
            get { return _EndTime; }
            set { _EndTime = value; }
        }
        public String Subject
        {
            get { return _Subject; }
            set { _Subject = value; }
        }
        public String Description
        {
            get { return _Description; }
            set { _Description = value; }
        }
        public int Status
        {
            get { return _Status; }
            set { _Status = value; }
        }
        public String Location
        {
            get { return _Location; }
            set { _Location = value; }
        }
        public Boolean AllDay
        {
            get { return _AllDay; }
            set { _AllDay = value; }
        }
        public int EventType
        {
            get { return _EventType; }
            set { _EventType = value; }
        }
        public String RecurrenceInfo
        {
            get { return _RecurrenceInfo; }
            set { _RecurrenceInfo = value; }
        }
        public String ReminderInfo
        {
            get { return _ReminderInfo; }
            set { _ReminderInfo = value; }
        }
        public string Employee
        {
            get { return _Employee; }
            set { _Employee = value; }
        }
        #endregion
    }
}
