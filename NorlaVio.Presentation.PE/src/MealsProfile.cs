/*
 * Holds a meal booking summary where dates, supplier, location, crew and project are all plain
 * strings, plus a list of booking profiles.
 */
using System.Collections.Generic;

namespace NorlaVio.Presentation.PE
{
    public class MealsProfile
    {
        public int ID
        {
            get;
            set;
        }

        /// <summary>
        /// StartDate and EndDate are strings, not DateTime, so no parsing, format or order check
        /// happens here.
        /// </summary>
        public string StartDate
        {
            get;
            set;
        }

        public string EndDate
        {
            get;
            set;
        }

        public string Supplier
        {
            get;
            set;
        }

        public string SupplierLocation
        {
            get;
            set;
        }

        public string Crew
        {
            get;
            set;
        }

        public string Project
        {
            get;
            set;
        }

        public List<ATMBookingProfile> BookingProfiles
        {
            get;
            set;
        }
    }
}
