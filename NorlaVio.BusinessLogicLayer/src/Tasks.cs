using System;
using System.Collections.Generic;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Static pass-through over the task data access class.
    /// </summary>
    public class Tasks
    {
        /// <summary>
        /// Find all tasks
        /// </summary>
        /// <returns>TaskList of task</returns>
        public static List<Task> Find()
        {
            // Returns all tasks unfiltered.
            return NorlaVio.DataAccessLayer.Tasks.SelectAll();
        }

        /// <summary>
        /// Find a task by ID
        /// </summary>
        /// <param name="ID">The ID of the task</param>
        /// <returns>a task entity</returns>
        public static Task FindByID(int ID)
        {
            // Lookup by key; not-found handling comes from the data layer.
            return NorlaVio.DataAccessLayer.Tasks.SelectById(ID);
        }

        /// <summary>
        /// Find a task using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the task table</param>
        /// <param name="value">The value to look through the task for</param>
        /// <returns>a list of task matching the field name and value</returns>
        public static List<Task> FindBy(NorlaVio.BusinessEntities.Constants.TaskFields fieldName, Object value)
        {
            // The field must be a TaskFields member; the value is untyped.
            return NorlaVio.DataAccessLayer.Tasks.SelectBy(fieldName, value);
        }

        /// <summary>
        /// Find a task using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the task table</param>
        /// <param name="operatorType">The SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value">The value to look through the task for</param>
        /// <returns>a list of task matching the field name and value</returns>
        public static List<Task> FindBy(NorlaVio.BusinessEntities.Constants.TaskFields fieldName, string operatorType, Object value)
        {
            // operatorType is forwarded verbatim.
            return NorlaVio.DataAccessLayer.Tasks.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Find a task using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the task table</param>
        /// <param name="value">The value to look through the task for</param>
        /// <param name="sortField">The field by which to sort the data</param>
        /// <returns>a list of task matching the field name and value</returns>
        public static List<Task> FindBy(NorlaVio.BusinessEntities.Constants.TaskFields fieldName, Object value, NorlaVio.BusinessEntities.Constants.TaskFields sortField)
        {
            // Filter and sort share the same enum.
            return NorlaVio.DataAccessLayer.Tasks.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Find a task using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the task table</param>
        /// <param name="operatorType">The SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value">The value to look through the task for</param>
        /// <param name="sortField">The field by which to sort the data</param>
        /// <returns>a list of task matching the field name and value</returns>
        public static List<Task> FindBy(NorlaVio.BusinessEntities.Constants.TaskFields fieldName, string operatorType, Object value, NorlaVio.BusinessEntities.Constants.TaskFields sortField)
        {
            // Operator and sort are forwarded unchanged.
            return NorlaVio.DataAccessLayer.Tasks.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Save a task entity to the database
        /// </summary>
        /// <param name="task">a task entity</param>
        /// <returns>a boolen value</returns>
        public static bool Save(ref Task task)
        {
            // Carries the result of the chosen write.
            bool isInserted = false;
            // An ID with no row routes to insert; otherwise update.
            if (NorlaVio.DataAccessLayer.Tasks.SelectById(task.ID) != null)
            {
                isInserted = NorlaVio.DataAccessLayer.Tasks.Update(task);
            }
            else
            {
                // Passed by ref so Insert can hand a changed entity back to the caller.
                isInserted = NorlaVio.DataAccessLayer.Tasks.Insert(ref task);
            }
            return isInserted;
        }

        /// <summary>
        /// Delete a task entity in the database
        /// </summary>
        /// <param name="task">a task entity</param>
        /// <returns>a boolen value</returns>
        public static bool Delete(Task task)
        {
            // Forwarded directly to the data layer.
            return NorlaVio.DataAccessLayer.Tasks.Delete(task);
        }
    }
}
