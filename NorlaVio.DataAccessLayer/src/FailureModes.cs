/*
 * Maps rows of the FailureMode table to FailureMode objects and writes them back. Each static
 * method gets its own connection from DataConnection, runs one SQL command and disposes the
 * connection when its using block ends. Reads turn each row into an object through ToObject and
 * then pass the results through LoadObject or LoadObjects. The SelectBy overloads range from one
 * equality test to three conditions with caller-supplied operators and join words. Column names
 * come from enum member names, and the compared values are bound as parameters. Insert, Update,
 * Delete and DeleteAll report success as more than zero affected rows, and Insert copies the
 * generated ID back onto the object.
 */
namespace NorlaVio.DataAccessLayer
{
    using System;
    using System.Collections.Generic;
    using System.Data;
    using System.Data.SqlTypes;
    using NorlaVio.BusinessEntities;
   
    public class FailureModes : DataAccessObject
    {

        /// <summary>
        /// These table and column names are joined into the SQL strings and also used by ToObject
        /// to read the reader by name. The FailureModeFields enum members must use the same column
        /// names, because SelectBy turns them into column text.
        /// </summary>
        private static string _tableName = "FailureMode";
        private static string _ID = "ID";
        private static string _FailureCode = "FailureCode";
        private static string _Description = "Description";

        /// <summary>
        /// Reads every row with no filter and no ORDER BY, so the order is whatever the database
        /// returns. An empty table gives an empty list, not null.
        /// </summary>
        public static List<FailureMode> SelectAll()
        {
            List<FailureMode> failuremodes = new List<FailureMode>();
            using (IDbConnection idbConnection = DataConnection.Connection())
            {
                string cmdText = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(idbConnection, cmdText);

                // Execute command.
                idbConnection.Open();
                // The reader is fully read inside the using block, before the connection is
                // disposed.
                IDataReader dataReader = cmd.ExecuteReader();

                while (dataReader.Read())
                {
                    // Add FailureMode to list.
                    failuremodes.Add(ToObject(dataReader));
                }
            }
            return LoadObjects(failuremodes);
        }

        public static FailureMode SelectById(int id)
        {
            // The new instance is what the found test inspects when the query returns no row.
            FailureMode failuremode = new FailureMode();
            using (IDbConnection idbConnection = DataConnection.Connection())
            {
                string cmdText = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(idbConnection, cmdText);
                AddParameter(cmd, "ID", id);

                // Execute command.
                idbConnection.Open();
                IDataReader dataReader = cmd.ExecuteReader();

                // With several matching rows, each overwrites the last, so the final row read is
                // returned.
                while (dataReader.Read())
                {
                    // Load FailureMode.
                    failuremode = ToObject(dataReader);
                }
            }

            // If not found, return null.
            if (failuremode.ID > 0)
            {
                // Only an ID above zero counts as found; a stored row with an ID of zero or less
                // is reported as null, the same as no row.
                return LoadObject(failuremode);
            }
            else
            {
                return null;
            }
        }

        public static List<FailureMode> SelectBy(Constants.FailureModeFields fieldName, object value)
        {
            List<FailureMode> failuremodes = new List<FailureMode>();
            using (IDbConnection idbConnection = DataConnection.Connection())
            {
                // The enum member's name becomes the column name, and the value is bound to
                // @value. For a member named after a column C and the value "X", the text is WHERE
                // C = @value with "X" bound.
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
                IDbCommand cmd = DataConnection.Command(idbConnection, cmdText);
                AddParameter(cmd, "@value", value);

                // Execute command.
                idbConnection.Open();
                IDataReader dataReader = cmd.ExecuteReader();

                while (dataReader.Read())
                {
                    // Add FailureMode to list.
                    failuremodes.Add(ToObject(dataReader));
                }
            }
            return LoadObjects(failuremodes);
        }

        public static List<FailureMode> SelectBy(Constants.FailureModeFields fieldName, string operatorType, object value)
        {
            List<FailureMode> failuremodes = new List<FailureMode>();
            using (IDbConnection idbConnection = DataConnection.Connection())
            {
                // The text returned by CheckOperator for operatorType decides the comparison
                // placed between the column and @value.
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(idbConnection, cmdText);
                AddParameter(cmd, "@value", value);

                // Execute command.
                idbConnection.Open();
                IDataReader dataReader = cmd.ExecuteReader();

                while (dataReader.Read())
                {
                    // Add FailureMode to list.
                    failuremodes.Add(ToObject(dataReader));
                }
            }
            return LoadObjects(failuremodes);
        }
		
