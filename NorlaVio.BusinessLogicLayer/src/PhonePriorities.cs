/*
 * Gives callers static access to phone priority rows by passing each call to the data-access
 * PhonePriorities class with its arguments unchanged. Reads return entities or lists. Filters take
 * up to three field, operator and value conditions with optional join operands, and a sort field
 * can be added to one-condition queries. Save looks the row up by ID before choosing Update or
 * Insert, and GetField reuses FindByID to read a single property. No state is kept between calls.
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
    /// Business layer for phone priorities; the multi-field FindBy overloads pass field, operator
    /// and value triples, plus join operands, straight through to the data access layer.
    /// </summary>
    public class PhonePriorities
    {
        /// <summary>
        /// Returns the data layer's list as it comes; nothing is filtered or sorted here.
        /// </summary>
        public static List<PhonePriority> Find()
        {
            return NorlaVio.DataAccessLayer.PhonePriorities.SelectAll();
        }

        /// <summary>
        /// A null result means no row has that ID, and Save and GetField both treat null that way.
        /// </summary>
        public static PhonePriority FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.PhonePriorities.SelectById(ID);
        }

        public static List<PhonePriority> FindBy(Constants.PhonePriorityFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.PhonePriorities.SelectBy(fieldName, value);
        }

        /// <summary>
        /// operatorType is a plain string that this layer never inspects, so its meaning and any
        /// checking of it belong to the data layer.
        /// </summary>
        public static List<PhonePriority> FindBy(Constants.PhonePriorityFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.PhonePriorities.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Without a join operand the two conditions are combined as the data access layer decides
        /// by default.
        /// </summary>
        public static List<PhonePriority> FindBy(Constants.PhonePriorityFields fieldName1, string operatorType1, object value1, Constants.PhonePriorityFields fieldName2, string operatorType2, object value2)
        {
            return NorlaVio.DataAccessLayer.PhonePriorities.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
        }

        public static List<PhonePriority> FindBy(Constants.PhonePriorityFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.PhonePriorityFields fieldName2, string operatorType2, object value2)
        {
            return NorlaVio.DataAccessLayer.PhonePriorities.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// Three conditions: joinOperand1 sits between the first and second, and joinOperand2
        /// between the second and third. All are passed in the order received.
        /// </summary>
        public static List<PhonePriority> FindBy(Constants.PhonePriorityFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.PhonePriorityFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.PhonePriorityFields fieldName3, string operatorType3, object value3)
        {
            return NorlaVio.DataAccessLayer.PhonePriorities.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
        }

        public static List<PhonePriority> FindBy(Constants.PhonePriorityFields fieldName, object value, Constants.PhonePriorityFields sortField)
        {
            return NorlaVio.DataAccessLayer.PhonePriorities.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// The sortField only orders the result; the filter still uses fieldName, operatorType and
        /// value.
        /// </summary>
        public static List<PhonePriority> FindBy(Constants.PhonePriorityFields fieldName, string operatorType, object value, Constants.PhonePriorityFields sortField)
        {
            return NorlaVio.DataAccessLayer.PhonePriorities.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Upsert keyed on ID; an insert may write the new ID back through ref.
        /// </summary>
        public static bool Save(ref PhonePriority phonepriority)
        {
            bool retVal = false;

            // The lookup decides the branch. If SelectById(5) returns a row, priority 5 is
            // updated; if it returns null, the object is inserted instead.
            if (NorlaVio.DataAccessLayer.PhonePriorities.SelectById(phonepriority.ID) != null)
            {
                // Only the insert branch passes the ref on, so Update cannot replace the caller's
                // variable.
                retVal = NorlaVio.DataAccessLayer.PhonePriorities.Update(phonepriority);
            }
            else
            {
                retVal = NorlaVio.DataAccessLayer.PhonePriorities.Insert(ref phonepriority);
            }

            return retVal;
        }

        public static bool Delete(PhonePriority phonepriority)
        {
            return NorlaVio.DataAccessLayer.PhonePriorities.Delete(phonepriority);
        }

        /// <summary>
        /// Removes every phone priority row; there is no filter and no confirmation.
        /// </summary>
        public static bool DeleteAll()
        {
            return NorlaVio.DataAccessLayer.PhonePriorities.DeleteAll();
        }

        /// <summary>
        /// Reads a field from the row with ID nID; a missing row or an unlisted field gives null.
        /// </summary>
        public static object GetField(int nID, Constants.PhonePriorityFields fieldName)
        {
            object retval = null;
            // This is the class's own FindByID, so a missing row gives the early null return
            // below.
            NorlaVio.BusinessEntities.PhonePriority notifPri = PhonePriorities.FindByID(nID);
            if (notifPri == null)
                return retval;
            // Example: GetField(3, Description) returns row 3's Description boxed as an object, so
            // the caller must cast it back to its type.
            switch (fieldName)
            {
                case Constants.PhonePriorityFields.ID:
                    retval = notifPri.ID;
                    break;
                case Constants.PhonePriorityFields.StatusCode:
                    retval = notifPri.StatusCode;
                    break;
                case Constants.PhonePriorityFields.Description:
                    retval = notifPri.Description;
                    break;
            }

            return retval;
        }
    }
}
