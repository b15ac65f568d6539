/*
 * Loads one equipment profile and prints its plant ID, description and timesheet-hours total.
 * Three tables follow, each bound to a list held on that profile: timesheets, jobs and pre-starts.
 */
using DevExpress.XtraReports.UI;
using PE = NorlaVio.Presentation.PE;
using PL = NorlaVio.Presentation.PL;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// What an asset has done: the timesheets that used it with their hours, its jobs and its
    /// pre-start checks.
    /// </summary>
    public class rptAssetActivity : XtraReport
    {
        public rptAssetActivity(int equipmentID)
        {
            PE.EquipmentProfile equipment = PL.EquipmentProfile.FindByID(equipmentID);
            // The Fields paths resolve against this profile. Each Table is bound to its own list,
            // so its column paths resolve against that list's rows.
            DataSource = equipment;
            Bands.Add(ReportLayout.Title("Asset Activities"));
            Bands.Add(ReportLayout.Fields("Plant ID|Equipment.PlantID", "Description|Equipment.Descrip", "Timesheet Hours|timesheetHours"));
            // Paths such as Employee.Employee.FullName step through nested properties of each
            // timesheet row.
            Bands.Add(ReportLayout.Table("Timesheets", equipment.timesheets, "Date|TimeSheet.FormDate|{0:d}", "Sheet No|TimeSheet.TimeSheetNum",
                "Employee|Employee.Employee.FullName", "Project|Project.ProjectNum", "Hours|TimeSheet.HoursWorked", "Description|TimeSheet.Description"));
            Bands.Add(ReportLayout.Table("Jobs", equipment.equipJobs, "Job No|JobNum", "Job In|JobIn|{0:d}", "Description|Descrip",
                "Completed|JobCompleted|{0:d}"));
            Bands.Add(ReportLayout.Table("Pre-starts", equipment.preStarts, "Date|PreStartDate|{0:d}", "Form No|FormNum", "Hours|EquipHours",
                "Kilometres|EquipKlms", "Fuel|FuelUsed", "Notes|Notes"));
        }
    }
}
