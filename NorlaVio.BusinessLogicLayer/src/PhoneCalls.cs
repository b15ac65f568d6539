/*
 * Serves phone-call records to the business layer through static methods, each forwarding to
 * NorlaVio.DataAccessLayer.PhoneCalls with its arguments unchanged. Beyond single-condition finds
 * there are overloads for two or three conditions, optional sort fields, a bulk delete and
 * GetField, which reads one column of one call by ID. No state is kept, so calls can come in any
 * order; GetField depends on FindByID, and Save depends on SelectById to decide between Update and
 * Insert.
 */
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.DataAccessLayer;


namespace NorlaVio.BusinessLogicLayer
{
	public class PhoneCalls
	{
		public static List<PhoneCall> Find()
        {
            return NorlaVio.DataAccessLayer.PhoneCalls.SelectAll();
        }

        public static PhoneCall FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.PhoneCalls.SelectById(ID);
        }
        /// <summary>
        /// PhoneCallsFields names the column to match; value is typed object, so a value of any
        /// type reaches the data layer as given.
        /// </summary>
        public static List<PhoneCall> FindBy(PhoneCallsFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.PhoneCalls.SelectBy(fieldName, value);
        }

        public static List<PhoneCall> FindBy(PhoneCallsFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.PhoneCalls.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Two conditions without a join operand; the matching SelectBy overload decides how they
        /// combine.
        /// </summary>
        public static List<PhoneCall> FindBy(PhoneCallsFields fieldName1, string operatorType1, object value1,
            PhoneCallsFields fieldName2, string operatorType2, object value2)
        {
            return NorlaVio.DataAccessLayer.PhoneCalls.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
        }
        /// <summary>
        /// The single joinOperand string is placed between the two conditions when passed on.
        /// </summary>
        public static List<PhoneCall> FindBy(PhoneCallsFields fieldName1, string operatorType1, object value1,
            string joinOperand, PhoneCallsFields fieldName2, string operatorType2, object value2)
        {
            return NorlaVio.DataAccessLayer.PhoneCalls.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
        }
        /// <summary>
        /// Three conditions with two join operands, forwarded positionally: joinOperand1 after the
        /// first condition, joinOperand2 after the second.
        /// </summary>
        public static List<PhoneCall> FindBy(PhoneCallsFields fieldName1, string operatorType1, object value1, string joinOperand1,
            PhoneCallsFields fieldName2, string operatorType2, object value2, string joinOperand2,
            PhoneCallsFields fieldName3, string operatorType3, object value3)
        {
            return NorlaVio.DataAccessLayer.PhoneCalls.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
        }

        public static List<PhoneCall> FindBy(PhoneCallsFields fieldName, object value, PhoneCallsFields sortField)
        {
            return NorlaVio.DataAccessLayer.PhoneCalls.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Filter with an explicit operator and a sort column in one call.
        /// </summary>
        public static List<PhoneCall> FindBy(PhoneCallsFields fieldName, string operatorType, object value, PhoneCallsFields sortField)
        {
            return NorlaVio.DataAccessLayer.PhoneCalls.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Looks up the ID first, then chooses between Update and Insert by ref. The call is
        /// updated only when a row is found.
        /// </summary>
        public static bool Save(ref PhoneCall phonecalls)
        {
            var i = false;
            // The found row is only tested for null; its data is not merged into phonecalls before
            // Update.
            if (NorlaVio.DataAccessLayer.PhoneCalls.SelectById(phonecalls.ID) != null)
            {
                i = NorlaVio.DataAccessLayer.PhoneCalls.Update(phonecalls);
            }
            else
            {
                i = NorlaVio.DataAccessLayer.PhoneCalls.Insert(ref phonecalls);
            }
            return i;
        }

        public static bool Delete(PhoneCall phonecalls)
        {
            return NorlaVio.DataAccessLayer.PhoneCalls.Delete(phonecalls);
        }

        /// <summary>
        /// Hands the bulk delete to the data layer and returns its bool; no condition is applied
        /// here.
        /// </summary>
        public static bool DeleteAll()
        {
            return NorlaVio.DataAccessLayer.PhoneCalls.DeleteAll();
        }

        /// <summary>
        /// Reads the call with ID nID. If that row is missing, the result is null.
        /// </summary>
        public static object GetField(int nID, PhoneCallsFields fieldName)
        {
            object returnValue = null;
            // One lookup per call: reading CallDate and Duration for the same ID runs FindByID
            // twice.
            var item = FindByID(nID);
            if (item == null)
                return returnValue;
            // Maps each listed PhoneCallsFields value to the matching property, boxing value
            // types; for example, GetField(7, PhoneCallsFields.ID) on an existing row returns 7 as
            // object. A field with no case, a missing row or a property that is itself null all
            // yield null, so callers cannot tell them apart by the result.
            switch (fieldName)
            {
                case PhoneCallsFields.ID:
                    returnValue = item.ID;
                    break;
                case PhoneCallsFields.CallDate:
                    returnValue = item.CallDate;
                    break;
                case PhoneCallsFields.CallIn:
                    returnValue = item.CallIn;
                    break;
                case PhoneCallsFields.CallParty:
                    returnValue = item.CallParty;
                    break;
                case PhoneCallsFields.PhoneNumber:
                    returnValue = item.PhoneNumber;
                    break;
                case PhoneCallsFields.TakenBy:
                    returnValue = item.TakenBy;
                    break;
                case PhoneCallsFields.ReferredTo:
                    returnValue = item.ReferredTo;
                    break;
                case PhoneCallsFields.Duration:
                    returnValue = item.Duration;
                    break;
                case PhoneCallsFields.CallPriority:
                    returnValue = item.CallPriority;
                    break;
                case PhoneCallsFields.CallStatus:
                    returnValue = item.CallStatus;
                    break;
                case PhoneCallsFields.CallNotes:
                    returnValue = item.CallNotes;
                    break;
                // JobID is the last mapped field; a new column on the record also needs a case
                // here for GetField to return it.
                case PhoneCallsFields.JobID:
                    returnValue = item.JobID;
                    break;
            }
            return returnValue;
        }
    }
}
