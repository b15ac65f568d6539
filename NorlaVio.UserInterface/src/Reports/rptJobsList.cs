/*
 * Lists the jobs raised on one asset, with a header of the asset's plant ID, description and
 * customer.
 */
using DevExpress.XtraReports.UI;
using PE = NorlaVio.Presentation.PE;
using PL = NorlaVio.Presentation.PL;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// The jobs raised on one asset.
    /// </summary>
    public class rptJobsList : XtraReport
    {
        public rptJobsList(int equipmentID)
        {
            PE.EquipmentProfile equipment = PL.EquipmentProfile.FindByID(equipmentID);
            DataSource = equipment;
            Bands.Add(ReportLayout.Title("Jobs List"));
            Bands.Add(ReportLayout.Fields("Plant ID|Equipment.PlantID", "Equipment|Equipment.Descrip", "Customer|Customer.MainName"));
            // Rows come from the profile's equipJobs list; completion dates use {0:d}, the short
            // date pattern.
            Bands.Add(ReportLayout.Table("Jobs", equipment.equipJobs, "Job No|JobNum", "Job In|JobIn|{0:d}", "Description|Descrip",
                "Completed|JobCompleted|{0:d}"));
        }
    }
}
