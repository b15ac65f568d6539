using System;
using System.Collections.Generic;
using System.Data;
using DotNetHelpers;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Data access for the WAPFields table, which maps form fields to application fields. Every
    /// method opens its own connection inside a using block.
    /// </summary>
    public class WAPFields : DataAccessObject
    {
        #region Define constants based on column names
        /// <summary>
        /// The lowercase _tableName is the table being queried. _TableName is a column stored in
        /// each row. The two are different values that differ only in case.
        /// </summary>
        private static string _tableName = "WAPFields";

        private static string _ID = "ID";
        private static string _Active = "Active";
        private static string _AIFormName = "AIFormName";
        private static string _TableName = "TableName";
        private static string _AIFieldName = "AIFieldName";
        private static string _AIFieldIndex = "AIFieldIndex";
        private static string _AllowUpdate = "AllowUpdate";
        private static string _WAPDataSection = "WAPDataSection";
        private static string _WAPFieldName = "WAPFieldName";
        private static string _WAPFieldType = "WAPFieldType";
        private static string _Action = "Action";
        #endregion Define constants based on column names

        #region Static Methods
        /// <summary>
        /// Selects all records from the WAPFields table
        /// </summary>
        /// <returns>A list of WAPFields</returns>
        public static List<WAPField> SelectAll()
        {
            List<WAPField> theList = new List<WAPField>();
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
            // An empty table gives an empty list, never null.
            return LoadObjects(theList);
        }

        /// <summary>
        /// Selects a single record from the WAPFields table.
        /// </summary>
        /// <param name="id">The unique identifier for the record to retrieve</param>
        /// <returns>The retrieved WAPFields record. Null if no record found.</returns>
        public static WAPField SelectById(int id)
        {
            // Starts from a blank object so the ID check below can tell "no row" apart from a real
            // record.
            WAPField theWAPField = new WAPField();
            using (IDbConnection cn = DataConnection.Connection())
            {
                string sql =
                    string.Format( "SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "ID", id);
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                // If several rows matched, the last one read wins. The ID column is expected to be
                // unique.
                while (reader.Read())
                {
                    theWAPField = ToObject(reader);
                 }
            }
            // An ID of zero or less is taken to mean "nothing was read". This relies on a new
            // WAPField starting with an ID of zero or less.
            if ( theWAPField.ID > 0 )
            {
                return LoadObject(theWAPField);
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Selects all records from the WAPFields table that match the selection criteria.
        /// </summary>
        /// <param name="fieldName">The formal table column name to base the WHERE clause on</param>
        /// <param name="value">The value to compare to the column </param>
        /// <returns>The list of all records that matched the WHERE clause</returns>
        public static List<WAPField> SelectBy(WAPFieldFields fieldName, object value)
        {
            List<WAPField> theList = new List<WAPField>();
            using (IDbConnection cn = DataConnection.Connection())
            {
                // The column name is the WAPFieldFields member name, so each member must match its
                // column exactly. The value is sent as a parameter.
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
        /// Selects all WAPFields records that match the filter expression,
        /// uses a custom comparison operation (e.g, =, !=, <, <=, >, >=, LIKE)
        /// </summary>
        /// <param name="fieldName">The formal table column name to base the WHERE clause on</param>
        /// <param name="operatorType">The opeartor to use in the WHERE clause filter</param>
        /// <param name="value">The value to compare to the column </param>
        /// <returns>The list of all records that matched the WHERE clause</returns>
        public static List<WAPField> SelectBy
        (WAPFieldFields fieldName, string operatorType, object value)
        {
            List<WAPField> theList = new List<WAPField>();
            using (IDbConnection cn = DataConnection.Connection())
            {
                // operatorType is copied into the SQL text as given and must be a valid SQL
                // comparison. Any LIKE wildcards belong in value.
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
        /// Selects all WAPFields records that match the filter expression,
        /// on multiple fields, uses a custom comparison operation (e.g, =, !=, <, <=, >, >=, LIKE)
        /// </summary>
        /// <param name="fieldName1">The formal table column name to base the WHERE clause on</param>
        /// <param name="operatorType1">The opeartor to use in the WHERE clause filter</param>
        /// <param name="value1">The field's value to compare to the column </param>
        /// <param name="fieldName2">The formal table column name to base the WHERE clause on</param>
        /// <param name="operatorType2">The opeartor to use in the WHERE clause filter</param>
        /// <param name="value2">The field's value to compare to the column </param>
        /// <returns>The list of all records that matched the WHERE clause</returns>
        public static List<WAPField> SelectBy
        (WAPFieldFields fieldName1, string operatorType1, object value1, WAPFieldFields fieldName2, string operatorType2, object value2)
        {
            List<WAPField> theList = new List<WAPField>();
            using (IDbConnection cn = DataConnection.Connection())
            {
                // Both conditions must hold (AND). Each value has its own parameter, @value1 and
                // @value2, so the two values do not overwrite each other. The column names come
                // from each enum's string form through concatenation.
                string sql =
                    "SELECT * FROM " + _tableName  +
                    " WHERE " + fieldName1
                    + " " + CheckOperator(operatorType1) + " @value1" + " AND " + fieldName2
                    + " " + CheckOperator(operatorType2) + " @value2";

                IDbCommand cmd = DataConnection.Command(cn, sql);
                // The parameter names must match the placeholders in the SQL above; renaming one
                // without the other leaves that placeholder unbound.
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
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
        /// Selects all WAPFields records that match the filter expression,
        /// uses an explicit sort field. 
        /// </summary>
        /// <param name="fieldName">The formal table column name to base the WHERE clause on</param>
        /// <param name="value">The value to compare to the column </param>
        /// <param name="sortField">The formal table column name of the field to sort on</param>
        /// <returns>The list of WAPFields that match the filter criteria</returns>
        public static List<WAPField> SelectBy
        (WAPFieldFields fieldName, object value, WAPFieldFields sortField)
        {
            List<WAPField> theList = new List<WAPField>();
            using (IDbConnection cn = DataConnection.Connection())
            {
                // Sorting is ascending on the sortField column.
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
        /// Selects all WAPFields records that match the filter expression,
        /// uses an explicit sort field and uses custom comparison operation 
        /// (e.g, =, !=, <, <=, >, >=, LIKE).
        /// </summary>
        /// <param name="fieldName">The formal table column name to base the WHERE clause on</param>
        /// <param name="operatorType">The opeartor to use in the WHERE clause filter</param>
        /// <param name="value">The value to compare to the column </param>
        /// <param name="sortField">The formal table column name of the field to sort on</param>
        /// <returns>The list of WAPFields that match the filter criteria</returns>
        public static List<WAPField> SelectBy
        (WAPFieldFields fieldName, string operatorType, object value, WAPFieldFields sortField)
        {
            List<WAPField> theList = new List<WAPField>();
            using (IDbConnection cn = DataConnection.Connection())
            {
                // For example, AIFormName, "=", a form name and AIFieldIndex give that form's
                // mappings in field index order.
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
        /// Selects all WAPFields records that match the filter expression,
        /// on multiple fields, uses an explicit sort field and uses custom comparison operation 
        /// (e.g, =, !=, <, <=, >, >=, LIKE).
        /// </summary>
        /// <param name="fieldName1">The formal table column name to base the WHERE clause on</param>
        /// <param name="operatorType1">The opeartor to use in the WHERE clause filter</param>
        /// <param name="value1">The field's value to compare to the column </param>
        /// <param name="fieldName2">The formal table column name to base the WHERE clause on</param>
        /// <param name="operatorType2">The opeartor to use in the WHERE clause filter</param>
        /// <param name="value2">The field's value to compare to the column </param>
        /// <param name="sortField">The formal table column name of the field to sort on</param>
        /// <returns>The list of WAPFields that match the filter criteria</returns>
        public static List<WAPField> SelectBy
        (WAPFieldFields fieldName1, string operatorType1, object value1, WAPFieldFields fieldName2, string operatorType2, object value2, WAPFieldFields sortField)
        {
            List<WAPField> theList = new List<WAPField>();
            using (IDbConnection cn = DataConnection.Connection())
            {
                // Combines two ANDed conditions with an ascending sort. The same naming and
                // operator rules apply to all three column names and to both operators.
                string sql =
                    "SELECT * FROM " + _tableName +
                    " WHERE " + fieldName1
                    + " " + CheckOperator(operatorType1) + " @value1" + " AND " + fieldName2
                    + " " + CheckOperator(operatorType2) + " @value2" +
                    " ORDER BY " + sortField.ToString();

                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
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
        /// Inserts a new WAPFields record.
        /// </summary>
        /// <param name="wapfield">The new record</param>
        /// <returns>True on successful insert, otherwise False</returns>
        public static bool Insert(ref WAPField wapfield)
        {
            int rowsAffected = 0;
            using (IDbConnection cn = DataConnection.Connection())
            {
                // The column list and the VALUES list are matched by position, so a column added
                // to one must be added at the same place in the other. SCOPE_IDENTITY() returns
                // the identity created by this insert in this scope.
                string sql =
                    "INSERT INTO " + _tableName + " (" +
                    _Active + ", " +
                    _AIFormName + ", " +
                    _TableName + ", " +
                    _AIFieldName + ", " +
                    _AIFieldIndex + ", " +
                    _AllowUpdate + ", " +
                    _WAPDataSection + ", " +
                    _WAPFieldName + ", " +
                    _WAPFieldType + ", " +
                    _Action +
                    ") VALUES (@Active, @AIFormName, @TableName, @AIFieldName, @AIFieldIndex, @AllowUpdate, @WAPDataSection, @WAPFieldName, @WAPFieldType, @Action) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(cn, sql);

                AddParameter(cmd, "Active", wapfield.Active);
                AddParameter(cmd, "AIFormName", wapfield.AIFormName);
                AddParameter(cmd, "TableName", wapfield.TableName);
                AddParameter(cmd, "AIFieldName", wapfield.AIFieldName);
                AddParameter(cmd, "AIFieldIndex", wapfield.AIFieldIndex);
                AddParameter(cmd, "AllowUpdate", wapfield.AllowUpdate);
                AddParameter(cmd, "WAPDataSection", wapfield.WAPDataSection);
                AddParameter(cmd, "WAPFieldName", wapfield.WAPFieldName);
                AddParameter(cmd, "WAPFieldType", wapfield.WAPFieldType);
                AddParameter(cmd, "Action", wapfield.Action);

                // The output parameter must exist before the command runs. Its value is read only
                // after ExecuteNonQuery.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter id = ( IDataParameter )cmd.Parameters[ "ID" ];

                cn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
                // Writes the new identity back into the caller's object, which is why it is passed
                // by ref. If the output holds DBNull, the cast throws.
                wapfield.ID = (int)id.Value;
             }
            // True when at least one row was inserted. Database errors surface as exceptions, not
            // as false.
            return rowsAffected > 0;
        }

        /// <summary>
        /// Updates a WAPFields record.
        /// </summary>
        /// <param name="wapfield">The updated record</param>
        /// <returns>True on successful update, otherwise False</returns>
        public static bool Update(WAPField wapfield)
        {
            int rowsAffected = 0;
            using (IDbConnection cn = DataConnection.Connection())
            {
                // All ten data columns are overwritten from the object, matched by ID. Any
                // property left at its default is written as that default.
                string sql =
                    "UPDATE " + _tableName + " SET " +
                    _Active + "=@Active, " +
                    _AIFormName + "=@AIFormName, " +
                    _TableName + "=@TableName, " +
                    _AIFieldName + "=@AIFieldName, " +
                    _AIFieldIndex + "=@AIFieldIndex, " +
                    _AllowUpdate + "=@AllowUpdate, " +
                    _WAPDataSection + "=@WAPDataSection, " +
                    _WAPFieldName + "=@WAPFieldName, " +
                    _WAPFieldType + "=@WAPFieldType, " +
                    _Action + "=@Action WHERE " +
                    _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(cn, sql);
                // The parameters are bound by name, so their order here does not need to follow
                // the order of the SET list.
                AddParameter(cmd, "ID", wapfield.ID);
                AddParameter(cmd, "Active", wapfield.Active);
                AddParameter(cmd, "AIFormName", wapfield.AIFormName);
                AddParameter(cmd, "TableName", wapfield.TableName);
                AddParameter(cmd, "AIFieldName", wapfield.AIFieldName);
                AddParameter(cmd, "AIFieldIndex", wapfield.AIFieldIndex);
                AddParameter(cmd, "AllowUpdate", wapfield.AllowUpdate);
                AddParameter(cmd, "WAPDataSection", wapfield.WAPDataSection);
                AddParameter(cmd, "WAPFieldName", wapfield.WAPFieldName);
                AddParameter(cmd, "WAPFieldType", wapfield.WAPFieldType);
                AddParameter(cmd, "Action", wapfield.Action);
                cn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }
            // False when no row has that ID.
            return ( rowsAffected > 0 );
        }

        /// <summary>
        /// Deletes a record from the WAPFields table by a unique identifier.
        /// </summary>
        /// <param name="wapfield">The WAPField record to be deleted.</param>
        /// <returns>True on successful deletion, otherwise false.</returns>
        public static bool Delete(WAPField wapfield)
        {
            int rowsAffected = 0;
            using (IDbConnection cn = DataConnection.Connection())
            {
                // Only the ID of the passed object is used.
                string sql =
                    string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand cmd = DataConnection.Command(cn, sql);

                AddParameter(cmd, "ID", wapfield.ID );

                cn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }
            return rowsAffected > 0;
        }

        #endregion Static Methods

        #region Internal Methods
        /// <summary>
        /// Converts a IDataReader object to a WAPFields object.
        /// </summary>
        /// <param name="reader">The reader object to convert.</param>
        /// <returns>The newly created WAPFields object.</returns>
        private static WAPField ToObject(IDataReader reader)
        {
            // ID has no DBNull check and must be present and numeric. Every other column is
            // optional and leaves the default value when null. A column missing from the result
            // set throws when it is looked up by name.
            WAPField theWAPField = new WAPField();
			theWAPField.ID = Int32.Parse(reader[_ID].ToString());
			if (reader[_Active] != DBNull.Value)
				theWAPField.Active = Boolean.Parse(reader[_Active].ToString());
			if (reader[_TableName] != DBNull.Value)
				theWAPField.TableName = reader[_TableName].ToString();
			if (reader[_WAPDataSection] != DBNull.Value)
				theWAPField.WAPDataSection = reader[_WAPDataSection].ToString();
			if (reader[_WAPFieldName] != DBNull.Value)
				theWAPField.WAPFieldName = reader[_WAPFieldName].ToString();
			if (reader[_WAPFieldType] != DBNull.Value)
				theWAPField.WAPFieldType = reader[_WAPFieldType].ToString();
			if (reader[_AllowUpdate] != DBNull.Value)
				theWAPField.AllowUpdate = Boolean.Parse(reader[_AllowUpdate].ToString());
			if (reader[_AIFormName] != DBNull.Value)
				theWAPField.AIFormName = reader[_AIFormName].ToString();
			if (reader[_AIFieldName] != DBNull.Value)
				theWAPField.AIFieldName = reader[_AIFieldName].ToString();
			if (reader[_AIFieldIndex] != DBNull.Value)
				theWAPField.AIFieldIndex = Int32.Parse(reader[_AIFieldIndex].ToString());
			if (reader[_Action] != DBNull.Value)
				theWAPField.Action = reader[_Action].ToString();
			return theWAPField;
        }

        /// <summary>
        /// Loads the provided WAPFields objectwith related child objects.
        /// </summary>
        /// <param name="wapfield">The object to load</param>
        /// <returns>The loaded object.</returns>
        private static WAPField LoadObject(WAPField wapfield)
        {
            // Returns the same instance unchanged. This is where related child objects would be
            // attached on every select path.
            return wapfield;
        }

        /// <summary>
        /// Loads the provided list of objects with related child objects.
        /// </summary>
        /// <param name="wapfields">The list of records to load.</param>
        /// <returns>The list of loaded objects.</returns>
        private static List<WAPField> LoadObjects(List<WAPField> wapfields)
        {
            // Returns a new list with the same objects, in the order they were read.
            List<WAPField> loadedWAPFields = new List<WAPField>();
            foreach (WAPField wapfield in wapfields)
            {
                loadedWAPFields.Add(LoadObject(wapfield));
            }
            return loadedWAPFields;
        }

        #endregion Internal Methods
    }
}
