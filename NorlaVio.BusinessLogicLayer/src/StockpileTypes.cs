using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Static pass-through over the stockpile type data access class. Every member forwards to it
    /// unchanged, so results, empty lists and nulls are whatever that layer returns.
    /// </summary>
    public class StockpileTypes
    {
        /// <summary>
        /// Find all stockpiletypes
        /// </summary>
        /// <returns>StockpileTypeList of stockpiletype</returns>
        public static List<StockpileType> Find()
        {
            // Returns every stockpile type with no filter, so cost grows with the table.
            return NorlaVio.DataAccessLayer.StockpileTypes.SelectAll();
        }

        /// <summary>
        /// Find a stockpiletype by ID
        /// </summary>
        /// <param name="ID">The ID of the stockpiletype</param>
        /// <returns>a stockpiletype entity</returns>
        public static StockpileType FindByID(int ID)
        {
            // Callers must handle whatever the data layer gives back for an ID that has no row.
            return NorlaVio.DataAccessLayer.StockpileTypes.SelectById(ID);
        }

        /// <summary>
        /// Find a stockpiletype using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the stockpiletype table</param>
        /// <param name="value">The value to look through the stockpiletype for</param>
        /// <returns>a list of stockpiletype matching the field name and value</returns>
        public static List<StockpileType> FindBy(NorlaVio.BusinessEntities.Constants.StockpileTypeFields fieldName, Object value)
        {
            // The field comes from the StockpileTypeFields enum, so only known columns can be
            // named. The value is passed through as an object with no type check here.
            return NorlaVio.DataAccessLayer.StockpileTypes.SelectBy(fieldName, value);
        }

        /// <summary>
        /// Find a stockpiletype using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the stockpiletype table</param>
        /// <param name="operatorType">The SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value">The value to look through the stockpiletype for</param>
        /// <returns>a list of stockpiletype matching the field name and value</returns>
        public static List<StockpileType> FindBy(NorlaVio.BusinessEntities.Constants.StockpileTypeFields fieldName, string operatorType, Object value)
        {
            // operatorType is passed on as given, so it must be an operator the data layer accepts
            // for this field and value.
            return NorlaVio.DataAccessLayer.StockpileTypes.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Find a stockpiletype using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the stockpiletype table</param>
        /// <param name="value">The value to look through the stockpiletype for</param>
        /// <param name="sortField">The field by which to sort the data</param>
        /// <returns>a list of stockpiletype matching the field name and value</returns>
        public static List<StockpileType> FindBy(NorlaVio.BusinessEntities.Constants.StockpileTypeFields fieldName, Object value, NorlaVio.BusinessEntities.Constants.StockpileTypeFields sortField)
        {
            // Filtering and sorting both use the same enum, so the sort column is also limited to
            // known fields.
            return NorlaVio.DataAccessLayer.StockpileTypes.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Find a stockpiletype using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the stockpiletype table</param>
        /// <param name="operatorType">The SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value">The value to look through the stockpiletype for</param>
        /// <param name="sortField">The field by which to sort the data</param>
        /// <returns>a list of stockpiletype matching the field name and value</returns>
        public static List<StockpileType> FindBy(NorlaVio.BusinessEntities.Constants.StockpileTypeFields fieldName, string operatorType, Object value, NorlaVio.BusinessEntities.Constants.StockpileTypeFields sortField)
        {
            // Same rules as the other overloads; operatorType and the value must suit each other,
            // such as a pattern for LIKE.
            return NorlaVio.DataAccessLayer.StockpileTypes.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Save a stockpiletype entity to the database
        /// </summary>
        /// <param name="stockpiletype">a stockpiletype entity</param>
        /// <returns>a boolen value</returns>
        public static bool Save(ref StockpileType stockpiletype)
        {
            // The result is whatever the chosen Update or Insert call returns; false is kept only
            // if that call reports false.
            bool isInserted = false;
            // Update versus insert is decided by looking up the current ID. Any ID with no
            // matching row, such as a new entity's default, leads to an insert.
            if (NorlaVio.DataAccessLayer.StockpileTypes.SelectById(stockpiletype.ID) != null)
            {
                isInserted = NorlaVio.DataAccessLayer.StockpileTypes.Update(stockpiletype);
            }
            else
            {
                // The entity is passed by ref so Insert can hand a changed entity back to the
                // caller through Save's own ref parameter.
                isInserted = NorlaVio.DataAccessLayer.StockpileTypes.Insert(ref stockpiletype);
            }
            return isInserted;
        }

        /// <summary>
        /// Delete a stockpiletype entity in the database
        /// </summary>
        /// <param name="stockpiletype">a stockpiletype entity</param>
        /// <returns>a boolen value</returns>
        public static bool Delete(StockpileType stockpiletype)
        {
            // Removal is decided by the data layer from the entity passed in; no lookup is done
            // here first.
            return NorlaVio.DataAccessLayer.StockpileTypes.Delete(stockpiletype);
        }
    }
}
