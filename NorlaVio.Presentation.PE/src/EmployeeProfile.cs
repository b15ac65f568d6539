/*
 * Gathers an employee with their licences, training, timesheets, tasks, role, crew and department
 * into one object. Every member is a plain auto-property with no logic, so the lists start null
 * and callers must assign them before adding.
 */
using System.Collections.Generic;

using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class EmployeeProfile
    {
        public int ID
        {
            get;
            set;
        }

        public Employee Employee
        {
            get;
            set;
        }

        public List<Licenses> licenses
        {
            get;
            set;
        }

        public List<Training> training
        {
            get;
            set;
        }

        public List<TimeSheet> timesheets
        {
            get;
            set;
        }

        public List<Task> tasks
        {
            get;
            set;
        }

        /// <summary>
        /// Stored, not computed: nothing here sums the timesheets list, so callers must keep the
        /// two consistent.
        /// </summary>
        public decimal timesheetHours
        {
            get;
            set;
        }

        public Role Role
        {
            get;
            set;
        }

        public Crew Crew
        {
            get;
            set;
        }

        public Department Department
        {
            get;
            set;
        }
    }
}
