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
    /// Meals by crew: the meal bookings of the members of the crew the user chooses over the dates
    /// given, one line per person per day.
    /// </summary>
    public class rptMealsByCrew : XtraReport
    {
        /// <summary>
        /// True when the user chose the crew and dates.
        /// </summary>
        public bool boolPrint;

        public rptMealsByCrew()
        {
            using (ReportParameters choice = new ReportParameters("Meals by Crew", "Crew",
                Crews.Find().Select(c => new KeyValuePair<int, string>(c.ID, c.Name))))
            {
                if (choice.Ask())
                {
                    Build(choice.ChoiceID, choice.DateFrom, choice.DateTo);
                }
            }
        }

        public rptMealsByCrew(int crewID, DateTime dateFrom, DateTime dateTo)
        {
            Build(crewID, dateFrom, dateTo);
        }

        private void Build(int crewID, DateTime dateFrom, DateTime dateTo)
        {
            PE.MealsProfile meals = PL.MealsProfile.FindByCrew(crewID, dateFrom, dateTo);
            boolPrint = true;
            DataSource = meals;
            Bands.Add(ReportLayout.Title("Meals by Crew"));
            Bands.Add(ReportLayout.Fields("Crew|Crew", "From|StartDate", "To|EndDate"));
            Bands.Add(ReportLayout.Table("Meals", meals.BookingProfiles, "Date|ATMBooking.FromDate|{0:d}", "Employee|Employee.FullName",
                "Supplier|Supplier.SupplierName", "Booking No|ATMBooking.BookingNum", "Cost|ATMBooking.Cost|{0:c}"));
        }
    }
}
