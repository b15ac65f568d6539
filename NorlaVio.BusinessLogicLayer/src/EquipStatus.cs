/*
 * Static pass-through from callers to the EquipStatusDB data-access class for EquipStatu records.
 * Each lookup forwards its arguments unchanged and returns that class's result. Save chooses
 * between update and insert by first reading the record by its ID.
 */
using System;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;
using EquipStatusDB = NorlaVio.DataAccessLayer.EquipStatus;

namespace NorlaVio.BusinessLogicLayer
{
	public class EquipStatus
	{
		public EquipStatus()
		{
		}

		#region Select Methods

		public static List<EquipStatu> Find()
		{
			return EquipStatusDB.SelectAll();
		}

		public static EquipStatu FindByID(Int32 ID)
		{
			return EquipStatusDB.SelectById(ID);
		}

		public static List<EquipStatu> FindBy(Constants.EquipStatuFields fieldName, object value)
		{
			return EquipStatusDB.SelectBy(fieldName, value);
		}

		/// <summary>
		/// The operator string and sort field reach the data layer unchanged; which operators are
		/// accepted is decided by EquipStatusDB.SelectBy.
		/// </summary>
		public static List<EquipStatu> FindBy(Constants.EquipStatuFields fieldName, string operatorType, object value)
		{
			return EquipStatusDB.SelectBy(fieldName, operatorType, value);
		}

		public static List<EquipStatu> FindBy(Constants.EquipStatuFields fieldName, object value, Constants.EquipStatuFields sortField)
		{
			return EquipStatusDB.SelectBy(fieldName, value, sortField);
		}

		public static List<EquipStatu> FindBy(Constants.EquipStatuFields fieldName, string operatorType, object value, Constants.EquipStatuFields sortField)
		{
			return EquipStatusDB.SelectBy(fieldName, operatorType, value, sortField);
		}

		#endregion

		#region Insert, Update, Delete Methods
		
		/// <summary>
		/// One read comes before the write. A record already stored under equipstatu.ID is updated;
		/// any other is inserted. Only Insert gets the reference by ref, so it can replace the
		/// caller's variable.
		/// </summary>
		public static bool Save(ref EquipStatu equipstatu)
		{
			bool result = false;

			if (EquipStatusDB.SelectById(equipstatu.ID) != null)
			{
				// is an update
				result = EquipStatusDB.Update(equipstatu);
			}
			else
			{
				// is an insert
				result = EquipStatusDB.Insert(ref equipstatu);
			}

			return result;
		}

		public static bool Delete(EquipStatu equipstatu)
		{
			return EquipStatusDB.Delete(equipstatu); 
		}

		#endregion
	}
}
