using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Static pass-through over the supplier invoice item data access class; no rules are added
    /// here.
    /// </summary>
    public class SupplierInvoiceItems
    {
        /// <summary>
        /// Find all supplierinvoiceitems
        /// </summary>
        /// <returns>SupplierInvoiceItemList of supplierinvoiceitem</returns>
        public static List<SupplierInvoiceItem> Find()
        {
            // Returns all invoice items regardless of which invoice they belong to.
            return NorlaVio.DataAccessLayer.SupplierInvoiceItems.SelectAll();
        }

        /// <summary>
        /// Find a supplierinvoiceitem by ID
        /// </summary>
        /// <param name="ID">The ID of the supplierinvoiceitem</param>
        /// <returns>a supplierinvoiceitem entity</returns>
        public static SupplierInvoiceItem FindByID(int ID)
        {
            // Lookup by key; not-found behaviour comes from the data layer.
            return NorlaVio.DataAccessLayer.SupplierInvoiceItems.SelectById(ID);
        }

        /// <summary>
        /// Find a supplierinvoiceitem using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the supplierinvoiceitem table</param>
        /// <param name="value">The value to look through the supplierinvoiceitem for</param>
        /// <returns>a list of supplierinvoiceitem matching the field name and value</returns>
        public static List<SupplierInvoiceItem> FindBy(NorlaVio.BusinessEntities.Constants.SupplierInvoiceItemFields fieldName, Object value)
        {
            // The field must be a SupplierInvoiceItemFields member; the value is untyped.
            return NorlaVio.DataAccessLayer.SupplierInvoiceItems.SelectBy(fieldName, value);
        }

        /// <summary>
        /// Find a supplierinvoiceitem using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the supplierinvoiceitem table</param>
        /// <param name="operatorType">The SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value">The value to look through the supplierinvoiceitem for</param>
        /// <returns>a list of supplierinvoiceitem matching the field name and value</returns>
        public static List<SupplierInvoiceItem> FindBy(NorlaVio.BusinessEntities.Constants.SupplierInvoiceItemFields fieldName, string operatorType, Object value)
        {
            // operatorType is forwarded verbatim.
            return NorlaVio.DataAccessLayer.SupplierInvoiceItems.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Find a supplierinvoiceitem using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the supplierinvoiceitem table</param>
        /// <param name="value">The value to look through the supplierinvoiceitem for</param>
        /// <param name="sortField">The field by which to sort the data</param>
        /// <returns>a list of supplierinvoiceitem matching the field name and value</returns>
        public static List<SupplierInvoiceItem> FindBy(NorlaVio.BusinessEntities.Constants.SupplierInvoiceItemFields fieldName, Object value, NorlaVio.BusinessEntities.Constants.SupplierInvoiceItemFields sortField)
        {
            // Filter and sort fields come from the same enum.
            return NorlaVio.DataAccessLayer.SupplierInvoiceItems.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Find a supplierinvoiceitem using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the supplierinvoiceitem table</param>
        /// <param name="operatorType">The SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value">The value to look through the supplierinvoiceitem for</param>
        /// <param name="sortField">The field by which to sort the data</param>
        /// <returns>a list of supplierinvoiceitem matching the field name and value</returns>
        public static List<SupplierInvoiceItem> FindBy(NorlaVio.BusinessEntities.Constants.SupplierInvoiceItemFields fieldName, string operatorType, Object value, NorlaVio.BusinessEntities.Constants.SupplierInvoiceItemFields sortField)
        {
            // Operator, value and sort are all forwarded unchanged.
            return NorlaVio.DataAccessLayer.SupplierInvoiceItems.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Save a supplierinvoiceitem entity to the database
        /// </summary>
        /// <param name="supplierinvoiceitem">a supplierinvoiceitem entity</param>
        /// <returns>a boolen value</returns>
        public static bool Save(ref SupplierInvoiceItem supplierinvoiceitem)
        {
            // Carries the result of the update or insert below.
            bool isInserted = false;
            // The existence of the current ID decides update versus insert, so an entity whose ID
            // matches no row is always inserted.
            if (NorlaVio.DataAccessLayer.SupplierInvoiceItems.SelectById(supplierinvoiceitem.ID) != null)
            {
                isInserted = NorlaVio.DataAccessLayer.SupplierInvoiceItems.Update(supplierinvoiceitem);
            }
            else
            {
                // Passed by ref so Insert can hand a changed entity back to the caller.
                isInserted = NorlaVio.DataAccessLayer.SupplierInvoiceItems.Insert(ref supplierinvoiceitem);
            }
            return isInserted;
        }

        /// <summary>
        /// Delete a supplierinvoiceitem entity in the database
        /// </summary>
        /// <param name="supplierinvoiceitem">a supplierinvoiceitem entity</param>
        /// <returns>a boolen value</returns>
        public static bool Delete(SupplierInvoiceItem supplierinvoiceitem)
        {
            // Forwarded directly; no existence check is made here.
            return NorlaVio.DataAccessLayer.SupplierInvoiceItems.Delete(supplierinvoiceitem);
        }
    }
}
