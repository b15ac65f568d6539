using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;
using NorlaVio.BusinessEntities;
using ChargeRateFields = NorlaVio.BusinessEntities.Constants.EmployeeChargeRate;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Operations for the EmployeeChargeRates
    /// </summary>
    public class EmployeeChargeRates : DataAccessObject
    {
        // Constants provide protection against misspelling fields in queries.
        private static string _tableName = "EmployeeChargeRates";
        /// <summary>
        /// These names are used both as column names in the SQL text and as parameter names, so
        /// each must match a column in the table exactly.
        /// </summary>
        private static string _ID = "ID";
        private static string _ChargeName = "ChargeName";
        private static string _ChargingRate = "ChargingRate";

        /// <summary>
        /// Query the database retrieving all the records.
        /// </summary>
        /// <returns>A list of EmployeeChargeRate objects or an empty list if the table is empty.</returns>
        public static List<EmployeeChargeRate> SelectAll()
        {
            // The list starts empty, so a table with no rows yields an empty list rather than
            // null.
            List<EmployeeChargeRate> chargerates = new List<EmployeeChargeRate>();

            // The connection is disposed at the end of this block, so every row is read into an
            // object before the block ends.
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Setup the query text.
                string commandText = "SELECT * FROM " + _tableName;

                IDbCommand command = DataConnection.Command(connection, commandText);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                // Each row becomes its own object; the rows come in whatever order the database
                // returns them, because this query has no ORDER BY.
                while (reader.Read())
                {
                    chargerates.Add(ToObject(reader));
                }
            }

            // The caller gets a new list built by LoadObjects, not the list that was filled from
            // the reader.
            return LoadObjects(chargerates);
        }

        /// <summary>
        /// Query the database retrieving a specific record.
        /// </summary>
        /// <param name="id">The ID of the object being requested.</param>
        /// <returns>An EmployeeChargeRate object or Nothing if not found.</returns>
        public static EmployeeChargeRate SelectById(int id)
        {
            // This placeholder stands in for "not found". If the query returns no rows, its ID
            // keeps the value a fresh object starts with, and the check below treats any ID that
            // is not positive as missing.
            EmployeeChargeRate chargerate = new EmployeeChargeRate();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Setup the query text.
                string commandText = string.Format("SELECT * FROM {0} WHERE {1}=@{1}", _tableName, _ID);

                IDbCommand command = DataConnection.Command(connection, commandText);

                // The value is bound as a parameter named after the ID column, which matches the
                // placeholder that string.Format builds in the query text.
                AddParameter(command, _ID, id);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                // ID is the key, so at most one row is expected; if several ever matched, the last
                // one read would be kept.
                while (reader.Read())
                {
                    chargerate = ToObject(reader);
                }
            }

            // A real record must have a positive ID. A row stored with an ID of zero or less is
            // reported as not found.
            if (chargerate.ID > 0)
            {
                return LoadObject(chargerate);
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Query the database retrieving records that match the specified criteria.
        /// </summary>
        /// <param name="fieldName">One of the Employee Charge Rate fields.</param>
        /// <param name="value">The value to be queried.</param>
        /// <returns>A list of EmployeeChargeRate objects or an empty list if the table is empty.</returns>
        public static List<EmployeeChargeRate> SelectBy(ChargeRateFields fieldName, object value)
        {
            // An empty list, never null, is returned when no row matches.
            List<EmployeeChargeRate> chargerates = new List<EmployeeChargeRate>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Setup the query text.
                string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

                // The enum member's name is placed straight into the SQL as a column name, so each
                // member of the field enum must be spelled exactly like its column.
                IDbCommand command = DataConnection.Command(connection, commandText);

                // Only the value is parameterised. A null value compared with "=" matches no rows
                // in SQL, so it returns an empty list.
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    chargerates.Add(ToObject(reader));
                }
            }

            return LoadObjects(chargerates);
        }

        /// <summary>
        ///  Query the database retrieving records that match the specified criteria.
        /// </summary>
        /// <param name="fieldName">One of the Employee Charge Rate fields.</param>
        /// <param name="operatorType">Comparison operator such as "=", "<", ">", etc.</param>
        /// <param name="value">The value or pattern being queried.</param>
        /// <returns>A list of EmployeeChargeRate objects or an empty list if the table is empty.</returns>
        public static List<EmployeeChargeRate> SelectBy(ChargeRateFields fieldName, string operatorType, object value)
        {
            // An empty list is returned when nothing satisfies the comparison.
            List<EmployeeChargeRate> chargerates = new List<EmployeeChargeRate>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Setup the query text.
                string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

                IDbCommand command = DataConnection.Command(connection, commandText);

                // With an operator such as LIKE, any wildcard characters must already be inside
                // the value passed in.
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    chargerates.Add(ToObject(reader));
                }
            }

            return LoadObjects(chargerates);
        }

        /// <summary>
        /// Query the database retrieving records that match the specified criteria.
        /// </summary>
        /// <param name="fieldName">One of the Employee Charge Rate fields.</param>
        /// <param name="value">The value to be queried.</param>
        /// <param name="sortField">Specifies which field the result will be sorted on.</param>
        /// <returns>A list of EmployeeChargeRate objects or an empty list if the table is empty.</returns>
        public static List<EmployeeChargeRate> SelectBy(ChargeRateFields fieldName, object value, ChargeRateFields sortField)
        {
            List<EmployeeChargeRate> chargerates = new List<EmployeeChargeRate>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Setup the query text.
                string commandText = "SELECT * FROM " + _tableName + 
                                    " WHERE " + fieldName.ToString() + 
                                    " = @value ORDER BY " + sortField.ToString();

                IDbCommand command = DataConnection.Command(connection, commandText);

                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    // Rows are added in the order the database returns them, so the sort from the
                    // query is kept in the list.
                    chargerates.Add(ToObject(reader));
                }
            }

            return LoadObjects(chargerates);
        }

        /// <summary>
        /// Query the database retrieving records that match the specified criteria.
        /// </summary>
        /// <param name="fieldName">One of the Employee Charge Rate fields.</param>
        /// <param name="operatorType">Comparison operator such as "=", "<", ">", etc.</param>
        /// <param name="value">The value or pattern being queried.</param>
        /// <param name="sortField">Specifies which field the result will be sorted on.</param>
        /// <returns>A list of EmployeeChargeRate objects or an empty list if the table is empty.</returns>
        public static List<EmployeeChargeRate> SelectBy(ChargeRateFields fieldName, string operatorType, object value, ChargeRateFields sortField)
        {
            List<EmployeeChargeRate> chargerates = new List<EmployeeChargeRate>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Setup the query text.
                string commandText = "SELECT * FROM " + _tableName + 
                                    " WHERE " + fieldName.ToString() + 
                                    " " + CheckOperator(operatorType) + 
                                    " @value" + 
                                    " ORDER BY " + sortField.ToString();

                IDbCommand command = DataConnection.Command(connection, commandText);

                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    chargerates.Add(ToObject(reader));
                }
            }

            return LoadObjects(chargerates);
        }

        /// <summary>
        /// Inserts a new row into the database.
        /// </summary>
        /// <param name="chargerate">The EmployeeChargeRate object being inserted.</param>
        /// <returns>True if insert succeeded, False otherwise.</returns>
        public static bool Insert(ref EmployeeChargeRate chargerate)
        {
            // This stays 0 if nothing runs, so the method only reports success when the database
            // says at least one row was affected.
            int result = 0;

            // Using the SCOPE_IDENTITY() call after the insert gets the new ID
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Setup the query.
                string commandText = "INSERT INTO " + _tableName +
                                    " (" + _ChargeName + ", " +
                                    _ChargingRate +
                                    ") VALUES (@" + _ChargeName + ", @" +
                                    _ChargingRate +
                                    ") SET @" + _ID + " = SCOPE_IDENTITY();";

                IDbCommand command = DataConnection.Command(connection, commandText);

                AddParameter(command, _ChargeName, chargerate.ChargeName);
                AddParameter(command, _ChargingRate, chargerate.ChargingRate);
                // The ID is an output parameter with no input value. It receives the identity the
                // batch assigns.
                AddParameter(command, _ID, null, DbType.Int32, ParameterDirection.Output);

                // A reference to the parameter is taken before running the command, so its Value
                // can be read once the batch has finished.
                IDataParameter output = (IDataParameter)command.Parameters[_ID];

                connection.Open();

                // The count comes from the INSERT. Assigning to a variable with SET is not counted
                // as affected rows.
                result = command.ExecuteNonQuery();

                // The new key is written back into the caller's object, which is passed by ref, so
                // the caller can use it for later Update or Delete calls.
                chargerate.ID = (int)output.Value;
            }

            return (result > 0);
        }

        /// <summary>
        /// Updates a database row with the field values of an object.
        /// </summary>
        /// <param name="chargerate">The EmployeeChargeRate being updated.</param>
        /// <returns>True if update succeeded, False otherwise.</returns>
        public static bool Update(EmployeeChargeRate chargerate)
        {
            // Zero affected rows means no row had this ID, and the method then returns false.
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Setup the query.
                string commandText = "UPDATE " + _tableName +
                                    " SET " + _ChargeName + "=@" + _ChargeName + ", " +
                                    _ChargingRate + "=@" + _ChargingRate +
                                    " WHERE " + _ID + "=@" + _ID;

                IDbCommand command = DataConnection.Command(connection, commandText);

                // The ID only picks out the row to change. Every other listed column is
                // overwritten from the object, including columns that were left at their default
                // values.
                AddParameter(command, _ID, chargerate.ID);
                AddParameter(command, _ChargeName, chargerate.ChargeName);
                AddParameter(command, _ChargingRate, chargerate.ChargingRate);
                
                connection.Open();

                result = command.ExecuteNonQuery();
            }

            // False means no row was changed, which most often means the ID does not exist. Errors
            // from the database surface as exceptions, not as false.
            return (result > 0);
        }

        /// <summary>
        /// Delete the object's corresponding row from the database.
        /// </summary>
        /// <param name="chargerate">The EmployeeChargeRate that corresponds to the row being deleted.</param>
        /// <returns>True if delete succeeded, False otherwise.</returns>
        public static bool Delete(EmployeeChargeRate chargerate)
        {
            // Only the object's ID is used to pick the row; the other properties are ignored.
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Setup the query.
                string commandText = string.Format("DELETE FROM {0} WHERE {1}=@{1}", _tableName, _ID);

                IDbCommand command = DataConnection.Command(connection, commandText);

                AddParameter(command, _ID, chargerate.ID);

                connection.Open();

                result = command.ExecuteNonQuery();
            }

            // Deleting an ID that does not exist returns false and throws no exception.
            return (result > 0);
        }

        /// <summary>
        /// Take a record from the database and make it into an object.
        /// </summary>
        /// <param name="reader"></param>
        /// <returns>The object being translated</returns>
        private static EmployeeChargeRate ToObject(IDataReader reader)
        {
            // Columns that are NULL are skipped below, so the matching properties keep whatever
            // value a new object starts with.
            EmployeeChargeRate chargerate = new EmployeeChargeRate();

            // ID should never be null, so we don't single this cast out
            chargerate.ID = int.Parse(reader[_ID].ToString());
            // A NULL column is compared against DBNull.Value. Calling ToString on it would not
            // give a null reference, so the check is needed.
            if (reader[_ChargeName] != DBNull.Value) { chargerate.ChargeName = reader[_ChargeName].ToString(); }
            // The value goes through text and back. Both steps use the current culture, so the
            // round trip keeps the same value, for example 12.50 becomes "12.50" and then 12.50
            // again.
            if (reader[_ChargingRate] != DBNull.Value) { chargerate.ChargingRate = decimal.Parse(reader[_ChargingRate].ToString()); }

            return chargerate;
        }

        /// <summary>
        /// Load an object with values.
        /// </summary>
        /// <param name="chargerate">The object being passed around the layers.</param>
        /// <returns>The loaded object.</returns>
        private static EmployeeChargeRate LoadObject(EmployeeChargeRate chargerate)
        {
            // Do any additional stuff before returning data.
            // This returns the same instance it was given. It is the single place where extra
            // processing of each record would go.
            return chargerate;
        }

        /// <summary>
        /// Loads a list of EmployeeChargeRate objects.
        /// </summary>
        /// <param name="chargerates">The list being passed around the layers.</param>
        /// <returns>The loaded list of objects.</returns>
        private static List<EmployeeChargeRate> LoadObjects(List<EmployeeChargeRate> chargerates)
        {
            // Building a new list means that changing the returned list leaves the list filled
            // from the reader untouched.
            List<EmployeeChargeRate> _chargerates = new List<EmployeeChargeRate>();

            foreach (EmployeeChargeRate chargerate in chargerates)
            {
                // Every item goes through LoadObject, so any processing added there also applies
                // to list results.
                _chargerates.Add(LoadObject(chargerate));
            }

            return _chargerates;
        }

        /// <summary>
        /// Returns the comparison operator if it is one of the supported operators.
        /// </summary>
        /// <param name="operatorType">Comparison operator such as "=", "<", ">", etc.</param>
        /// <returns>The operator text to place in the query.</returns>
        private static string CheckOperator(string operatorType)
        {
            string op = (operatorType ?? string.Empty).Trim().ToUpperInvariant();
            string[] allowed = { "=", "<", ">", "<=", ">=", "<>", "!=", "LIKE", "NOT LIKE" };
            if (!allowed.Contains(op)) { throw new ArgumentException("Unsupported comparison operator.", "operatorType"); }
            return op;
        }

    }
}
