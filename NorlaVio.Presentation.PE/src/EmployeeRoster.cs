/*
 * Carries one employee's roster entry: dates, contact details and, for accommodation, travel and
 * meals, a booking ID beside a flag. Each property reads and writes its own private field with no
 * checks, so the object is a mutable record that neither loads nor saves anything.
 */
using System;

using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class EmployeeRoster
    {
        private int _ID;
        private int _EmployeeID;
        /// <summary>
        /// The Employee reference, EmployeeID and EmployeeName are set independently; nothing here
        /// keeps them in step, so a caller that changes one must update the others.
        /// </summary>
        private Employee _Employee;
        private string _EmployeeName;
        /// <summary>
        /// Defaults to DateTime.MinValue until set; nothing checks that EndDate falls on or after
        /// StartDate.
        /// </summary>
        private DateTime _StartDate;
        private DateTime _EndDate;
        private string _Address;
        private string _Suburb;
        private string _Mobile;
        /// <summary>
        /// Each booking has an ID and a separate flag; the flag is not derived from the ID, so a
        /// true flag with ID 0, or a nonzero ID with a false flag, is possible unless callers keep
        /// them aligned.
        /// </summary>
        private int _AccommodationBookingID;
        private bool _AccommodationBooking;
        private int _TravelBookingID;
        private bool _TravelBooking;
        private int _MealsBookingID;
        private bool _MealsBooking;
        /// <summary>
        /// Starts false; the class itself never sets it.
        /// </summary>
        private bool _NotificationSent;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        public int EmployeeID
        {
            get { return _EmployeeID; }
            set { _EmployeeID = value; }
        }
        
        public Employee Employee
        {
            get { return _Employee; }
            set { _Employee = value; }
        }

        public string EmployeeName
        {
            get { return _EmployeeName; }
            set { _EmployeeName = value; }
        }
        
        public DateTime StartDate
        {
            get { return _StartDate; }
            set { _StartDate = value; }
        }

        public DateTime EndDate
        {
            get { return _EndDate; }
            set { _EndDate = value; }
        }

        public string Address
        {
            get { return _Address; }
            set { _Address = value; }
        }

        public string Suburb
        {
            get { return _Suburb; }
            set { _Suburb = value; }
        }

        public string Mobile
        {
            get { return _Mobile; }
            set { _Mobile = value; }
        }

        public int AccommodationBookingID
        {
            get { return _AccommodationBookingID; }
            set { _AccommodationBookingID = value; }
        }

        public bool AccommodationBooking
        {
            get { return _AccommodationBooking; }
            set { _AccommodationBooking = value; }
        }

        public int TravelBookingID
        {
            get { return _TravelBookingID; }
            set { _TravelBookingID = value; }
        }

        public bool TravelBooking
        {
            get { return _TravelBooking; }
            set { _TravelBooking = value; }
        }

        public int MealsBookingID
        {
            get { return _MealsBookingID; }
            set { _MealsBookingID = value; }
        }

        public bool MealsBooking
        {
            get { return _MealsBooking; }
            set { _MealsBooking = value; }
        }

        public bool NotificationSent
        {
            get { return _NotificationSent; }
            set { _NotificationSent = value; }
        }
    }
}
