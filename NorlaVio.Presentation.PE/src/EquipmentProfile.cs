/*
 * Collects an equipment item with its customer, category, type, status, certifications, services,
 * jobs, timesheets, pre-starts and approved parts. All members are bare auto-properties, so each
 * list is null until a caller assigns it and no value is checked.
 */
using System.Collections.Generic;

using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class EquipmentProfile
    {
        public int ID
        {
            get;
            set;
        }
        public Equipment Equipment
        {
            get; 
            set; 
        }

        public Customer Customer
        {
            get;
            set;
        }

        public EquipmentCategory equipCategory
        {
            get;
            set;
        }

        public EquipmentType equipType
        {
            get;
            set;
        }

        public List<EquipCertification> certifications
        {
            get;
            set;
        }

        public List<EquipmentService> equipServices
        {
            get;
            set;
        }

        public List<Job> equipJobs
        {
            get;
            set;
        }

        /// <summary>
        /// Holds NonAssetTimeSheet entries rather than TimeSheetProfile, so each entry carries an
        /// EmployeeProfile but no equipment reference.
        /// </summary>
        public List<NonAssetTimeSheet> timesheets
        {
            get;
            set;
        }

        public List<PreStart> preStarts
        {
            get;
            set;
        }

        /// <summary>
        /// Set by the caller; not summed from timesheets here.
        /// </summary>
        public decimal timesheetHours
        {
            get;
            set;
        }

        public EquipStatu equipStatus
        {
            get;
            set;
        }

        public List<StockProfile> approvedParts
        {
            get;
            set;
        }
    }
}
