/*
 * Lists today's pre-start checks, one row each, with the asset, operator and readings.
 */
using System;
using System.Linq;
using DevExpress.XtraReports.UI;
using NorlaVio.BusinessLogicLayer;
using PL = NorlaVio.Presentation.PL;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Today's pre-start checks: each asset checked, by whom, its meter readings and the notes.
    /// </summary>
    public class rptPreStartSummary : XtraReport
    {
        public rptPreStartSummary()
        {
            // The two conditions select the half-open span from midnight today up to midnight
            // tomorrow, so checks stamped at any time today are included. Each match is then
            // reloaded as a full profile, one lookup per check, and only its first equipment and
            // first employee are kept; FirstOrDefault leaves either null when its list is empty.
            DataSource = PreStarts.FindBy(NorlaVio.BusinessEntities.Constants.PreStartFields.PreStartDate, ">=", DateTime.Today, "AND",
                    NorlaVio.BusinessEntities.Constants.PreStartFields.PreStartDate, "<", DateTime.Today.AddDays(1))
                .Select(p => PL.PreStartProfile.FindByID(p.ID))
                .Select(p => new { p.PreStart, Equipment = p.equipments.FirstOrDefault(), Operator = p.employees.FirstOrDefault() })
                .ToList();
            Bands.Add(ReportLayout.Title("Prestart Summary", DateTime.Today.ToLongDateString()));
            Bands.Add(ReportLayout.ColumnHeads("Plant ID", "Description", "Operator", "Hours", "Kilometres", "Fuel", "Notes"));
            Bands.Add(ReportLayout.Row("Plant ID|Equipment.PlantID", "Description|Equipment.Descrip", "Operator|Operator.FullName",
                "Hours|PreStart.EquipHours", "Kilometres|PreStart.EquipKlms", "Fuel|PreStart.FuelUsed", "Notes|PreStart.Notes"));
        }
    }
}
