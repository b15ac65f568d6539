using System.Collections.Generic;
using System.Linq;
using BrideRa.BusinessTier.BusinessLogicLayer;
using BrideRa.BusinessTier.BusinessEntities;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business Logic for PreStartIssue.
    /// </summary>
    public class PreStartIssues
    {
        #region Find Methods

        /// <summary>
        /// This method returns all PreStartIssues.
        /// </summary>
        /// <returns>Returns PreStartIssue collection.</returns>
        public static List<PreStartIssue> Find()
        {
            // Every lookup here goes straight to the data access class of the same name; this
            // layer adds no filtering, caching or checks of its own.
            return NorlaVio.DataAccessLayer.PreStartIssues.SelectAll();
        }

        /// <summary>
        /// This method returns a PreStartIssue object for specified value .
        /// </summary>
        /// <param name="ID">Specify Primary Key value for searching PreStartIssue.</param>
        /// <returns>Returns PreStartIssue object.</returns>
        public static PreStartIssue FindByID(int ID)
        {
            // Whatever the data access layer gives back for an unknown ID is passed on unchanged;
            // Save relies on that result being null for an ID with no row.
            return NorlaVio.DataAccessLayer.PreStartIssues.SelectById(ID);
        }

        /// <summary>
        /// This method returns a collection of PreStartIssue objects for specified value .
        /// </summary>
        /// <param name="fieldName">Specify PreStartIssueField to use when searching for PreStartIssues.</param>
        /// <param name="value">Specify value to be used in search.</param>
        /// <returns>Returns PreStartIssue collection.</returns>
        public static List<PreStartIssue> FindBy(Constants.PreStartIssueFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.PreStartIssues.SelectBy(fieldName, value);
        }

        /// <summary>
        /// This method returns a collection of PreStartIssue objects for specified value and comparison type.
        /// </summary>
        /// <param name="fieldName">Specify PreStartIssueField to use when searching for PreStartIssues.</param>
        /// <param name="operatorType">Specify a comparison operator to use in the search, for example: "=", ">", or "in".</param>
        /// <param name="value">Specify value to be used in search.</param>
        /// <returns>Returns PreStartIssue collection.</returns>
        public static List<PreStartIssue> FindBy(Constants.PreStartIssueFields fieldName, string operatorType, object value)
        {
            // The operator string is passed through unchecked, so it must be one the data access
            // layer accepts, such as "=", ">" or "in".
            return NorlaVio.DataAccessLayer.PreStartIssues.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// This method returns a collection of PreStartIssue objects for specified two search criteria.
        /// </summary>
        public static List<PreStartIssue> FindBy(Constants.PreStartIssueFields fieldName1, string operatorType1, object value1, Constants.PreStartIssueFields fieldName2, string operatorType2, object value2)
        {
            return NorlaVio.DataAccessLayer.PreStartIssues.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// This method returns a collection of PreStartIssue objects for specified two search criteria seperated by specified search operand.
        /// </summary>
        public static List<PreStartIssue> FindBy(Constants.PreStartIssueFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.PreStartIssueFields fieldName2, string operatorType2, object value2)
        {
            // The join operand is passed through unchecked, so it must be a word the data access
            // layer accepts between the two conditions.
            return NorlaVio.DataAccessLayer.PreStartIssues.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// This method returns a collection of PreStartIssue objects for three search criteria joined by search operands.
        /// </summary>
        public static List<PreStartIssue> FindBy(Constants.PreStartIssueFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.PreStartIssueFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.PreStartIssueFields fieldName3, string operatorType3, object value3)
        {
            return NorlaVio.DataAccessLayer.PreStartIssues.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
        }

        /// <summary>
        /// This method returns a collection of PreStartIssue objects for specified value and column name sorts it by specified sort field.
        /// </summary>
        /// <param name="fieldName">Specify PreStartIssueField to use when searching for PreStartIssues.</param>
        /// <param name="value">Specify value to be used in search.</param>
        /// <param name="sortField">Specify sort field.<param>
        /// <returns>Returns PreStartIssue collection.</returns>
        public static List<PreStartIssue> FindBy(Constants.PreStartIssueFields fieldName, object value, Constants.PreStartIssueFields sortField)
        {
            return NorlaVio.DataAccessLayer.PreStartIssues.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// This method returns a collection of PreStartIssue objects for specified value and comparison field and sorts by sort field.
        /// </summary>
        public static List<PreStartIssue> FindBy(Constants.PreStartIssueFields fieldName, string operatorType, object value, Constants.PreStartIssueFields sortField)
        {
            return NorlaVio.DataAccessLayer.PreStartIssues.SelectBy(fieldName, operatorType, value, sortField);
        }

        #endregion

        #region Save Method

        /// <summary>
        /// This method updates an existing PreStartIssue or saves a new PreStartIssue if this PreStartIssue doesn't exist in the database.
        /// </summary>
        /// <param name="prestartissue">PreStartIssue object to save.</param>
        /// <returns>Returns true if PreStartIssue sucessfully saved.</returns>
        public static bool Save(ref PreStartIssue prestartissue)
        {
            bool result = false;

            // Save chooses between update and insert by looking the ID up first, so an issue whose
            // ID has been set to 0 is always inserted as a new row.
            if (NorlaVio.DataAccessLayer.PreStartIssues.SelectById(prestartissue.ID) != null)
            {
                result = NorlaVio.DataAccessLayer.PreStartIssues.Update(prestartissue);
            }
            else
            {
                // Insert takes the object by ref so it can hand back the stored record, which
                // CloneIssues relies on when it saves each copy.
                result = NorlaVio.DataAccessLayer.PreStartIssues.Insert(ref prestartissue);
            }
            return result;
        }
        #endregion

        #region Delete Methods

        /// <summary>
        /// This method deletes specified PreStartIssue from database.
        /// </summary>
        /// <param name="prestartissue">PreStartIssue object to delete.</param>
        /// <returns>Returns true if PreStartIssue sucessfully deleted.</returns>
        public static bool Delete(PreStartIssue prestartissue)
        {
            return NorlaVio.DataAccessLayer.PreStartIssues.Delete(prestartissue);
        }

        /// <summary>
        /// This method deletes all PreStartIssues from database.
        /// </summary>
        /// <returns>Returns true if all PreStartIssues are sucessfully deleted.</returns>
        public static bool DeleteAll()
        {
            return NorlaVio.DataAccessLayer.PreStartIssues.DeleteAll();
        }
        #endregion

        #region CloneIssues

        /// <summary>
        /// This method will copy all of the issues to the new assetType.
        /// </summary>
        /// <param name="CopyFrom">Existing assetType Issues.</param>
        /// <param name="CopyTo">The new assetType.</param>
        /// <returns>Returns true if all rows were cloned.</returns>
        public static bool CloneIssues(int CopyFrom, int CopyTo)
        {
            // Loads every issue for the source asset type, and the loop below saves each one again
            // under the target type.
            List<PreStartIssue> theseIssues = FindBy(Constants.PreStartIssueFields.AssetTypeID, CopyFrom);
            foreach (PreStartIssue thisIssue in theseIssues)
            {
                PreStartIssue thissue;
                // This copies only the reference, so the changes below also alter the object held
                // in theseIssues.
                thissue = thisIssue;
                // Setting ID to 0 makes Save find no existing row and insert a new one, which
                // leaves the source issue's row untouched.
                thissue.ID = 0;
                thissue.AssetTypeID = CopyTo;
                // The result of each save is ignored, so one failed insert neither stops the loop
                // nor changes the value returned.
                Save(ref thissue);
            }
            // The return value only tells whether the source had any issues; it is false for an
            // empty source even though nothing failed, and it does not confirm that every row was
            // saved.
            if (theseIssues.Count > 0)
            {
                return true;
            }
            else { return false; }
        }

        #endregion CloneIssues
    }
}
