using System.Collections.Generic;
using NorlaVio.DataAccessLayer;
using System;
using NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Static front for stock items. Every member forwards to the data layer without checks.
    /// </summary>
    public class StockItems
    {
        #region Methods (12)

        // Public Methods (12) 

        public static List<StockItem> Find()
        {
            // Returns every stock item, unfiltered.
            return NorlaVio.DataAccessLayer.StockItems.SelectAll();
        }

        public static StockItem FindByID(int ID)
        {
            // Save treats a null result for an ID as meaning the record is new.
            return NorlaVio.DataAccessLayer.StockItems.SelectById(ID);
        }

        public static List<StockItem> FindBy(Constants.StockItemFields fieldName, object value)
        {
            // Single-field match using the data layer's default comparison.
            return NorlaVio.DataAccessLayer.StockItems.SelectBy(fieldName, value);
        }

        public static List<StockItem> FindBy(Constants.StockItemFields fieldName, string operatorType, object value)
        {
            // The operator string is passed through unchecked.
            return NorlaVio.DataAccessLayer.StockItems.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        ///     Finds StockItems based on the input field names, comparison operators, and field values.
        /// </summary>
        /// <param name="fieldName1">Name of first field to search on.</param>
        /// <param name="operatorType1">Comparison operation type for field1.</param>
        /// <param name="value1">Value to search for in field1.</param>
        /// <param name="fieldName2">Name of second field to search on.</param>
        /// <param name="operatorType2">Comparison operation type for field2.</param>
        /// <param name="value2">Value to search for in field2.</param>
        /// <returns></returns>
        public static List<StockItem> FindBy(Constants.StockItemFields fieldName1, string operatorType1, object value1, Constants.StockItemFields fieldName2, string operatorType2, object value2)
        {
            // Two conditions with no join operand; the data layer decides how they combine.
            return NorlaVio.DataAccessLayer.StockItems.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
        }

        /// <summary>
        ///     Finds StockItems based on the input field names, comparison operators, and field values.
        /// </summary>
        /// <param name="fieldName1">Name of first field to search on.</param>
        /// <param name="operatorType1">Comparison operation type for field1.</param>
        /// <param name="value1">Value to search for in field1.</param>
        /// <param name="joinOperand">AND/OR operator - for multiple where conditions</param>
        /// <param name="fieldName2">Name of second field to search on.</param>
        /// <param name="operatorType2">Comparison operation type for field2.</param>
        /// <param name="value2">Value to search for in field2.</param>
        /// <returns></returns>
        public static List<StockItem> FindBy(Constants.StockItemFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.StockItemFields fieldName2, string operatorType2, object value2)
        {
            // The join operand is passed through as given.
            return NorlaVio.DataAccessLayer.StockItems.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
        }

        /// <summary>
        ///     Finds StockItems based on the input field names, comparison operators, and field values.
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
        public static List<StockItem> FindBy(Constants.StockItemFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.StockItemFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.StockItemFields fieldName3, string operatorType3, object value3)
        {
            // Three conditions, with joinOperand1 between the first two and joinOperand2 before
            // the third.
            return NorlaVio.DataAccessLayer.StockItems.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
        }

        public static List<StockItem> FindBy(Constants.StockItemFields fieldName, object value, Constants.StockItemFields sortField)
        {
            // Same match as the two-argument form, ordered by sortField.
            return NorlaVio.DataAccessLayer.StockItems.SelectBy(fieldName, value, sortField);
        }

        public static List<StockItem> FindBy(Constants.StockItemFields fieldName, string operatorType, object value, Constants.StockItemFields sortField)
        {
            return NorlaVio.DataAccessLayer.StockItems.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Upserts by ID: update when the row exists, otherwise insert through ref so Insert can
        /// write values such as the new ID back to the caller.
        /// </summary>
        public static bool Save(ref StockItem stockitem)
        {
            bool retVal = false;
            // The lookup and the write are separate calls, so concurrent saves of the same new
            // item can both insert.
            if (NorlaVio.DataAccessLayer.StockItems.SelectById(stockitem.ID) != null)
            {
                retVal = NorlaVio.DataAccessLayer.StockItems.Update(stockitem);
            }
            else
            {
                retVal = NorlaVio.DataAccessLayer.StockItems.Insert(ref stockitem);
            }
            return retVal;
        }

        public static bool Delete(StockItem stockitem)
        {
            return NorlaVio.DataAccessLayer.StockItems.Delete(stockitem);
        }

        public static bool DeleteAll()
        {
            // Removes every stock item; returns the data layer's success flag.
            return NorlaVio.DataAccessLayer.StockItems.DeleteAll();
        }

        #endregion Methods
    }
}
