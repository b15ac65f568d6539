/*
 * Holds an employee, a start and end date, a day count and that employee's roster entries.
 */
using System;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class RosterProfile
    {
        public Employee Employee
        {
            get;
            set;
        }

        public DateTime StartDate
        {
            get;
            set;
        }

        public DateTime EndDate
        {
            get;
            set;
        }

        /// <summary>
        /// Stored separately; nothing here computes it from the two dates.
        /// </summary>
        public Double NumberOfDays
        {
            get;
            set;
        }

        public List<Roster> Roster
        {
            get;
            set;
        }
    }
}
