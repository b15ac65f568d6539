using DevExpress.XtraReports.UI;
using PE = NorlaVio.Presentation.PE;
using PL = NorlaVio.Presentation.PL;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// The parts on a job against the stock held for them: quantity needed, on hand, reserved and
    /// on order.
    /// </summary>
    public class rptJobPartsAvailability : XtraReport
    {
        public rptJobPartsAvailability(int jobID, string jobNum)
        {
            PE.JobProfile job = PL.JobProfile.FindByID(jobID);
            DataSource = job.Parts;
            Bands.Add(ReportLayout.Title("Parts Availability", "Job " + jobNum));
            Bands.Add(ReportLayout.ColumnHeads("Code", "Description", "Needed", "On Hand", "Reserved", "On Order"));
            Bands.Add(ReportLayout.Row("Code|StockItem.StockCode", "Description|StockItem.Description", "Needed|Part.Qty",
                "On Hand|StockItem.OnHandQty", "Reserved|StockItem.ReservedQty", "On Order|StockItem.OnOrderQty"));
        }
    }
}
