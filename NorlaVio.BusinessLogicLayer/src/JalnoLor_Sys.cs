/*
 * Wraps JalnoLor_Sy records in static methods that forward to DataAccessLayer.JalnoLor_Sys,
 * including filters of up to three conditions. Save decides between update and insert with an ID
 * lookup. GetLookupTypeID and GetField both read from the row with ID 1 only. They fetch that row
 * again on every call and then pick one property of it.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Static methods for inserting, updating, deleting, and
    /// selecting data to and from the JalnoLor_Sys object.
    /// </summary>
    public class JalnoLor_Sys
    {
        #region Find Methods

        public static List<NorlaVio.BusinessEntities.JalnoLor_Sy> Find()
        {
            return DataAccessLayer.JalnoLor_Sys.SelectAll();
        }

        public static NorlaVio.BusinessEntities.JalnoLor_Sy FindByID(int ID)
        {
            // Save, GetLookupTypeID and GetField all go through this lookup; Save reads a null
            // result as "not stored".
            return DataAccessLayer.JalnoLor_Sys.SelectById(ID);
        }

        public static List<NorlaVio.BusinessEntities.JalnoLor_Sy> FindBy(
            JalnoLor_SyFields fieldName, object value)
        {
            return DataAccessLayer.JalnoLor_Sys.SelectBy(fieldName, 
                value);
        }

        public static List<NorlaVio.BusinessEntities.JalnoLor_Sy> FindBy(JalnoLor_SyFields fieldName, 
            string operatorType, object value)
        {
            // operatorType is a string that the data layer interprets unchanged.
            return DataAccessLayer.JalnoLor_Sys.SelectBy(fieldName, 
                operatorType, value);
        }

        /// <summary>
        /// Two conditions with no join operand; the data-layer overload decides how they combine.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.JalnoLor_Sy> FindBy(JalnoLor_SyFields fieldName1, 
            string operatorType1, object value1, JalnoLor_SyFields fieldName2, 
            string operatorType2, object value2)
        {
            return DataAccessLayer.JalnoLor_Sys.SelectBy(fieldName1, 
                operatorType1, value1, 
                fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// joinOperand is forwarded as a string and links the first condition to the second.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.JalnoLor_Sy> FindBy(JalnoLor_SyFields fieldName1, 
            string operatorType1, object value1, string joinOperand, 
            JalnoLor_SyFields fieldName2, 
            string operatorType2, object value2)
        {
            return DataAccessLayer.JalnoLor_Sys.SelectBy(fieldName1, 
                operatorType1, value1, joinOperand, 
                fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// joinOperand1 joins conditions one and two, and joinOperand2 joins conditions two and
        /// three, in that order.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.JalnoLor_Sy> FindBy(JalnoLor_SyFields fieldName1, 
            string operatorType1, object value1, string joinOperand1, 
            JalnoLor_SyFields fieldName2, 
            string operatorType2, object value2, string joinOperand2, 
            JalnoLor_SyFields fieldName3, 
            string operatorType3, object value3)
        {
            return DataAccessLayer.JalnoLor_Sys.SelectBy(fieldName1, 
                operatorType1, value1, joinOperand1, 
                fieldName2, operatorType2, value2, joinOperand2, 
                fieldName3, operatorType3, value3);
        }

        public static List<NorlaVio.BusinessEntities.JalnoLor_Sy> FindBy(JalnoLor_SyFields fieldName, 
            object value, JalnoLor_SyFields sortField)
        {
            return DataAccessLayer.JalnoLor_Sys.SelectBy(fieldName, 
                value, sortField);
        }

        public static List<NorlaVio.BusinessEntities.JalnoLor_Sy> FindBy(JalnoLor_SyFields fieldName, 
            string operatorType, object value, JalnoLor_SyFields sortField)
        {
            return DataAccessLayer.JalnoLor_Sys.SelectBy(fieldName, 
                operatorType, value, sortField);
        }
        #endregion

        #region Modify Methods
        public static bool Save(ref NorlaVio.BusinessEntities.JalnoLor_Sy jalnolor_sy)
        {
            bool updated = false;

            // A non-null row means the record is updated; otherwise it is inserted. This costs a
            // lookup before every write.
            if (NorlaVio.DataAccessLayer.JalnoLor_Sys.SelectById(jalnolor_sy.ID) != null)
            {
                updated = NorlaVio.DataAccessLayer.JalnoLor_Sys.Update(jalnolor_sy);
            }
            else
            {
                // Insert receives the entity by ref, and the reference it leaves reaches the
                // caller through Save's own ref parameter.
                updated = NorlaVio.DataAccessLayer.JalnoLor_Sys.Insert(ref jalnolor_sy);
            }

            return updated;
        }


        public static bool Delete(NorlaVio.BusinessEntities.JalnoLor_Sy jalnolor_sy)
        {
            return NorlaVio.DataAccessLayer.JalnoLor_Sys.Delete(jalnolor_sy);
        }
        #endregion

        #region Custom Methods

        /// <summary>
        /// Maps nLookup to one of the four StockLookup properties of the row with ID 1 and returns
        /// it as an int. Values 1 to 4 pick StockLookup1 to StockLookup4; any other value, such as
        /// 0 or 7, falls back to StockLookup1.
        /// </summary>
        public static int GetLookupTypeID(int nLookup)
        {
            // The starting 0 is always replaced, because every switch branch, including default,
            // assigns lngValue.
            int lngValue = 0;
            // A row with ID 1 must exist, because each branch reads objInk without a null check.
            NorlaVio.BusinessEntities.JalnoLor_Sy objInk = FindByID(1);
            switch (nLookup)
            {
                case 1:
                    // Convert.ToInt32 turns a null stored value into 0, so a lookup that was never
                    // set comes back as 0.
                    lngValue = Convert.ToInt32(objInk.StockLookup1);
                    break;
                case 2:
                    lngValue = Convert.ToInt32(objInk.StockLookup2);
                    break;
                case 3:
                    lngValue = Convert.ToInt32(objInk.StockLookup3);
                    break;
                case 4:
                    lngValue = Convert.ToInt32(objInk.StockLookup4);
                    break;
                // This shares StockLookup1 with case 1, so nLookup values outside 1 to 4 give the
                // same result as 1.
                default:
                    lngValue = Convert.ToInt32(objInk.StockLookup1);
                    break;
            }
            return lngValue;
        }

        /// <summary>
        /// Returns one property of the row with ID 1, boxed as object. For example,
        /// JalnoLor_SyFields.StockLookup3 returns objAccounts.StockLookup3 without the int
        /// conversion that GetLookupTypeID applies. Any enum value without a case leaves the result
        /// null.
        /// </summary>
        public static object GetField(JalnoLor_SyFields fieldName)
        {
            object fieldValue = null;
            NorlaVio.BusinessEntities.JalnoLor_Sy objAccounts = null;
            // A row with ID 1 must exist, because each case dereferences objAccounts directly.
            objAccounts = FindByID(1);

            switch (fieldName)
            {
                case JalnoLor_SyFields.ID:
                    fieldValue = objAccounts.ID;
                    break;
                case JalnoLor_SyFields.AIFormPath:
                    fieldValue = objAccounts.AIFormPath;
                    break;
                case JalnoLor_SyFields.AIDataPath:
                    fieldValue = objAccounts.AIDataPath;
                    break;
                case JalnoLor_SyFields.AIFormName:
                    fieldValue = objAccounts.AIFormName;
                    break;
                case JalnoLor_SyFields.DefaultFieldEmail:
                    fieldValue = objAccounts.DefaultFieldEmail;
                    break;
                case JalnoLor_SyFields.DefaultHQEmail:
                    fieldValue = objAccounts.DefaultHQEmail;
                    break;
                case JalnoLor_SyFields.IncludeJobHistory:
                    fieldValue = objAccounts.IncludeJobHistory;
                    break;
                case JalnoLor_SyFields.StockLookup1:
                    fieldValue = objAccounts.StockLookup1;
                    break;
                case JalnoLor_SyFields.StockLookup2:
                    fieldValue = objAccounts.StockLookup2;
                    break;
                case JalnoLor_SyFields.StockLookup3:
                    fieldValue = objAccounts.StockLookup3;
                    break;
                case JalnoLor_SyFields.StockLookup4:
                    fieldValue = objAccounts.StockLookup4;
                    break;
            }

            // Only the local variable is cleared; the value already copied into fieldValue is
            // still returned.
            objAccounts = null;

            return fieldValue;
        }

        #endregion
    }
}
