using System.Collections.Generic;

using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business Logic Layer of WebJob_Prefs
    /// </summary>
    public class WebJob_Prefs
    {
        /// <summary>
        /// Select all entries
        /// </summary>
        public static List<NorlaVio.BusinessEntities.WebJob_Prefs> Find()
        {
            // Returns every preferences row with no filter.
            return NorlaVio.DataAccessLayer.WebJob_Prefs.SelectAll();
        }

        /// <summary>
        /// Select by a particular ID
        /// </summary>
        public static NorlaVio.BusinessEntities.WebJob_Prefs FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.WebJob_Prefs.SelectById(ID);
        }

        /// <summary>
        /// Select by a particular field's value
        /// </summary>
        public static List<NorlaVio.BusinessEntities.WebJob_Prefs> FindBy(Constants.WebJob_PrefsFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.WebJob_Prefs.SelectBy(fieldName, value);
        }

        /// <summary>
        /// Select by particular fields value and its operator type.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.WebJob_Prefs> FindBy(Constants.WebJob_PrefsFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.WebJob_Prefs.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Select by a set of fields name and its value
        /// </summary>
        public static List<NorlaVio.BusinessEntities.WebJob_Prefs> FindBy(Constants.WebJob_PrefsFields fieldName1, string operatorType1, object value1, Constants.WebJob_PrefsFields fieldName2, string operatorType2, object value2)
        {
            // Two conditions are combined by the data layer without a caller-chosen join; the
            // overloads below take joinOperand for that.
            return NorlaVio.DataAccessLayer.WebJob_Prefs.SelectBy(fieldName1, operatorType1, value1,
                fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// Select by a set of fields name and its value
        /// </summary>
        public static List<NorlaVio.BusinessEntities.WebJob_Prefs> FindBy(Constants.WebJob_PrefsFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.WebJob_PrefsFields fieldName2, string operatorType2, object value2)
        {
            // joinOperand is passed through as given and decides how the two conditions combine,
            // so it must be a form the data layer accepts.
            return NorlaVio.DataAccessLayer.WebJob_Prefs.SelectBy(fieldName1, operatorType1, value1,
                joinOperand, fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// Select by a set of fields name and its value
        /// </summary>
        public static List<NorlaVio.BusinessEntities.WebJob_Prefs> FindBy(Constants.WebJob_PrefsFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.WebJob_PrefsFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.WebJob_PrefsFields fieldName3, string operatorType3, object value3)
        {
            // Three conditions: joinOperand1 links the first two and joinOperand2 links the third.
            // All operator and join strings go to the data layer unchanged.
            return NorlaVio.DataAccessLayer.WebJob_Prefs.SelectBy(fieldName1, operatorType1, value1,
                joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
        }

        /// <summary>
        /// Select by a particular field's value and specify the column to sort by
        /// </summary>
        public static List<NorlaVio.BusinessEntities.WebJob_Prefs> FindBy(Constants.WebJob_PrefsFields fieldName, object value, Constants.WebJob_PrefsFields sortField)
        {
            return NorlaVio.DataAccessLayer.WebJob_Prefs.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Select by particular fields value and its operator type and specify the column to sort by.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.WebJob_Prefs> FindBy(Constants.WebJob_PrefsFields fieldName, string operatorType, object value, Constants.WebJob_PrefsFields sortField)
        {
            return NorlaVio.DataAccessLayer.WebJob_Prefs.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Save a entry by passing its object reference; returns true for successfull save, false otherwise.
        /// </summary>
        public static bool Save(ref NorlaVio.BusinessEntities.WebJob_Prefs webjob_prefs)
        {
            bool result = false;
            // The ID decides update versus insert. The read and the write are separate calls, so
            // they are not atomic.
            if (NorlaVio.DataAccessLayer.WebJob_Prefs.SelectById(webjob_prefs.ID) != null)
            {
                result = NorlaVio.DataAccessLayer.WebJob_Prefs.Update(webjob_prefs);
            }
            else
            {
                // Passed by ref so that an object returned by Insert reaches the caller.
                result = NorlaVio.DataAccessLayer.WebJob_Prefs.Insert(ref webjob_prefs);
            }
            return result;
        }

        /// <summary>
        /// Delete a entry by passing its object reference; returns true for successfull delete, false otherwise.
        /// </summary>
        public static bool Delete(NorlaVio.BusinessEntities.WebJob_Prefs webjob_prefs)
        {
            return NorlaVio.DataAccessLayer.WebJob_Prefs.Delete(webjob_prefs);
        }

        /// <summary>
        /// Delete all entries
        /// </summary>
        public static bool DeleteAll()
        {
            // Removes every preferences row. GetField below reads row 1, so calling it after this,
            // before a new row 1 is saved, throws.
            return NorlaVio.DataAccessLayer.WebJob_Prefs.DeleteAll();
        }

        /// <summary>
        /// Returns one preference from row ID 1, boxed as object. Every call reads that row again,
        /// and a field not handled below gives null.
        /// </summary>
        public static object GetField(Constants.WebJob_PrefsFields fieldName)
        {
            object result = null;
            // A missing row 1 makes this null, and the switch then throws NullReferenceException
            // for any handled field.
            NorlaVio.BusinessEntities.WebJob_Prefs webjob_prefs = WebJob_Prefs.FindByID(1);
            switch (fieldName)
            {
                case Constants.WebJob_PrefsFields.ID:
                    result = webjob_prefs.ID;
                    break;
                case Constants.WebJob_PrefsFields.DisplayQuote:
                    result = webjob_prefs.DisplayQuote;
                    break;
                case Constants.WebJob_PrefsFields.DisplayOrderNum:
                    result = webjob_prefs.DisplayOrderNum;
                    break;
                case Constants.WebJob_PrefsFields.DisplayAsset:
                    result = webjob_prefs.DisplayAsset;
                    break;
                case Constants.WebJob_PrefsFields.EnforceJobQA:
                    result = webjob_prefs.EnforceJobQA;
                    break;
                case Constants.WebJob_PrefsFields.EnforceCustomerQA:
                    result = webjob_prefs.EnforceCustomerQA;
                    break;
                case Constants.WebJob_PrefsFields.EnforceAssetQA:
                    result = webjob_prefs.EnforceAssetQA;
                    break;
                case Constants.WebJob_PrefsFields.DisplayParent:
                    result = webjob_prefs.DisplayParent;
                    break;
                case Constants.WebJob_PrefsFields.JobHistoryDepth:
                    result = webjob_prefs.JobHistoryDepth;
                    break;
                case Constants.WebJob_PrefsFields.GetGPS:
                    result = webjob_prefs.GetGPS;
                    break;
                case Constants.WebJob_PrefsFields.GetSignature:
                    result = webjob_prefs.GetSignature;
                    break;
                case Constants.WebJob_PrefsFields.GetFuel:
                    result = webjob_prefs.GetFuel;
                    break;
                case Constants.WebJob_PrefsFields.TimeAudit:
                    result = webjob_prefs.TimeAudit;
                    break;
                case Constants.WebJob_PrefsFields.SendEmails:
                    result = webjob_prefs.SendEmails;
                    break;
            }
            return result;
        }
    }
}
