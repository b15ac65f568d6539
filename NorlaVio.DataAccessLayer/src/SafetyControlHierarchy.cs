/*
 * Maps rows of the SafetyControlHierarchy table to BusinessEntities.SafetyControlHierarchy objects
 * through static select, insert, update and delete methods. Each method opens its own connection
 * from DataConnection, builds SQL text from the private column-name fields, binds values with the
 * inherited AddParameter helper, and lets its using block dispose the connection. Read methods
 * turn each row into an entity with ToObject, then pass the result through LoadObject or
 * LoadObjects before returning it. The SelectBy overloads take column names from
 * SafetyControlHierarchyFields and run operator strings through CheckOperator before placing them
 * in the WHERE clause.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using System.Data;

namespace NorlaVio.DataAccessLayer
{
    public class SafetyControlHierarchy : DataAccessObject
    {
        /// <summary>
        /// Names spliced directly into the SQL text by every method, and ToObject reads row columns
        /// by these same names, so renaming a database column means changing the matching string
        /// here.
        /// </summary>
        private static string _tableName = "SafetyControlHierarchy";
        private static string _ID = "ID";
        private static string _ControlCode = "ControlCode";
        private static string _Description = "Description";
        
        /// <summary>
        /// Retrieves all records from the safety control hierarchy table and returns them as a list of objects.
        /// </summary>
        /// <returns></returns>
        public static List<BusinessEntities.SafetyControlHierarchy> SelectAll()
        {
            var data = new List<BusinessEntities.SafetyControlHierarchy>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, sql);
                conn.Open();
                var reader = cmd.ExecuteReader();
                // The rows are read while the connection is still open, so the list is complete
                // before the using block disposes the connection.
                while (reader.Read())
                {
                    data.Add(ToObject(reader));
                }
            }
            // An empty table gives an empty list, not null.
            return LoadObjects(data);
        }

        /// <summary>
        /// Retrieves a specific record from the safety control hierarchy table.
        /// </summary>
        /// <param name="id"></param>
        /// <returns></returns>
        public static BusinessEntities.SafetyControlHierarchy SelectById(int id)
        {
            // Starts as a fresh entity so that the ID check below can tell whether a row replaced
            // it.
            var data = new BusinessEntities.SafetyControlHierarchy();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", id);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                // The ID should match at most one row, but if several came back the loop would
                // keep the last one.
                while (reader.Read())
                {
                    data = ToObject(reader);
                }
            }
            // The entity is returned only when its ID is positive; otherwise the caller gets null
            // rather than the placeholder object, so SelectById for an ID with no row yields null.
            return data.ID > 0 ? LoadObject(data) : null;
        }

        public static List<BusinessEntities.SafetyControlHierarchy> SelectBy(SafetyControlHierarchyFields fieldName, object value)
        {
            var data = new List<BusinessEntities.SafetyControlHierarchy>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // The enum member's name becomes the column name, so each
                // SafetyControlHierarchyFields member must be spelled exactly like a column; only
                // the value is sent as a parameter.
                var sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "@value", value);

                conn.Open();

                var reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    data.Add(ToObject(reader));
                }
            }
            return LoadObjects(data);
        }

        public static List<BusinessEntities.SafetyControlHierarchy> SelectBy(SafetyControlHierarchyFields fieldName, string operatorType, object value)
        {
            var data = new List<BusinessEntities.SafetyControlHierarchy>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // The operator string goes through CheckOperator before it is put in the text. For
                // example, ControlCode with "<>" builds WHERE ControlCode, then CheckOperator's
                // result for "<>", then @value.
                var sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "@value", value);

                conn.Open();

                var reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    data.Add(ToObject(reader));
                }
            }
            return LoadObjects(data);
        }

        public static List<BusinessEntities.SafetyControlHierarchy> SelectBy(SafetyControlHierarchyFields fieldName1, string operatorType1, object value1, SafetyControlHierarchyFields fieldName2, string operatorType2, object value2)
        {
            var data = new List<BusinessEntities.SafetyControlHierarchy>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // The two conditions are joined by a fixed AND, so a row must meet both; each
                // value has its own parameter, @value1 and @value2.
                var sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";

                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);

                conn.Open();

                var reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    data.Add(ToObject(reader));
                }
            }
            return LoadObjects(data);
        }

        public static List<BusinessEntities.SafetyControlHierarchy> SelectBy(SafetyControlHierarchyFields fieldName1, string operatorType1, object value1, string joinOperand, SafetyControlHierarchyFields fieldName2, string operatorType2, object value2)
        {
            var data = new List<BusinessEntities.SafetyControlHierarchy>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // The join word is placed between the conditions exactly as given, so the caller
                // supplies the SQL keyword. For example, "OR" builds WHERE Description <op1>
                // @value1 OR ControlCode <op2> @value2; the extra spaces do not change the SQL.
                var sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";

                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);

                conn.Open();

                var reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    data.Add(ToObject(reader));
                }
            }
            return LoadObjects(data);
        }

        public static List<BusinessEntities.SafetyControlHierarchy> SelectBy(SafetyControlHierarchyFields fieldName1, string operatorType1, object value1, string joinOperand1, SafetyControlHierarchyFields fieldName2, string operatorType2, object value2, string joinOperand2, SafetyControlHierarchyFields fieldName3, string operatorType3, object value3)
        {
            var data = new List<BusinessEntities.SafetyControlHierarchy>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // No parentheses are added, so SQL precedence decides the grouping. With
                // joinOperand1 "OR" and joinOperand2 "AND", the filter is cond1 OR (cond2 AND
                // cond3), not (cond1 OR cond2) AND cond3.
                var sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";

                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                AddParameter(cmd, "@value3", value3);

                conn.Open();

                var reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    data.Add(ToObject(reader));
                }
            }
            return LoadObjects(data);
        }

        public static List<BusinessEntities.SafetyControlHierarchy> SelectBy(SafetyControlHierarchyFields fieldName, object value, SafetyControlHierarchyFields sortField)
        {
            var data = new List<BusinessEntities.SafetyControlHierarchy>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // ORDER BY has no direction, so the matching rows come back in ascending order of
                // sortField.
                var sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "@value", value);

                conn.Open();

                var reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    data.Add(ToObject(reader));
                }
            }
            return LoadObjects(data);
        }

        public static List<BusinessEntities.SafetyControlHierarchy> SelectBy(SafetyControlHierarchyFields fieldName, string operatorType, object value, SafetyControlHierarchyFields sortField)
        {
            var data = new List<BusinessEntities.SafetyControlHierarchy>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Works like the operator overload above, with the matching rows sorted ascending
                // by sortField.
                var sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();

                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "@value", value);

                conn.Open();

                var reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    data.Add(ToObject(reader));
                }
            }
            return LoadObjects(data);
        }

        /// <summary>
        /// The entity is passed by ref so that the identity value generated by the database can be
        /// written into the caller's object.
        /// </summary>
        public static bool Insert(ref BusinessEntities.SafetyControlHierarchy safetycontrolhierarchy)
        {
            int result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // ID is left out of the column list because the database generates it. SET @ID =
                // SCOPE_IDENTITY() copies the identity created by this INSERT, in this scope, into
                // the output parameter.
                string sql = "INSERT INTO " + _tableName + " (" + _ControlCode + ", " + _Description + ") VALUES (@ControlCode, @Description) SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "ControlCode", safetycontrolhierarchy.ControlCode);
                AddParameter(cmd, "Description", safetycontrolhierarchy.Description);
                // An output parameter with no input value; its Value holds the new ID only after
                // the command has run.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                // A reference to the output parameter is kept so that the generated ID can be read
                // after execution.
                IDataParameter idPrm = (IDataParameter)cmd.Parameters["ID"];               

                conn.Open();
                {
                    // ExecuteNonQuery returns the rows affected by the INSERT, and that count
                    // decides the return value.
                    result = cmd.ExecuteNonQuery();
                    // Read only after execution, because the output value is not filled before
                    // then; the unboxing cast expects an Int32, as the parameter's DbType
                    // declares.
                    safetycontrolhierarchy.ID = (int)idPrm.Value;
                }
            }
            return result > 0;
        }
        public static bool Update(BusinessEntities.SafetyControlHierarchy safetycontrolhierarchy)
        {
            int result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Both data columns are overwritten and the row is matched on ID alone; the ID
                // itself is never changed.
                string sql = "UPDATE " + _tableName + " SET " + _ControlCode + "=@ControlCode, " + _Description + "=@Description WHERE " + _ID + "=@ID";

                IDbCommand cmd = DataConnection.Command(conn, sql);

                AddParameter(cmd, "ID", safetycontrolhierarchy.ID);
                AddParameter(cmd, "ControlCode", safetycontrolhierarchy.ControlCode);
                AddParameter(cmd, "Description", safetycontrolhierarchy.Description);
                
                conn.Open();
                result = cmd.ExecuteNonQuery();
            }
            // Returns false when no row has the entity's ID, so nothing was changed.
            return result > 0;
        }
        public static bool Delete(BusinessEntities.SafetyControlHierarchy safetycontrolhierarchy)
        {
            int result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // Only the entity's ID is used to find the row; its other properties are ignored.
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", safetycontrolhierarchy.ID);
                conn.Open();
                result = cmd.ExecuteNonQuery();
            }
            // Returns false when no row matched the ID, including a row that was already deleted.
            return result > 0;
        }
        /// <summary>
        /// Removes all records from the safety control hierarchy table.
        /// </summary>
        /// <returns></returns>
        public static bool DeleteAll()
        {
            int result = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // There is no WHERE clause, so every row is removed in one statement.
                string sql = "DELETE FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, sql);
                conn.Open();
                result = cmd.ExecuteNonQuery();
            }
            // An already empty table affects 0 rows, so this returns false even though the
            // statement ran.
            return result > 0;
        }

        #region Helper Methods

        /// <summary>
        /// Builds one entity from the reader's current row, so it must be called only after Read
        /// has returned true.
        /// </summary>
        private static BusinessEntities.SafetyControlHierarchy ToObject(IDataReader reader)
        {
            var safetycontrolhierarchy = new BusinessEntities.SafetyControlHierarchy();
            // ID is read with no DBNull check and is parsed from its text, so the column must
            // always hold an integer.
            safetycontrolhierarchy.ID = int.Parse(reader[_ID].ToString());
            // NULL columns are skipped, and the property keeps whatever value a new entity starts
            // with.
            if (reader[_ControlCode] != DBNull.Value) safetycontrolhierarchy.ControlCode = reader[_ControlCode].ToString();
            if (reader[_Description] != DBNull.Value) safetycontrolhierarchy.Description = reader[_Description].ToString();
            return safetycontrolhierarchy;
        }
        /// <summary>
        /// Adds more details to the safetycontrolhierarchy passed in by fetching and populating subitems.
        /// </summary>
        /// <param name="safetycontrolhierarchy"></param>
        /// <returns></returns>
        private static BusinessEntities.SafetyControlHierarchy LoadObject(BusinessEntities.SafetyControlHierarchy safetycontrolhierarchy)
        {
            // Returns its argument unchanged, so every select returns entities just as ToObject
            // built them.
            return safetycontrolhierarchy;
        }

        /// <summary>
        /// Iterates through the safetycontrolhierarchys list and calls <see cref="LoadObject(BusinessEntities.SafetyControlHierarchy safetycontrolhierarchy)"/> on each safetycontrolhierarchy
        /// </summary>
        /// <param name="safetycontrolhierarchys"></param>
        /// <returns></returns>
        private static List<BusinessEntities.SafetyControlHierarchy> LoadObjects(List<BusinessEntities.SafetyControlHierarchy> safetycontrolhierarchys)
        {
            // A new list is built, but it holds the same entity instances in the same order as the
            // input; an empty input gives an empty list.
            var data = new List<BusinessEntities.SafetyControlHierarchy>();

            foreach (var safetycontrolhierarchy in safetycontrolhierarchys)
            {
                data.Add(LoadObject(safetycontrolhierarchy));
            }

            return data;
        }

        #endregion
    }
}
