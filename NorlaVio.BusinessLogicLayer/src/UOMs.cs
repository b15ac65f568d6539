using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;


namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Business-rule wrapper for units of measure; each call goes straight to the data access
	/// method of the same name.
	/// </summary>
	public class UOMs
	{
		// ---------------------------------------------
		// Get a list of all UOM objects
		// ---------------------------------------------
		public static List<NorlaVio.BusinessEntities.UOM> Find()
		{
			return DataAccessLayer.UOMs.SelectAll();
		}

		// ---------------------------------------------
		// Select a specific UOM by ID
		// ---------------------------------------------
		public static NorlaVio.BusinessEntities.UOM FindByID(Int32 ID)
		{
			return DataAccessLayer.UOMs.SelectById(ID);
		}

		// ---------------------------------------------
		// Get a list of UOMs by a field name and value
		// ---------------------------------------------
		public static List<NorlaVio.BusinessEntities.UOM> FindBy(Constants.UOMFields fieldName, Object value)
		{
			return DataAccessLayer.UOMs.SelectBy(fieldName, value);
		}
		public static List<NorlaVio.BusinessEntities.UOM> FindBy(Constants.UOMFields fieldName, String operatorType, Object value)
		{
			return DataAccessLayer.UOMs.SelectBy(fieldName, operatorType, value);
		}

		// ---------------------------------------------
		// Get a list of UOMs by a field name and value
		// and sorted by another field
		// ---------------------------------------------
		public static List<NorlaVio.BusinessEntities.UOM> FindBy(Constants.UOMFields fieldName, Object value, Constants.UOMFields sortField)
		{
			return DataAccessLayer.UOMs.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Operator-based search with results ordered by the sort field.
		/// </summary>
		public static List<NorlaVio.BusinessEntities.UOM> FindBy(Constants.UOMFields fieldName, string operatorType, Object value, Constants.UOMFields sortField)
		{
			return DataAccessLayer.UOMs.SelectBy(fieldName, operatorType, value, sortField);
		}

		// ---------------------------------------------
		// Insert or Update a UOM
		// ---------------------------------------------
		public static bool Save(ref NorlaVio.BusinessEntities.UOM uom)
		{
			// Determine if we will be updating or inserting
			bool retVal = false;
			// The ID lookup decides between update and insert.
			NorlaVio.BusinessEntities.UOM existingUOM = DataAccessLayer.UOMs.SelectById(uom.ID);
			
			if (existingUOM != null)
			{
				retVal = DataAccessLayer.UOMs.Update(uom);
			}
			else
			{
				// By ref so the inserted unit of measure, with any assigned ID, reaches the
				// caller.
				retVal = DataAccessLayer.UOMs.Insert(ref uom);
			}

			return retVal;
		}
		
		// ---------------------------------------------
		// Delete a UOM
		// ---------------------------------------------
		public static bool Delete(NorlaVio.BusinessEntities.UOM uom)
		{
			return DataAccessLayer.UOMs.Delete(uom);
		}
	}
}
