/*
 * Prints a job sheet from one job profile: the profile is the data source for a block of header
 * fields, and two tables list the job's parts and its history entries.
 */
using DevExpress.XtraReports.UI;
using PE = NorlaVio.Presentation.PE;
using PL = NorlaVio.Presentation.PL;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// The job sheet (work pack): the job with its customer, asset, people and classifications,
    /// then its parts and its history.
    /// </summary>
    public class rptJob : XtraReport
    {
        public rptJob(int jobID)
        {
            PE.JobProfile job = PL.JobProfile.FindByID(jobID);
            DataSource = job;
            Bands.Add(ReportLayout.Title("Job Sheet"));
            // Each path reads a member of the profile, so customer, client, asset, status and the
            // four people all come from the one lookup.
            Bands.Add(ReportLayout.Fields("Job No|Job.JobNum", "Job In|Job.JobIn|{0:d}", "Due|Job.DueDate|{0:d}",
                "Customer|Customer.MainName", "Client|Client.MainName", "Site Address|Job.SiteAddress", "Site Contact|Job.SiteContact",
                "Plant ID|Equipment.PlantID", "Equipment|Equipment.Descrip", "Serial No|Equipment.SerialNum",
                "Job Type|JobType.Description", "Status|JobStatus.JobStatus", "Response|JobResponse.ResponseName",
                "Cause|JobCause.Description", "Charge|JobCharge.Name", "Allocated To|Tech1.FullName", "Tech 2|Tech2.FullName",
                "Supervisor|Supervisor.FullName", "Taken By|TakenBy.FullName",
                "Description|Job.Descrip", "Notes|Job.JobNotes", "Safety Notes|Job.SafetyNotes"));
            // Part codes come from the linked stock item, descriptions and quantities from the
            // job's part line.
            Bands.Add(ReportLayout.Table("Parts", job.Parts, "Code|StockItem.StockCode", "Description|Part.Descrip", "Qty|Part.Qty"));
            // {0:g} prints history dates with their short time, unlike the date-only fields above.
            Bands.Add(ReportLayout.Table("History", job.History, "Date|History.ContactWhen|{0:g}", "By|Employee.FullName",
                "Status|Status.JobStatus", "Details|History.Details"));
        }
    }
}
