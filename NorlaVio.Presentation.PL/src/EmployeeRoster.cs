/*
 * Builds one roster summary per distinct employee on a named roster, combining the employee's
 * contact details, start and end dates computed around the shift named "Off", and flags and IDs
 * for the accommodation, travel and meals bookings filed under that roster name. Each employee's
 * bookings also decide whether the summary counts as notified.
 */
using System;
using System.Linq;
using System.Collections.Generic;
using NorlaVio.Presentation.PE;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.Presentation.PL
{
    public class EmployeeRoster
    {
        /// <summary>
        /// Both fields are static and shared by all calls, so GetEmployeeRosters keeps its
        /// working employee and results in locals instead.
        /// </summary>
        private static List<NorlaVio.Presentation.PE.EmployeeRoster> employeeRosters;

        static NorlaVio.BusinessEntities.Employee Employee;

        public static List<NorlaVio.Presentation.PE.EmployeeRoster> GetEmployeeRosters(string rosterName)
        {
            // get off shift
            List<Shift> shifts = Shifts.FindBy(ShiftFields.ShiftName, "Off");
            // When no shift named "Off" exists, a new blank Shift stands in, and its default ID
            // is passed to the start and end date lookups.
            Shift offShift = new Shift();
            // Only the first matching shift is used when several are named "Off".
            if (shifts.Count != 0) offShift = shifts[0];

            List<NorlaVio.Presentation.PE.EmployeeRoster> employeeRosters = new List<NorlaVio.Presentation.PE.EmployeeRoster>();

            // Rows are matched on RosterName equal to rosterName; an unknown name yields no rows
            // and an empty result list.
            List<NorlaVio.BusinessEntities.Roster> rosters = Rosters.FindBy(RosterFields.RosterName, "=", rosterName);

            // Distinct keeps one entry per employee, so an employee with several roster rows still
            // produces a single summary.
            IEnumerable<int> employeeID = (from p in rosters select p.EmployeeID).Distinct();

            foreach (int empID in employeeID)
            {
                // Each employee ID on the roster must resolve to an Employee, since the
                // assignments below read its members without a null check.
                NorlaVio.BusinessEntities.Employee Employee = Employees.FindByID(empID);

                NorlaVio.Presentation.PE.EmployeeRoster employeeRoster = new NorlaVio.Presentation.PE.EmployeeRoster();

                // Start and end dates are computed by the business layer from the employee, the
                // Off shift's ID and the roster name.
                DateTime rosterStart = NorlaVio.BusinessLogicLayer.Rosters.RosterStartDate(empID, offShift.ID, rosterName);
                DateTime rosterEnd = NorlaVio.BusinessLogicLayer.Rosters.RosterEndDate(empID, offShift.ID, rosterName);

                // get employee id 
                employeeRoster.EmployeeID = Employee.ID;
                employeeRoster.Employee = Employee;
                // get emplpoyeeName
                employeeRoster.EmployeeName = Employee.FullName;
                // start date
                employeeRoster.StartDate = rosterStart;
                // end date
                employeeRoster.EndDate = rosterEnd;

                employeeRoster.Address = Employee.Address;
                employeeRoster.Suburb = Employee.Suburb;
                employeeRoster.Mobile = Employee.Mobile;

                // These defaults are replaced by the booking checks below, which set each flag
                // from whether a booking of that type exists.
                employeeRoster.AccommodationBooking = false;
                employeeRoster.TravelBooking = false;
                employeeRoster.MealsBooking = false;

                // bookings
                List<ATMBooking> atmBookings = ATMBookings.FindBy(ATMBookingFields.EmployeeID, "=", Employee.ID,
                    ATMBookingFields.Roster, "=", rosterName);

                // Type is compared as an exact, case-sensitive string; when several bookings share
                // a type, only the first one's ID is kept.
                var acmm = from p in atmBookings where p.Type == "Accommodation" select p;
                // With no matching booking the ID is 0 and the flag stays false.
                employeeRoster.AccommodationBookingID = acmm.FirstOrDefault() != null ? acmm.FirstOrDefault().ID : 0;
                employeeRoster.AccommodationBooking = acmm.FirstOrDefault() != null ? true : false;

                var travel = from p in atmBookings where p.Type == "Travel" select p;
                employeeRoster.TravelBookingID = travel.FirstOrDefault() != null ? travel.FirstOrDefault().ID : 0;
                employeeRoster.TravelBooking = travel.FirstOrDefault() != null ? true : false;

                var meal = from p in atmBookings where p.Type == "Meals" select p;
                employeeRoster.MealsBookingID = meal.FirstOrDefault() != null ? meal.FirstOrDefault().ID : 0;
                employeeRoster.MealsBooking = meal.FirstOrDefault() != null ? true : false;

                int testResult = 0;
                employeeRoster.NotificationSent = false;
                foreach (var atm in atmBookings)
                {
                    if (atm.NotificationSent) testResult++;
                }
                // NotificationSent is true only when the employee has at least one booking and
                // every booking is marked notified: 3 bookings with 2 notified gives false, and 0
                // bookings also gives false.
                if (atmBookings.Count > 0 && testResult == atmBookings.Count)
                {
                    employeeRoster.NotificationSent = true;
                }
                else
                {
                    employeeRoster.NotificationSent = false;
                }

                employeeRosters.Add(employeeRoster);
            }
            return employeeRosters;
        }
    }
}
