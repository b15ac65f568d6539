/*
 * Gives static access to approved-part records through DataAccessLayer.ApprovedParts. Find methods
 * accept one to three field conditions, string operators and optional sort fields, and pass them
 * through unchanged. Save checks by ID whether the part is stored and then updates or inserts it.
 * Delete removes a single entity, and DeleteAll removes every row with no filter.
 */
using System.Collections.Generic;
using System.Linq;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Static methods for inserting, updating, deleting, and
    /// selecting data to and from the ApprovedParts object.
    /// </summary>
    public class ApprovedParts
    {
        #region Find Methods

        public static List<NorlaVio.BusinessEntities.ApprovedPart> Find()
        {
            return DataAccessLayer.ApprovedParts.SelectAll();
        }

        public static NorlaVio.BusinessEntities.ApprovedPart FindByID(int ID)
        {
            // Save calls this and reads a null result as "no stored row with this ID".
            return DataAccessLayer.ApprovedParts.SelectById(ID);
        }

        public static List<NorlaVio.BusinessEntities.ApprovedPart> FindBy(
            ApprovedPartFields fieldName, object value)
        {
            return DataAccessLayer.ApprovedParts.SelectBy(fieldName, 
                value);
        }

        public static List<NorlaVio.BusinessEntities.ApprovedPart> FindBy(ApprovedPartFields fieldName, 
            string operatorType, object value)
        {
            // The operator is a string whose accepted values are decided by the data layer.
            return DataAccessLayer.ApprovedParts.SelectBy(fieldName, 
                operatorType, value);
        }

        /// <summary>
        /// Two conditions with no join operand; the data-layer overload decides how they combine.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.ApprovedPart> FindBy(ApprovedPartFields fieldName1, 
            string operatorType1, object value1, ApprovedPartFields fieldName2, 
            string operatorType2, object value2)
        {
            return DataAccessLayer.ApprovedParts.SelectBy(fieldName1, 
                operatorType1, value1, 
                fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// joinOperand, given as a string, sits between the first condition and the second.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.ApprovedPart> FindBy(ApprovedPartFields fieldName1, 
            string operatorType1, object value1, string joinOperand, 
            ApprovedPartFields fieldName2, 
            string operatorType2, object value2)
        {
            return DataAccessLayer.ApprovedParts.SelectBy(fieldName1, 
                operatorType1, value1, joinOperand, 
                fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// Conditions are applied in order: joinOperand1 links conditions one and two, and
        /// joinOperand2 links conditions two and three.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.ApprovedPart> FindBy(ApprovedPartFields fieldName1, 
            string operatorType1, object value1, string joinOperand1, 
            ApprovedPartFields fieldName2, 
            string operatorType2, object value2, string joinOperand2, 
            ApprovedPartFields fieldName3, 
            string operatorType3, object value3)
        {
            return DataAccessLayer.ApprovedParts.SelectBy(fieldName1, 
                operatorType1, value1, joinOperand1, 
                fieldName2, operatorType2, value2, joinOperand2, 
                fieldName3, operatorType3, value3);
        }

        public static List<NorlaVio.BusinessEntities.ApprovedPart> FindBy(ApprovedPartFields fieldName, 
            object value, ApprovedPartFields sortField)
        {
            return DataAccessLayer.ApprovedParts.SelectBy(fieldName, 
                value, sortField);
        }

        /// <summary>
        /// Filters with the given operator, then sorts by sortField, all inside the data layer.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.ApprovedPart> FindBy(ApprovedPartFields fieldName, 
            string operatorType, object value, ApprovedPartFields sortField)
        {
            return DataAccessLayer.ApprovedParts.SelectBy(fieldName, 
                operatorType, value, sortField);
        }
        #endregion

        #region Modify Methods

        public static bool Save(ref NorlaVio.BusinessEntities.ApprovedPart approvedpart)
        {
            bool updated = false;

            // A non-null lookup sends the part to Update, otherwise to Insert, with one data-layer
            // round trip before the write.
            if (NorlaVio.DataAccessLayer.ApprovedParts.SelectById(approvedpart.ID) != null)
            {
                updated = NorlaVio.DataAccessLayer.ApprovedParts.Update(approvedpart);
            }
            else
            {
                // Insert gets the entity by ref, so the reference it leaves flows back to the
                // caller through Save's ref parameter.
                updated = NorlaVio.DataAccessLayer.ApprovedParts.Insert(ref approvedpart);
            }

            return updated;
        }


        public static bool Delete(NorlaVio.BusinessEntities.ApprovedPart approvedpart)
        {
            return NorlaVio.DataAccessLayer.ApprovedParts.Delete(approvedpart);
        }

        /// <summary>
        /// Deletes every row with no condition; the bool comes straight from the data layer.
        /// </summary>
        public static bool DeleteAll()
        {
            return NorlaVio.DataAccessLayer.ApprovedParts.DeleteAll();
        }
        #endregion
    }
}
