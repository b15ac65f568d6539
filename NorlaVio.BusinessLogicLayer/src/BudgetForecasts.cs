/*
 * Business-layer entry point for budget forecast records, delegating each call to
 * DataAccessLayer.BudgetForecasts without changing arguments or results. Besides find, save and
 * delete, it exposes two aggregate queries whose work is done entirely in the data layer. GetTotal
 * returns a single decimal, and GetTotals returns a list of forecast entities. Save chooses update
 * or insert by first looking the forecast up by ID.
 */
#region Using Statements

using System;
using System.Collections.Generic;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;


#endregion

namespace NorlaVio.BusinessLogicLayer
{
    public class BudgetForecasts
    {
        #region  Select Methods

        public static List<BudgetForecast> Find()
        {
            return DataAccessLayer.BudgetForecasts.SelectAll();
        }
        
        public static BudgetForecast FindByID(int ID)
        {                                                                                      
            return DataAccessLayer.BudgetForecasts.SelectById(ID);
        }

        public static List<BudgetForecast> FindBy(BudgetForecastFields fieldName, object value)
        {
            return DataAccessLayer.BudgetForecasts.SelectBy(fieldName, value);  
        }

        public static List<BudgetForecast> FindBy(BudgetForecastFields fieldName, string operatorType, object value)
        {
            return DataAccessLayer.BudgetForecasts.SelectBy(fieldName, operatorType, value);
        }

        public static List<BudgetForecast> FindBy(BudgetForecastFields fieldName, object value, BudgetForecastFields sortField)
        {
            return DataAccessLayer.BudgetForecasts.SelectBy(fieldName, value, sortField);
        }

        public static List<BudgetForecast> FindBy(BudgetForecastFields fieldName, string operatorType, object value, BudgetForecastFields sortField)
        {
            return DataAccessLayer.BudgetForecasts.SelectBy(fieldName, operatorType, value, sortField);
        }
		
		/// <summary>
		/// Two field/value conditions with no operator or sort; how they are combined is left to
		/// the data layer.
		/// </summary>
		public static List<BudgetForecast> FindBy(BudgetForecastFields fieldName1, object value1, BudgetForecastFields fieldName2, object value2)
		{
			return DataAccessLayer.BudgetForecasts.SelectBy(fieldName1, value1, fieldName2, value2);
		}

        #endregion

        #region Insert, Update, Delete Methods

        /// <summary>
        /// <para>Saves a record to the BudgetForecasts table. </para>
        /// </summary>
        /// <param name="budgetforecast">BudgetForecast record to be inserted or updated.</param>
        public static Boolean Save(ref BudgetForecast budgetforecast)
        {
            Boolean result = false;

            // The record exists when SelectById returns non-null, which leads to Update; a null
            // result leads to Insert.
            if (DataAccessLayer.BudgetForecasts.SelectById(budgetforecast.ID) != null)
            {
                result = DataAccessLayer.BudgetForecasts.Update(budgetforecast);
            }
            else
            {
                // The by-ref insert lets the data layer hand a replacement entity back through
                // Save's ref parameter.
                result = DataAccessLayer.BudgetForecasts.Insert(ref budgetforecast);
            }
            return result; 
        }
        
        public static Boolean Delete(BudgetForecast budgetforecast)
        {
            return DataAccessLayer.BudgetForecasts.Delete(budgetforecast);
        }

        #endregion

		#region  Calculation Methods

        /// <summary>
        /// The parameter order differs from FindBy: operatorType comes first, then fieldName,
        /// rowName and value, all passed through in that order. The decimal comes straight from the
        /// data layer.
        /// </summary>
        public static decimal GetTotal(string operatorType, BudgetForecastFields fieldName, BudgetForecastFields rowName, object value)
        {
            return DataAccessLayer.BudgetForecasts.GetTotal(operatorType, fieldName, rowName, value);
        }

        /// <summary>
        /// Returns its result as a list of BudgetForecast entities rather than a scalar, filtered
        /// by one field/value pair.
        /// </summary>
        public static List<BudgetForecast> GetTotals(BudgetForecastFields fieldName, object value)
        {
            return DataAccessLayer.BudgetForecasts.GetTotals(fieldName, value);
        }

        #endregion
    }
}
