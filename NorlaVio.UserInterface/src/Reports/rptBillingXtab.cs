using System.Linq;
using DevExpress.XtraReports.UI;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Monthly billing: for each project and month, the hours on its timesheets, their employee
    /// cost (hours times cost rate) and their earning value (hours times charge rate), as the
    /// billing spreadsheet works them out.
    /// </summary>
    public class rptBillingXtab : XtraReport
    {
        public rptBillingXtab()
        {
            DataSource = Projects.Find()
                .SelectMany(p => TimeSheets.FindBy(NorlaVio.BusinessEntities.Constants.TimeSheetFields.ProjectID, p.ID)
                    .GroupBy(t => t.FormDate.ToString("yyyy-MM"))
                    .OrderBy(m => m.Key)
                    .Select(m => new
                    {
                        Project = p,
                        Month = m.Key,
                        Hours = m.Sum(t => t.HoursWorked),
                        Cost = m.Sum(t => t.HoursWorked * t.CostRate),
                        Earned = m.Sum(t => t.HoursWorked * t.ChargeRate)
                    }))
                .ToList();
            Bands.Add(ReportLayout.Title("Monthly Billing Report"));
            Bands.Add(ReportLayout.ColumnHeads("Project", "Description", "Month", "Hours", "Employee Cost", "Earning Value"));
            Bands.Add(ReportLayout.Row("Project|Project.ProjectNum", "Description|Project.Description", "Month|Month", "Hours|Hours",
                "Employee Cost|Cost|{0:c}", "Earning Value|Earned|{0:c}"));
        }
    }
}
