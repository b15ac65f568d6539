using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;


namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Business-rule wrapper for units; each call goes straight to the data access method of the
	/// same name.
	/// </summary>
	public class Units
	{
		// ---------------------------------------------
		// Get a list of all Unit objects
		// ---------------------------------------------
		public static List<NorlaVio.BusinessEntities.Unit> Find()
		{
			return DataAccessLayer.Units.SelectAll();
		}

		// ---------------------------------------------
		// Select a specific Unit by ID
		// ---------------------------------------------
		public static NorlaVio.BusinessEntities.Unit FindByID(Int32 ID)
		{
			return DataAccessLayer.Units.SelectById(ID);
		}

		// ---------------------------------------------
		// Get a list of Units by a field name and value
		// ---------------------------------------------
		public static List<NorlaVio.BusinessEntities.Unit> FindBy(Constants.UnitFields fieldName, Object value)
		{
			return DataAccessLayer.Units.SelectBy(fieldName, value);
		}

		public static List<NorlaVio.BusinessEntities.Unit> FindBy(Constants.UnitFields fieldName, String operatorType, Object value)
		{
			return DataAccessLayer.Units.SelectBy(fieldName, operatorType, value);
		}

		// ---------------------------------------------
		// Get a list of Units by a field name and value
		// and sorted by another field
		// ---------------------------------------------
		public static List<NorlaVio.BusinessEntities.Unit> FindBy(Constants.UnitFields fieldName, Object value, Constants.UnitFields sortField)
		{
			return DataAccessLayer.Units.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Operator-based search with results ordered by the sort field.
		/// </summary>
		public static List<NorlaVio.BusinessEntities.Unit> FindBy(Constants.UnitFields fieldName, string operatorType, Object value, Constants.UnitFields sortField)
		{
			return DataAccessLayer.Units.SelectBy(fieldName, operatorType, value, sortField);
		}

		// ---------------------------------------------
		// Insert or Update a Unit
		// ---------------------------------------------
		public static bool Save(ref NorlaVio.BusinessEntities.Unit unit)
		{
			// Determine if we will be updating or inserting
			bool retVal = false;
			// An ID with no stored unit leads to an insert; an existing ID overwrites that row.
			NorlaVio.BusinessEntities.Unit existingUnit = DataAccessLayer.Units.SelectById(unit.ID);
			
			if (existingUnit != null)
			{
				retVal = DataAccessLayer.Units.Update(unit);
			}
			else
			{
				// By ref so the inserted unit, with any assigned ID, reaches the caller.
				retVal = DataAccessLayer.Units.Insert(ref unit);
			}

			return retVal;
		}
		
		// ---------------------------------------------
		// Delete a Unit
		// ---------------------------------------------
		public static bool Delete(NorlaVio.BusinessEntities.Unit unit)
		{
			return DataAccessLayer.Units.Delete(unit);
		}
	}
}
