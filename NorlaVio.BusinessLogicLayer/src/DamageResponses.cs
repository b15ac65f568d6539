using System;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;

using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Summary description for DamageResponsesManager
    /// </summary>
    public class DamageResponses
    {
        /// <summary>
        /// Retrieves all records from this table
        /// </summary>
        /// <returns></returns>
        public static List<NorlaVio.BusinessEntities.DamageResponse> Find()
        {
            // Passes straight through to the data layer with no filtering, so inactive entries
            // (IsActive) are returned too.
            return NorlaVio.DataAccessLayer.DamageResponses.SelectAll();
        }


        /// <summary>
        /// Retrieves one record from the table by its primary key field ID
        /// </summary>
        /// <param name="ID"></param>
        /// <returns></returns>
        public static NorlaVio.BusinessEntities.DamageResponse FindByID(System.Int32 ID)
        {
            // The result is not checked; Save relies on a missing ID giving null.
            return NorlaVio.DataAccessLayer.DamageResponses.SelectById(ID);
        }


        // Methods for GetAllBy{Field}

		/// <summary>
		/// Retrieves records from the DamageResponses table by specifying a value for the fieldName parameter e.g. GetDamageResponsessBy(DamageResponseField.fieldName, value)
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="value"></param>
		public static List<NorlaVio.BusinessEntities.DamageResponse> FindBy(NorlaVio.BusinessEntities.Constants.DamageResponseFields fieldName, object value)
		{
            // Field is limited to DamageResponseFields; the value's type is not checked here.
            return NorlaVio.DataAccessLayer.DamageResponses.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Retrieves records from the DamageResponses table by specifying a value for the fieldName parameter e.g. GetDamageResponsessBy(DamageResponseField.fieldName, value)
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="operatorType"></param>
		/// <param name="value"></param>
		public static List<NorlaVio.BusinessEntities.DamageResponse> FindBy(NorlaVio.BusinessEntities.Constants.DamageResponseFields fieldName, string operatorType, object value)
		{
            // operatorType is a free string passed on unchanged.
            return NorlaVio.DataAccessLayer.DamageResponses.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Retrieves records from the DamageResponses table by specifying 2 fields and values, using AND i.e. GetDamageResponsessBy(DamageResponseField.fieldName1, operatorType1, value1, fieldName2, operatorType2, value2).. (from gui - use enum.getnames method for each dd list)
		/// </summary>
		/// <param name="fieldName1"></param>
		/// <param name="operatorType1"></param>
		/// <param name="value1"></param>
		/// <param name="fieldName2"></param>
		/// <param name="operatorType2"></param>
		/// <param name="value2"></param>
		public static List<NorlaVio.BusinessEntities.DamageResponse> FindBy(NorlaVio.BusinessEntities.Constants.DamageResponseFields fieldName1, string operatorType1, object value1, NorlaVio.BusinessEntities.Constants.DamageResponseFields fieldName2, string operatorType2, object value2)
		{
            // The two conditions are always joined with AND.
            return NorlaVio.DataAccessLayer.DamageResponses.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Retrieves records from the DamageResponses table by specifying 2 fields and values, and the operand (AND/ OR) i.e. GetDamageResponsessBy(DamageResponseField.fieldName1, operatorType1, value1, operand, fieldName2, operatorType2, value2)
		/// </summary>
		/// <param name="fieldName1"></param>
		/// <param name="operatorType1"></param>
		/// <param name="value1"></param>
        /// <param name="joinOperand"></param>
		/// <param name="fieldName2"></param>
		/// <param name="operatorType2"></param>
		/// <param name="value2"></param>
		public static List<NorlaVio.BusinessEntities.DamageResponse> FindBy(NorlaVio.BusinessEntities.Constants.DamageResponseFields fieldName1, string operatorType1, object value1, string joinOperand, NorlaVio.BusinessEntities.Constants.DamageResponseFields fieldName2, string operatorType2, object value2)
		{
            // joinOperand is handed on as given, unchecked.
            return NorlaVio.DataAccessLayer.DamageResponses.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Retrieves records from the DamageResponses table by specifying 3 fields and values, and the operand (AND/ OR) i.e. GetDamageResponsessBy(DamageResponseField.fieldName1, operatorType1, value1, operand1, fieldName2, operatorType2, value2, operand2, fieldName3, operatorType3, value3)
		/// </summary>
		/// <param name="fieldName1"></param>
		/// <param name="operatorType1"></param>
		/// <param name="value1"></param>
        /// <param name="joinOperand1"></param>
		/// <param name="fieldName2"></param>
		/// <param name="operatorType2"></param>
		/// <param name="value2"></param>
        /// <param name="joinOperand2"></param>
		/// <param name="fieldName3"></param>
		/// <param name="operatorType3"></param>
		/// <param name="value3"></param>
        public static List<NorlaVio.BusinessEntities.DamageResponse> FindBy(NorlaVio.BusinessEntities.Constants.DamageResponseFields fieldName1, string operatorType1, object value1, string joinOperand1, NorlaVio.BusinessEntities.Constants.DamageResponseFields fieldName2, string operatorType2, object value2, string joinOperand2, NorlaVio.BusinessEntities.Constants.DamageResponseFields fieldName3, string operatorType3, object value3)
		{
            // The operands apply in order between conditions 1-2 and 2-3; grouping is up to the
            // data layer.
            return NorlaVio.DataAccessLayer.DamageResponses.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
		}

		/// <summary>
		/// Retrieves records from the DamageResponses table by specifying a value for the fieldName parameter, sorts by the sortField given (normally by date?) !a.FindBy(NorlaVio.BusinessEntities.Constants.DamageResponseField.fieldName, value, NorlaVio.BusinessEntities.Constants.DamageResponseField.ID) WOULD BE USED FOR JUST RETREIVING ID's
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="value"></param>
		/// <param name="sortField"></param>
		public static List<NorlaVio.BusinessEntities.DamageResponse> FindBy(NorlaVio.BusinessEntities.Constants.DamageResponseFields fieldName, object value, NorlaVio.BusinessEntities.Constants.DamageResponseFields sortField)
		{
            // sortField sets the order of the result, separately from the filter field.
            return NorlaVio.DataAccessLayer.DamageResponses.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Retrieves records from the DamageResponses table by specifying a value for the fieldName parameter, sorts by the sortField given (normally by date?)
		/// !a.FindBy(NorlaVio.BusinessEntities.Constants.DamageResponseField.fieldName, value, NorlaVio.BusinessEntities.Constants.DamageResponseField.ID) WOULD BE USED FOR JUST RETREIVING ID's
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="operatorType"></param>
		/// <param name="value"></param>
		/// <param name="sortField"></param>
		public static List<NorlaVio.BusinessEntities.DamageResponse> FindBy(NorlaVio.BusinessEntities.Constants.DamageResponseFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.DamageResponseFields sortField)
		{
			return NorlaVio.DataAccessLayer.DamageResponses.SelectBy(fieldName, operatorType, value, sortField);
		}


		
		/// <summary>
		/// Saves the entire DamageResponse record into the DamageResponses table
		/// </summary>
		/// <param name="damageresponse"></param>

        public static bool Save(ref NorlaVio.BusinessEntities.DamageResponse damageresponse)
        {
            // Stays false unless Update or Insert reports success.
            bool success = false;
            // A row with this ID is updated; otherwise a new one is inserted. This needs an extra
            // read on every save.
            if(NorlaVio.DataAccessLayer.DamageResponses.SelectById(damageresponse.ID) != null)
            {
                success = NorlaVio.DataAccessLayer.DamageResponses.Update(damageresponse);
            }
            else
            {
                // By ref so the caller's variable reflects what the insert hands back, such as an
                // assigned ID.
                success = NorlaVio.DataAccessLayer.DamageResponses.Insert(ref damageresponse);
            }

            return success;
        }


        /// <summary>
        /// Deletes the DamageResponse entry provided from the database
        /// </summary>
        /// <param name="damageresponse"></param>
        public static bool Delete(NorlaVio.BusinessEntities.DamageResponse damageresponse)
        {
            // The result from the data layer is returned as is.
            return NorlaVio.DataAccessLayer.DamageResponses.Delete(damageresponse);
        }


        /// <summary>
        /// Deletes all the damageresponses from the table
        /// </summary>
        public static bool DeleteAll()
        {
            // Clears the whole table.
            return NorlaVio.DataAccessLayer.DamageResponses.DeleteAll();
        }



        /// <summary>
        /// Gets a specific column from the DamageResponses table.
        /// </summary>
        /// <param name="nID">The ID of the record</param>
        /// <param name="fieldName">A member of the Constants.DamageResponseFields enumeration</param>
        public static object GetField(int nID, NorlaVio.BusinessEntities.Constants.DamageResponseFields fieldName)
        {
            // Create a value to return
            object returnValue = null;

            // Get the object associated with the field passed in
            NorlaVio.BusinessEntities.DamageResponse record = NorlaVio.BusinessLogicLayer.DamageResponses.FindByID(nID);
            if (record == null)
                return returnValue;

            // Return the appropriate field
            switch(fieldName)
            {
      
                // Values are boxed to object; callers cast back to the property type.
                case NorlaVio.BusinessEntities.Constants.DamageResponseFields.ID:
      
                    // record is the row with ID nID; a missing row gives null.
                    returnValue = record.ID;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.DamageResponseFields.Description:
      
                    returnValue = record.Description;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.DamageResponseFields.IsActive:
      
                    returnValue = record.IsActive;
                    break;
                	
                
                // Fields without a case return null.
                default:
                    break;                    
            }
            return returnValue;
        }

    }
}
