/*
 * Static facade over DataAccessLayer.ActualAccruals. Each method forwards its arguments unchanged
 * to the data-access method of the matching name and returns that result, adding no validation,
 * caching or shared state. Save has the only logic of its own: it looks the record up by ID first
 * and then chooses between update and insert. ReduceFigures and IncreaseFigures pass a tonnage, an
 * activity, a budget item and a month straight through.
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
    /// <summary>
    /// The entity type is written as BusinessEntities.ActualAccruals throughout because, inside
    /// this class, the bare name ActualAccruals resolves to this class itself and not to the
    /// entity.
    /// </summary>
    public class ActualAccruals
    {
        #region  Select Methods

        public static List<BusinessEntities.ActualAccruals> Find()
        {
            return DataAccessLayer.ActualAccruals.SelectAll();
        }
        
        public static BusinessEntities.ActualAccruals FindByID(int ID)
        {                                                                                      
            return DataAccessLayer.ActualAccruals.SelectById(ID);
        }

        /// <summary>
        /// Overloads without an operator leave the comparison to the data layer. Overloads that
        /// take operatorType pass that string through as given, so any check on it happens there.
        /// </summary>
        public static List<BusinessEntities.ActualAccruals> FindBy(ActualAccrualsFields fieldName, object value)
        {
            return DataAccessLayer.ActualAccruals.SelectBy(fieldName, value);  
        }

        public static List<BusinessEntities.ActualAccruals> FindBy(ActualAccrualsFields fieldName, string operatorType, object value)
        {
            return DataAccessLayer.ActualAccruals.SelectBy(fieldName, operatorType, value);
        }

        public static List<BusinessEntities.ActualAccruals> FindBy(ActualAccrualsFields fieldName, object value, ActualAccrualsFields sortField)
        {
            return DataAccessLayer.ActualAccruals.SelectBy(fieldName, value, sortField);
        }

        public static List<BusinessEntities.ActualAccruals> FindBy(ActualAccrualsFields fieldName, string operatorType, object value, ActualAccrualsFields sortField)
        {
            return DataAccessLayer.ActualAccruals.SelectBy(fieldName, operatorType, value, sortField);
        }
		
		/// <summary>
		/// Filters on two field/value pairs at once, with no operator and no sort field.
		/// </summary>
		public static List<BusinessEntities.ActualAccruals> FindBy(ActualAccrualsFields fieldName1, object value1, ActualAccrualsFields fieldName2, object value2)
		{
			return DataAccessLayer.ActualAccruals.SelectBy(fieldName1, value1, fieldName2, value2);
		}

        #endregion

		#region Insert, Update, Delete Methods

        /// <summary>
        /// <para>Saves a record to the ActualAccruals table. </para>
        /// </summary>
        /// <param name="budgetactual">ActualAccruals record to be inserted or updated.</param>
        public static Boolean Save(ref BusinessEntities.ActualAccruals budgetactual)
        {
            Boolean result = false;

            // A non-null lookup on the record's ID means the row exists, so it is updated;
            // otherwise it is inserted. The lookup and the write are separate data-access calls.
            if (DataAccessLayer.ActualAccruals.SelectById(budgetactual.ID) != null)
            {
                result = DataAccessLayer.ActualAccruals.Update(budgetactual);
            }
            else
            {
                // Insert takes the entity by ref, so it may replace the caller's reference, and
                // Save's own ref parameter carries that replacement back out to the caller.
                result = DataAccessLayer.ActualAccruals.Insert(ref budgetactual);
            }
            return result; 
        }
        
        public static Boolean Delete(BusinessEntities.ActualAccruals budgetactual)
        {
            return DataAccessLayer.ActualAccruals.Delete(budgetactual);
        }

        #endregion

        /// <summary>
        /// Neither the sign of loadTonnes nor the range of formMonth is checked here; both reach
        /// the data layer as given, and the Boolean it returns is passed back.
        /// </summary>
        public static Boolean ReduceFigures(decimal loadTonnes, string activity, string budgetItem, int formMonth)
        {
            return DataAccessLayer.ActualAccruals.ReduceFigures(loadTonnes, activity, budgetItem, formMonth);
        }

        public static Boolean IncreaseFigures(decimal loadTonnes, string activity, string budgetItem, int formMonth)
        {
            return DataAccessLayer.ActualAccruals.IncreaseFigures(loadTonnes, activity, budgetItem, formMonth);
        }        
    }
}
