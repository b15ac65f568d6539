using System;
using DevExpress.XtraReports.UI;
using PE = NorlaVio.Presentation.PE;
using PL = NorlaVio.Presentation.PL;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// The hours booked on a project over a date range the user gives, with the rates they are
    /// charged at.
    /// </summary>
    public class rptProjectTimes : XtraReport
    {
        /// <summary>
        /// True when the user gave the dates and the project was found.
        /// </summary>
        public bool boolPrint;

        public rptProjectTimes(int projectID)
        {
            using (ReportParameters dates = new ReportParameters("Project Hours", null, null))
            {
                if (dates.Ask())
                {
                    Build(projectID, dates.DateFrom, dates.DateTo);
                }
            }
        }

        public rptProjectTimes(int projectID, DateTime dateFrom, DateTime dateTo)
        {
            Build(projectID, dateFrom, dateTo);
        }

        private void Build(int projectID, DateTime dateFrom, DateTime dateTo)
        {
            PE.ProjectTimes times = PL.ProjectTimes.FindByID(projectID, dateFrom, dateTo);
            boolPrint = times.Project != null;
            DataSource = times;
            Bands.Add(ReportLayout.Title("Project Hours", dateFrom.ToShortDateString() + " - " + dateTo.ToShortDateString()));
            Bands.Add(ReportLayout.Fields("Project No|Project.ProjectNum", "Description|Project.Description", "Client|Client.MainName",
                "Labour Rate|employRate.ChargeName", "Equipment Rate|equipRate.ChargeName"));
            Bands.Add(ReportLayout.Table("Hours", times.TimeProfiles, "Date|TimeSheet.FormDate|{0:d}", "Employee|Employee.Employee.FullName",
                "Plant ID|Equipment.Equipment.PlantID", "Hours|TimeSheet.HoursWorked", "Labour Rate|labourRate|{0:c}",
                "Equipment Rate|equipmentRate|{0:c}"));
        }
    }
}
