using System.Collections.Generic;
using System.Linq;
using BrideRa.BusinessTier.BusinessLogicLayer;
using BrideRa.BusinessTier.BusinessEntities;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business Logic for ProjectBooking.
    /// </summary>
    public class ProjectBookings
    {
        #region Find Methods

        /// <summary>
        /// This method returns all ProjectBookings.
        /// </summary>
        /// <returns>Returns ProjectBooking collection.</returns>
        public static List<ProjectBooking> Find()
        {
            // Every lookup here goes straight to the data access class of the same name; this
            // layer adds no filtering, caching or checks of its own.
            return NorlaVio.DataAccessLayer.ProjectBookings.SelectAll();
        }

        /// <summary>
        /// This method returns a ProjectBooking object for specified value .
        /// </summary>
        /// <param name="ScheduleID">Specify Primary Key value for searching ProjectBooking.</param>
        /// <returns>Returns ProjectBooking object.</returns>
        public static ProjectBooking FindByID(int ScheduleID)
        {
            // Bookings use ScheduleID as their primary key rather than ID.
            return NorlaVio.DataAccessLayer.ProjectBookings.SelectById(ScheduleID);
        }

        /// <summary>
        /// This method returns a collection of ProjectBooking objects for specified value .
        /// </summary>
        /// <param name="fieldName">Specify ProjectBookingField to use when searching for ProjectBookings.</param>
        /// <param name="value">Specify value to be used in search.</param>
        /// <returns>Returns ProjectBooking collection.</returns>
        public static List<ProjectBooking> FindBy(Constants.ProjectBookingFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.ProjectBookings.SelectBy(fieldName, value);
        }

        /// <summary>
        /// This method returns a collection of ProjectBooking objects for specified value and comparison type.
        /// </summary>
        /// <param name="fieldName">Specify ProjectBookingField to use when searching for ProjectBookings.</param>
        /// <param name="operatorType">Specify a comparison operator to use in the search, for example: "=", ">", or "in".</param>
        /// <param name="value">Specify value to be used in search.</param>
        /// <returns>Returns ProjectBooking collection.</returns>
        public static List<ProjectBooking> FindBy(Constants.ProjectBookingFields fieldName, string operatorType, object value)
        {
            // The operator string is passed through unchecked, so it must be one the data access
            // layer accepts, such as "=", ">" or "in".
            return NorlaVio.DataAccessLayer.ProjectBookings.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// This method returns a collection of ProjectBooking objects for specified value and column name sorts it by specified sort field.
        /// </summary>
        /// <param name="fieldName">Specify ProjectBookingField to user when searching for ProjectBookings.</param>
        /// <param name="value">Specify value to be used in search.</param>
        /// <param name="sortField">Specify sort field.<param>
        /// <returns>Returns ProjectBooking collection.</returns>
        public static List<ProjectBooking> FindBy(Constants.ProjectBookingFields fieldName, object value, Constants.ProjectBookingFields sortField)
        {
            return NorlaVio.DataAccessLayer.ProjectBookings.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// This method returns a collection of ProjectBooking objects for specified value and comparison field and sorts by sort field.
        /// </summary>
        public static List<ProjectBooking> FindBy(Constants.ProjectBookingFields fieldName, string operatorType, object value, Constants.ProjectBookingFields sortField)
        {
            return NorlaVio.DataAccessLayer.ProjectBookings.SelectBy(fieldName, operatorType, value, sortField);
        }

        #endregion

        #region Save Method

        /// <summary>
        /// This method updates an existing ProjectBooking or saves a new ProjectBooking if this ProjectBooking doesn't exist in the database.
        /// </summary>
        /// <param name="projectbooking">ProjectBooking object to save.</param>
        /// <returns>Returns true if ProjectBooking sucessfully saved.</returns>
        public static bool Save(ref ProjectBooking projectbooking)
        {
            bool result = false;

            // The insert-or-update test uses ScheduleID, so a booking whose ScheduleID has no row
            // is inserted.
            if (NorlaVio.DataAccessLayer.ProjectBookings.SelectById(projectbooking.ScheduleID) != null)
            {
                result = NorlaVio.DataAccessLayer.ProjectBookings.Update(projectbooking);
            }
            else
            {
                // Insert takes the object by ref so the caller's reference can be replaced with
                // the stored record.
                result = NorlaVio.DataAccessLayer.ProjectBookings.Insert(ref projectbooking);
            }
            return result;
        }
        #endregion

        #region Delete Methods

        /// <summary>
        /// This method deletes specified ProjectBooking from database.
        /// </summary>
        /// <param name="projectbooking">ProjectBooking object to delete.</param>
        /// <returns>Returns true if ProjectBooking sucessfully deleted.</returns>
        public static bool Delete(ProjectBooking projectbooking)
        {
            return NorlaVio.DataAccessLayer.ProjectBookings.Delete(projectbooking);
        }

        #endregion
    }
}
