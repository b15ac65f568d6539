using System;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;

using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Summary description for DamageTypesManager
    /// </summary>
    public class DamageTypes
    {
        /// <summary>
        /// Retrieves all records from this table
        /// </summary>
        /// <returns></returns>
        public static List<NorlaVio.BusinessEntities.DamageType> Find()
        {
            // Passes straight through to the data layer; inactive types (IsActive) are included.
            return NorlaVio.DataAccessLayer.DamageTypes.SelectAll();
        }


        /// <summary>
        /// Retrieves one record from the table by its primary key field ID
        /// </summary>
        /// <param name="ID"></param>
        /// <returns></returns>
        public static NorlaVio.BusinessEntities.DamageType FindByID(System.Int32 ID)
        {
            // Unchecked pass-through; Save treats null as "not present".
            return NorlaVio.DataAccessLayer.DamageTypes.SelectById(ID);
        }


        // Methods for GetAllBy{Field}

		/// <summary>
		/// Retrieves records from the DamageTypes table by specifying a value for the fieldName parameter e.g. GetDamageTypessBy(DamageTypeField.fieldName, value)
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="value"></param>
		public static List<NorlaVio.BusinessEntities.DamageType> FindBy(NorlaVio.BusinessEntities.Constants.DamageTypeFields fieldName, object value)
		{
            // Field is restricted to DamageTypeFields; the value is untyped.
            return NorlaVio.DataAccessLayer.DamageTypes.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Retrieves records from the DamageTypes table by specifying a value for the fieldName parameter e.g. GetDamageTypessBy(DamageTypeField.fieldName, value)
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="operatorType"></param>
		/// <param name="value"></param>
		public static List<NorlaVio.BusinessEntities.DamageType> FindBy(NorlaVio.BusinessEntities.Constants.DamageTypeFields fieldName, string operatorType, object value)
		{
            // operatorType is passed on as an unchecked string.
            return NorlaVio.DataAccessLayer.DamageTypes.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Retrieves records from the DamageTypes table by specifying 2 fields and values, using AND i.e. GetDamageTypessBy(DamageTypeField.fieldName1, operatorType1, value1, fieldName2, operatorType2, value2).. (from gui - use enum.getnames method for each dd list)
		/// </summary>
		/// <param name="fieldName1"></param>
		/// <param name="operatorType1"></param>
		/// <param name="value1"></param>
		/// <param name="fieldName2"></param>
		/// <param name="operatorType2"></param>
		/// <param name="value2"></param>
		public static List<NorlaVio.BusinessEntities.DamageType> FindBy(NorlaVio.BusinessEntities.Constants.DamageTypeFields fieldName1, string operatorType1, object value1, NorlaVio.BusinessEntities.Constants.DamageTypeFields fieldName2, string operatorType2, object value2)
		{
            // Both conditions are always joined with AND.
            return NorlaVio.DataAccessLayer.DamageTypes.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Retrieves records from the DamageTypes table by specifying 2 fields and values, and the operand (AND/ OR) i.e. GetDamageTypessBy(DamageTypeField.fieldName1, operatorType1, value1, operand, fieldName2, operatorType2, value2)
		/// </summary>
		/// <param name="fieldName1"></param>
		/// <param name="operatorType1"></param>
		/// <param name="value1"></param>
        /// <param name="joinOperand"></param>
		/// <param name="fieldName2"></param>
		/// <param name="operatorType2"></param>
		/// <param name="value2"></param>
		public static List<NorlaVio.BusinessEntities.DamageType> FindBy(NorlaVio.BusinessEntities.Constants.DamageTypeFields fieldName1, string operatorType1, object value1, string joinOperand, NorlaVio.BusinessEntities.Constants.DamageTypeFields fieldName2, string operatorType2, object value2)
		{
            // joinOperand is forwarded without validation.
            return NorlaVio.DataAccessLayer.DamageTypes.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Retrieves records from the DamageTypes table by specifying 3 fields and values, and the operand (AND/ OR) i.e. GetDamageTypessBy(DamageTypeField.fieldName1, operatorType1, value1, operand1, fieldName2, operatorType2, value2, operand2, fieldName3, operatorType3, value3)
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
        public static List<NorlaVio.BusinessEntities.DamageType> FindBy(NorlaVio.BusinessEntities.Constants.DamageTypeFields fieldName1, string operatorType1, object value1, string joinOperand1, NorlaVio.BusinessEntities.Constants.DamageTypeFields fieldName2, string operatorType2, object value2, string joinOperand2, NorlaVio.BusinessEntities.Constants.DamageTypeFields fieldName3, string operatorType3, object value3)
		{
            // Operands join conditions 1-2 and 2-3 in that order.
            return NorlaVio.DataAccessLayer.DamageTypes.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
		}

		/// <summary>
		/// Retrieves records from the DamageTypes table by specifying a value for the fieldName parameter, sorts by the sortField given (normally by date?) !a.FindBy(NorlaVio.BusinessEntities.Constants.DamageTypeField.fieldName, value, NorlaVio.BusinessEntities.Constants.DamageTypeField.ID) WOULD BE USED FOR JUST RETREIVING ID's
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="value"></param>
		/// <param name="sortField"></param>
		public static List<NorlaVio.BusinessEntities.DamageType> FindBy(NorlaVio.BusinessEntities.Constants.DamageTypeFields fieldName, object value, NorlaVio.BusinessEntities.Constants.DamageTypeFields sortField)
		{
            // Results are ordered by sortField, not by the filter field.
            return NorlaVio.DataAccessLayer.DamageTypes.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Retrieves records from the DamageTypes table by specifying a value for the fieldName parameter, sorts by the sortField given (normally by date?)
		/// !a.FindBy(NorlaVio.BusinessEntities.Constants.DamageTypeField.fieldName, value, NorlaVio.BusinessEntities.Constants.DamageTypeField.ID) WOULD BE USED FOR JUST RETREIVING ID's
		/// </summary>
		/// <param name="fieldName"></param>
		/// <param name="operatorType"></param>
		/// <param name="value"></param>
		/// <param name="sortField"></param>
		public static List<NorlaVio.BusinessEntities.DamageType> FindBy(NorlaVio.BusinessEntities.Constants.DamageTypeFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.DamageTypeFields sortField)
		{
			return NorlaVio.DataAccessLayer.DamageTypes.SelectBy(fieldName, operatorType, value, sortField);
		}


		
		/// <summary>
		/// Saves the entire DamageType record into the DamageTypes table
		/// </summary>
		/// <param name="damagetype"></param>

        public static bool Save(ref NorlaVio.BusinessEntities.DamageType damagetype)
        {
            // Stays false unless a write succeeds.
            bool success = false;
            // Update when ID 1 or any given ID already exists, insert otherwise; one extra read
            // per save.
            if(NorlaVio.DataAccessLayer.DamageTypes.SelectById(damagetype.ID) != null)
            {
                success = NorlaVio.DataAccessLayer.DamageTypes.Update(damagetype);
            }
            else
            {
                // By ref so values set during the insert reach the caller.
                success = NorlaVio.DataAccessLayer.DamageTypes.Insert(ref damagetype);
            }

            return success;
        }


        /// <summary>
        /// Deletes the DamageType entry provided from the database
        /// </summary>
        /// <param name="damagetype"></param>
        public static bool Delete(NorlaVio.BusinessEntities.DamageType damagetype)
        {
            // Data-layer result is returned unchanged.
            return NorlaVio.DataAccessLayer.DamageTypes.Delete(damagetype);
        }


        /// <summary>
        /// Deletes all the damagetypes from the table
        /// </summary>
        public static bool DeleteAll()
        {
            // Empties the table.
            return NorlaVio.DataAccessLayer.DamageTypes.DeleteAll();
        }



        /// <summary>
        /// Gets a specific column from the DamageTypes table.
        /// </summary>
        /// <param name="nID">The ID of the record</param>
        /// <param name="fieldName">A member of the Constants.DamageTypeFields enumeration</param>
        public static object GetField(int nID, NorlaVio.BusinessEntities.Constants.DamageTypeFields fieldName)
        {
            // Create a value to return
            object returnValue = null;

            // Get the object associated with the field passed in
            NorlaVio.BusinessEntities.DamageType record = NorlaVio.BusinessLogicLayer.DamageTypes.FindByID(nID);
            if(record == null)
            {
                return returnValue;
            }

            // Return the appropriate field
            switch(fieldName)
            {
      
                // Boxed to object; callers must cast.
                case NorlaVio.BusinessEntities.Constants.DamageTypeFields.ID:
      
                    // Reads from row ID nID; gives null if that row is missing.
                    returnValue = record.ID;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.DamageTypeFields.StatusCode:
      
                    returnValue = record.StatusCode;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.DamageTypeFields.Description:
      
                    returnValue = record.Description;
                    break;
      
                case NorlaVio.BusinessEntities.Constants.DamageTypeFields.IsActive:
      
                    returnValue = record.IsActive;
                    break;
                	
                
                // Unlisted fields give null.
                default:
                    break;                    
            }
            return returnValue;
        }

    }
}
