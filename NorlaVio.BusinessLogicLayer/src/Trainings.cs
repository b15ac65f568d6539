/*
 * Gives callers static access to training records by forwarding each find, save and delete call to
 * DataAccessLayer.Trainings. Lookups pass their field, operator, value and sort arguments through
 * unchanged, so filtering and ordering happen below this class. Save is the one method with logic:
 * it queries by ID and sends the entity to Update when a row exists or to Insert when none does.
 */
using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using BrideRa.BusinessTier.BusinessLogicLayer;
namespace NorlaVio.BusinessLogicLayer
{
    public class Trainings
    {
        // ---------------------------------------------
        // Get a list of all Training objects
        // ---------------------------------------------
        public static List<Training> Find()
        {
            return DataAccessLayer.Trainings.SelectAll();
        }


        // ---------------------------------------------
        // Select a specific Training by ID
        // ---------------------------------------------

        public static Training FindByID(Int32 ID)
        {
            return DataAccessLayer.Trainings.SelectById(ID);
        }


        // ---------------------------------------------
        // Get a list of Trainings by a field name and value
        // ---------------------------------------------

        public static List<Training> FindBy(Constants.TrainingFields fieldName, Object value)
        {
            return DataAccessLayer.Trainings.SelectBy(fieldName, value);
        }

        /// <summary>
        /// The operator string is forwarded as given, with no check at this layer.
        /// </summary>
        public static List<Training> FindBy(Constants.TrainingFields fieldName, String operatorType, Object value)
        {
            return DataAccessLayer.Trainings.SelectBy(fieldName, operatorType, value);
        }

        // ---------------------------------------------
        // Get a list of Trainings by a field name and value
        // and sorted by another field
        // ---------------------------------------------

        public static List<Training> FindBy(Constants.TrainingFields fieldName, Object value,
                                            Constants.TrainingFields sortField)
        {
            return DataAccessLayer.Trainings.SelectBy(fieldName, value, sortField);
        }

        public static List<Training> FindBy(Constants.TrainingFields fieldName, string operatorType, Object value,
                                            Constants.TrainingFields sortField)
        {
            return DataAccessLayer.Trainings.SelectBy(fieldName, operatorType, value, sortField);
        }

        // ---------------------------------------------
        // Insert or Update a Training
        // ---------------------------------------------

        public static bool Save(ref Training training)
        {
            // Determine if we will be updating or inserting
            bool retVal = false;
            // A match on ID alone selects the update path. A null result, as for an ID not yet
            // stored, selects insert.
            Training existingTraining = DataAccessLayer.Trainings.SelectById(training.ID);

            if (existingTraining != null)
            {
                retVal = DataAccessLayer.Trainings.Update(training);
            }
            else
            {
                // Insert receives the entity by ref, so any reference it assigns reaches the
                // caller through Save's ref parameter.
                retVal = DataAccessLayer.Trainings.Insert(ref training);
            }

            return retVal;
        }


        // ---------------------------------------------
        // Delete a Training
        // ---------------------------------------------

        public static bool Delete(Training training)
        {
            // Returns the data layer's result directly; no existence check is made first.
            return DataAccessLayer.Trainings.Delete(training);
        }
    }
}
