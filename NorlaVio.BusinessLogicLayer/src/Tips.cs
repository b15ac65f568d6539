using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;


namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Business-rule wrapper for tips; each method calls the data access method of the same name.
	/// </summary>
	public class Tips
	{
		// ---------------------------------------------
		// Get a list of all Tip objects
		// ---------------------------------------------
		public static List<NorlaVio.BusinessEntities.Tip> Find()
		{
			return DataAccessLayer.Tips.SelectAll();
		}

		// ---------------------------------------------
		// Select a specific Tip by ID
		// ---------------------------------------------
		public static NorlaVio.BusinessEntities.Tip FindByID(Int32 ID)
		{
			return DataAccessLayer.Tips.SelectById(ID);
		}

		// ---------------------------------------------
		// Get a list of Tips by a field name and value
		// ---------------------------------------------
		public static List<NorlaVio.BusinessEntities.Tip> FindBy(Constants.TipFields fieldName, Object value)
		{
			return DataAccessLayer.Tips.SelectBy(fieldName, value);
		}
		public static List<NorlaVio.BusinessEntities.Tip> FindBy(Constants.TipFields fieldName, String operatorType, Object value)
		{
			return DataAccessLayer.Tips.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Two field and value pairs; how they are combined is left to the data access layer.
		/// </summary>
		public static List<NorlaVio.BusinessEntities.Tip> FindBy(Constants.TipFields fieldName1, Object value1, Constants.TipFields fieldName2, Object value2)
		{
			return DataAccessLayer.Tips.SelectBy(fieldName1, value1, fieldName2, value2);
		}
		
		// ---------------------------------------------
		// Get a list of Tips by a field name and value
		// and sorted by another field
		// ---------------------------------------------
		public static List<NorlaVio.BusinessEntities.Tip> FindBy(Constants.TipFields fieldName, Object value, Constants.TipFields sortField)
		{
			return DataAccessLayer.Tips.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Operator-based search with results ordered by the sort field.
		/// </summary>
		public static List<NorlaVio.BusinessEntities.Tip> FindBy(Constants.TipFields fieldName, string operatorType, Object value, Constants.TipFields sortField)
		{
			return DataAccessLayer.Tips.SelectBy(fieldName, operatorType, value, sortField);
		}
		// ---------------------------------------------
		// Insert or Update a Tip
		// ---------------------------------------------
		public static bool Save(ref NorlaVio.BusinessEntities.Tip tip)
		{
			// Determine if we will be updating or inserting
			bool retVal = false;
			// The ID chooses the path: if no tip with that ID exists, the tip is inserted.
			NorlaVio.BusinessEntities.Tip existingTip = DataAccessLayer.Tips.SelectById(tip.ID);
			
			if (existingTip != null)
			{
				retVal = DataAccessLayer.Tips.Update(tip);
			}
			else
			{
				// By ref so the inserted tip, with any ID the store assigns, reaches the caller.
				retVal = DataAccessLayer.Tips.Insert(ref tip);
			}

			return retVal;
		}
		
		// ---------------------------------------------
		// Delete a Tip
		// ---------------------------------------------
		public static bool Delete(NorlaVio.BusinessEntities.Tip tip)
		{
			return DataAccessLayer.Tips.Delete(tip);
		}
	}
}
