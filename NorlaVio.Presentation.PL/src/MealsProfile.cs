/*
 * Collects meal bookings into one report profile, selected by supplier location, by crew or by
 * project. Each version queries bookings of Type "Meals" and turns each into a
 * PE.ATMBookingProfile through PL.ATMBookingProfile.FindByID. The location and crew versions can
 * split a multi-day booking into one entry per day by passing the day to FindByID. The crew and
 * project versions first gather the people involved and query once per person.
 */
using System;
using System.Collections.Generic;

using NorlaVio.Presentation.PE;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PL
{
    public class MealsProfile
    {
        /// <summary>
        /// Only bookings that lie entirely inside the window are returned, because FromDate must be
        /// &gt;= start and ToDate must be &lt;= end. The supplier is read with no null check.
        /// </summary>
        public static PE.MealsProfile FindByLocation(int nSupplierID, DateTime start, DateTime end, bool individualListings)
        {
            PE.MealsProfile pesBooking = new PE.MealsProfile();
            pesBooking.StartDate = start.ToShortDateString();
            pesBooking.EndDate = end.ToShortDateString();

            BusinessEntities.Supplier supp = BusinessLogicLayer.Suppliers.FindByID(nSupplierID);
            pesBooking.Supplier = supp.SupplierName;
            pesBooking.SupplierLocation = supp.Suburb;

            List<PE.ATMBookingProfile> lstMeals = new List<PE.ATMBookingProfile>();

            List<ATMBooking> bookings = BusinessLogicLayer.ATMBookings.FindBy(Constants.ATMBookingFields.Type, "=", "Meals", Constants.ATMBookingFields.SupplierID, "=", nSupplierID, Constants.ATMBookingFields.FromDate, ">=", start, Constants.ATMBookingFields.ToDate, "<=", end);
            foreach (ATMBooking book in bookings)
            {
                // When individualListings is set, a booking spanning several days becomes one
                // entry per day. When it is not set, or the booking starts and ends on the same
                // date, it becomes a single entry.
                if (individualListings == true && book.FromDate != book.ToDate)
                {
                    // The loop runs from 0 up to and including TotalDays. With FromDate on the
                    // 10th and ToDate on the 12th, TotalDays is 2, so i takes the values 0, 1 and
                    // 2, giving three entries.
                    for (int i = 0; i <= (book.ToDate - book.FromDate).TotalDays; i++)
                    {

                        // dtDay is the day before FromDate, so AddDays(i + 1) works out to
                        // FromDate plus i days, meaning the first entry falls on FromDate itself.
                        DateTime dtDay = book.FromDate.Subtract(TimeSpan.FromDays(1));

                        PE.ATMBookingProfile pesBook = PL.ATMBookingProfile.FindByID(book.ID, dtDay.AddDays(i + 1));

                        lstMeals.Add(pesBook);
                    }
                }
                else
                {
                    // Single-entry form: no specific day is passed to the booking profile.
                    PE.ATMBookingProfile pesBook = PL.ATMBookingProfile.FindByID(book.ID);

                    lstMeals.Add(pesBook);
                }

            }//end for

            pesBooking.BookingProfiles = lstMeals;
            return pesBooking;
        }

        /// <summary>
        /// Works like FindByLocation but selects bookings by each crew member's employee ID, and
        /// always splits multi-day bookings into daily entries because there is no
        /// individualListings flag. The crew is read with no null check.
        /// </summary>
        public static PE.MealsProfile FindByCrew(int crewID,DateTime start,DateTime end)
        {
            PE.MealsProfile pesBooking = new PE.MealsProfile();
            pesBooking.StartDate = start.ToShortDateString();
            pesBooking.EndDate = end.ToShortDateString();

            BusinessEntities.Crew crew = BusinessLogicLayer.Crews.FindByID(crewID);
            pesBooking.Crew = crew.Name;

            // find all EMP in CREW
            List<Employee> emps = Employees.FindBy(Constants.EmployeeFields.Crew, crewID);

            List<PE.ATMBookingProfile> lstMeals = new List<PE.ATMBookingProfile>();

            foreach (Employee emp in emps)
            {
                // One query per crew member. Results are appended in employee order, then in the
                // order each query returns its bookings.
                List<ATMBooking> bookings = BusinessLogicLayer.ATMBookings.FindBy(Constants.ATMBookingFields.Type, "=", "Meals", Constants.ATMBookingFields.EmployeeID, "=", emp.ID, Constants.ATMBookingFields.FromDate, ">=", start, Constants.ATMBookingFields.ToDate, "<=", end);
                foreach (ATMBooking book in bookings)
                {
                    if (book.FromDate != book.ToDate)
                    {
                        // Uses the same day expansion as FindByLocation: a booking from the 10th
                        // to the 12th yields entries for the 10th, the 11th and the 12th.
                        for (int i = 0; i <= (book.ToDate - book.FromDate).TotalDays; i++)
                        {

                            DateTime dtDay = book.FromDate.Subtract(TimeSpan.FromDays(1));

                            PE.ATMBookingProfile pesBook = PL.ATMBookingProfile.FindByID(book.ID, dtDay.AddDays(i + 1));

                            lstMeals.Add(pesBook);
                        }
                    }
                    else
                    {
                        PE.ATMBookingProfile pesBook = PL.ATMBookingProfile.FindByID(book.ID);

                        lstMeals.Add(pesBook);
                    }
                }
            }// end for each

            pesBooking.BookingProfiles = lstMeals;
            return pesBooking;
        }

        /// <summary>
        /// Takes the people from the project's employee assignments and matches bookings by EmpID.
        /// Unlike the crew and location versions, it never splits multi-day bookings, so each
        /// booking yields exactly one entry.
        /// </summary>
        public static PE.MealsProfile FindByProject(int projID,DateTime start, DateTime end)
        {
            PE.MealsProfile pesBooking = new PE.MealsProfile();
            pesBooking.StartDate = start.ToShortDateString();
            pesBooking.EndDate = end.ToShortDateString();

            Project proj = BusinessLogicLayer.Projects.FindByID(projID);
            pesBooking.Project= proj.ProjectNum + " - " + proj.Description;

            // find all EMP in PROJECT
            List<ProjectEmployee> pemps = ProjectEmployees.FindBy(Constants.ProjectEmployeeFields.ProjectID, projID);

            List<PE.ATMBookingProfile> lstMeals = new List<PE.ATMBookingProfile>();

            foreach (ProjectEmployee emp in pemps)
            {
                // Uses the same full-containment date filter as the other dated versions.
                List<ATMBooking> bookings = BusinessLogicLayer.ATMBookings.FindBy(Constants.ATMBookingFields.Type, "=", "Meals", Constants.ATMBookingFields.EmployeeID, "=", emp.EmpID, Constants.ATMBookingFields.FromDate, ">=", start, Constants.ATMBookingFields.ToDate, "<=", end);
                foreach (ATMBooking book in bookings)
                {
                   
                    PE.ATMBookingProfile pesBook = PL.ATMBookingProfile.FindByID(book.ID);

                    lstMeals.Add(pesBook);
                    
                }
            }// end for each

            pesBooking.BookingProfiles = lstMeals;
            return pesBooking;
        }

        /// <summary>
        /// Same as the dated FindByProject but with no date filter, so every meal booking of every
        /// assigned employee is included and StartDate and EndDate are left unset.
        /// </summary>
        public static PE.MealsProfile FindByProject(int projID)
        {
            PE.MealsProfile pesBooking = new PE.MealsProfile();
          

            Project proj = BusinessLogicLayer.Projects.FindByID(projID);
            pesBooking.Project = proj.ProjectNum + " - " + proj.Description;

            // find all EMP in PROJECT
            List<ProjectEmployee> pemps = ProjectEmployees.FindBy(Constants.ProjectEmployeeFields.ProjectID, projID);

            List<PE.ATMBookingProfile> lstMeals = new List<PE.ATMBookingProfile>();

            foreach (ProjectEmployee emp in pemps)
            {
                List<ATMBooking> bookings = BusinessLogicLayer.ATMBookings.FindBy(Constants.ATMBookingFields.Type, "=", "Meals", Constants.ATMBookingFields.EmployeeID, "=", emp.EmpID);
                foreach (ATMBooking book in bookings)
                {

                    PE.ATMBookingProfile pesBook = PL.ATMBookingProfile.FindByID(book.ID);

                    lstMeals.Add(pesBook);

                }
            }// end for each

            pesBooking.BookingProfiles = lstMeals;
            return pesBooking;
        }
    }

}
