using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business class named SWMS. The entity type shares the name, so it is written with its full
    /// namespace everywhere here.
    /// </summary>
    public class SWMS
    {
        /// <summary>
        /// Find all swmss
        /// </summary>
        /// <returns>SWMSList of swms</returns>
        public static List<NorlaVio.BusinessEntities.SWMS> Find()
        {
            // Returns every SWMS record unfiltered.
            return NorlaVio.DataAccessLayer.SWMS.SelectAll();
        }

        /// <summary>
        /// Find a swms by ID
        /// </summary>
        /// <param name="ID">The ID of the swms</param>
        /// <returns>a swms entity</returns>
        public static NorlaVio.BusinessEntities.SWMS FindByID(int ID)
        {
            // Lookup by key; not-found handling comes from the data layer.
            return NorlaVio.DataAccessLayer.SWMS.SelectById(ID);
        }

        /// <summary>
        /// Find a swms using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the swms table</param>
        /// <param name="value">The value to look through the swms for</param>
        /// <returns>a list of swms matching the field name and value</returns>
        public static List<NorlaVio.BusinessEntities.SWMS> FindBy(NorlaVio.BusinessEntities.Constants.SWMSFields fieldName, Object value)
        {
            // The field must be an SWMSFields member; the value is untyped.
            return NorlaVio.DataAccessLayer.SWMS.SelectBy(fieldName, value);
        }

        /// <summary>
        /// Find a swms using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the swms table</param>
        /// <param name="operatorType">The SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value">The value to look through the swms for</param>
        /// <returns>a list of swms matching the field name and value</returns>
        public static List<NorlaVio.BusinessEntities.SWMS> FindBy(NorlaVio.BusinessEntities.Constants.SWMSFields fieldName, string operatorType, Object value)
        {
            // operatorType is forwarded verbatim.
            return NorlaVio.DataAccessLayer.SWMS.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Find a swms using a field key
        /// </summary>
        /// <param name="fieldName1">The name of the first field in the swms table</param>
        /// <param name="operatorType1">The SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value1">The value to look through the first field in swms for</param>
        /// <param name="fieldName2">The name of the second field in the swms table</param>
        /// <param name="operatorType2">The second SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value2">The value to look through the second field in swms for</param>
        /// <returns>a list of swms matching the two combining field names and values</returns>
        public static List<NorlaVio.BusinessEntities.SWMS> FindBy(NorlaVio.BusinessEntities.Constants.SWMSFields fieldName1, string operatorType1, Object value1, NorlaVio.BusinessEntities.Constants.SWMSFields fieldName2, string operatorType2, Object value2)
        {
            // Two conditions are forwarded in order with no join operator; how they combine is
            // left to the data layer.
            return NorlaVio.DataAccessLayer.SWMS.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// Find a swms using a field key
        /// </summary>
        /// <param name="fieldName1">The name of the first field in the swms table</param>
        /// <param name="operatorType1">The SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value1">The value to look through the first field in swms for</param>
        /// <param name="joinOperand">The joining operator "AND" "OR" "LIKE" etc.</param>
        /// <param name="fieldName2">The name of the second field in the swms table</param>
        /// <param name="operatorType2">The second SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value2">The value to look through the second field in swms for</param>
        /// <returns>a list of swms matching the two combining field names and values</returns>
        public static List<NorlaVio.BusinessEntities.SWMS> FindBy(NorlaVio.BusinessEntities.Constants.SWMSFields fieldName1, string operatorType1, Object value1, string joinOperand, NorlaVio.BusinessEntities.Constants.SWMSFields fieldName2, string operatorType2, Object value2)
        {
            // joinOperand is passed through as given, so it must be a connector the data layer
            // accepts between the two conditions.
            return NorlaVio.DataAccessLayer.SWMS.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// Find a swms using a field key
        /// </summary>
        /// <param name="fieldName1">The name of the first field in the swms table</param>
        /// <param name="operatorType1">The SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value1">The value to look through the first field in swms for</param>
        /// <param name="joinOperand1">The joining operator "AND" "OR" "LIKE" etc.</param>
        /// <param name="fieldName2">The name of the second field in the swms table</param>
        /// <param name="operatorType2">The second SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value2">The value to look through the second field in swms for</param>
        /// <param name="joinOperand2">The joining operator "AND" "OR" "LIKE" etc.</param>
        /// <param name="fieldName3">The name of the third field in the swms table</param>
        /// <param name="operatorType3">The third SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value3">The value to look through the third field in swms for</param>
        /// <returns>a list of swms matching the three combining field names and values</returns>
        public static List<NorlaVio.BusinessEntities.SWMS> FindBy(NorlaVio.BusinessEntities.Constants.SWMSFields fieldName1, string operatorType1, Object value1, string joinOperand1, NorlaVio.BusinessEntities.Constants.SWMSFields fieldName2, string operatorType2, Object value2, string joinOperand2, NorlaVio.BusinessEntities.Constants.SWMSFields fieldName3, string operatorType3, Object value3)
        {
            // Three conditions and two connectors are forwarded in order. joinOperand1 links the
            // first and second conditions; joinOperand2 links the second and third.
            return NorlaVio.DataAccessLayer.SWMS.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
        }

        /// <summary>
        /// Find a swms using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the swms table</param>
        /// <param name="value">The value to look through the swms for</param>
        /// <param name="sortField">The field by which to sort the data</param>
        /// <returns>a list of swms matching the field name and value</returns>
        public static List<NorlaVio.BusinessEntities.SWMS> FindBy(NorlaVio.BusinessEntities.Constants.SWMSFields fieldName, Object value, NorlaVio.BusinessEntities.Constants.SWMSFields sortField)
        {
            // Filter and sort share the same enum.
            return NorlaVio.DataAccessLayer.SWMS.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Find a swms using a field key
        /// </summary>
        /// <param name="fieldName">The name of the field in the swms table</param>
        /// <param name="operatorType">The SQL type operator (LIKE, BETWEEN, etc.)</param>
        /// <param name="value">The value to look through the swms for</param>
        /// <param name="sortField">The field by which to sort the data</param>
        /// <returns>a list of swms matching the field name and value</returns>
        public static List<NorlaVio.BusinessEntities.SWMS> FindBy(NorlaVio.BusinessEntities.Constants.SWMSFields fieldName, string operatorType, Object value, NorlaVio.BusinessEntities.Constants.SWMSFields sortField)
        {
            // Operator and sort are forwarded unchanged.
            return NorlaVio.DataAccessLayer.SWMS.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Save a swms entity to the database
        /// </summary>
        /// <param name="swms">a swms entity</param>
        /// <returns>a boolen value</returns>
        public static bool Save(ref NorlaVio.BusinessEntities.SWMS swms)
        {
            // Holds the result of the chosen write.
            bool isInserted = false;
            // An ID with no row routes to insert; otherwise update.
            if (NorlaVio.DataAccessLayer.SWMS.SelectById(swms.ID) != null)
            {
                isInserted = NorlaVio.DataAccessLayer.SWMS.Update(swms);
            }
            else
            {
                // Passed by ref so Insert can hand a changed entity back to the caller.
                isInserted = NorlaVio.DataAccessLayer.SWMS.Insert(ref swms);
            }
            return isInserted;
        }

        /// <summary>
        /// Delete a swms entity in the database
        /// </summary>
        /// <param name="swms">a swms entity</param>
        /// <returns>a boolen value</returns>
        public static bool Delete(NorlaVio.BusinessEntities.SWMS swms)
        {
            return NorlaVio.DataAccessLayer.SWMS.Delete(swms);
        }

        /// <summary>
        /// Delete all swms entity in the database
        /// </summary>
        /// <returns>a boolen value</returns>
        public static bool DeleteAll()
        {
            // Removes every SWMS row in one call, with no filter.
            return NorlaVio.DataAccessLayer.SWMS.DeleteAll();
        }

        /// <summary>
        /// Get The value of a field in the SWMS table
        /// </summary>
        /// <param name="nID">The ID of the record in the swms table</param>
        /// <param name="fieldName">The name of the field in the swms table</param>
        /// <returns>a object of the field value</returns>
        public static object GetField(int nID, NorlaVio.BusinessEntities.Constants.SWMSFields fieldName)
        {
            // Stays null for any enum member not handled in the switch below.
            object value = null;
            // Reads the record with ID nID. If FindByID returns null, so does this method.
            NorlaVio.BusinessEntities.SWMS swms = SWMS.FindByID(nID);
            if (swms == null)
                return value;
            // Value-type fields such as ID are boxed into the object result, so callers must cast
            // back to the right type.
            switch (fieldName)
            {
                case NorlaVio.BusinessEntities.Constants.SWMSFields.ID:
                    value = swms.ID;
                    break;
                case NorlaVio.BusinessEntities.Constants.SWMSFields.JobID:
                    value = swms.JobID;
                    break;
                case NorlaVio.BusinessEntities.Constants.SWMSFields.TaskID:
                    value = swms.TaskID;
                    break;
                case NorlaVio.BusinessEntities.Constants.SWMSFields.SOPID:
                    value = swms.SOPID;
                    break;
                case NorlaVio.BusinessEntities.Constants.SWMSFields.DocID:
                    value = swms.DocID;
                    break;
                case NorlaVio.BusinessEntities.Constants.SWMSFields.Certifications:
                    value = swms.Certifications;
                    break;
                case NorlaVio.BusinessEntities.Constants.SWMSFields.Equipment:
                    value = swms.Equipment;
                    break;
                case NorlaVio.BusinessEntities.Constants.SWMSFields.ControlMeasures:
                    value = swms.ControlMeasures;
                    break;
                case NorlaVio.BusinessEntities.Constants.SWMSFields.Comments:
                    value = swms.Comments;
                    break;
            }
            return value;
        }
    }
}
