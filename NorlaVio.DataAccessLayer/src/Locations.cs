using System;
using System.Collections.Generic;
using System.Data;

using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Static data access for the Locations table. Every method opens its own connection inside a
    /// using block, so nothing is held open between calls and each call stands alone with no shared
    /// transaction.
    /// </summary>
    public class Locations : DataAccessObject
    {
        #region Private Constants

        /// <summary>
        /// Table and column names used to build every query. A change here must match the database
        /// schema and the column names ToObject reads from the reader.
        /// </summary>
        static string _tableName = "Locations";
        static string _ID = "ID";
        static string _Name = "Name";
        static string _LocationCode = "LocationCode";
        static string _FuelLocation = "FuelLocation";

        #endregion

        #region Public Methods
        
        /// <summary>
        /// Method will retrieve all locations in the database.
        /// </summary>
        /// <returns>List of locations.</returns>
        public static List<Location> SelectAll()
        {
            List<Location> results = new List<Location>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Rows come back in whatever order the server returns them. Use a SelectBy
                // overload with a sortField when order matters.
                string query = "SELECT * FROM " + _tableName;

                IDbCommand command = DataConnection.Command(connection, query);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    results.Add(ToObject(reader));
                }
            }

            // An empty table yields an empty list, never null.
            return LoadObjects(results);
        }


        /// <summary>
        /// Method will retrieve the specified id from the database.
        /// </summary>
        /// <param name="id">Unique id of location.</param>
        /// <returns>Location object.</returns>
        public static Location SelectById(int id)
        {
            // Starts with a default object whose ID is expected to be zero, so the check below can
            // tell "no row found" from a real row.
            Location result = new Location();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand command = DataConnection.Command(connection, query);

                AddParameter(command, "ID", id);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                // ID is the lookup key, so at most one row is expected. If more came back, the
                // last one read would win.
                while (reader.Read())
                {
                    result = ToObject(reader);
                }
            }

            // Returns null when no row matched, so callers must check for null. A stored row with
            // an ID of zero or less is also reported as not found.
            if (result.ID > 0)
                return LoadObject(result);
            else
                return null;
        }


        /// <summary>
        /// Method will retrieve the specified operator and fieldName from the database.
        /// </summary>
        /// <param name="fieldName">Field in table.</param>
        /// <param name="value">Value to search for.</param>
        /// <returns>List of locations.</returns>
        public static List<Location> SelectBy(Constants.LocationFields fieldName, object value)
        {
            List<Location> results = new List<Location>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The column name comes from the enum's name, so every LocationFields member must
                // spell an existing column exactly. Only the value is passed as a parameter.
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

                IDbCommand command = DataConnection.Command(connection, query);

                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    results.Add(ToObject(reader));
                }
            }

            return LoadObjects(results);
        }


        /// <summary>
        /// Method will retrieve the specified operator and fieldName from the database.
        /// </summary>
        /// <param name="fieldName">Field in table.</param>
        /// <param name="operatorType">Operator to use in comparison.</param>
        /// <param name="value">Value to search for.</param>
        /// <returns>List of locations.</returns>
        public static List<Location> SelectBy(Constants.LocationFields fieldName, string operatorType, object value)
        {
            List<Location> results = new List<Location>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The operator text is placed into the SQL as given, for example "=", "<>", ">" or
                // "LIKE". It must be a valid SQL comparison operator, or the command fails when
                // executed.
                string query = "SELECT * FROM " + _tableName + " WHERE " +
                    fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

                IDbCommand command = DataConnection.Command(connection, query);

                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    results.Add(ToObject(reader));
                }
            }

            return LoadObjects(results);
        }


        /// <summary>
        /// Method will retrieve the specified operator and fieldName from the database.
        /// </summary>
        /// <param name="fieldName">Field in table.</param>
        /// <param name="value">Value to search for.</param>
        /// <param name="sortField">The field to sort by.</param>
        /// <returns>List of locations.</returns>
        public static List<Location> SelectBy(Constants.LocationFields fieldName, object value, Constants.LocationFields sortField)
        {
            List<Location> results = new List<Location>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Sorting is always ascending on the single enum column. Changing the direction
                // means changing this string.
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

                IDbCommand command = DataConnection.Command(connection, query);

                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    results.Add(ToObject(reader));
                }
            }

            return LoadObjects(results);
        }


        /// <summary>
        /// Method will retrieve the specified operator and fieldName from the database.
        /// </summary>
        /// <param name="fieldName">Field in table.</param>
        /// <param name="operatorType">Operator to use in comparison.</param>
        /// <param name="value">Value to search for.</param>
        /// <param name="sortField">The field to sort by.</param>
        /// <returns>List of locations.</returns>
        public static List<Location> SelectBy(Constants.LocationFields fieldName, string operatorType, object value, Constants.LocationFields sortField)
        {
            List<Location> results = new List<Location>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " +
                    fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();

                IDbCommand command = DataConnection.Command(connection, query);

                AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    results.Add(ToObject(reader));
                }
            }

            return LoadObjects(results);
        }


        /// <summary>
        /// Method will save the specified location to the database.
        /// </summary>
        /// <param name="location">Location object.</param>
        /// <returns>Whether it was successful or not.</returns>
        public static bool Insert(ref Location location)
        {
            int rows = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // SCOPE_IDENTITY runs in the same batch and scope as the INSERT. That returns the
                // identity value created by this statement, not one created by a trigger or by
                // another session.
                string query = "INSERT INTO " + _tableName + " (" + _Name + ", " + _LocationCode + ", " + _FuelLocation + ") " +
                "VALUES (@Name, @LocationCode, @FuelLocation) SET @ID = SCOPE_IDENTITY();";

                IDbCommand command = DataConnection.Command(connection, query);

                AddParameter(command, "Name", location.Name);
                AddParameter(command, "LocationCode", location.LocationCode);
                AddParameter(command, "FuelLocation", location.FuelLocation);

                // The output parameter is declared as Int32 with no input value. The server fills
                // it when the batch runs.
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);

                // The reference is kept so the value can be read after execution. Output values
                // are only available once ExecuteNonQuery has returned.
                IDataParameter idParam = (IDataParameter)command.Parameters["ID"];

                connection.Open();

                // The row count reflects the INSERT. The SET assignment adds no rows.
                rows = command.ExecuteNonQuery();

                // The new ID is written back through the ref argument, so the caller's object
                // carries its key afterwards. This cast throws if the identity came back as
                // DBNull.
                location.ID = (int)idParam.Value;
            }

            // Success means at least one row was written.
            return rows > 0;
        }


        /// <summary>
        /// Method will save the specified location to the database.
        /// </summary>
        /// <param name="location">Location object.</param>
        /// <returns>Whether it was successful or not.</returns>
        public static bool Update(Location location)
        {
            int rows = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // ID is used only to find the row and is never changed. All three data columns are
                // overwritten, so null or default values in the object replace what is stored.
                string query = "UPDATE " + _tableName + " SET " +
                    _Name + "=@Name, " + _LocationCode + "=@LocationCode, " + _FuelLocation + "=@FuelLocation " +
                    "WHERE " + _ID + "=@ID";

                IDbCommand command = DataConnection.Command(connection, query);

                AddParameter(command, "ID", location.ID);
                AddParameter(command, "Name", location.Name);
                AddParameter(command, "LocationCode", location.LocationCode);
                AddParameter(command, "FuelLocation", location.FuelLocation);

                connection.Open();

                rows = command.ExecuteNonQuery();
            }

            // False when no row has the given ID. An unknown ID is not an error here.
            return rows > 0;
        }


        /// <summary>
        /// Method will delete the specified location from the database.
        /// </summary>
        /// <param name="location">Location object.</param>
        /// <returns>Whether it was successful or not.</returns>
        public static bool Delete(Location location)
        {
            int rows = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Only the object's ID is used, and its other fields are ignored. Deleting an ID
                // that does not exist returns false.
                string query = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand command = DataConnection.Command(connection, query);

                AddParameter(command, "ID", location.ID);

                connection.Open();

                rows = command.ExecuteNonQuery();
            }

            return rows > 0;
        }
        #endregion

        #region Private Methods
        
        /// <summary>
        /// Maps the current reader row to a Location. ID must be present and numeric, or int.Parse
        /// throws. Null columns leave the object's defaults in place.
        /// </summary>
        private static Location ToObject(IDataReader reader)
        {
            Location result = new Location();

            result.ID = int.Parse(reader[_ID].ToString());
            if (reader[_Name] != DBNull.Value)
                result.Name = reader[_Name].ToString();
            if (reader[_LocationCode] != DBNull.Value)
                result.LocationCode = reader[_LocationCode].ToString();
            if (reader[_FuelLocation] != DBNull.Value)
                result.FuelLocation = bool.Parse(reader[_FuelLocation].ToString());

            return result;
        }


        /// <summary>
        /// Per-object hook run before a result is returned. At present it returns the same instance
        /// unchanged.
        /// </summary>
        private static Location LoadObject(Location location)
        {
            return location;
        }


        /// <summary>
        /// Builds a new list of the same length and order as the input.
        /// </summary>
        private static List<Location> LoadObjects(List<Location> locations)
        {
            List<Location> results = new List<Location>();

            foreach (Location location in locations)
                results.Add(LoadObject(location));

            return results;
        }
        #endregion
    }
}
