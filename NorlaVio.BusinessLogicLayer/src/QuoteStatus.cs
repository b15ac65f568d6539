/*
 * Static business-layer front for quote status records, forwarding queries, saves and deletes to
 * DataAccessLayer.QuoteStatus and returning its results unchanged. Save first reads the record by
 * ID, then calls Update or Insert depending on whether that read found anything. GetField fetches
 * one status afresh and returns a single property as an object, picked by a QuoteStatusFields
 * value, including the display settings such as colours and font. Nothing is cached or shared
 * between calls.
 */
using System.Collections.Generic;
using System.Linq;
using System.Web;

using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
  /// <summary>
  /// Inside this class the bare name QuoteStatus means this class itself, so the entity is always
  /// written as BusinessEntities.QuoteStatus and the data class as DataAccessLayer.QuoteStatus.
  /// </summary>
  public class QuoteStatus
  {
	#region "Methods"
	//---------------------------------------------------------------------
	//	Find - get a List of all the QuoteStatus in the database
	//---------------------------------------------------------------------
	public static List<BusinessEntities.QuoteStatus> Find()
	{
		// Returns every status row as the data layer gives it, with no filtering here, whether or
		// not IsActive is set.
		return DataAccessLayer.QuoteStatus.SelectAll();
	}

	//---------------------------------------------------------------------
	//	FindByID - get a specific QuoteStatus by ID
	//---------------------------------------------------------------------
	public static BusinessEntities.QuoteStatus FindByID(int ID)
	{
		// A null result is passed on; Save and GetField both depend on null meaning no row has
		// this ID.
		return DataAccessLayer.QuoteStatus.SelectById(ID);
	}

	//---------------------------------------------------------------------
	//	FindBy - get a list of QuoteStatus by any field
	//---------------------------------------------------------------------
	public static List<BusinessEntities.QuoteStatus> FindBy(QuoteStatusFields fieldName, object value)
	{
		// Single condition with no operatorType; the comparison applied is the data layer
		// overload's own.
		return DataAccessLayer.QuoteStatus.SelectBy(fieldName, value);
	}
	public static List<BusinessEntities.QuoteStatus> FindBy(QuoteStatusFields fieldName, string operatorType, object value)
	{
		// operatorType goes through as a bare string, with no checks in this layer.
		return DataAccessLayer.QuoteStatus.SelectBy(fieldName, operatorType, value);
	}
	public static List<BusinessEntities.QuoteStatus> FindBy(QuoteStatusFields fieldName1, string operatorType1, object value1, QuoteStatusFields fieldName2, string operatorType2, object value2)
	{
		// No joinOperand is taken, so the way the two conditions combine is fixed by the data
		// layer overload called.
		return DataAccessLayer.QuoteStatus.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
	}
	public static List<BusinessEntities.QuoteStatus> FindBy(QuoteStatusFields fieldName1, string operatorType1, object value1, string joinOperand, QuoteStatusFields fieldName2, string operatorType2, object value2)
	{
		// joinOperand is passed through as given, placed between the two conditions in argument
		// order.
		return DataAccessLayer.QuoteStatus.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
	}
	public static List<BusinessEntities.QuoteStatus> FindBy(QuoteStatusFields fieldName1, string operatorType1, object value1, string joinOperand1, QuoteStatusFields fieldName2, string operatorType2, object value2, string joinOperand2, QuoteStatusFields fieldName3, string operatorType3, object value3)
	{
		// Two join strings are forwarded: joinOperand1 sits between conditions one and two, and
		// joinOperand2 between two and three.
		return DataAccessLayer.QuoteStatus.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
	}
	public static List<BusinessEntities.QuoteStatus> FindBy(QuoteStatusFields fieldName, object value, QuoteStatusFields sortField)
	{
		// sortField sets the field the returned list is ordered by; only the single-condition
		// forms take one.
		return DataAccessLayer.QuoteStatus.SelectBy(fieldName, value, sortField);
	}
	public static List<BusinessEntities.QuoteStatus> FindBy(QuoteStatusFields fieldName, string operatorType, object value, QuoteStatusFields sortField)
	{
		// Same as the overload above, with an explicit comparison string added.
		return DataAccessLayer.QuoteStatus.SelectBy(fieldName, operatorType, value, sortField);
	}


	//---------------------------------------------------------------------
	//	Save - update or insert according the whether the ID exist or not
	//---------------------------------------------------------------------
	public static bool Save(ref BusinessEntities.QuoteStatus quotestatus)
	{
		// Always overwritten by one of the branches below; the caller sees the data layer's own
		// success flag.
		bool rtnVal = false;
		// An extra read decides update versus insert. A status whose ID has no row, for example
		// one never saved, is inserted; otherwise it is updated.
		if (DataAccessLayer.QuoteStatus.SelectById(quotestatus.ID) != null)
		{
			rtnVal = DataAccessLayer.QuoteStatus.Update(quotestatus);
		}
		else
		{
			// Insert gets the entity by ref, and the ref on Save passes any reference Insert
			// assigns back on to the caller.
			rtnVal = DataAccessLayer.QuoteStatus.Insert(ref quotestatus);
		}
        // A false here comes only from Update or Insert; Save adds no failure cases of its own.
        return rtnVal;
	}

	//---------------------------------------------------------------------
	//	Delete a specific record
	//---------------------------------------------------------------------
	public static bool Delete(BusinessEntities.QuoteStatus quotestatus)
	{
		// Forwards the whole status entity; the data layer decides which of its properties
		// identify the row.
		return DataAccessLayer.QuoteStatus.Delete(quotestatus);
	}

	//---------------------------------------------------------------------
	//	Delete all the records in the QuoteStatus table in the database
	//---------------------------------------------------------------------
	public static bool DeleteAll()
	{
		// Clears every status row with no condition, including active ones.
		return DataAccessLayer.QuoteStatus.DeleteAll();
	}
    
	//---------------------------------------------------------------------
	//	Business-specific methods would go below...
    //---------------------------------------------------------------------

    //Get the value of a specified QuoteStatus field
    public static object GetField(int nID, QuoteStatusFields fieldName)
    {
        // Remains null for an unknown ID and for any fieldName that no case below handles.
        object retField = null;
        //Get the up-to-date info about this record from the database, then get the value from the record
        BusinessEntities.QuoteStatus quotestatus = QuoteStatus.FindByID(nID);
        if (quotestatus == null)
            return retField;

        // Reads the status with ID nID; with no such row the result is null.
        switch (fieldName)
        {
            // Every case boxes the property into object, so the caller has to cast it back to that
            // property's type, for example to read IsActive as a bool.
            case QuoteStatusFields.ID:
                retField = quotestatus.ID;
                break;
            case QuoteStatusFields.StatusCode:
                retField = quotestatus.StatusCode;
                break;
            case QuoteStatusFields.Description:
                retField = quotestatus.Description;
                break;
            case QuoteStatusFields.IsActive:
                retField = quotestatus.IsActive;
                break;
            // OpenQuotesList is returned as stored, with no conversion in this layer.
            case QuoteStatusFields.OpenQuotesList:
                retField = quotestatus.OpenQuotesList;
                break;
            // The colour and font cases return the stored values unchanged; nothing here converts
            // them into drawing types.
            case QuoteStatusFields.BackColor1:
                retField = quotestatus.BackColor1;
                break;
            case QuoteStatusFields.BackColor2:
                retField = quotestatus.BackColor2;
                break;
            case QuoteStatusFields.ForeColor:
                retField = quotestatus.ForeColor;
                break;
            case QuoteStatusFields.Font:
                retField = quotestatus.Font;
                break;
            case QuoteStatusFields.FontStyle:
                retField = quotestatus.FontStyle;
                break;
        }
        // Each call does its own database read, so reading several fields of one status means one
        // lookup per field.
        return retField;
    }
    #endregion
  }
}
