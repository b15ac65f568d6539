#region namespaces

using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.DataAccessLayer;

#endregion namespaces

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Summary description for EquipmentServices.
	/// </summary>
	public class EquipmentServices
	{
        #region SELECT
		/// <summary>
		/// Returns a list of Services
		/// </summary>
		/// 
		/// <returns>List<EquipmentService></returns>
		public static List<EquipmentService> Find()
		{
			// All service records are returned without a filter. For large sets prefer a FindBy
			// overload.
			return DataAccessLayer.EquipmentServices.SelectAll();
		}  

		/// <summary>
		/// Returns a Service based on ID
		/// </summary>
		/// 
		/// <returns>EquipmentService</returns>
		public static EquipmentService FindByID(int ID)
		{
			// Null for an unknown ID is what makes Save insert rather than update.
			return DataAccessLayer.EquipmentServices.SelectById(ID);
		} 

		/// <summary>
		/// Dynamically build meta and returns a list of EquipmentServices equal
		/// to a single value.
		/// </summary>
		/// 
		/// <returns>List<EquipmentService></returns>
		public static List<EquipmentService> FindBy(EquipmentServiceFields fieldName, object value)
		{
			return DataAccessLayer.EquipmentServices.SelectBy(fieldName, value);
		}  

		/// <summary>
		/// Dynamically build meta and returns a list of EquipmentServices based
		/// on any field criteria.
		/// </summary>
		/// 
		/// <returns>List<EquipmentService></returns>
		public static List<EquipmentService> FindBy(EquipmentServiceFields fieldName, string operatorType, object value)
		{
			// operatorType is passed through as text and must be valid for the data layer.
			return DataAccessLayer.EquipmentServices.SelectBy(fieldName, operatorType, value);
		}   

		/// <summary>
		/// Dynamically build meta and returns a list of EquipmentService's sorted.
		/// </summary>
		/// 
		/// <returns>List<EquipmentService></returns>
		/// 
		/// <remarks>
		/// <para>Used to specify a given sort order.</para>
		/// <para>Provide a field name for the sort and overload Select.</para>
		/// </remarks>
		public static List<EquipmentService> FindBy(EquipmentServiceFields fieldName, object value, EquipmentServiceFields sortField)
		{
			return DataAccessLayer.EquipmentServices.SelectBy(fieldName, value, sortField);
		}
		
		/// <summary>
		/// Dynamically build meta criteria and returns a list of EquipmentServices 
		/// combining two criteria together as an 'AND' operation.
		/// </summary>
		public static List<EquipmentService> FindBy(EquipmentServiceFields fieldName1, 
			string operatorType1, object value1, EquipmentServiceFields fieldName2, string 
			operatorType2, object value2)
		{
			// Both conditions must hold. Each carries its own operator, so mixed comparisons such
			// as a range are possible.
			return DataAccessLayer.EquipmentServices.SelectBy(fieldName1, operatorType1, value1, 
				fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Dynamically build meta criteria and returns a list of EquipmentServices 
		/// combining any field criteria.
		/// </summary>
		/// 
		/// <returns>List<EquipmentService></returns>
		public static List<EquipmentService> FindBy(EquipmentServiceFields fieldName, string 
			operatorType, object value, EquipmentServiceFields sortField)
		{
			// One filter with a sort. The operator is passed through unchanged.
			return DataAccessLayer.EquipmentServices.SelectBy(fieldName, operatorType, value, sortField);	
		}
		#endregion
        #region SAVE
		/// <summary>
		/// Inserts or updates an Service depending on whether a record with its ID already exists.
		/// </summary>
		/// 
		/// <returns>bool</returns>
		public static bool Save(ref EquipmentService equipmentservice)
		{
			// Set by whichever write runs. The default of false is never returned on its own.
			bool isSuccess = false;

			// An existing row means update. Any ID with no row, including a fresh entity's, means
			// insert.
			if (DataAccessLayer.EquipmentServices.SelectById(equipmentservice.ID) != null)
			{
				isSuccess = DataAccessLayer.EquipmentServices.Update(equipmentservice);
			}
			else
			{
				// By ref so the inserted entity, with any values set by the data layer, reaches
				// the caller.
				isSuccess = DataAccessLayer.EquipmentServices.Insert(ref equipmentservice);	
			}

			return isSuccess;
		} 
		#endregion
        #region DELETE
		/// <summary>
		/// Deletes an Service specified by an Service object.
		/// </summary>
		/// 
		/// <returns>bool</returns>
		public static bool Delete(EquipmentService equipmentservice)
		{
			// No existence check is made. The data layer decides what deleting a missing row
			// returns.
			return DataAccessLayer.EquipmentServices.Delete(equipmentservice);
		}
		#endregion     
	}
}
