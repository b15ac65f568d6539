namespace NorlaVio.DataAccessLayer
{
    #region Using Directives

    using System;
    using System.Collections.Generic;
    using System.Data;
    using BusinessEntities;
    using BusinessEntities.Constants;
    

    #endregion


    /// <summary>
    ///   |TableInfo|The PhonePriorities AccessObject.|/TableInfo|
    /// </summary>
    public class PhonePriorities : DataAccessObject
    {
        /// <summary>
        /// Gets The Table Name.
        /// </summary>
        private static string _tableName = "PhonePriority";

        /// <summary>
        /// Gets The ID Column Name
        /// </summary>
        private static string _ID = "ID";
        /// <summary>
        /// Gets The Column Name for the Column StatusCode.
        /// </summary>
        private static string _StatusCode = "StatusCode";
        /// <summary>
        /// Gets The Column Name for the Column Description.
        /// </summary>
        private static string _Description = "Description";

        #region Methods :


        #region SelectAll

        /// <summary>
        ///   |MethodInfo|Gets all the available PhonePriority objects.|/MethodInfo|
        /// </summary>
        /// <returns>
        ///   |ReturnDescription|List of PhonePriority objects.|/ReturnDescription|
        /// </returns>
        public static List<PhonePriority> SelectAll()
        {
            // Rows are collected first and passed through LoadObjects only after the connection
            // has closed, so the result is a fresh list, and an empty table gives an empty list,
            // never null.
            List<PhonePriority> phonepriorities = new List<PhonePriority>();

            // The connection is disposed when the block ends; the reader is read to the end inside
            // the block because it cannot be used once its connection is gone.
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, sql);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    phonepriorities.Add(ToObject(reader));
                }
            }

            return LoadObjects(phonepriorities);
        }

        #endregion

        #region SelectById

        /// <summary>
        /// |MethodInfo|Gets a single phonepriority object by it's id.|/MethodInfo|
        /// </summary>
        /// <param name="id">
        /// |Param|id|IDDescription|/Param|
        /// </param>
        /// <returns>
        /// |ReturnDescription|PhonePriority object.|/ReturnDescription|
        /// </returns>
        public static PhonePriority SelectById(int id)
        {
            // A default instance stands in for "no row", and the ID check below turns that into
            // null; the caller gets either a loaded entity or null.
            PhonePriority phonepriority = new PhonePriority();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "ID", id);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                // Should the query return more than one row for the id, the last row read is the
                // one kept.
                while (reader.Read())
                {
                    phonepriority = ToObject(reader);
                }
            }

            // A real row with an ID of zero or below is also reported as not found, because only
            // IDs above zero are taken as loaded.
            if (phonepriority.ID > 0)
            {
                return LoadObject(phonepriority);
            }

            return null;
        }

        #endregion

        #region SelectBy


        /// <summary>
        /// Gets a list of PhonePriority by the specified Fieldname.
        /// </summary>
        /// <param name="@fieldName">Field name to query on.</param>
        /// <param name="@value">Value for the field.</param>
        /// <returns>
        /// List of matching record PhonePriority objects.
        /// </returns>
        public static List<PhonePriority> SelectBy(PhonePriorityFields fieldName, object value)
        {
            List<PhonePriority> phonepriorities = new List<PhonePriority>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The field name is the text of the enum member and becomes the column name, so
                // each PhonePriorityFields member has to match a column of the table; only the
                // value is sent as a parameter.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    phonepriorities.Add(ToObject(reader));
                }
            }


            return LoadObjects(phonepriorities);
        }

        /// <summary>
        /// Gets a list of PhonePriority by the specified Fieldname.
        /// </summary>
        /// <param name="@fieldName">Field name to query on.</param>
        /// <param name="operatorType">Operator tyoe</param>
        /// <param name="@value">Value for the field.</param>
        /// <returns>
        /// List of matching record PhonePriority objects.
        /// </returns>
        public static List<PhonePriority> SelectBy(PhonePriorityFields fieldName, string operatorType, object value)
        {
            List<PhonePriority> phonepriorities = new List<PhonePriority>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // operatorType is pasted into the SQL text exactly as passed, so it has to be a
                // complete comparison operator such as "=", "<>" or "LIKE"; only the value is sent
                // as a parameter.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    phonepriorities.Add(ToObject(reader));
                }
            }

            return LoadObjects(phonepriorities);
        }

        /// <summary>
        /// Gets a list of PhonePriority by the specified Fieldname.
        /// </summary>
        /// <param name="@fieldName1">Field name to query on.</param>
        /// <param name="operatorType1">Operator tyoe</param>
        /// <param name="@value1">Value for the field.</param>
        /// <param name="@fieldName2">Field name to query on.</param>
        /// <param name="operatorType2">Operator tyoe</param>
        /// <param name="@value2">Value for the field.</param>
        /// <returns>
        /// List of matching record PhonePriority objects.
        /// </returns>
        public static List<PhonePriority> SelectBy(PhonePriorityFields fieldName1, string operatorType1, object value1, PhonePriorityFields fieldName2, string operatorType2, object value2)
        {
            List<PhonePriority> phonepriorities = new List<PhonePriority>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The two conditions are always combined with AND; the overload that takes a
                // joinOperand should be used when OR is needed.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    phonepriorities.Add(ToObject(reader));
                }
            }

            return LoadObjects(phonepriorities);
        }

        /// <summary>
        /// Gets a list of PhonePriority by the specified Fieldname.
        /// </summary>
        /// <param name="@fieldName1">Field name to query on.</param>
        /// <param name="operatorType1">Operator tyoe</param>
        /// <param name="@value1">Value for the field.</param>
        /// <param name="joinOperand">And / Or</param>
        /// <param name="@fieldName2">Field name to query on.</param>
        /// <param name="operatorType2">Operator tyoe</param>
        /// <param name="@value2">Value for the field.</param>
        /// <returns>
        /// List of matching record PhonePriority objects.
        /// </returns>
        public static List<PhonePriority> SelectBy(PhonePriorityFields fieldName1, string operatorType1, object value1, string joinOperand, PhonePriorityFields fieldName2, string operatorType2, object value2)
        {
            List<PhonePriority> phonepriorities = new List<PhonePriority>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // joinOperand is pasted in as written, so it has to be AND or OR. No brackets are
                // added, and the usual SQL rule where AND binds tighter than OR decides how the
                // conditions group.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    phonepriorities.Add(ToObject(reader));
                }
            }

            return LoadObjects(phonepriorities);
        }

        /// <summary>
        /// Gets a list of PhonePriority by the specified Fieldname.
        /// </summary>
        /// <param name="@fieldName1">Field name to query on.</param>
        /// <param name="operatorType1">Operator tyoe</param>
        /// <param name="@value1">Value for the field.</param>
        /// <param name="joinOperand1">And / Or</param>
        /// <param name="@fieldName2">Field name to query on.</param>
        /// <param name="operatorType2">Operator tyoe</param>
        /// <param name="@value2">Value for the field.</param>
        /// <param name="joinOperand2">And / Or</param>
        /// <param name="@fieldName3">Field name to query on.</param>
        /// <param name="operatorType3">Operator tyoe</param>
        /// <param name="@value3">Value for the field.</param>
        /// <returns>
        /// List of matching record PhonePriority objects.
        /// </returns>
        public static List<PhonePriority> SelectBy(PhonePriorityFields fieldName1, string operatorType1, object value1, string joinOperand1, PhonePriorityFields fieldName2, string operatorType2, object value2, string joinOperand2, PhonePriorityFields fieldName3, string operatorType3, object value3)
        {
            List<PhonePriority> phonepriorities = new List<PhonePriority>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Three conditions with no brackets: with "A OR B AND C" the database evaluates B
                // AND C first, which can differ from a reading from left to right.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3 + " " + CheckOperator(operatorType3) + " @value3";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value1", value1);
                AddParameter(command, "@value2", value2);
                AddParameter(command, "@value3", value3);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    phonepriorities.Add(ToObject(reader));
                }
            }

            return LoadObjects(phonepriorities);
        }

        /// <summary>
        /// Gets a list of PhonePriority by the specified Fieldname .
        /// </summary>
        /// <param name="@fieldName">Field name to query on.</param>
        /// <param name="@value">Value for the field.</param>
        /// <param name="sortField">Field to sort on.</param>
        /// <returns>
        /// A list of matching record PhonePriority objects that is sorted.
        /// </returns>
        public static List<PhonePriority> SelectBy(PhonePriorityFields fieldName, object value, PhonePriorityFields sortField)
        {
            List<PhonePriority> phonepriorities = new List<PhonePriority>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The sort column comes from the enum's name, and the order is ascending because
                // no direction is given.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    phonepriorities.Add(ToObject(reader));
                }
            }

            return LoadObjects(phonepriorities);
        }

        /// <summary>
        /// Gets a list of PhonePriority by the specified Fieldname.
        /// </summary>
        /// <param name="fieldName">Field name to query on.</param>
        /// <param name="operatorType">Operator tyoe</param>
        /// <param name="value">Value for the field.</param>
        /// <param name="sortField">Field to sort on.</param> 
        /// <returns>
        /// A list of matching record PhonePriority objects that is sorted.
        /// </returns>
        public static List<PhonePriority> SelectBy(PhonePriorityFields fieldName, string operatorType, object value, PhonePriorityFields sortField)
        {
            List<PhonePriority> phonepriorities = new List<PhonePriority>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Same as the operator overload above, with an ascending ORDER BY on sortField
                // appended.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {
                    phonepriorities.Add(ToObject(reader));
                }
            }

            return LoadObjects(phonepriorities);
        }

        #endregion



        #region Insert

        /// <summary>
        /// |MethodInfo|Adds a new phonepriority into the database.|/MethodInfo|
        /// </summary>
        /// <param name="phonepriority">|Param|phonepriority|IDDescription|/Param|</param>
        /// <returns>
        /// True if insert is successfull otherwise false.
        /// </returns>
        public static bool Insert(ref PhonePriority phonepriority)
        {
            // ExecuteNonQuery returns the number of rows affected, so a result above zero means a
            // row was written.
            Int32 result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // There is no separator between the INSERT and the SET, and this relies on the
                // database accepting the two statements as one batch. SCOPE_IDENTITY returns the
                // identity made by this insert in this scope, so triggers that insert elsewhere do
                // not change it.
                string sql = "INSERT INTO " + _tableName + " (" + _StatusCode + ", " + _Description + ") VALUES "
                            + "(@StatusCode, @Description) SET @ID = SCOPE_IDENTITY();";

                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "StatusCode", phonepriority.StatusCode);
                AddParameter(command, "Description", phonepriority.Description);
                // The ID parameter is an output parameter and carries the new identity back; it
                // must be declared as Int32 so that the cast below works.
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter outParam = (IDataParameter)command.Parameters["ID"];
                connection.Open();
                result = command.ExecuteNonQuery();
                // The output value can only be read after ExecuteNonQuery has run. The caller's
                // object is passed by ref and gets its new ID from this line; if no identity came
                // back, the value is DBNull and this cast throws.
                phonepriority.ID = (int)outParam.Value;
            }
            return result > 0;
        }

        #endregion

        #region Update

        /// <summary>
        /// Updates the specified phonepriority into the database.
        /// </summary>
        /// <param name="phonepriority">Contains information to be updated.</param>
        /// <returns>True if Update is successfull otherwise false.</returns>
        public static bool Update(PhonePriority phonepriority)
        {
            Int32 result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Every row whose ID matches is updated. A missing ID updates nothing, and the
                // method then returns false instead of throwing.
                string sql = "UPDATE " + _tableName + " SET "
                                + _StatusCode + "=@StatusCode, " + _Description + "=@Description WHERE " + _ID + "=@ID";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "ID", phonepriority.ID);
                AddParameter(command, "StatusCode", phonepriority.StatusCode);
                AddParameter(command, "Description", phonepriority.Description);
                connection.Open();
                result = command.ExecuteNonQuery();
            }
            return result > 0;
        }

        #endregion

        #region Delete

        /// <summary>
        /// Delete the specified phonepriority from the database.
        /// </summary>
        /// <param name="phonepriority">Item which need to be deleted.</param>
        /// <returns>True if delete is successfull otherwise false.</returns>
        public static bool Delete(PhonePriority phonepriority)
        {
            Int32 result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Delete uses only the ID, so no other field of the passed object is checked
                // against the row.
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "ID", phonepriority.ID);
                connection.Open();
                result = command.ExecuteNonQuery();
            }
            return result > 0;
        }

        /// <summary>
        /// Deletes all phonepriorities from the database.
        /// </summary>
        /// <returns>True if delete is successfull otherwise false.</returns>
        public static bool DeleteAll()
        {
            Int32 result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Clears the whole table. An empty table makes this return false even though
                // nothing failed.
                string sql = "DELETE FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, sql);
                connection.Open();
                result = command.ExecuteNonQuery();
            }
            return result > 0;
        }

        #endregion

        #region ToObject

        /// <summary>
        /// Creates a new phonepriority object from the specified data reader.
        /// </summary>
        /// <param name="reader">Datareader object to read the record.</param>
        /// <returns>Object with available value from the data reader.</returns>
        private static PhonePriority ToObject(IDataReader reader)
        {
            PhonePriority phonepriority = new PhonePriority();
            // ID is read through its text and parsed, so a NULL ID throws here. StatusCode and
            // Description stay at their defaults when the column is NULL.
            phonepriority.ID = int.Parse(reader[_ID].ToString());
            if (reader[_StatusCode] != DBNull.Value) phonepriority.StatusCode = reader[_StatusCode].ToString();
            if (reader[_Description] != DBNull.Value) phonepriority.Description = reader[_Description].ToString();
            return phonepriority;
        }

        #endregion

        #region LoadObject(s)

        /// <summary>
        /// Takes a phonepriority object and load it's child object of reference type.
        /// </summary>
        /// <param name="phonepriority">Phonepriority object to be loaded on.</param>
        /// <returns>PhonePriority object.</returns>
        private static PhonePriority LoadObject(PhonePriority phonepriority)
        {
            // Nothing is loaded, and the same instance comes back, so the caller gets the object
            // that ToObject produced.
            return phonepriority;
        }



        /// <summary>
        /// Takes a list of phonepriority objects and load the child object of reference type.
        /// </summary>
        private static List<PhonePriority> LoadObjects(List<PhonePriority> phoneprioritys)
        {
            // The list is new, but the elements are the same instances as in the input list.
            List<PhonePriority> phonepriorityList = new List<PhonePriority>();
            foreach (PhonePriority phonepriority in phoneprioritys)
            {
                phonepriorityList.Add(LoadObject(phonepriority));
            }

            return phonepriorityList;
        }

        #endregion

        #endregion
    }
}
