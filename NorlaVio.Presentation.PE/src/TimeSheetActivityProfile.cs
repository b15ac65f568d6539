/*
 * Places one timesheet activity in context: the employee and timesheet it belongs to, its
 * GLAccount, and a project and job, any of which stays null until set.
 */
using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class TimeSheetActivityProfile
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

        public TimeSheetActivity TimeSheetActivity
        {
            get;
            set;
        }

        public GLAccount glAccount
        {
            get;
            set;
        }

        public Project project
        {
            get;
            set;
        }

        public Job job
        {
            get;
            set;
        }
    }
}
