/*
 * Builds a PE.SWMSProfile holding a job and that job's customer. The job is found either through
 * an SWMS record's JobID or directly from a job ID. Job and Customer are set only when their
 * lookups succeed, and the customer is looked up only when the job exists.
 */
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.Presentation.PE;

namespace NorlaVio.Presentation.PL
{
    public class SWMSProfile
    {
        public static NorlaVio.Presentation.PE.SWMSProfile FindByID(int nID)
        {
            NorlaVio.Presentation.PE.SWMSProfile job = new NorlaVio.Presentation.PE.SWMSProfile();
            NorlaVio.BusinessEntities.SWMS oSWMS = NorlaVio.BusinessLogicLayer.SWMS.FindByID(nID);
            // The SWMS record must exist, because its JobID is read without a null check.
            Job jobs = Jobs.FindByID(oSWMS.JobID);
            if (jobs != null)
            {
                job.Job = jobs;
            }

            // Get the Customer
            Customer client = jobs != null ? Customers.FindByID(jobs.ClientID) : null;
            if (client != null)
            {
                job.Customer = client;
            }

            return job;
        }

        /// <summary>
        /// Same result as FindByID, but nID is taken as the job ID directly and no SWMS record is
        /// read.
        /// </summary>
        public static NorlaVio.Presentation.PE.SWMSProfile FindByJobID(int nID)
        {
            NorlaVio.Presentation.PE.SWMSProfile job = new NorlaVio.Presentation.PE.SWMSProfile();
            Job jobs = Jobs.FindByID(nID);
            if (jobs != null)
            {
                job.Job = jobs;
            }

            // Get the Customer
            Customer client = jobs != null ? Customers.FindByID(jobs.ClientID) : null;
            if (client != null)
            {
                job.Customer = client;
            }

            return job;
        }
    }
}
