/*
 * Wraps a single job history entry together with the employee who made it and the status it moved
 * to. When the entry is not found, an empty profile is returned.
 */
using NorlaVio.Presentation.PE;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PL
{
    public class JobHistoryProfile
    {
        public static PE.JobHistoryProfile FindByID(int nID)
        {
            PE.JobHistoryProfile pesHistory = new PE.JobHistoryProfile();

            // The employee and status are looked up only when the history entry exists, and each
            // is set only if found, so either can stay unset.
            JobHistory pe = JobHistorys.FindByID(nID);
            if (pe != null)
            {
                pesHistory.History = pe;

                BusinessEntities.Employee emp = Employees.FindByID(pe.EmpID);
                if (emp != null)
                {
                    pesHistory.Employee = emp;
                }

                BusinessEntities.JobStatuses status = BusinessLogicLayer.JobStatuses.FindByID(pe.NewStatus);
                if (status != null)
                {
                    pesHistory.Status = status;
                }
            }

            return pesHistory;
        }
    }
}
