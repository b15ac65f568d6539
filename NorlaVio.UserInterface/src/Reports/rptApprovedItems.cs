using DevExpress.XtraReports.UI;
using PE = NorlaVio.Presentation.PE;
using PL = NorlaVio.Presentation.PL;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// An asset's approved parts list: the stock items approved for it, with supplier, price and
    /// stock on hand.
    /// </summary>
    public class rptApprovedItems : XtraReport
    {
        public rptApprovedItems(int equipmentID)
        {
            PE.EquipmentProfile equipment = PL.EquipmentProfile.FindByID(equipmentID);
            DataSource = equipment;
            Bands.Add(ReportLayout.Title("Approved Parts List"));
            Bands.Add(ReportLayout.Fields("Plant ID|Equipment.PlantID", "Description|Equipment.Descrip"));
            Bands.Add(ReportLayout.Table("Approved Parts", equipment.approvedParts, "Code|StockItem.StockCode",
                "Description|StockItem.Description", "Supplier|Supplier.SupplierName", "Sell Price|StockItem.SellPrice|{0:c}",
                "On Hand|StockItem.OnHandQty"));
        }
    }
}
