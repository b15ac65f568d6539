using System.Collections.Generic;
using System.Data;
using System.Linq;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Data access for the Roles table. It follows the same pattern as RiskAssessments: one
    /// connection per call, closed by the using block.
    /// </summary>
    public class Roles : DataAccessObject
    {

        /// <summary>
        /// Name of the Roles table.
        /// </summary>
        private static string _tableName = "Roles";
        /// <summary>        
        /// Column in the Role table.
        /// </summary>
        private static string _ID = "ID";
        /// <summary>        
        /// Column in the Role table.
        /// </summary>
        private static string _Description = "Description";
        /// <summary>        
        /// Column in the Role table.
        /// </summary>
        private static string _Permissions = "Permissions";

        #region Selects

        /// <summary>
        /// Return a collection of all the records in
        /// the Roles table
        /// </summary>
        /// <returns>A List of Role objects</returns>
        public static List<Role> SelectAll()
        {
            List<Role> roles = new List<Role>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string queryString = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, queryString);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {       
                    roles.Add(ToObject(reader));
                }
            }
            return LoadObjects(roles);
        }

        /// <summary>
        /// Return a specific record in the Role table
        /// </summary>
        /// <param name="id">ID</param>
        /// <returns>A Role object</returns>
        public static Role SelectById(int id)
        {
            Role role = new Role();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string queryString = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, queryString);
                AddParameter(command, "ID", id);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    role = ToObject(reader);
                }
            }
            // If no row matches, the default Role keeps ID 0 and the method returns null.
            if (role.ID > 0)
            {
                return LoadObject(role);
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Return a collection of all the records in
        // the Role table for the specified field/value pair
        /// </summary>
        /// <returns>A List of Role objects</returns>
        public static List<Role> SelectBy(Constants.RoleFields fieldName, object value)
        {
            List<Role> roles = new List<Role>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The enum member name becomes the column name, so RoleFields member names must
                // match Roles columns exactly.
                var queryString = "SELECT * FROM "
                                 + _tableName
                                 + " WHERE "
                                 + fieldName
                                 + " = @value";
                IDbCommand command = DataConnection.Command(connection, queryString);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    roles.Add(ToObject(reader));
                }
            }
            return LoadObjects(roles);
        }

        /// <summary>
        /// Return a collection of all the records in
        // the Role table for the specified field/value pair
        /// </summary>
        /// <returns>A List of Role objects</returns>
        public static List<Role> SelectBy(Constants.RoleFields fieldName, string operatorType, object value)
        {
            List<Role> roles = new List<Role>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // operatorType must be one of the allowed comparison operators, and only the value is
                // parameterised.
                var queryString = "SELECT * FROM "
                                 + _tableName
                                 + " WHERE "
                                 + fieldName
		                         + " "
		                         + CheckOperator(operatorType)
		                         + " @value";
                IDbCommand command = DataConnection.Command(connection, queryString);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    roles.Add(ToObject(reader));
                }
            }
            return LoadObjects(roles);
        }


        /// <summary>
        /// Return a collection of all the records in
        // the Role table for the specified field/value pair
        /// </summary>
        /// <returns>A List of Role objects</returns>
        public static List<Role> SelectBy(Constants.RoleFields fieldName, object value, Constants.RoleFields sortField)
        {
            List<Role> roles = new List<Role>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The sort column comes from the enum name, using the default ascending order.
                var queryString = "SELECT * FROM "
                                 + _tableName
                                 + " WHERE "
                                 + fieldName
                                 + " = @value ORDER BY " + sortField;
                IDbCommand command = DataConnection.Command(connection, queryString);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    roles.Add(ToObject(reader));
                }
            }
            return LoadObjects(roles);
        }

        /// <summary>
        /// Return a collection of all the records in
        // the Role table for the specified field/value pair
        /// </summary>
        /// <returns>A List of Role objects</returns>
        public static List<Role> SelectBy(Constants.RoleFields fieldName, string operatorType, object value, Constants.RoleFields sortField)
        {
            List<Role> roles = new List<Role>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                var queryString = "SELECT * FROM "
                                 + _tableName
                                 + " WHERE "
                                 + fieldName
		                         + " "
		                         + CheckOperator(operatorType)
		                         + " @value"
                                 + " ORDER BY " + sortField;
                IDbCommand command = DataConnection.Command(connection, queryString);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    roles.Add(ToObject(reader));
                }
            }
            return LoadObjects(roles);
        }

        #endregion Selects

        #region CUD (Create,Update,Delete) methods

        /// <summary>
        /// Inserts a record into the Role table
        /// </summary>
        /// <param name="role"> role object</param>
        /// <returns>True if record is inserted, False if insert fails</returns>
        public static bool Insert(ref Role role)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The insert and SCOPE_IDENTITY run as one batch, so @ID holds the identity of
                // this insert only.
                string queryString = "INSERT INTO "
                                    + _tableName
                                    + " ("
                                    + _Description + ", "
                                    + _Permissions
                                    + ") " 
                                    + "VALUES (@Description, @Permissions) SET @ID = SCOPE_IDENTITY();";
                IDbCommand command = DataConnection.Command(connection, queryString);

                AddParameter(command, "Description", role.Description);
                AddParameter(command, "Permissions", role.Permissions);
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter idParameter = (IDataParameter)command.Parameters["ID"];
                connection.Open();
                result = command.ExecuteNonQuery();
                // The identity can only be read after the batch has run. The new ID is handed back
                // to the caller through ref.
                role.ID = (int)idParameter.Value;
            }
            return (result > 0);
        }

        /// <summary>
        /// Updates a record in the Role table
        /// </summary>
        /// <param name="role">Role object</param>
        /// <returns>True if record is udpated, false if update fails</returns>
        public static bool Update(Role role)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string queryString = "UPDATE "
                                    + _tableName
                                    + " SET "
                                    + _Description + "=@Description, "
                                    + _Permissions + "=@Permissions WHERE "
                                    + _ID + "=@ID";
                IDbCommand command = DataConnection.Command(connection, queryString);

                // The parameters are added in a different order from the placeholders in the SQL.
                // This works because they are bound by name, not by position.
                AddParameter(command, "ID", role.ID);
                AddParameter(command, "Permissions", role.Permissions);
                AddParameter(command, "Description", role.Description);
                connection.Open();
                result = command.ExecuteNonQuery();
            }
            // The result is false when no Roles row has this ID.
            return (result > 0);
        }


        /// <summary>
        /// Deletes a record from the Role table by primary key
        /// </summary>
        /// <param name="role">role object</param>
        /// <returns>True if delete is successful, false if it is not.</returns>
        public static bool Delete(Role role)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string queryString = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, queryString);
                // Only the ID decides which row is deleted.
                AddParameter(command, "ID", role.ID);
                connection.Open();
                result = command.ExecuteNonQuery();              
            }
            return (result > 0);
        }

        #endregion CUD methods

        #region Helper methods

        /// <summary>
        /// Comparison operators accepted in the WHERE clause.
        /// </summary>
        private static readonly string[] _allowedOperators = { "=", "<>", "!=", "<", ">", "<=", ">=", "LIKE", "NOT LIKE" };

        /// <summary>
        /// Returns the operator if it is one of the accepted comparison operators.
        /// </summary>
        /// <param name="operatorType">Comparison operator</param>
        /// <returns>The trimmed operator</returns>
        private static string CheckOperator(string operatorType)
        {
            string op = operatorType == null ? null : operatorType.Trim();
            if (op == null || !_allowedOperators.Contains(op, System.StringComparer.OrdinalIgnoreCase))
            {
                throw new System.ArgumentException("Unsupported operator.", "operatorType");
            }
            return op;
        }

        /// <summary>
        /// Creates and populates a role object
        /// </summary>
        /// <param name="reader">An IDataReader object</param>
        /// <returns>An Role object</returns>
        private static Role ToObject(IDataReader reader)
        {
            Role role = new Role();
            // A NULL ID here would make int.Parse throw.
            role.ID = int.Parse(reader[_ID].ToString());
            if (reader[_Description] != System.DBNull.Value)
            {
                // A NULL Description leaves the property at its default value.
                role.Description = reader[_Description].ToString();
            }
            if (reader[_Permissions] != System.DBNull.Value)
            {
                // Permissions is stored as an int and cast to the Constants.Permissions enum. The
                // cast does not check that the number is a defined member.
                role.Permissions = (Constants.Permissions)int.Parse(reader[_Permissions].ToString());
            }
            return role;
        }

        /// <summary>
        /// Translate from BusinessEntities object to 
        /// DataAccessLayerObject
        /// </summary>
        /// <param name="role">Role object</param>
        /// <returns>Role object</returns>
        private static Role LoadObject(Role role)
        {
            // The same instance is returned, with no copy made.
            return role;
        }

        /// <summary>
        /// Creates a list of Role objects
        /// </summary>
        /// <param name="roles">List of role objects from Database</param>
        /// <returns>List of role objects</returns>
        private static List<Role> LoadObjects(List<Role> roles)
        {
            List<Role> rolesDb = new List<Role>();
            foreach (Role role in roles)
            {
                rolesDb.Add(LoadObject(role));
            }
            return rolesDb;
        }

        #endregion       
    }
}
