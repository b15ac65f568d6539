using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Static pass-through over the supplier type data access class.
    /// </summary>
    public class SupplierTypes
    {
        /// <summary>
        /// Find all suppliertypes
        /// </summary>
        /// <returns>SupplierTypeList of suppliertype</returns>
        public static List<SupplierType> Find()
        {
            // Returns all supplier types unfiltered.
            return NorlaVio.DataAccessLayer.SupplierTypes.SelectAll();
        }

        /// <summary>
        /// Find a suppliertype by ID
        /// </summary>
        /// <param name="ID">The ID of the suppliertype</param>
        /// <returns>a suppliertype entity</returns>
        public static SupplierType FindByID(int ID)
        {
            // Lookup by key; not-found handling comes from the data layer.
            return NorlaVio.DataAccessLayer.SupplierTypes.SelectById(ID);
        }

        /// <summary>
        /// Find a suppliertype using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the suppliertype table</param>
        /// <param name="value">The value to look through the suppliertype for</param>
        /// <returns>a list of suppliertype matching the field name and value</returns>
        public static List<SupplierType> FindBy(NorlaVio.BusinessEntities.Constants.SupplierTypeFields fieldName, Object value)
        {
            // The field must be a SupplierTypeFields member; the value is untyped.
            return NorlaVio.DataAccessLayer.SupplierTypes.SelectBy(fieldName, value);
        }

        /// <summary>
        /// Find a suppliertype using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the suppliertype table</param>
        /// <param name="operatorType">The SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value">The value to look through the suppliertype for</param>
        /// <returns>a list of suppliertype matching the field name and value</returns>
        public static List<SupplierType> FindBy(NorlaVio.BusinessEntities.Constants.SupplierTypeFields fieldName, string operatorType, Object value)
        {
            // operatorType is forwarded verbatim.
            return NorlaVio.DataAccessLayer.SupplierTypes.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Find a suppliertype using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the suppliertype table</param>
        /// <param name="value">The value to look through the suppliertype for</param>
        /// <param name="sortField">The field by which to sort the data</param>
        /// <returns>a list of suppliertype matching the field name and value</returns>
        public static List<SupplierType> FindBy(NorlaVio.BusinessEntities.Constants.SupplierTypeFields fieldName, Object value, NorlaVio.BusinessEntities.Constants.SupplierTypeFields sortField)
        {
            // Filter and sort share the same enum.
            return NorlaVio.DataAccessLayer.SupplierTypes.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Find a suppliertype using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the suppliertype table</param>
        /// <param name="operatorType">The SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value">The value to look through the suppliertype for</param>
        /// <param name="sortField">The field by which to sort the data</param>
        /// <returns>a list of suppliertype matching the field name and value</returns>
        public static List<SupplierType> FindBy(NorlaVio.BusinessEntities.Constants.SupplierTypeFields fieldName, string operatorType, Object value, NorlaVio.BusinessEntities.Constants.SupplierTypeFields sortField)
        {
            // Operator and sort are forwarded unchanged.
            return NorlaVio.DataAccessLayer.SupplierTypes.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Save a suppliertype entity to the database
        /// </summary>
        /// <param name="suppliertype">a suppliertype entity</param>
        /// <returns>a boolen value</returns>
        public static bool Save(ref SupplierType suppliertype)
        {
            // Carries the result of the chosen write.
            bool isInserted = false;
            // Update versus insert depends on whether the current ID already has a row.
            if (NorlaVio.DataAccessLayer.SupplierTypes.SelectById(suppliertype.ID) != null)
            {
                isInserted = NorlaVio.DataAccessLayer.SupplierTypes.Update(suppliertype);
            }
            else
            {
                // Passed by ref so Insert can hand a changed entity back to the caller.
                isInserted = NorlaVio.DataAccessLayer.SupplierTypes.Insert(ref suppliertype);
            }
            return isInserted;
        }

        /// <summary>
        /// Delete a suppliertype entity in the database
        /// </summary>
        /// <param name="suppliertype">a suppliertype entity</param>
        /// <returns>a boolen value</returns>
        public static bool Delete(SupplierType suppliertype)
        {
            // Forwarded directly to the data layer.
            return NorlaVio.DataAccessLayer.SupplierTypes.Delete(suppliertype);
        }
    }
}
