using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;
using norlavio = NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// BusinessLogicLayer class for the EquipmentType table.
	/// </summary>
	public class EquipmentTypes
	{
	    /// <summary>
		/// Creates and initializes a <see cref="EquipmentType"/> list based on all records in the EquipmentTypes table.
		/// </summary>
		public static List<EquipmentType> Find()
		{
            // get the data from the DataAccessLayer
			return DataAccessLayer.EquipmentTypes.SelectAll();
		}

		/// <summary>
		/// Creates and initializes a <see cref="EquipmentType"/> instance based on a EquipmentType table record.
		/// </summary>
		/// <param name="ID">Value of to use in the WHERE clause</param>
		/// <returns>EquipmentType</returns>
		public static EquipmentType FindByID(int ID)
		{		
		    // get the data from the DataAccessLayer
	        return DataAccessLayer.EquipmentTypes.SelectById(ID);
		}

		/// <summary>
		/// Creates and initializes a <see cref="EquipmentType"/> instance based on a EquipmentType where a field equals a value.
		/// </summary>
		public static List<EquipmentType> FindBy(norlavio.Constants.EquipmentTypeFields fieldName, string operatorType, object value)
		{		
		    // get the data from the DataAccessLayer
			return DataAccessLayer.EquipmentTypes.SelectBy(fieldName, operatorType, value);
		}
		
        /// <summary>
		/// Creates and initializes a <see cref="EquipmentType"/> instance based on a EquipmentType where a field equals a value.
		/// </summary>
		public static List<EquipmentType> FindBy(norlavio.Constants.EquipmentTypeFields fieldName, object value)
		{		
		    // get the data from the DataAccessLayer
			return DataAccessLayer.EquipmentTypes.SelectBy(fieldName, value);
		}
		
		/// <summary>
		/// Creates and initializes a <see cref="EquipmentType"/> instance based on a EquipmentType where a field equals a value.
		/// </summary>
		public static List<EquipmentType> FindBy(norlavio.Constants.EquipmentTypeFields fieldName1, string operatorType1, object value1, norlavio.Constants.EquipmentTypeFields fieldName2, string operatorType2, object value2)
		{		
		    // get the data from the DataAccessLayer
			return DataAccessLayer.EquipmentTypes.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
		}
		
		/// <summary>
		/// Creates and initializes a <see cref="EquipmentType"/> instance based on a EquipmentType where a field equals a value.
		/// </summary>
		public static List<EquipmentType> FindBy(norlavio.Constants.EquipmentTypeFields fieldName1, string operatorType1, object value1, string joinOperand, norlavio.Constants.EquipmentTypeFields fieldName2, string operatorType2, object value2)
		{		
		    // get the data from the DataAccessLayer
			return DataAccessLayer.EquipmentTypes.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
		}
		
		/// <summary>
		/// Creates and initializes a <see cref="EquipmentType"/> instance based on a EquipmentType where a field equals a value.
		/// </summary>
		public static List<EquipmentType> FindBy(norlavio.Constants.EquipmentTypeFields fieldName1, string operatorType1, object value1, string joinOperand1, norlavio.Constants.EquipmentTypeFields fieldName2, string operatorType2, object value2, string joinOperand2, norlavio.Constants.EquipmentTypeFields fieldName3, string operatorType3, object value3)
		{		
		    // get the data from the DataAccessLayer
			return DataAccessLayer.EquipmentTypes.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
		}

        /// <summary>
        /// Creates and initializes a <see cref="EquipmentType"/> instance based on a EquipmentType where a field equals a value.
        /// </summary>
        public static List<EquipmentType> FindBy(norlavio.Constants.EquipmentTypeFields fieldName, object value, norlavio.Constants.EquipmentTypeFields sortField)
        {
            // get the data from the DataAccessLayer
            return DataAccessLayer.EquipmentTypes.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Creates and initializes a <see cref="EquipmentType"/> instance based on a EquipmentType where a field equals a value.
        /// </summary>
        public static List<EquipmentType> FindBy(norlavio.Constants.EquipmentTypeFields fieldName, string operatorType, object value, norlavio.Constants.EquipmentTypeFields sortField)
        {
            // get the data from the DataAccessLayer
            return DataAccessLayer.EquipmentTypes.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
		/// Inserts a <see cref="EquipmentType"/> instance into or updates a <see cref="EquipmentType"/> instance into the EquipmentTypes table.
		/// </summary>
		public static bool Save(ref EquipmentType equipmenttype)
		{
            // An ID that finds no stored row is inserted; otherwise the row is updated.
            bool blnReturn = false;
            // update the AssetTypes		
            if (EquipmentTypes.FindByID(equipmenttype.ID) != null)	
            {
                // Update an existing row
                blnReturn = DataAccessLayer.EquipmentTypes.Update(equipmenttype);
            }		    
            else
            {
                // Insert a new row	
                blnReturn = DataAccessLayer.EquipmentTypes.Insert(ref equipmenttype);
            }
            // Unlike the equipment save, this runs no follow-up checks after saving.
            return blnReturn;
		}

		/// <summary>
		/// Deletes a <see cref="EquipmentType"/> instance from the EquipmentTypes table.
		/// </summary>
		public static bool Delete(EquipmentType equipmenttype)
		{
		    // Delete the row
            return DataAccessLayer.EquipmentTypes.Delete(equipmenttype);
		}

		/// <summary>
		/// Deletes all records from the EquipmentTypes table.
		/// </summary>
		public static bool DeleteAll()
		{
            // Removes every equipment type in one call. Assets still hold their EquipType IDs, and
            // lookups by those IDs may then return null.
            return DataAccessLayer.EquipmentTypes.DeleteAll();
		}
	}
} // End of namespace
