/*
 * Gathers a project with its client, status, employee and equipment profiles, timesheet profiles
 * and one equipment and one employee charge rate. Its members are bare auto-properties, so lists
 * start null and the rates are not applied to the timesheets here.
 */
using System.Collections.Generic;

using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class ProjectProfile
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

        public ProjectStatus status
        {
            get;
            set;
        }

        public List<EmployeeProfile> employeeProfiles
        {
            get;
            set;
        }

        public List<EquipmentProfile> equipmentProfiles
        {
            get;
            set;
        }

        public List<TimeSheetProfile> timesheets
        {
            get;
            set;
        }

        public EquipmentChargeRate equipRate
        {
            get;
            set;
        }

        public EmployeeChargeRate employRate
        {
            get;
            set;
        }
    }
}
