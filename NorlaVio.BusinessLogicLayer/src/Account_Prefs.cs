/*
 * Wraps account-preference records in static methods that forward to
 * DataAccessLayer.Account_Prefs, including filters of up to three field conditions and a delete of
 * every row. Save picks update or insert from an ID lookup. GetField reads one preference from the
 * row with ID 1 and returns the chosen property boxed as object. Nothing is cached, so every
 * GetField call reads that row from the data layer again.
 */
using System.Collections.Generic;
using System.Linq;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Static methods for inserting, updating, deleting, and
    /// selecting data to and from the Account_Prefs object.
    /// </summary>
    public class Account_Prefs
    {
        #region Find Methods

        public static List<NorlaVio.BusinessEntities.Account_Prefs> Find()
        {
            return DataAccessLayer.Account_Prefs.SelectAll();
        }

        public static NorlaVio.BusinessEntities.Account_Prefs FindByID(int ID)
        {
            // Save and GetField both call this; Save reads a null result as "no row with this ID".
            return DataAccessLayer.Account_Prefs.SelectById(ID);
        }

        public static List<NorlaVio.BusinessEntities.Account_Prefs> FindBy(
            Account_PrefsFields fieldName, object value)
        {
            return DataAccessLayer.Account_Prefs.SelectBy(fieldName, 
                value);
        }

        /// <summary>
        /// operatorType is a string that goes to the data layer unchanged, so that layer decides
        /// which operators are valid.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.Account_Prefs> FindBy(Account_PrefsFields fieldName, 
            string operatorType, object value)
        {
            return DataAccessLayer.Account_Prefs.SelectBy(fieldName, 
                operatorType, value);
        }

        /// <summary>
        /// Two conditions without a join operand; how they combine is left to the matching
        /// data-layer overload.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.Account_Prefs> FindBy(Account_PrefsFields fieldName1, 
            string operatorType1, object value1, Account_PrefsFields fieldName2, 
            string operatorType2, object value2)
        {
            return DataAccessLayer.Account_Prefs.SelectBy(fieldName1, 
                operatorType1, value1, 
                fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// joinOperand sits between the first and second condition and is passed on as a plain
        /// string.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.Account_Prefs> FindBy(Account_PrefsFields fieldName1, 
            string operatorType1, object value1, string joinOperand, 
            Account_PrefsFields fieldName2, 
            string operatorType2, object value2)
        {
            return DataAccessLayer.Account_Prefs.SelectBy(fieldName1, 
                operatorType1, value1, joinOperand, 
                fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// Three conditions: joinOperand1 links the first to the second, and joinOperand2 links the
        /// second to the third, in that order.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.Account_Prefs> FindBy(Account_PrefsFields fieldName1, 
            string operatorType1, object value1, string joinOperand1, 
            Account_PrefsFields fieldName2, 
            string operatorType2, object value2, string joinOperand2, 
            Account_PrefsFields fieldName3, 
            string operatorType3, object value3)
        {
            return DataAccessLayer.Account_Prefs.SelectBy(fieldName1, 
                operatorType1, value1, joinOperand1, 
                fieldName2, operatorType2, value2, joinOperand2, 
                fieldName3, operatorType3, value3);
        }

        /// <summary>
        /// The filter uses no explicit operator; sortField only sets the order of the returned
        /// list.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.Account_Prefs> FindBy(Account_PrefsFields fieldName, 
            object value, Account_PrefsFields sortField)
        {
            return DataAccessLayer.Account_Prefs.SelectBy(fieldName, 
                value, sortField);
        }

        public static List<NorlaVio.BusinessEntities.Account_Prefs> FindBy(Account_PrefsFields fieldName, 
            string operatorType, object value, Account_PrefsFields sortField)
        {
            return DataAccessLayer.Account_Prefs.SelectBy(fieldName, 
                operatorType, value, sortField);
        }
        #endregion

        #region Modify Methods

        public static bool Save(ref NorlaVio.BusinessEntities.Account_Prefs account_prefs)
        {
            bool updated = false;

            // An existing row leads to Update; otherwise Insert runs with the entity by ref, so
            // the caller's variable holds whatever reference Insert leaves.
            if (NorlaVio.DataAccessLayer.Account_Prefs.SelectById(account_prefs.ID) != null)
            {
                updated = NorlaVio.DataAccessLayer.Account_Prefs.Update(account_prefs);
            }
            else
            {
                updated = NorlaVio.DataAccessLayer.Account_Prefs.Insert(ref account_prefs);
            }

            return updated;
        }


        public static bool Delete(NorlaVio.BusinessEntities.Account_Prefs account_prefs)
        {
            return NorlaVio.DataAccessLayer.Account_Prefs.Delete(account_prefs);
        }

        /// <summary>
        /// Removes every row with no filter at all; the bool comes straight from the data layer.
        /// </summary>
        public static bool DeleteAll()
        {
            return NorlaVio.DataAccessLayer.Account_Prefs.DeleteAll();
        }
        #endregion

        #region Custom Methods
        /// <summary>
        /// Returns one property of the row with ID 1 as a boxed object. For example,
        /// Account_PrefsFields.Licenses yields objAccounts.Licenses, which the caller must cast
        /// back to that property's type. Any enum value without a case leaves fieldValue at null,
        /// so a null result can mean an unlisted field or a stored null.
        /// </summary>
        public static object GetField(Account_PrefsFields fieldName)
        {
            object fieldValue = null;
            NorlaVio.BusinessEntities.Account_Prefs objAccounts = null;
            // A row with ID 1 must exist, because every case reads a member of objAccounts without
            // a null check.
            objAccounts = FindByID(1);

            switch (fieldName)
            {
                case Account_PrefsFields.ID:
                    fieldValue = objAccounts.ID;
                    break;
                case Account_PrefsFields.Active:
                    fieldValue = objAccounts.Active;
                    break;
                case Account_PrefsFields.UseArrow:
                    fieldValue = objAccounts.UseArrow;
                    break;
                case Account_PrefsFields.UseMYOB:
                    fieldValue = objAccounts.UseMYOB;
                    break;
                case Account_PrefsFields.UseQuicken:
                    fieldValue = objAccounts.UseQuicken;
                    break;
                case Account_PrefsFields.UseXero:
                    fieldValue = objAccounts.UseXero;
                    break;
                case Account_PrefsFields.FlagExportedAsPaid:
                    fieldValue = objAccounts.FlagExportedAsPaid;
                    break;
                case Account_PrefsFields.Licenses:
                    fieldValue = objAccounts.Licenses;
                    break;
                case Account_PrefsFields.EnforceCreditHold:
                    fieldValue = objAccounts.EnforceCreditHold;
                    break;
            }

            objAccounts = null;

            return fieldValue;
        }
        #endregion
    }
}
