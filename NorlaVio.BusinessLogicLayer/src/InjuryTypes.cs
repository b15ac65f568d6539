/*
 * Gives callers static access to InjuryType records, with each method making exactly one call to
 * the matching DataAccessLayer.InjuryTypes method and returning its result unchanged. Only Save
 * adds a step: it looks up the entity's ID and then chooses Update or Insert.
 */
using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business logic for InjuryType: passes each call through to the data access class of the same name.
    /// </summary>
    public class InjuryTypes
    {
        public static List<NorlaVio.BusinessEntities.InjuryType> Find()
        {
            return NorlaVio.DataAccessLayer.InjuryTypes.SelectAll();
        }

        public static NorlaVio.BusinessEntities.InjuryType FindByID(int ID)
        {
            // Save relies on this call returning null when the ID has no row.
            return NorlaVio.DataAccessLayer.InjuryTypes.SelectById(ID);
        }

        public static List<NorlaVio.BusinessEntities.InjuryType> FindBy(NorlaVio.BusinessEntities.Constants.InjuryTypeFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.InjuryTypes.SelectBy(fieldName, value);
        }

        public static List<NorlaVio.BusinessEntities.InjuryType> FindBy(NorlaVio.BusinessEntities.Constants.InjuryTypeFields fieldName, string operatorType, object value)
        {
            // The operator string is not checked here; the data layer's SelectBy decides what it
            // accepts.
            return NorlaVio.DataAccessLayer.InjuryTypes.SelectBy(fieldName, operatorType, value);
        }

        public static List<NorlaVio.BusinessEntities.InjuryType> FindBy(NorlaVio.BusinessEntities.Constants.InjuryTypeFields fieldName1, string operatorType1, object value1, NorlaVio.BusinessEntities.Constants.InjuryTypeFields fieldName2, string operatorType2, object value2)
        {
            // The two conditions are handed to a single SelectBy call, which decides how they are
            // joined.
            return NorlaVio.DataAccessLayer.InjuryTypes.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
        }

        public static List<NorlaVio.BusinessEntities.InjuryType> FindBy(NorlaVio.BusinessEntities.Constants.InjuryTypeFields fieldName, object value, NorlaVio.BusinessEntities.Constants.InjuryTypeFields sortField)
        {
            return NorlaVio.DataAccessLayer.InjuryTypes.SelectBy(fieldName, value, sortField);
        }

        public static List<NorlaVio.BusinessEntities.InjuryType> FindBy(NorlaVio.BusinessEntities.Constants.InjuryTypeFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.InjuryTypeFields sortField)
        {
            return NorlaVio.DataAccessLayer.InjuryTypes.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Updates the row when its ID exists, otherwise inserts it; an insert sets the new ID.
        /// </summary>
        public static bool Save(ref NorlaVio.BusinessEntities.InjuryType injurytype)
        {
            // The existence test costs one SelectById read on every save.
            if (NorlaVio.DataAccessLayer.InjuryTypes.SelectById(injurytype.ID) != null)
            {
                return NorlaVio.DataAccessLayer.InjuryTypes.Update(injurytype);
            }
            // This is the only path that passes the entity by ref, so only an insert can change
            // the caller's variable.
            return NorlaVio.DataAccessLayer.InjuryTypes.Insert(ref injurytype);
        }

        public static bool Delete(NorlaVio.BusinessEntities.InjuryType injurytype)
        {
            // No existence check runs before the delete; the data layer's result is returned as
            // is.
            return NorlaVio.DataAccessLayer.InjuryTypes.Delete(injurytype);
        }
    }
}
