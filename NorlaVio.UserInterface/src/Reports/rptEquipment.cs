/*
 * Shows one asset's profile: the profile found by ID is the report's data source, the field band
 * reads its equipment, classification and meter members, and two tables list its certifications
 * and planned services from the profile's own collections.
 */
using DevExpress.XtraReports.UI;
using PE = NorlaVio.Presentation.PE;
using PL = NorlaVio.Presentation.PL;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// The asset record: identity, classification, meters and service dates, then its
    /// certifications and its service schedule.
    /// </summary>
    public class rptEquipment : XtraReport
    {
        public rptEquipment(int equipmentID)
        {
            PE.EquipmentProfile equipment = PL.EquipmentProfile.FindByID(equipmentID);
            DataSource = equipment;
            Bands.Add(ReportLayout.Title("Asset Details"));
            // Paths start at the profile, so Equipment.PlantID reads the asset while
            // equipCategory.Description reads its category; {0:d} prints the service dates as
            // short dates.
            Bands.Add(ReportLayout.Fields("Plant ID|Equipment.PlantID", "Description|Equipment.Descrip", "Serial No|Equipment.SerialNum",
                "Brand|Equipment.Brand", "Model|Equipment.Model", "Rego No|Equipment.RegoNum", "VIN|Equipment.VIN",
                "Category|equipCategory.Description", "Type|equipType.Description", "Status|equipStatus.StatusDescription",
                "Customer|Customer.MainName", "Current Hours|Equipment.CurrentHours", "Current Km|Equipment.CurrentKilometres",
                "Last Serviced|Equipment.LastServiced|{0:d}", "Next Service|Equipment.ServiceDate|{0:d}",
                "Timesheet Hours|timesheetHours"));
            Bands.Add(ReportLayout.Table("Certifications", equipment.certifications, "Type|CertificationType", "Certified|Certified",
                "Expiry|ExpiryDate|{0:d}", "Approval|CertificationApproval"));
            // Expected cost uses {0:c}, the current culture's currency format.
            Bands.Add(ReportLayout.Table("Services", equipment.equipServices, "Service|ServiceName", "Type|ServiceType",
                "Hours|ServiceHours", "Kilometres|ServiceKilometres", "Expected Cost|ExpectedCost|{0:c}"));
        }
    }
}
