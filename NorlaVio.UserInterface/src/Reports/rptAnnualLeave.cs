/*
 * Prints each employee's roster profiles for one shift over a date range. The parameterless
 * constructor asks for the shift and dates through ReportParameters, while the other constructor
 * takes them directly. Both call Build, which sets the data source first and then adds a title,
 * column heads and one bound row per profile.
 */
using System;
using System.Linq;
using DevExpress.XtraReports.UI;
using NorlaVio.BusinessLogicLayer;
using PL = NorlaVio.Presentation.PL;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Leave periods: for the rostered shift and the date range the user gives, each employee's
    /// runs of consecutive rostered days with their length.
    /// </summary>
    public class rptAnnualLeave : XtraReport
    {
        public rptAnnualLeave()
        {
            using (ReportParameters choice = new ReportParameters("Annual Leave", "Shift",
                Shifts.Find().Select(s => new System.Collections.Generic.KeyValuePair<int, string>(s.ID, s.ShiftName))))
            {
                // When the user cancels or picks no shift, Build is not called and the report has
                // no data source and no bands.
                if (choice.Ask())
                {
                    Build(choice.ChoiceID, choice.DateFrom, choice.DateTo);
                }
            }
        }

        public rptAnnualLeave(int shiftID, DateTime dateFrom, DateTime dateTo)
        {
            Build(shiftID, dateFrom, dateTo);
        }

        private void Build(int shiftID, DateTime dateFrom, DateTime dateTo)
        {
            DataSource = PL.AnnualLeaveProfile.GetProfile(shiftID, dateFrom, dateTo).RosterProfiles;
            Bands.Add(ReportLayout.Title("Annual Leave", dateFrom.ToShortDateString() + " - " + dateTo.ToShortDateString()));
            Bands.Add(ReportLayout.ColumnHeads("Employee", "From", "To", "Days"));
            // "{0:d}" prints the dates in the current culture's short date form.
            Bands.Add(ReportLayout.Row("Employee|Employee.FullName", "From|StartDate|{0:d}", "To|EndDate|{0:d}", "Days|NumberOfDays"));
        }
    }
}
