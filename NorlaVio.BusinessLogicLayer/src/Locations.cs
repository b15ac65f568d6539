/*
 * Passes location lookups, saves and deletes to NorlaVio.DataAccessLayer.Locations, with no
 * caching or state of its own. Save reads the record with the same ID, updates it when found, and
 * otherwise inserts it.
 */
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
    public class Locations
    {
        #region Select methods

        public static List<NorlaVio.BusinessEntities.Location> Find()
        {
            return NorlaVio.DataAccessLayer.Locations.SelectAll();
        }
        
		public static Location FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.Locations.SelectById(ID);
        }

        public static List<Location> FindBy(LocationFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.Locations.SelectBy(fieldName, value);
        }
        public static List<Location> FindBy(LocationFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.Locations.SelectBy(fieldName, operatorType, value);
        }
        /// <summary>
        /// The sortField overloads add an ordering column to the same filter that the shorter
        /// overloads use.
        /// </summary>
        public static List<Location> FindBy(LocationFields fieldName, object value, LocationFields sortField)
        {
            return NorlaVio.DataAccessLayer.Locations.SelectBy(fieldName, value, sortField);
        }
        public static List<Location> FindBy(LocationFields fieldName, string operatorType, object value, LocationFields sortField)
        {
            return NorlaVio.DataAccessLayer.Locations.SelectBy(fieldName, operatorType, value, sortField);
        }
        #endregion


        #region Save methods

        /// <summary>
        /// A null from SelectById on location.ID sends the record to Insert, which takes it by ref
        /// so that a changed object reaches the caller. A found row is passed to Update, and either
        /// bool is returned as is.
        /// </summary>
        public static bool Save(ref Location location)
        {
            bool result = false;

            // Select the location from the database
            Location select = NorlaVio.DataAccessLayer.Locations.SelectById(location.ID);
            if (select != null)
            {
                // If the location already exist then update it
                result = NorlaVio.DataAccessLayer.Locations.Update(location);
            }

            else
            {
                // Otherwise add a new location
                result = NorlaVio.DataAccessLayer.Locations.Insert(ref location);
            }

            return result;
        }
        #endregion


        #region Delete methods

        /// <summary>
        /// Passes the whole record to the data layer's Delete and returns its bool.
        /// </summary>
        public static bool Delete(Location location)
        {
            return NorlaVio.DataAccessLayer.Locations.Delete(location);
        }
        #endregion
    }
}
