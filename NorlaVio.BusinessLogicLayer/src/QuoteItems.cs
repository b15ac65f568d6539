/*
 * Static pass-through layer for quote line records: each query, save and delete is forwarded
 * unchanged to the matching method on DataAccessLayer.QuoteItems, and its list, record or bool
 * result comes back as is. Save is the one method that makes a choice of its own. It looks the
 * record up by ID, then either updates or inserts. GetField re-reads one record by ID and returns
 * a single property, picked by a QuoteItemFields value. The class keeps no state, so the calls
 * need no particular order.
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
  /// Only static members and no fields, so nothing is carried from one call to the next except what
  /// is in the database.
  /// </summary>
  public class QuoteItems
  {
    #region "Methods"
    //---------------------------------------------------------------------
    //	Find - get a List of all the QuoteItems in the database
    //---------------------------------------------------------------------
    public static List<QuoteItem> Find()
    {
      // The list comes straight from SelectAll; no filtering or sorting is added here.
      return DataAccessLayer.QuoteItems.SelectAll();
    }

    //---------------------------------------------------------------------
    //	FindByID - get a specific QuoteItem by ID
    //---------------------------------------------------------------------
    public static QuoteItem FindByID(int ID)
    {
      // Whatever SelectById returns is passed on, including null. Save reads a non-null result as
      // "row exists", and GetField reads null as "no such row".
      return DataAccessLayer.QuoteItems.SelectById(ID);
    }

    //---------------------------------------------------------------------
    //	FindBy - get a list of QuoteItems by any field
    //---------------------------------------------------------------------
    public static List<QuoteItem> FindBy(QuoteItemFields fieldName, object value)
    {
      // Single-condition query with no operatorType; the comparison used is whatever this data
      // layer overload applies.
      return DataAccessLayer.QuoteItems.SelectBy(fieldName, value);
    }
    public static List<QuoteItem> FindBy(QuoteItemFields fieldName, string operatorType, object value)
    {
      // operatorType is a plain string forwarded with no check here.
      return DataAccessLayer.QuoteItems.SelectBy(fieldName, operatorType, value);
    }
    public static List<QuoteItem> FindBy(QuoteItemFields fieldName1, string operatorType1, object value1, QuoteItemFields fieldName2, string operatorType2, object value2)
    {
      // Two conditions but no joinOperand argument, so how they combine is set by the data layer
      // overload called, not here.
      return DataAccessLayer.QuoteItems.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
    }
    public static List<QuoteItem> FindBy(QuoteItemFields fieldName1, string operatorType1, object value1, string joinOperand, QuoteItemFields fieldName2, string operatorType2, object value2)
    {
      // joinOperand is forwarded untouched and sits between the first and second condition in the
      // argument order.
      return DataAccessLayer.QuoteItems.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
    }
    public static List<QuoteItem> FindBy(QuoteItemFields fieldName1, string operatorType1, object value1, string joinOperand1, QuoteItemFields fieldName2, string operatorType2, object value2, string joinOperand2, QuoteItemFields fieldName3, string operatorType3, object value3)
    {
      // Three conditions: joinOperand1 sits between conditions one and two, and joinOperand2
      // between two and three, all forwarded as given.
      return DataAccessLayer.QuoteItems.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
    }
    public static List<QuoteItem> FindBy(QuoteItemFields fieldName, object value, QuoteItemFields sortField)
    {
      // sortField names the field the returned list is ordered by. Only the single-condition
      // overloads take one.
      return DataAccessLayer.QuoteItems.SelectBy(fieldName, value, sortField);
    }
    public static List<QuoteItem> FindBy(QuoteItemFields fieldName, string operatorType, object value, QuoteItemFields sortField)
    {
      return DataAccessLayer.QuoteItems.SelectBy(fieldName, operatorType, value, sortField);
    }


    //---------------------------------------------------------------------
    //	Save - update or insert according the whether the ID exist or not
    //---------------------------------------------------------------------
    public static bool Save(ref QuoteItem quoteitem)
    {
      // The result is whatever Update or Insert reports; this starting false is always overwritten
      // because one branch always runs.
      bool rtnVal = false;
      // An extra database read picks the path. A record found for quoteitem.ID means update; a
      // null result means insert. For example, an item whose ID matches no row goes to Insert.
      if (DataAccessLayer.QuoteItems.SelectById(quoteitem.ID) != null)
      {
        rtnVal = DataAccessLayer.QuoteItems.Update(quoteitem);
      }
      else
      {
        // Insert takes the entity by ref. Save's own ref parameter carries any reference Insert
        // assigns back out to the caller.
        rtnVal = DataAccessLayer.QuoteItems.Insert(ref quoteitem);
      }
      return rtnVal;
    }

    //---------------------------------------------------------------------
    //	Delete a specific record
    //---------------------------------------------------------------------
    public static bool Delete(QuoteItem quoteitem)
    {
      // The whole entity is forwarded; which of its properties identify the row is decided by the
      // data layer.
      return DataAccessLayer.QuoteItems.Delete(quoteitem);
    }

    //---------------------------------------------------------------------
    //	Delete all the records in the QuoteItems table in the database
    //---------------------------------------------------------------------
    public static bool DeleteAll()
    {
      // Removes every row of the table in one call, with no filter; the bool is the data layer's
      // report.
      return DataAccessLayer.QuoteItems.DeleteAll();
    }
    
    //---------------------------------------------------------------------
    //	Business-specific methods would go below...
    //---------------------------------------------------------------------

    //Get the value of a specified QuoteItem field
    public static object GetField(int nID, QuoteItemFields fieldName)
    {
      // Stays null both for a missing record and for any fieldName not handled by a case below.
      object retField = null;
      //Get the up-to-date info about this record from the database, then get the value from the record
      QuoteItem quoteitem = QuoteItems.FindByID(nID);
      if (quoteitem == null)
        return retField;

      // If no line with ID nID comes back, the result is null.
      switch (fieldName)
      {
        // Each case boxes the property into object, so callers must cast the result back to that
        // property's own type.
        case QuoteItemFields.ID:
          retField = quoteitem.ID;
          break;
        case QuoteItemFields.QuoteID:
          retField = quoteitem.QuoteID;
          break;
        case QuoteItemFields.EmployeeID:
          retField = quoteitem.EmployeeID;
          break;
        case QuoteItemFields.StockItemID:
          retField = quoteitem.StockItemID;
          break;
        case QuoteItemFields.ItemCost:
          retField = quoteitem.ItemCost;
          break;
        case QuoteItemFields.ItemPrice:
          retField = quoteitem.ItemPrice;
          break;
        case QuoteItemFields.ItemNotes:
          retField = quoteitem.ItemNotes;
          break;
      }
      // The record is read fresh on every call, so reading several fields this way costs one
      // database lookup per field.
      return retField;
    }
    #endregion
  }
}
