/*
 * Gives the business layer a static front over accommodation-bed records. Each find method passes
 * its arguments unchanged to the same-named select method of DataAccessLayer.AccommodationBeds and
 * returns that method's list or entity. Save first looks the entity up by ID to choose between an
 * update and an insert, and Delete passes straight through. No state is kept between calls, so the
 * methods can be called in any order.
 */
using System.Collections.Generic;
using System.Linq;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Static methods for inserting, updating, deleting, and
    /// selecting data to and from the AccommodationBeds object.
    /// </summary>
    public class AccommodationBeds
    {
        #region Find Methods

        public static List<AccommodationBed> Find()
        {
            return DataAccessLayer.AccommodationBeds.SelectAll();
        }

        public static AccommodationBed FindByID(int ID)
        {
            // Save depends on this same lookup coming back null when no row has the given ID.
            return DataAccessLayer.AccommodationBeds.SelectById(ID);
        }

        public static List<AccommodationBed> FindBy(
            AccommodationBedFields fieldName, object value)
        {
            return DataAccessLayer.AccommodationBeds.SelectBy(fieldName, 
                value);
        }

        /// <summary>
        /// The operator arrives as a string and reaches the data layer untouched, so the spellings
        /// it accepts are the ones that layer understands.
        /// </summary>
        public static List<AccommodationBed> FindBy(AccommodationBedFields fieldName, 
            string operatorType, object value)
        {
            return DataAccessLayer.AccommodationBeds.SelectBy(fieldName, 
                operatorType, value);
        }

        /// <summary>
        /// sortField only orders the matches; the filter compares fieldName with value and takes no
        /// explicit operator.
        /// </summary>
        public static List<AccommodationBed> FindBy(AccommodationBedFields fieldName, 
            object value, AccommodationBedFields sortField)
        {
            return DataAccessLayer.AccommodationBeds.SelectBy(fieldName, 
                value, sortField);
        }

        public static List<AccommodationBed> FindBy(AccommodationBedFields fieldName, 
            string operatorType, object value, AccommodationBedFields sortField)
        {
            return DataAccessLayer.AccommodationBeds.SelectBy(fieldName, 
                operatorType, value, sortField);
        }
        #endregion

        #region Modify Methods
        public static bool Save(ref AccommodationBed accommodationbed)
        {
            bool updated = false;

            // A non-null row means the ID is already stored, so the entity is updated; a null
            // result sends it to Insert. The check and the write are two separate data-layer
            // calls.
            if (NorlaVio.DataAccessLayer.AccommodationBeds.SelectById(accommodationbed.ID) != null)
            {
                updated = NorlaVio.DataAccessLayer.AccommodationBeds.Update(accommodationbed);
            }
            else
            {
                // Insert takes the entity by ref, so whatever reference it leaves behind is what
                // the caller's variable ends up holding; this is why Save itself takes a ref
                // parameter.
                updated = NorlaVio.DataAccessLayer.AccommodationBeds.Insert(ref accommodationbed);
            }

            // The bool reports whichever write ran, not the result of the lookup.
            return updated;
        }

        public static bool Delete(AccommodationBed accommodationbed)
        {
            return NorlaVio.DataAccessLayer.AccommodationBeds.Delete(accommodationbed);
        }
        #endregion
    }
}
