/*
 * Shows a detailed project summary from one project profile: header fields, people and assets with
 * their hours, each timesheet with its labour and equipment rates, and a flat list of activities
 * from all the timesheets.
 */
using System.Linq;
using DevExpress.XtraReports.UI;
using PE = NorlaVio.Presentation.PE;
using PL = NorlaVio.Presentation.PL;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// The project summary in detail: each timesheet with its rates, and every activity booked on
    /// the project's timesheets.
    /// </summary>
    public class rptProjectProfileDetailed : XtraReport
    {
        /// <summary>
        /// True when the project was found, so there is something to preview.
        /// </summary>
        public bool boolPrint;

        public rptProjectProfileDetailed(int projectID)
        {
            PE.ProjectProfile project = PL.ProjectProfile.FindByID(projectID);
            // The profile object is used even when its Project is missing, so boolPrint is false
            // but the bands are still built.
            boolPrint = project.Project != null;
            DataSource = project;
            Bands.Add(ReportLayout.Title("Project Summary (Detailed)"));
            Bands.Add(ReportLayout.Fields("Project No|Project.ProjectNum", "Name|Project.ProjectName", "Client|Client.MainName",
                "Status|status.Description", "Total|Project.AllTotal|{0:c}"));
            Bands.Add(ReportLayout.Table("People", project.employeeProfiles, "Code|Employee.EmpCode", "Name|Employee.FullName",
                "Hours|timesheetHours"));
            Bands.Add(ReportLayout.Table("Assets", project.equipmentProfiles, "Plant ID|Equipment.PlantID", "Description|Equipment.Descrip",
                "Hours|timesheetHours"));
            Bands.Add(ReportLayout.Table("Timesheets", project.timesheets, "Date|TimeSheet.FormDate|{0:d}", "Sheet No|TimeSheet.TimeSheetNum",
                "Employee|Employee.Employee.FullName", "Hours|TimeSheet.HoursWorked", "Labour Rate|labourRate|{0:c}",
                "Equipment Rate|equipmentRate|{0:c}"));
            // SelectMany turns each timesheet's activities into rows pairing the timesheet with
            // one activity: a sheet with three activities gives three rows showing its number, a
            // sheet with none gives no rows. A null timesheets list passes null to the table
            // instead.
            Bands.Add(ReportLayout.Table("Activities", project.timesheets == null ? null
                    : project.timesheets.SelectMany(t => t.TimeSheetActivities, (t, a) => new { t.TimeSheet, Activity = a }).ToList(),
                "Sheet No|TimeSheet.TimeSheetNum", "Start|Activity.TimeStart|{0:t}", "End|Activity.TimeEnd|{0:t}",
                "Time|Activity.TotalTime", "Activity|Activity.ActivityDescription"));
        }
    }
}
