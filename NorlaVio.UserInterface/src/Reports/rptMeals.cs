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
    /// Meals by location: the meal bookings at the supplier the user chooses over the dates given,
    /// one line per person per day.
    /// </summary>
    public class rptMeals : XtraReport
    {
        /// <summary>
        /// True when the user chose the supplier and dates.
        /// </summary>
        public bool boolPrint;

        public rptMeals()
        {
            using (ReportParameters choice = new ReportParameters("Meals by Location", "Supplier",
                Suppliers.Find().Select(s => new KeyValuePair<int, string>(s.ID, s.SupplierName))))
            {
                if (choice.Ask())
                {
                    Build(choice.ChoiceID, choice.DateFrom, choice.DateTo);
                }
            }
        }

        public rptMeals(int supplierID, DateTime dateFrom, DateTime dateTo)
        {
            Build(supplierID, dateFrom, dateTo);
        }

        private void Build(int supplierID, DateTime dateFrom, DateTime dateTo)
        {
            PE.MealsProfile meals = PL.MealsProfile.FindByLocation(supplierID, dateFrom, dateTo, true);
            boolPrint = true;
            DataSource = meals;
            Bands.Add(ReportLayout.Title("Meals by Location"));
            Bands.Add(ReportLayout.Fields("Supplier|Supplier", "Location|SupplierLocation", "From|StartDate", "To|EndDate"));
            Bands.Add(ReportLayout.Table("Meals", meals.BookingProfiles, "Date|ATMBooking.FromDate|{0:d}", "Employee|Employee.FullName",
                "Booking No|ATMBooking.BookingNum", "Description|ATMBooking.Description", "Cost|ATMBooking.Cost|{0:c}"));
        }
    }
}
