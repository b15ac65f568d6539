using System.Collections.Generic;
using System.Linq;
using BrideRa.BusinessTier.BusinessLogicLayer;
using BrideRa.BusinessTier.BusinessEntities;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business Logic for ProjectChargeRate.
    /// </summary>
    public class ProjectChargeRates
    {
        #region Find Methods

        /// <summary>
        /// This method returns all ProjectChargeRates.
        /// </summary>
        /// <returns>Returns ProjectChargeRate collection.</returns>
        public static List<ProjectChargeRate> Find()
        {
            // Every lookup here goes straight to the data access class of the same name; this
            // layer adds no filtering, caching or checks of its own.
            return NorlaVio.DataAccessLayer.ProjectChargeRates.SelectAll();
        }

        /// <summary>
        /// This method returns a ProjectChargeRate object for specified value .
        /// </summary>
        /// <param name="ID">Specify Primary Key value for searching ProjectChargeRate.</param>
        /// <returns>Returns ProjectChargeRate object.</returns>
        public static ProjectChargeRate FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.ProjectChargeRates.SelectById(ID);
        }

        /// <summary>
        /// This method returns a ProjectChargeRate object for the rateName .
        /// </summary>
        /// <param name="rateName">Specify rateName to search for ProjectChargeRate.</param>
        /// <returns>Returns ProjectChargeRate object.</returns>
        public static ProjectChargeRate FindByRateName(string rateName)
        {
            // The search returns a single record, so what happens when several rates share a name
            // is decided by the data access layer.
            return NorlaVio.DataAccessLayer.ProjectChargeRates.SelectByRateName(rateName);
        }
        
        /// <summary>
        /// This method returns a collection of ProjectChargeRate objects for specified value .
        /// </summary>
        /// <param name="fieldName">Specify ProjectChargeRateField to use when searching for ProjectChargeRates.</param>
        /// <param name="value">Specify value to be used in search.</param>
        /// <returns>Returns ProjectChargeRate collection.</returns>
        public static List<ProjectChargeRate> FindBy(Constants.ProjectChargeRateFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.ProjectChargeRates.SelectBy(fieldName, value);
        }

        /// <summary>
        /// This method returns a collection of ProjectChargeRate objects for specified value and comparison type.
        /// </summary>
        /// <param name="fieldName">Specify ProjectChargeRateField to use when searching for ProjectChargeRates.</param>
        /// <param name="operatorType">Specify a comparison operator to use in the search, for example: "=", ">", or "in".</param>
        /// <param name="value">Specify value to be used in search.</param>
        /// <returns>Returns ProjectChargeRate collection.</returns>
        public static List<ProjectChargeRate> FindBy(Constants.ProjectChargeRateFields fieldName, string operatorType, object value)
        {
            // The operator string is passed through unchecked, so it must be one the data access
            // layer accepts, such as "=", ">" or "in".
            return NorlaVio.DataAccessLayer.ProjectChargeRates.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// This method returns a collection of ProjectChargeRate objects for specified two search criteria.
        /// </summary>
        public static List<ProjectChargeRate> FindBy(Constants.ProjectChargeRateFields fieldName1, string operatorType1, object value1, Constants.ProjectChargeRateFields fieldName2, string operatorType2, object value2)
        {
            return NorlaVio.DataAccessLayer.ProjectChargeRates.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// This method returns a collection of ProjectChargeRate objects for specified two search criteria seperated by specified search operand.
        /// </summary>
        public static List<ProjectChargeRate> FindBy(Constants.ProjectChargeRateFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.ProjectChargeRateFields fieldName2, string operatorType2, object value2)
        {
            // The join operand is passed through unchecked, so it must be a word the data access
            // layer accepts between the two conditions.
            return NorlaVio.DataAccessLayer.ProjectChargeRates.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// This method returns a collection of ProjectChargeRate objects for three search criteria joined by search operands.
        /// </summary>
        public static List<ProjectChargeRate> FindBy(Constants.ProjectChargeRateFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.ProjectChargeRateFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.ProjectChargeRateFields fieldName3, string operatorType3, object value3)
        {
            return NorlaVio.DataAccessLayer.ProjectChargeRates.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
        }

        /// <summary>
        /// This method returns a collection of ProjectChargeRate objects for specified value and column name sorts it by specified sort field.
        /// </summary>
        /// <param name="fieldName">Specify ProjectChargeRateField to user when searching for ProjectChargeRates.</param>
        /// <param name="value">Specify value to be used in search.</param>
        /// <param name="sortField">Specify sort field.<param>
        /// <returns>Returns ProjectChargeRate collection.</returns>
        public static List<ProjectChargeRate> FindBy(Constants.ProjectChargeRateFields fieldName, object value, Constants.ProjectChargeRateFields sortField)
        {
            return NorlaVio.DataAccessLayer.ProjectChargeRates.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// This method returns a collection of ProjectChargeRate objects for specified value and comparison field and sorts by sort field.
        /// </summary>
        public static List<ProjectChargeRate> FindBy(Constants.ProjectChargeRateFields fieldName, string operatorType, object value, Constants.ProjectChargeRateFields sortField)
        {
            return NorlaVio.DataAccessLayer.ProjectChargeRates.SelectBy(fieldName, operatorType, value, sortField);
        }

        #endregion

        #region Save Method

        /// <summary>
        /// This method updates an existing ProjectChargeRate or saves a new ProjectChargeRate if this ProjectChargeRate doesn't exist in the database.
        /// </summary>
        /// <param name="projectchargerate">ProjectChargeRate object to save.</param>
        /// <returns>Returns true if ProjectChargeRate sucessfully saved.</returns>
        public static bool Save(ref ProjectChargeRate projectchargerate)
        {
            bool result = false;

            // Save chooses between update and insert by looking the ID up first, so a rate whose
            // ID has been set to 0 is inserted as a new row.
            if (NorlaVio.DataAccessLayer.ProjectChargeRates.SelectById(projectchargerate.ID) != null)
            {
                result = NorlaVio.DataAccessLayer.ProjectChargeRates.Update(projectchargerate);
            }
            else
            {
                // Insert takes the object by ref so it can hand back the stored record, which
                // CopyChargeRates relies on when it saves each copy.
                result = NorlaVio.DataAccessLayer.ProjectChargeRates.Insert(ref projectchargerate);
            }
            return result;
        }
        #endregion

        #region Delete Methods

        /// <summary>
        /// This method deletes specified ProjectChargeRate from database.
        /// </summary>
        /// <param name="projectchargerate">ProjectChargeRate object to delete.</param>
        /// <returns>Returns true if ProjectChargeRate sucessfully deleted.</returns>
        public static bool Delete(ProjectChargeRate projectchargerate)
        {
            return NorlaVio.DataAccessLayer.ProjectChargeRates.Delete(projectchargerate);
        }

        #endregion

        #region CopyChargeRates

        /// <summary>
        /// This method will copy all of the project charge rates to the new project.
        /// </summary>
        /// <param name="CopyFrom">Existing Project ID.</param>
        /// <param name="CopyTo">The new project ID.</param>
        /// <returns>Returns true if all rows were cloned.</returns>
        public static bool CopyChargeRates(int CopyFrom, int CopyTo)
        {
            // Loads every rate for the source project, and the loop below saves each one again
            // under the target project.
            List<ProjectChargeRate> theseRates = FindBy(Constants.ProjectChargeRateFields.ProjectID, CopyFrom);
            foreach (ProjectChargeRate thisRate in theseRates)
            {
                ProjectChargeRate thisrate;
                // This copies only the reference, so the changes below also alter the object held
                // in theseRates.
                thisrate = thisRate;
                // Setting ID to 0 makes Save find no existing row and insert a new one, which
                // leaves the source rate's row untouched.
                thisrate.ID = 0;
                thisrate.ProjectID = CopyTo;
                // The result of each save is ignored, so one failed insert neither stops the loop
                // nor changes the value returned.
                ProjectChargeRates.Save(ref thisrate);
            }
            // The return value only tells whether the source project had any rates; it is false
            // for an empty source and does not confirm that every row was saved.
            if (theseRates.Count > 0)
            {
                return true;
            }
            else { return false; }
        }
        #endregion CopyChargeRates
    }
}
