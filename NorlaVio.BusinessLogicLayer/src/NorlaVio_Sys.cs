using System;
using System.Collections.Generic;
using System.Reflection;

using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business Logic Layer of NorlaVio_Sy
    /// </summary>
    public class NorlaVio_Sys
    {
        /// <summary>
        /// Select all entries
        /// </summary>
        public static List<NorlaVio_Sy> Find()
        {
            // Returns all rows with no filter.
            return NorlaVio.DataAccessLayer.NorlaVio_Sys.SelectAll();
        }

        /// <summary>
        /// Select by a particular ID
        /// </summary>
        public static NorlaVio_Sy FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.NorlaVio_Sys.SelectById(ID);
        }

        /// <summary>
        /// Select by a particular field's value
        /// </summary>
        public static List<NorlaVio_Sy> FindBy(Constants.NorlaVio_SyFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.NorlaVio_Sys.SelectBy(fieldName, value);
        }

        /// <summary>
        /// Select by particular fields value and its operator type.
        /// </summary>
        public static List<NorlaVio_Sy> FindBy(Constants.NorlaVio_SyFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.NorlaVio_Sys.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Select by a particular field's value and specify the column to sort by
        /// </summary>
        public static List<NorlaVio_Sy> FindBy(Constants.NorlaVio_SyFields fieldName, object value, Constants.NorlaVio_SyFields sortField)
        {
            return NorlaVio.DataAccessLayer.NorlaVio_Sys.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Select by particular fields value and its operator type and specify the column to sort by.
        /// </summary>
        public static List<NorlaVio_Sy> FindBy(Constants.NorlaVio_SyFields fieldName, string operatorType, object value, Constants.NorlaVio_SyFields sortField)
        {
            return NorlaVio.DataAccessLayer.NorlaVio_Sys.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Save a entry by passing its object reference; returns true for successfull save, false otherwise.
        /// </summary>
        public static bool Save(ref NorlaVio_Sy norlavio_sy)
        {
            bool result = false;
            // Existence by ID picks update or insert. UpdateLoginCount below relies on this
            // updating row 1 in place.
            if (NorlaVio.DataAccessLayer.NorlaVio_Sys.SelectById(norlavio_sy.ID) != null)
            {
                result = NorlaVio.DataAccessLayer.NorlaVio_Sys.Update(norlavio_sy);
            }
            else
            {
                // Passed by ref so changes Insert makes to the object reach the caller.
                result = NorlaVio.DataAccessLayer.NorlaVio_Sys.Insert(ref norlavio_sy);
            }
            return result;
        }

        /// <summary>
        /// Delete a entry by passing its object reference; returns true for successfull delete, false otherwise.
        /// </summary>
        public static bool Delete(NorlaVio_Sy norlavio_sy)
        {
            return NorlaVio.DataAccessLayer.NorlaVio_Sys.Delete(norlavio_sy);
        }

        /// <summary>
        /// Bump or drop the login counter value.
        /// </summary>
        /// <param name="up">True to increment, false to decrement</param>
        /// <returns>-1 if license issue, otherwise the new login count</returns>
        public static int UpdateLoginCount(bool up)
        {
            // The login counter lives on row ID 1. If that row is missing, the next line throws
            // NullReferenceException.
            NorlaVio_Sy norlavio_sy = FindByID(1);
            // The count is read, changed and written back without a lock or transaction, so
            // simultaneous logins or logouts can overwrite each other's change.
            int result = norlavio_sy.CurrentLogins;
            //concurrent license limits
            if (up == true)
            {
                result++;
                // A login is refused once the new count would exceed the licensed seats. For
                // example, with Licenses 5 and CurrentLogins 5, the count becomes 6, 6 > 5, so the
                // call returns -1 and leaves the stored count at 5. Convert.ToInt32 turns a null
                // setting into 0, which then refuses every login.
                if (result > Convert.ToInt32(Account_Prefs.GetField(Constants.Account_PrefsFields.Licenses)))
                {
                    // The stored count is left unchanged on refusal, so a refused login never
                    // needs a matching decrement.
                    result = -1;
                }
                else
                {
                    norlavio_sy.CurrentLogins = result;
                    // The bool returned by Save is ignored, so the caller gets the new count even
                    // if the write failed.
                    Save(ref norlavio_sy);
                }
            }
            else
            {
                //subtract login id
                result--;
                // The count is clamped at 0 so an extra logout never stores a negative value. For
                // example, 0 minus 1 gives -1, which is stored as 0.
                if (result < 0) result = 0;
                norlavio_sy.CurrentLogins = result;
                Save(ref norlavio_sy);
            }
            return result;
        }
    }
}
