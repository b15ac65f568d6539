using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Static pass-through over the supplier item data access class.
    /// </summary>
    public class SupplierItems
    {
        /// <summary>
        /// Find all supplieritems
        /// </summary>
        /// <returns>SupplierItemList of supplieritem</returns>
        public static List<SupplierItem> Find()
        {
            // Returns all supplier items unfiltered.
            return NorlaVio.DataAccessLayer.SupplierItems.SelectAll();
        }

        /// <summary>
        /// Find a supplieritem by ID
        /// </summary>
        /// <param name="ID">The ID of the supplieritem</param>
        /// <returns>a supplieritem entity</returns>
        public static SupplierItem FindByID(int ID)
        {
            // Lookup by key; not-found handling comes from the data layer.
            return NorlaVio.DataAccessLayer.SupplierItems.SelectById(ID);
        }

        /// <summary>
        /// Find a supplieritem using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the supplieritem table</param>
        /// <param name="value">The value to look through the supplieritem for</param>
        /// <returns>a list of supplieritem matching the field name and value</returns>
        public static List<SupplierItem> FindBy(NorlaVio.BusinessEntities.Constants.SupplierItemFields fieldName, Object value)
        {
            // The field must be a SupplierItemFields member; the value is untyped.
            return NorlaVio.DataAccessLayer.SupplierItems.SelectBy(fieldName, value);
        }

        /// <summary>
        /// Find a supplieritem using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the supplieritem table</param>
        /// <param name="operatorType">The SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value">The value to look through the supplieritem for</param>
        /// <returns>a list of supplieritem matching the field name and value</returns>
        public static List<SupplierItem> FindBy(NorlaVio.BusinessEntities.Constants.SupplierItemFields fieldName, string operatorType, Object value)
        {
            // operatorType is forwarded verbatim.
            return NorlaVio.DataAccessLayer.SupplierItems.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Find a supplieritem using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the supplieritem table</param>
        /// <param name="value">The value to look through the supplieritem for</param>
        /// <param name="sortField">The field by which to sort the data</param>
        /// <returns>a list of supplieritem matching the field name and value</returns>
        public static List<SupplierItem> FindBy(NorlaVio.BusinessEntities.Constants.SupplierItemFields fieldName, Object value, NorlaVio.BusinessEntities.Constants.SupplierItemFields sortField)
        {
            // Filter and sort share the same enum.
            return NorlaVio.DataAccessLayer.SupplierItems.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Find a supplieritem using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the supplieritem table</param>
        /// <param name="operatorType">The SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value">The value to look through the supplieritem for</param>
        /// <param name="sortField">The field by which to sort the data</param>
        /// <returns>a list of supplieritem matching the field name and value</returns>
        public static List<SupplierItem> FindBy(NorlaVio.BusinessEntities.Constants.SupplierItemFields fieldName, string operatorType, Object value, NorlaVio.BusinessEntities.Constants.SupplierItemFields sortField)
        {
            // Operator and sort are forwarded unchanged.
            return NorlaVio.DataAccessLayer.SupplierItems.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Save a supplieritem entity to the database
        /// </summary>
        /// <param name="supplieritem">a supplieritem entity</param>
        /// <returns>a boolen value</returns>
        public static bool Save(ref SupplierItem supplieritem)
        {
            // Carries the result of the chosen write.
            bool isInserted = false;
            // Update versus insert is decided by whether the current ID already has a row.
            if (NorlaVio.DataAccessLayer.SupplierItems.SelectById(supplieritem.ID) != null)
            {
                isInserted = NorlaVio.DataAccessLayer.SupplierItems.Update(supplieritem);
            }
            else
            {
                // Passed by ref so Insert can hand a changed entity back to the caller.
                isInserted = NorlaVio.DataAccessLayer.SupplierItems.Insert(ref supplieritem);
            }
            return isInserted;
        }

        /// <summary>
        /// Delete a supplieritem entity in the database
        /// </summary>
        /// <param name="supplieritem">a supplieritem entity</param>
        /// <returns>a boolen value</returns>
        public static bool Delete(SupplierItem supplieritem)
        {
            // Forwarded directly; no existence check is made.
            return NorlaVio.DataAccessLayer.SupplierItems.Delete(supplieritem);
        }
    }
}
