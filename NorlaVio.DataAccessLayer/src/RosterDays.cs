using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Each query opens its own connection inside a using block, so the connection is closed when
    /// the method returns, even when the query throws. Searches build their WHERE and ORDER BY
    /// clauses from RosterDayFields names and pass the compared value as a parameter.
    /// </summary>
    public class RosterDays : DataAccessObject
    {
        // this section contains private fields which hold the various
        // field names of the table that this data access object uses
        private static string _tableName = "RosterDays";
        /// <summary>
        /// These strings must equal the column names in the table, since ToObject reads the reader
        /// by these names and Insert and Update build their SQL from them.
        /// </summary>
        private static string _ID = "ID";
        private static string _RosterTemplateID = "RosterTemplateID";
        private static string _DayNum = "DayNum";
        private static string _ShiftID = "ShiftID";

        // comparison operators accepted in queries
        private static readonly string[] _operators = { ">", "<", ">=", "<=", "=", "!=", "<>", "LIKE", "NOT LIKE" };

        /// <summary>
        /// Selects all RosterDays in the RosterDays table.
        /// </summary>
        /// <returns>list of all RosterDays.</returns>
        public static List<RosterDay> SelectAll()
        {
            // get all records from database
            List<RosterDay> rosterdays = new List<RosterDay>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // set up the command object used to execute the query
                string commandString = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, commandString);

                // open the connection
                connection.Open();

                // use a data reader to get the results, and build the roster day objects
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    rosterdays.Add(ToObject(reader));
                }
            }

            // return results
            return LoadObjects(rosterdays);
        }

        /// <summary>
        /// Selects record from RosterDays table matching the key.
        /// </summary>
        /// <param name="id">primary key.</param>
        /// <returns>record matching key.</returns>
        public static RosterDay SelectById(int id)
        {
            // get record from database
            RosterDay rosterday = new RosterDay();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // set up the command object used to execute the query
                string commandString = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, commandString);
                AddParameter(command, "ID", id);

                // open the connection
                connection.Open();

                // use a data reader to build the roster day object
                IDataReader reader = command.ExecuteReader();
                // If more than one row came back, each one overwrites the last and only the final
                // row is kept.
                while (reader.Read())
                {
                    // A row is read only when one matches, so with no match rosterday keeps the ID
                    // of a freshly constructed RosterDay. The ID > 0 check below then turns that
                    // into a null return.
                    rosterday = ToObject(reader);
                }
            }

            // return results
            if (rosterday.ID > 0)
                return LoadObject(rosterday);
            else
                return null;
        }

        /// <summary>
        /// Returns a list of RosterDay entities by matching a single field.
        /// </summary>
        /// <param name="fieldName">name of the field on which the matching is done</param>
        /// <param name="value">value of the matching field</param>
        /// <returns>list of RosterDay entities matching the specified criteria</returns>
        public static List<RosterDay> SelectBy(RosterDayFields fieldName, object value)
        {
            // get records from database
            List<RosterDay> rosterdays = new List<RosterDay>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // set up the command object used to execute the query
                string commandString = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand command = DataConnection.Command(connection, commandString);
                AddParameter(command, "@value", value);

                // open the connection
                connection.Open();

                // use a data reader to get the results, and build the roster day objects
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    rosterdays.Add(ToObject(reader));
                }
            }

            // return results
            return LoadObjects(rosterdays);
        }

        /// <summary>
        /// Returns a list of RosterDay entities by matching a single field.
        /// </summary>
        /// <param name="fieldName">name of the field on which the matching is done</param>
        /// <param name="operatorType">string containing the comparison operator (>, <, >=, <=, =, !=)</param>
        /// <param name="value">value of the matching field</param>
        /// <returns>list of RosterDay entities matching the specified criteria</returns>
        public static List<RosterDay> SelectBy(RosterDayFields fieldName, string operatorType, object value)
        {
            // get records from database
            List<RosterDay> rosterdays = new List<RosterDay>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // set up the command object used to execute the query
                string commandString = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " "
                    + CheckOperator(operatorType) + " @value";
                IDbCommand command = DataConnection.Command(connection, commandString);
                AddParameter(command, "@value", value);

                // open the connection
                connection.Open();

                // use a data reader to get the results, and build the roster day objects
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    rosterdays.Add(ToObject(reader));
                }
            }

            // return results
            return LoadObjects(rosterdays);
        }

        /// <summary>
        /// Returns a list of RosterDay entities by matching a single field, also allows you to specify
        /// a field upon which to sort the results.
        /// </summary>
        /// <param name="fieldName">name of the field on which the matching is done</param>
        /// <param name="value">value of the matching field</param>
        /// <param name="sortField">field on which the result should be sorted</param>
        /// <returns>list of RosterDay entities matching the specified criteria</returns>
        public static List<RosterDay> SelectBy(RosterDayFields fieldName, object value, RosterDayFields sortField)
        {
            // get records from database
            List<RosterDay> rosterdays = new List<RosterDay>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // set up the command object used to execute the query
                string commandString = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString()
                    + " = @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, commandString);
                AddParameter(command, "@value", value);

                // open the connection
                connection.Open();

                // use a data reader to get the results, and build the roster day objects
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    rosterdays.Add(ToObject(reader));
                }
            }

            // return results
            return LoadObjects(rosterdays);
        }

        /// <summary>
        /// Returns a list of RosterDay entities by matching a single field, also allows you to specify
        /// a field upon which to sort the results.
        /// </summary>
        /// <param name="fieldName">name of the field on which the matching is done</param>
        /// <param name="operatorType">string containing the comparison operator (>, <, >=, <=, =, !=)</param>
        /// <param name="value">value of the matching field</param>
        /// <param name="sortField">field on which the result should be sorted</param>
        /// <returns>list of RosterDay entities matching the specified criteria</returns>
        public static List<RosterDay> SelectBy(RosterDayFields fieldName, string operatorType, object value, RosterDayFields sortField)
        {
            // get records from database
            List<RosterDay> rosterdays = new List<RosterDay>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // set up the command object used to execute the query
                string commandString = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString()
                    + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, commandString);
                AddParameter(command, "@value", value);

                // open the connection
                connection.Open();

                // use a data reader to get the results, and build the roster day objects
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    rosterdays.Add(ToObject(reader));
                }
            }

            // return results
            return LoadObjects(rosterdays);
        }

        /// <summary>
        /// Inserts a record into RosterDays table.
        /// </summary>
        /// <param name="rosterday">record to be inserted.</param>
        /// <returns>true if operation successful.</returns>
        public static bool Insert(ref RosterDay rosterday)
        {
            // insert record into database
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // set up the command object used to execute the query
                string commandString = "INSERT INTO " + _tableName + " ("
                    + _RosterTemplateID + ", "
                    + _DayNum + ", "
                    + _ShiftID + ") VALUES (@RosterTemplateID, @DayNum, @ShiftID) SET @ID = SCOPE_IDENTITY();";
                IDbCommand command = DataConnection.Command(connection, commandString);
                AddParameter(command, "RosterTemplateID", rosterday.RosterTemplateID);
                AddParameter(command, "DayNum", rosterday.DayNum);
                AddParameter(command, "ShiftID", rosterday.ShiftID);
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
                // The parameter object is kept so its Value can be read after execution, because
                // output values are only filled in once the command has run.
                IDataParameter newId = (IDataParameter)command.Parameters["ID"];

                // open the connection
                connection.Open();

                // execute the query
                result = command.ExecuteNonQuery();

                // reset database ID in case of insert
                rosterday.ID = (int)newId.Value;
            }

            // operation successful if result > 0
            return (result > 0);
        }

        /// <summary>
        /// Updates a record in RosterDays table.
        /// </summary>
        /// <param name="rosterday">record to be updated.</param>
        /// <returns>true if operation successful.</returns>
        public static bool Update(RosterDay rosterday)
        {
            // update record in database
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // set up the command object used to execute the query
                string commandString = "UPDATE " + _tableName + " SET " + _RosterTemplateID + "=@RosterTemplateID, " + _DayNum + "=@DayNum, " + _ShiftID + "=@ShiftID WHERE " + _ID + "=@ID";
                IDbCommand command = DataConnection.Command(connection, commandString);
                // The WHERE clause matches on ID alone. An ID with no row updates nothing and
                // returns false instead of throwing.
                AddParameter(command, "ID", rosterday.ID);
                AddParameter(command, "RosterTemplateID", rosterday.RosterTemplateID);
                AddParameter(command, "DayNum", rosterday.DayNum);
                AddParameter(command, "ShiftID", rosterday.ShiftID);

                // open the connection
                connection.Open();

                // execute the query
                result = command.ExecuteNonQuery();
            }

            // operation successful if result > 0
            return (result > 0);
        }

        /// <summary>
        /// Deletes a record from RosterDays table.
        /// </summary>
        /// <param name="rosterday">record to be deleted.</param>
        /// <returns>true if operation successful.</returns>
        public static bool Delete(RosterDay rosterday)
        {
            // delete record from database
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // set up the command object used to execute the query
                string commandString = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, commandString);
                // Only the ID is used. The other fields of rosterday play no part in which row is
                // deleted.
                AddParameter(command, "ID", rosterday.ID);

                // open the connection
                connection.Open();

                // execute the query
                result = command.ExecuteNonQuery();
            }

            // operation successful if result > 0
            return (result > 0);
        }

        /// <summary>
        /// Checks that a comparison operator is one of the accepted operators.
        /// </summary>
        /// <param name="operatorType">comparison operator.</param>
        /// <returns>the operator, trimmed.</returns>
        private static string CheckOperator(string operatorType)
        {
            // A null or blank operator becomes an empty string here, matches nothing in the list
            // and ends in the ArgumentException below rather than a NullReferenceException.
            string trimmed = (operatorType ?? string.Empty).Trim();
            foreach (string allowed in _operators)
            {
                // The match ignores case, so "like" or "not like" are accepted, but the method
                // returns the entry from _operators rather than the caller's text. Only those
                // fixed strings are ever placed into the query text. Surrounding spaces are
                // trimmed first, so " >= " yields ">=".
                if (string.Equals(allowed, trimmed, StringComparison.OrdinalIgnoreCase))
                    return allowed;
            }
            // Any operator not in _operators, such as "IN" or "BETWEEN", stops the query before a
            // connection is opened.
            throw new ArgumentException("Unsupported comparison operator.", "operatorType");
        }

        /// <summary>
        /// Translates a data source record into an object.
        /// </summary>
        /// <param name="reader">data source reader.</param>
        /// <returns>RosterDay object.</returns>
        private static RosterDay ToObject(IDataReader reader)
        {
            RosterDay rosterday = new RosterDay();
            // ID is parsed without a DBNull check, because it is the key and every row is expected
            // to carry one.
            rosterday.ID = int.Parse(reader[_ID].ToString());
            // Nullable columns are skipped when NULL, so the matching property keeps whatever
            // value the RosterDay constructor left in it.
            if (reader[_RosterTemplateID] != System.DBNull.Value)
                rosterday.RosterTemplateID = int.Parse(reader[_RosterTemplateID].ToString());
            if (reader[_DayNum] != System.DBNull.Value)
                rosterday.DayNum = int.Parse(reader[_DayNum].ToString());
            if (reader[_ShiftID] != System.DBNull.Value)
                rosterday.ShiftID = int.Parse(reader[_ShiftID].ToString());
            return rosterday;
        }

        /// <summary>
        /// Loads properties not in a data source record.
        /// </summary>
        /// <remarks>
        /// Add more lines for each list you need to add to the object.
        /// </remarks>
        /// <param name="rosterday">RosterDay object.</param>
        /// <returns>RosterDay object.</returns>
        private static RosterDay LoadObject(RosterDay rosterday)
        {
            // This currently returns the same instance unchanged. It is the single place to attach
            // related data that is not stored in the RosterDays row.
            return rosterday;
        }

        /// <summary>
        /// Loads properties not in a data source record.
        /// </summary>
        /// <remarks>
        /// Add more lines for each list you need to add to the object.
        /// </remarks>
        /// <param name="rosterdays">list of RosterDay objects.</param>
        /// <returns>list of RosterDay objects.</returns>
        private static List<RosterDay> LoadObjects(List<RosterDay> rosterdays)
        {
            // A new list is built rather than returning the input. An empty input gives an empty
            // list, never null, so callers can iterate the result without a null check.
            List<RosterDay> dbRosterDays = new List<RosterDay>();
            foreach (RosterDay rosterday in rosterdays)
                dbRosterDays.Add(LoadObject(rosterday));
            return dbRosterDays;
        }
    }
}
