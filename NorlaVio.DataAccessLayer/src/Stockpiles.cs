/*
 * Reads and writes rows of the Stockpiles table as Stockpile entities, using connections and
 * commands from DataConnection and the AddParameter method inherited through DataAccessObject.
 * Each read opens its own connection and composes SELECT text from the name fields, enum member
 * names and an optional operator or ORDER BY. It binds the compared values as parameters, maps
 * each row with ToObject and hands the list to LoadObjects. Insert, Update and Delete each run a
 * single statement and return whether any row was affected, and Insert copies the SQL Server
 * identity back into the caller's entity. The column-name fields are the only shared state, and
 * every call owns and disposes its own connection.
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
    /// Handles all low-level functions directly related to the Stockpile objects
    /// </summary>
    public class Stockpiles : DataAccessObject
    {
        /// <summary>
        /// This table name is plural, and _StockpileType below names a column of this table, not
        /// the StockpileType table; ToObject reads that column as an integer.
        /// </summary>
        private static string _tableName = "Stockpiles";

        /// <summary>
        /// These names are used both in the SQL text and as the reader indexes in ToObject, so each
        /// one must match a real column exactly.
        /// </summary>
        private static string _ID = "ID";
        private static string _StockpileLocation = "StockpileLocation";
        private static string _StockpileName = "StockpileName";
        private static string _StockpileType = "StockpileType";
        private static string _OpeningBalance = "OpeningBalance";
        private static string _Tonnes = "Tonnes";
        private static string _DateAdjusted = "DateAdjusted";
        private static string _PrintOrder = "PrintOrder";
        private static string _RunningTotalID = "RunningTotalID";

        /// <summary>
        /// Selects all Stockpiles.
        /// </summary>
        public static List<Stockpile> SelectAll()
        {
            // An empty table gives an empty list, never null.
            List<Stockpile> Stockpiles = new List<Stockpile>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                String CmdText = "SELECT * FROM " + _tableName;
                IDbCommand Command = DataConnection.Command(connection, CmdText);

                // The connection is opened only after the command is built, and the using block
                // closes it once the loop has read every row.
                connection.Open();
                IDataReader Reader = Command.ExecuteReader();

                while (Reader.Read())
                {
                    Stockpiles.Add(ToObject(Reader));
                }
            }

            //// LOAD OBJECTS
            return LoadObjects(Stockpiles);



        }

        /// <summary>
        /// Selects a particular Stockpile by their ID.
        /// </summary>
        /// <param name="id">ID of the Stockpile.</param>
        public static Stockpile SelectById(int id)
        {
            // With no matching row this new instance is kept, so the null result below depends on
            // a fresh Stockpile having an ID that is not positive.
            Stockpile Stockpile = new Stockpile();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string CmdText = String.Format(
                    "SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand Command = DataConnection.Command(connection, CmdText);
                AddParameter(Command, "ID", id);

                connection.Open();
                IDataReader Reader = Command.ExecuteReader();

                while (Reader.Read())
                {
                    // Every row read replaces the variable, so with more than one match the last
                    // row read is returned.
                    Stockpile = ToObject(Reader);
                }
            }

            //// LOAD OBJECT
            if (Stockpile.ID > 0)
                return LoadObject(Stockpile);
            else
                return null;

        }

        /// <summary>
        /// Selects  particular Stockpile by specified field name and value
        /// </summary>
        /// <param name="fieldName">specified field name</param>
        /// <param name="value">specified value to select</param>
        /// <returns>List of Stockpile</returns>
        public static List<Stockpile> SelectBy(StockpileFields fieldName, object value)
        {
            List<Stockpile> Stockpiles = new List<Stockpile>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The StockpileFields member name is used directly as the column name, so a member
                // named StockpileName with value "North" gives WHERE StockpileName = @value, and
                // only the value is bound.
                string CmdText = "SELECT * FROM " + _tableName +
                    " WHERE " + fieldName.ToString() + " = @value";

                IDbCommand Command = DataConnection.Command(connection, CmdText);
                AddParameter(Command, "@value", value);

                connection.Open();
                IDataReader Reader = Command.ExecuteReader();

                while (Reader.Read())
                {
                    Stockpiles.Add(ToObject(Reader));
                }
            }

            //// LOAD OBJECTS
            return LoadObjects(Stockpiles);

        }

        /// <summary>
        /// Selects  particular Stockpiles by specified operator, field name and value
        /// </summary>
        /// <param name="fieldName">Specified field name</param>
        /// <param name="operatorType">Specified operator</param>
        /// <param name="value">specified value to select</param>
        /// <returns>List of Stockpile</returns>
        public static List<Stockpile> SelectBy(StockpileFields fieldName, string operatorType, object value)
        {
            List<Stockpile> Stockpiles = new List<Stockpile>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The operator text is placed verbatim between column and parameter; "<=" for a
                // member named Tonnes with value 500 returns stockpiles holding 500 tonnes or
                // fewer.
                string CmdText = "SELECT * FROM " + _tableName +
                    " WHERE " + fieldName.ToString() + " " +
                    operatorType + " @value";

                IDbCommand Command = DataConnection.Command(connection, CmdText);
                AddParameter(Command, "@value", value);

                connection.Open();
                IDataReader Reader = Command.ExecuteReader();

                while (Reader.Read())
                {
                    Stockpiles.Add(ToObject(Reader));
                }
            }

            //// LOAD OBJECTS
            return LoadObjects(Stockpiles);

        }

        /// <summary>
        /// Selects  particular Stockpile by specified 2 field name and value (and)
        /// </summary>
        /// <param name="fieldName1">first field name</param>
        /// <param name="value1">vlue for first field name</param>
        /// <param name="fieldName2">second field name</param>
        /// <param name="value2">value for second field</param>
        /// <returns>List of Stockpiles</returns>
        public static List<Stockpile> SelectBy(StockpileFields fieldName1,
            object value1, StockpileFields fieldName2, object value2)
        {
            List<Stockpile> Stockpiles = new List<Stockpile>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Both comparisons are joined with AND, so a row must satisfy both; members named
                // StockpileLocation and StockpileType with values 3 and 2 return only type-2
                // stockpiles at location 3.
                string CmdText = "SELECT * FROM " + _tableName +
                    " WHERE " + fieldName1.ToString() + "= @value1 AND " +
                    fieldName2.ToString() + "= @value2";

                IDbCommand Command = DataConnection.Command(connection, CmdText);
                // Each value is bound under its own name so the two comparisons never share a
                // parameter; giving the same member twice with 4 and 5 matches no row and returns
                // an empty list.
                AddParameter(Command, "@value1", value1);
                AddParameter(Command, "@value2", value2);

                connection.Open();
                IDataReader Reader = Command.ExecuteReader();

                while (Reader.Read())
                {
                    Stockpiles.Add(ToObject(Reader));
                }
            }

            //// LOAD OBJECTS
            return LoadObjects(Stockpiles);

        }

        /// <summary>
        /// Selects Stockpiles by specified field name and value
        /// </summary>
        /// <param name="fieldName">specified field name</param>
        /// <param name="value"> value to select</param>
        /// <param name="sortField">field to sort</param>
        /// <returns>List of Stockpile</returns>
        public static List<Stockpile> SelectBy(StockpileFields fieldName, object value, StockpileFields sortField)
        {
            List<Stockpile> Stockpiles = new List<Stockpile>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The sort column comes from an enum member name, and with no direction the server
                // sorts ascending; for example, rows for one location can be ordered by
                // PrintOrder.
                string CmdText = "SELECT * FROM " + _tableName +
                    " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

                IDbCommand Command = DataConnection.Command(connection, CmdText);
                AddParameter(Command, "@value", value);

                connection.Open();
                IDataReader Reader = Command.ExecuteReader();

                while (Reader.Read())
                {
                    Stockpiles.Add(ToObject(Reader));
                }
            }

            //// LOAD OBJECTS
            return LoadObjects(Stockpiles);

        }

        /// <summary>
        /// Selects Stockpiles by specified operator, field name and  value
        /// </summary>
        /// <param name="fieldName">field Name</param>
        /// <param name="operatorType">specified operator</param>
        /// <param name="value">value</param>
        /// <param name="sortField">specified sort field</param>
        /// <returns>List of Stockpile</returns>
        public static List<Stockpile> SelectBy(
            StockpileFields fieldName, string operatorType, object value, StockpileFields sortField)
        {
            List<Stockpile> Stockpiles = new List<Stockpile>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Filter and sort combined: ">" with value 0 and a sort member named StockpileName
                // gives WHERE column > @value ORDER BY StockpileName.
                string CmdText = "SELECT * FROM " + _tableName +
                    " WHERE " + fieldName.ToString() + " " +
                    operatorType + " @value ORDER BY " + sortField.ToString();

                IDbCommand Command = DataConnection.Command(connection, CmdText);
                AddParameter(Command, "@value", value);

                connection.Open();
                IDataReader Reader = Command.ExecuteReader();

                while (Reader.Read())
                {
                    Stockpiles.Add(ToObject(Reader));
                }
            }

            //// LOAD OBJECTS
            return LoadObjects(Stockpiles);

        }

        /// <summary>
        /// Adds new Stockpile to the database
        /// </summary>
        /// <param name="stockpile">The Stockpile object that is to be inserted</param>
        public static bool Insert(ref Stockpile stockpile)
        {
            int rows = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The eight column names and the eight placeholders in VALUES pair up by position,
                // so adding a column means extending both lists in the same place; ID is omitted
                // because the database generates it.
                string CmdText = "INSERT INTO " + _tableName +
                    " (" + _StockpileLocation + ", " +
                    _StockpileName + ", " +
                    _StockpileType + ", " +
                    _OpeningBalance + ", " +
                    _Tonnes + ", " +
                    _PrintOrder + ", " +
                    _DateAdjusted + ", " +
                    _RunningTotalID + ") " +
                    "VALUES " +
                    "(@StockpileLocation, @StockpileName, @StockpileType, @OpeningBalance, @Tonnes, @PrintOrder, @DateAdjusted, @RunningTotalID) " +
                    "SET @ID = SCOPE_IDENTITY();";

                // The batch ends by storing SCOPE_IDENTITY(), the identity this insert generated
                // in its own scope, into the @ID output parameter.
                IDbCommand Command = DataConnection.Command(connection, CmdText);

                // Each parameter name matches a placeholder in the text without its @ prefix, as
                // in the other AddParameter calls in this class.
                AddParameter(Command, "StockpileLocation", stockpile.StockpileLocation);
                AddParameter(Command, "StockpileName", stockpile.StockpileName);
                AddParameter(Command, "StockpileType", stockpile.StockpileType);
                AddParameter(Command, "OpeningBalance", stockpile.OpeningBalance);
                AddParameter(Command, "Tonnes", stockpile.Tonnes);
                AddParameter(Command, "PrintOrder", stockpile.PrintOrder);
                AddParameter(Command, "DateAdjusted", stockpile.DateAdjusted);
                AddParameter(Command, "RunningTotalID", stockpile.RunningTotalID);


                // The output parameter has no input value; the server sets it when the batch runs.
                AddParameter(Command, "ID", null, DbType.Int32, ParameterDirection.Output);

                // The parameter reference is kept so its Value can be read after execution.
                IDataParameter param = (IDataParameter)Command.Parameters["ID"];

                connection.Open();
                rows = Command.ExecuteNonQuery();

                // The generated key is copied into the caller's entity; an exception from
                // ExecuteNonQuery skips this step and leaves the method.
                stockpile.ID = (int)param.Value;
            }

            // True when the INSERT reports at least one affected row.
            return rows > 0;
        }

        /// <summary>
        /// Updates existing/specified Stockpile
        /// </summary>
        /// <param name="stockpile">The Stockpile object that is to be updated</param>
        public static bool Update(Stockpile stockpile)
        {
            int rows = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // All eight data columns are overwritten from the entity, so a property that was
                // never set replaces the stored value with the entity's initial value.
                string CmdText = "UPDATE " + _tableName + " SET " +
                    _StockpileLocation + "=@StockpileLocation, " +
                    _StockpileName + "=@StockpileName, " +
                    _StockpileType + "=@StockpileType, " +
                    _OpeningBalance + "=@OpeningBalance, " +
                    _Tonnes + "=@Tonnes, " +
                    _PrintOrder + "=@PrintOrder, " +
                    _DateAdjusted + "=@DateAdjusted, " +
                    _RunningTotalID + "=@RunningTotalID" +
                    " WHERE " + _ID + "=@ID";

                IDbCommand Command = DataConnection.Command(connection, CmdText);

                // ID only picks the row; it is never changed by the SET list.
                AddParameter(Command, "ID", stockpile.ID);
                AddParameter(Command, "StockpileLocation", stockpile.StockpileLocation);
                AddParameter(Command, "StockpileName", stockpile.StockpileName);
                AddParameter(Command, "StockpileType", stockpile.StockpileType);
                AddParameter(Command, "OpeningBalance", stockpile.OpeningBalance);
                AddParameter(Command, "Tonnes", stockpile.Tonnes);
                AddParameter(Command, "PrintOrder", stockpile.PrintOrder);
                AddParameter(Command, "DateAdjusted", stockpile.DateAdjusted);
                AddParameter(Command, "RunningTotalID", stockpile.RunningTotalID);

                connection.Open();
                rows = Command.ExecuteNonQuery();
            }

            // False when no row has that ID, since the UPDATE then affects zero rows.
            return rows > 0;
        }

        /// <summary>
        /// Deletes existing/specified Stockpile
        /// </summary>
        /// <param name="stockpile">The Stockpile that is to be deleted</param>
        public static bool Delete(Stockpile stockpile)
        {
            int rows = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string CmdText = String.Format(
                    "DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand Command = DataConnection.Command(connection, CmdText);
                // Only ID decides which row is deleted; the other properties are ignored.
                AddParameter(Command, "ID", stockpile.ID);

                connection.Open();
                rows = Command.ExecuteNonQuery();
            }

            // A second Delete of the same entity affects no row and returns false.
            return rows > 0;
        }

        /// <summary>
        /// Converts Reader object to Stockpile instance
        /// </summary>
        /// <param name="reader">The Reader to convert</param>
        private static Stockpile ToObject(IDataReader reader)
        {
            Stockpile Stockpile = new Stockpile();
            // The ID is parsed from the value's text, so it must never be NULL: DBNull prints as
            // an empty string, which int.Parse rejects with FormatException.
            Stockpile.ID = int.Parse(reader[_ID].ToString());
            // Each nullable column is checked against DBNull first; when it is NULL, the entity
            // keeps its initial value for that property.
            if (reader[_StockpileLocation] != DBNull.Value)
            {
                Stockpile.StockpileLocation = int.Parse(reader[_StockpileLocation].ToString());
            }
            if (reader[_StockpileName] != DBNull.Value)
            {
                Stockpile.StockpileName = reader[_StockpileName].ToString();
            }
            if (reader[_StockpileType] != DBNull.Value)
            {
                Stockpile.StockpileType = int.Parse(reader[_StockpileType].ToString());
            }
            if (reader[_OpeningBalance] != DBNull.Value)
            {
                // int.Parse needs whole-number text, so "250" gives 250 while text such as "250.5"
                // throws FormatException.
                Stockpile.OpeningBalance = int.Parse(reader[_OpeningBalance].ToString());
            }
            if (reader[_Tonnes] != DBNull.Value)
            {
                Stockpile.Tonnes = int.Parse(reader[_Tonnes].ToString());
            }
            if (reader[_DateAdjusted] != DBNull.Value)
            {
                // The value is turned into text and read back with DateTime.Parse, which
                // interprets it using the current culture.
                Stockpile.DateAdjusted = DateTime.Parse(reader[_DateAdjusted].ToString());
            }
            if (reader[_PrintOrder] != DBNull.Value)
            {
                // For non-null text, Convert.ToInt32 parses the same way int.Parse does, so "7"
                // gives 7.
                Stockpile.PrintOrder = Convert.ToInt32(reader[_PrintOrder].ToString());
            }
            if (reader[_RunningTotalID] != DBNull.Value)
            {
                Stockpile.RunningTotalID = int.Parse(reader[_RunningTotalID].ToString());
            }
            return Stockpile;
        }

        /// <summary>
        /// Loads the object.
        /// </summary>
        /// <param name="stockpile">The Stockpile.</param>
        private static Stockpile LoadObject(Stockpile stockpile)
        {
            // Returns the same instance unchanged; SelectById and LoadObjects both route their
            // results through it.
            return stockpile;
        }

        /// <summary>
        /// Loads the objects.
        /// </summary>
        /// <param name="stockpiles">The Stockpiles.</param>
        private static List<Stockpile> LoadObjects(List<Stockpile> stockpiles)
        {
            // Builds a new list with the same entities in the same order, so an empty input gives
            // an empty result.
            List<Stockpile> _stockpiles = new List<Stockpile>();

            foreach (Stockpile s in stockpiles)
            {
                _stockpiles.Add(LoadObject(s));
            }

            return _stockpiles;
        }


    }
}
