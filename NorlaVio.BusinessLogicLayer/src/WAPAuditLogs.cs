using System.Collections.Generic;

using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business Logic Layer of WAPAuditLog
    /// </summary>
    public class WAPAuditLogs
    {
        /// <summary>
        /// Select all entries
        /// </summary>
        public static List<WAPAuditLog> Find()
        {
            // Returns every audit log entry in one list, with no filter or paging, so its size
            // grows with the whole log.
            return NorlaVio.DataAccessLayer.WAPAuditLogs.SelectAll();
        }

        /// <summary>
        /// Select by a particular ID
        /// </summary>
        public static WAPAuditLog FindByID(int ID)
        {
            // The data layer decides what comes back when no entry has this ID; Save below treats
            // a null result as "not stored yet".
            return NorlaVio.DataAccessLayer.WAPAuditLogs.SelectById(ID);
        }

        /// <summary>
        /// Select by a particular field's value
        /// </summary>
        public static List<WAPAuditLog> FindBy(Constants.WAPAuditLogFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.WAPAuditLogs.SelectBy(fieldName, value);
        }

        /// <summary>
        /// Select by particular fields value and its operator type.
        /// </summary>
        public static List<WAPAuditLog> FindBy(Constants.WAPAuditLogFields fieldName, string operatorType, object value)
        {
            // operatorType is handed to the data layer unchanged, so it must be a form that layer
            // accepts.
            return NorlaVio.DataAccessLayer.WAPAuditLogs.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Select by a particular field's value and specify the column to sort by
        /// </summary>
        public static List<WAPAuditLog> FindBy(Constants.WAPAuditLogFields fieldName, object value, Constants.WAPAuditLogFields sortField)
        {
            return NorlaVio.DataAccessLayer.WAPAuditLogs.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Select by particular fields value and its operator type and specify the column to sort by.
        /// </summary>
        public static List<WAPAuditLog> FindBy(Constants.WAPAuditLogFields fieldName, string operatorType, object value, Constants.WAPAuditLogFields sortField)
        {
            return NorlaVio.DataAccessLayer.WAPAuditLogs.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Save a entry by passing its object reference; returns true for successfull save, false otherwise.
        /// </summary>
        public static bool Save(ref WAPAuditLog wapauditlog)
        {
            bool result = false;
            // A stored row with the same ID turns the save into an update, otherwise an insert.
            // The check and the write are two separate calls, so two callers saving the same new
            // ID at once can both reach Insert.
            if (NorlaVio.DataAccessLayer.WAPAuditLogs.SelectById(wapauditlog.ID) != null)
            {
                result = NorlaVio.DataAccessLayer.WAPAuditLogs.Update(wapauditlog);
            }
            else
            {
                // Insert takes the entry by ref, so it can replace the caller's object; Save
                // passes that change on through its own ref parameter.
                result = NorlaVio.DataAccessLayer.WAPAuditLogs.Insert(ref wapauditlog);
            }
            return result;
        }

        /// <summary>
        /// Delete a entry by passing its object reference; returns true for successfull delete, false otherwise.
        /// </summary>
        public static bool Delete(WAPAuditLog wapauditlog)
        {
            // Only the data layer's result is returned; nothing here checks that the entry exists
            // first.
            return NorlaVio.DataAccessLayer.WAPAuditLogs.Delete(wapauditlog);
        }
    }
}
