using System;
using System.Collections.Generic;
using System.Linq;
using System.Data.SqlTypes;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Business-layer entry point for incident statuses, passing every call to
	/// DataAccessLayer.IncidentStatuses, plus GetField over the record with a given ID.
	/// </summary>
	public class IncidentStatuses
	{
		#region Find Methods
		/// <summary>
		/// Find Incident Statuses
		/// </summary>
		public static List<IncidentStatus> Find()
		{
			return DataAccessLayer.IncidentStatuses.SelectAll();
		}

		/// <summary>
		/// Find Incident Statuses BY Id Methods
		/// </summary>
		public static IncidentStatus FindByID(int ID)
		{
			return DataAccessLayer.IncidentStatuses.SelectById(ID);
		}

		/// <summary>
		/// Find Incident StatusesBy method with 1 parameter
		/// </summary>
		public static List<IncidentStatus> FindBy(IncidentStatusFields fieldName, object value)
		{
			return DataAccessLayer.IncidentStatuses.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Find Incident Statuses By method with 1 parameter
		/// </summary>
		public static List<IncidentStatus> FindBy(IncidentStatusFields fieldName, string operatorType, object value)
		{
			return DataAccessLayer.IncidentStatuses.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Find Incident Statuses By method with 2 parameters
		/// </summary>
		public static List<IncidentStatus> FindBy(IncidentStatusFields fieldName1, string operatorType1, object value1, IncidentStatusFields fieldName2 , string operatorType2, object value2)
		{
			return DataAccessLayer.IncidentStatuses.SelectBy(fieldName1, operatorType1, value1,fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Find Incident Statuses By method with 2 parameters and an sql join operand
		/// </summary>
		public static List<IncidentStatus> FindBy(IncidentStatusFields fieldName1, string operatorType1, object value1, string joinOperand, IncidentStatusFields fieldName2 , string operatorType2, object value2)
		{
			return DataAccessLayer.IncidentStatuses.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Find Incident Statuses By method with 3 parameters and an sql join operand
		/// </summary>
		public static List<IncidentStatus> FindBy(IncidentStatusFields fieldName1, string operatorType1, object value1, string joinOperand1, IncidentStatusFields fieldName2 , string operatorType2, object value2, string joinOperand2, IncidentStatusFields fieldName3, string operatorType3, object value3)
		{
			return DataAccessLayer.IncidentStatuses.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
		}

		/// <summary>
		/// Find Incident Statuses By method with 1 parameter and a sort field
		/// </summary>
		public static List<IncidentStatus> FindBy(IncidentStatusFields fieldName, object value, IncidentStatusFields sortField)
		{
			return DataAccessLayer.IncidentStatuses.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Find Incident Statuses By method with 1 parameter and a sort field
		/// </summary>
		public static List<IncidentStatus> FindBy(IncidentStatusFields fieldName, string operatorType, object value, IncidentStatusFields sortField)
		{
			return DataAccessLayer.IncidentStatuses.SelectBy(fieldName, operatorType, value, sortField);
		}

		#endregion

		#region Save
		/// <summary>
		/// Save the Incident Statuses Class
		/// </summary>
		public static bool Save(ref IncidentStatus incidentstatus)
		{
			bool ret = false;
			// An existing ID takes the update path, a missing one the insert path. The two
			// data-layer calls are separate, so a concurrent change between them is not covered.
			if(DataAccessLayer.IncidentStatuses.SelectById(incidentstatus.ID) != null)
			{
				ret = DataAccessLayer.IncidentStatuses.Update(incidentstatus);
			}
			else
			{
				// Passed by ref so the caller's variable is handed to Insert, which may reassign
				// it.
				ret = DataAccessLayer.IncidentStatuses.Insert(ref incidentstatus);
			}
			return ret;
		}
		#endregion

		#region Delete
		/// <summary>
		/// Delete Incident Statuses
		/// </summary>
		public static bool Delete(IncidentStatus incidentstatus)
		{
			return DataAccessLayer.IncidentStatuses.Delete(incidentstatus);
		}
		#endregion

		#region DeleteAll
		/// <summary>
		/// Delete All Incident Statuses
		/// </summary>
		public static bool DeleteAll()
		{
			// Removes all incident statuses in one call, with no filtering here.
			return DataAccessLayer.IncidentStatuses.DeleteAll();
		}
		#endregion

		#region GetField
		/// <summary>
		/// Method to return any field from Incident Statuses
		/// </summary>
		public static object GetField(int nID, IncidentStatusFields fieldName)
		{
			object ret = null;
			// Fetches the record with ID nID; if it is missing the result is null.
			IncidentStatus incidentstatus = IncidentStatuses.FindByID(nID);
			if (incidentstatus == null)
				return ret;

			// Covers ID, TypeCode, Description and IsActive; any other field value falls through
			// and returns null.
			switch(fieldName)
			{
				case IncidentStatusFields.ID:
					ret = incidentstatus.ID;
					break;
				case IncidentStatusFields.TypeCode:
					ret = incidentstatus.TypeCode;
					break;
				case IncidentStatusFields.Description:
					ret = incidentstatus.Description;
					break;
				case IncidentStatusFields.IsActive:
					ret = incidentstatus.IsActive;
					break;
			}

			// Value-typed fields come back boxed, so callers must cast to the matching property
			// type.
			return ret;
		}
		#endregion
	}
}
