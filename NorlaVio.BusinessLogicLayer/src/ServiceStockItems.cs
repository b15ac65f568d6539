using System;
using System.Collections.Generic;
using System.Xml.Serialization;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessEntities;
using DAL = NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Business Logic Layer for ServiceStockItems.
	/// </summary>	
	public class ServiceStockItems
	{

		/// <summary>
		/// Returns an List&gt;ServiceStockItem&lt; with all the records from the ServiceStockItems table.
		/// </summary>
		public static List<ServiceStockItem> Find()
		{
			return DAL.ServiceStockItems.SelectAll();
		}

		/// <summary>
		/// Finds a row in the ServiceStockItems table by its ID field.
		/// </summary>
		/// <param name="ID">int</param>
		/// <returns>A single row in the ServiceStockItems table.</returns>
		public static ServiceStockItem FindByID(int ID)
		{
			// The business layer adds no check of its own here, so what comes back for an ID with
			// no row is whatever the data layer returns for that case.
			return DAL.ServiceStockItems.SelectById(ID);
		}

		/// <summary>
		/// Finds row(s) in the ServiceStockItems table using the provided a FieldName and a value.
		/// </summary>
		/// <param name="fieldName">A ServiceStockItemFields object.</param>
		/// <param name="value">An System.Object.</param>
		/// <returns>List&lt;ServiceStockItem&gt;</returns>
		public static List<ServiceStockItem> FindBy(ServiceStockItemFields fieldName, Object value)
		{
			return DAL.ServiceStockItems.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Finds a row(s) in the ServiceStockItems table using the provided a FieldName, an operator type beginning and a value.
		/// </summary>
		/// <param name="fieldName">A ServiceStockItemFields object.</param>
		/// <param name="operatorType">An OperatorType object.</param>
		/// <param name="value">An System.Object.</param>
		/// <returns>List&lt;ServiceStockItem&gt;</returns>
		public static List<ServiceStockItem> FindBy(ServiceStockItemFields fieldName, string operatorType, Object value)
		{
			// The operator is a free string and is not checked here before it is passed on.
			return DAL.ServiceStockItems.SelectBy(fieldName, operatorType, value);
		}


		/// <summary>
		/// Finds row(s) in the ServiceStockItems table using the provided a FieldName and a value.
		/// </summary>
		/// <param name="fieldName">A ServiceStockItemFields object.</param>
		/// <param name="value">An System.Object.</param>
		/// <param name="sortField">An System.Object.</param>
		/// <returns>List&lt;ServiceStockItem&gt;</returns>
		public static List<ServiceStockItem> FindBy(ServiceStockItemFields fieldName, Object value, ServiceStockItemFields sortField)
		{
			return DAL.ServiceStockItems.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Finds a row(s) in the ServiceStockItems table using the provided a FieldName, an operator type beginning and a value.
		/// </summary>
		/// <param name="fieldName">A ServiceStockItemFields object.</param>
		/// <param name="operatorType">An OperatorType object.</param>
		/// <param name="value">An System.Object.</param>
		/// <param name="sortField">An System.Object.</param>
		/// <returns>List&lt;ServiceStockItem&gt;</returns>
		public static List<ServiceStockItem> FindBy(ServiceStockItemFields fieldName, string operatorType, Object value, ServiceStockItemFields sortField)
		{
			// The sort field must be a ServiceStockItemFields value, so ordering is limited to the
			// fields that enum defines.
			return DAL.ServiceStockItems.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Use this SAVE method to insert a new ServiceStockItem or update an existing one.
		/// </summary>
		/// <param name="servicestockitem">ServiceStockItem. Pass it by reference. It needs it for new records e.g. to set the ID field for a new record.</param>
		/// <returns>A boolean indicating whether the save operation succedeed or failed.</returns>
		public static bool Save(ref ServiceStockItem servicestockitem)
		{
			bool isSuccess = false;

			// Any ID with no existing row takes the insert path below.
			if (DAL.ServiceStockItems.SelectById(servicestockitem.ID) != null)
			{
				// existing record, update
				isSuccess = DAL.ServiceStockItems.Update(servicestockitem);
			}
			else
			{
				// new record, insert
				isSuccess = DAL.ServiceStockItems.Insert(ref servicestockitem);
			}
			// False means the chosen operation failed; nothing is retried.
			return isSuccess;
		}

		/// <summary>
		/// Deletes a row from the ServiceStockItems table.
		/// </summary>
		/// <param name="servicestockitem">A ServiceStockItem object.</param>
		/// <returns>A boolean indicating whether the delete operation succedeed or failed.</returns>
		public static bool Delete(ServiceStockItem servicestockitem)
		{
			// Removes only the row for the given item.
			return DAL.ServiceStockItems.Delete(servicestockitem);
		}
	}
} // end of root namespace
