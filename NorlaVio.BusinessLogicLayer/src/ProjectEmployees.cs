using System.Collections.Generic;
using System.Linq;
using BrideRa.BusinessTier.BusinessLogicLayer;
using BrideRa.BusinessTier.BusinessEntities;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business Logic for ProjectEmployee.
    /// </summary>
    public class ProjectEmployees
    {
        #region Find Methods

        /// <summary>
        /// This method returns all ProjectEmployees.
        /// </summary>
        /// <returns>Returns ProjectEmployee collection.</returns>
        public static List<ProjectEmployee> Find()
        {
            // Every lookup here goes straight to the data access class of the same name; this
            // layer adds no filtering, caching or checks of its own.
            return NorlaVio.DataAccessLayer.ProjectEmployees.SelectAll();
        }

        /// <summary>
        /// This method returns a ProjectEmployee object for specified value .
        /// </summary>
        /// <param name="ID">Specify Primary Key value for searching ProjectEmployee.</param>
        /// <returns>Returns ProjectEmployee object.</returns>
        public static ProjectEmployee FindByID(int ID)
        {
            // Whatever the data access layer gives back for an unknown ID is passed on unchanged;
            // Save relies on that result being null for an ID with no row.
            return NorlaVio.DataAccessLayer.ProjectEmployees.SelectById(ID);
        }

        /// <summary>
        /// This method returns a collection of ProjectEmployee objects for specified value .
        /// </summary>
        /// <param name="fieldName">Specify ProjectEmployeeField to use when searching for ProjectEmployees.</param>
        /// <param name="value">Specify value to be used in search.</param>
        /// <returns>Returns ProjectEmployee collection.</returns>
        public static List<ProjectEmployee> FindBy(Constants.ProjectEmployeeFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.ProjectEmployees.SelectBy(fieldName, value);
        }

        /// <summary>
        /// This method returns a collection of ProjectEmployee objects for specified value and comparison type.
        /// </summary>
        /// <param name="fieldName">Specify ProjectEmployeeField to use when searching for ProjectEmployees.</param>
        /// <param name="operatorType">Specify a comparison operator to use in the search, for example: "=", ">", or "in".</param>
        /// <param name="value">Specify value to be used in search.</param>
        /// <returns>Returns ProjectEmployee collection.</returns>
        public static List<ProjectEmployee> FindBy(Constants.ProjectEmployeeFields fieldName, string operatorType, object value)
        {
            // The operator string is passed through unchecked, so it must be one the data access
            // layer accepts, such as "=", ">" or "in".
            return NorlaVio.DataAccessLayer.ProjectEmployees.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// This method returns a collection of ProjectEmployee objects for specified two search criteria.
        /// </summary>
        public static List<ProjectEmployee> FindBy(Constants.ProjectEmployeeFields fieldName, string operatorType, object value, Constants.ProjectEmployeeFields fieldName2, string operatorType2, object value2)
        {
            // Both conditions are passed to the data access layer with no join word, so how they
            // are combined is decided there.
            return NorlaVio.DataAccessLayer.ProjectEmployees.SelectBy(fieldName, operatorType, value, fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// This method returns a collection of ProjectEmployee objects for specified value and column name sorts it by specified sort field.
        /// </summary>
        /// <param name="fieldName">Specify ProjectEmployeeField to user when searching for ProjectEmployees.</param>
        /// <param name="value">Specify value to be used in search.</param>
        /// <param name="sortField">Specify sort field.<param>
        /// <returns>Returns ProjectEmployee collection.</returns>
        public static List<ProjectEmployee> FindBy(Constants.ProjectEmployeeFields fieldName, object value, Constants.ProjectEmployeeFields sortField)
        {
            return NorlaVio.DataAccessLayer.ProjectEmployees.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// This method returns a collection of ProjectEmployee objects for specified value and comparison field and sorts by sort field.
        /// </summary>
        public static List<ProjectEmployee> FindBy(Constants.ProjectEmployeeFields fieldName, string operatorType, object value, Constants.ProjectEmployeeFields sortField)
        {
            return NorlaVio.DataAccessLayer.ProjectEmployees.SelectBy(fieldName, operatorType, value, sortField);
        }

        #endregion

        #region Save Method

        /// <summary>
        /// This method updates an existing ProjectEmployee or saves a new ProjectEmployee if this ProjectEmployee doesn't exist in the database.
        /// </summary>
        /// <param name="projectemployee">ProjectEmployee object to save.</param>
        /// <returns>Returns true if ProjectEmployee sucessfully saved.</returns>
        public static bool Save(ref ProjectEmployee projectemployee)
        {
            bool result = false;

            // Save chooses between update and insert by looking the ID up first, so an ID with no
            // row, such as 0, becomes an insert.
            if (NorlaVio.DataAccessLayer.ProjectEmployees.SelectById(projectemployee.ID) != null)
            {
                result = NorlaVio.DataAccessLayer.ProjectEmployees.Update(projectemployee);
            }
            else
            {
                // Insert takes the object by ref so the caller's reference can be replaced with
                // the stored record.
                result = NorlaVio.DataAccessLayer.ProjectEmployees.Insert(ref projectemployee);
            }
            return result;
        }
        #endregion

        #region Delete Methods

        /// <summary>
        /// This method deletes specified ProjectEmployee from database.
        /// </summary>
        /// <param name="projectemployee">ProjectEmployee object to delete.</param>
        /// <returns>Returns true if ProjectEmployee sucessfully deleted.</returns>
        public static bool Delete(ProjectEmployee projectemployee)
        {
            return NorlaVio.DataAccessLayer.ProjectEmployees.Delete(projectemployee);
        }

        #endregion
    }
}
