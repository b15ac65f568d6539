/*
 * Joins an invoice header with its line items, client, employee, job, project and status; all are
 * plain auto-properties with no logic, so references and the item list are null until assigned.
 */
using System.Collections.Generic;

using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class InvoiceProfile
    {
        public int ID
        {
            get;
            set;
        }

        public InvoiceHeader Invoice
        {
            get;
            set;
        }

        /// <summary>
        /// No totals are computed from these items here.
        /// </summary>
        public List<InvoiceItem> invoiceItems
        {
            get;
            set;
        }

        public Customer Client
        {
            get;
            set;
        }
        public Employee Employee
        {
            get;
            set;
        }

        public Job Job
        {
            get;
            set;
        }

        public Project Project
        {
            get;
            set;
        }

        public InvoiceStatu status
        {
            get;
            set;
        }
    }
}
