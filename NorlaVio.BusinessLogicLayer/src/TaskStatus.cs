using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// The class is named TaskStatus while the entity type is TaskStatuses; both names are used as
    /// they stand. This file does not import the data access namespace, so each call is fully
    /// qualified.
    /// </summary>
    public class TaskStatus
    {
        /// <summary>
        /// Find all taskstatus
        /// </summary>
        /// <returns>TaskStatuList of taskstatu</returns>
        public static List<TaskStatuses> Find()
        {
            // Returns all task statuses unfiltered.
            return NorlaVio.DataAccessLayer.TaskStatuses.SelectAll();
        }

        /// <summary>
        /// Find a taskstatu by ID
        /// </summary>
        /// <param name="ID">The ID of the taskstatu</param>
        /// <returns>a taskstatu entity</returns>
        public static TaskStatuses FindByID(int ID)
        {
            // Lookup by key; not-found handling comes from the data layer.
            return NorlaVio.DataAccessLayer.TaskStatuses.SelectById(ID);
        }

        /// <summary>
        /// Find a taskstatu using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the taskstatu table</param>
        /// <param name="value">The value to look through the taskstatu for</param>
        /// <returns>a list of taskstatu matching the field name and value</returns>
        public static List<TaskStatuses> FindBy(NorlaVio.BusinessEntities.Constants.TaskStatuFields fieldName, Object value)
        {
            // The field enum is TaskStatuFields, spelled as it stands; the value is untyped.
            return NorlaVio.DataAccessLayer.TaskStatuses.SelectBy(fieldName, value);
        }

        /// <summary>
        /// Find a taskstatu using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the taskstatu table</param>
        /// <param name="operatorType">The SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value">The value to look through the taskstatu for</param>
        /// <returns>a list of taskstatu matching the field name and value</returns>
        public static List<TaskStatuses> FindBy(NorlaVio.BusinessEntities.Constants.TaskStatuFields fieldName, string operatorType, Object value)
        {
            // operatorType is forwarded verbatim.
            return NorlaVio.DataAccessLayer.TaskStatuses.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Find a taskstatu using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the taskstatu table</param>
        /// <param name="value">The value to look through the taskstatu for</param>
        /// <param name="sortField">The field by which to sort the data</param>
        /// <returns>a list of taskstatu matching the field name and value</returns>
        public static List<TaskStatuses> FindBy(NorlaVio.BusinessEntities.Constants.TaskStatuFields fieldName, Object value, NorlaVio.BusinessEntities.Constants.TaskStatuFields sortField)
        {
            // Filter and sort share the same enum.
            return NorlaVio.DataAccessLayer.TaskStatuses.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Find a taskstatu using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the taskstatu table</param>
        /// <param name="operatorType">The SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value">The value to look through the taskstatu for</param>
        /// <param name="sortField">The field by which to sort the data</param>
        /// <returns>a list of taskstatu matching the field name and value</returns>
        public static List<TaskStatuses> FindBy(NorlaVio.BusinessEntities.Constants.TaskStatuFields fieldName, string operatorType, Object value, NorlaVio.BusinessEntities.Constants.TaskStatuFields sortField)
        {
            // Operator and sort are forwarded unchanged.
            return NorlaVio.DataAccessLayer.TaskStatuses.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Save a taskstatu entity to the database
        /// </summary>
        /// <param name="taskstatu">a taskstatu entity</param>
        /// <returns>a boolen value</returns>
        public static bool Save(ref TaskStatuses taskstatu)
        {
            // Carries the result of the chosen write.
            bool isInserted = false;
            // An ID with no row routes to insert; otherwise update.
            if (NorlaVio.DataAccessLayer.TaskStatuses.SelectById(taskstatu.ID) != null)
            {
                isInserted = NorlaVio.DataAccessLayer.TaskStatuses.Update(taskstatu);
            }
            else
            {
                // Passed by ref so Insert can hand a changed entity back to the caller.
                isInserted = NorlaVio.DataAccessLayer.TaskStatuses.Insert(ref taskstatu);
            }
            return isInserted;
        }

        /// <summary>
        /// Delete a taskstatu entity in the database
        /// </summary>
        /// <param name="taskstatu">a taskstatu entity</param>
        /// <returns>a boolen value</returns>
        public static bool Delete(TaskStatuses taskstatu)
        {
            // Forwarded directly to the data layer.
            return NorlaVio.DataAccessLayer.TaskStatuses.Delete(taskstatu);
        }
    }
}
