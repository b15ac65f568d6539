/*
 * Gives callers static access to InjuryResponse records, passing every call to the
 * DataAccessLayer.InjuryResponses method of the matching kind and returning its result unchanged.
 * Save is the one method with a branch: it looks up the ID first and then updates or inserts.
 */
using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business logic for InjuryResponse: passes each call through to the data access class of the same name.
    /// </summary>
    public class InjuryResponses
    {
        public static List<NorlaVio.BusinessEntities.InjuryResponse> Find()
        {
            return NorlaVio.DataAccessLayer.InjuryResponses.SelectAll();
        }

        public static NorlaVio.BusinessEntities.InjuryResponse FindByID(int ID)
        {
            // A null here is what Save takes to mean the ID has no row.
            return NorlaVio.DataAccessLayer.InjuryResponses.SelectById(ID);
        }

        public static List<NorlaVio.BusinessEntities.InjuryResponse> FindBy(NorlaVio.BusinessEntities.Constants.InjuryResponseFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.InjuryResponses.SelectBy(fieldName, value);
        }

        public static List<NorlaVio.BusinessEntities.InjuryResponse> FindBy(NorlaVio.BusinessEntities.Constants.InjuryResponseFields fieldName, string operatorType, object value)
        {
            // The operator string goes through as given, so the data layer decides which values
            // are valid.
            return NorlaVio.DataAccessLayer.InjuryResponses.SelectBy(fieldName, operatorType, value);
        }

        public static List<NorlaVio.BusinessEntities.InjuryResponse> FindBy(NorlaVio.BusinessEntities.Constants.InjuryResponseFields fieldName1, string operatorType1, object value1, NorlaVio.BusinessEntities.Constants.InjuryResponseFields fieldName2, string operatorType2, object value2)
        {
            return NorlaVio.DataAccessLayer.InjuryResponses.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
        }

        public static List<NorlaVio.BusinessEntities.InjuryResponse> FindBy(NorlaVio.BusinessEntities.Constants.InjuryResponseFields fieldName, object value, NorlaVio.BusinessEntities.Constants.InjuryResponseFields sortField)
        {
            // This overload has no operator, so how the value is matched is left to the data
            // layer's SelectBy.
            return NorlaVio.DataAccessLayer.InjuryResponses.SelectBy(fieldName, value, sortField);
        }

        public static List<NorlaVio.BusinessEntities.InjuryResponse> FindBy(NorlaVio.BusinessEntities.Constants.InjuryResponseFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.InjuryResponseFields sortField)
        {
            return NorlaVio.DataAccessLayer.InjuryResponses.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Updates the row when its ID exists, otherwise inserts it; an insert sets the new ID.
        /// </summary>
        public static bool Save(ref NorlaVio.BusinessEntities.InjuryResponse injuryresponse)
        {
            // Each save pays for one SelectById read before it writes.
            if (NorlaVio.DataAccessLayer.InjuryResponses.SelectById(injuryresponse.ID) != null)
            {
                return NorlaVio.DataAccessLayer.InjuryResponses.Update(injuryresponse);
            }
            // The entity is passed by ref only on this path, so an update never replaces the
            // caller's variable.
            return NorlaVio.DataAccessLayer.InjuryResponses.Insert(ref injuryresponse);
        }

        public static bool Delete(NorlaVio.BusinessEntities.InjuryResponse injuryresponse)
        {
            // Returns the data layer's bool directly and does no lookup before the delete.
            return NorlaVio.DataAccessLayer.InjuryResponses.Delete(injuryresponse);
        }
    }
}
