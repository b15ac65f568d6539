using DevExpress.XtraReports.UI;
using PE = NorlaVio.Presentation.PE;
using PL = NorlaVio.Presentation.PL;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// The store's pick list for a job: each part with its quantity and where it is kept.
    /// </summary>
    public class rptPartsPickList : XtraReport
    {
        public rptPartsPickList(int jobID)
        {
            PE.JobProfile job = PL.JobProfile.FindByID(jobID);
            DataSource = job;
            Bands.Add(ReportLayout.Title("Parts Pick List"));
            Bands.Add(ReportLayout.Fields("Job No|Job.JobNum", "Customer|Customer.MainName", "Plant ID|Equipment.PlantID"));
            Bands.Add(ReportLayout.Table("Parts", job.Parts, "Code|StockItem.StockCode", "Description|Part.Descrip", "Qty|Part.Qty",
                "Bay|StockItem.LocationBay", "Row|StockItem.LocationRow", "Bin|StockItem.LocationBin"));
        }
    }
}
