/*
 * Static pass-through from the business layer to DataAccessLayer.Bookings for booking entities.
 * The find overloads return the data layer's lists or single record unchanged, and Delete forwards
 * its entity. Bookings are keyed by ScheduleID rather than an ID property, both in FindByID and in
 * Save's existence check. Save updates when a record with that ScheduleID is found and inserts
 * otherwise.
 */
#region Using Statements

using System;
using System.Collections.Generic;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;


#endregion

namespace NorlaVio.BusinessLogicLayer
{
    public class Bookings
    {
        #region  Select Methods

        public static List<Booking> Find()
        {
            return DataAccessLayer.Bookings.SelectAll();
        }
        
        /// <summary>
        /// The key is the schedule ID; this class offers no lookup by any other identifier.
        /// </summary>
        public static Booking FindByID(int ScheduleID)
        {                                                                                      
            return DataAccessLayer.Bookings.SelectById(ScheduleID);
        }

        public static List<Booking> FindBy(BookingFields fieldName, object value)
        {
            return DataAccessLayer.Bookings.SelectBy(fieldName, value);  
        }

        public static List<Booking> FindBy(BookingFields fieldName, string operatorType, object value)
        {
            return DataAccessLayer.Bookings.SelectBy(fieldName, operatorType, value);
        }

        public static List<Booking> FindBy(BookingFields fieldName, object value, BookingFields sortField)
        {
            return DataAccessLayer.Bookings.SelectBy(fieldName, value, sortField);
        }

        public static List<Booking> FindBy(BookingFields fieldName, string operatorType, object value, BookingFields sortField)
        {
            return DataAccessLayer.Bookings.SelectBy(fieldName, operatorType, value, sortField);
        }
        #endregion

        #region Insert, Update, Delete Methods

        /// <summary>
        /// <para>Saves a record to the Bookings table. </para>
        /// </summary>
        /// <param name="booking">Booking record to be inserted or updated.</param>
        public static Boolean Save(ref Booking booking)
        {
            Boolean result = false;

            // Existence is decided by ScheduleID, so a booking whose ScheduleID matches an
            // existing row is updated rather than added as a new row.
            if (DataAccessLayer.Bookings.SelectById(booking.ScheduleID) != null)
            {
                result = DataAccessLayer.Bookings.Update(booking);
            }
            else
            {
                // Passing booking by ref lets Insert reassign the caller's variable through Save's
                // own ref parameter.
                result = DataAccessLayer.Bookings.Insert(ref booking);
            }
            return result; 
        }
        
        public static Boolean Delete(Booking booking)
        {
            return DataAccessLayer.Bookings.Delete(booking);
        }

        #endregion
            
    }
}
