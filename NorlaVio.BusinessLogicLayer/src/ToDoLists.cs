using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;


namespace NorlaVio.BusinessLogicLayer
{
	public class ToDoLists
	{
		// ---------------------------------------------
		// Get a list of all ToDoList objects
		// ---------------------------------------------
		public static List<NorlaVio.BusinessEntities.ToDoList> Find()
		{
			return DataAccessLayer.ToDoLists.SelectAll();
		}

		// ---------------------------------------------
		// Select a specific ToDoList by ID
		// ---------------------------------------------
		public static NorlaVio.BusinessEntities.ToDoList FindByID(Int32 ID)
		{
			return DataAccessLayer.ToDoLists.SelectById(ID);
		}

		// ---------------------------------------------
		// Get a list of ToDoLists by a field name and value
		// ---------------------------------------------
		public static List<NorlaVio.BusinessEntities.ToDoList> FindBy(Constants.ToDoListFields fieldName, Object value)
		{
			return DataAccessLayer.ToDoLists.SelectBy(fieldName, value);
		}
		public static List<NorlaVio.BusinessEntities.ToDoList> FindBy(Constants.ToDoListFields fieldName, String operatorType, Object value)
		{
			return DataAccessLayer.ToDoLists.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Two conditions with no join operand; how they combine is fixed by the data-layer
		/// overload this calls.
		/// </summary>
		public static List<NorlaVio.BusinessEntities.ToDoList> FindBy(Constants.ToDoListFields fieldName1, String operatorType1, Object value1, Constants.ToDoListFields fieldName2, String operatorType2, Object value2)
		{
			return DataAccessLayer.ToDoLists.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// joinOperand is passed between the two conditions unchanged; no value is checked at this
		/// layer.
		/// </summary>
		public static List<NorlaVio.BusinessEntities.ToDoList> FindBy(Constants.ToDoListFields fieldName1, String operatorType1, Object value1, String joinOperand, Constants.ToDoListFields fieldName2, String operatorType2, Object value2)
		{
			return DataAccessLayer.ToDoLists.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// The same pattern for three conditions, with joinOperand1 between the first two and
		/// joinOperand2 before the third.
		/// </summary>
		public static List<NorlaVio.BusinessEntities.ToDoList> FindBy(Constants.ToDoListFields fieldName1, String operatorType1, Object value1, String joinOperand1, Constants.ToDoListFields fieldName2, String operatorType2, Object value2, String joinOperand2, Constants.ToDoListFields fieldName3, String operatorType3, Object value3)
		{
			return DataAccessLayer.ToDoLists.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
		}
		
		// ---------------------------------------------
		// Get a list of ToDoLists by a field name and value
		// and sorted by another field
		// ---------------------------------------------
		public static List<NorlaVio.BusinessEntities.ToDoList> FindBy(Constants.ToDoListFields fieldName, Object value, Constants.ToDoListFields sortField)
		{
			return DataAccessLayer.ToDoLists.SelectBy(fieldName, value, sortField);
		}

		public static List<NorlaVio.BusinessEntities.ToDoList> FindBy(Constants.ToDoListFields fieldName, string operatorType, Object value, Constants.ToDoListFields sortField)
		{
			return DataAccessLayer.ToDoLists.SelectBy(fieldName, operatorType, value, sortField);
		}
		// ---------------------------------------------
		// Insert or Update a ToDoList
		// ---------------------------------------------
		public static bool Save(ref NorlaVio.BusinessEntities.ToDoList todolist)
		{
			// Determine if we will be updating or inserting
			bool retVal = false;
			// Update or insert depends only on whether this ID is already stored.
			NorlaVio.BusinessEntities.ToDoList existingToDoList = DataAccessLayer.ToDoLists.SelectById(todolist.ID);
			
			if (existingToDoList != null)
			{
				retVal = DataAccessLayer.ToDoLists.Update(todolist);
			}
			else
			{
				// Insert takes the record by ref, so a reference it assigns comes back to the
				// caller through Save's ref parameter.
				retVal = DataAccessLayer.ToDoLists.Insert(ref todolist);
			}

			return retVal;
		}
		
		// ---------------------------------------------
		// Delete a ToDoList
		// ---------------------------------------------
		public static bool Delete(NorlaVio.BusinessEntities.ToDoList todolist)
		{
			return DataAccessLayer.ToDoLists.Delete(todolist);
		}

		/// <summary>
		/// Forwards to the data layer's DeleteAll; nothing here limits or confirms it.
		/// </summary>
		public static bool DeleteAll()
		{
			return DataAccessLayer.ToDoLists.DeleteAll();
		}

		/// <summary>
		/// Returns one field of the to-do record with ID nID, boxed as an object, so callers must
		/// cast the result to the field's type.
		/// </summary>
		public static object GetField(int nID, Constants.ToDoListFields fieldName)
		{
			// null is returned both for an ID with no record and for a field with no case below.
			// Callers therefore cannot tell either of these apart from a field whose stored value
			// is null.
			object retVal = null;
			// Each call reads the record fresh, so two calls for different fields may see
			// different data if the row changes between them.
			var tList = ToDoLists.FindByID(nID);
			if (tList == null)
				return retVal;

			switch (fieldName)
			{
				// Value-type properties are boxed on assignment. Asking for Active, for example,
				// returns an object that the caller must unbox to that property's own type, and a
				// cast to the wrong type throws InvalidCastException.
				case Constants.ToDoListFields.ID:
					retVal = tList.ID;
					break;
				case Constants.ToDoListFields.ItemName:
					retVal = tList.ItemName;
					break;
				case Constants.ToDoListFields.DueDate:
					retVal = tList.DueDate;
					break;
				case Constants.ToDoListFields.PromptDate:
					retVal = tList.PromptDate;
					break;
				case Constants.ToDoListFields.Description:
					retVal = tList.Description;
					break;
				case Constants.ToDoListFields.StatusID:
					retVal = tList.StatusID;
					break;
				case Constants.ToDoListFields.Active:
					retVal = tList.Active;
					break;
				case Constants.ToDoListFields.Priority:
					retVal = tList.Priority;
					break;
				case Constants.ToDoListFields.AssetID:
					retVal = tList.AssetID;
					break;
				case Constants.ToDoListFields.CustomerID:
					retVal = tList.CustomerID;
					break;
				case Constants.ToDoListFields.DocID:
					retVal = tList.DocID;
					break;
				case Constants.ToDoListFields.EmpID:
					retVal = tList.EmpID;
					break;
				case Constants.ToDoListFields.ProjectID:
					retVal = tList.ProjectID;
					break;
				case Constants.ToDoListFields.JobID:
					retVal = tList.JobID;
					break;
				case Constants.ToDoListFields.StockID:
					retVal = tList.StockID;
					break; 
				default:
					break;
			}

			return retVal;
		}
	}
}
