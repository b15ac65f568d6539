/*
 * Gives static find, save and delete access to activity records through DataAccessLayer.Activitys.
 * It also has UpdateActivity, which builds a fresh activity entry from its arguments and saves it.
 * UpdateActivity goes through the same Save path, so the choice between update and insert depends
 * on the ID the new object starts with.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Static methods for inserting, updating, deleting, and
    /// selecting data to and from the Activities object.
    /// </summary>
    public class Activitys
    {
        #region Find Methods

        public static List<NorlaVio.BusinessEntities.Activity> Find()
        {
            return DataAccessLayer.Activitys.SelectAll();
        }

        public static NorlaVio.BusinessEntities.Activity FindByID(int ID)
        {
            // Save relies on this returning null for an ID with no row.
            return DataAccessLayer.Activitys.SelectById(ID);
        }

        public static List<NorlaVio.BusinessEntities.Activity> FindBy(
            ActivityFields fieldName, object value)
        {
            return DataAccessLayer.Activitys.SelectBy(fieldName, 
                value);
        }

        public static List<NorlaVio.BusinessEntities.Activity> FindBy(ActivityFields fieldName, 
            string operatorType, object value)
        {
            // The operator is a string handed to the data layer unchanged.
            return DataAccessLayer.Activitys.SelectBy(fieldName, 
                operatorType, value);
        }

        public static List<NorlaVio.BusinessEntities.Activity> FindBy(ActivityFields fieldName, 
            object value, ActivityFields sortField)
        {
            return DataAccessLayer.Activitys.SelectBy(fieldName, 
                value, sortField);
        }

        public static List<NorlaVio.BusinessEntities.Activity> FindBy(ActivityFields fieldName, 
            string operatorType, object value, ActivityFields sortField)
        {
            return DataAccessLayer.Activitys.SelectBy(fieldName, 
                operatorType, value, sortField);
        }
        #endregion

        #region Modify Methods
        public static bool Save(ref NorlaVio.BusinessEntities.Activity activity)
        {
            bool updated = false;

            // A stored row means the record is updated; a null lookup means it is inserted. These
            // are two separate data-layer calls.
            if (NorlaVio.DataAccessLayer.Activitys.SelectById(activity.ID) != null)
            {
                updated = NorlaVio.DataAccessLayer.Activitys.Update(activity);
            }
            else
            {
                // Passed by ref, so the caller's variable ends up with whatever reference Insert
                // leaves.
                updated = NorlaVio.DataAccessLayer.Activitys.Insert(ref activity);
            }

            return updated;
        }


        public static bool Delete(NorlaVio.BusinessEntities.Activity activity)
        {
            return NorlaVio.DataAccessLayer.Activitys.Delete(activity);
        }
        #endregion

        #region Custom Methods

        /// <summary>
        /// Builds a new Activity from the arguments instead of loading an existing one. The
        /// employee argument goes into ActivityUser and the activity text into Details. The method
        /// returns nothing, so it gives callers no success flag.
        /// </summary>
        public static void UpdateActivity(int activityType, int employee, string activity, int customerID, int equipID, int jobID)
        {
            NorlaVio.BusinessEntities.Activity objToSave = new NorlaVio.BusinessEntities.Activity();
            // Stamped with the local machine time when this method runs, not a time supplied by
            // the caller.
            objToSave.ActivityDate = System.DateTime.Now;
            objToSave.ActivityType = activityType;
            objToSave.ActivityUser = employee;
            objToSave.Details = activity;
            objToSave.CustomerID = customerID;
            objToSave.EquipID = equipID;
            objToSave.JobID = jobID;

            // The new object keeps whatever ID the Activity constructor gives it, so this becomes
            // an insert unless a row already has that ID. The bool from Save is discarded.
            Save(ref objToSave);
        }
        #endregion
    }
}
