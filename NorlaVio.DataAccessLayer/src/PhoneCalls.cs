using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;
using System.Data.Common;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// This class is responsible for performing CRUD operations for the PhoneCalls table
    /// </summary>
    public class PhoneCalls : DataAccessObject
    {
        #region Variables
        /// <summary>
        /// Each name below is spliced directly into the SQL text, so it must match a PhoneCalls
        /// column exactly. ToObject also uses these names to read reader columns.
        /// </summary>
        private static string _tableName = "PhoneCalls";
        private static string _ID = "ID";
        private static string _CallDate = "CallDate";
        private static string _CallIn = "CallIn";
        private static string _CallParty = "CallParty";
        private static string _PhoneNumber = "PhoneNumber";
        private static string _TakenBy = "TakenBy";
        private static string _ReferredTo = "ReferredTo";
        private static string _Duration = "Duration";
        private static string _CallPriority = "CallPriority";
        private static string _CallStatus = "CallStatus";
        private static string _CallNotes = "CallNotes";
        private static string _JobID = "JobID";
        private static string _ProjectID = "ProjectID";
        private static string _CustomerID = "CustomerID";
        #endregion

        #region Queries
        #region SelectAll
        /// <summary>
        /// Queries the database for all PhoneCalls.
        /// </summary>
        /// <returns>A list of PhoneCall objects.</returns>
        public static List<PhoneCall> SelectAll()
        {
            var phonecallss = new List<PhoneCall>();

            // The using block closes the connection on return or on an exception, which also ends
            // the open reader.
            using (IDbConnection connection = DataConnection.Connection())
            {
                // No ORDER BY, so row order is not guaranteed.
                string query = "SELECT * FROM " + PhoneCalls._tableName;
                IDbCommand command = DataConnection.Command(connection, query);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    phonecallss.Add(PhoneCalls.ToObject(reader));
                }
            }
            // Rows are read fully while the connection is open. Child loading happens afterwards,
            // without holding the connection.
            return PhoneCalls.LoadObjects(phonecallss);
        }
        #endregion

        #region SelectById
        /// <summary>
        /// Queries the database for a particular PhoneCalls based on it's ID.
        /// </summary>
        /// <param name="id">The PhoneCalls ID.</param>
        /// <returns>A PhoneCalls object.</returns>
        public static PhoneCall SelectById(int id)
        {
            // Starts as an empty object so the ID check after the read works when no row matches.
            var phonecalls = new PhoneCall();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = string.Format("SELECT * FROM {0} WHERE {1}=@ID", PhoneCalls._tableName, PhoneCalls._ID);
                IDbCommand command = DataConnection.Command(connection, query);
                AddParameter(command, "ID", id);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                // ID is the filter, so at most one row is expected. If several came back, the last
                // one read would be the one returned.
                while (reader.Read())
                {
                    phonecalls = PhoneCalls.ToObject(reader);
                }
            }

            // A new PhoneCall is taken to have ID 0, and stored IDs are taken to be positive. So
            // ID > 0 means a row was read, and otherwise the caller gets null rather than an empty
            // object.
            if (phonecalls.ID > 0)
            {
                return PhoneCalls.LoadObject(phonecalls);
            }
            return null;
        }
        #endregion

        #region SelectBy 1
        /// <summary>
        /// Queries the database for PhoneCalls that match the query parameters.
        /// </summary>
        /// <param name="fieldName">The PhoneCallsField to search.</param>
        /// <param name="value">The value to search by.</param>
        /// <returns>A list of PhoneCall objects.</returns>
        public static List<PhoneCall> SelectBy(Constants.PhoneCallsFields fieldName, object value)
        {
            var phonecallss = new List<PhoneCall>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The enum member name becomes the column name. Members of PhoneCallsFields must
                // therefore be spelled exactly as the columns are.
                string query = "SELECT * FROM " + PhoneCalls._tableName + " WHERE "
                     + fieldName.ToString() + " = @value";
                IDbCommand command = DataConnection.Command(connection, query);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    phonecallss.Add(PhoneCalls.ToObject(reader));
                }
            }
            return PhoneCalls.LoadObjects(phonecallss);
        }
        #endregion

        #region SelectBy 2
        /// <summary>
        /// Queries the database for PhoneCalls that match the query parameters.
        /// </summary>
        /// <param name="fieldName">The field to search.</param>
        /// <param name="operatorType">The operator type. This can be =, &gt;, OR &lt;.</param>
        /// <param name="value">The value to search by.</param>
        /// <returns>A list of PhoneCall objects.</returns>
        public static List<PhoneCall> SelectBy(Constants.PhoneCallsFields fieldName, string operatorType, object value)
        {
            var phonecallss = new List<PhoneCall>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // operatorType is inserted into the SQL text verbatim, with single spaces on
                // either side. Callers must pass one of the documented operators, such as "=", ">"
                // or "<". Only the value travels as a parameter.
                string query = "SELECT * FROM " + PhoneCalls._tableName + " WHERE "
                    + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand command = DataConnection.Command(connection, query);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    phonecallss.Add(PhoneCalls.ToObject(reader));
                }
            }
            return PhoneCalls.LoadObjects(phonecallss);
        }
        #endregion

        #region SelectBy 3
        /// <summary>
        /// Queries the database for PhoneCalls that match the query parameters.
        /// </summary>
        /// <param name="fieldName1">The first field to search.</param>
        /// <param name="operatorType1">The first operator type. This can be =, &gt;, OR &lt;.</param>
        /// <param name="value1">The first value to search by.</param>
        /// <param name="fieldName2">The second field to search.</param>
        /// <param name="operatorType2">The second operator type. This can be =, &gt;, OR &lt;.</param>
        /// <param name="value2">The second value to search by.</param>
        /// <returns>A list of PhoneCall objects.</returns>
        public static List<PhoneCall> SelectBy(Constants.PhoneCallsFields fieldName1, string operatorType1, object value1,
            Constants.PhoneCallsFields fieldName2, string operatorType2, object value2)
        {
            var phonecallss = new List<PhoneCall>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Both conditions are always joined with AND. Use the overload taking a join
                // operand for OR.
                string query = "SELECT * FROM " + PhoneCalls._tableName + " WHERE "
                     + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND "
                    + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";

                IDbCommand command = DataConnection.Command(connection, query);
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    phonecallss.Add(PhoneCalls.ToObject(reader));
                }
            }
            return PhoneCalls.LoadObjects(phonecallss);
        }
        #endregion

        #region SelectBy 4
        /// <summary>
        /// Queries the database for PhoneCalls that match the query parameters.
        /// </summary>
        /// <param name="fieldName1">The first field to search.</param>
        /// <param name="operatorType1">The first operator type. This can be =, &gt;, OR &lt;.</param>
        /// <param name="value1">The first value to search by.</param>
        /// <param name="joinOperand">The join operand. This can be AND or OR.</param>
        /// <param name="fieldName2">The second field to search.</param>
        /// <param name="operatorType2">The second operator type. This can be =, &gt;, OR &lt;.</param>
        /// <param name="value2">The second value to search by.</param>
        /// <returns>A list of PhoneCall objects.</returns>
        public static List<PhoneCall> SelectBy(Constants.PhoneCallsFields fieldName1, string operatorType1, object value1, string joinOperand,
            Constants.PhoneCallsFields fieldName2, string operatorType2, object value2)
        {
            var phonecallss = new List<PhoneCall>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // joinOperand is inserted as raw text, so it must be AND or OR. The extra spaces
                // around it are harmless in SQL.
                string query = "SELECT * FROM " + PhoneCalls._tableName + " WHERE "
                     + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  "
                    + joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";

                IDbCommand command = DataConnection.Command(connection, query);
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    phonecallss.Add(PhoneCalls.ToObject(reader));
                }
            }
            return PhoneCalls.LoadObjects(phonecallss);
        }
        #endregion

        #region SelectBy 5
        /// <summary>
        /// Queries the database for PhoneCalls that match the query parameters.
        /// </summary>
        /// <param name="fieldName1">The first field to search.</param>
        /// <param name="operatorType1">The first operator type. This can be =, &gt;, OR &lt;.</param>
        /// <param name="value1">The first value to search by.</param>
        /// <param name="joinOperand1">The join operand. This can be AND or OR.</param>
        /// <param name="fieldName2">The second field to search.</param>
        /// <param name="operatorType2">The second operator type. This can be =, &gt;, OR &lt;.</param>
        /// <param name="value2">The second value to search by.</param>
        /// <param name="joinOperand2">The second join operand. This can be AND or OR.</param>
        /// <param name="fieldName3">The third field to search.</param>
        /// <param name="operatorType3">The third operator type. This can be =, &gt;, OR &lt;.</param>
        /// <param name="value3">The third value to search by.</param>
        /// <returns>A list of PhoneCall objects.</returns>
        public static List<PhoneCall> SelectBy(Constants.PhoneCallsFields fieldName1, string operatorType1, object value1, string joinOperand1,
            Constants.PhoneCallsFields fieldName2, string operatorType2, object value2, string joinOperand2,
            Constants.PhoneCallsFields fieldName3, string operatorType3, object value3)
        {
            var phonecallss = new List<PhoneCall>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // No parentheses are added, so SQL precedence applies: AND binds tighter than OR.
                // For example, "A OR B AND C" is evaluated as A OR (B AND C). Callers who need (A
                // OR B) AND C cannot express it with this overload.
                string query = "SELECT * FROM " + PhoneCalls._tableName + " WHERE "
                     + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  "
                    + joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   "
                    + joinOperand2 + " " + fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";

                IDbCommand command = DataConnection.Command(connection, query);
                // The parameter names must match the @value1..@value3 placeholders in the query
                // text.
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);
                AddParameter(command, "@value3", value3);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    phonecallss.Add(PhoneCalls.ToObject(reader));
                }
            }
            return PhoneCalls.LoadObjects(phonecallss);
        }
        #endregion

        #region SelectBy 6
        /// <summary>
        /// Queries the database for PhoneCalls that match the query parameters.
        /// </summary>
        /// <param name="fieldName">The field to search.</param>
        /// <param name="value">The value to search by.</param>
        /// <param name="sortField">The field to sort by.</param>
        /// <returns>A list of PhoneCall objects.</returns>
        public static List<PhoneCall> SelectBy(Constants.PhoneCallsFields fieldName, object value, Constants.PhoneCallsFields sortField)
        {
            var phonecallss = new List<PhoneCall>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Only this overload and the one below add ORDER BY. The others return rows in
                // whatever order the database produces.
                string query = "SELECT * FROM " + PhoneCalls._tableName + " WHERE "
                     + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, query);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    phonecallss.Add(PhoneCalls.ToObject(reader));
                }
            }
            return PhoneCalls.LoadObjects(phonecallss);
        }
        #endregion

        #region SelectBy 7
        /// <summary>
        /// Queries the database for PhoneCalls that match the query parameters.
        /// </summary>
        /// <param name="fieldName">The field to search.</param>
        /// <param name="operatorType">The operator type. This can be =, &gt;, OR &lt;.</param>
        /// <param name="value">The value to search by.</param>
        /// <param name="sortField">The field to sort by.</param>
        /// <returns>A list of PhoneCall objects.</returns>
        public static List<PhoneCall> SelectBy(Constants.PhoneCallsFields fieldName, string operatorType, object value, Constants.PhoneCallsFields sortField)
        {
            var phonecallss = new List<PhoneCall>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Here sortField is spliced as a column name, while the comparison operator is raw
                // text as in the other overloads.
                string query = "SELECT * FROM " + PhoneCalls._tableName + " WHERE "
                    + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY "
                    + sortField.ToString();

                IDbCommand command = DataConnection.Command(connection, query);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    phonecallss.Add(PhoneCalls.ToObject(reader));
                }
            }
            return PhoneCalls.LoadObjects(phonecallss);
        }
        #endregion
        #endregion

        #region Insert, Update, Delete Methods
        /// <summary>
        /// Inserts a PhoneCalls into the database.
        /// </summary>
        /// <param name="phonecalls">The PhoneCalls to insert.</param>
        /// <returns>True on success, false on failure.</returns>
        public static bool Insert(ref PhoneCall phonecalls)
        {
            // Stays 0 unless ExecuteNonQuery completes, so the method can only return true after
            // the insert has run.
            int result = 0;


            using (IDbConnection connection = DataConnection.Connection())
            {
                // SET @ID = SCOPE_IDENTITY() must come after the INSERT in the same batch. It then
                // returns the identity made by this insert, not by a trigger or another session.
                // ID itself is left out of the column list because the database assigns it.
                string query = "INSERT INTO " + PhoneCalls._tableName + " ("
                    + PhoneCalls._CallDate + ", "
                    + PhoneCalls._CallIn + ", "
                    + PhoneCalls._CallParty + ", "
                    + PhoneCalls._PhoneNumber + ", "
                    + PhoneCalls._TakenBy + ", "
                    + PhoneCalls._ReferredTo + ", "
                    + PhoneCalls._Duration + ", "
                    + PhoneCalls._CallPriority + ", "
                    + PhoneCalls._CallStatus + ", "
                    + PhoneCalls._CallNotes + ", "
                    + PhoneCalls._JobID + ", "
                    + PhoneCalls._ProjectID + ", "
                    + PhoneCalls._CustomerID
                    + ") VALUES (@CallDate, @CallIn, @CallParty, @PhoneNumber, @TakenBy, @ReferredTo, @Duration, @CallPriority, @CallStatus, @CallNotes, @JobID, @ProjectID, @CustomerID) SET @ID = SCOPE_IDENTITY();";

                IDbCommand command = DataConnection.Command(connection, query);
                AddParameter(command, "CallDate", phonecalls.CallDate);
                AddParameter(command, "CallIn", phonecalls.CallIn);
                AddParameter(command, "CallParty", phonecalls.CallParty);
                AddParameter(command, "PhoneNumber", phonecalls.PhoneNumber);
                AddParameter(command, "TakenBy", phonecalls.TakenBy);
                AddParameter(command, "ReferredTo", phonecalls.ReferredTo);
                AddParameter(command, "Duration", phonecalls.Duration);
                AddParameter(command, "CallPriority", phonecalls.CallPriority);
                AddParameter(command, "CallStatus", phonecalls.CallStatus);
                AddParameter(command, "CallNotes", phonecalls.CallNotes);
                AddParameter(command, "JobID", phonecalls.JobID);
                AddParameter(command, "ProjectID", phonecalls.ProjectID);
                AddParameter(command, "CustomerID", phonecalls.CustomerID);

                // This output parameter is typed Int32, matching the (int) cast when the value is
                // read back below.
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
                
                // The lookup name must match the name passed to AddParameter just above. The
                // reference is taken before execution so the value can be read afterwards.
                var outputParameter = (IDataParameter)command.Parameters["ID"];

                connection.Open();
                // ExecuteNonQuery returns the number of rows affected. A single-row insert gives
                // 1.
                result = command.ExecuteNonQuery();

                // An output parameter only holds its value after ExecuteNonQuery has finished. The
                // new ID is written onto the object the caller passed in.
                phonecalls.ID = (int)outputParameter.Value;
            }
            // True when at least one row was written.
            return result > 0 ? true : false;
        }

        /// <summary>
        /// Updates a PhoneCalls in the database.
        /// </summary>
        /// <param name="phonecalls">The PhoneCalls to update.</param>
        /// <returns>True on success, false on failure.</returns>
        public static bool Update(PhoneCall phonecalls)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "UPDATE " + PhoneCalls._tableName + " SET "
                    + PhoneCalls._CallDate + "=@CallDate, "
                    + PhoneCalls._CallIn + "=@CallIn, "
                    + PhoneCalls._CallParty + "=@CallParty, "
                    + PhoneCalls._PhoneNumber + "=@PhoneNumber, "
                    + PhoneCalls._TakenBy + "=@TakenBy, "
                    + PhoneCalls._ReferredTo + "=@ReferredTo, "
                    + PhoneCalls._Duration + "=@Duration, "
                    + PhoneCalls._CallPriority + "=@CallPriority, "
                    + PhoneCalls._CallStatus + "=@CallStatus, "
                    + PhoneCalls._CallNotes + "=@CallNotes, "
                    + PhoneCalls._JobID + "=@JobID, "
                    + PhoneCalls._ProjectID + "=@ProjectID, "
                    + PhoneCalls._CustomerID + "=@CustomerID WHERE "
                    + PhoneCalls._ID + "=@ID";

                IDbCommand command = DataConnection.Command(connection, query);
                // Only ID selects the row. Every other column is overwritten from the object, so
                // unset properties replace stored values with their defaults.
                AddParameter(command, "ID", phonecalls.ID);
                AddParameter(command, "CallDate", phonecalls.CallDate);
                AddParameter(command, "CallIn", phonecalls.CallIn);
                AddParameter(command, "CallParty", phonecalls.CallParty);
                AddParameter(command, "PhoneNumber", phonecalls.PhoneNumber);
                AddParameter(command, "TakenBy", phonecalls.TakenBy);
                AddParameter(command, "ReferredTo", phonecalls.ReferredTo);
                AddParameter(command, "Duration", phonecalls.Duration);
                AddParameter(command, "CallPriority", phonecalls.CallPriority);
                AddParameter(command, "CallStatus", phonecalls.CallStatus);
                AddParameter(command, "CallNotes", phonecalls.CallNotes);
                AddParameter(command, "JobID", phonecalls.JobID);
                AddParameter(command, "ProjectID", phonecalls.ProjectID);
                AddParameter(command, "CustomerID", phonecalls.CustomerID);

                connection.Open();
                result = command.ExecuteNonQuery();

            }
            // False when no row has the given ID, for example an object never inserted with ID 0.
            // No exception is raised in that case.
            return result > 0 ? true : false;
        }


        /// <summary>
        /// Deletes a PhoneCalls from the database.
        /// </summary>
        /// <param name="phonecalls">The PhoneCalls to delete.</param>
        /// <returns>True on success, false on failure.</returns>
        public static bool Delete(PhoneCall phonecalls)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = string.Format("DELETE FROM {0} WHERE {1}=@ID", PhoneCalls._tableName, PhoneCalls._ID);
                IDbCommand command = DataConnection.Command(connection, query);
                // Only the ID is used. The other properties of the passed object are ignored.
                AddParameter(command, "ID", phonecalls.ID);
                connection.Open();
                result = command.ExecuteNonQuery();
            }
            // False when no row had that ID, including when it was already deleted.
            return result > 0 ? true : false;
        }


        /// <summary>
        /// Deletes all PhoneCalls from the database.
        /// </summary>
        /// <returns>True on success, false on failure.</returns>
        public static bool DeleteAll()
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string query = "DELETE FROM " + PhoneCalls._tableName;
                IDbCommand command = DataConnection.Command(connection, query);
                connection.Open();
                result = command.ExecuteNonQuery();
            }
            // An empty table gives 0 rows affected, so this returns false even though the
            // statement ran.
            return result > 0 ? true : false;
        }
        #endregion

        #region Helper Methods
        /// <summary>
        /// This method creates an object from an IDataReader.
        /// </summary>
        /// <param name="reader">The IDataReader to create the object from.</param>
        /// <returns>A PhoneCalls object.</returns>
        private static PhoneCall ToObject(IDataReader reader)
        {
            var phonecalls = new PhoneCall();
                // ID is parsed with no DBNull check, so this relies on the ID column never being
                // null.
                phonecalls.ID = Int32.Parse(reader[PhoneCalls._ID].ToString());
                // Every nullable column is checked against DBNull. A null column leaves the
                // property at its default, for example 0 for the integer fields.
                if (reader[PhoneCalls._CallDate] != DBNull.Value)
                {
                    // The value goes through a string and back, using the current culture for both
                    // ToString and Parse.
                    phonecalls.CallDate = DateTime.Parse(reader[PhoneCalls._CallDate].ToString());
                }
                if (reader[PhoneCalls._CallIn] != DBNull.Value)
                {
                    // bool.Parse only accepts "True" or "False", ignoring case. This works when
                    // the column comes back as a Boolean, whose ToString gives exactly those
                    // strings.
                    phonecalls.CallIn = bool.Parse(reader[PhoneCalls._CallIn].ToString());
                }

                if (reader[PhoneCalls._CallParty] != DBNull.Value)
                {
                    // Text columns are copied as strings. An empty string and a null column both
                    // end up without text, but only null skips the assignment.
                    phonecalls.CallParty = reader[PhoneCalls._CallParty].ToString();
                }

                if (reader[PhoneCalls._PhoneNumber] != DBNull.Value)
                {
                    phonecalls.PhoneNumber = reader[PhoneCalls._PhoneNumber].ToString();
                }

                if (reader[PhoneCalls._TakenBy] != DBNull.Value)
                {
                    // Each integer column must hold a value that fits in Int32, or Parse throws.
                    phonecalls.TakenBy = Int32.Parse(reader[PhoneCalls._TakenBy].ToString());
                }

                if (reader[PhoneCalls._ReferredTo] != DBNull.Value)
                {
                    phonecalls.ReferredTo = Int32.Parse(reader[PhoneCalls._ReferredTo].ToString());
                }

                if (reader[PhoneCalls._Duration] != DBNull.Value)
                {
                    phonecalls.Duration = Int32.Parse(reader[PhoneCalls._Duration].ToString());
                }

                if (reader[PhoneCalls._CallPriority] != DBNull.Value)
                {
                    phonecalls.CallPriority = Int32.Parse(reader[PhoneCalls._CallPriority].ToString());
                }

                if (reader[PhoneCalls._CallStatus] != DBNull.Value)
                {
                    phonecalls.CallStatus = Int32.Parse(reader[PhoneCalls._CallStatus].ToString());
                }

                if (reader[PhoneCalls._CallNotes] != DBNull.Value)
                {
                    phonecalls.CallNotes = reader[PhoneCalls._CallNotes].ToString();
                }

                if (reader[PhoneCalls._JobID] != DBNull.Value)
                {
                    phonecalls.JobID = Int32.Parse(reader[PhoneCalls._JobID].ToString());
                }

                if (reader[PhoneCalls._ProjectID] != DBNull.Value)
                {
                    phonecalls.ProjectID = Int32.Parse(reader[PhoneCalls._ProjectID].ToString());
                }

                if (reader[PhoneCalls._CustomerID] != DBNull.Value)
                {
                    phonecalls.CustomerID = Int32.Parse(reader[PhoneCalls._CustomerID].ToString());
                }
            return phonecalls;
        }

        /// <summary>
        /// This method loads the child objects for a PhoneCalls.
        /// </summary>
        /// <param name="phonecalls">The PhoneCalls to load child objects for.</param>
        /// <returns>A PhoneCalls object.</returns>
        private static PhoneCall LoadObject(PhoneCall phonecalls)
        {
            // This returns the same instance unchanged. It is the single place where child objects
            // would be attached, and SelectById and LoadObjects both go through it.
            return phonecalls;
        }

        /// <summary>
        /// This method builds a list of PhoneCalls along with their child objects.
        /// </summary>
        /// <param name="phonecallss">A list of PhoneCalls.</param>
        /// <returns>A list of PhoneCalls objects.</returns>
        private static List<PhoneCall> LoadObjects(List<PhoneCall> phonecallss)
        {
            // The new list holds the same PhoneCall instances as the input, not copies. An empty
            // input gives an empty list.
            var loaded = new List<PhoneCall>();
            foreach (PhoneCall phonecall in phonecallss)
            {
                loaded.Add(LoadObject(phonecall));
            }
            return loaded;
        }
        #endregion
    }
}
