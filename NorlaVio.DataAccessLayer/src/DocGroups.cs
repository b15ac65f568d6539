using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using System.Data.SqlClient;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Data access for the DocGroup table. Each method opens its own connection inside a using
    /// block, so the connection is closed on return or on an exception. Readers and commands are
    /// not disposed separately and are released when their connection closes.
    /// </summary>
    public class DocGroups : DataAccessObject
    {
        /// <summary>
        /// Table and column names are joined straight into the SQL text, so they must match the
        /// database schema exactly.
        /// </summary>
        private static string _tableName = "DocGroup";
        #region Field Properties
        /// <summary>
        /// Gets the table field name mapped to ID
        /// </summary>
        private static string _ID = "ID";
        /// <summary>
        /// Gets the table field name mapped to Description
        /// </summary>
        private static string _Description = "Description";
        #endregion
        #region Select Methods
        /// <summary>
        /// Retrieves All DocGroup Objects
        /// </summary>
        /// <returns>List<DocGroup></returns>
        public static List<DocGroup> SelectAll()
        {
            List<DocGroup> docgroups = new List<DocGroup>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Returns every row in the table. An empty table gives an empty list, never null.
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, sql);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                    {
                        docgroups.Add(ToObject(reader));
                    }
            }
            // Rows are passed through LoadObjects so that any related data is attached the same
            // way for every select method.
            return LoadObjects(docgroups);
        }
        /// <summary>
        /// Retrieves one DocGroup by a specific ID
        /// </summary>
        /// <param name="id"></param>
        /// <returns></returns>
        public static DocGroup SelectById(int id)
        {
            // Starts with an empty entity whose ID is left at its default. The ID check below
            // relies on that to tell "no row found" from a real match.
            DocGroup docgroup = new DocGroup();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName,_ID);
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", id);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                // ID is expected to be unique. If several rows matched, the last one read would
                // win.
                while (reader.Read())
                    {
                        docgroup = ToObject(reader);
                    }
            }
            // A missing row leaves ID at its default, so the caller gets null. A stored row with
            // ID zero or below would also come back as null.
            if (docgroup.ID > 0)
            {
                return LoadObject(docgroup);
            } else
            {
                return null;
            }
        }
        /// <summary>
        /// Gets a list of DocGroup by a specific field's value
        /// </summary>
        /// <param name="fieldName"></param>
        /// <param name="value"></param>
        /// <returns>List<DocGroup></returns>
        public static List<DocGroup> SelectBy(DocGroupFields fieldName, object value)
        {
            List<DocGroup> docgroups = new List<DocGroup>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Only the column name comes from the enum name and is placed in the SQL text. The
                // value is always sent as a parameter. Each DocGroupFields name must therefore
                // match a real column.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                // Here the parameter name carries the @ prefix, while SelectById passes "ID"
                // without it. Both forms must resolve to the @value placeholder in the SQL.
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                    {
                        docgroups.Add(ToObject(reader));
                    }
            }
            return LoadObjects(docgroups);
        }
        /// <summary>
        /// Gets a list of DocGroup by a specific field's value using a comparison operator
        /// </summary>
        /// <param name="fieldName"></param>
        /// <param name="operatorType"></param>
        /// <param name="value"></param>
        /// <returns>List<DocGroup></returns>
        public static List<DocGroup> SelectBy(DocGroupFields fieldName, string operatorType, object value)
        {
            List<DocGroup> docgroups = new List<DocGroup>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // operatorType is placed into the SQL text as it is, for example "=", "<>", ">" or
                // "LIKE", so it has to be a valid SQL comparison. Only the value is parameterised.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                    {
                        docgroups.Add(ToObject(reader));
                    }
            }
            return LoadObjects(docgroups);
        }
        /// <summary>
        /// Gets a list of DocGroup by a specific field's value sorted by the order given
        /// </summary>
        /// <param name="fieldName"></param>
        /// <param name="value"></param>
        /// <param name="sortField"></param>
        /// <returns>List<DocGroup></returns>
        public static List<DocGroup> SelectBy(DocGroupFields fieldName, object value, DocGroupFields sortField)
        {
            List<DocGroup> docgroups = new List<DocGroup>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // ORDER BY uses the enum name of sortField as the column name. Sorting is
                // ascending, the database default.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                    {
                        docgroups.Add(ToObject(reader));
                    }
            }
            return LoadObjects(docgroups);
        }
        /// <summary>
        /// Gets a list of DocGroup by a specific field's value sorted by the order given using a comparison operator
        /// </summary>
        /// <param name="fieldName"></param>
        /// <param name="operatorType"></param>
        /// <param name="value"></param>
        /// <param name="sortField"></param>
        /// <returns>List<DocGroup></returns>
        public static List<DocGroup> SelectBy(DocGroupFields fieldName, string operatorType, object value, DocGroupFields sortField)
        {
            List<DocGroup> docgroups = new List<DocGroup>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Combines the operator form with ordering. The same rules apply: operatorType
                // goes in as raw SQL and sortField must name a real column.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                    {
                        docgroups.Add(ToObject(reader));
                    }
            }
            return LoadObjects(docgroups);
        }
        #endregion
        #region Modify Methods
        /// <summary>
        /// Inserts a new DocGroup record and returns the updated domain object with the new identifier inserted into it.
        /// </summary>
        /// <param name="docgroup"></param>
        /// <returns>bool</returns>
        public static bool Insert(ref DocGroup docgroup)
        {
            int rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Both statements run in one batch. SCOPE_IDENTITY returns the identity created in
                // this scope, so identities generated by triggers on other tables are not picked
                // up.
                string sql = "INSERT INTO " + _tableName + " (" + _Description + ") VALUES (@Description) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "Description", docgroup.Description);
                // This is an output param that we'll use after the insert
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);

                // The output parameter retrieves the new identifier after inserting the record into the table.
                IDataParameter outputParam = (IDataParameter)cmd.Parameters["ID"];
                conn.Open();
                // With an INSERT, rowsAffected is 1 on success. A failed insert throws an
                // exception rather than returning false.
                rowsAffected = cmd.ExecuteNonQuery();
                // Cast straight to int. If the output value were DBNull, for example when no
                // identity was produced, the cast would throw. The new ID is written into the
                // caller's object through the ref parameter.
                docgroup.ID = (int)outputParam.Value;
            }
            return rowsAffected > 0;
        }
        /// <summary>
        /// Updates a DocGroup record.
        /// </summary>
        /// <param name="docgroup"></param>
        /// <returns>bool</returns>
        public static bool Update(DocGroup docgroup)
        {
            int rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Matches on ID only and overwrites Description. False means no row had that ID.
                string sql = "UPDATE " + _tableName + " SET " + _Description + "=@Description WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", docgroup.ID);
                AddParameter(cmd, "Description", docgroup.Description);
                conn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }
            return rowsAffected > 0;
        }
        /// <summary>
        /// Deletes a DocGroup record.
        /// </summary>
        /// <param name="docgroup"></param>
        /// <returns>bool</returns>
        public static bool Delete(DocGroup docgroup)
        {
            int rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Removes the single row with this ID. Only ID is read from the object, and false
                // means nothing was deleted.
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName,_ID);
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", docgroup.ID);
                conn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }
            return rowsAffected > 0;
        }
        #endregion
        #region Helper Methods
        /// <summary>
        /// Converts a data reader object to a DocGroup object
        /// </summary>
        /// <param name="reader"></param>
        /// <returns> DocGroup</returns>
        private static DocGroup ToObject(IDataReader reader)
        {
            DocGroup docgroup = new DocGroup();
            // ID is parsed from its text form. It is read without a DBNull check, so a null ID
            // column would make the parse throw.
            docgroup.ID = int.Parse(reader[_ID].ToString());
            // A NULL Description leaves the property at its default value, not an empty string.
            if (reader[_Description] != DBNull.Value)
            {
                docgroup.Description = reader[_Description].ToString();
            }
            return docgroup;
        }
        /// <summary>
        /// Takes a DocGroup object and loads its relational data objects.
        /// </summary>
        /// <param name="docgroup"></param>
        /// <returns>DocGroup</returns>
        private static DocGroup LoadObject(DocGroup docgroup)
        {
            // This is where related data would be attached. At present it returns the same
            // instance unchanged.
            return docgroup;
        }
        /// <summary>
        /// Takes a list of DocGroup objects and loads its relational data objects.
        /// </summary>
        /// <param name="docgroups"></param>
        /// <returns>List<DocGroup></returns>
        private static List<DocGroup> LoadObjects(List<DocGroup> docgroups)
        {
            // Builds a new list holding the same instances as the input, in the same order.
            List<DocGroup> objects = new List<DocGroup>();
            foreach (DocGroup rec in docgroups)
            {
                objects.Add(LoadObject(rec));
            }
            return objects;
        }
        #endregion
    }
}
