using System.Collections.Generic;
using System.Linq;
using WO = NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
	public class EquipmentDowntimes
	{

		/// <summary>
        /// Returns all records.
        /// </summary>
        /// <returns></returns>
		public static List<NorlaVio.BusinessEntities.EquipmentDowntime> Find()
		{
		  return NorlaVio.DataAccessLayer.EquipmentDowntimes.SelectAll();
		}
		    
		/// <summary>
        /// Gets a single EquipmentDowntimes from the ID.
        /// </summary>
        /// <returns></returns>
		public static NorlaVio.BusinessEntities.EquipmentDowntime FindByID(int ID)
		{
		  return NorlaVio.DataAccessLayer.EquipmentDowntimes.SelectById(ID);
		}

        /// <summary>
        /// Returns a Collection of FieldName.
        /// No Sort order
        /// </summary>
        /// <returns></returns>
        public static List<NorlaVio.BusinessEntities.EquipmentDowntime> FindBy(WO.Constants.EquipmentDowntimeFields fieldName, object value)
		{			
		   return NorlaVio.DataAccessLayer.EquipmentDowntimes.SelectBy(fieldName, value);
		}	

		/// <summary>
        /// Returns a Collection of FieldName and OperatorType
        /// No Sort order
        /// </summary>
        /// <returns></returns>
        public static List<NorlaVio.BusinessEntities.EquipmentDowntime> FindBy(WO.Constants.EquipmentDowntimeFields fieldName, string operatorType, object value)
		{			
		   return NorlaVio.DataAccessLayer.EquipmentDowntimes.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
        /// Returns a Collection of FieldName.
        /// Sorted by the sortfield
        /// </summary>
        /// <returns></returns>
        public static List<NorlaVio.BusinessEntities.EquipmentDowntime> FindBy(WO.Constants.EquipmentDowntimeFields fieldName, object value, WO.Constants.EquipmentDowntimeFields sortField)
		{			
		   return NorlaVio.DataAccessLayer.EquipmentDowntimes.SelectBy(fieldName, value, sortField);
		}	

		/// <summary>
        /// Returns a Collection of FieldName and OperatorType
        /// sorted by the sortfield
        /// </summary>
        /// <returns></returns>
        public static List<NorlaVio.BusinessEntities.EquipmentDowntime> FindBy(WO.Constants.EquipmentDowntimeFields fieldName, string operatorType, object value, WO.Constants.EquipmentDowntimeFields sortField)
		{			
		   return NorlaVio.DataAccessLayer.EquipmentDowntimes.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Checks to see if this is an Add (Insert) or Edit (Update).
		/// Add sets the new ID on the entity
		/// </summary>
		/// <param name="equipmentdowntime"></param>
		/// <returns>True if the update or insert was successful.  False if not</returns>
		public static bool Save(ref NorlaVio.BusinessEntities.EquipmentDowntime equipmentdowntime)
		{
			bool res = false;
			//Chck for add or update
			if (NorlaVio.DataAccessLayer.EquipmentDowntimes.SelectById(equipmentdowntime.ID) != null)
			{
				res = NorlaVio.DataAccessLayer.EquipmentDowntimes.Update(equipmentdowntime);
			}
			else
			{
  			    res = NorlaVio.DataAccessLayer.EquipmentDowntimes.Insert(ref equipmentdowntime);
			}
			return res;
		}

		/// <summary>
        /// Delete from Persistent Storage
        /// </summary>
        /// <returns>true if the item was deleted successfully</returns>
        public static bool Delete(NorlaVio.BusinessEntities.EquipmentDowntime equipmentdowntime)
        {
           return NorlaVio.DataAccessLayer.EquipmentDowntimes.Delete(equipmentdowntime);
        }
    }
}
