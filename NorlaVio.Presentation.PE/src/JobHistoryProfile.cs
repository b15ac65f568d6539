/*
 * Pairs one job history entry with the employee and job status it refers to, as plain settable
 * references.
 */
using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class JobHistoryProfile
    {
        public JobHistory History
        {
            get;
            set;
        }

        public Employee Employee
        {
            get;
            set;
        }

        public JobStatuses Status
        {
            get;
            set;
        }
    }
}
