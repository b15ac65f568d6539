using System.Collections.Generic;
using System.Linq;
using BrideRa.BusinessTier.BusinessLogicLayer;
using BrideRa.BusinessTier.BusinessEntities;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business Logic for Phone_Pref.
    /// </summary>
    public class Phone_Prefs
    {
        #region Find Methods

        /// <summary>
        /// This method returns all Phone_Prefs.
        /// </summary>
        /// <returns>Returns Phone_Pref collection.</returns>
        public static List<Phone_Pref> Find()
        {
            // Every lookup here goes straight to the data access class of the same name; this
            // layer adds no filtering, caching or checks of its own.
            return NorlaVio.DataAccessLayer.Phone_Prefs.SelectAll();
        }

        /// <summary>
        /// This method returns a Phone_Pref object for specified value .
        /// </summary>
        /// <param name="ID">Specify Primary Key value for searching Phone_Pref.</param>
        /// <returns>Returns Phone_Pref object.</returns>
        public static Phone_Pref FindByID(int ID)
        {
            // Whatever the data access layer gives back for an unknown ID is passed on unchanged;
            // Save relies on that result being null for an ID with no row.
            return NorlaVio.DataAccessLayer.Phone_Prefs.SelectById(ID);
        }

        /// <summary>
        /// This method returns a collection of Phone_Pref objects for specified value .
        /// </summary>
        /// <param name="fieldName">Specify Phone_PrefField to use when searching for Phone_Prefs.</param>
        /// <param name="value">Specify value to be used in search.</param>
        /// <returns>Returns Phone_Pref collection.</returns>
        public static List<Phone_Pref> FindBy(Constants.Phone_PrefFields fieldName, object value)
        {
            // The field is named by the Phone_PrefFields enum rather than a column string, so
            // callers can only search on fields that enum lists.
            return NorlaVio.DataAccessLayer.Phone_Prefs.SelectBy(fieldName, value);
        }

        /// <summary>
        /// This method returns a collection of Phone_Pref objects for specified value and comparison type.
        /// </summary>
        /// <param name="fieldName">Specify Phone_PrefField to use when searching for Phone_Prefs.</param>
        /// <param name="operatorType">Specify a comparison operator to use in the search, for example: "=", ">", or "in".</param>
        /// <param name="value">Specify value to be used in search.</param>
        /// <returns>Returns Phone_Pref collection.</returns>
        public static List<Phone_Pref> FindBy(Constants.Phone_PrefFields fieldName, string operatorType, object value)
        {
            // The operator string is passed through unchecked, so it must be one the data access
            // layer accepts, such as "=", ">" or "in".
            return NorlaVio.DataAccessLayer.Phone_Prefs.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// This method returns a collection of Phone_Pref objects for specified two search criteria.
        /// </summary>
        public static List<Phone_Pref> FindBy(Constants.Phone_PrefFields fieldName1, string operatorType1, object value1, Constants.Phone_PrefFields fieldName2, string operatorType2, object value2)
        {
            return NorlaVio.DataAccessLayer.Phone_Prefs.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// This method returns a collection of Phone_Pref objects for specified two search criteria seperated by specified search operand.
        /// </summary>
        public static List<Phone_Pref> FindBy(Constants.Phone_PrefFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.Phone_PrefFields fieldName2, string operatorType2, object value2)
        {
            // The join operand is passed through unchecked, so it must be a word the data access
            // layer accepts between the two conditions.
            return NorlaVio.DataAccessLayer.Phone_Prefs.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// This method returns a collection of Phone_Pref objects for three search criteria joined by search operands.
        /// </summary>
        public static List<Phone_Pref> FindBy(Constants.Phone_PrefFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.Phone_PrefFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.Phone_PrefFields fieldName3, string operatorType3, object value3)
        {
            return NorlaVio.DataAccessLayer.Phone_Prefs.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
        }

        /// <summary>
        /// This method returns a collection of Phone_Pref objects for specified value and column name sorts it by specified sort field.
        /// </summary>
        /// <param name="fieldName">Specify Phone_PrefField to user when searching for Phone_Prefs.</param>
        /// <param name="value">Specify value to be used in search.</param>
        /// <param name="sortField">Specify sort field.<param>
        /// <returns>Returns Phone_Pref collection.</returns>
        public static List<Phone_Pref> FindBy(Constants.Phone_PrefFields fieldName, object value, Constants.Phone_PrefFields sortField)
        {
            return NorlaVio.DataAccessLayer.Phone_Prefs.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// This method returns a collection of Phone_Pref objects for specified value and comparison field and sorts by sort field.
        /// </summary>
        public static List<Phone_Pref> FindBy(Constants.Phone_PrefFields fieldName, string operatorType, object value, Constants.Phone_PrefFields sortField)
        {
            return NorlaVio.DataAccessLayer.Phone_Prefs.SelectBy(fieldName, operatorType, value, sortField);
        }

        #endregion

        #region Save Method

        /// <summary>
        /// This method updates an existing Phone_Pref or saves a new Phone_Pref if this Phone_Pref doesn't exist in the database.
        /// </summary>
        /// <param name="phone_pref">Phone_Pref object to save.</param>
        /// <returns>Returns true if Phone_Pref sucessfully saved.</returns>
        public static bool Save(ref Phone_Pref phone_pref)
        {
            bool result = false;

            // Save chooses between update and insert by looking the ID up first, so it costs two
            // round trips, and an ID with no row, such as 0, becomes an insert.
            if (NorlaVio.DataAccessLayer.Phone_Prefs.SelectById(phone_pref.ID) != null)
            {
                result = NorlaVio.DataAccessLayer.Phone_Prefs.Update(phone_pref);
            }
            else
            {
                // Insert takes the object by ref so it can hand back the stored record, which is
                // why the caller's reference is passed on rather than a copy.
                result = NorlaVio.DataAccessLayer.Phone_Prefs.Insert(ref phone_pref);
            }
            return result;
        }
        #endregion

        #region Delete Methods

        /// <summary>
        /// This method deletes specified Phone_Pref from database.
        /// </summary>
        /// <param name="phone_pref">Phone_Pref object to delete.</param>
        /// <returns>Returns true if Phone_Pref sucessfully deleted.</returns>
        public static bool Delete(Phone_Pref phone_pref)
        {
            return NorlaVio.DataAccessLayer.Phone_Prefs.Delete(phone_pref);
        }

        /// <summary>
        /// This method deletes all Phone_Prefs from database.
        /// </summary>
        /// <returns>Returns true if all Phone_Prefs are sucessfully deleted.</returns>
        public static bool DeleteAll()
        {
            // This removes every phone preference row, and GetField fails afterwards because
            // record 1 will be gone.
            return NorlaVio.DataAccessLayer.Phone_Prefs.DeleteAll();
        }
        #endregion
        #region GetField
        /// <summary>
        /// Reads one setting from the single preferences record stored with ID 1; a field the
        /// switch does not list comes back as null.
        /// </summary>
        public static object GetField(Constants.Phone_PrefFields fieldName)
        {
            object result = null;
            // Record 1 is taken to be the only preferences row; if it is missing, thisPref is null
            // and every listed case throws a NullReferenceException.
            Phone_Pref thisPref = Phone_Prefs.FindByID(1);
            switch (fieldName)
            {
                case Constants.Phone_PrefFields.ID:
                    result = thisPref.ID;
                    break;
                case Constants.Phone_PrefFields.AutoEmail:
                    result = thisPref.AutoEmail;
                    break;
                case Constants.Phone_PrefFields.EmailToCustomer:
                    result = thisPref.EmailToCustomer;
                    break;
                case Constants.Phone_PrefFields.EmailToReferred:
                    result = thisPref.EmailToReferred;
                    break;
                case Constants.Phone_PrefFields.EnforceQA:
                    result = thisPref.EnforceQA;
                    break;
                case Constants.Phone_PrefFields.NotificationEmails:
                    result = thisPref.NotificationEmails;
                    break;
                default:
                    break;
            }
            return result;
        }
        #endregion GetField
    }
}
