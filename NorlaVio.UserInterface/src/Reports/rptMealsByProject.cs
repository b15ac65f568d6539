/*
 * Builds a meals-by-project report. The parameterless constructor offers every project as a
 * choice, labelled number then description (P100 and Road works give "P100 - Road works"), with a
 * date range, and calls Build only when the user confirms; the other constructor calls Build with
 * values the caller supplies. Build fetches the meals profile for that project and range and sets
 * boolPrint.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using DevExpress.XtraReports.UI;
using NorlaVio.BusinessLogicLayer;
using PE = NorlaVio.Presentation.PE;
using PL = NorlaVio.Presentation.PL;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Meals by project: the meal bookings of the people on the project the user chooses over the
    /// dates given.
    /// </summary>
    public class rptMealsByProject : XtraReport
    {
        /// <summary>
        /// True when the user chose the project and dates.
        /// </summary>
        public bool boolPrint;

        public rptMealsByProject()
        {
            using (ReportParameters choice = new ReportParameters("Meals by Project", "Project",
                Projects.Find().Select(p => new KeyValuePair<int, string>(p.ID, p.ProjectNum + " - " + p.Description))))
            {
                // On cancel boolPrint keeps its default false and no bands are added.
                if (choice.Ask())
                {
                    Build(choice.ChoiceID, choice.DateFrom, choice.DateTo);
                }
            }
        }

        public rptMealsByProject(int projectID, DateTime dateFrom, DateTime dateTo)
        {
            Build(projectID, dateFrom, dateTo);
        }

        private void Build(int projectID, DateTime dateFrom, DateTime dateTo)
        {
            PE.MealsProfile meals = PL.MealsProfile.FindByProject(projectID, dateFrom, dateTo);
            boolPrint = true;
            DataSource = meals;
            Bands.Add(ReportLayout.Title("Meals by Project"));
            Bands.Add(ReportLayout.Fields("Project|Project", "From|StartDate", "To|EndDate"));
            Bands.Add(ReportLayout.Table("Meals", meals.BookingProfiles, "Date|ATMBooking.FromDate|{0:d}", "Employee|Employee.FullName",
                "Supplier|Supplier.SupplierName", "Booking No|ATMBooking.BookingNum", "Cost|ATMBooking.Cost|{0:c}"));
        }
    }
}
