/*
 * Holds the same project, client and charge rate members as ProjectProfile plus timesheet and
 * equipment profile lists, but no ID, status or employee profiles. Nothing is summed here.
 */
using System.Collections.Generic;

using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class ProjectTimes
    {
        public List<TimeSheetProfile> TimeProfiles
        {
            get;
            set;
        }
        public List<EquipmentProfile> equipmentProfiles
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
