/*
 * Gives callers static access to InjuryBodyPart records, passing every read, write and delete to
 * the matching DataAccessLayer.InjuryBodyParts method and returning its result unchanged. The only
 * choice made here is in Save, which looks up the ID first and then picks Update or Insert.
 */
using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business logic for InjuryBodyPart: passes each call through to the data access class of the same name.
    /// </summary>
    public class InjuryBodyParts
    {
        public static List<NorlaVio.BusinessEntities.InjuryBodyPart> Find()
        {
            return NorlaVio.DataAccessLayer.InjuryBodyParts.SelectAll();
        }

        public static NorlaVio.BusinessEntities.InjuryBodyPart FindByID(int ID)
        {
            // Save reads a null from this same call as meaning no row has this ID.
            return NorlaVio.DataAccessLayer.InjuryBodyParts.SelectById(ID);
        }

        public static List<NorlaVio.BusinessEntities.InjuryBodyPart> FindBy(NorlaVio.BusinessEntities.Constants.InjuryBodyPartFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.InjuryBodyParts.SelectBy(fieldName, value);
        }

        public static List<NorlaVio.BusinessEntities.InjuryBodyPart> FindBy(NorlaVio.BusinessEntities.Constants.InjuryBodyPartFields fieldName, string operatorType, object value)
        {
            // The operator string is passed through untouched, so the data layer's SelectBy
            // decides which values it accepts.
            return NorlaVio.DataAccessLayer.InjuryBodyParts.SelectBy(fieldName, operatorType, value);
        }

        public static List<NorlaVio.BusinessEntities.InjuryBodyPart> FindBy(NorlaVio.BusinessEntities.Constants.InjuryBodyPartFields fieldName1, string operatorType1, object value1, NorlaVio.BusinessEntities.Constants.InjuryBodyPartFields fieldName2, string operatorType2, object value2)
        {
            // Both field, operator and value groups go to one SelectBy call, and that call decides
            // how the two tests are combined.
            return NorlaVio.DataAccessLayer.InjuryBodyParts.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
        }

        public static List<NorlaVio.BusinessEntities.InjuryBodyPart> FindBy(NorlaVio.BusinessEntities.Constants.InjuryBodyPartFields fieldName, object value, NorlaVio.BusinessEntities.Constants.InjuryBodyPartFields sortField)
        {
            return NorlaVio.DataAccessLayer.InjuryBodyParts.SelectBy(fieldName, value, sortField);
        }

        public static List<NorlaVio.BusinessEntities.InjuryBodyPart> FindBy(NorlaVio.BusinessEntities.Constants.InjuryBodyPartFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.InjuryBodyPartFields sortField)
        {
            return NorlaVio.DataAccessLayer.InjuryBodyParts.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Updates the row when its ID exists, otherwise inserts it; an insert sets the new ID.
        /// </summary>
        public static bool Save(ref NorlaVio.BusinessEntities.InjuryBodyPart injurybodypart)
        {
            // The existence check is a full SelectById call, so each save does one read before it
            // writes.
            if (NorlaVio.DataAccessLayer.InjuryBodyParts.SelectById(injurybodypart.ID) != null)
            {
                return NorlaVio.DataAccessLayer.InjuryBodyParts.Update(injurybodypart);
            }
            // Only the insert branch passes the entity by ref; the update branch leaves the
            // caller's reference as it was.
            return NorlaVio.DataAccessLayer.InjuryBodyParts.Insert(ref injurybodypart);
        }

        public static bool Delete(NorlaVio.BusinessEntities.InjuryBodyPart injurybodypart)
        {
            // The data layer's bool is returned as is, and no lookup runs first as it does in
            // Save.
            return NorlaVio.DataAccessLayer.InjuryBodyParts.Delete(injurybodypart);
        }
    }
}
