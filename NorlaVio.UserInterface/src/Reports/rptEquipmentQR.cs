using System.Collections.Generic;
using DevExpress.XtraReports.UI;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// The code label of one asset, for the label printer: the plant ID (the code the asset is
    /// found by) printed as its QR symbol and as text, with the description and serial number.
    /// </summary>
    public class rptEquipmentQR : XtraReport
    {
        public rptEquipmentQR(int equipmentID)
        {
            List<Equipment> labels = new List<Equipment>();
            Equipment equipment = Equipments.FindByID(equipmentID);
            if (equipment != null)
            {
                labels.Add(equipment);
            }
            DataSource = labels;
            DetailBand label = ReportLayout.Fields("Plant ID|PlantID", "Description|Descrip", "Serial No|SerialNum");
            ReportLayout.QRCode(label, "PlantID");
            Bands.Add(label);
        }
    }
}
