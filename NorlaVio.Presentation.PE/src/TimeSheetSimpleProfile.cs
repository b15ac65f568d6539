/*
 * A lighter timesheet view with the bare Employee rather than an EmployeeProfile, activity
 * profiles instead of raw activities, and only a labour rate.
 */
using System.Collections.Generic;

using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class TimeSheetSimpleProfile
    {
        public Employee Employee
        {
            get;
            set;
        }

        public TimeSheet TimeSheet
        {
            get;
            set;
        }

        public List<TimeSheetActivityProfile> TimeSheetActivities
        {
            get;
            set;
        }

        public decimal labourRate
        {
            get;
            set;
        }
    }
}
