using DevExpress.XtraReports.UI;
using PE = NorlaVio.Presentation.PE;
using PL = NorlaVio.Presentation.PL;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// The project summary: the project with its client, status and totals, its people and assets
    /// with their hours, and its timesheets.
    /// </summary>
    public class rptProjectProfile : XtraReport
    {
        /// <summary>
        /// True when the project was found, so there is something to preview.
        /// </summary>
        public bool boolPrint;

        public rptProjectProfile(int projectID)
        {
            PE.ProjectProfile project = PL.ProjectProfile.FindByID(projectID);
            boolPrint = project.Project != null;
            DataSource = project;
            Bands.Add(ReportLayout.Title("Project Summary"));
            Bands.Add(ReportLayout.Fields("Project No|Project.ProjectNum", "Name|Project.ProjectName", "Description|Project.Description",
                "Client|Client.MainName", "Status|status.Description", "Raised|Project.DateRaised|{0:d}",
                "Target Completion|Project.TargetCompletion|{0:d}", "Purchase Order|Project.PurchaseOrder",
                "Labour|Project.LabourTotal|{0:c}", "Equipment|Project.EquipTotal|{0:c}", "Materials|Project.MaterialsTotal|{0:c}",
                "Total|Project.AllTotal|{0:c}"));
            Bands.Add(ReportLayout.Table("People", project.employeeProfiles, "Code|Employee.EmpCode", "Name|Employee.FullName",
                "Hours|timesheetHours"));
            Bands.Add(ReportLayout.Table("Assets", project.equipmentProfiles, "Plant ID|Equipment.PlantID", "Description|Equipment.Descrip",
                "Hours|timesheetHours"));
            Bands.Add(ReportLayout.Table("Timesheets", project.timesheets, "Date|TimeSheet.FormDate|{0:d}", "Employee|Employee.Employee.FullName",
                "Hours|TimeSheet.HoursWorked", "Description|TimeSheet.Description"));
        }
    }
}
