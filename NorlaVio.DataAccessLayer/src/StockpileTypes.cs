/*
 * Maps rows of the StockpileType table to StockpileType entities and back, using connections and
 * commands obtained from DataConnection. Each read opens its own connection and builds SELECT text
 * from the name fields below, an enum member name and an optional operator or sort column. It
 * binds the compared value as a parameter, turns each row into an entity through ToObject, and
 * passes the list through LoadObjects. Insert, Update and Delete each run one statement and report
 * success as a positive affected-row count, and Insert also copies the generated key back into the
 * caller's object. The only shared state is the name fields, which nothing reassigns, so the
 * methods can be called in any order.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Handles all low-level functions directly related to the StockpileType objects
    /// </summary>
    public class StockpileTypes : DataAccessObject
    {
        /// <summary>
        /// The table name is spliced into every statement, and the column names below are used both
        /// to build SQL and by ToObject to index the reader, so renaming one changes both sides at
        /// once.
        /// </summary>
        private static string _tableName = "StockpileType";

        private static string _ID = "ID";
        private static string _TypeName = "TypeName";
        /// <summary>
        /// ToObject reads this column with bool.Parse on its text, so a non-NULL value has to print
        /// as "True" or "False".
        /// </summary>
        private static string _DailyReport = "DailyReport";

        /// <summary>
        /// Selects all StockpileTypes.
        /// </summary>
        public static List<StockpileType> SelectAll()
        {
            // The list starts empty, so an empty table gives an empty list rather than null.
            List<StockpileType> StockpileTypes = new List<StockpileType>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                String CmdText = "SELECT * FROM " + _tableName;
                IDbCommand Command = DataConnection.Command(connection, CmdText);

                // The connection opens just before execution and closes when the using block ends,
                // so every row is read inside the loop before LoadObjects runs on the finished
                // entities.
                connection.Open();
                IDataReader Reader = Command.ExecuteReader();

                while (Reader.Read())
                {
                    StockpileTypes.Add(ToObject(Reader));
                }
            }

            //// LOAD OBJECTS
            return LoadObjects(StockpileTypes);



        }

        /// <summary>
        /// Selects a particular StockpileType by their ID.
        /// </summary>
        /// <param name="id">ID of the StockpileType.</param>
        public static StockpileType SelectById(int id)
        {
            // If the query returns no rows, this fresh instance is kept as it is, so returning
            // null below relies on a new StockpileType having an ID that is not positive.
            StockpileType StockpileType = new StockpileType();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string CmdText = String.Format(
                    "SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand Command = DataConnection.Command(connection, CmdText);
                // The key is passed through AddParameter and matched by the @ID placeholder rather
                // than written into the text.
                AddParameter(Command, "ID", id);

                connection.Open();
                IDataReader Reader = Command.ExecuteReader();

                while (Reader.Read())
                {
                    // Each row read replaces the variable, so if several rows matched, the last
                    // one read is the one returned.
                    StockpileType = ToObject(Reader);
                }
            }

            //// LOAD OBJECT
            if (StockpileType.ID > 0)
                return LoadObject(StockpileType);
            else
                return null;

        }

        /// <summary>
        /// Selects  particular StockpileType by specified field name and value
        /// </summary>
        /// <param name="fieldName">specified field name</param>
        /// <param name="value">specified value to select</param>
        /// <returns>List of StockpileType</returns>
        public static List<StockpileType> SelectBy(StockpileTypeFields fieldName, object value)
        {
            List<StockpileType> StockpileTypes = new List<StockpileType>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The enum member's name becomes the column name, so each StockpileTypeFields
                // member must spell a real column; a member named DailyReport with value true
                // gives SELECT * FROM StockpileType WHERE DailyReport = @value.
                string CmdText = "SELECT * FROM " + _tableName +
                    " WHERE " + fieldName.ToString() + " = @value";

                IDbCommand Command = DataConnection.Command(connection, CmdText);
                // Only the value is bound as a parameter; the column name has already been fixed
                // in the text.
                AddParameter(Command, "@value", value);

                connection.Open();
                IDataReader Reader = Command.ExecuteReader();

                while (Reader.Read())
                {
                    StockpileTypes.Add(ToObject(Reader));
                }
            }

            //// LOAD OBJECTS
            return LoadObjects(StockpileTypes);

        }

        /// <summary>
        /// Selects  particular StockpileTypes by specified operator, field name and value
        /// </summary>
        /// <param name="fieldName">Specified field name</param>
        /// <param name="operatorType">Specified operator</param>
        /// <param name="value">specified value to select</param>
        /// <returns>List of StockpileType</returns>
        public static List<StockpileType> SelectBy(StockpileTypeFields fieldName, string operatorType, object value)
        {
            List<StockpileType> StockpileTypes = new List<StockpileType>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // operatorType goes between the column and the parameter exactly as given, with a
                // space on each side; passing ">" for a member named ID with value 3 gives WHERE
                // ID > @value, returning rows with ID 4 and above.
                string CmdText = "SELECT * FROM " + _tableName +
                    " WHERE " + fieldName.ToString() + " " +
                    operatorType + " @value";

                IDbCommand Command = DataConnection.Command(connection, CmdText);
                AddParameter(Command, "@value", value);

                connection.Open();
                IDataReader Reader = Command.ExecuteReader();

                while (Reader.Read())
                {
                    StockpileTypes.Add(ToObject(Reader));
                }
            }

            //// LOAD OBJECTS
            return LoadObjects(StockpileTypes);

        }

        /// <summary>
        /// Selects StockpileTypes by specified field name and value
        /// </summary>
        /// <param name="fieldName">specified field name</param>
        /// <param name="value"> value to select</param>
        /// <param name="sortField">field to sort</param>
        /// <returns>List of StockpileType</returns>
        public static List<StockpileType> SelectBy(StockpileTypeFields fieldName, object value, StockpileTypeFields sortField)
        {
            List<StockpileType> StockpileTypes = new List<StockpileType>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The sort column is also taken from an enum member name, and with no direction
                // given the server sorts ascending.
                string CmdText = "SELECT * FROM " + _tableName +
                    " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

                IDbCommand Command = DataConnection.Command(connection, CmdText);
                AddParameter(Command, "@value", value);

                connection.Open();
                IDataReader Reader = Command.ExecuteReader();

                while (Reader.Read())
                {
                    StockpileTypes.Add(ToObject(Reader));
                }
            }

            //// LOAD OBJECTS
            return LoadObjects(StockpileTypes);

        }

        /// <summary>
        /// Selects StockpileTypes by specified operator, field name and  value
        /// </summary>
        /// <param name="fieldName">field Name</param>
        /// <param name="operatorType">specified operator</param>
        /// <param name="value">value</param>
        /// <param name="sortField">specified sort field</param>
        /// <returns>List of StockpileType</returns>
        public static List<StockpileType> SelectBy(
            StockpileTypeFields fieldName, string operatorType, object value, StockpileTypeFields sortField)
        {
            List<StockpileType> StockpileTypes = new List<StockpileType>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Combines both forms: "<>" with sort member TypeName gives WHERE column <> @value
                // ORDER BY TypeName.
                string CmdText = "SELECT * FROM " + _tableName +
                    " WHERE " + fieldName.ToString() + " " +
                    operatorType + " @value ORDER BY " + sortField.ToString();

                IDbCommand Command = DataConnection.Command(connection, CmdText);
                AddParameter(Command, "@value", value);

                connection.Open();
                IDataReader Reader = Command.ExecuteReader();

                while (Reader.Read())
                {
                    StockpileTypes.Add(ToObject(Reader));
                }
            }

            //// LOAD OBJECTS
            return LoadObjects(StockpileTypes);

        }

        /// <summary>
        /// Adds new StockpileType to the database
        /// </summary>
        /// <param name="stockpiletype">The StockpileType object that is to be inserted</param>
        public static bool Insert(ref StockpileType stockpiletype)
        {
            int rows = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The ID column is left out because the database generates it; the SET in the same
                // batch stores SCOPE_IDENTITY(), the identity generated by this insert's scope,
                // into the @ID output parameter.
                string CmdText = "INSERT INTO " + _tableName +
                    " (" + _TypeName + ", " + _DailyReport +
                    ") VALUES (@TypeName, @DailyReport) SET @ID = SCOPE_IDENTITY();";

                IDbCommand Command = DataConnection.Command(connection, CmdText);

                AddParameter(Command, "TypeName", stockpiletype.TypeName);
                AddParameter(Command, "DailyReport", stockpiletype.DailyReport);

                // The output parameter is registered with no input value and an Int32 type, so the
                // server fills it and the code reads it after execution.
                AddParameter(Command, "ID", null, DbType.Int32, ParameterDirection.Output);

                // A reference to the parameter is kept so its Value can be read once
                // ExecuteNonQuery returns.
                IDataParameter param = (IDataParameter)Command.Parameters["ID"];

                connection.Open();
                rows = Command.ExecuteNonQuery();

                // Writes the new key into the caller's entity so later Update or Delete calls can
                // find the row; if execution throws, this line is skipped and the exception leaves
                // the method.
                stockpiletype.ID = (int)param.Value;
            }

            // ExecuteNonQuery counts the rows the INSERT affected, so one inserted row gives true.
            return rows > 0;
        }

        /// <summary>
        /// Updates existing/specified StockpileType
        /// </summary>
        /// <param name="stockpiletype">The StockpileType object that is to be updated</param>
        public static bool Update(StockpileType stockpiletype)
        {
            int rows = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Both data columns are overwritten from the entity, and the row is chosen only by
                // ID.
                string CmdText = "UPDATE " + _tableName + " SET " +
                    _TypeName + "=@TypeName, " +
                    _DailyReport + "=@DailyReport" +
                    " WHERE " + _ID + "=@ID";

                IDbCommand Command = DataConnection.Command(connection, CmdText);

                AddParameter(Command, "ID", stockpiletype.ID);
                AddParameter(Command, "TypeName", stockpiletype.TypeName);
                AddParameter(Command, "DailyReport", stockpiletype.DailyReport);

                connection.Open();
                rows = Command.ExecuteNonQuery();
            }

            // False when no row carries the entity's ID, because the UPDATE then affects zero
            // rows.
            return rows > 0;
        }

        /// <summary>
        /// Deletes existing/specified StockpileType
        /// </summary>
        /// <param name="stockpiletype">The StockpileType that is to be deleted</param>
        public static bool Delete(StockpileType stockpiletype)
        {
            int rows = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string CmdText = String.Format(
                    "DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand Command = DataConnection.Command(connection, CmdText);
                // Only the ID is used; the entity's other properties play no part in choosing the
                // row.
                AddParameter(Command, "ID", stockpiletype.ID);

                connection.Open();
                rows = Command.ExecuteNonQuery();
            }

            return rows > 0;
        }

        /// <summary>
        /// Converts Reader object to StockpileType instance
        /// </summary>
        /// <param name="reader">The Reader to convert</param>
        private static StockpileType ToObject(IDataReader reader)
        {
            StockpileType StockpileType = new StockpileType();
            // The ID is parsed from the value's text, so the column must not be NULL: DBNull
            // prints as an empty string, and int.Parse("") throws FormatException.
            StockpileType.ID = int.Parse(reader[_ID].ToString());
            // A NULL column is skipped, leaving whatever the new entity holds for that property.
            if (reader[_TypeName] != DBNull.Value)
            {
                StockpileType.TypeName = reader[_TypeName].ToString();
            }
            if (reader[_DailyReport] != DBNull.Value)
            {
                // A bit value of true prints as "True", and bool.Parse turns that back into true.
                StockpileType.DailyReport = bool.Parse(reader[_DailyReport].ToString());
            }
            return StockpileType;
        }

        /// <summary>
        /// Loads the object.
        /// </summary>
        /// <param name="stockpileType">The StockpileType.</param>
        private static StockpileType LoadObject(StockpileType stockpileType)
        {
            // Returns the same instance unchanged; SelectById and LoadObjects both pass their
            // results through here.
            return stockpileType;
        }

        /// <summary>
        /// Loads the objects.
        /// </summary>
        /// <param name="stockpileTypes">The StockpileTypes.</param>
        private static List<StockpileType> LoadObjects(List<StockpileType> stockpileTypes)
        {
            // Builds a new list holding the same instances in the same order, so an empty input
            // gives an empty list.
            List<StockpileType> _stockpileTypes = new List<StockpileType>();

            foreach (StockpileType s in stockpileTypes)
            {
                _stockpileTypes.Add(LoadObject(s));
            }

            return _stockpileTypes;
        }


    }
}
