/*
 * Wraps a timesheet with its employee profile, project, material, three rates and activity list;
 * it matches TimeSheetProfile's shape except that it has no equipment member, and EquipmentProfile
 * uses it for its timesheet list.
 */
using System.Collections.Generic;

using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class NonAssetTimeSheet
    {
        public TimeSheet TimeSheet
        {
            get;
            set;
        }

        public EmployeeProfile Employee
        {
            get;
            set;
        }

        public Project Project
        {
            get;
            set;
        }

        public MaterialsProfile Material
        {
            get;
            set;
        }

        /// <summary>
        /// Rates are stored values, default 0, not looked up here.
        /// </summary>
        public decimal labourRate
        {
            get;
            set;
        }

        public decimal equipmentRate
        {
            get;
            set;
        }

        public decimal materialPrice
        {
            get;
            set;
        }

        public List<TimeSheetActivity> TimeSheetActivities
        {
            get;
            set;
        }
    }
}
