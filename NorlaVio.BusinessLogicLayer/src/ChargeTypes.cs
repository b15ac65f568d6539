/*
 * Charge type records pass through this class to DataAccessLayer.ChargeTypes. It keeps no state,
 * adds no rules, and returns lists, single entities and Boolean outcomes exactly as the data layer
 * produces them. Save has the one branch: a lookup by ID decides between Update and Insert.
 * Callers that need filtering pick a FindBy overload by whether they supply an operator string, a
 * sort field, or both.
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
    public class ChargeTypes
    {
        #region  Select Methods

        public static List<ChargeType> Find()
        {
            return DataAccessLayer.ChargeTypes.SelectAll();
        }
        
        public static ChargeType FindByID(int ID)
        {                                                                                      
            return DataAccessLayer.ChargeTypes.SelectById(ID);
        }

        /// <summary>
        /// The simplest filter: one field and one value, with comparison and ordering left to the
        /// data layer.
        /// </summary>
        public static List<ChargeType> FindBy(ChargeTypeFields fieldName, object value)
        {
            return DataAccessLayer.ChargeTypes.SelectBy(fieldName, value);  
        }

        public static List<ChargeType> FindBy(ChargeTypeFields fieldName, string operatorType, object value)
        {
            return DataAccessLayer.ChargeTypes.SelectBy(fieldName, operatorType, value);
        }

        public static List<ChargeType> FindBy(ChargeTypeFields fieldName, object value, ChargeTypeFields sortField)
        {
            return DataAccessLayer.ChargeTypes.SelectBy(fieldName, value, sortField);
        }

        public static List<ChargeType> FindBy(ChargeTypeFields fieldName, string operatorType, object value, ChargeTypeFields sortField)
        {
            return DataAccessLayer.ChargeTypes.SelectBy(fieldName, operatorType, value, sortField);
        }
        #endregion

        #region Insert, Update, Delete Methods

        /// <summary>
        /// <para>Saves a record to the ChargeTypes table. </para>
        /// </summary>
        /// <param name="chargetype">ChargeType record to be inserted or updated.</param>
        public static Boolean Save(ref ChargeType chargetype)
        {
            Boolean result = false;

            // An ID that finds an existing row leads to Update; an ID with no row leads to Insert.
            if (DataAccessLayer.ChargeTypes.SelectById(chargetype.ID) != null)
            {
                result = DataAccessLayer.ChargeTypes.Update(chargetype);
            }
            else
            {
                // The ref pass-through lets Insert swap the entity the caller holds.
                result = DataAccessLayer.ChargeTypes.Insert(ref chargetype);
            }
            return result; 
        }
        
        public static Boolean Delete(ChargeType chargetype)
        {
            return DataAccessLayer.ChargeTypes.Delete(chargetype);
        }

        #endregion
            
    }
}
