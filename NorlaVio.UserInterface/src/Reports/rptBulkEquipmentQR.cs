using System.Collections.Generic;
using DevExpress.XtraReports.UI;
using NorlaVio.BusinessEntities;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Code labels for a list of assets, one after another, as rptEquipmentQR prints one.
    /// </summary>
    public class rptBulkEquipmentQR : XtraReport
    {
        public rptBulkEquipmentQR(List<Equipment> equipment)
        {
            DataSource = equipment;
            DetailBand label = ReportLayout.Fields("Plant ID|PlantID", "Description|Descrip", "Serial No|SerialNum");
            ReportLayout.QRCode(label, "PlantID");
            Bands.Add(label);
        }
    }
}
