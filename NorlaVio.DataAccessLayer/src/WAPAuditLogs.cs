using System;
using System.Collections.Generic;
using System.Data;
using DotNetHelpers;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Data access for the WAPAuditLog table. Every method opens its own connection inside a using
    /// block, so the connection is closed when the method returns, whether it succeeds or throws.
    /// </summary>
    public class WAPAuditLogs : DataAccessObject
    {
        #region Define constants based on column names
        /// <summary>
        /// Table and column names are kept in one place so the SQL text and the reader lookups in
        /// ToObject stay in step. Renaming a column means changing it here and in the
        /// WAPAuditLogFields names used by SelectBy.
        /// </summary>
        private static string _tableName = "WAPAuditLog";

        private static string _ID = "ID";
        private static string _ActivityDate = "ActivityDate";
        private static string _ActivityType = "ActivityType";
        #endregion Define constants based on column names

        #region Static Methods
        /// <summary>
        /// Selects all records from the WAPAuditLogs table
        /// </summary>
        /// <returns>A list of WAPAuditLogs</returns>
        public static List<WAPAuditLog> SelectAll()
        {
            List<WAPAuditLog> theList = new List<WAPAuditLog>();
            using (IDbConnection cn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(cn, sql);
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    theList.Add(ToObject(reader));
                }
            }
            // The rows are read and the connection is closed before LoadObjects runs, so any
            // loading added there would open connections of its own. An empty table gives an empty
            // list, never null.
            return LoadObjects(theList);
        }

        /// <summary>
        /// Selects a single record from the WAPAuditLogs table.
        /// </summary>
        /// <param name="id">The unique identifier for the record to retrieve</param>
        /// <returns>The retrieved WAPAuditLogs record. Null if no record found.</returns>
        public static WAPAuditLog SelectById(int id)
        {
            // Starts from a blank object so that when no row comes back, the ID check below still
            // has an object to test and no null has to be handled.
            WAPAuditLog theWAPAuditLog = new WAPAuditLog();
            using (IDbConnection cn = DataConnection.Connection())
            {
                string sql =
                    string.Format( "SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "ID", id);
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                // If more than one row matched, the last one read would win. The ID column is
                // expected to be unique, so at most one row is expected.
                while (reader.Read())
                {
                    theWAPAuditLog = ToObject(reader);
                 }
            }
            // An ID of zero or less is taken to mean "nothing was read". This only holds if a new
            // WAPAuditLog starts with an ID of zero or less and stored IDs are always positive.
            if ( theWAPAuditLog.ID > 0 )
            {
                return LoadObject(theWAPAuditLog);
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Selects all records from the WAPAuditLogs table that match the selection criteria.
        /// </summary>
        /// <param name="fieldName">The formal table column name to base the WHERE clause on</param>
        /// <param name="value">The value to compare to the column </param>
        /// <returns>The list of all records that matched the WHERE clause</returns>
        public static List<WAPAuditLog> SelectBy(WAPAuditLogFields fieldName, object value)
        {
            List<WAPAuditLog> theList = new List<WAPAuditLog>();
            using (IDbConnection cn = DataConnection.Connection())
            {
                // The column name is the enum member's name, from ToString. Each WAPAuditLogFields
                // member must spell its column exactly, or the query fails when it runs. The value
                // itself is sent as a parameter, not pasted into the SQL.
                string sql =
                "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "@value", value);
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    theList.Add(ToObject(reader));
                }
            }
            return LoadObjects(theList);
        }

        /// <summary>
        /// Selects all WAPAuditLogs records that match the filter expression,
        /// uses a custom comparison operation (e.g, =, !=, <, <=, >, >=, LIKE)
        /// </summary>
        /// <param name="fieldName">The formal table column name to base the WHERE clause on</param>
        /// <param name="operatorType">The opeartor to use in the WHERE clause filter</param>
        /// <param name="value">The value to compare to the column </param>
        /// <returns>The list of all records that matched the WHERE clause</returns>
        public static List<WAPAuditLog> SelectBy
        (WAPAuditLogFields fieldName, string operatorType, object value)
        {
            List<WAPAuditLog> theList = new List<WAPAuditLog>();
            using (IDbConnection cn = DataConnection.Connection())
            {
                // operatorType is placed into the SQL text as given and must be a valid SQL
                // comparison, such as "=", "<>" or "LIKE". For LIKE, any wildcards must be inside
                // value, for example "%abc%".
                string sql =
                    "SELECT * FROM " + _tableName  +
                    " WHERE " + fieldName.ToString() 
                    + " " + CheckOperator(operatorType) + " @value";

                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "@value", value);
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    theList.Add(ToObject(reader));
                }
            }
            return LoadObjects(theList);
        }



        /// <summary>
        /// Selects all WAPAuditLogs records that match the filter expression,
        /// uses an explicit sort field. 
        /// </summary>
        /// <param name="fieldName">The formal table column name to base the WHERE clause on</param>
        /// <param name="value">The value to compare to the column </param>
        /// <param name="sortField">The formal table column name of the field to sort on</param>
        /// <returns>The list of WAPAuditLogs that match the filter criteria</returns>
        public static List<WAPAuditLog> SelectBy
        (WAPAuditLogFields fieldName, object value, WAPAuditLogFields sortField)
        {
            List<WAPAuditLog> theList = new List<WAPAuditLog>();
            using (IDbConnection cn = DataConnection.Connection())
            {
                // Sorting is ascending, the SQL default, on the column named by sortField. Both
                // names come from the same enum, so the same spelling rule applies to each.
                string sql =
                "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "@value", value);
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    theList.Add(ToObject(reader));
                }
            }
            return LoadObjects(theList);
        }

        /// <summary>
        /// Selects all WAPAuditLogs records that match the filter expression,
        /// uses an explicit sort field and uses custom comparison operation 
        /// (e.g, =, !=, <, <=, >, >=, LIKE).
        /// </summary>
        /// <param name="fieldName">The formal table column name to base the WHERE clause on</param>
        /// <param name="operatorType">The opeartor to use in the WHERE clause filter</param>
        /// <param name="value">The value to compare to the column </param>
        /// <param name="sortField">The formal table column name of the field to sort on</param>
        /// <returns>The list of WAPAuditLogs that match the filter criteria</returns>
        public static List<WAPAuditLog> SelectBy
        (WAPAuditLogFields fieldName, string operatorType, object value, WAPAuditLogFields sortField)
        {
            List<WAPAuditLog> theList = new List<WAPAuditLog>();
            using (IDbConnection cn = DataConnection.Connection())
            {
                // Builds WHERE field op @value ORDER BY sortField. For example, ActivityDate,
                // ">=", some date and ActivityDate give the entries from that date on, oldest
                // first.
                string sql =
                    "SELECT * FROM " + _tableName +
                    " WHERE " + fieldName.ToString()
                    + " " + CheckOperator(operatorType) + " @value" +
                    " ORDER BY " + sortField.ToString();

                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "@value", value);
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    theList.Add(ToObject(reader));
                }
            }
            return LoadObjects(theList);
        }

        /// <summary>
        /// Inserts a new WAPAuditLogs record.
        /// </summary>
        /// <param name="wapauditlog">The new record</param>
        /// <returns>True on successful insert, otherwise False</returns>
        public static bool Insert(ref WAPAuditLog wapauditlog)
        {
            int rowsAffected = 0;
            using (IDbConnection cn = DataConnection.Connection())
            {
                // SCOPE_IDENTITY() returns the identity created in this batch and scope. Any
                // identity created by other sessions, or inside triggers on the table, does not
                // affect it.
                string sql =
                    "INSERT INTO " + _tableName + " (" +
                    _ActivityDate + ", " +
                    _ActivityType +
                    ") VALUES (@ActivityDate, @ActivityType) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(cn, sql);

                AddParameter(cmd, "ActivityDate", wapauditlog.ActivityDate);
                AddParameter(cmd, "ActivityType", wapauditlog.ActivityType);

                // Output parameter that carries the new identity back. It must be added before the
                // command runs, and it is read from the command's parameter collection after
                // ExecuteNonQuery.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter id = ( IDataParameter )cmd.Parameters[ "ID" ];

                cn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
                // The caller's object gets the new ID, which is why the record is passed by ref.
                // The cast expects the provider to have set the Int32 output; if it holds DBNull,
                // the cast throws.
                wapauditlog.ID = (int)id.Value;
             }
            // True when at least one row was inserted. If the database reports an error, the
            // provider throws an exception instead of this returning false.
            return rowsAffected > 0;
        }

        /// <summary>
        /// Updates a WAPAuditLogs record.
        /// </summary>
        /// <param name="wapauditlog">The updated record</param>
        /// <returns>True on successful update, otherwise False</returns>
        public static bool Update(WAPAuditLog wapauditlog)
        {
            int rowsAffected = 0;
            using (IDbConnection cn = DataConnection.Connection())
            {
                // Every column except ID is overwritten from the object, so any field left unset
                // on the object is also written to the row. Rows are matched only by ID.
                string sql =
                    "UPDATE " + _tableName + " SET " +
                    _ActivityDate + "=@ActivityDate, " +
                    _ActivityType + "=@ActivityType WHERE " +
                    _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "ID", wapauditlog.ID);
                AddParameter(cmd, "ActivityDate", wapauditlog.ActivityDate);
                AddParameter(cmd, "ActivityType", wapauditlog.ActivityType);
                cn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }
            // False when no row has that ID, for example when the object was never inserted.
            return ( rowsAffected > 0 );
        }

        /// <summary>
        /// Deletes a record from the WAPAuditLogs table by a unique identifier.
        /// </summary>
        /// <param name="wapauditlog">The WAPAuditLog record to be deleted.</param>
        /// <returns>True on successful deletion, otherwise false.</returns>
        public static bool Delete(WAPAuditLog wapauditlog)
        {
            int rowsAffected = 0;
            using (IDbConnection cn = DataConnection.Connection())
            {
                // Only the ID of the passed object is used; its other fields are ignored.
                string sql =
                    string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand cmd = DataConnection.Command(cn, sql);

                AddParameter(cmd, "ID", wapauditlog.ID );

                cn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }
            return rowsAffected > 0;
        }

        #endregion Static Methods

        #region Internal Methods
        /// <summary>
        /// Converts a IDataReader object to a WAPAuditLogs object.
        /// </summary>
        /// <param name="reader">The reader object to convert.</param>
        /// <returns>The newly created WAPAuditLogs object.</returns>
        private static WAPAuditLog ToObject(IDataReader reader)
        {
            // ID must be present and numeric, because it is parsed without a DBNull check. Null
            // columns leave the matching property at whatever a new object holds.
            WAPAuditLog theWAPAuditLog = new WAPAuditLog();
			theWAPAuditLog.ID = Int32.Parse(reader[_ID].ToString());
			if (reader[_ActivityDate] != DBNull.Value)
				theWAPAuditLog.ActivityDate = DateTime.Parse(reader[_ActivityDate].ToString());
			if (reader[_ActivityType] != DBNull.Value)
				theWAPAuditLog.ActivityType = reader[_ActivityType].ToString();
			return theWAPAuditLog;
        }

        /// <summary>
        /// Loads the provided WAPAuditLogs objectwith related child objects.
        /// </summary>
        /// <param name="wapauditlog">The object to load</param>
        /// <returns>The loaded object.</returns>
        private static WAPAuditLog LoadObject(WAPAuditLog wapauditlog)
        {
            // Returns the same instance unchanged. This is where related child objects would be
            // attached, and every select path goes through it.
            return wapauditlog;
        }

        /// <summary>
        /// Loads the provided list of objects with related child objects.
        /// </summary>
        /// <param name="wapauditlogs">The list of records to load.</param>
        /// <returns>The list of loaded objects.</returns>
        private static List<WAPAuditLog> LoadObjects(List<WAPAuditLog> wapauditlogs)
        {
            // Builds a new list, so the list returned to the caller is never the one filled by the
            // reader loop.
            List<WAPAuditLog> loadedWAPAuditLogs = new List<WAPAuditLog>();
            foreach (WAPAuditLog wapauditlog in wapauditlogs)
            {
                loadedWAPAuditLogs.Add(LoadObject(wapauditlog));
            }
            return loadedWAPAuditLogs;
        }

        #endregion Internal Methods
    }
}
