#region Using Directives

using System.Collections.Generic;
using System.Web;
using System.Web.Security;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;
using BrideRa.BusinessTier.BusinessLogicLayer;

#endregion

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business rules wrapper for customer types; each method calls
    /// NorlaVio.DataAccessLayer.CustomerTypes directly.
    /// </summary>
    public class CustomerTypes
    {
        /// <summary>
        /// Get all CustomerType.
        /// </summary>
        /// <returns>List of CustomerType</returns>
        public static List<NorlaVio.BusinessEntities.CustomerType> Find()
        {

            // No filtering or ordering is added to the data layer's list.
            return (NorlaVio.DataAccessLayer.CustomerTypes.SelectAll());
        }


        /// <summary>
        /// Find CustomerType with ID
        /// </summary>
        /// <param name="ID">Integer representing the CustomerType to select.</param>
        /// <returns>CustomerType</returns>
        public static NorlaVio.BusinessEntities.CustomerType FindByID(int ID)
        {
            // Returns the data layer's result for the ID; Save treats null as "not stored".
            return NorlaVio.DataAccessLayer.CustomerTypes.SelectById(ID);
        }


        /// <summary>
        /// Get all CustomerTypes which satisfy the condition:
        /// WHERE fieldName = value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="value">value</param>
        /// <returns>List of CustomerType</returns>
        public static List<NorlaVio.BusinessEntities.CustomerType> FindBy(NorlaVio.BusinessEntities.Constants.CustomerTypeFields fieldName, object value)
        {
            // Equality match on one CustomerTypeFields column.
            return NorlaVio.DataAccessLayer.CustomerTypes.SelectBy(fieldName, value);

        }


        /// <summary>
        /// Get all CustomerTypes which satisfy the condition:
        /// WHERE fieldName operator value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="operatorType">operator</param>
        /// <param name="value">value</param>
        /// <returns>List of CustomerType</returns>
        public static List<NorlaVio.BusinessEntities.CustomerType> FindBy(NorlaVio.BusinessEntities.Constants.CustomerTypeFields fieldName, string operatorType, object value)
        {
            // The operator string is passed through without validation.
            return NorlaVio.DataAccessLayer.CustomerTypes.SelectBy(fieldName, operatorType, value);

        }

        /// <summary>
        /// Get all CustomerTypes which satisfy the condition:
        /// WHERE fieldName1 = value1 AND fieldName2 = value2 
        /// </summary>
        /// <param name="fieldName1">fieldName1</param>
        /// <param name="operatorType1">operator</param>
        /// <param name="value1">value1</param>
        /// <param name="fieldName2">fieldName2</param>
        /// <param name="operatorType2">operator</param>
        /// <param name="value2">value2</param>
        /// <returns>List of CustomerType</returns>
        public static List<NorlaVio.BusinessEntities.CustomerType> FindBy(NorlaVio.BusinessEntities.Constants.CustomerTypeFields fieldName1, string operatorType1, object value1, NorlaVio.BusinessEntities.Constants.CustomerTypeFields fieldName2, string operatorType2, object value2)
        {
            // Two conditions; the data layer decides how they are joined, since no join operand is
            // passed here.
            return NorlaVio.DataAccessLayer.CustomerTypes.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);

        }

        /// <summary>
        /// Get all CustomerTypes which satisfy the condition:
        /// WHERE fieldName1 = value1 AND/OR fieldName2 = value2 
        /// </summary>
        /// <param name="fieldName1">fieldName1</param>
        /// <param name="operatorType1">operator</param>
        /// <param name="value1">value1</param>
        /// <param name="joinOperand">joinOperand</param>
        /// <param name="fieldName2">fieldName2</param>
        /// <param name="operatorType2">operator</param>
        /// <param name="value2">value2</param>
        /// <returns>List of CustomerType</returns>
        public static List<NorlaVio.BusinessEntities.CustomerType> FindBy(NorlaVio.BusinessEntities.Constants.CustomerTypeFields fieldName1, string operatorType1, object value1, string joinOperand, NorlaVio.BusinessEntities.Constants.CustomerTypeFields fieldName2, string operatorType2, object value2)
        {
            // joinOperand is a raw string that joins the two conditions; it is not checked here.
            return NorlaVio.DataAccessLayer.CustomerTypes.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);

        }

        /// <summary>
        /// Get all CustomerTypes which satisfy the condition:
        /// WHERE fieldName1 = value1 AND/OR fieldName2 = value2 AND/OR fieldName3 = value3
        /// </summary>
        /// <param name="fieldName1">fieldName1</param>
        /// <param name="operatorType1">operator</param>
        /// <param name="value1">value1</param>
        /// <param name="joinOperand1">joinOperand</param>
        /// <param name="fieldName2">fieldName2</param>
        /// <param name="operatorType2">operator</param>
        /// <param name="value2">value2</param>
        /// <param name="joinOperand2">joinOperand</param>
        /// <param name="fieldName3">fieldName3</param>
        /// <param name="operatorType3">operator</param>
        /// <param name="value3">value3</param>
        /// <returns>List of CustomerType</returns>
        public static List<NorlaVio.BusinessEntities.CustomerType> FindBy(NorlaVio.BusinessEntities.Constants.CustomerTypeFields fieldName1, string operatorType1, object value1, string joinOperand1, NorlaVio.BusinessEntities.Constants.CustomerTypeFields fieldName2, string operatorType2, object value2, string joinOperand2, NorlaVio.BusinessEntities.Constants.CustomerTypeFields fieldName3, string operatorType3, object value3)
        {
            // Three conditions joined by two raw operand strings; how they group is decided by the
            // data layer.
            return NorlaVio.DataAccessLayer.CustomerTypes.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
        }


        /// <summary>
        /// Get all CustomerTypes which satisfy the condition:
        /// WHERE fieldName = value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="value">value</param>
        /// <param name="sortField">ORDER BY sortfield</param>
        /// <returns>List of CustomerType</returns>
        public static List<NorlaVio.BusinessEntities.CustomerType> FindBy(NorlaVio.BusinessEntities.Constants.CustomerTypeFields fieldName, object value, NorlaVio.BusinessEntities.Constants.CustomerTypeFields sortField)
        {
            // Equality match with the result ordered by sortField.
            return NorlaVio.DataAccessLayer.CustomerTypes.SelectBy(fieldName, value, sortField);

        }

        /// <summary>
        /// Get all CustomerTypes which satisfy the condition:
        /// WHERE fieldName operator value
        /// </summary>
        /// <param name="fieldName">fieldName</param>
        /// <param name="operatorType">operator</param>
        /// <param name="value">value</param>
        /// <param name="sortField">ORDER BY sortfield</param>
        /// <returns>List of CustomerType</returns>
        public static List<NorlaVio.BusinessEntities.CustomerType> FindBy(NorlaVio.BusinessEntities.Constants.CustomerTypeFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.CustomerTypeFields sortField)
        {
            // Caller-chosen operator plus ordering, passed through unchanged.
            return NorlaVio.DataAccessLayer.CustomerTypes.SelectBy(fieldName, operatorType, value, sortField);

        }

        /// <summary>
        /// Create a new CustomerType or Update an existing one.
        /// </summary>
        /// <param name="customertype">Reference to customertype</param>
        /// <returns>True on success or False on failure, 
        /// or has changes.</returns>
        public static bool Save(ref NorlaVio.BusinessEntities.CustomerType customertype)
        {
            // Stays false unless Update or Insert returns true.
            bool i = false;
            //if the customertype already exits, update the customertype.
            //else create a new customertype
            if (NorlaVio.DataAccessLayer.CustomerTypes.SelectById(customertype.ID) != null)
            {
                // The lookup and the update are separate calls and are not atomic.
                i = NorlaVio.DataAccessLayer.CustomerTypes.Update(customertype);
            }
            else
            {
                // By ref so the inserted customer type, for example with its new ID, comes back to
                // the caller.
                i = NorlaVio.DataAccessLayer.CustomerTypes.Insert(ref customertype);
            }
            return i;
        }


        /// <summary>
        /// Delete the CustomerType.
        /// </summary>
        /// <param name="customertype">Reference to customertype</param>
        /// <returns>True on success or False on failure</returns>
        public static bool Delete(NorlaVio.BusinessEntities.CustomerType customertype)
        {
            // The data layer decides which row the entity maps to.
            return NorlaVio.DataAccessLayer.CustomerTypes.Delete(customertype);
        }


        /// <summary>
        /// Delete the CustomerTypes (Dangerous Method)
        /// </summary>
        /// <returns>True on success or False on failure</returns>
        public static bool DeleteAll()
        {
            // Removes every customer type row in a single call, with no filter at this layer.
            return NorlaVio.DataAccessLayer.CustomerTypes.DeleteAll();
        }
    }
}
