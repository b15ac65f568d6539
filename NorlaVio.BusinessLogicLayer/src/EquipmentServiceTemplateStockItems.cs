#region namespaces

using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

#endregion namespaces

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Summary description for EquipmentServiceTemplateStockItems.
	/// </summary>
	public class EquipmentServiceTemplateStockItems
	{
		#region GET

		/// <summary>
		/// Returns a list of EquipmentServiceTemplateStockItems
		/// </summary>
		/// 
		/// <returns>List<EquipmentServiceTemplateStockItem></returns>
		public static List<EquipmentServiceTemplateStockItem> Find()
		{
			// Every template stock item is returned with no filter. Prefer a FindBy overload for
			// large tables.
			return DataAccessLayer.EquipmentServiceTemplateStockItems.SelectAll();
		}

		/// <summary>
		/// Returns a EquipmentServiceTemplateStockItem based on ID
		/// </summary>
		/// 
		/// <returns>EquipmentServiceTemplateStockItem</returns>
		public static EquipmentServiceTemplateStockItem FindByID(int ID)
		{
			// Save relies on a null result for a missing ID to choose insert.
			return DataAccessLayer.EquipmentServiceTemplateStockItems.SelectById(ID);
		}

		/// <summary>
		/// Dynamically build meta and returns a list of EquipmentServiceTemplateStockItems equal
		/// to a single value.
		/// </summary>
		/// <param name="fieldName">Field to search.</param>
		/// <param name="value">Value to compare.</param>
		/// <returns>List<EquipmentServiceTemplateStockItem></returns>
		public static List<EquipmentServiceTemplateStockItem> FindBy(EquipmentServiceTemplateStockItemFields fieldName, object value)
		{
			// Single equality condition. Use the operatorType overloads for other comparisons or
			// for several conditions.
			return DataAccessLayer.EquipmentServiceTemplateStockItems.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Dynamically build meta and returns a list of EquipmentServiceTemplateStockItems based
		/// on any field criteria.
		/// </summary>
		/// <param name="fieldName">Field to search.</param>
		/// <param name="operatorType">Conditional operator.</param>
		/// <param name="value">Value to compare.</param>
		/// <returns>List<EquipmentServiceTemplateStockItem></returns>
		public static List<EquipmentServiceTemplateStockItem> FindBy(EquipmentServiceTemplateStockItemFields fieldName, string operatorType, object value)
		{
			// The operator is forwarded as a string and must be one the data layer recognises.
			return DataAccessLayer.EquipmentServiceTemplateStockItems.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Dynamically build meta criteria and returns a list of EquipmentServiceTemplateStockItems 
		/// combining two criteria together as an 'AND' operation.
		/// </summary>
		public static List<EquipmentServiceTemplateStockItem> FindBy(EquipmentServiceTemplateStockItemFields fieldName1, 
			string operatorType1, object value1, EquipmentServiceTemplateStockItemFields fieldName2, string 
			operatorType2, object value2)
		{
			// Both conditions must hold. Use the joinOperand overload when either condition may be
			// enough.
			return DataAccessLayer.EquipmentServiceTemplateStockItems.SelectBy(fieldName1, operatorType1, value1, 
				fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Dynamically build meta criteria and returns a list of EquipmentServiceTemplateStockItems 
		/// combining the criteria with the given join operand.
		/// </summary>
		public static List<EquipmentServiceTemplateStockItem> FindBy(EquipmentServiceTemplateStockItemFields fieldName1, 
			string operatorType1, object value1, string joinOperand, EquipmentServiceTemplateStockItemFields fieldName2, string 
			operatorType2, object value2)
		{
			// joinOperand links the two conditions and is forwarded as text unchecked. It must be
			// a connective the data layer accepts, such as AND or OR.
			return DataAccessLayer.EquipmentServiceTemplateStockItems.SelectBy(fieldName1, operatorType1, value1, 
				joinOperand, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Dynamically build meta criteria and returns a list of EquipmentServiceTemplateStockItems 
		/// combining the criteria with the given join operands.
		/// </summary>
		public static List<EquipmentServiceTemplateStockItem> FindBy(EquipmentServiceTemplateStockItemFields fieldName1, 
			string operatorType1, object value1, string joinOperand1, EquipmentServiceTemplateStockItemFields fieldName2, string 
			operatorType2, object value2, string joinOperand2, EquipmentServiceTemplateStockItemFields fieldName3, string 
			operatorType3, object value3)
		{
			// Three conditions joined left to right by joinOperand1, then joinOperand2. Any
			// grouping of mixed connectives depends on how the data layer assembles them.
			return DataAccessLayer.EquipmentServiceTemplateStockItems.SelectBy(fieldName1, operatorType1, value1, 
				joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
		}

		/// <summary>
		/// Dynamically build meta and returns a list of EquipmentServiceTemplateStockItem's sorted.
		/// </summary>
		/// 
		/// <returns>List<EquipmentServiceTemplateStockItem></returns>
		/// 
		/// <remarks>
		/// <para>Used to specify a given sort order.</para>
		/// <para>Provide a field name for the sort and overload Select.</para>
		/// </remarks>
		public static List<EquipmentServiceTemplateStockItem> FindBy(EquipmentServiceTemplateStockItemFields fieldName, object value, EquipmentServiceTemplateStockItemFields sortField)
		{
			// Equality filter with a sort field.
			return DataAccessLayer.EquipmentServiceTemplateStockItems.SelectBy(fieldName, value, sortField);
		}
		
		/// <summary>
		/// Dynamically build meta criteria and returns a list of EquipmentServiceTemplateStockItems 
		/// combining any field criteria.
		/// </summary>
		/// <param name="fieldName">Field to search.</param>
		/// <param name="operatorType">Conditional operator.</param>
		/// <param name="value">Value to compare.</param>
		/// <param name="sortField">Field to sort on.</param>
		/// <returns>List<EquipmentServiceTemplateStockItem></returns>
		public static List<EquipmentServiceTemplateStockItem> FindBy(EquipmentServiceTemplateStockItemFields fieldName, string operatorType, object value, EquipmentServiceTemplateStockItemFields sortField)
		{
			// A caller-chosen operator plus a sort field, both forwarded unchanged.
			return DataAccessLayer.EquipmentServiceTemplateStockItems.SelectBy(fieldName, operatorType, value, sortField);	
		}

		#endregion GET

		#region SAVE

		/// <summary>
		/// Inserts or updates an EquipmentServiceTemplateStockItem depending on whether a record with its ID already exists.
		/// </summary>
		/// 
		/// <returns>bool</returns>
		public static bool Save(ref EquipmentServiceTemplateStockItem equipmentservicetemplatestockitem)
		{
			// Holds whichever write result applies.
			bool isSuccess = false;

			// Existence of the ID picks update. A missing row, or an item never saved, goes to
			// insert.
			if (DataAccessLayer.EquipmentServiceTemplateStockItems.SelectById(equipmentservicetemplatestockitem.ID) != null)
			{
				isSuccess = DataAccessLayer.EquipmentServiceTemplateStockItems.Update(equipmentservicetemplatestockitem);
			}
			else
			{
				// By ref so the inserted item, with any data-layer-assigned values, replaces the
				// caller's reference.
				isSuccess = DataAccessLayer.EquipmentServiceTemplateStockItems.Insert(ref equipmentservicetemplatestockitem);	
			}

			return isSuccess;
		}

		#endregion SAVE

		#region DELETE

		/// <summary>
		/// Deletes an EquipmentServiceTemplateStockItem specified by an EquipmentServiceTemplateStockItem object.
		/// </summary>
		/// 
		/// <returns>bool</returns>
		public static bool Delete(EquipmentServiceTemplateStockItem equipmentservicetemplatestockitem)
		{
			// Deletes directly with no lookup. The data layer's result is returned.
			return DataAccessLayer.EquipmentServiceTemplateStockItems.Delete(equipmentservicetemplatestockitem);
		}

		#endregion DELETE
	}
}
