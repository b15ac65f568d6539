#region namespaces

using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

#endregion namespaces

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Summary description for EquipmentServiceStockItems.
	/// </summary>
	public class EquipmentServiceStockItems
	{
		#region GET

		/// <summary>
		/// Returns a list of EquipmentServiceStockItems
		/// </summary>
		/// 
		/// <returns>List<EquipmentServiceStockItem></returns>
		public static List<EquipmentServiceStockItem> Find()
		{
			// Returns every service stock item row without filtering. Narrow the set with FindBy
			// where possible.
			return DataAccessLayer.EquipmentServiceStockItems.SelectAll();
		}

		/// <summary>
		/// Returns a EquipmentServiceStockItem based on ID
		/// </summary>
		/// 
		/// <returns>EquipmentServiceStockItem</returns>
		public static EquipmentServiceStockItem FindByID(int ID)
		{
			// Save treats a null result here as "not stored yet" and inserts.
			return DataAccessLayer.EquipmentServiceStockItems.SelectById(ID);
		}

		/// <summary>
		/// Dynamically build meta and returns a list of EquipmentServiceStockItems equal
		/// to a single value.
		/// </summary>
		/// <param name="fieldName">Field to search.</param>
		/// <param name="value">Value to compare.</param>
		/// <returns>List<EquipmentServiceStockItem></returns>
		public static List<EquipmentServiceStockItem> FindBy(EquipmentServiceStockItemFields fieldName, object value)
		{
			// Equality on one field only. Other comparisons go through the operatorType overload.
			return DataAccessLayer.EquipmentServiceStockItems.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Dynamically build meta and returns a list of EquipmentServiceStockItems based
		/// on any field criteria.
		/// </summary>
		/// <param name="fieldName">Field to search.</param>
		/// <param name="operatorType">Conditional operator.</param>
		/// <param name="value">Value to compare.</param>
		/// <returns>List<EquipmentServiceStockItem></returns>
		public static List<EquipmentServiceStockItem> FindBy(EquipmentServiceStockItemFields fieldName, string operatorType, object value)
		{
			// The operator string reaches the data layer unchanged, so it must be one that layer
			// supports.
			return DataAccessLayer.EquipmentServiceStockItems.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Dynamically build meta and returns a list of EquipmentServiceStockItem's sorted.
		/// </summary>
		/// 
		/// <returns>List<EquipmentServiceStockItem></returns>
		/// 
		/// <remarks>
		/// <para>Used to specify a given sort order.</para>
		/// <para>Provide a field name for the sort and overload Select.</para>
		/// </remarks>
		public static List<EquipmentServiceStockItem> FindBy(EquipmentServiceStockItemFields fieldName, object value, EquipmentServiceStockItemFields sortField)
		{
			// Equality filter combined with a sort on the given field.
			return DataAccessLayer.EquipmentServiceStockItems.SelectBy(fieldName, value, sortField);
		}
		
		/// <summary>
		/// Dynamically build meta criteria and returns a list of EquipmentServiceStockItems 
		/// combining any field criteria.
		/// </summary>
		/// <param name="fieldName">Field to search.</param>
		/// <param name="operatorType">Conditional operator.</param>
		/// <param name="value">Value to compare.</param>
		/// <param name="sortField">Field to sort on.</param>
		/// <returns>List<EquipmentServiceStockItem></returns>
		public static List<EquipmentServiceStockItem> FindBy(EquipmentServiceStockItemFields fieldName, string operatorType, object value, EquipmentServiceStockItemFields sortField)
		{
			// Caller-chosen operator plus a sort field. Both are forwarded as given.
			return DataAccessLayer.EquipmentServiceStockItems.SelectBy(fieldName, operatorType, value, sortField);	
		}

		#endregion GET

		#region SAVE

		/// <summary>
		/// Inserts or updates an EquipmentServiceStockItem depending on whether a record with its ID already exists.
		/// </summary>
		/// 
		/// <returns>bool</returns>
		public static bool Save(ref EquipmentServiceStockItem equipmentservicestockitem)
		{
			// Carries the result of the update or insert below.
			bool isSuccess = false;

			// The ID lookup decides the write path. An unsaved item, or one whose row was removed,
			// is inserted.
			if (DataAccessLayer.EquipmentServiceStockItems.SelectById(equipmentservicestockitem.ID) != null)
			{
				isSuccess = DataAccessLayer.EquipmentServiceStockItems.Update(equipmentservicestockitem);
			}
			else
			{
				// Insert works on the caller's reference by ref, so the item the caller holds may
				// change after saving.
				isSuccess = DataAccessLayer.EquipmentServiceStockItems.Insert(ref equipmentservicestockitem);	
			}

			return isSuccess;
		}

		#endregion SAVE

		#region DELETE

		/// <summary>
		/// Deletes an EquipmentServiceStockItem specified by an EquipmentServiceStockItem object.
		/// </summary>
		/// 
		/// <returns>bool</returns>
		public static bool Delete(EquipmentServiceStockItem equipmentservicestockitem)
		{
			// Deletes by entity with no prior lookup. The data layer's bool is returned as is.
			return DataAccessLayer.EquipmentServiceStockItems.Delete(equipmentservicestockitem);
		}

		#endregion DELETE
	}
}
