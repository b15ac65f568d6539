/*
 * Static business-layer wrapper for RailOperation records, forwarding list, lookup, filtered and
 * sorted queries, saves and single-record deletes to DataAccessLayer.RailOperations and returning
 * their results unchanged. Save first looks the record up by ID and updates it if found, otherwise
 * inserts it. The class offers no bulk delete and no per-field reader, and it keeps no state
 * between calls.
 */
using System.Collections.Generic;
using System.Web;

using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
  /// <summary>
  /// Only static members and no fields; all state lives in the database.
  /// </summary>
  public class RailOperations
  {
	#region "Methods"
	//---------------------------------------------------------------------
	//	Find - get a List of all the RailOperations in the database
	//---------------------------------------------------------------------
	public static List<RailOperation> Find()
	{
		// Returns every row exactly as the data layer lists it.
		return DataAccessLayer.RailOperations.SelectAll();
	}

	//---------------------------------------------------------------------
	//	FindByID - get a specific RailOperation by ID
	//---------------------------------------------------------------------
	public static RailOperation FindByID(int ID)
	{
		// A null result is passed straight on, and Save treats null as "no row with this ID".
		return DataAccessLayer.RailOperations.SelectById(ID);
	}

	//---------------------------------------------------------------------
	//	FindBy - get a list of RailOperations by any field
	//---------------------------------------------------------------------
	public static List<RailOperation> FindBy(RailOperationFields fieldName, object value)
	{
		// Single condition with no operatorType; the comparison used is the data layer overload's
		// own.
		return DataAccessLayer.RailOperations.SelectBy(fieldName, value);
	}
	public static List<RailOperation> FindBy(RailOperationFields fieldName, string operatorType, object value)
	{
		// operatorType is a plain string forwarded with no validation here.
		return DataAccessLayer.RailOperations.SelectBy(fieldName, operatorType, value);
	}
	public static List<RailOperation> FindBy(RailOperationFields fieldName, object value, RailOperationFields sortField)
	{
		// sortField sets the field the returned list is ordered by.
		return DataAccessLayer.RailOperations.SelectBy(fieldName, value, sortField);
	}
	public static List<RailOperation> FindBy(RailOperationFields fieldName, string operatorType, object value, RailOperationFields sortField)
	{
		return DataAccessLayer.RailOperations.SelectBy(fieldName, operatorType, value, sortField);
	}


	//---------------------------------------------------------------------
	//	Save - update or insert according the whether the ID exist or not
	//---------------------------------------------------------------------
	public static bool Save(ref RailOperation railoperation)
	{
		// Always overwritten by a branch below, so the caller gets Update's or Insert's own
		// result.
		bool rtnVal = false;
		// An extra read chooses the path: a found ID updates the row, while an ID with no row, for
		// example a record never saved, is inserted.
		if (DataAccessLayer.RailOperations.SelectById(railoperation.ID) != null)
		{
			rtnVal = DataAccessLayer.RailOperations.Update(railoperation);
		}
		else
		{
			// Insert takes the entity by ref, so any reference it assigns back reaches the caller
			// through Save's ref parameter.
			rtnVal = DataAccessLayer.RailOperations.Insert(ref railoperation);
		}
        return rtnVal;
	}

	//---------------------------------------------------------------------
	//	Delete a specific record
	//---------------------------------------------------------------------
	public static bool Delete(RailOperation railoperation)
	{
		// The whole entity is forwarded; the data layer decides which properties identify the row.
		return DataAccessLayer.RailOperations.Delete(railoperation);
	}
    #endregion
  }
}
