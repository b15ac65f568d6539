using System;
using System.Collections.Generic;
using System.Data;

using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Static data access for the MarketTypes table. It follows the same pattern as Locations: one
    /// connection per call, disposed at the end of each method, with no shared transaction.
    /// </summary>
    public class MarketTypes : DataAccessObject
    {
        #region Private Constants

        /// <summary>
        /// Names used to build the queries. They must match both the database schema and the
        /// columns read in ToObject.
        /// </summary>
        static string _tableName = "MarketTypes";
        static string _ID = "ID";
        static string _Description = "Description";        

        #endregion

        #region Public Methods
        
        /// <summary>
        /// Method will retrieve all markettypes in the database.
        /// </summary>
        /// <returns>List of markettypes.</returns>
        public static List<MarketType> SelectAll()
        {
            List<MarketType> results = new List<MarketType>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // No ORDER BY is used, so the row order is up to the server.
                string query = "SELECT * FROM " + _tableName;

                IDbCommand command = DataConnection.Command(connection, query);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    results.Add(ToObject(reader));
                }
            }

            // An empty table gives an empty list rather than null.
            return LoadObjects(results);
        }


        /// <summary>
        /// Method will retrieve the specified id from the database.
        /// </summary>
        /// <param name="id">Unique id of markettype.</param>
        /// <returns>MarketType object.</returns>
        public static MarketType SelectById(int id)
        {
            // The default object's ID is expected to be zero, which the check below treats as not
            // found.
            MarketType result = new MarketType();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand command = DataConnection.Command(connection, query);

                AddParameter(command, "ID", id);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                // If several rows matched, only the last one read would be kept.
                while (reader.Read())
                {
                    result = ToObject(reader);
                }
            }

            // Null means no row had this ID, and callers must handle that case.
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
        /// <returns>List of markettypes.</returns>
        public static List<MarketType> SelectBy(Constants.MarketTypeFields fieldName, object value)
        {
            List<MarketType> results = new List<MarketType>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The enum member name becomes the column name, so each MarketTypeFields member
                // must match a real column. Only the value is parameterised.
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
        /// <returns>List of markettypes.</returns>
        public static List<MarketType> SelectBy(Constants.MarketTypeFields fieldName, string operatorType, object value)
        {
            List<MarketType> results = new List<MarketType>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // operatorType goes into the SQL text exactly as given. It must be a valid
                // comparison operator, such as "=" or "LIKE".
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
        /// <returns>List of markettypes.</returns>
        public static List<MarketType> SelectBy(Constants.MarketTypeFields fieldName, object value, Constants.MarketTypeFields sortField)
        {
            List<MarketType> results = new List<MarketType>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Sorting is ascending on one column named by the enum.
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
        /// <returns>List of markettypes.</returns>
        public static List<MarketType> SelectBy(Constants.MarketTypeFields fieldName, string operatorType, object value, Constants.MarketTypeFields sortField)
        {
            List<MarketType> results = new List<MarketType>();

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
        /// Method will save the specified markettype to the database.
        /// </summary>
        /// <param name="markettype">MarketType object.</param>
        /// <returns>Whether it was successful or not.</returns>
        public static bool Insert(ref MarketType markettype)
        {
            int rows = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // SCOPE_IDENTITY in the same batch returns the identity made by this INSERT, not
                // one created by a trigger or another session.
                string query = "INSERT INTO " + _tableName + " (" + _Description + ") " +
                "VALUES (@Description) SET @ID = SCOPE_IDENTITY();";

                IDbCommand command = DataConnection.Command(connection, query);

                AddParameter(command, "Description", markettype.Description);

                // The Int32 output parameter receives the new key once the batch runs.
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);

                // The reference is kept because the output value can only be read after
                // ExecuteNonQuery.
                IDataParameter idParam = (IDataParameter)command.Parameters["ID"];

                connection.Open();

                rows = command.ExecuteNonQuery();

                // The ref argument lets the caller's object receive its new ID. The cast fails if
                // no identity value came back.
                markettype.ID = (int)idParam.Value;
            }

            return rows > 0;
        }


        /// <summary>
        /// Method will save the specified markettype to the database.
        /// </summary>
        /// <param name="markettype">MarketType object.</param>
        /// <returns>Whether it was successful or not.</returns>
        public static bool Update(MarketType markettype)
        {
            int rows = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Only Description is written. The row is matched by ID, and ID itself is never
                // changed.
                string query = "UPDATE " + _tableName + " SET " +
                    _Description + "=@Description " +
                    "WHERE " + _ID + "=@ID";

                IDbCommand command = DataConnection.Command(connection, query);

                AddParameter(command, "ID", markettype.ID);
                AddParameter(command, "Description", markettype.Description);

                connection.Open();

                rows = command.ExecuteNonQuery();
            }

            // False when no row has that ID.
            return rows > 0;
        }


        /// <summary>
        /// Method will delete the specified markettype from the database.
        /// </summary>
        /// <param name="markettype">MarketType object.</param>
        /// <returns>Whether it was successful or not.</returns>
        public static bool Delete(MarketType markettype)
        {
            int rows = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The match uses ID alone, so the object's other fields have no effect.
                string query = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand command = DataConnection.Command(connection, query);

                AddParameter(command, "ID", markettype.ID);

                connection.Open();

                rows = command.ExecuteNonQuery();
            }

            return rows > 0;
        }
        #endregion

        #region Private Methods
        
        /// <summary>
        /// ID must hold a numeric value, or int.Parse throws. A null Description leaves the
        /// property at its default.
        /// </summary>
        private static MarketType ToObject(IDataReader reader)
        {
            MarketType result = new MarketType();

            result.ID = int.Parse(reader[_ID].ToString());
            if (reader[_Description] != DBNull.Value)
                result.Description = reader[_Description].ToString();

            return result;
        }


        /// <summary>
        /// Per-object hook that currently returns the same instance.
        /// </summary>
        private static MarketType LoadObject(MarketType markettype)
        {
            return markettype;
        }


        /// <summary>
        /// Keeps the input order and count in a new list.
        /// </summary>
        private static List<MarketType> LoadObjects(List<MarketType> markettypes)
        {
            List<MarketType> results = new List<MarketType>();

            foreach (MarketType markettype in markettypes)
                results.Add(LoadObject(markettype));

            return results;
        }
        #endregion
    }
}
