using System.Collections.Generic;

using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business Logic Layer of WAPField
    /// </summary>
    public class WAPFields
    {
        /// <summary>
        /// Select all entries
        /// </summary>
        public static List<WAPField> Find()
        {
            // Returns every field definition in one list with no filter.
            return NorlaVio.DataAccessLayer.WAPFields.SelectAll();
        }

        /// <summary>
        /// Select by a particular ID
        /// </summary>
        public static WAPField FindByID(int ID)
        {
            // Save below relies on this returning null when no row has the given ID.
            return NorlaVio.DataAccessLayer.WAPFields.SelectById(ID);
        }

        /// <summary>
        /// Select by a particular field's value
        /// </summary>
        public static List<WAPField> FindBy(Constants.WAPFieldFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.WAPFields.SelectBy(fieldName, value);
        }

        /// <summary>
        /// Select by particular fields value and its operator type.
        /// </summary>
        public static List<WAPField> FindBy(Constants.WAPFieldFields fieldName, string operatorType, object value)
        {
            // operatorType is passed through as given and must be one the data layer understands.
            return NorlaVio.DataAccessLayer.WAPFields.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Select by a particular field's value and specify the column to sort by
        /// </summary>
        public static List<WAPField> FindBy(Constants.WAPFieldFields fieldName, object value, Constants.WAPFieldFields sortField)
        {
            return NorlaVio.DataAccessLayer.WAPFields.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Select by particular fields value and its operator type and specify the column to sort by.
        /// </summary>
        public static List<WAPField> FindBy(Constants.WAPFieldFields fieldName, string operatorType, object value, Constants.WAPFieldFields sortField)
        {
            return NorlaVio.DataAccessLayer.WAPFields.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Save a entry by passing its object reference; returns true for successfull save, false otherwise.
        /// </summary>
        public static bool Save(ref WAPField wapfield)
        {
            bool result = false;
            // Existence by ID picks update or insert. This costs an extra read per save, and the
            // check-then-write is not atomic across concurrent callers.
            if (NorlaVio.DataAccessLayer.WAPFields.SelectById(wapfield.ID) != null)
            {
                result = NorlaVio.DataAccessLayer.WAPFields.Update(wapfield);
            }
            else
            {
                // Passed by ref so changes Insert makes to the object reach the caller through
                // Save's own ref parameter.
                result = NorlaVio.DataAccessLayer.WAPFields.Insert(ref wapfield);
            }
            return result;
        }

        /// <summary>
        /// Delete a entry by passing its object reference; returns true for successfull delete, false otherwise.
        /// </summary>
        public static bool Delete(WAPField wapfield)
        {
            // The data layer's result is returned unchanged.
            return NorlaVio.DataAccessLayer.WAPFields.Delete(wapfield);
        }
    }
}
