using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Static pass-through over the supplier invoice data access class.
    /// </summary>
    public class SupplierInvoices
    {
        /// <summary>
        /// Find all supplierinvoices
        /// </summary>
        /// <returns>SupplierInvoiceList of supplierinvoice</returns>
        public static List<SupplierInvoice> Find()
        {
            // Returns all invoices unfiltered.
            return NorlaVio.DataAccessLayer.SupplierInvoices.SelectAll();
        }

        /// <summary>
        /// Find a supplierinvoice by ID
        /// </summary>
        /// <param name="ID">The ID of the supplierinvoice</param>
        /// <returns>a supplierinvoice entity</returns>
        public static SupplierInvoice FindByID(int ID)
        {
            // Lookup by key; a missing row is reported as the data layer decides.
            return NorlaVio.DataAccessLayer.SupplierInvoices.SelectById(ID);
        }

        /// <summary>
        /// Find a supplierinvoice using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the supplierinvoice table</param>
        /// <param name="value">The value to look through the supplierinvoice for</param>
        /// <returns>a list of supplierinvoice matching the field name and value</returns>
        public static List<SupplierInvoice> FindBy(NorlaVio.BusinessEntities.Constants.SupplierInvoiceFields fieldName, Object value)
        {
            // The field must be a SupplierInvoiceFields member; the value is forwarded untyped.
            return NorlaVio.DataAccessLayer.SupplierInvoices.SelectBy(fieldName, value);
        }

        /// <summary>
        /// Find a supplierinvoice using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the supplierinvoice table</param>
        /// <param name="operatorType">The SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value">The value to look through the supplierinvoice for</param>
        /// <returns>a list of supplierinvoice matching the field name and value</returns>
        public static List<SupplierInvoice> FindBy(NorlaVio.BusinessEntities.Constants.SupplierInvoiceFields fieldName, string operatorType, Object value)
        {
            // operatorType is forwarded verbatim and must suit the value.
            return NorlaVio.DataAccessLayer.SupplierInvoices.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Find a supplierinvoice using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the supplierinvoice table</param>
        /// <param name="value">The value to look through the supplierinvoice for</param>
        /// <param name="sortField">The field by which to sort the data</param>
        /// <returns>a list of supplierinvoice matching the field name and value</returns>
        public static List<SupplierInvoice> FindBy(NorlaVio.BusinessEntities.Constants.SupplierInvoiceFields fieldName, Object value, NorlaVio.BusinessEntities.Constants.SupplierInvoiceFields sortField)
        {
            // The sort field uses the same enum as the filter.
            return NorlaVio.DataAccessLayer.SupplierInvoices.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Find a supplierinvoice using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the supplierinvoice table</param>
        /// <param name="operatorType">The SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value">The value to look through the supplierinvoice for</param>
        /// <param name="sortField">The field by which to sort the data</param>
        /// <returns>a list of supplierinvoice matching the field name and value</returns>
        public static List<SupplierInvoice> FindBy(NorlaVio.BusinessEntities.Constants.SupplierInvoiceFields fieldName, string operatorType, Object value, NorlaVio.BusinessEntities.Constants.SupplierInvoiceFields sortField)
        {
            // Operator and sort are both forwarded unchanged.
            return NorlaVio.DataAccessLayer.SupplierInvoices.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Save a supplierinvoice entity to the database
        /// </summary>
        /// <param name="supplierinvoice">a supplierinvoice entity</param>
        /// <returns>a boolen value</returns>
        public static bool Save(ref SupplierInvoice supplierinvoice)
        {
            // Holds the write result from the branch taken.
            bool isInserted = false;
            // An ID that matches no row routes to insert; otherwise the existing row is updated.
            if (NorlaVio.DataAccessLayer.SupplierInvoices.SelectById(supplierinvoice.ID) != null)
            {
                isInserted = NorlaVio.DataAccessLayer.SupplierInvoices.Update(supplierinvoice);
            }
            else
            {
                // Passed by ref so Insert can hand a changed entity back to the caller.
                isInserted = NorlaVio.DataAccessLayer.SupplierInvoices.Insert(ref supplierinvoice);
            }
            return isInserted;
        }

        /// <summary>
        /// Delete a supplierinvoice entity in the database
        /// </summary>
        /// <param name="supplierinvoice">a supplierinvoice entity</param>
        /// <returns>a boolen value</returns>
        public static bool Delete(SupplierInvoice supplierinvoice)
        {
            // Forwarded directly to the data layer.
            return NorlaVio.DataAccessLayer.SupplierInvoices.Delete(supplierinvoice);
        }
    }
}
