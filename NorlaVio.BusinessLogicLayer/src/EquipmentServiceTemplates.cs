#region namespaces

using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

#endregion namespaces

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Summary description for EquipmentServiceTemplates.
	/// </summary>
	public class EquipmentServiceTemplates
	{
		#region GET

		/// <summary>
		/// Returns a list of EquipmentServiceTemplates
		/// </summary>
		/// 
		/// <returns>List<EquipmentServiceTemplate></returns>
		public static List<EquipmentServiceTemplate> Find()
		{
			// All service templates are returned unfiltered. Use FindBy for a subset.
			return DataAccessLayer.EquipmentServiceTemplates.SelectAll();
		}

		/// <summary>
		/// Returns a EquipmentServiceTemplate based on ID
		/// </summary>
		/// 
		/// <returns>EquipmentServiceTemplate</returns>
		public static EquipmentServiceTemplate FindByID(int ID)
		{
			// A null result for an unknown ID is what turns Save into an insert.
			return DataAccessLayer.EquipmentServiceTemplates.SelectById(ID);
		}

		/// <summary>
		/// Dynamically build meta and returns a list of EquipmentServiceTemplates equal
		/// to a single value.
		/// </summary>
		/// <param name="fieldName">Field to search.</param>
		/// <param name="value">Value to compare.</param>
		/// <returns>List<EquipmentServiceTemplate></returns>
		public static List<EquipmentServiceTemplate> FindBy(EquipmentServiceTemplateFields fieldName, object value)
		{
			// Matches by equality only. Use the operatorType overload for anything else.
			return DataAccessLayer.EquipmentServiceTemplates.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Dynamically build meta and returns a list of EquipmentServiceTemplates based
		/// on any field criteria.
		/// </summary>
		/// <param name="fieldName">Field to search.</param>
		/// <param name="operatorType">Conditional operator.</param>
		/// <param name="value">Value to compare.</param>
		/// <returns>List<EquipmentServiceTemplate></returns>
		public static List<EquipmentServiceTemplate> FindBy(EquipmentServiceTemplateFields fieldName, string operatorType, object value)
		{
			// operatorType is free text forwarded to the data layer and must be a comparison it
			// accepts.
			return DataAccessLayer.EquipmentServiceTemplates.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Dynamically build meta and returns a list of EquipmentServiceTemplate's sorted.
		/// </summary>
		/// 
		/// <returns>List<EquipmentServiceTemplate></returns>
		/// 
		/// <remarks>
		/// <para>Used to specify a given sort order.</para>
		/// <para>Provide a field name for the sort and overload Select.</para>
		/// </remarks>
		public static List<EquipmentServiceTemplate> FindBy(EquipmentServiceTemplateFields fieldName, object value, EquipmentServiceTemplateFields sortField)
		{
			// Equality filter with a sort field.
			return DataAccessLayer.EquipmentServiceTemplates.SelectBy(fieldName, value, sortField);
		}
		
		/// <summary>
		/// Dynamically build meta criteria and returns a list of EquipmentServiceTemplates 
		/// combining any field criteria.
		/// </summary>
		/// <param name="fieldName">Field to search.</param>
		/// <param name="operatorType">Conditional operator.</param>
		/// <param name="value">Value to compare.</param>
		/// <param name="sortField">Field to sort on.</param>
		/// <returns>List<EquipmentServiceTemplate></returns>
		public static List<EquipmentServiceTemplate> FindBy(EquipmentServiceTemplateFields fieldName, string operatorType, object value, EquipmentServiceTemplateFields sortField)
		{
			// Filter with a caller-chosen operator, then sort. Nothing is validated here.
			return DataAccessLayer.EquipmentServiceTemplates.SelectBy(fieldName, operatorType, value, sortField);	
		}

		#endregion GET

		#region SAVE

		/// <summary>
		/// Inserts or updates an EquipmentServiceTemplate depending on whether a record with its ID already exists.
		/// </summary>
		/// 
		/// <returns>bool</returns>
		public static bool Save(ref EquipmentServiceTemplate equipmentservicetemplate)
		{
			// Receives the result of the single write performed below.
			bool isSuccess = false;

			// Update when a row with this ID exists, insert otherwise. A template not yet stored
			// always inserts.
			if (DataAccessLayer.EquipmentServiceTemplates.SelectById(equipmentservicetemplate.ID) != null)
			{
				isSuccess = DataAccessLayer.EquipmentServiceTemplates.Update(equipmentservicetemplate);
			}
			else
			{
				// Passed by ref so the stored template, including any ID the data layer sets, is
				// visible to the caller.
				isSuccess = DataAccessLayer.EquipmentServiceTemplates.Insert(ref equipmentservicetemplate);	
			}

			return isSuccess;
		}

		#endregion SAVE

		#region DELETE

		/// <summary>
		/// Deletes an EquipmentServiceTemplate specified by an EquipmentServiceTemplate object.
		/// </summary>
		/// 
		/// <returns>bool</returns>
		public static bool Delete(EquipmentServiceTemplate equipmentservicetemplate)
		{
			// Removes the template with no existence check here. The result comes from the data
			// layer.
			return DataAccessLayer.EquipmentServiceTemplates.Delete(equipmentservicetemplate);
		}

		#endregion DELETE
	}
}
