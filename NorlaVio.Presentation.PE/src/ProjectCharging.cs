/*
 * Brings together what charging a project draws on: the project and client, one equipment and one
 * employee charge rate, and lists of project charge rates, timesheet profiles and stock items. No
 * charge is calculated here.
 */
using System.Collections.Generic;

using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class ProjectCharging
    {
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

        public EquipmentChargeRate EquipRate
        {
            get;
            set;
        }

        public EmployeeChargeRate EmployRate
        {
            get;
            set;
        }

        public List<ProjectChargeRateProfile> ChargeRateProfiles
        {
            get;
            set;
        }
        
        public List<TimeSheetProfile> TimeSheetProfiles
        {
            get;
            set;
        }

        public List<StockItem> StockItems
        {
            get;
            set;
        }
    }
}
