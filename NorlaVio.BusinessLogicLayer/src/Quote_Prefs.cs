using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;

using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
  /// <summary>
  /// Quoting preferences are used as a single settings row with ID 1, both here and for quote
  /// numbering.
  /// </summary>
  public class Quote_Prefs
  {
	#region "Methods"
	//---------------------------------------------------------------------
	//	Find - get a List of all the Quote_Prefs in the database
	//---------------------------------------------------------------------
	public static List<Quote_Pref> Find()
	{
		return DataAccessLayer.Quote_Prefs.SelectAll();
	}

	//---------------------------------------------------------------------
	//	FindByID - get a specific Quote_Pref by ID
	//---------------------------------------------------------------------
	public static Quote_Pref FindByID(int ID)
	{
		return DataAccessLayer.Quote_Prefs.SelectById(ID);
	}

	//---------------------------------------------------------------------
	//	FindBy - get a list of Quote_Prefs by any field
	//---------------------------------------------------------------------
	public static List<Quote_Pref> FindBy(Quote_PrefFields fieldName, object value)
	{
		return DataAccessLayer.Quote_Prefs.SelectBy(fieldName, value);
	}
	public static List<Quote_Pref> FindBy(Quote_PrefFields fieldName, string operatorType, object value)
	{
		return DataAccessLayer.Quote_Prefs.SelectBy(fieldName, operatorType, value);
	}
	public static List<Quote_Pref> FindBy(Quote_PrefFields fieldName1, string operatorType1, object value1, Quote_PrefFields fieldName2, string operatorType2, object value2)
	{
		return DataAccessLayer.Quote_Prefs.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
	}
	public static List<Quote_Pref> FindBy(Quote_PrefFields fieldName1, string operatorType1, object value1, string joinOperand, Quote_PrefFields fieldName2, string operatorType2, object value2)
	{
		return DataAccessLayer.Quote_Prefs.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
	}
	public static List<Quote_Pref> FindBy(Quote_PrefFields fieldName1, string operatorType1, object value1, string joinOperand1, Quote_PrefFields fieldName2, string operatorType2, object value2, string joinOperand2, Quote_PrefFields fieldName3, string operatorType3, object value3)
	{
		return DataAccessLayer.Quote_Prefs.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
	}
	public static List<Quote_Pref> FindBy(Quote_PrefFields fieldName, object value, Quote_PrefFields sortField)
	{
		return DataAccessLayer.Quote_Prefs.SelectBy(fieldName, value, sortField);
	}
	public static List<Quote_Pref> FindBy(Quote_PrefFields fieldName, string operatorType, object value, Quote_PrefFields sortField)
	{
		return DataAccessLayer.Quote_Prefs.SelectBy(fieldName, operatorType, value, sortField);
	}


	//---------------------------------------------------------------------
	//	Save - update or insert according the whether the ID exist or not
	//---------------------------------------------------------------------
	public static bool Save(ref Quote_Pref quote_pref)
	{
		bool rtnVal = false;
		if (DataAccessLayer.Quote_Prefs.SelectById(quote_pref.ID) != null)
		{
			rtnVal = DataAccessLayer.Quote_Prefs.Update(quote_pref);
		}
		else
		{
			rtnVal = DataAccessLayer.Quote_Prefs.Insert(ref quote_pref);
		}
        return rtnVal;
	}

	//---------------------------------------------------------------------
	//	Delete a specific record
	//---------------------------------------------------------------------
	public static bool Delete(Quote_Pref quote_pref)
	{
		return DataAccessLayer.Quote_Prefs.Delete(quote_pref);
	}

	//---------------------------------------------------------------------
	//	Delete all the records in the Quote_Prefs table in the database
	//---------------------------------------------------------------------
	public static bool DeleteAll()
	{
		return DataAccessLayer.Quote_Prefs.DeleteAll();
	}
    
	//---------------------------------------------------------------------
	//	Business-specific methods would go below...
    //---------------------------------------------------------------------
    private static readonly object _quoteNumLock = new object();

    //Compute the next Quote Number, store it in the field, and increment it
    public static string GetNextQuoteNum()
    {
        lock (_quoteNumLock)
        {
            // Numbering depends on a settings row with ID 1; if it is absent, reading its fields
            // throws.
            Quote_Pref quote_pref = FindByID(1);
            //__________ Convert Text value to integer, add 1, convert to Text
            int nextQuoteNumber = Convert.ToInt32(quote_pref.LastQuoteNum);
            // At Int32.MaxValue this wraps to a negative number, since the code is not checked.
            nextQuoteNumber++;
            quote_pref.LastQuoteNum = nextQuoteNumber.ToString();
            quote_pref.LastQuoteDate = DateTime.Now;
            // The new number is saved before it is returned, but the save result is ignored; the lock
            // keeps callers in this process from reading the same last value and getting the same number.
            Save(ref quote_pref);

            // The prefix is added only when it holds more than white space, e.g. prefix "Q" and last
            // number 41 give "Q42", while an empty prefix gives "42". The stored LastQuoteNum never
            // carries the prefix.
            if (!String.IsNullOrWhiteSpace(quote_pref.QuotePrefix))
            {
                return quote_pref.QuotePrefix + nextQuoteNumber.ToString();
            }
            else
            {
                return nextQuoteNumber.ToString();
            }
        }
    }
    
    //Get the value of a specified Quote_Pref field
    public static object GetField(Quote_PrefFields fieldName)
    {
        // Null is returned for any field without a case.
        object retField = null;
        //Get the up-to-date info about this record from the database, then get the value from the record
        Quote_Pref quote_pref = Quote_Prefs.FindByID(1);

        // Reads the settings row with ID 1 each time, so the value is current but costs a database
        // round trip.
        switch (fieldName)
        {
            case Quote_PrefFields.ID:
                retField = quote_pref.ID;
                break;
            case Quote_PrefFields.Organisation:
                retField = quote_pref.Organisation;
                break;
            case Quote_PrefFields.LastQuoteNum:
                retField = quote_pref.LastQuoteNum;
                break;
            case Quote_PrefFields.LastQuoteDate:
                retField = quote_pref.LastQuoteDate;
                break;
            case Quote_PrefFields.QuotePrefix:
                retField = quote_pref.QuotePrefix;
                break;
            case Quote_PrefFields.AutoQuoteNum:
                retField = quote_pref.AutoQuoteNum;
                break;
            case Quote_PrefFields.AutoQuoteEmail:
                retField = quote_pref.AutoQuoteEmail;
                break;
            case Quote_PrefFields.QuoteEveryChange:
                retField = quote_pref.QuoteEveryChange;
                break;
            case Quote_PrefFields.QuoteCustNotif:
                retField = quote_pref.QuoteCustNotif;
                break;
            case Quote_PrefFields.QuoteSuperNotif:
                retField = quote_pref.QuoteSuperNotif;
                break;
            case Quote_PrefFields.QuoteNotificationEmails:
                retField = quote_pref.QuoteNotificationEmails;
                break;
            case Quote_PrefFields.QuoteForm:
                retField = quote_pref.QuoteForm;
                break;
            case Quote_PrefFields.DefaultAdminPercentage:
                retField = quote_pref.DefaultAdminPercentage;
                break;
            case Quote_PrefFields.DefaultMarginPercentage:
                retField = quote_pref.DefaultMarginPercentage;
                break;
        }
        return retField;
    }
    #endregion
  }
}
