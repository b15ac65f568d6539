/*
 * Builds an hours-worked report from either a date range or one employee. The parameterless
 * constructor asks the user for dates and, only if they confirm, hands them to Build, as the
 * two-date constructor does directly; Build binds the employees found for the range and adds one
 * row per employee. The employee constructor binds a single profile, shows its fields and lists
 * its timesheets.
 */
using System;
using DevExpress.XtraReports.UI;
using PE = NorlaVio.Presentation.PE;
using PL = NorlaVio.Presentation.PL;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Hours worked: every employee's timesheet hours over a date range the user gives, or one
    /// employee's timesheets and total hours.
    /// </summary>
    public class rptEmployeeHours : XtraReport
    {
        public rptEmployeeHours()
        {
            using (ReportParameters dates = new ReportParameters("Times Worked", null, null))
            {
                // On cancel nothing is bound and no bands are added, so the report is empty.
                if (dates.Ask())
                {
                    Build(dates.DateFrom, dates.DateTo);
                }
            }
        }

        public rptEmployeeHours(DateTime dateFrom, DateTime dateTo)
        {
            Build(dateFrom, dateTo);
        }

        public rptEmployeeHours(int employeeID)
        {
            PE.EmployeeProfile employee = PL.EmployeeProfile.FindByID(employeeID);
            DataSource = employee;
            Bands.Add(ReportLayout.Title("Hours Worked"));
            Bands.Add(ReportLayout.Fields("Code|Employee.EmpCode", "Name|Employee.FullName", "Role|Role.Description", "Crew|Crew.Name",
                "Department|Department.Name", "Total Hours|timesheetHours"));
            // The table takes the profile's own timesheet list, not the report's data source.
            Bands.Add(ReportLayout.Table("Timesheets", employee.timesheets, "Date|FormDate|{0:d}", "Sheet No|TimeSheetNum",
                "Hours|HoursWorked", "Description|Description"));
        }

        private void Build(DateTime dateFrom, DateTime dateTo)
        {
            DataSource = PL.EmployeeProfile.Find(dateFrom, dateTo);
            Bands.Add(ReportLayout.Title("Times Worked", dateFrom.ToShortDateString() + " - " + dateTo.ToShortDateString()));
            Bands.Add(ReportLayout.ColumnHeads("Code", "Name", "Crew", "Department", "Hours"));
            Bands.Add(ReportLayout.Row("Code|Employee.EmpCode", "Name|Employee.FullName", "Crew|Crew.Name", "Department|Department.Name",
                "Hours|timesheetHours"));
        }
    }
}
