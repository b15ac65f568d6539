using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Static pass-through over the stock serial data access class. It adds a lookup by serial
    /// number and a two-condition search.
    /// </summary>
    public class StockSerials
    {
        /// <summary>
        /// Find all stockserials
        /// </summary>
        /// <returns>StockSerialList of stockserial</returns>
        public static List<StockSerial> Find()
        {
            // Returns every stock serial unfiltered.
            return NorlaVio.DataAccessLayer.StockSerials.SelectAll();
        }

        /// <summary>
        /// Find a stockserial by ID
        /// </summary>
        /// <param name="ID">The ID of the stockserial</param>
        /// <returns>a stockserial entity</returns>
        public static StockSerial FindByID(int ID)
        {
            // Lookup by the numeric key; a missing row is reported the way the data layer reports
            // it.
            return NorlaVio.DataAccessLayer.StockSerials.SelectById(ID);
        }

        /// <summary>
        /// Find a stockserial by SerialNum
        /// </summary>
        /// <param name="SerialNum">The Serial number of the stockserial</param>
        /// <returns>a stockserial entity</returns>
        public static StockSerial FindByID(string SerialNum)
        {
            // Shares the FindByID name but takes a string, so passing a string selects the
            // serial-number lookup instead of the key lookup.
            return NorlaVio.DataAccessLayer.StockSerials.SelectBySerialNum(SerialNum);
        }

        /// <summary>
        /// Find a stockserial using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the stockserial table</param>
        /// <param name="value">The value to look through the stockserial for</param>
        /// <returns>a list of stockserial matching the field name and value</returns>
        public static List<StockSerial> FindBy(NorlaVio.BusinessEntities.Constants.StockSerialFields fieldName, Object value)
        {
            // The field must be a StockSerialFields member; the value is forwarded untyped.
            return NorlaVio.DataAccessLayer.StockSerials.SelectBy(fieldName, value);
        }

        /// <summary>
        /// Find a stockserial using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the stockserial table</param>
        /// <param name="operatorType">The SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value">The value to look through the stockserial for</param>
        /// <returns>a list of stockserial matching the field name and value</returns>
        public static List<StockSerial> FindBy(NorlaVio.BusinessEntities.Constants.StockSerialFields fieldName, string operatorType, Object value)
        {
            // operatorType is forwarded verbatim and must be one the data layer accepts.
            return NorlaVio.DataAccessLayer.StockSerials.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Find a stockserial using a field key
        /// </summary>
        /// <param name="fieldName">The name of the first field in the stockserial table</param>
        /// <param name="operatorType">The SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value">The value to look through the first field in stockserial for</param>
        /// <param name="fieldName2">The name of the second field in the stockserial table</param>
        /// <param name="operatorType2">The second SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value2">The value to look through the second field in stockserial for</param>
        /// <returns>a list of stockserial matching the two combining field names and values</returns>
        public static List<StockSerial> FindBy(NorlaVio.BusinessEntities.Constants.StockSerialFields fieldName, string operatorType, Object value, NorlaVio.BusinessEntities.Constants.StockSerialFields fieldName2, string operatorType2, Object value2)
        {
            // Two field conditions are forwarded together in this order. How they are joined is
            // decided by the data layer; no join operator is passed from here.
            return NorlaVio.DataAccessLayer.StockSerials.SelectBy(fieldName, operatorType, value, fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// Find a stockserial using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the stockserial table</param>
        /// <param name="value">The value to look through the stockserial for</param>
        /// <param name="sortField">The field by which to sort the data</param>
        /// <returns>a list of stockserial matching the field name and value</returns>
        public static List<StockSerial> FindBy(NorlaVio.BusinessEntities.Constants.StockSerialFields fieldName, Object value, NorlaVio.BusinessEntities.Constants.StockSerialFields sortField)
        {
            // The sort field is limited to the same enum as the filter field.
            return NorlaVio.DataAccessLayer.StockSerials.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Find a stockserial using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the stockserial table</param>
        /// <param name="operatorType">The SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value">The value to look through the stockserial for</param>
        /// <param name="sortField">The field by which to sort the data</param>
        /// <returns>a list of stockserial matching the field name and value</returns>
        public static List<StockSerial> FindBy(NorlaVio.BusinessEntities.Constants.StockSerialFields fieldName, string operatorType, Object value, NorlaVio.BusinessEntities.Constants.StockSerialFields sortField)
        {
            // Combines a custom operator with a sort; both go through unchanged.
            return NorlaVio.DataAccessLayer.StockSerials.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Save a stockserial entity to the database
        /// </summary>
        /// <param name="stockserial">a stockserial entity</param>
        /// <returns>a boolen value</returns>
        public static bool Save(ref StockSerial stockserial)
        {
            // Holds the result of whichever write runs below.
            bool isInserted = false;
            // An existing row with this ID means update; any ID with no row, including a new
            // entity's default, means insert.
            if (NorlaVio.DataAccessLayer.StockSerials.SelectById(stockserial.ID) != null)
            {
                isInserted = NorlaVio.DataAccessLayer.StockSerials.Update(stockserial);
            }
            else
            {
                // Passed by ref so Insert can hand a changed entity back through Save's ref
                // parameter.
                isInserted = NorlaVio.DataAccessLayer.StockSerials.Insert(ref stockserial);
            }
            return isInserted;
        }

        /// <summary>
        /// Delete a stockserial entity in the database
        /// </summary>
        /// <param name="stockserial">a stockserial entity</param>
        /// <returns>a boolen value</returns>
        public static bool Delete(StockSerial stockserial)
        {
            // Deletion is forwarded directly without checking that the row exists.
            return NorlaVio.DataAccessLayer.StockSerials.Delete(stockserial);
        }
    }
}
