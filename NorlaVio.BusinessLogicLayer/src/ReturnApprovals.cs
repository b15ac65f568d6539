/*
 * Static business-layer wrapper for ReturnApproval records, forwarding list, lookup, filtered and
 * sorted queries, saves and single deletes to DataAccessLayer.ReturnApprovals and returning their
 * results unchanged. Save does one extra read by ID and then updates or inserts depending on
 * whether a row came back. Nothing is cached between calls.
 */
using System.Collections.Generic;
using System.Web;

using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
  /// <summary>
  /// Only static members and no fields, so no state is shared across calls.
  /// </summary>
  public class ReturnApprovals
  {
    #region "Methods"
    //---------------------------------------------------------------------
    //	Find - get a List of all the ReturnApprovals in the database
    //---------------------------------------------------------------------
    public static List<ReturnApproval> Find()
    {
      // Returns the whole list as the data layer builds it.
      return DataAccessLayer.ReturnApprovals.SelectAll();
    }

    //---------------------------------------------------------------------
    //	FindByID - get a specific ReturnApproval by ID
    //---------------------------------------------------------------------
    public static ReturnApproval FindByID(int ID)
    {
      // A null result is returned as is; Save treats it as "no row with this ID".
      return DataAccessLayer.ReturnApprovals.SelectById(ID);
    }

    //---------------------------------------------------------------------
    //	FindBy - get a list of ReturnApprovals by any field
    //---------------------------------------------------------------------
    public static List<ReturnApproval> FindBy(ReturnApprovalFields fieldName, object value)
    {
      // One condition with no operatorType, compared however this data layer overload does it.
      return DataAccessLayer.ReturnApprovals.SelectBy(fieldName, value);
    }
    public static List<ReturnApproval> FindBy(ReturnApprovalFields fieldName, string operatorType, object value)
    {
      // operatorType is an unchecked string forwarded as given.
      return DataAccessLayer.ReturnApprovals.SelectBy(fieldName, operatorType, value);
    }
    public static List<ReturnApproval> FindBy(ReturnApprovalFields fieldName, object value, ReturnApprovalFields sortField)
    {
      // sortField picks the field the returned list is ordered by.
      return DataAccessLayer.ReturnApprovals.SelectBy(fieldName, value, sortField);
    }
    public static List<ReturnApproval> FindBy(ReturnApprovalFields fieldName, string operatorType, object value, ReturnApprovalFields sortField)
    {
      return DataAccessLayer.ReturnApprovals.SelectBy(fieldName, operatorType, value, sortField);
    }


    //---------------------------------------------------------------------
    //	Save - update or insert according the whether the ID exist or not
    //---------------------------------------------------------------------
    public static bool Save(ref ReturnApproval returnapproval)
    {
      // Always replaced below, so the caller gets exactly what Update or Insert reports.
      bool rtnVal = false;
      // The ID lookup picks the path: an approval with a row is updated, while one whose ID
      // matches nothing, for example one never saved, is inserted.
      if (DataAccessLayer.ReturnApprovals.SelectById(returnapproval.ID) != null)
      {
        rtnVal = DataAccessLayer.ReturnApprovals.Update(returnapproval);
      }
      else
      {
        // Insert takes the entity by ref, and Save's own ref parameter passes any reference Insert
        // assigns back to the caller.
        rtnVal = DataAccessLayer.ReturnApprovals.Insert(ref returnapproval);
      }
      return rtnVal;
    }

    //---------------------------------------------------------------------
    //	Delete a specific record
    //---------------------------------------------------------------------
    public static bool Delete(ReturnApproval returnapproval)
    {
      // The whole entity is forwarded; the data layer decides which properties identify the row to
      // remove.
      return DataAccessLayer.ReturnApprovals.Delete(returnapproval);
    }
    #endregion
  }
}
