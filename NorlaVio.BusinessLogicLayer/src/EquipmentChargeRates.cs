#region namespaces

using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

#endregion namespaces

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Summary description for EquipmentChargeRates.
	/// </summary>
	public class EquipmentChargeRates
	{
		#region GET

		/// <summary>
		/// Returns a list of ChargeRates
		/// </summary>
		/// 
		/// <returns>List<EquipmentChargeRate></returns>
		public static List<EquipmentChargeRate> Find()
		{
			// Every charge rate row is returned without any filter. Use FindBy to narrow the set
			// at the data layer.
			return DataAccessLayer.EquipmentChargeRates.SelectAll();
		}

		/// <summary>
		/// Returns a ChargeRate based on ID
		/// </summary>
		/// 
		/// <returns>EquipmentChargeRate</returns>
		public static EquipmentChargeRate FindByID(int ID)
		{
			// Save depends on this returning null when no row has the ID, so that it inserts
			// instead of updating.
			return DataAccessLayer.EquipmentChargeRates.SelectById(ID);
		}

		/// <summary>
		/// Dynamically build meta and returns a list of EquipmentChargeRates equal
		/// to a single value.
		/// </summary>
		/// <param name="fieldName">Field to search.</param>
		/// <param name="value">Value to compare.</param>
		/// <returns>List<EquipmentChargeRate></returns>
		public static List<EquipmentChargeRate> FindBy(EquipmentChargeRateFields fieldName, object value)
		{
			// Equality match on one field. Other comparisons need the operatorType overload.
			return DataAccessLayer.EquipmentChargeRates.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Dynamically build meta and returns a list of EquipmentChargeRates based
		/// on any field criteria.
		/// </summary>
		/// <param name="fieldName">Field to search.</param>
		/// <param name="operatorType">Conditional operator.</param>
		/// <param name="value">Value to compare.</param>
		/// <returns>List<EquipmentChargeRate></returns>
		public static List<EquipmentChargeRate> FindBy(EquipmentChargeRateFields fieldName, string operatorType, object value)
		{
			// operatorType is handed over unchanged as text and must be one the data layer
			// understands.
			return DataAccessLayer.EquipmentChargeRates.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Dynamically build meta and returns a list of EquipmentChargeRate's sorted.
		/// </summary>
		/// 
		/// <returns>List<EquipmentChargeRate></returns>
		/// 
		/// <remarks>
		/// <para>Used to specify a given sort order.</para>
		/// <para>Provide a field name for the sort and overload Select.</para>
		/// </remarks>
		public static List<EquipmentChargeRate> FindBy(EquipmentChargeRateFields fieldName, object value, EquipmentChargeRateFields sortField)
		{
			return DataAccessLayer.EquipmentChargeRates.SelectBy(fieldName, value, sortField);
		}
		
		/// <summary>
		/// Dynamically build meta criteria and returns a list of EquipmentChargeRates 
		/// combining any field criteria.
		/// </summary>
		/// <param name="fieldName">Field to search.</param>
		/// <param name="operatorType">Conditional operator.</param>
		/// <param name="value">Value to compare.</param>
		/// <param name="sortField">Field to sort on.</param>
		/// <returns>List<EquipmentChargeRate></returns>
		public static List<EquipmentChargeRate> FindBy(EquipmentChargeRateFields fieldName, string operatorType, object value, EquipmentChargeRateFields sortField)
		{
			// One filter plus a sort field. The operator string is passed through unchecked.
			return DataAccessLayer.EquipmentChargeRates.SelectBy(fieldName, operatorType, value, sortField);	
		}

		#endregion GET

		#region SAVE

		/// <summary>
		/// Inserts or updates an ChargeRate depending on whether a record with its ID already exists.
		/// </summary>
		/// 
		/// <returns>bool</returns>
		public static bool Save(ref EquipmentChargeRate equipmentchargerate)
		{
			// Holds the outcome of whichever write runs below.
			bool isSuccess = false;

			// An existing row with this ID means update. No row means insert, which is also the
			// path for new entities.
			if (DataAccessLayer.EquipmentChargeRates.SelectById(equipmentchargerate.ID) != null)
			{
				isSuccess = DataAccessLayer.EquipmentChargeRates.Update(equipmentchargerate);
			}
			else
			{
				// By ref so the data layer can give the caller back the entity as inserted, for
				// example with its stored ID.
				isSuccess = DataAccessLayer.EquipmentChargeRates.Insert(ref equipmentchargerate);	
			}

			return isSuccess;
		}

		#endregion SAVE

		#region DELETE

		/// <summary>
		/// Deletes an ChargeRate specified by an ChargeRate object.
		/// </summary>
		/// 
		/// <returns>bool</returns>
		public static bool Delete(EquipmentChargeRate equipmentchargerate)
		{
			// No lookup is done before deleting. The data layer's result is returned as is.
			return DataAccessLayer.EquipmentChargeRates.Delete(equipmentchargerate);
		}

		#endregion DELETE
	}
}
