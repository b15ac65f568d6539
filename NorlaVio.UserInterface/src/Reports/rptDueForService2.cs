using System;
using System.Linq;
using DevExpress.XtraReports.UI;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// The assets due for a service: the service date has come, or the hours or kilometres left
    /// to the next service (where an interval is set) are used up.
    /// </summary>
    public class rptDueForService2 : XtraReport
    {
        public rptDueForService2()
        {
            DataSource = Equipments.Find()
                .Select(e => new { Equipment = e, HoursLeft = Equipments.GetRemainingHours(e), KilometresLeft = Equipments.GetRemainingKilometres(e) })
                .Where(r => (r.Equipment.ServiceDate > DateTime.MinValue && r.Equipment.ServiceDate <= DateTime.Today)
                    || (r.Equipment.MaintIntervalHours > 0 && r.HoursLeft <= 0)
                    || (r.Equipment.MaintIntervalKilometres > 0 && r.KilometresLeft <= 0))
                .ToList();
            Bands.Add(ReportLayout.Title("Assets Due For Service", DateTime.Today.ToLongDateString()));
            Bands.Add(ReportLayout.ColumnHeads("Plant ID", "Description", "Service Date", "Hours", "Hours Left", "Km Left"));
            Bands.Add(ReportLayout.Row("Plant ID|Equipment.PlantID", "Description|Equipment.Descrip", "Service Date|Equipment.ServiceDate|{0:d}",
                "Hours|Equipment.CurrentHours", "Hours Left|HoursLeft", "Km Left|KilometresLeft"));
        }
    }
}
