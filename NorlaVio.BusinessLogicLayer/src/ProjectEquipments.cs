using System.Collections.Generic;
using System.Linq;
using BrideRa.BusinessTier.BusinessLogicLayer;
using BrideRa.BusinessTier.BusinessEntities;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business Logic for ProjectEquipment.
    /// </summary>
    public class ProjectEquipments
    {
        #region Find Methods

        /// <summary>
        /// This method returns all ProjectEquipments.
        /// </summary>
        /// <returns>Returns ProjectEquipment collection.</returns>
        public static List<ProjectEquipment> Find()
        {
            // Every lookup here goes straight to the data access class of the same name; this
            // layer adds no filtering, caching or checks of its own.
            return NorlaVio.DataAccessLayer.ProjectEquipments.SelectAll();
        }

        /// <summary>
        /// This method returns a ProjectEquipment object for specified value .
        /// </summary>
        /// <param name="ID">Specify Primary Key value for searching ProjectEquipment.</param>
        /// <returns>Returns ProjectEquipment object.</returns>
        public static ProjectEquipment FindByID(int ID)
        {
            // Whatever the data access layer gives back for an unknown ID is passed on unchanged;
            // Save relies on that result being null for an ID with no row.
            return NorlaVio.DataAccessLayer.ProjectEquipments.SelectById(ID);
        }

        /// <summary>
        /// This method returns a collection of ProjectEquipment objects for specified value .
        /// </summary>
        /// <param name="fieldName">Specify ProjectEquipmentField to use when searching for ProjectEquipments.</param>
        /// <param name="value">Specify value to be used in search.</param>
        /// <returns>Returns ProjectEquipment collection.</returns>
        public static List<ProjectEquipment> FindBy(Constants.ProjectEquipmentFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.ProjectEquipments.SelectBy(fieldName, value);
        }

        /// <summary>
        /// This method returns a collection of ProjectEquipment objects for specified value and comparison type.
        /// </summary>
        /// <param name="fieldName">Specify ProjectEquipmentField to use when searching for ProjectEquipments.</param>
        /// <param name="operatorType">Specify a comparison operator to use in the search, for example: "=", ">", or "in".</param>
        /// <param name="value">Specify value to be used in search.</param>
        /// <returns>Returns ProjectEquipment collection.</returns>
        public static List<ProjectEquipment> FindBy(Constants.ProjectEquipmentFields fieldName, string operatorType, object value)
        {
            // The operator string is passed through unchecked, so it must be one the data access
            // layer accepts, such as "=", ">" or "in".
            return NorlaVio.DataAccessLayer.ProjectEquipments.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// This method returns a collection of ProjectEquipment objects for specified two search criteria.
        /// </summary>
        public static List<ProjectEquipment> FindBy(Constants.ProjectEquipmentFields fieldName, string operatorType, object value, Constants.ProjectEquipmentFields fieldName2, string operatorType2, object value2)
        {
            // Both conditions are passed to the data access layer with no join word, so how they
            // are combined is decided there.
            return NorlaVio.DataAccessLayer.ProjectEquipments.SelectBy(fieldName, operatorType, value, fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// This method returns a collection of ProjectEquipment objects for specified value and column name sorts it by specified sort field.
        /// </summary>
        /// <param name="fieldName">Specify ProjectEquipmentField to user when searching for ProjectEquipments.</param>
        /// <param name="value">Specify value to be used in search.</param>
        /// <param name="sortField">Specify sort field.<param>
        /// <returns>Returns ProjectEquipment collection.</returns>
        public static List<ProjectEquipment> FindBy(Constants.ProjectEquipmentFields fieldName, object value, Constants.ProjectEquipmentFields sortField)
        {
            return NorlaVio.DataAccessLayer.ProjectEquipments.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// This method returns a collection of ProjectEquipment objects for specified value and comparison field and sorts by sort field.
        /// </summary>
        public static List<ProjectEquipment> FindBy(Constants.ProjectEquipmentFields fieldName, string operatorType, object value, Constants.ProjectEquipmentFields sortField)
        {
            return NorlaVio.DataAccessLayer.ProjectEquipments.SelectBy(fieldName, operatorType, value, sortField);
        }

        #endregion

        #region Save Method

        /// <summary>
        /// This method updates an existing ProjectEquipment or saves a new ProjectEquipment if this ProjectEquipment doesn't exist in the database.
        /// </summary>
        /// <param name="projectequipment">ProjectEquipment object to save.</param>
        /// <returns>Returns true if ProjectEquipment sucessfully saved.</returns>
        public static bool Save(ref ProjectEquipment projectequipment)
        {
            bool result = false;

            // Save chooses between update and insert by looking the ID up first, so an ID with no
            // row, such as 0, becomes an insert.
            if (NorlaVio.DataAccessLayer.ProjectEquipments.SelectById(projectequipment.ID) != null)
            {
                result = NorlaVio.DataAccessLayer.ProjectEquipments.Update(projectequipment);
            }
            else
            {
                // Insert takes the object by ref so the caller's reference can be replaced with
                // the stored record.
                result = NorlaVio.DataAccessLayer.ProjectEquipments.Insert(ref projectequipment);
            }
            return result;
        }
        #endregion

        #region Delete Methods

        /// <summary>
        /// This method deletes specified ProjectEquipment from database.
        /// </summary>
        /// <param name="projectequipment">ProjectEquipment object to delete.</param>
        /// <returns>Returns true if ProjectEquipment sucessfully deleted.</returns>
        public static bool Delete(ProjectEquipment projectequipment)
        {
            return NorlaVio.DataAccessLayer.ProjectEquipments.Delete(projectequipment);
        }
        #endregion
    }
}
