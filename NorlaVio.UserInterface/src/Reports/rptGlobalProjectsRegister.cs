/*
 * Lists every project returned by the global projects lookup, one row each, with its client,
 * contact, status, money totals and latest invoice number.
 */
using DevExpress.XtraReports.UI;
using PL = NorlaVio.Presentation.PL;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// The register of all projects with their client, contact, status, charges and latest
    /// invoice.
    /// </summary>
    public class rptGlobalProjectsRegister : XtraReport
    {
        public rptGlobalProjectsRegister()
        {
            DataSource = PL.GlobalProjects.Find();
            Bands.Add(ReportLayout.Title("Global Projects Register"));
            Bands.Add(ReportLayout.ColumnHeads("Project", "Description", "Client", "Contact", "Status", "Charged", "Accrued", "Total",
                "Latest Invoice"));
            // The three money columns use {0:c}, so they print in the current culture's currency
            // format; Contact shows only the surname.
            Bands.Add(ReportLayout.Row("Project|Project.ProjectNum", "Description|Project.Description", "Client|Client.MainName",
                "Contact|Contact.Surname", "Status|status.Description", "Charged|ChargeToDate|{0:c}", "Accrued|ChargeAccrued|{0:c}",
                "Total|AllTotal|{0:c}", "Latest Invoice|LatestInvNum"));
        }
    }
}
