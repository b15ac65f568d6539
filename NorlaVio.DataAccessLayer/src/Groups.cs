using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;
using System.Data.OleDb;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Data access for the Groups table. Every method opens its own connection, and the using block
    /// closes it once the reader has been fully read or the command has run.
    /// </summary>
    public class Groups : DataAccessObject
    {
        /// <summary>
        /// Table and column names used to build the SQL text. They must match the database schema
        /// exactly.
        /// </summary>
        private static string _tableName = "Groups";
        private static string _ID = "ID";
        private static string _GroupDesc = "GroupDesc";
        private static string _GroupColour = "GroupColour";
        private static string _TillID = "TillID";


        /// <summary>
        /// Selects all Group records from the database
        /// </summary>
        /// <returns>A List containing Group objects.</returns>
        public static List<Group> SelectAll()
        {
            // The list stays empty, not null, when the table has no rows.
            List<Group> groups = new List<Group>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the SQL statement to execute.
                string sqlStatement =
                    "SELECT * FROM " + _tableName;
                IDbCommand command =
                    DataConnection.Command(connection, sqlStatement);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    groups.Add(ToObject(reader));
                }
            }
            // Returns a new list that holds the same Group instances read above.
            return LoadObjects(groups);
        }


        /// <summary>
        /// Selects a single Group object by ID
        /// </summary>
        /// <param name="id">ID value of object to be retrieved</param>
        /// <returns>An instance of a Group Class.</returns>
        public static Group SelectById(int id)
        {
            // This default object is what remains if no row matches, and it is used for the ID
            // check below.
            Group group =
                new Group();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the SQL statement to execute.
                string sqlStatement =
                    string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command =
                    DataConnection.Command(connection, sqlStatement);
                AddParameter(command, "ID", id);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                // ID is expected to be unique. If several rows did match, only the last one read
                // would be kept.
                while (reader.Read())
                {
                    group =
                        ToObject(reader);
                }
            }
            // If no row was read, the constructed default object is still here, so the caller gets
            // null unless its ID is above zero.
            if (group.ID > 0)
            {
                return LoadObject(group);
            }
            else
            {
                return null;
            }
        }


        /// <summary>
        /// Selects Group records from the database by the specified field
        /// </summary>
        /// <returns>A List containing Group objects.</returns>
        public static List<Group> SelectBy(Constants.GroupFields fieldName, object value)
        {
            // Filters on a single column with equality. The result is an empty list when nothing
            // matches.
            List<Group> groups =
                new List<Group>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the SQL statement to execute.
                string sqlStatement =
                    "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                // The enum member's name is used as the column name, so every member of
                // GroupFields must be spelled exactly like a column of the table.
                IDbCommand command =
                    DataConnection.Command(connection, sqlStatement);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    groups.Add(ToObject(reader));
                }
            }
            return LoadObjects(groups);
        }


        /// <summary>
        /// Selects Group records from the database by the specified field and operator type
        /// </summary>
        /// <returns>A List containing Group objects.</returns>
        public static List<Group> SelectBy(Constants.GroupFields fieldName, string operatorType, object value)
        {
            // Same as the equality overload, but the comparison operator is supplied by the
            // caller.
            List<Group> groups =
                new List<Group>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the SQL statement to execute.
                string sqlStatement =
                    "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                // operatorType is placed into the SQL text as given, between the column and the
                // parameter. It must be a comparison the database accepts, for example "<", ">="
                // or "LIKE".
                IDbCommand command =
                    DataConnection.Command(connection, sqlStatement);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    groups.Add(ToObject(reader));
                }
            }
            return LoadObjects(groups);
        }


        /// <summary>
        /// Selects Group records from the database by the specified field and sorts the entire result set by the sort field.
        /// </summary>
        /// <returns>A List containing Group objects.</returns>
        public static List<Group> SelectBy(Constants.GroupFields fieldName, object value, Constants.GroupFields sortField)
        {
            // Equality filter. The database sorts the rows, so the list keeps that order.
            List<Group> groups =
                new List<Group>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the SQL statement to execute.
                string sqlStatement =
                    "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                // The sort column also comes from an enum name and follows the same spelling rule
                // as the filter column. The sort is ascending by default.
                IDbCommand command =
                    DataConnection.Command(connection, sqlStatement);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    groups.Add(ToObject(reader));
                }
            }
            return LoadObjects(groups);
        }


        /// <summary>
        /// Selects Group records from the database by the specified field and operator type and sorts the entire result set by the sort field.
        /// </summary>
        /// <returns>A List containing Group objects.</returns>
        public static List<Group> SelectBy(Constants.GroupFields fieldName, string operatorType, object value, Constants.GroupFields sortField)
        {
            // Caller-supplied operator combined with database-side sorting. The same rules as the
            // two overloads above apply.
            List<Group> groups =
                new List<Group>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the SQL statement to execute.
                string sqlStatement =
                    "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand command =
                    DataConnection.Command(connection, sqlStatement);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    groups.Add(ToObject(reader));
                }
            }
            return LoadObjects(groups);
        }


        /// <summary>
        /// Saves a new Group record to the database.
        /// </summary>
        /// <param name="ref Group">Group object to be saved.</param>
        /// <returns>A boolean value indicating success or failure. (True/False)</returns>
        public static bool Insert(ref Group group)
        {
            // Adds a row and writes the identity the database assigned back to group.ID. The ID
            // passed in is not inserted.
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // SCOPE_IDENTITY() returns the identity created by this insert within the current
                // scope, so inserts made by other sessions cannot leak into @ID.
                string sqlStatement =
                     "INSERT INTO " + _tableName + " (" + _GroupDesc + ", " + _GroupColour + ", " + _TillID + ") VALUES (@GroupDesc, @GroupColour, @TillID) SET @ID = SCOPE_IDENTITY();";
                IDbCommand command =
                    DataConnection.Command(connection, sqlStatement);
                AddParameter(command, "GroupDesc", group.GroupDesc);
                AddParameter(command, "GroupColour", group.GroupColour);
                AddParameter(command, "TillID", group.TillID);
                // Output parameter. Only after ExecuteNonQuery does it hold the new key.
                AddParameter(command, "ID", group.ID, DbType.Int32, ParameterDirection.Output);
                // A reference is kept so the value can be read after execution. The parameter name
                // used here must match the one given to AddParameter.
                IDataParameter idParam = (IDataParameter)command.Parameters["ID"];
                connection.Open();
                result = command.ExecuteNonQuery();
                // The cast needs an Int32 value. It throws if the statement produced no identity.
                group.ID = (Int32)idParam.Value;
            }
            // True when at least one row was inserted.
            return (result > 0);
        }


        /// <summary>
        /// Updates a Group record in the database.
        /// </summary>
        /// <param name="Group">Group object to be updated.</param>
        /// <returns>A boolean value indicating success or failure. (True/False)</returns>
        public static bool Update(Group group)
        {
            // Overwrites every editable column of the row whose ID matches. Fields the caller left
            // unset are written as they stand.
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlStatement =
                    "UPDATE " + _tableName + " SET " + _GroupDesc + "=@GroupDesc, " + _GroupColour + "=@GroupColour, " + _TillID + "=@TillID WHERE " + _ID + "=@ID";
                IDbCommand command =
                    DataConnection.Command(connection, sqlStatement);
                AddParameter(command, "ID", group.ID);
                AddParameter(command, "GroupDesc", group.GroupDesc);
                AddParameter(command, "GroupColour", group.GroupColour);
                AddParameter(command, "TillID", group.TillID);
                connection.Open();
                // Counts the affected rows. It is 0 when no row has this ID, and the method then
                // returns false.
                result = command.ExecuteNonQuery();
            }
            return (result > 0);
        }


        /// <summary>
        /// Deletes a Group record from the database.
        /// </summary>
        /// <param name="Group">Group object to be deleted.</param>
        /// <returns>A boolean value indicating success or failure. (True/False)</returns>
        public static bool Delete(Group group)
        {
            // Removes the row with the group's ID. Returns false if that row does not exist.
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Create the SQL statement to execute.
                string sqlStatement =
                    string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command =
                    DataConnection.Command(connection, sqlStatement);
                AddParameter(command, "ID", group.ID);
                connection.Open();
                result = command.ExecuteNonQuery();
            }
            return (result > 0);
        }


        /// <summary>
        /// Converts from database record to object.
        /// </summary>
        /// <param name="reader">IDataReader object containing the recordset from the database.</param>
        /// <returns>A Group object loaded with data.</returns>
        private static Group ToObject(IDataReader reader)
        {
            // Maps one reader row to a Group. Columns are read by name, so the order of columns in
            // SELECT * does not matter.
            Group group =
                new Group();
            // ID must be present and hold integer text. A NULL there would make int.Parse throw.
            group.ID =
                int.Parse(
                reader[_ID].ToString());
            // NULL columns are skipped, so those properties keep whatever default the Group
            // constructor sets.
            if (reader[_GroupDesc] != DBNull.Value)
            {
                group.GroupDesc = reader[_GroupDesc].ToString();
            }
            if (reader[_GroupColour] != DBNull.Value)
            {
                group.GroupColour = reader[_GroupColour].ToString();
            }
            if (reader[_TillID] != DBNull.Value)
            {
                // Parsed through the text form, so any numeric column type that prints as an
                // integer is accepted. A value such as "3.0" would throw.
                group.TillID = int.Parse(
                    reader[_TillID].ToString());
            }
            return group;
        }


        /// <summary>
        /// Returns the same instance that was passed in. No extra data is loaded.
        /// </summary>
        private static Group LoadObject(Group group)
        {
            Group obj =
                group;
            return obj;
        }


        /// <summary>
        /// Copies the references into a new list. The objects themselves are shared with the input
        /// list.
        /// </summary>
        private static List<Group> LoadObjects(List<Group> groups)
        {
            List<Group> objs =
                new List<Group>();
            foreach (Group group in groups)
            {
                objs.Add(LoadObject(group));
            }
            return objs;
        }
    }
}
