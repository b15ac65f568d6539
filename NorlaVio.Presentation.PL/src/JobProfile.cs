/*
 * Gathers everything about one job into a single profile: the job itself, its customer and client,
 * its equipment, the four staff roles, its status, type, response, cause and charge type, and the
 * lists of parts, documents, history events and purchase orders. Parts, history and purchase
 * orders are each turned into their own profiles through the matching FindByID helpers in this
 * namespace, while documents are passed through as raw records. When the job is not found, the
 * returned profile has all fields and lists unset.
 */
using System.Collections.Generic;

using NorlaVio.Presentation.PE;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PL
{
    public class JobProfile
    {
        /// <summary>
        /// Every lookup and list depends on the job being found first; the related records are
        /// stored as returned, with no null checks.
        /// </summary>
        public static PE.JobProfile FindByID(int nID)
        {
            PE.JobProfile pesJob = new PE.JobProfile();

            BusinessEntities.Job job = BusinessLogicLayer.Jobs.FindByID(nID);
            if (job != null)
            {
                pesJob.Job = job;

                // CustomerID and ClientID are both resolved through the same Customers lookup, so
                // customer and client can be different customer records or the same one.
                BusinessEntities.Customer cust = BusinessLogicLayer.Customers.FindByID(job.CustomerID);
                pesJob.Customer = cust;

                BusinessEntities.Customer client = BusinessLogicLayer.Customers.FindByID(job.ClientID);
                pesJob.Client = client;

                // The equipment is found by the job's SerialNum, not by a separate equipment ID
                // field.
                BusinessEntities.Equipment equip = Equipments.FindByID(job.SerialNum);
                pesJob.Equipment = equip;

                // A single variable is reused for the four staff lookups. Each result is copied
                // into its own property before the next lookup overwrites the variable.
                BusinessEntities.Employee emp = Employees.FindByID(job.AllocatedTo);
                pesJob.Tech1 = emp;
                emp = Employees.FindByID(job.Tech2);
                pesJob.Tech2 = emp;
                emp = Employees.FindByID(job.Supervisor);
                pesJob.Supervisor = emp;
                emp = Employees.FindByID(job.TakenBy);
                pesJob.TakenBy = emp;

                BusinessEntities.JobStatuses status = BusinessLogicLayer.JobStatuses.FindByID(job.JobStatus);
                pesJob.JobStatus = status;

                BusinessEntities.JobType type = JobTypes.FindByID(job.JobType);
                pesJob.JobType = type;

                BusinessEntities.JobResponse res = JobResponses.FindByID(job.Response);
                pesJob.JobResponse = res;

                BusinessEntities.JobCauses cause = BusinessLogicLayer.JobCauses.FindByID(job.Cause);
                pesJob.JobCause = cause;

                BusinessEntities.ChargeType csType = ChargeTypes.FindByID(job.Charge);
                pesJob.JobCharge = csType;
                #region LIST ASSIGNED PARTS
                // Each part found for the job is loaded again by its ID through
                // PartProfile.FindByID, which adds the part's stock item. The profile list keeps
                // the same order as lstParts.
                List<BusinessEntities.Part> lstParts = Parts.FindBy(Constants.PartFields.JobID, job.ID);
                pesJob.Parts = new List<PE.PartProfile>();
                foreach (BusinessEntities.Part pt in lstParts)
                {
                    PE.PartProfile pPart = PartProfile.FindByID(pt.ID);
                    pesJob.Parts.Add(pPart);
                }
                #endregion
                
                #region LIST DOCUMENTS
                List<BusinessEntities.DocManagement> docs = BusinessLogicLayer.DocManagement.FindBy(Constants.DocManagementFields.JobID, job.ID);
                pesJob.Docs = docs;
                #endregion

                #region LIST JOB HISTORY EVENTS
                // History entries are expanded through JobHistoryProfile.FindByID, which fetches
                // each entry again along with its employee and new status.
                List<JobHistory> history = BusinessLogicLayer.JobHistorys.FindBy(Constants.JobHistoryFields.JobID, job.ID);
                pesJob.History = new List<PE.JobHistoryProfile>();
                foreach (JobHistory hist in history)
                {
                    PE.JobHistoryProfile pesHistory = JobHistoryProfile.FindByID(hist.ID);
                    pesJob.History.Add(pesHistory);
                }
	            #endregion

                #region LIST PURCHASE ORDERS
                // Purchase orders are expanded one by one through PurchaseOrderProfile.FindByID,
                // in the order the lookup returns them.
                List<PurchaseOrder> pos = PurchaseOrders.FindBy(Constants.PurchaseOrderFields.JobID, job.ID);
                pesJob.PurchaseOrders = new List<PE.PurchaseOrderProfile>();
                foreach (PurchaseOrder po in pos)
                {
                    PE.PurchaseOrderProfile pesPO = PurchaseOrderProfile.FindByID(po.ID);
                    pesJob.PurchaseOrders.Add(pesPO);
                }
	            #endregion
            }

            return pesJob;
        }

       
    }
}
