using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;
using BrideRa.BusinessTier.BusinessLogicLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Supplier access methods plus code generation; the code generation uses the shared Utils
    /// helpers.
    /// </summary>
    public class Suppliers
    {
        /// <summary>
        /// Find all suppliers
        /// </summary>
        /// <returns>SupplierList of supplier</returns>
        public static List<Supplier> Find()
        {
            // Returns every supplier; CreateSupplierCode also depends on this to count them.
            return NorlaVio.DataAccessLayer.Suppliers.SelectAll();
        }

        /// <summary>
        /// Find a supplier by ID
        /// </summary>
        /// <param name="ID">The ID of the supplier</param>
        /// <returns>a supplier entity</returns>
        public static Supplier FindByID(int ID)
        {
            // Lookup by key; not-found handling comes from the data layer.
            return NorlaVio.DataAccessLayer.Suppliers.SelectById(ID);
        }

        /// <summary>
        /// Find a supplier using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the supplier table</param>
        /// <param name="value">The value to look through the supplier for</param>
        /// <returns>a list of supplier matching the field name and value</returns>
        public static List<Supplier> FindBy(NorlaVio.BusinessEntities.Constants.SupplierFields fieldName, Object value)
        {
            // The field must be a SupplierFields member; the value is untyped.
            return NorlaVio.DataAccessLayer.Suppliers.SelectBy(fieldName, value);
        }

        /// <summary>
        /// Find a supplier using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the supplier table</param>
        /// <param name="operatorType">The SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value">The value to look through the supplier for</param>
        /// <returns>a list of supplier matching the field name and value</returns>
        public static List<Supplier> FindBy(NorlaVio.BusinessEntities.Constants.SupplierFields fieldName, string operatorType, Object value)
        {
            // operatorType is forwarded verbatim.
            return NorlaVio.DataAccessLayer.Suppliers.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Find a supplier using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the supplier table</param>
        /// <param name="value">The value to look through the supplier for</param>
        /// <param name="sortField">The field by which to sort the data</param>
        /// <returns>a list of supplier matching the field name and value</returns>
        public static List<Supplier> FindBy(NorlaVio.BusinessEntities.Constants.SupplierFields fieldName, Object value, NorlaVio.BusinessEntities.Constants.SupplierFields sortField)
        {
            // Filter and sort share the same enum.
            return NorlaVio.DataAccessLayer.Suppliers.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Find a supplier using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the supplier table</param>
        /// <param name="operatorType">The SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value">The value to look through the supplier for</param>
        /// <param name="sortField">The field by which to sort the data</param>
        /// <returns>a list of supplier matching the field name and value</returns>
        public static List<Supplier> FindBy(NorlaVio.BusinessEntities.Constants.SupplierFields fieldName, string operatorType, Object value, NorlaVio.BusinessEntities.Constants.SupplierFields sortField)
        {
            // Operator and sort are forwarded unchanged.
            return NorlaVio.DataAccessLayer.Suppliers.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Save a supplier entity to the database
        /// </summary>
        /// <param name="supplier">a supplier entity</param>
        /// <returns>a boolen value</returns>
        public static bool Save(ref Supplier supplier)
        {
            // Holds the result of the chosen write.
            bool isInserted = false;
            // An ID with no row routes to insert; otherwise update.
            if (NorlaVio.DataAccessLayer.Suppliers.SelectById(supplier.ID) != null)
            {
                isInserted = NorlaVio.DataAccessLayer.Suppliers.Update(supplier);
            }
            else
            {
                // Passed by ref so Insert can hand a changed entity back to the caller.
                isInserted = NorlaVio.DataAccessLayer.Suppliers.Insert(ref supplier);
            }
            return isInserted;
        }

        /// <summary>
        /// Delete a supplier entity in the database
        /// </summary>
        /// <param name="supplier">a supplier entity</param>
        /// <returns>a boolen value</returns>
        public static bool Delete(Supplier supplier)
        {
            return NorlaVio.DataAccessLayer.Suppliers.Delete(supplier);
        }

        /// <summary>
        /// Delete all supplier entity in the database
        /// </summary>
        /// <returns>a boolen value</returns>
        public static bool DeleteAll()
        {
            // Removes every supplier row in one call, with no filter.
            return NorlaVio.DataAccessLayer.Suppliers.DeleteAll();
        }

        /// <summary>
        /// Builds a code from the first three letters of the name plus the current supplier count,
        /// e.g. "Acme Ltd" with 12 suppliers gives "ACM12". mainText must not be null, and it must
        /// still have at least 3 characters after spaces and apostrophes are removed, or Substring
        /// throws.
        /// </summary>
        public static string CreateSupplierCode(string mainText)
        {
            // Upper-casing first makes the code and the "THE" comparison case-insensitive.
            mainText = mainText.ToUpper();
            mainText = Utils.RemoveSpaces(mainText);
            mainText = Utils.RemoveCharacter(mainText, "'");
            if (mainText.Substring(0, 3) == "THE")
            {
                mainText = mainText.Substring(0, 3);
            }
            // The prefix is taken after all clean-up, so removed characters never appear in the
            // code.
            string left3 = mainText.Substring(0, 3);
            string output;
            // Loads every supplier just to count them, so cost grows with the table. Two calls
            // made before a new supplier is saved get the same count and so can produce the same
            // code.
            List<Supplier> suppliers = Find();
            output = left3 + suppliers.Count;
            suppliers.Clear();

            return output;
        }
    }
}
