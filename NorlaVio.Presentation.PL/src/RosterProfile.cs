/*
 * Collects roster entries for one shift within a date range and splits them into runs of
 * consecutive days for each employee. It returns one PE.RosterProfile per run, with start date,
 * end date, employee and day count. The entries are fetched once, grouped by employee, sorted by
 * date and scanned in order, and any gap closes the current run. Day counts are filled in a final
 * pass after every run has been collected.
 */
using System;
using System.Collections.Generic;
using System.Linq;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.Presentation.PE;
using RosterFields = NorlaVio.BusinessEntities.Constants.RosterFields;

namespace NorlaVio.Presentation.PL
{
    public class RosterProfile
    {
        public static List<NorlaVio.Presentation.PE.RosterProfile> FindAnnualLeave(int shiftID, DateTime startDate, DateTime endDate)
        {
            List<NorlaVio.Presentation.PE.RosterProfile> rosterProfiles = new List<NorlaVio.Presentation.PE.RosterProfile>();
            List<Roster> rosters = new List<Roster>();

            // Both dates are passed as yyyy-MM-dd strings, so any time of day on startDate or
            // endDate is dropped before the query.
            rosters = Rosters.FindBetween(RosterFields.ShiftID, " = ", shiftID, RosterFields.RosterDate,startDate.ToString("yyyy-MM-dd"), endDate.ToString("yyyy-MM-dd"));

            if (rosters != null)
            {
                // First, get list of employees.
                var oEmployIDs = rosters.Select(p => p.EmployeeID).Distinct();

                // Now, get consecutive for that employee.
                NorlaVio.Presentation.PE.RosterProfile rprofile = new NorlaVio.Presentation.PE.RosterProfile();

                foreach (var empID in oEmployIDs)
                {
                    // Sorting by date is what lets the scan below detect gaps by comparing each
                    // entry only with the previous run's end.
                    var oEmployeeRoster = rosters.Where(p => p.EmployeeID == empID).OrderBy(p => p.RosterDate);
                    Employee oEmploy = Employees.FindByID(empID);
                    int nCnt = 0;
                    foreach (var oRoster in oEmployeeRoster)
                    {
                        // The first entry for an employee always opens a new run.
                        if (nCnt == 0)
                        {
                            rprofile = new NorlaVio.Presentation.PE.RosterProfile();
                            rprofile.StartDate = oRoster.RosterDate;
                            rprofile.EndDate = oRoster.RosterDate;
                            rprofile.Employee = oEmploy;
                            rprofile.NumberOfDays = 0;
                        }
                        else
                        {
                            // A run is extended only when the entry falls exactly one day after
                            // the run's end. For example, dates 3, 4, 5 and 8 give runs 3–5 and
                            // 8–8. A repeated date is not end plus one, so 3, 3 gives two one-day
                            // runs.
                            if (oRoster.RosterDate == rprofile.EndDate.AddDays(1))
                            {
                                rprofile.EndDate = oRoster.RosterDate;
                            }
                            else
                            {
                                rosterProfiles.Add(rprofile);
                                rprofile = new NorlaVio.Presentation.PE.RosterProfile();
                                rprofile.StartDate = oRoster.RosterDate;
                                rprofile.EndDate = oRoster.RosterDate;
                                rprofile.Employee = oEmploy;
                                rprofile.NumberOfDays = 0;
                            }
                        }
                        nCnt++;
                    }
                    // Closes the employee's last open run. Each ID in oEmployIDs has at least one
                    // roster, so rprofile has been set for this employee.
                    rosterProfiles.Add(rprofile);
                }

					foreach (NorlaVio.Presentation.PE.RosterProfile rp in rosterProfiles)
					{
						// The count is inclusive: a run from the 3rd to the 5th gives 2 days of
						// difference plus 1, which is 3. TotalDays is fractional if the dates
						// carry times of day.
						rp.NumberOfDays = (rp.EndDate - rp.StartDate).TotalDays + 1;
					}
            }
            return rosterProfiles;
        }

    }
}