		/// <summary>
		/// The two conditions are joined by a fixed AND, so a row must satisfy both. Each value has
		/// its own parameter name, so the two comparisons never share a value.
		/// </summary>
		public static List<FailureMode> SelectBy(Constants.FailureModeFields fieldName1, string operatorType1, object value1, Constants.FailureModeFields fieldName2, string operatorType2, object value2)
        {
            List<FailureMode> failuremodes = new List<FailureMode>();
            using (IDbConnection idbConnection = DataConnection.Connection())
            {
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand cmd = DataConnection.Command(idbConnection, cmdText);
                // These names must match the @value1 and @value2 placeholders in the text above.
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);

                // Execute command.
                idbConnection.Open();
                IDataReader dataReader = cmd.ExecuteReader();

                while (dataReader.Read())
                {
                    // Add FailureMode to list.
                    failuremodes.Add(ToObject(dataReader));
                }
            }
            return LoadObjects(failuremodes);
        }
		
		/// <summary>
		/// joinOperand goes into the SQL text exactly as given, between the two conditions, and
		/// decides how they combine. Only the two values are bound as parameters.
		/// </summary>
		public static List<FailureMode> SelectBy(Constants.FailureModeFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.FailureModeFields fieldName2, string operatorType2, object value2)
        {
            List<FailureMode> failuremodes = new List<FailureMode>();
            using (IDbConnection idbConnection = DataConnection.Connection())
            {
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand cmd = DataConnection.Command(idbConnection, cmdText);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);

                // Execute command.
                idbConnection.Open();
                IDataReader dataReader = cmd.ExecuteReader();

                while (dataReader.Read())
                {
                    // Add FailureMode to list.
                    failuremodes.Add(ToObject(dataReader));
                }
            }
            return LoadObjects(failuremodes);
        }
		
		/// <summary>
		/// Both join operands are inserted as given, with no parentheses added, so normal SQL
		/// precedence applies and AND binds tighter than OR. With joinOperand1 OR and joinOperand2
		/// AND, the filter is evaluated as condition1 OR (condition2 AND condition3).
		/// </summary>
		public static List<FailureMode> SelectBy(Constants.FailureModeFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.FailureModeFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.FailureModeFields fieldName3, string operatorType3, object value3)
        {
            List<FailureMode> failuremodes = new List<FailureMode>();
            using (IDbConnection idbConnection = DataConnection.Connection())
            {
                // The extra spaces around the join operands do not change the meaning of the SQL.
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3 + " " + CheckOperator(operatorType3) + " @value3";
                IDbCommand cmd = DataConnection.Command(idbConnection, cmdText);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                // Each value is bound to its own numbered placeholder; placeholder 1 pairs with
                // fieldName1, 2 with fieldName2, and 3 with fieldName3.
                AddParameter(cmd, "@value3", value3);

                // Execute command.
                idbConnection.Open();
                IDataReader dataReader = cmd.ExecuteReader();

                while (dataReader.Read())
                {
                    // Add FailureMode to list.
                    failuremodes.Add(ToObject(dataReader));
                }
            }
            return LoadObjects(failuremodes);
        }

        public static List<FailureMode> SelectBy(Constants.FailureModeFields fieldName, object value, Constants.FailureModeFields sortField)
        {
            List<FailureMode> failuremodes = new List<FailureMode>();
            using (IDbConnection idbConnection = DataConnection.Connection())
            {
                // ORDER BY with no direction sorts ascending, by the column named after the
                // sortField enum member.
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(idbConnection, cmdText);
                AddParameter(cmd, "@value", value);

                // Execute command.
                idbConnection.Open();
                IDataReader dataReader = cmd.ExecuteReader();

                while (dataReader.Read())
                {
                    // Add FailureMode to list.
                    failuremodes.Add(ToObject(dataReader));
                }
            }
            return LoadObjects(failuremodes);
        }

        /// <summary>
        /// Same as the operator overload above, with an ascending sort on sortField added to the
        /// end.
        /// </summary>
        public static List<FailureMode> SelectBy(Constants.FailureModeFields fieldName, string operatorType, object value, Constants.FailureModeFields sortField)
        {
            List<FailureMode> failuremodes = new List<FailureMode>();
            using (IDbConnection idbConnection = DataConnection.Connection())
            {
                string cmdText = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(idbConnection, cmdText);
                AddParameter(cmd, "@value", value);

                // Execute command.
                idbConnection.Open();
                IDataReader dataReader = cmd.ExecuteReader();

                while (dataReader.Read())
                {
                    // Add FailureMode to list.
                    failuremodes.Add(ToObject(dataReader));
                }
            }
            return LoadObjects(failuremodes);
        }

        public static bool Insert(ref FailureMode failuremode)
        {
            int records = 0;
            using (IDbConnection idbConnection = DataConnection.Connection())
            {
                // The INSERT and SET run as one batch on one connection, so SCOPE_IDENTITY yields
                // the ID generated by this INSERT and not one from another session or a trigger.
                string cmdText = "INSERT INTO " + _tableName
                    + " (" + _FailureCode + ", " + _Description
                    + ") VALUES (@FailureCode, @Description) "
                    + "SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(idbConnection, cmdText);

                // Any ID already on the object is not sent; the database assigns the new one.
                AddParameter(cmd, "FailureCode", failuremode.FailureCode);
                AddParameter(cmd, "Description", failuremode.Description);

                // ID parameter set as Output.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                // The parameter is kept so its value can be read after execution, the only point
                // at which output values are filled in.
                IDataParameter idParameter = (IDataParameter)cmd.Parameters["ID"];

                // Execute command.
                idbConnection.Open();
                // The count covers the rows written by the INSERT; the SET adds nothing to it, so
                // a successful insert returns 1.
                records = cmd.ExecuteNonQuery();

                // Get back the Id.
                failuremode.ID = (int)idParameter.Value;
            }

            // When this returns true, the caller's object already carries the new ID.
            return records > 0;
        }

        public static bool Update(FailureMode failuremode)
        {
            int records = 0;
            using (IDbConnection idbConnection = DataConnection.Connection())
            {
                // Both FailureCode and Description are overwritten from the object for the row
                // whose ID matches. A null or unset field on the object replaces the stored value
                // too.
                string cmdText = "UPDATE " + _tableName + " SET "
                    + _FailureCode + "=@FailureCode, "
                    + _Description + "=@Description"
                    + " WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(idbConnection, cmdText);

                AddParameter(cmd, "ID", failuremode.ID);
                AddParameter(cmd, "FailureCode", failuremode.FailureCode);
                AddParameter(cmd, "Description", failuremode.Description);

                // Execute command.
                idbConnection.Open();
                records = cmd.ExecuteNonQuery();
            }

            // False when no row has the object's ID, because zero rows are affected; a missing row
            // raises no exception.
            return records > 0;
        }

        public static bool Delete(FailureMode failuremode)
        {
            int records = 0;
            using (IDbConnection idbConnection = DataConnection.Connection())
            {
                // Only the object's ID selects the row to remove; its other fields are ignored.
                string cmdText = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(idbConnection, cmdText);
                AddParameter(cmd, "ID", failuremode.ID);

                // Execute command.
                idbConnection.Open();
                records = cmd.ExecuteNonQuery();
            }

            return records > 0;
        }

        /// <summary>
        /// Removes every row of the table, since there is no WHERE clause. Returns false when the
        /// table was already empty, because zero rows are affected.
        /// </summary>
        public static bool DeleteAll()
        {
            int records = 0;
            using (IDbConnection idbConnection = DataConnection.Connection())
            {
                string cmdText = "DELETE FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(idbConnection, cmdText);

                // Execute command.
                idbConnection.Open();
                records = cmd.ExecuteNonQuery();
            }

            return records > 0;
        }

        private static FailureMode ToObject(IDataReader reader)
        {
            FailureMode failuremode = new FailureMode();
            // ID is parsed from its text with no NULL check. A NULL ID turns into an empty string,
            // which int.Parse rejects with an exception, so every row needs an ID.
            failuremode.ID = int.Parse(reader[_ID].ToString());
			// The text columns are copied as strings; a NULL leaves FailureCode or Description as
			// the new object set it, instead of storing the empty string from DBNull.
			if (reader[_FailureCode] != DBNull.Value) failuremode.FailureCode = reader[_FailureCode].ToString();
			if (reader[_Description] != DBNull.Value) failuremode.Description = reader[_Description].ToString();
            return failuremode;
        }
        
		/// <summary>
        /// Performs business functions to load method
        /// </summary>
        /// <param name="failuremode">FailureMode object to load</param>
        private static FailureMode LoadObject(FailureMode failuremode)
        {
            // Returns the same instance unchanged. SelectById and every list method pass through
            // here, so per-object loading added here reaches all read paths.
            return failuremode;
        }

        /// <summary>
        /// Performs business functions to load method
        /// </summary>
        /// <param name="failuremodes">FailureModes object to load</param>
        private static List<FailureMode> LoadObjects(List<FailureMode> failuremodes)
        {
            // A new list of the same instances is built in input order; the list ToObject filled
            // is not returned itself.
            List<FailureMode> failuremodesLoaded = new List<FailureMode>();
            foreach (FailureMode failuremode in failuremodes)
            {
                failuremodesLoaded.Add(LoadObject(failuremode));
            }
            return failuremodesLoaded;
        }
    }
}
