/*
 * Exposes time-sheet activity records to callers through static methods that forward to the
 * matching DataAccessLayer class, with no checks or caching of their own. Each lookup passes its
 * arguments down unchanged, so filtering and sorting are decided entirely below this layer. The
 * only logic here is Save, which queries by ID first and picks an update or an insert from the
 * result. No call order between the methods is required.
 */
using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;


namespace NorlaVio.BusinessLogicLayer
{
	public class TimeSheetActivitys
	{
		// ---------------------------------------------
		// Get a list of all TimeSheetActivity objects
		// ---------------------------------------------
		public static List<NorlaVio.BusinessEntities.TimeSheetActivity> Find()
		{
			return DataAccessLayer.TimeSheetActivitys.SelectAll();
		}

		// ---------------------------------------------
		// Select a specific TimeSheetActivity by ID
		// ---------------------------------------------
		public static NorlaVio.BusinessEntities.TimeSheetActivity FindByID(Int32 ID)
		{
			return DataAccessLayer.TimeSheetActivitys.SelectById(ID);
		}

		// ---------------------------------------------
		// Get a list of TimeSheetActivitys by a field name and value
		// ---------------------------------------------
		public static List<NorlaVio.BusinessEntities.TimeSheetActivity> FindBy(Constants.TimeSheetActivityFields fieldName, Object value)
		{
			return DataAccessLayer.TimeSheetActivitys.SelectBy(fieldName, value);
		}
		public static List<NorlaVio.BusinessEntities.TimeSheetActivity> FindBy(Constants.TimeSheetActivityFields fieldName, String operatorType, Object value)
		{
			return DataAccessLayer.TimeSheetActivitys.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Two conditions, each with its own field, operator and value. This overload takes no join
		/// operand, so how the conditions combine is fixed by the data-layer method it calls.
		/// </summary>
		public static List<NorlaVio.BusinessEntities.TimeSheetActivity> FindBy(Constants.TimeSheetActivityFields fieldName1, String operatorType1, Object value1, Constants.TimeSheetActivityFields fieldName2, String operatorType2, Object value2)
		{
			return DataAccessLayer.TimeSheetActivitys.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
		}
		
		// ---------------------------------------------
		// Get a list of TimeSheetActivitys by a field name and value
		// and sorted by another field
		// ---------------------------------------------
		public static List<NorlaVio.BusinessEntities.TimeSheetActivity> FindBy(Constants.TimeSheetActivityFields fieldName, Object value, Constants.TimeSheetActivityFields sortField)
		{
			return DataAccessLayer.TimeSheetActivitys.SelectBy(fieldName, value, sortField);
		}

		public static List<NorlaVio.BusinessEntities.TimeSheetActivity> FindBy(Constants.TimeSheetActivityFields fieldName, string operatorType, Object value, Constants.TimeSheetActivityFields sortField)
		{
			return DataAccessLayer.TimeSheetActivitys.SelectBy(fieldName, operatorType, value, sortField);
		}
		// ---------------------------------------------
		// Insert or Update a TimeSheetActivity
		// ---------------------------------------------
		public static bool Save(ref NorlaVio.BusinessEntities.TimeSheetActivity timesheetactivity)
		{
			// Determine if we will be updating or inserting
			bool retVal = false;
			// Existence is decided by ID alone. A stored record with the same ID means update, and
			// an ID that matches no stored row, such as a new entity's, goes to Insert.
			NorlaVio.BusinessEntities.TimeSheetActivity existingTimeSheetActivity = DataAccessLayer.TimeSheetActivitys.SelectById(timesheetactivity.ID);
			
			if (existingTimeSheetActivity != null)
			{
				retVal = DataAccessLayer.TimeSheetActivitys.Update(timesheetactivity);
			}
			else
			{
				// Insert takes the entity by ref, so any reference it assigns reaches the caller's
				// variable through Save's own ref parameter.
				retVal = DataAccessLayer.TimeSheetActivitys.Insert(ref timesheetactivity);
			}

			// retVal is set in both branches, so the initial false is never what gets returned.
			return retVal;
		}
		
		// ---------------------------------------------
		// Delete a TimeSheetActivity
		// ---------------------------------------------
		public static bool Delete(NorlaVio.BusinessEntities.TimeSheetActivity timesheetactivity)
		{
			return DataAccessLayer.TimeSheetActivitys.Delete(timesheetactivity);
		}
	}
}
