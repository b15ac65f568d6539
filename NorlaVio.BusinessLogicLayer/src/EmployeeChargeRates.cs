using System;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;

using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Summary description for EmployeeChargeRatesManager
    /// </summary>
    public class EmployeeChargeRates
    {


        /// <summary>
        /// Retrieves all records from this table
        /// </summary>
        /// <returns></returns>
        public static List<NorlaVio.BusinessEntities.EmployeeChargeRate> Find()
        {
            // Straight pass-through to the data layer.
            return NorlaVio.DataAccessLayer.EmployeeChargeRates.SelectAll();
        }


        /// <summary>
        /// Retrieves one record from the table by its primary key field ID
        /// </summary>
        /// <param name="ID"></param>
        /// <returns></returns>
        public static NorlaVio.BusinessEntities.EmployeeChargeRate FindByID(System.Int32 ID)
        {
            // Unchecked result; Save treats null as "not present".
            return NorlaVio.DataAccessLayer.EmployeeChargeRates.SelectById(ID);
        }


        // Methods for GetAllBy{Field}

		/// <summary>
		/// Retrieves records from the EmployeeChargeRates table by specifying a value for the fieldName parameter e.g. GetEmployeeChargeRatesBy(EmployeeChargeRateField.fieldName, value)
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="value"></param>
		public static List<NorlaVio.BusinessEntities.EmployeeChargeRate> FindBy(NorlaVio.BusinessEntities.Constants.EmployeeChargeRate fieldName, object value)
		{
            // The field enum here is Constants.EmployeeChargeRate rather than a ...Fields name;
            // the value is untyped.
            return NorlaVio.DataAccessLayer.EmployeeChargeRates.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Retrieves records from the EmployeeChargeRates table by specifying a value for the fieldName parameter e.g. GetEmployeeChargeRatesBy(EmployeeChargeRateField.fieldName, value)
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="operatorType"></param>
		/// <param name="value"></param>
		public static List<NorlaVio.BusinessEntities.EmployeeChargeRate> FindBy(NorlaVio.BusinessEntities.Constants.EmployeeChargeRate fieldName, string operatorType, object value)
		{
            // operatorType is forwarded unchecked; no multi-condition overloads exist for this
            // table.
            return NorlaVio.DataAccessLayer.EmployeeChargeRates.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Retrieves records from the EmployeeChargeRates table by specifying a value for the fieldName parameter, sorts by the sortField given (normally by date?) !a.FindBy(NorlaVio.BusinessEntities.Constants.EmployeeChargeRateField.fieldName, value, NorlaVio.BusinessEntities.Constants.EmployeeChargeRateField.ID) WOULD BE USED FOR JUST RETREIVING ID's
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="value"></param>
		/// <param name="sortField"></param>
		public static List<NorlaVio.BusinessEntities.EmployeeChargeRate> FindBy(NorlaVio.BusinessEntities.Constants.EmployeeChargeRate fieldName, object value, NorlaVio.BusinessEntities.Constants.EmployeeChargeRate sortField)
		{
            // sortField orders the result.
            return NorlaVio.DataAccessLayer.EmployeeChargeRates.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Retrieves records from the EmployeeChargeRates table by specifying a value for the fieldName parameter, sorts by the sortField given (normally by date?)
		/// !a.FindBy(NorlaVio.BusinessEntities.Constants.EmployeeChargeRateField.fieldName, value, NorlaVio.BusinessEntities.Constants.EmployeeChargeRateField.ID) WOULD BE USED FOR JUST RETREIVING ID's
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="operatorType"></param>
		/// <param name="value"></param>
		/// <param name="sortField"></param>
		public static List<NorlaVio.BusinessEntities.EmployeeChargeRate> FindBy(NorlaVio.BusinessEntities.Constants.EmployeeChargeRate fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.EmployeeChargeRate sortField)
		{
			return NorlaVio.DataAccessLayer.EmployeeChargeRates.SelectBy(fieldName, operatorType, value, sortField);
		}


		
		/// <summary>
		/// Saves the entire EmployeeChargeRate record into the EmployeeChargeRates table
		/// </summary>
		/// <param name="chargerate"></param>

        public static bool Save(ref NorlaVio.BusinessEntities.EmployeeChargeRate chargerate)
        {
            // Stays false unless Update or Insert succeeds.
            bool success = false;
            // Update if a row with this ID exists, else insert; one extra read per save.
            if(NorlaVio.DataAccessLayer.EmployeeChargeRates.SelectById(chargerate.ID) != null)
            {
                success = NorlaVio.DataAccessLayer.EmployeeChargeRates.Update(chargerate);
            }
            else
            {
                // By ref so the caller sees values set by the insert, such as a new ID.
                success = NorlaVio.DataAccessLayer.EmployeeChargeRates.Insert(ref chargerate);
            }

            return success;
        }


        /// <summary>
        /// Deletes the EmployeeChargeRate entry provided from the database
        /// </summary>
        /// <param name="chargerate"></param>
        public static bool Delete(NorlaVio.BusinessEntities.EmployeeChargeRate chargerate)
        {
            // Result passed back as the data layer gives it; no DeleteAll here.
            return NorlaVio.DataAccessLayer.EmployeeChargeRates.Delete(chargerate);
        }
    }
}
