/*
 * Assembles a job with the records shown alongside it: customer and client, equipment, four
 * employee roles, status, type, response, cause, charge type, and lists of parts, history entries,
 * documents and purchase orders. It has no behaviour; nested profiles such as PartProfile,
 * JobHistoryProfile and PurchaseOrderProfile let each list entry carry its own related records.
 */
using System.Collections.Generic;
using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class JobProfile
    {
        public int ID
        {
            get;
            set;
        }

        public Job Job
        {
            get;
            set;
        }

        /// <summary>
        /// Customer and Client share the Customer type but are separate properties; setting one
        /// does not set the other.
        /// </summary>
        public Customer Customer
        {
            get;
            set;
        }

        public Customer Client
        {
            get;
            set;
        }

        public Equipment Equipment
        {
            get;
            set;
        }

        /// <summary>
        /// Tech1, Tech2, Supervisor and TakenBy may hold the same Employee or be null; nothing here
        /// checks.
        /// </summary>
        public Employee Tech1
        {
            get;
            set;
        }

        public Employee Tech2
        {
            get;
            set;
        }

        public Employee Supervisor
        {
            get;
            set;
        }

        public Employee TakenBy
        {
            get;
            set;
        }

        public JobStatuses JobStatus
        {
            get;
            set;
        }

        public JobType JobType
        {
            get;
            set;
        }

        public JobResponse JobResponse
        {
            get;
            set;
        }

        public JobCauses JobCause
        {
            get;
            set;
        }

        public ChargeType JobCharge
        {
            get;
            set;
        }

        public List<PartProfile> Parts
        {
            get;
            set;
        }

        public List<JobHistoryProfile> History
        {
            get;
            set;
        }

        public List<DocManagement> Docs
        {
            get;
            set;
        }

        public List<PurchaseOrderProfile> PurchaseOrders
        {
            get;
            set;
        }

    }
}
