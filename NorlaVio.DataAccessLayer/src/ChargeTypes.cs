using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Operations for the Charge Types
    /// </summary>
    public class ChargeTypes : DataAccessObject
    {
        // Constants provide protection against misspelling fields in queries.
        private static string _tableName = "ChargeTypes";
        /// <summary>
        /// These strings name the columns and also the query parameters, so renaming a column means
        /// changing it here.
        /// </summary>
        private static string _ID = "ID";
        private static string _Name = "Name";
        private static string _ChargeDescrip = "ChargeDescrip";
        private static string _Chargeable = "Chargeable";

        /// <summary>
        /// Query the database retrieving all the records.
        /// </summary>
        /// <returns>A list of ChargeType objects or an empty list if the table is empty.</returns>
        public static List<ChargeType> SelectAll()
        {
            // An empty table gives back an empty list, not null.
            List<ChargeType> chargetypes = new List<ChargeType>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Setup the query text.
                string commandText = "SELECT * FROM " + _tableName;

                // The query has no ORDER BY, so the order of the rows is not fixed.
                IDbCommand command = DataConnection.Command(connection, commandText);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    chargetypes.Add(ToObject(reader));
                }
            }

            // The caller receives a fresh list filled through LoadObject.
            return LoadObjects(chargetypes);
        }

        /// <summary>
        /// Query the database retrieving a specific record.
        /// </summary>
        /// <param name="id">The ID of the object being requested.</param>
        /// <returns>A ChargeType object or Nothing if not found.</returns>
        public static ChargeType SelectById(int id)
        {
            // If no row matches, this placeholder keeps its starting ID, and the positive-ID check
            // below turns that into a null result.
            ChargeType chargetype = new ChargeType();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Setup the query text.
                string commandText = string.Format("SELECT * FROM {0} WHERE {1}=@{1}", _tableName, _ID);

                IDbCommand command = DataConnection.Command(connection, commandText);

                // The parameter name matches the placeholder that string.Format produces in the
                // query text.
                AddParameter(command, _ID, id);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                // At most one row is expected for an ID; if more arrived, the last one read would
                // win.
                while (reader.Read())
                {
                    chargetype = ToObject(reader);
                }
            }

            // Only a positive ID counts as found, so an ID of zero or less can never be fetched
            // through this method.
            if (chargetype.ID > 0)
            {
                return LoadObject(chargetype);
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Query the database retrieving records that match the specified criteria.
        /// </summary>
        /// <param name="fieldName">One of the Charge Type fields.</param>
        /// <param name="value">The value to be queried.</param>
        /// <returns>A list of ChargeType objects or an empty list if the table is empty.</returns>
        public static List<ChargeType> SelectBy(ChargeTypeFields fieldName, object value)
        {
            // No matches give an empty list.
            List<ChargeType> chargetypes = new List<ChargeType>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Setup the query text.
                string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

                IDbCommand command = DataConnection.Command(connection, commandText);

                // Comparing with "=" against a null value matches nothing, so the result is an
                // empty list.
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    chargetypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(chargetypes);
        }

        /// <summary>
        ///  Query the database retrieving records that match the specified criteria.
        /// </summary>
        /// <param name="fieldName">One of the Charge Type fields.</param>
        /// <param name="operatorType">Comparison operator such as "=", "<", ">", etc.</param>
        /// <param name="value">The value or pattern being queried.</param>
        /// <returns>A list of ChargeType objects or an empty list if the table is empty.</returns>
        public static List<ChargeType> SelectBy(ChargeTypeFields fieldName, string operatorType, object value)
        {
            List<ChargeType> chargetypes = new List<ChargeType>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Setup the query text.
                string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

                IDbCommand command = DataConnection.Command(connection, commandText);

                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    chargetypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(chargetypes);
        }

        /// <summary>
        /// Query the database retrieving records that match the specified criteria.
        /// </summary>
        /// <param name="fieldName">One of the Charge Type fields.</param>
        /// <param name="value">The value to be queried.</param>
        /// <param name="sortField">Specifies which field the result will be sorted on.</param>
        /// <returns>A list of ChargeType objects or an empty list if the table is empty.</returns>
        public static List<ChargeType> SelectBy(ChargeTypeFields fieldName, object value, ChargeTypeFields sortField)
        {
            // An empty list is returned when nothing matches.
            List<ChargeType> chargetypes = new List<ChargeType>();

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
                    chargetypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(chargetypes);
        }

        /// <summary>
        /// Query the database retrieving records that match the specified criteria.
        /// </summary>
        /// <param name="fieldName">One of the Charge Type fields.</param>
        /// <param name="operatorType">Comparison operator such as "=", "<", ">", etc.</param>
        /// <param name="value">The value or pattern being queried.</param>
        /// <param name="sortField">Specifies which field the result will be sorted on.</param>
        /// <returns>A list of ChargeType objects or an empty list if the table is empty.</returns>
        public static List<ChargeType> SelectBy(ChargeTypeFields fieldName, string operatorType, object value, ChargeTypeFields sortField)
        {
            List<ChargeType> chargetypes = new List<ChargeType>();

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
                    chargetypes.Add(ToObject(reader));
                }
            }

            return LoadObjects(chargetypes);
        }

        /// <summary>
        /// Inserts a new row into the database.
        /// </summary>
        /// <param name="chargetype">The ChargeType object being inserted.</param>
        /// <returns>True if insert succeeded, False otherwise.</returns>
        public static bool Insert(ref ChargeType chargetype)
        {
            // This stays 0 unless the INSERT reports affected rows.
            int result = 0;

            // Using the SCOPE_IDENTITY() call after the insert gets the new ID
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Setup the query.
                string commandText = "INSERT INTO " + _tableName +
                                    " (" + _Name + ", " +
                                    _ChargeDescrip + ", " +
                                    _Chargeable +
                                    ") VALUES (@" + _Name + ", @" +
                                    _ChargeDescrip + ", @" +
                                    _Chargeable +
                                    ") SET @" + _ID + " = SCOPE_IDENTITY();";

                IDbCommand command = DataConnection.Command(connection, commandText);

                AddParameter(command, _Name, chargetype.Name);
                AddParameter(command, _ChargeDescrip, chargetype.ChargeDescrip);
                AddParameter(command, _Chargeable, chargetype.Chargeable);
                // The output parameter receives the new key once the batch has run.
                AddParameter(command, _ID, null, DbType.Int32, ParameterDirection.Output);

                // The parameter reference is kept so its Value can be read after execution.
                IDataParameter output = (IDataParameter)command.Parameters[_ID];

                connection.Open();

                // The affected-row count reflects only the INSERT.
                result = command.ExecuteNonQuery();

                // The caller's object is passed by ref and receives its new ID here.
                chargetype.ID = (int)output.Value;
            }

            return (result > 0);
        }

        /// <summary>
        /// Updates a database row with the field values of an object.
        /// </summary>
        /// <param name="chargetype">The ChargeType being updated.</param>
        /// <returns>True if update succeeded, False otherwise.</returns>
        public static bool Update(ChargeType chargetype)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Setup the query.
                string commandText = "UPDATE " + _tableName +
                                    " SET " + _Name + "=@" + _Name + ", " +
                                    _ChargeDescrip + "=@" + _ChargeDescrip + ", " +
                                    _Chargeable + "=@" + _Chargeable +
                                    " WHERE " + _ID + "=@" + _ID;

                IDbCommand command = DataConnection.Command(connection, commandText);

                // The ID picks the row. Name, description and the chargeable flag are all
                // overwritten, so a property left at its default replaces the stored value.
                AddParameter(command, _ID, chargetype.ID);
                AddParameter(command, _Name, chargetype.Name);
                AddParameter(command, _ChargeDescrip, chargetype.ChargeDescrip);
                AddParameter(command, _Chargeable, chargetype.Chargeable);

                connection.Open();

                result = command.ExecuteNonQuery();
            }

            // False means no row had this ID.
            return (result > 0);
        }

        /// <summary>
        /// Delete the object's corresponding row from the database.
        /// </summary>
        /// <param name="chargetype">The ChargeType that corresponds to the row being deleted.</param>
        /// <returns>True if delete succeeded, False otherwise.</returns>
        public static bool Delete(ChargeType chargetype)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Setup the query.
                string commandText = string.Format("DELETE FROM {0} WHERE {1}=@{1}", _tableName, _ID);

                IDbCommand command = DataConnection.Command(connection, commandText);

                // Only the ID decides which row is removed.
                AddParameter(command, _ID, chargetype.ID);

                connection.Open();

                result = command.ExecuteNonQuery();
            }

            // A missing ID gives false rather than an exception.
            return (result > 0);
        }

        /// <summary>
        /// Take a record from the database and make it into an object.
        /// </summary>
        /// <param name="reader"></param>
        /// <returns>The object being translated</returns>
        private static ChargeType ToObject(IDataReader reader)
        {
            // NULL columns are skipped, so those properties keep a new object's starting values.
            ChargeType chargetype = new ChargeType();

            // ID should never be null, so we don't single this cast out
            chargetype.ID = int.Parse(reader[_ID].ToString());
            if (reader[_Name] != DBNull.Value) { chargetype.Name = reader[_Name].ToString(); }
            if (reader[_ChargeDescrip] != DBNull.Value) { chargetype.ChargeDescrip = reader[_ChargeDescrip].ToString(); }
            // A SQL bit column reads as a Boolean, and its text "True" or "False" is what
            // bool.Parse accepts.
            if (reader[_Chargeable] != DBNull.Value) { chargetype.Chargeable = bool.Parse(reader[_Chargeable].ToString()); }

            return chargetype;
        }

        /// <summary>
        /// Load an object with values.
        /// </summary>
        /// <param name="chargetype">The object being passed around the layers.</param>
        /// <returns>The loaded object.</returns>
        private static ChargeType LoadObject(ChargeType chargetype)
        {
            // Do any additional stuff before returning data.
            // The same instance is returned. This method is the hook where extra processing of
            // each record would go.
            return chargetype;
        }

        /// <summary>
        /// Loads a list of ChargeType objects.
        /// </summary>
        /// <param name="chargetypes">The list being passed around the layers.</param>
        /// <returns>The loaded list of objects.</returns>
        private static List<ChargeType> LoadObjects(List<ChargeType> chargetypes)
        {
            // A new list is built, so the caller never holds the list filled from the reader.
            List<ChargeType> _chargetypes = new List<ChargeType>();

            foreach (ChargeType chargetype in chargetypes)
            {
                // Every item passes through LoadObject, so single-record and list results are
                // treated the same way.
                _chargetypes.Add(LoadObject(chargetype));
            }

            return _chargetypes;
        }

        /// <summary>
        /// Accepts only known comparison operators for use in query text.
        /// </summary>
        /// <param name="operatorType">The comparison operator supplied by the caller.</param>
        /// <returns>The operator, trimmed.</returns>
        private static string CheckOperator(string operatorType)
        {
            string[] allowed = { "=", "<", ">", "<=", ">=", "<>", "!=", "LIKE", "NOT LIKE" };
            if (operatorType == null || !allowed.Contains(operatorType.Trim().ToUpperInvariant()))
            {
                throw new ArgumentException("Unsupported comparison operator.", "operatorType");
            }
            return operatorType.Trim();
        }
    }
}
