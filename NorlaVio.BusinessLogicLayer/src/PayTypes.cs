/*
 * Provides pay-type access through static methods that delegate to
 * NorlaVio.DataAccessLayer.PayTypes, adding filters of up to three conditions, a bulk DeleteAll
 * and a per-field reader. The class keeps no state. Save reads by ID before writing, and GetField
 * builds on FindByID, so each GetField call performs its own lookup of the whole record. How
 * conditions combine is decided by the data layer.
 */
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
	public class PayTypes
	{
		public static List<PayType> Find()
        {
            return NorlaVio.DataAccessLayer.PayTypes.SelectAll();
        }

        public static PayType FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.PayTypes.SelectById(ID);
        }
        public static List<PayType> FindBy(PayTypeFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.PayTypes.SelectBy(fieldName, value);
        }

        public static List<PayType> FindBy(PayTypeFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.PayTypes.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Two conditions with no join operand given; how they are combined is left to the matching
        /// SelectBy overload.
        /// </summary>
        public static List<PayType> FindBy(PayTypeFields fieldName1, string operatorType1, object value1,
            PayTypeFields fieldName2, string operatorType2, object value2)
        {
            return NorlaVio.DataAccessLayer.PayTypes.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
        }
        /// <summary>
        /// joinOperand is passed between the first and second condition unchanged.
        /// </summary>
        public static List<PayType> FindBy(PayTypeFields fieldName1, string operatorType1, object value1,
            string joinOperand, PayTypeFields fieldName2, string operatorType2, object value2)
        {
            return NorlaVio.DataAccessLayer.PayTypes.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
        }
        /// <summary>
        /// Three conditions in order: joinOperand1 sits between the first and second condition and
        /// joinOperand2 between the second and third, in the order SelectBy receives them.
        /// </summary>
        public static List<PayType> FindBy(PayTypeFields fieldName1, string operatorType1, object value1, string joinOperand1,
            PayTypeFields fieldName2, string operatorType2, object value2, string joinOperand2,
            PayTypeFields fieldName3, string operatorType3, object value3)
        {
            return NorlaVio.DataAccessLayer.PayTypes.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
        }

        public static List<PayType> FindBy(PayTypeFields fieldName, object value, PayTypeFields sortField)
        {
            return NorlaVio.DataAccessLayer.PayTypes.SelectBy(fieldName, value, sortField);
        }

        public static List<PayType> FindBy(PayTypeFields fieldName, string operatorType, object value, PayTypeFields sortField)
        {
            return NorlaVio.DataAccessLayer.PayTypes.SelectBy(fieldName, operatorType, value, sortField);
        }

        public static bool Save(ref PayType paytype)
        {
            var i = false;
            // Any row found for paytype.ID means Update; otherwise Insert gets the variable by
            // ref.
            if (NorlaVio.DataAccessLayer.PayTypes.SelectById(paytype.ID) != null)
            {
                i = NorlaVio.DataAccessLayer.PayTypes.Update(paytype);
            }
            else
            {
                i = NorlaVio.DataAccessLayer.PayTypes.Insert(ref paytype);
            }
            return i;
        }

        public static bool Delete(PayType paytype)
        {
            return NorlaVio.DataAccessLayer.PayTypes.Delete(paytype);
        }

        /// <summary>
        /// Returns the data layer's DeleteAll result; no filter applies at this level.
        /// </summary>
        public static bool DeleteAll()
        {
            return NorlaVio.DataAccessLayer.PayTypes.DeleteAll();
        }

        /// <summary>
        /// Reads the record with ID nID. If FindByID returns null, so does this method.
        /// </summary>
        public static object GetField(int nID, PayTypeFields fieldName)
        {
            object returnValue = null;
            // Each call reads the whole record again, so fetching Description and Deposit for one
            // ID makes two lookups.
            var item = FindByID(nID);
            if (item == null)
                return returnValue;
            // Value-type fields come back boxed; for example, GetField(3, PayTypeFields.ID) on an
            // existing row returns the int 3 as object. A field value without a case here leaves
            // the result null, the same as a missing row.
            switch (fieldName)
            {
                case PayTypeFields.ID:
                    returnValue = item.ID;
                    break;
                case PayTypeFields.Description:
                    returnValue = item.Description;
                    break;
                case PayTypeFields.Deposit:
                    returnValue = item.Deposit;
                    break;
            }
            return returnValue;
        }
    }
}
