/*
 * Combines one project with its client, contact and status, plus charge amounts and the latest
 * invoice number held as a string.
 */
using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class GlobalProjects
    {
        public int ID
        {
            get;
            set;
        }

        public Project Project
        {
            get;
            set;
        }

        public Customer Client
        {
            get;
            set;
        }

        public Contact Contact
        {
            get;
            set;
        }

        public ProjectStatus status
        {
            get;
            set;
        }

        /// <summary>
        /// ChargeToDate, ChargeAccrued and AllTotal are three independent stored decimals, default
        /// 0; nothing here derives AllTotal from the other two.
        /// </summary>
        public decimal ChargeToDate
        {
            get;
            set;
        }

        public decimal ChargeAccrued
        {
            get;
            set;
        }

        public decimal AllTotal
        {
            get;
            set;
        }

        public string LatestInvNum
        {
            get;
            set;
        }
    }
}
