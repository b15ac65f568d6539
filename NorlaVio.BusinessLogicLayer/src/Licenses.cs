/*
 * Passes license lookups, saves and deletes to NorlaVio.DataAccessLayer.Licenses. The entity type
 * is also named Licenses, so it is written fully qualified throughout to tell it apart from this
 * class. Save reads the record with the same ID, updates it when found, and otherwise inserts it.
 */
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
    public class Licenses
    {
        #region Select methods

        public static List<NorlaVio.BusinessEntities.Licenses> Find()
        {
            return NorlaVio.DataAccessLayer.Licenses.SelectAll();
        }
        
		public static NorlaVio.BusinessEntities.Licenses FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.Licenses.SelectById(ID);
        }

        public static List<NorlaVio.BusinessEntities.Licenses> FindBy(LicensesFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.Licenses.SelectBy(fieldName, value);
        }
        /// <summary>
        /// operatorType is handed to SelectBy unchanged, and this layer adds no check on it.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.Licenses> FindBy(LicensesFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.Licenses.SelectBy(fieldName, operatorType, value);
        }
        public static List<NorlaVio.BusinessEntities.Licenses> FindBy(LicensesFields fieldName, object value, LicensesFields sortField)
        {
            return NorlaVio.DataAccessLayer.Licenses.SelectBy(fieldName, value, sortField);
        }
        public static List<NorlaVio.BusinessEntities.Licenses> FindBy(LicensesFields fieldName, string operatorType, object value, LicensesFields sortField)
        {
            return NorlaVio.DataAccessLayer.Licenses.SelectBy(fieldName, operatorType, value, sortField);
        }
        #endregion


        #region Save methods

        /// <summary>
        /// Makes two data-layer calls: SelectById on license.ID, then Update for an existing row or
        /// Insert for a null result. Insert takes the record by ref so that a changed object
        /// reaches the caller.
        /// </summary>
        public static bool Save(ref NorlaVio.BusinessEntities.Licenses license)
        {
            bool result = false;

            // Select the license from the database
            NorlaVio.BusinessEntities.Licenses select = NorlaVio.DataAccessLayer.Licenses.SelectById(license.ID);
            if (select != null)
            {
                // If the license already exist then update it
                result = NorlaVio.DataAccessLayer.Licenses.Update(license);
            }

            else
            {
                // Otherwise add a new license
                result = NorlaVio.DataAccessLayer.Licenses.Insert(ref license);
            }

            return result;
        }
        #endregion


        #region Delete methods

        /// <summary>
        /// Passes the whole record to the data layer's Delete, and returns its bool result
        /// unchanged.
        /// </summary>
        public static bool Delete(NorlaVio.BusinessEntities.Licenses license)
        {
            return NorlaVio.DataAccessLayer.Licenses.Delete(license);
        }
        #endregion
    }
}
