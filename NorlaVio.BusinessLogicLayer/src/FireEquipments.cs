/*
 * Static methods that route FireEquipment reads and writes to FireEquipmentsDB. Find, FindByID and
 * the four FindBy forms return the data layer's list or record. Save first reads by ID to pick
 * update or insert, while Delete forwards directly.
 */
using System;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;
using FireEquipmentsDB = NorlaVio.DataAccessLayer.FireEquipments;

namespace NorlaVio.BusinessLogicLayer
{
	public class FireEquipments
	{
		public FireEquipments()
		{
		}

		#region Select Methods

		public static List<FireEquipment> Find()
		{
			return FireEquipmentsDB.SelectAll();
		}

		public static FireEquipment FindByID(Int32 ID)
		{
			return FireEquipmentsDB.SelectById(ID);
		}

		public static List<FireEquipment> FindBy(Constants.FireEquipmentFields fieldName, object value)
		{
			return FireEquipmentsDB.SelectBy(fieldName, value);
		}

		public static List<FireEquipment> FindBy(Constants.FireEquipmentFields fieldName, string operatorType, object value)
		{
			return FireEquipmentsDB.SelectBy(fieldName, operatorType, value);
		}

		public static List<FireEquipment> FindBy(Constants.FireEquipmentFields fieldName, object value, Constants.FireEquipmentFields sortField)
		{
			return FireEquipmentsDB.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// This is the most specific filter form: field, operator string, value and sort field all
		/// go to SelectBy.
		/// </summary>
		public static List<FireEquipment> FindBy(Constants.FireEquipmentFields fieldName, string operatorType, object value, Constants.FireEquipmentFields sortField)
		{
			return FireEquipmentsDB.SelectBy(fieldName, operatorType, value, sortField);
		}

		#endregion

		#region Insert, Update, Delete Methods
		
		/// <summary>
		/// The bool returned is whatever Update or Insert reports. For example, an entity whose ID
		/// finds no stored record is inserted, and any change Insert makes to the reference reaches
		/// the caller through ref.
		/// </summary>
		public static bool Save(ref FireEquipment fireequipment)
		{
			bool result = false;

			if (FireEquipmentsDB.SelectById(fireequipment.ID) != null)
			{
				// is an update
				result = FireEquipmentsDB.Update(fireequipment);
			}
			else
			{
				// is an insert
				result = FireEquipmentsDB.Insert(ref fireequipment);
			}

			return result;
		}

		public static bool Delete(FireEquipment fireequipment)
		{
			return FireEquipmentsDB.Delete(fireequipment); 
		}

		#endregion
	}
}
