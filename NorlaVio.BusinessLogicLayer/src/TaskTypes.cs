using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Static pass-through over the task type data access class.
    /// </summary>
    public class TaskTypes
    {
        /// <summary>
        /// Find all tasktypes
        /// </summary>
        /// <returns>TaskTypeList of tasktype</returns>
        public static List<TaskType> Find()
        {
            // Returns all task types unfiltered.
            return NorlaVio.DataAccessLayer.TaskTypes.SelectAll();
        }

        /// <summary>
        /// Find a tasktype by ID
        /// </summary>
        /// <param name="ID">The ID of the tasktype</param>
        /// <returns>a tasktype entity</returns>
        public static TaskType FindByID(int ID)
        {
            // Lookup by key; not-found handling comes from the data layer.
            return NorlaVio.DataAccessLayer.TaskTypes.SelectById(ID);
        }

        /// <summary>
        /// Find a tasktype using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the tasktype table</param>
        /// <param name="value">The value to look through the tasktype for</param>
        /// <returns>a list of tasktype matching the field name and value</returns>
        public static List<TaskType> FindBy(NorlaVio.BusinessEntities.Constants.TaskTypeFields fieldName, Object value)
        {
            // The field must be a TaskTypeFields member; the value is untyped.
            return NorlaVio.DataAccessLayer.TaskTypes.SelectBy(fieldName, value);
        }

        /// <summary>
        /// Find a tasktype using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the tasktype table</param>
        /// <param name="operatorType">The SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value">The value to look through the tasktype for</param>
        /// <returns>a list of tasktype matching the field name and value</returns>
        public static List<TaskType> FindBy(NorlaVio.BusinessEntities.Constants.TaskTypeFields fieldName, string operatorType, Object value)
        {
            // operatorType is forwarded verbatim.
            return NorlaVio.DataAccessLayer.TaskTypes.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Find a tasktype using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the tasktype table</param>
        /// <param name="value">The value to look through the tasktype for</param>
        /// <param name="sortField">The field by which to sort the data</param>
        /// <returns>a list of tasktype matching the field name and value</returns>
        public static List<TaskType> FindBy(NorlaVio.BusinessEntities.Constants.TaskTypeFields fieldName, Object value, NorlaVio.BusinessEntities.Constants.TaskTypeFields sortField)
        {
            // Filter and sort share the same enum.
            return NorlaVio.DataAccessLayer.TaskTypes.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Find a tasktype using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the tasktype table</param>
        /// <param name="operatorType">The SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value">The value to look through the tasktype for</param>
        /// <param name="sortField">The field by which to sort the data</param>
        /// <returns>a list of tasktype matching the field name and value</returns>
        public static List<TaskType> FindBy(NorlaVio.BusinessEntities.Constants.TaskTypeFields fieldName, string operatorType, Object value, NorlaVio.BusinessEntities.Constants.TaskTypeFields sortField)
        {
            // Operator and sort are forwarded unchanged.
            return NorlaVio.DataAccessLayer.TaskTypes.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Save a tasktype entity to the database
        /// </summary>
        /// <param name="tasktype">a tasktype entity</param>
        /// <returns>a boolen value</returns>
        public static bool Save(ref TaskType tasktype)
        {
            // Carries the result of the chosen write.
            bool isInserted = false;
            // An ID with no row routes to insert; otherwise update.
            if (NorlaVio.DataAccessLayer.TaskTypes.SelectById(tasktype.ID) != null)
            {
                isInserted = NorlaVio.DataAccessLayer.TaskTypes.Update(tasktype);
            }
            else
            {
                // Passed by ref so Insert can hand a changed entity back to the caller.
                isInserted = NorlaVio.DataAccessLayer.TaskTypes.Insert(ref tasktype);
            }
            return isInserted;
        }

        /// <summary>
        /// Delete a tasktype entity in the database
        /// </summary>
        /// <param name="tasktype">a tasktype entity</param>
        /// <returns>a boolen value</returns>
        public static bool Delete(TaskType tasktype)
        {
            // Forwarded directly to the data layer.
            return NorlaVio.DataAccessLayer.TaskTypes.Delete(tasktype);
        }
    }
}
