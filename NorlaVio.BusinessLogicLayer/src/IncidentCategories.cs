using System.Collections.Generic;
using System.Linq;
using System.Data.SqlTypes;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Business-layer entry point for incident categories, adding GetField for reading one value
	/// from the record with a given ID.
	/// </summary>
	public class IncidentCategories
	{
		#region Find Methods
		/// <summary>
		/// Find Incident Categories
		/// </summary>
		public static List<IncidentCategory> Find()
		{
			return DataAccessLayer.IncidentCategories.SelectAll();
		}

		/// <summary>
		/// Find Incident Categories BY Id Methods
		/// </summary>
		public static IncidentCategory FindByID(int ID)
		{
			return DataAccessLayer.IncidentCategories.SelectById(ID);
		}

		/// <summary>
		/// Find Incident CategoriesBy method with 1 parameter
		/// </summary>
		public static List<IncidentCategory> FindBy(IncidentCategoryFields fieldName, object value)
		{
			return DataAccessLayer.IncidentCategories.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Find Incident Categories By method with 1 parameter
		/// </summary>
		public static List<IncidentCategory> FindBy(IncidentCategoryFields fieldName, string operatorType, object value)
		{
			return DataAccessLayer.IncidentCategories.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Find Incident Categories By method with 2 parameters
		/// </summary>
		public static List<IncidentCategory> FindBy(IncidentCategoryFields fieldName1, string operatorType1, object value1, IncidentCategoryFields fieldName2 , string operatorType2, object value2)
		{
			return DataAccessLayer.IncidentCategories.SelectBy(fieldName1, operatorType1, value1,fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Find Incident Categories By method with 2 parameters and an sql join operand
		/// </summary>
		public static List<IncidentCategory> FindBy(IncidentCategoryFields fieldName1, string operatorType1, object value1, string joinOperand, IncidentCategoryFields fieldName2 , string operatorType2, object value2)
		{
			return DataAccessLayer.IncidentCategories.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Find Incident Categories By method with 3 parameters and an sql join operand
		/// </summary>
		public static List<IncidentCategory> FindBy(IncidentCategoryFields fieldName1, string operatorType1, object value1, string joinOperand1, IncidentCategoryFields fieldName2 , string operatorType2, object value2, string joinOperand2, IncidentCategoryFields fieldName3, string operatorType3, object value3)
		{
			return DataAccessLayer.IncidentCategories.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
		}

		/// <summary>
		/// Find Incident Categories By method with 1 parameter and a sort field
		/// </summary>
		public static List<IncidentCategory> FindBy(IncidentCategoryFields fieldName, object value, IncidentCategoryFields sortField)
		{
			return DataAccessLayer.IncidentCategories.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Find Incident Categories By method with 1 parameter and a sort field
		/// </summary>
		public static List<IncidentCategory> FindBy(IncidentCategoryFields fieldName, string operatorType, object value, IncidentCategoryFields sortField)
		{
			return DataAccessLayer.IncidentCategories.SelectBy(fieldName, operatorType, value, sortField);
		}

		#endregion

		#region Save
		/// <summary>
		/// Save the Incident Categories Class
		/// </summary>
		public static bool Save(ref IncidentCategory incidentcategory)
		{
			bool ret = false;
			// An existing row with this ID is updated, otherwise a new one is inserted. Lookup and
			// write are separate calls with nothing tying them together.
			if(DataAccessLayer.IncidentCategories.SelectById(incidentcategory.ID) != null)
			{
				ret = DataAccessLayer.IncidentCategories.Update(incidentcategory);
			}
			else
			{
				// By ref so the caller's variable is handed to Insert, which may reassign it.
				ret = DataAccessLayer.IncidentCategories.Insert(ref incidentcategory);
			}
			return ret;
		}
		#endregion

		#region Delete
		/// <summary>
		/// Delete Incident Categories
		/// </summary>
		public static bool Delete(IncidentCategory incidentcategory)
		{
			return DataAccessLayer.IncidentCategories.Delete(incidentcategory);
		}
		#endregion

		#region DeleteAll
		/// <summary>
		/// Delete All Incident Categories
		/// </summary>
		public static bool DeleteAll()
		{
			// Deletes every incident category with no filter at this layer.
			return DataAccessLayer.IncidentCategories.DeleteAll();
		}
		#endregion

		#region GetField
		/// <summary>
		/// Method to return any field from Incident Categories
		/// </summary>
		public static object GetField(int nID, IncidentCategoryFields fieldName)
		{
			object ret = null;
			// Reads the record with ID nID. If FindByID returns null, so does this method.
			IncidentCategory incidentcategory = IncidentCategories.FindByID(nID);
			if (incidentcategory == null)
				return ret;

			// Value-typed fields come back boxed as object, so callers must cast to the exact
			// property type.
			switch(fieldName)
			{
				case IncidentCategoryFields.ID:
					ret = incidentcategory.ID;
					break;
				case IncidentCategoryFields.Description:
					ret = incidentcategory.Description;
					break;
				case IncidentCategoryFields.IsActive:
					ret = incidentcategory.IsActive;
					break;
			}

			// A field value not listed in the switch leaves ret null, so null can mean either an
			// unhandled field or a null value.
			return ret;
		}
		#endregion
	}
}
