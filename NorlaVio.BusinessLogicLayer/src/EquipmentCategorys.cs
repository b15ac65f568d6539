using System.Collections.Generic;
using System.Linq;
using WO = NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
	public class EquipmentCategorys
	{

		/// <summary>
        /// Returns all records.
        /// </summary>
        /// <returns></returns>
		public static List<NorlaVio.BusinessEntities.EquipmentCategory> Find()
		{
		  return NorlaVio.DataAccessLayer.EquipmentCategorys.SelectAll();
		}
		    
		/// <summary>
        /// Gets a single EquipmentCategory from the ID.
        /// </summary>
        /// <returns></returns>
		public static NorlaVio.BusinessEntities.EquipmentCategory FindByID(int ID)
		{
		  return NorlaVio.DataAccessLayer.EquipmentCategorys.SelectById(ID);
		}

        /// <summary>
        /// Returns a Collection of FieldName.
        /// No Sort order
        /// </summary>
        /// <returns></returns>
        public static List<NorlaVio.BusinessEntities.EquipmentCategory> FindBy(WO.Constants.EquipmentCategoryFields fieldName, object value)
		{			
		   return NorlaVio.DataAccessLayer.EquipmentCategorys.SelectBy(fieldName, value);
		}	

		/// <summary>
        /// Returns a Collection of FieldName and OperatorType
        /// No Sort order
        /// </summary>
        /// <returns></returns>
        public static List<NorlaVio.BusinessEntities.EquipmentCategory> FindBy(WO.Constants.EquipmentCategoryFields fieldName, string operatorType, object value)
		{			
		   return NorlaVio.DataAccessLayer.EquipmentCategorys.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
        /// Returns a Collection of FieldName.
        /// Sorted by the sortfield
        /// </summary>
        /// <returns></returns>
        public static List<NorlaVio.BusinessEntities.EquipmentCategory> FindBy(WO.Constants.EquipmentCategoryFields fieldName, object value, WO.Constants.EquipmentCategoryFields sortField)
		{			
		   return NorlaVio.DataAccessLayer.EquipmentCategorys.SelectBy(fieldName, value, sortField);
		}	

		/// <summary>
        /// Returns a Collection of FieldName and OperatorType
        /// sorted by the sortfield
        /// </summary>
        /// <returns></returns>
        public static List<NorlaVio.BusinessEntities.EquipmentCategory> FindBy(WO.Constants.EquipmentCategoryFields fieldName, string operatorType, object value, WO.Constants.EquipmentCategoryFields sortField)
		{			
		   return NorlaVio.DataAccessLayer.EquipmentCategorys.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Checks to see if this is an Add (Insert) or Edit (Update).
		/// Add sets the new ID on the entity
		/// </summary>
		/// <param name="equipmentcategory"></param>
		/// <returns>True if the update or insert was successful.  False if not</returns>
		public static bool Save(ref NorlaVio.BusinessEntities.EquipmentCategory equipmentcategory)
		{
			bool res = false;
			//Chck for add or update
			if (NorlaVio.DataAccessLayer.EquipmentCategorys.SelectById(equipmentcategory.ID) != null)
			{
				res = NorlaVio.DataAccessLayer.EquipmentCategorys.Update(equipmentcategory);
			}
			else
			{
  			    res = NorlaVio.DataAccessLayer.EquipmentCategorys.Insert(ref equipmentcategory);
			}
			return res;
		}

		/// <summary>
        /// Delete from Persistent Storage
        /// </summary>
        /// <returns>true if the item was deleted successfully</returns>
        public static bool Delete(NorlaVio.BusinessEntities.EquipmentCategory equipmentcategory)
        {
           return NorlaVio.DataAccessLayer.EquipmentCategorys.Delete(equipmentcategory);
        }
    }
}
