/*
 * Loads an employee and the records tied to it into one view profile, summing HoursWorked over the
 * timesheets it keeps. The two FindByID overloads differ only in their timesheets: one takes every
 * timesheet for the employee, the other only those whose FormDate lies in a date range. The list
 * method runs the ranged overload once per active employee, so every related lookup repeats for
 * each of them.
 */
using System;
using System.Collections.Generic;
using NorlaVio.Presentation.PE;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.Presentation.PL
{
    /// <summary>
    /// Builds employee view profiles with role, crew, department, timesheets and their hour total,
    /// tasks, licences and training.
    /// </summary>
    public class EmployeeProfile
    {
        /// <summary>
        /// Returns a new profile even when no employee has nID; in that case nothing is assigned to
        /// it.
        /// </summary>
        public static NorlaVio.Presentation.PE.EmployeeProfile FindByID(int nID)
        {
            NorlaVio.Presentation.PE.EmployeeProfile objProfile = new NorlaVio.Presentation.PE.EmployeeProfile();

            NorlaVio.BusinessEntities.Employee objItem = NorlaVio.BusinessLogicLayer.Employees.FindByID(nID);

            if (objItem != null)
            {
                objProfile.Employee = objItem;

                NorlaVio.BusinessEntities.Role objRole = NorlaVio.BusinessLogicLayer.Roles.FindByID(objItem.RoleID);
                objProfile.Role = objRole;

                // The employee's Crew and Department values are used directly as the IDs for these
                // lookups.
                NorlaVio.BusinessEntities.Crew objCrew = NorlaVio.BusinessLogicLayer.Crews.FindByID(objItem.Crew);
                objProfile.Crew = objCrew;

                NorlaVio.BusinessEntities.Department objDepartment = NorlaVio.BusinessLogicLayer.Departments.FindByID(objItem.Department);
                objProfile.Department = objDepartment;

                List<NorlaVio.BusinessEntities.TimeSheet> objTimesheets = NorlaVio.BusinessLogicLayer.TimeSheets.FindBy(TimeSheetFields.EmployeeID, objItem.ID);
                objProfile.timesheets = objTimesheets;
                // Lets loop thorugh this
                foreach (NorlaVio.BusinessEntities.TimeSheet objTimesheet in objTimesheets)
                {
                    // timesheetHours is added to rather than assigned, so it builds on the new
                    // profile's starting value; timesheets of 8, 7.5 and 4 hours add 19.5.
                    objProfile.timesheetHours += objTimesheet.HoursWorked;
                }

                // Tasks are matched on EmpID, the employee the task is assigned to.
                List<NorlaVio.BusinessEntities.Task> objTasks = NorlaVio.BusinessLogicLayer.Tasks.FindBy(TaskFields.EmpID, objItem.ID);
                objProfile.tasks = objTasks;

                List<NorlaVio.BusinessEntities.Licenses> objLicenses = NorlaVio.BusinessLogicLayer.Licenses.FindBy(LicensesFields.EmpID, objItem.ID);
                objProfile.licenses = objLicenses;

                List<NorlaVio.BusinessEntities.Training> objTrainings = NorlaVio.BusinessLogicLayer.Trainings.FindBy(TrainingFields.EmpID, objItem.ID);
                objProfile.training = objTrainings;
            }
            return objProfile;
        }

        /// <summary>
        /// gdteStart and gdteEnd bound the timesheets only; tasks, licences and training are still
        /// loaded with no date limit.
        /// </summary>
        public static NorlaVio.Presentation.PE.EmployeeProfile FindByID(int nID, DateTime gdteStart, DateTime gdteEnd)
        {
            NorlaVio.Presentation.PE.EmployeeProfile objProfile = new NorlaVio.Presentation.PE.EmployeeProfile();

            NorlaVio.BusinessEntities.Employee objItem = NorlaVio.BusinessLogicLayer.Employees.FindByID(nID);

            if (objItem != null)
            {
                objProfile.Employee = objItem;

                NorlaVio.BusinessEntities.Role objRole = NorlaVio.BusinessLogicLayer.Roles.FindByID(objItem.RoleID);
                objProfile.Role = objRole;

                NorlaVio.BusinessEntities.Crew objCrew = NorlaVio.BusinessLogicLayer.Crews.FindByID(objItem.Crew);
                objProfile.Crew = objCrew;

                NorlaVio.BusinessEntities.Department objDepartment = NorlaVio.BusinessLogicLayer.Departments.FindByID(objItem.Department);
                objProfile.Department = objDepartment;

                // A fresh list is used here because only the timesheets that pass the end-date
                // check are copied into it.
                objProfile.timesheets = new List<BusinessEntities.TimeSheet>();

                // The query applies EmployeeID and the lower bound FormDate >= gdteStart; the
                // upper bound is checked in memory below.
                var opts = NorlaVio.BusinessLogicLayer.TimeSheets.FindBy(TimeSheetFields.EmployeeID,"=",objItem.ID,TimeSheetFields.FormDate,">=",gdteStart);
                foreach (NorlaVio.BusinessEntities.TimeSheet objTimesheet in opts)
                {
                    // Both bounds are inclusive: with gdteStart the 1st and gdteEnd the 7th, a
                    // sheet dated the 7th is kept and one dated the 8th is skipped along with its
                    // hours. A FormDate later in the day than gdteEnd's time is also skipped.
                    if (objTimesheet.FormDate <= gdteEnd)
                    {
                        objProfile.timesheets.Add(objTimesheet);

                        objProfile.timesheetHours += objTimesheet.HoursWorked;
                    }
                }

                List<NorlaVio.BusinessEntities.Task> objTasks = NorlaVio.BusinessLogicLayer.Tasks.FindBy(TaskFields.EmpID, objItem.ID);
                objProfile.tasks = objTasks;

                List<NorlaVio.BusinessEntities.Licenses> objLicenses = NorlaVio.BusinessLogicLayer.Licenses.FindBy(LicensesFields.EmpID, objItem.ID);
                objProfile.licenses = objLicenses;

                List<NorlaVio.BusinessEntities.Training> objTrainings = NorlaVio.BusinessLogicLayer.Trainings.FindBy(TrainingFields.EmpID, objItem.ID);
                objProfile.training = objTrainings;
            }
            return objProfile;
        }

        public static List<NorlaVio.Presentation.PE.EmployeeProfile> Find(DateTime gdteStart, DateTime gdteEnd)
        {
            List<NorlaVio.Presentation.PE.EmployeeProfile> objProfile = new List<NorlaVio.Presentation.PE.EmployeeProfile>();

            // Only employees whose Active field equals true get a profile.
            List<NorlaVio.BusinessEntities.Employee> objItems = NorlaVio.BusinessLogicLayer.Employees.FindBy(EmployeeFields.Active, true);

            foreach (NorlaVio.BusinessEntities.Employee objItem in objItems)
            {
                // Each profile repeats the employee lookup by ID even though Employees.FindBy
                // already returned the employee.
                NorlaVio.Presentation.PE.EmployeeProfile profile = FindByID(objItem.ID, gdteStart, gdteEnd);

                objProfile.Add(profile);
            }

            return objProfile;
        }
    }
}
