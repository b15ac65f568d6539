/*
 * Forwards the usual find, save and delete calls for StockControl_Pref records to
 * NorlaVio.DataAccessLayer.StockControl_Prefs. It also treats the record with ID 1 as the single
 * settings row. GetNextPONum reads that row, advances its purchase order counter and writes it
 * back through Save. GetField reads the same row and returns one chosen value. Both methods need
 * that row to exist.
 */
using System.Collections.Generic;
using NorlaVio.DataAccessLayer;
using System;
using NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
    public class StockControl_Prefs
    {
        /// <summary>
        /// Only GetNextPONum locks on this object, so it serializes just the number handout and
        /// does not affect the plain find or save methods.
        /// </summary>
        private static readonly object poNumLock = new object();

        #region Methods (10)

        // Public Methods (10) 

        public static List<StockControl_Pref> Find()
        {
            return NorlaVio.DataAccessLayer.StockControl_Prefs.SelectAll();
        }

        public static StockControl_Pref FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.StockControl_Prefs.SelectById(ID);
        }

        public static List<StockControl_Pref> FindBy(Constants.StockControl_PrefFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.StockControl_Prefs.SelectBy(fieldName, value);
        }

        public static List<StockControl_Pref> FindBy(Constants.StockControl_PrefFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.StockControl_Prefs.SelectBy(fieldName, operatorType, value);
        }

        public static List<StockControl_Pref> FindBy(Constants.StockControl_PrefFields fieldName, object value, Constants.StockControl_PrefFields sortField)
        {
            return NorlaVio.DataAccessLayer.StockControl_Prefs.SelectBy(fieldName, value, sortField);
        }

        public static List<StockControl_Pref> FindBy(Constants.StockControl_PrefFields fieldName, string operatorType, object value, Constants.StockControl_PrefFields sortField)
        {
            return NorlaVio.DataAccessLayer.StockControl_Prefs.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// The ID lookup decides the path: an existing record goes to Update, and a null lookup
        /// goes to Insert by ref. The preferences object must not be null.
        /// </summary>
        public static bool Save(ref StockControl_Pref stockcontrol_pref)
        {
            bool retVal = false;
            if (NorlaVio.DataAccessLayer.StockControl_Prefs.SelectById(stockcontrol_pref.ID) != null)
            {
                retVal = NorlaVio.DataAccessLayer.StockControl_Prefs.Update(stockcontrol_pref);
            }
            else
            {
                retVal = NorlaVio.DataAccessLayer.StockControl_Prefs.Insert(ref stockcontrol_pref);
            }
            return retVal;
        }

        public static bool Delete(StockControl_Pref stockcontrol_pref)
        {
            return NorlaVio.DataAccessLayer.StockControl_Prefs.Delete(stockcontrol_pref);
        }

        /// <summary>
        /// If FindByID(1) returns null, reading LastPONum throws a NullReferenceException.
        /// Convert.ToInt32 turns a null string into 0, so the first number handed out would be "1".
        /// Text that is not a whole number throws a FormatException. Example: stored LastPONum
        /// "1041" becomes X = 1042. The method saves "1042" together with the current local time
        /// and returns "1042".
        /// </summary>
        public static string GetNextPONum()
        {
            lock (poNumLock)
            {
                StockControl_Pref prefs = FindByID(1);
                int X = Convert.ToInt32(prefs.LastPONum);
                // The read-increment and the save run under a lock, so callers in this process
                // are given distinct numbers.
                X++;
                prefs.LastPONum = X.ToString();
                prefs.LastPODate = DateTime.Now;
                Save(ref prefs);
                return X.ToString();
            }
        }

        /// <summary>
        /// Each call reads row 1 again, so the value is current at the time of the call. Value-type
        /// fields come back boxed, and callers must cast to the field's own type. Any enum value
        /// without a case leaves retVal null. A missing row 1 makes FindByID return null, and the
        /// property read in the matching case then throws.
        /// </summary>
        public static object GetField(Constants.StockControl_PrefFields fieldName)
        {
            object retVal = null;
            StockControl_Pref prefs = FindByID(1);
            switch (fieldName)
            {
                case Constants.StockControl_PrefFields.ID:
                    retVal = prefs.ID;
                    break;
                case Constants.StockControl_PrefFields.TradingAs:
                    retVal = prefs.TradingAs;
                    break;
                case Constants.StockControl_PrefFields.PurchaseOrderLimit:
                    retVal = prefs.PurchaseOrderLimit;
                    break;
                case Constants.StockControl_PrefFields.PODefaultText:
                    retVal = prefs.PODefaultText;
                    break;
                case Constants.StockControl_PrefFields.LastPONum:
                    retVal = prefs.LastPONum;
                    break;
                case Constants.StockControl_PrefFields.LastPODate:
                    retVal = prefs.LastPODate;
                    break;
                case Constants.StockControl_PrefFields.AutoPONum:
                    retVal = prefs.AutoPONum;
                    break;
                case Constants.StockControl_PrefFields.NotificationEmails:
                    retVal = prefs.NotificationEmails;
                    break;
                case Constants.StockControl_PrefFields.MultiStockLocations:
                    retVal = prefs.MultiStockLocations;
                    break;
            }
            return retVal;
        }

        #endregion Methods
    }
}
