/*
 * Gives callers static access to phone status rows, passing every query, save and delete to the
 * data-access PhoneStatus class with its arguments unchanged. This class has the same simple name
 * as the entity and the data-access class, so each of those is written with its full namespace.
 * Save looks up the ID to choose between Update and Insert, and GetField reads one property of a
 * row fetched through FindByID. Nothing is cached between calls.
 */
using System.Collections.Generic;
using System.ComponentModel;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business layer for phone statuses, shaped the same as PhonePriorities, with pass-through
    /// queries of up to three joined conditions.
    /// </summary>
    public class PhoneStatus
    {
        /// <summary>
        /// Inside this class the bare name PhoneStatus means the business class itself, which is
        /// why the entity type is spelled out in full.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.PhoneStatus> Find()
        {
            return NorlaVio.DataAccessLayer.PhoneStatus.SelectAll();
        }

        /// <summary>
        /// Returns null when no row has this ID, and Save and GetField test for that.
        /// </summary>
        public static NorlaVio.BusinessEntities.PhoneStatus FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.PhoneStatus.SelectById(ID);
        }

        public static List<NorlaVio.BusinessEntities.PhoneStatus> FindBy(Constants.PhoneStatusFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.PhoneStatus.SelectBy(fieldName, value);
        }

        public static List<NorlaVio.BusinessEntities.PhoneStatus> FindBy(Constants.PhoneStatusFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.PhoneStatus.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Without a join operand the two conditions are combined as the data access layer decides
        /// by default.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.PhoneStatus> FindBy(Constants.PhoneStatusFields fieldName1, string operatorType1, object value1, Constants.PhoneStatusFields fieldName2, string operatorType2, object value2)
        {
            return NorlaVio.DataAccessLayer.PhoneStatus.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// joinOperand is a string placed between the two conditions; this layer does not check its
        /// value.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.PhoneStatus> FindBy(Constants.PhoneStatusFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.PhoneStatusFields fieldName2, string operatorType2, object value2)
        {
            return NorlaVio.DataAccessLayer.PhoneStatus.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// joinOperand1 links conditions one and two, and joinOperand2 links two and three; the
        /// eleven arguments keep their order.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.PhoneStatus> FindBy(Constants.PhoneStatusFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.PhoneStatusFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.PhoneStatusFields fieldName3, string operatorType3, object value3)
        {
            return NorlaVio.DataAccessLayer.PhoneStatus.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
        }

        /// <summary>
        /// No operator is passed here, so the comparison is whatever the data layer's overload
        /// without operatorType applies.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.PhoneStatus> FindBy(Constants.PhoneStatusFields fieldName, object value, Constants.PhoneStatusFields sortField)
        {
            return NorlaVio.DataAccessLayer.PhoneStatus.SelectBy(fieldName, value, sortField);
        }

        public static List<NorlaVio.BusinessEntities.PhoneStatus> FindBy(Constants.PhoneStatusFields fieldName, string operatorType, object value, Constants.PhoneStatusFields sortField)
        {
            return NorlaVio.DataAccessLayer.PhoneStatus.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Upsert keyed on ID; an insert may write the new ID back through the ref parameter.
        /// </summary>
        public static bool Save(ref NorlaVio.BusinessEntities.PhoneStatus phonestatu)
        {
            // Starts false, but both branches below assign it, so the data layer's result is
            // always what is returned.
            bool retVal = false;

            // For example, a status whose ID matches an existing row goes to Update, and an ID
            // with no row goes to Insert.
            if (NorlaVio.DataAccessLayer.PhoneStatus.SelectById(phonestatu.ID) != null)
            {
                retVal = NorlaVio.DataAccessLayer.PhoneStatus.Update(phonestatu);
            }
            else
            {
                // Only this branch passes the ref on; the Update branch cannot replace the
                // caller's variable.
                retVal = NorlaVio.DataAccessLayer.PhoneStatus.Insert(ref phonestatu);
            }

            return retVal;
        }

        public static bool Delete(NorlaVio.BusinessEntities.PhoneStatus phonestatu)
        {
            return NorlaVio.DataAccessLayer.PhoneStatus.Delete(phonestatu);
        }

        /// <summary>
        /// Removes every phone status row without any filter.
        /// </summary>
        public static bool DeleteAll()
        {
            return NorlaVio.DataAccessLayer.PhoneStatus.DeleteAll();
        }

        /// <summary>
        /// Reads row ID nID; a missing row or an unlisted field returns null.
        /// </summary>
        public static object GetField(int nID, Constants.PhoneStatusFields fieldName)
        {
            object retval = null;
            // PhoneStatus here is this business class, so this is the FindByID above; a missing
            // row ends the method with null.
            NorlaVio.BusinessEntities.PhoneStatus notifPri = PhoneStatus.FindByID(nID);
            if (notifPri == null)
                return retval;
            // Values come back boxed: GetField(2, PhoneStatusFields.Description) returns row 2's
            // Description as an object that the caller casts back.
            switch (fieldName)
            {
                case Constants.PhoneStatusFields.ID:
                    retval = notifPri.ID;
                    break;
                case Constants.PhoneStatusFields.StatusCode:
                    retval = notifPri.StatusCode;
                    break;
                case Constants.PhoneStatusFields.Description:
                    retval = notifPri.Description;
                    break;
            }

            return retval;
        }
    }
}
