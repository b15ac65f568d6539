/*
 * Static business-layer wrapper for Receipt records, forwarding queries, saves and single deletes
 * to DataAccessLayer.Receipts and returning their results as they come back. Save reads the record
 * by ID first to choose between update and insert. The class keeps no state of its own.
 */
using System.Collections.Generic;
using System.Web;

using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
  /// <summary>
  /// No fields and only static members, so each call depends only on the database.
  /// </summary>
  public class Receipts
  {
	#region "Methods"
	//---------------------------------------------------------------------
	//	Find - get a List of all the Receipts in the database
	//---------------------------------------------------------------------
	public static List<Receipt> Find()
	{
		// Returns every receipt row unfiltered.
		return DataAccessLayer.Receipts.SelectAll();
	}

	//---------------------------------------------------------------------
	//	FindByID - get a specific Receipt by ID
	//---------------------------------------------------------------------
	public static Receipt FindByID(int ID)
	{
		// Passes on the data layer's result, including null for an unknown ID; Save relies on that
		// null.
		return DataAccessLayer.Receipts.SelectById(ID);
	}

	//---------------------------------------------------------------------
	//	FindBy - get a list of Receipts by any field
	//---------------------------------------------------------------------
	public static List<Receipt> FindBy(ReceiptFields fieldName, object value)
	{
		// Single condition with no operatorType; the comparison applied is set by the data layer
		// overload.
		return DataAccessLayer.Receipts.SelectBy(fieldName, value);
	}
	public static List<Receipt> FindBy(ReceiptFields fieldName, string operatorType, object value)
	{
		// operatorType is forwarded as a string with no check here.
		return DataAccessLayer.Receipts.SelectBy(fieldName, operatorType, value);
	}
	public static List<Receipt> FindBy(ReceiptFields fieldName, object value, ReceiptFields sortField)
	{
		// sortField names the field the returned list is ordered by.
		return DataAccessLayer.Receipts.SelectBy(fieldName, value, sortField);
	}
	public static List<Receipt> FindBy(ReceiptFields fieldName, string operatorType, object value, ReceiptFields sortField)
	{
		return DataAccessLayer.Receipts.SelectBy(fieldName, operatorType, value, sortField);
	}


	//---------------------------------------------------------------------
	//	Save - update or insert according the whether the ID exist or not
	//---------------------------------------------------------------------
	public static bool Save(ref Receipt receipt)
	{
		// Replaced in whichever branch runs, so the bool returned is the data layer's own.
		bool rtnVal = false;
		// The lookup by receipt.ID decides the path. An existing row is updated; a receipt whose
		// ID has no row, for example one never saved, is inserted.
		if (DataAccessLayer.Receipts.SelectById(receipt.ID) != null)
		{
			rtnVal = DataAccessLayer.Receipts.Update(receipt);
		}
		else
		{
			// Insert takes the entity by ref, and Save's ref parameter hands any reference Insert
			// assigns back on to the caller.
			rtnVal = DataAccessLayer.Receipts.Insert(ref receipt);
		}
        return rtnVal;
	}

	//---------------------------------------------------------------------
	//	Delete a specific record
	//---------------------------------------------------------------------
	public static bool Delete(Receipt receipt)
	{
		// Forwards the whole receipt; which properties pick the row is up to the data layer.
		return DataAccessLayer.Receipts.Delete(receipt);
	}
    #endregion
  }
}
