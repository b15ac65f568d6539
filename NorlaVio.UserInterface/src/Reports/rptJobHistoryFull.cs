using DevExpress.XtraReports.UI;
using PE = NorlaVio.Presentation.PE;
using PL = NorlaVio.Presentation.PL;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Every history event of a job, with who recorded it, its times and the status it set.
    /// </summary>
    public class rptJobHistoryFull : XtraReport
    {
        public rptJobHistoryFull(int jobID)
        {
            PE.JobProfile job = PL.JobProfile.FindByID(jobID);
            DataSource = job;
            Bands.Add(ReportLayout.Title("Job History"));
            Bands.Add(ReportLayout.Fields("Job No|Job.JobNum", "Customer|Customer.MainName", "Plant ID|Equipment.PlantID",
                "Description|Job.Descrip", "Status|JobStatus.JobStatus"));
            Bands.Add(ReportLayout.Table("History", job.History, "Date|History.ContactWhen|{0:d}", "Start|History.TimeStart|{0:t}",
                "End|History.TimeEnd|{0:t}", "By|Employee.FullName", "Status|Status.JobStatus", "Details|History.Details"));
        }
    }
}
