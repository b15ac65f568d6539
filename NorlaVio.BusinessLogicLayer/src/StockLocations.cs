using System.Collections.Generic;
using NorlaVio.DataAccessLayer;
using System;
using NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Static front for stock locations. Every member forwards to the data-layer class of the same
    /// name and does no validation.
    /// </summary>
    public class StockLocations
    {
        #region Methods (12)

        // Public Methods (12) 

        public static List<StockLocation> Find()
        {
            // Returns every stock location with no filter.
            return NorlaVio.DataAccessLayer.StockLocations.SelectAll();
        }

        public static StockLocation FindByID(int ID)
        {
            // For an unknown ID, Save depends on this returning null.
            return NorlaVio.DataAccessLayer.StockLocations.SelectById(ID);
        }

        public static List<StockLocation> FindBy(Constants.StockLocationFields fieldName, object value)
        {
            // Equality-style match with no operator given; the comparison used is the data layer's
            // default.
            return NorlaVio.DataAccessLayer.StockLocations.SelectBy(fieldName, value);
        }

        public static List<StockLocation> FindBy(Constants.StockLocationFields fieldName, string operatorType, object value)
        {
            // The operator string reaches the data layer unchecked.
            return NorlaVio.DataAccessLayer.StockLocations.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        ///     Finds StockLocations based on the input field names, comparison operators, and field values.
        /// </summary>
        /// <param name="fieldName1">Name of first field to search on.</param>
        /// <param name="operatorType1">Comparison operation type for field1.</param>
        /// <param name="value1">Value to search for in field1.</param>
        /// <param name="fieldName2">Name of second field to search on.</param>
        /// <param name="operatorType2">Comparison operation type for field2.</param>
        /// <param name="value2">Value to search for in field2.</param>
        /// <returns></returns>
        public static List<StockLocation> FindBy(Constants.StockLocationFields fieldName1, string operatorType1, object value1, Constants.StockLocationFields fieldName2, string operatorType2, object value2)
        {
            // Two conditions with no join operand; how they combine is decided by the data layer.
            return NorlaVio.DataAccessLayer.StockLocations.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
        }

        /// <summary>
        ///     Finds StockLocations based on the input field names, comparison operators, and field values.
        /// </summary>
        /// <param name="fieldName1">Name of first field to search on.</param>
        /// <param name="operatorType1">Comparison operation type for field1.</param>
        /// <param name="value1">Value to search for in field1.</param>
        /// <param name="joinOperand">AND/OR operator - for multiple where conditions</param>
        /// <param name="fieldName2">Name of second field to search on.</param>
        /// <param name="operatorType2">Comparison operation type for field2.</param>
        /// <param name="value2">Value to search for in field2.</param>
        /// <returns></returns>
        public static List<StockLocation> FindBy(Constants.StockLocationFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.StockLocationFields fieldName2, string operatorType2, object value2)
        {
            // The join operand is passed through as given.
            return NorlaVio.DataAccessLayer.StockLocations.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
        }

        /// <summary>
        ///     Finds StockLocations based on the input field names, comparison operators, and field values.
        /// </summary>
        /// <param name="fieldName1">Name of first field to search on.</param>
        /// <param name="operatorType1">Comparison operation type for field1.</param>
        /// <param name="value1">Value to search for in field1.</param>
        /// <param name="joinOperand1">AND/OR operator - for multiple where conditions</param>
        /// <param name="fieldName2">Name of second field to search on.</param>
        /// <param name="operatorType2">Comparison operation type for field2.</param>
        /// <param name="value2">Value to search for in field2.</param>
        ///  <param name="joinOperand2">AND/OR operator - for multiple where conditions</param>
        /// <param name="fieldName3">Name of third field to search on.</param>
        /// <param name="operatorType3">Comparison operation type for field3.</param>
        /// <param name="value3">Value to search for in field3.</param>
        /// <returns></returns>
        public static List<StockLocation> FindBy(Constants.StockLocationFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.StockLocationFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.StockLocationFields fieldName3, string operatorType3, object value3)
        {
            // Three conditions, with joinOperand1 linking the first two and joinOperand2 linking
            // in the third.
            return NorlaVio.DataAccessLayer.StockLocations.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
        }

        /// <summary>
        /// Same match as the two-argument form, ordered by sortField.
        /// </summary>
        public static List<StockLocation> FindBy(Constants.StockLocationFields fieldName, object value, Constants.StockLocationFields sortField)
        {
            return NorlaVio.DataAccessLayer.StockLocations.SelectBy(fieldName, value, sortField);
        }

        public static List<StockLocation> FindBy(Constants.StockLocationFields fieldName, string operatorType, object value, Constants.StockLocationFields sortField)
        {
            return NorlaVio.DataAccessLayer.StockLocations.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Upserts by ID: an existing row is updated, otherwise it is inserted through ref so the
        /// caller's object can receive values Insert sets, such as the new ID.
        /// </summary>
        public static bool Save(ref StockLocation stocklocation)
        {
            bool retVal = false;
            // The check and the write are separate calls, so a concurrent save of the same new
            // record can insert twice.
            if (NorlaVio.DataAccessLayer.StockLocations.SelectById(stocklocation.ID) != null)
            {
                retVal = NorlaVio.DataAccessLayer.StockLocations.Update(stocklocation);
            }
            else
            {
                retVal = NorlaVio.DataAccessLayer.StockLocations.Insert(ref stocklocation);
            }
            return retVal;
        }

        public static bool Delete(StockLocation stocklocation)
        {
            return NorlaVio.DataAccessLayer.StockLocations.Delete(stocklocation);
        }

        /// <summary>
        /// Deletes every stock location and returns the data layer's flag.
        /// </summary>
        public static bool DeleteAll()
        {
            return NorlaVio.DataAccessLayer.StockLocations.DeleteAll();
        }

        #endregion Methods
    }
}
