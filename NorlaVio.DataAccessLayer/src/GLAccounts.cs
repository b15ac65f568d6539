using System;
using System.Data;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>    
    /// Class contains properties and methods to access and modify
    /// the GLAccount objects in the database.
    /// </summary>
    public class GLAccounts : DataAccessObject
    {
        #region Field Names
        /// <summary>
        /// These column names are used both when building SQL and in ToObject; a name changed here
        /// must still match the table.
        /// </summary>
        private static string _tableName = "GLAccounts";
        private static string _ID = "ID";
        private static string _GLCode = "GLCode";
        private static string _GLDescrip = "GLDescrip";
        private static string _Balance = "Balance";
        #endregion

        #region Methods
        /// <summary>    
        /// Method returns a list collection containing all GLAccount objects.
        /// </summary>
        /// <returns>
        /// Type: List[GLAccount]
        /// </returns>
        public static List<GLAccount> SelectAll()
        {
            List<GLAccount> glaccounts = new List<GLAccount>();

            // The reader is not disposed on its own; closing the connection at the end of the
            // using block ends it.
            using (IDbConnection connection = DataConnection.Connection())
            {
                string cmdText = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(connection, cmdText);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read()) { glaccounts.Add(ToObject(reader)); }
            }

            // The returned list is new, but it holds the same GLAccount instances that were read.
            return GLAccounts.LoadObjects(glaccounts);
        }

        /// <summary>    
        /// Select GLAccount object by ID.
        /// </summary>
        /// <param name="id">System.Int32: GLAccount ID</param>
        /// <returns>
        /// Type: GLAccount
        /// </returns>
        public static GLAccount SelectById(int id)
        {
            // A fresh GLAccount serves as the "not found" marker, and the ID check below relies on
            // its default ID.
            GLAccount glaccount = new GLAccount();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string cmdText = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(connection, cmdText);
                AddParameter(cmd, "ID", id);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                // If several rows match, the last one read is kept.
                while (reader.Read()) { glaccount = ToObject(reader); }
            }

            // Only an ID greater than zero counts as a hit; otherwise the method returns null and
            // not an empty object.
            if (glaccount.ID > 0)
            {
                return GLAccounts.LoadObject(glaccount);
            }

            return null;
        }

        /// <summary>    
        /// Select GLAccount objects based on one set of criteria.
        /// </summary>
        /// <param name="fieldName">Data.Field: Field name.</param>
        /// <param name="value">Object: Filter value.</param>
        /// <returns>
        /// Type: List[GLAccount]
        /// </returns>
        public static List<GLAccount> SelectBy(NorlaVio.BusinessEntities.Constants.GLAccountFields fieldName, object value)
        {
            List<GLAccount> glaccounts = new List<GLAccount>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The column name is taken from the GLAccountFields enum name, so each member must
                // match a column in GLAccounts. The value is bound as a parameter.
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cmd = DataConnection.Command(connection, cmdText);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read()) { glaccounts.Add(ToObject(reader)); }
            }
            return GLAccounts.LoadObjects(glaccounts);
        }

        /// <summary>    
        /// Select GLAccount objects based on a criterion with a given operator.
        /// </summary>
        /// <param name="fieldName">Data.Field: Field name.</param>
        /// <param name="operatorType">System.String: Operator type for WHERE clause.</param>
        /// <param name="value">Object: Filter value.</param>
        /// <returns>
        /// Type: List[GLAccount]
        /// </returns>
        public static List<GLAccount> SelectBy(NorlaVio.BusinessEntities.Constants.GLAccountFields fieldName, string operatorType, object value)
        {
            List<GLAccount> glaccounts = new List<GLAccount>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // operatorType is joined into the SQL text without any change, so it must be a
                // valid SQL comparison operator.
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(connection, cmdText);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read()) { glaccounts.Add(ToObject(reader)); }
            }
            return GLAccounts.LoadObjects(glaccounts);
        }

        /// <summary>    
        /// Select GLAccount objects based on a set of criteria and sorted by
        /// a specified field.
        /// </summary>
        /// <param name="fieldName">Data.Field: Field name.</param>
        /// <param name="value">Object: Filter value.</param>
        /// <param name="sortField">Data.Field: Field to sort by.</param>
        /// <returns>
        /// Type: List[GLAccount]
        /// </returns>
        public static List<GLAccount> SelectBy(NorlaVio.BusinessEntities.Constants.GLAccountFields fieldName, object value, NorlaVio.BusinessEntities.Constants.GLAccountFields sortField)
        {
            List<GLAccount> glaccounts = new List<GLAccount>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // ORDER BY takes the enum name as a column and sorts ascending.
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(connection, cmdText);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read()) { glaccounts.Add(ToObject(reader)); }
            }
            return GLAccounts.LoadObjects(glaccounts);
        }

        /// <summary>    
        /// Select GLAccount objects based on a criterion with a given operator and
        /// sorted by a specified field.
        /// </summary>
        /// <param name="fieldName">Data.Field: Field name.</param>
        /// <param name="operatorType">System.String: Operator type for WHERE clause.</param>
        /// <param name="value">Object: Filter value.</param>
        /// <param name="sortField">Data.Field: Field to sort by.</param>
        /// <returns>
        /// Type: List[GLAccount]
        /// </returns>
        public static List<GLAccount> SelectBy(NorlaVio.BusinessEntities.Constants.GLAccountFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.GLAccountFields sortField)
        {
            List<GLAccount> glaccounts = new List<GLAccount>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Here the caller's operator and the sort column are both written into the text;
                // only @value is parameterised.
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(connection, cmdText);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read()) { glaccounts.Add(ToObject(reader)); }
            }
            return GLAccounts.LoadObjects(glaccounts);
        }

        /// <summary>    
        /// Method adds a new database record for this object. After record creation,
        /// SCOPE_IDENTITY is retrieved and passed to the input ref GLAccount object
        /// for database entry traceability.
        /// </summary>
        /// <param name="glaccount">Type: GLAccount</param>
        /// <returns>
        /// Type: Boolean: TRUE = entry added successfully; FALSE = entry not added successfully
        /// </returns>
        public static bool Insert(ref GLAccount glaccount)
        {
            int rowsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Running the INSERT and the SET in one batch keeps SCOPE_IDENTITY tied to this
                // INSERT. ID is left out because the database assigns it.
                string cmdText = "INSERT INTO " + _tableName + " (" + _GLCode + ", " + _GLDescrip + ", " + _Balance + ") VALUES (@GLCode, @GLDescrip, @Balance) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(connection, cmdText);
                AddParameter(cmd, "GLCode", glaccount.GLCode);
                AddParameter(cmd, "GLDescrip", glaccount.GLDescrip);
                AddParameter(cmd, "Balance", glaccount.Balance);
                // This is an Int32 output parameter that starts empty and receives the new
                // identity.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter newId = (IDataParameter)cmd.Parameters["ID"];
                connection.Open();
                rowsAffected = cmd.ExecuteNonQuery();
                // Unboxing to int fails if the output comes back as DBNull. The new ID reaches the
                // caller through ref.
                glaccount.ID = (int)newId.Value;
            }

            return rowsAffected > 0;
        }

        /// <summary>    
        /// Method modifies an existing database record for this object.
        /// </summary>
        /// <param name="glaccount">Type: GLAccount</param>
        /// <returns>
        /// Type: Boolean: TRUE = entry modified successfully; FALSE = entry not
        /// modified successfully.
        /// </returns>
        public static bool Update(GLAccount glaccount)
        {
            int rowsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Code, description and balance are all overwritten from the object, so the caller
                // must supply a complete object.
                string cmdText = "UPDATE " + _tableName + " SET " + _GLCode + "=@GLCode, " + _GLDescrip + "=@GLDescrip, " + _Balance + "=@Balance WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(connection, cmdText);
                // ID is bound before the SET parameters; this is correct only if parameters are
                // matched by name.
                AddParameter(cmd, "ID", glaccount.ID);
                AddParameter(cmd, "GLCode", glaccount.GLCode);
                AddParameter(cmd, "GLDescrip", glaccount.GLDescrip);
                AddParameter(cmd, "Balance", glaccount.Balance);
                connection.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }

            // False means no row has this ID.
            return rowsAffected > 0;
        }

        /// <summary>    
        /// Method for this object's record deletion.
        /// </summary>
        /// <param name="glaccount">Type: GLAccount</param>
        /// <returns>
        /// Type: Boolean: TRUE = record deleted successfully; FALSE = record not
        /// deleted successfully.
        /// </returns>
        public static bool Delete(GLAccount glaccount)
        {
            int rowsAffected = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string cmdText = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(connection, cmdText);
                // Deletion uses only glaccount.ID.
                AddParameter(cmd, "ID", glaccount.ID);
                connection.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }

            return rowsAffected > 0;
        }

        /// <summary>    
        /// Method maps the properties of the passed in IDataReader object to a new
        /// GLAccount object.
        /// </summary>
        /// <param name="reader">Type: IDataReader</param>
        /// <returns>
        /// Type: GLAccount
        /// </returns>
        private static GLAccount ToObject(IDataReader reader)
        {
            GLAccount glaccount = new GLAccount();
            // ID has no DBNull check, so a null value throws here.
            glaccount.ID = int.Parse(reader[_ID].ToString());
            if (reader[_GLCode] != DBNull.Value)
                glaccount.GLCode = reader[_GLCode].ToString();
            if (reader[_GLDescrip] != DBNull.Value)
                glaccount.GLDescrip = reader[_GLDescrip].ToString();
            if (reader[_Balance] != DBNull.Value)
                glaccount.Balance = decimal.Parse(reader[_Balance].ToString());
            return glaccount;
        }

        /// <summary>    
        /// Method returns the passed in GLAccount object.
        /// </summary>
        /// <returns>
        /// Type: GLAccount
        /// </returns>
        private static GLAccount LoadObject(GLAccount glaccount)
        {
            // The object is returned unchanged, as the same reference.
            return glaccount;
        }

        /// <summary>    
        /// Method loads each object of a List[T] collection
        /// of GLAccount objects into a new list.
        /// </summary>
        /// <param name="glaccounts">System.Collections.Generic.List[GLAccount]: List of GLAccount objects.</param>
        /// <returns>
        /// Type: List[GLAccount]
        /// </returns>
        private static List<GLAccount> LoadObjects(List<GLAccount> glaccounts)
        {
            List<GLAccount> objGLAccounts = new List<GLAccount>();
            foreach (GLAccount glaccount in glaccounts)
            {
                objGLAccounts.Add(GLAccounts.LoadObject(glaccount));
            }
            return objGLAccounts;
        }
        #endregion
    }
}
