/*
 * Wraps a timesheet with its employee profile, project, equipment profile, material profile, three
 * rates and activities; NonAssetTimeSheet has the same members except Equipment.
 */
using System.Collections.Generic;

using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class TimeSheetProfile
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

        public EquipmentProfile Equipment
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
        /// The rates and material price are stored decimals, default 0; no cost is computed from
        /// them here.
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
