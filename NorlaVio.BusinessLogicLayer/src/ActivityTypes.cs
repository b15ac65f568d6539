/*
 * Offers static find, save and delete access to activity-type records through
 * DataAccessLayer.ActivityTypes. Find methods pass filter, operator and sort arguments through
 * unchanged. Save updates the record when its ID already has a row and inserts it otherwise, and
 * Delete forwards directly. The class also holds the USER constant.
 */
using System.Collections.Generic;
using System.Linq;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Static methods for inserting, updating, deleting, and
    /// selecting data to and from the ActivityTypes object.
    /// </summary>
    public class ActivityTypes
    {
        /// <summary>
        /// The activity type of a contact made by a user (call, tweet), as CRUDCustomer logs it.
        /// </summary>
        public const int USER = 4;

        #region Find Methods

        public static List<NorlaVio.BusinessEntities.ActivityType> Find()
        {
            // Returns the data layer's list as is, with no filtering or sorting added here.
            return DataAccessLayer.ActivityTypes.SelectAll();
        }

        public static NorlaVio.BusinessEntities.ActivityType FindByID(int ID)
        {
            // Save uses this lookup too and treats a null result as "not stored yet".
            return DataAccessLayer.ActivityTypes.SelectById(ID);
        }

        public static List<NorlaVio.BusinessEntities.ActivityType> FindBy(
            ActivityTypeFields fieldName, object value)
        {
            return DataAccessLayer.ActivityTypes.SelectBy(fieldName, 
                value);
        }

        /// <summary>
        /// operatorType is a string the data layer interprets; nothing here checks it.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.ActivityType> FindBy(ActivityTypeFields fieldName, 
            string operatorType, object value)
        {
            return DataAccessLayer.ActivityTypes.SelectBy(fieldName, 
                operatorType, value);
        }

        public static List<NorlaVio.BusinessEntities.ActivityType> FindBy(ActivityTypeFields fieldName, 
            object value, ActivityTypeFields sortField)
        {
            return DataAccessLayer.ActivityTypes.SelectBy(fieldName, 
                value, sortField);
        }

        /// <summary>
        /// Filters with the given operator, then orders the results by sortField, all inside the
        /// data layer.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.ActivityType> FindBy(ActivityTypeFields fieldName, 
            string operatorType, object value, ActivityTypeFields sortField)
        {
            return DataAccessLayer.ActivityTypes.SelectBy(fieldName, 
                operatorType, value, sortField);
        }
        #endregion

        #region Modify Methods

        public static bool Save(ref NorlaVio.BusinessEntities.ActivityType activitytype)
        {
            bool updated = false;

            // Choosing between update and insert takes an extra lookup by ID before the write.
            if (NorlaVio.DataAccessLayer.ActivityTypes.SelectById(activitytype.ID) != null)
            {
                updated = NorlaVio.DataAccessLayer.ActivityTypes.Update(activitytype);
            }
            else
            {
                // Insert receives the entity by ref, so the reference it leaves replaces the
                // caller's variable through Save's own ref parameter.
                updated = NorlaVio.DataAccessLayer.ActivityTypes.Insert(ref activitytype);
            }

            // The bool reports the update or the insert, whichever one ran.
            return updated;
        }


        public static bool Delete(NorlaVio.BusinessEntities.ActivityType activitytype)
        {
            return NorlaVio.DataAccessLayer.ActivityTypes.Delete(activitytype);
        }
        #endregion
    }
}
