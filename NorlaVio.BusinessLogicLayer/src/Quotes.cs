/*
 * Static business-layer entry point for quote records, forwarding each query, save and delete to
 * DataAccessLayer.Quotes and returning its results unchanged. Save reads the record by ID first.
 * If a row comes back it updates, and if not it inserts, passing the entity by ref so the caller
 * sees what Insert returns. GetField re-reads one quote by ID and returns one property as an
 * object, picked by a QuoteFields value. No state is kept here, so the methods can be called in
 * any order.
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
  /// All members are static and there are no fields, so every call starts from the database alone.
  /// </summary>
  public class Quotes
  {
	#region "Methods"
	//---------------------------------------------------------------------
	//	Find - get a List of all the Quotes in the database
	//---------------------------------------------------------------------
	public static List<Quote> Find()
	{
		// The full list is returned as the data layer builds it, with no filtering added here.
		return DataAccessLayer.Quotes.SelectAll();
	}

	//---------------------------------------------------------------------
	//	FindByID - get a specific Quote by ID
	//---------------------------------------------------------------------
	public static Quote FindByID(int ID)
	{
		// Returns the data layer's result unchanged, including null when nothing matches; Save and
		// GetField branch on that null.
		return DataAccessLayer.Quotes.SelectById(ID);
	}

	//---------------------------------------------------------------------
	//	FindBy - get a list of Quotes by any field
	//---------------------------------------------------------------------
	public static List<Quote> FindBy(QuoteFields fieldName, object value)
	{
		// Single-condition query with no operatorType, so the comparison is whatever this data
		// layer overload uses.
		return DataAccessLayer.Quotes.SelectBy(fieldName, value);
	}
	public static List<Quote> FindBy(QuoteFields fieldName, string operatorType, object value)
	{
		// operatorType is a free string passed through with no checking here.
		return DataAccessLayer.Quotes.SelectBy(fieldName, operatorType, value);
	}
	public static List<Quote> FindBy(QuoteFields fieldName1, string operatorType1, object value1, QuoteFields fieldName2, string operatorType2, object value2)
	{
		// Without a joinOperand argument, how the two conditions are combined is decided by the
		// data layer overload, not here.
		return DataAccessLayer.Quotes.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
	}
	public static List<Quote> FindBy(QuoteFields fieldName1, string operatorType1, object value1, string joinOperand, QuoteFields fieldName2, string operatorType2, object value2)
	{
		// joinOperand is forwarded untouched and sits between the first and second condition in
		// argument order.
		return DataAccessLayer.Quotes.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
	}
	public static List<Quote> FindBy(QuoteFields fieldName1, string operatorType1, object value1, string joinOperand1, QuoteFields fieldName2, string operatorType2, object value2, string joinOperand2, QuoteFields fieldName3, string operatorType3, object value3)
	{
		// joinOperand1 sits between conditions one and two, and joinOperand2 between two and
		// three; all strings go through as given.
		return DataAccessLayer.Quotes.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
	}
	public static List<Quote> FindBy(QuoteFields fieldName, object value, QuoteFields sortField)
	{
		// sortField picks the field the result list is ordered by; only the single-condition forms
		// accept one.
		return DataAccessLayer.Quotes.SelectBy(fieldName, value, sortField);
	}
	public static List<Quote> FindBy(QuoteFields fieldName, string operatorType, object value, QuoteFields sortField)
	{
		return DataAccessLayer.Quotes.SelectBy(fieldName, operatorType, value, sortField);
	}


	//---------------------------------------------------------------------
	//	Save - update or insert according the whether the ID exist or not
	//---------------------------------------------------------------------
	public static bool Save(ref Quote quot)
	{
		// Replaced in either branch, so the bool returned is exactly the data layer's report.
		bool rtnVal = false;
		// A lookup by quot.ID picks the path. A quote whose ID already has a row is updated; one
		// whose ID has none, for example a quote built in memory and never saved, is inserted.
		if (DataAccessLayer.Quotes.SelectById(quot.ID) != null)
		{
            rtnVal = DataAccessLayer.Quotes.Update(quot);
		}
		else
		{
            // Insert receives the entity by ref, and Save's ref parameter passes any reference it
            // assigns back on to the caller.
            rtnVal = DataAccessLayer.Quotes.Insert(ref quot);
		}
        return rtnVal;
	}

	//---------------------------------------------------------------------
	//	Delete a specific record
	//---------------------------------------------------------------------
	public static bool Delete(Quote quot)
	{
		// The whole quote is forwarded; the data layer decides which properties identify the row
		// to remove.
		return DataAccessLayer.Quotes.Delete(quot);
	}

	//---------------------------------------------------------------------
	//	Delete all the records in the Quotes table in the database
	//---------------------------------------------------------------------
	public static bool DeleteAll()
	{
		// Removes every quote row in one call, with no condition.
		return DataAccessLayer.Quotes.DeleteAll();
	}
    
	//---------------------------------------------------------------------
	//	Business-specific methods would go below...
    //---------------------------------------------------------------------

    //Get the value of a specified Quote field
    public static object GetField(int nID, QuoteFields fieldName)
    {
        // Left null when the quote does not exist or when fieldName matches none of the cases
        // below.
        object retField = null;
        //Get the up-to-date info about this record from the database, then get the value from the record
        Quote quote = Quotes.FindByID(nID);
        if (quote == null)
            return retField;

        // Reads the quote with ID nID; a missing row gives null.
        switch (fieldName)
        {
            // Every case boxes the property into object, so callers must cast back to the
            // property's own type.
            case QuoteFields.ID:
                retField = quote.ID;
                break;
            case QuoteFields.QuoteNum:
                retField = quote.QuoteNum;
                break;
            case QuoteFields.CustomerID:
                retField = quote.CustomerID;
                break;
            case QuoteFields.RequestedBy:
                retField = quote.RequestedBy;
                break;
            case QuoteFields.CreatedBy:
                retField = quote.CreatedBy;
                break;
            case QuoteFields.Supervisor:
                retField = quote.Supervisor;
                break;
            case QuoteFields.QuoteDateTime:
                retField = quote.QuoteDateTime;
                break;
            // QuoteValue is returned as stored; nothing here recomputes it from the quote's items.
            case QuoteFields.QuoteValue:
                retField = quote.QuoteValue;
                break;
            case QuoteFields.Notes:
                retField = quote.Notes;
                break;
            case QuoteFields.Comments:
                retField = quote.Comments;
                break;
            // AdminPercentage, Margin and MarginOnCOGSOnly are read straight from the record, with
            // no defaulting from other settings in this method.
            case QuoteFields.AdminPercentage:
                retField = quote.AdminPercentage;
                break;
            case QuoteFields.Margin:
                retField = quote.Margin;
                break;
            case QuoteFields.MarginOnCOGSOnly:
                retField = quote.MarginOnCOGSOnly;
                break;
        }
        // Every call re-reads the quote, so fetching several fields costs one database lookup
        // each.
        return retField;
    }
	#endregion
  }
}
