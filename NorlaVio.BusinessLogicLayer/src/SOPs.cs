/*
 * Lets callers query, save and delete SOP records through static methods that pass their arguments
 * straight to NorlaVio.DataAccessLayer.SOPs and return its result unchanged. Save is the one
 * method that makes a decision of its own: it looks the record up by ID first and then calls
 * either Update or Insert.
 */
using System.Collections.Generic;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
    public class SOPs
    {
        #region Methods (8)

        // Public Methods (8) 

        public static List<SOP> Find()
        {
            return NorlaVio.DataAccessLayer.SOPs.SelectAll();
        }

        public static SOP FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.SOPs.SelectById(ID);
        }

        public static List<SOP> FindBy(Constants.SOPFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.SOPs.SelectBy(fieldName, value);
        }

        /// <summary>
        /// operatorType goes through as given, and this layer does not check it.
        /// </summary>
        public static List<SOP> FindBy(Constants.SOPFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.SOPs.SelectBy(fieldName, operatorType, value);
        }

        public static List<SOP> FindBy(Constants.SOPFields fieldName, object value, Constants.SOPFields sortField)
        {
            return NorlaVio.DataAccessLayer.SOPs.SelectBy(fieldName, value, sortField);
        }

        public static List<SOP> FindBy(Constants.SOPFields fieldName, string operatorType, object value, Constants.SOPFields sortField)
        {
            return NorlaVio.DataAccessLayer.SOPs.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// sop must not be null, because its ID is read before any data call. Example: if ID 12 is
        /// already stored, SelectById returns a record and Update runs. If no record exists,
        /// SelectById yields null and Insert runs. Insert takes the ref, so an object it assigns
        /// reaches the caller's variable.
        /// </summary>
        public static bool Save(ref SOP sop)
        {
            bool retVal = false;
            if (NorlaVio.DataAccessLayer.SOPs.SelectById(sop.ID) != null)
            {
                retVal = NorlaVio.DataAccessLayer.SOPs.Update(sop);
            }
            else
            {
                retVal = NorlaVio.DataAccessLayer.SOPs.Insert(ref sop);
            }
            return retVal;
        }

        public static bool Delete(SOP sop)
        {
            return NorlaVio.DataAccessLayer.SOPs.Delete(sop);
        }

        #endregion Methods
    }
}
