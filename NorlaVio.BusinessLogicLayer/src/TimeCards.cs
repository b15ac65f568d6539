using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Business-rule wrapper for time cards; each method passes straight through to the data access
	/// layer of the same name.
	/// </summary>
	public class TimeCards
	{
		// ---------------------------------------------
		// Get a list of all TimeCard objects
		// ---------------------------------------------
		public static List<NorlaVio.BusinessEntities.TimeCard> Find()
		{
			return DataAccessLayer.TimeCards.SelectAll();
		}

		// ---------------------------------------------
		// Select a specific TimeCard by ID
		// ---------------------------------------------
		public static NorlaVio.BusinessEntities.TimeCard FindByID(Int32 ID)
		{
			return DataAccessLayer.TimeCards.SelectById(ID);
		}

		// ---------------------------------------------
		// Get a list of TimeCards by a field name and value
		// ---------------------------------------------
		public static List<NorlaVio.BusinessEntities.TimeCard> FindBy(Constants.TimeCardFields fieldName, Object value)
		{
			return DataAccessLayer.TimeCards.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Same search as above, but the caller chooses the comparison operator as a string, passed
		/// on unchanged.
		/// </summary>
		public static List<NorlaVio.BusinessEntities.TimeCard> FindBy(Constants.TimeCardFields fieldName, String operatorType, Object value)
		{
			return DataAccessLayer.TimeCards.SelectBy(fieldName, operatorType, value);
		}

		// ---------------------------------------------
		// Get a list of TimeCards by a field name and value
		// and sorted by another field
		// ---------------------------------------------
		public static List<NorlaVio.BusinessEntities.TimeCard> FindBy(Constants.TimeCardFields fieldName, Object value, Constants.TimeCardFields sortField)
		{
			return DataAccessLayer.TimeCards.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Operator-based search with results ordered by the sort field.
		/// </summary>
		public static List<NorlaVio.BusinessEntities.TimeCard> FindBy(Constants.TimeCardFields fieldName, string operatorType, Object value, Constants.TimeCardFields sortField)
		{
			return DataAccessLayer.TimeCards.SelectBy(fieldName, operatorType, value, sortField);
		}

		// ---------------------------------------------
		// Insert or Update a TimeCard
		// ---------------------------------------------
		public static bool Save(ref NorlaVio.BusinessEntities.TimeCard timecard)
		{
			// Determine if we will be updating or inserting
			bool retVal = false;
			// The ID alone decides insert or update: an ID with no stored card, such as a new
			// card's default, leads to an insert.
			NorlaVio.BusinessEntities.TimeCard existingTimeCard = DataAccessLayer.TimeCards.SelectById(timecard.ID);
			
			if (existingTimeCard != null)
			{
				retVal = DataAccessLayer.TimeCards.Update(timecard);
			}
			else
			{
				// Passed by ref so the insert can hand back the stored card, for example with its
				// assigned ID.
				retVal = DataAccessLayer.TimeCards.Insert(ref timecard);
			}

			return retVal;
		}
		
		// ---------------------------------------------
		// Delete a TimeCard
		// ---------------------------------------------
		public static bool Delete(NorlaVio.BusinessEntities.TimeCard timecard)
		{
			return DataAccessLayer.TimeCards.Delete(timecard);
		}
	}
}
