using System.Collections.Generic;
using System.Linq;
using System.Data.SqlTypes;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Business-layer entry point for incident types, passing every call to
	/// DataAccessLayer.IncidentTypes, plus GetField over the record with a given ID.
	/// </summary>
	public class IncidentTypes
	{
		#region Find Methods
		/// <summary>
		/// Find Incident Types
		/// </summary>
		public static List<IncidentType> Find()
		{
			return DataAccessLayer.IncidentTypes.SelectAll();
		}

		/// <summary>
		/// Find Incident Types BY Id Methods
		/// </summary>
		public static IncidentType FindByID(int ID)
		{
			return DataAccessLayer.IncidentTypes.SelectById(ID);
		}

		/// <summary>
		/// Find Incident TypesBy method with 1 parameter
		/// </summary>
		public static List<IncidentType> FindBy(IncidentTypeFields fieldName, object value)
		{
			return DataAccessLayer.IncidentTypes.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Find Incident Types By method with 1 parameter
		/// </summary>
		public static List<IncidentType> FindBy(IncidentTypeFields fieldName, string operatorType, object value)
		{
			return DataAccessLayer.IncidentTypes.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Find Incident Types By method with 2 parameters
		/// </summary>
		public static List<IncidentType> FindBy(IncidentTypeFields fieldName1, string operatorType1, object value1, IncidentTypeFields fieldName2 , string operatorType2, object value2)
		{
			return DataAccessLayer.IncidentTypes.SelectBy(fieldName1, operatorType1, value1,fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Find Incident Types By method with 2 parameters and an sql join operand
		/// </summary>
		public static List<IncidentType> FindBy(IncidentTypeFields fieldName1, string operatorType1, object value1, string joinOperand, IncidentTypeFields fieldName2 , string operatorType2, object value2)
		{
			return DataAccessLayer.IncidentTypes.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Find Incident Types By method with 3 parameters and an sql join operand
		/// </summary>
		public static List<IncidentType> FindBy(IncidentTypeFields fieldName1, string operatorType1, object value1, string joinOperand1, IncidentTypeFields fieldName2 , string operatorType2, object value2, string joinOperand2, IncidentTypeFields fieldName3, string operatorType3, object value3)
		{
			return DataAccessLayer.IncidentTypes.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
		}

		/// <summary>
		/// Find Incident Types By method with 1 parameter and a sort field
		/// </summary>
		public static List<IncidentType> FindBy(IncidentTypeFields fieldName, object value, IncidentTypeFields sortField)
		{
			return DataAccessLayer.IncidentTypes.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Find Incident Types By method with 1 parameter and a sort field
		/// </summary>
		public static List<IncidentType> FindBy(IncidentTypeFields fieldName, string operatorType, object value, IncidentTypeFields sortField)
		{
			return DataAccessLayer.IncidentTypes.SelectBy(fieldName, operatorType, value, sortField);
		}

		#endregion

		#region Save
		/// <summary>
		/// Save the Incident Types Class
		/// </summary>
		public static bool Save(ref IncidentType incidenttype)
		{
			bool ret = false;
			// Update if a row with this ID exists, insert otherwise. The lookup and the write are
			// two calls, so the outcome can change if another caller writes in between.
			if(DataAccessLayer.IncidentTypes.SelectById(incidenttype.ID) != null)
			{
				ret = DataAccessLayer.IncidentTypes.Update(incidenttype);
			}
			else
			{
				// By ref so the caller's variable is handed to Insert, which may reassign it.
				ret = DataAccessLayer.IncidentTypes.Insert(ref incidenttype);
			}
			return ret;
		}
		#endregion

		#region Delete
		/// <summary>
		/// Delete Incident Types
		/// </summary>
		public static bool Delete(IncidentType incidenttype)
		{
			return DataAccessLayer.IncidentTypes.Delete(incidenttype);
		}
		#endregion

		#region DeleteAll
		/// <summary>
		/// Delete All Incident Types
		/// </summary>
		public static bool DeleteAll()
		{
			// Deletes every incident type, with no filter at this layer.
			return DataAccessLayer.IncidentTypes.DeleteAll();
		}
		#endregion

		#region GetField
		/// <summary>
		/// Method to return any field from Incident Types
		/// </summary>
		public static object GetField(int nID, IncidentTypeFields fieldName)
		{
			object ret = null;
			// Reads the record with ID nID. If it does not exist, the result is null.
			IncidentType incidenttype = IncidentTypes.FindByID(nID);
			if (incidenttype == null)
				return ret;

			// Only ID, Description and IsActive are handled; any other value leaves ret null,
			// which callers cannot tell apart from a stored null.
			switch(fieldName)
			{
				case IncidentTypeFields.ID:
					ret = incidenttype.ID;
					break;
				case IncidentTypeFields.Description:
					ret = incidenttype.Description;
					break;
				case IncidentTypeFields.IsActive:
					ret = incidenttype.IsActive;
					break;
			}

			return ret;
		}
		#endregion
	}
}
