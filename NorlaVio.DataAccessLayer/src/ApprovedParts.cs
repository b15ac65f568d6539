/*
 * Reads and writes rows of the ApprovedParts table, each linking a StockItemID to an EquipmentID,
 * through ADO.NET interfaces obtained from DataConnection. Every call opens its own connection
 * inside a using block and builds SQL text from the table and column names held in the static
 * fields. Values are bound through AddParameter. Reads turn each row into an ApprovedPart with
 * ToObject and then pass the results through LoadObjects. Insert, Update and Delete report success
 * as at least one affected row, and Insert writes the database-generated key back into the
 * caller's object.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer {

    /// <summary>
    /// All members are static, and AddParameter and CheckOperator, which the queries below call,
    /// are inherited from DataAccessObject.
    /// </summary>
    public class ApprovedParts : DataAccessObject
    {
        #region Variables

        /// <summary>
        /// The table and column names are concatenated into the SQL text and are also used by
        /// ToObject to read columns by name, so each must match the database schema exactly.
        /// </summary>
        private static string _tableName = "ApprovedParts";
        private static string _ID = "ID";
        private static string _StockItemID = "StockItemID";
        private static string _EquipmentID = "EquipmentID";

        #endregion

        #region ADO Methods

        /// <summary>
        /// Returns every row in a new list, and an empty table gives an empty list rather than
        /// null.
        /// </summary>
        public static List<ApprovedPart> SelectAll()
        {
            List<ApprovedPart> approvedparts = new List<ApprovedPart>();

            // The reader is drained into the list inside the using block because disposing the
            // connection at its end closes it, after which no more rows could be read.
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(connection, sql);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    // Create objects
                    approvedparts.Add(ToObject(reader));
                }
            }

            return LoadObjects(approvedparts);
        }

        /// <summary>
        /// Looks up one row by key and returns null when none is found. If no row is read, the
        /// freshly constructed ApprovedPart is kept and its ID decides the result, so a stored ID
        /// of zero or below also yields null. If several rows matched, the last one read would win.
        /// </summary>
        public static ApprovedPart SelectById(int id)
        {
            ApprovedPart approvedpart = new ApprovedPart();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(connection, sql);
                AddParameter(cmd, "ID", id);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    // Create objects
                    approvedpart = ToObject(reader);
                }


            }

            if (approvedpart.ID > 0)
            {
                return LoadObject(approvedpart);
            }
            else
            {
                return null;
            }

        }

        public static List<ApprovedPart> SelectBy(ApprovedPartFields fieldName, object value)
        {
            List<ApprovedPart> approvedparts = new List<ApprovedPart>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cmd = DataConnection.Command(connection, sql);
                AddParameter(cmd, "@value", value);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    // Create objects
                    approvedparts.Add(ToObject(reader));
                }
            }

            return LoadObjects(approvedparts);
        }
        public static List<ApprovedPart> SelectBy(ApprovedPartFields fieldName, string operatorType, object value)
        {
            List<ApprovedPart> approvedparts = new List<ApprovedPart>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(connection, sql);
                AddParameter(cmd, "@value", value);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    // Create objects
                    approvedparts.Add(ToObject(reader));
                }
            }

            return LoadObjects(approvedparts);
        }


        public static List<ApprovedPart> SelectBy(ApprovedPartFields fieldName1, string operatorType1, object value1,
                                              ApprovedPartFields fieldName2, string operatorType2, object value2)
        {
            List<ApprovedPart> approvedparts = new List<ApprovedPart>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName
                              + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND "
                              + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand cmd = DataConnection.Command(connection, sql);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    // Create objects
                    approvedparts.Add(ToObject(reader));
                }
            }

            return LoadObjects(approvedparts);
        }

        public static List<ApprovedPart> SelectBy(ApprovedPartFields fieldName1, string operatorType1, object value1, string joinOperand,
                                              ApprovedPartFields fieldName2, string operatorType2, object value2)
        {
            List<ApprovedPart> approvedparts = new List<ApprovedPart>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName
                              + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " "
                              + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand cmd = DataConnection.Command(connection, sql);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    // Create objects
                    approvedparts.Add(ToObject(reader));
                }
            }

            return LoadObjects(approvedparts);
        }

        /// <summary>
        /// Three conditions chained left to right, with joinOperand1 and joinOperand2 inserted as
        /// given. No parentheses are added, so mixing AND and OR follows SQL precedence, where AND
        /// binds before OR.
        /// </summary>
        public static List<ApprovedPart> SelectBy(ApprovedPartFields fieldName1, string operatorType1, object value1, string joinOperand1,
                                              ApprovedPartFields fieldName2, string operatorType2, object value2, string joinOperand2,
                                              ApprovedPartFields fieldName3, string operatorType3, object value3)
        {
            List<ApprovedPart> approvedparts = new List<ApprovedPart>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName
                              + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " "
                              + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " "
                              + fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3";
                IDbCommand cmd = DataConnection.Command(connection, sql);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                AddParameter(cmd, "@value3", value3);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    // Create objects
                    approvedparts.Add(ToObject(reader));
                }
            }

            return LoadObjects(approvedparts);
        }

        /// <summary>
        /// Equality filter with the results ordered by the column that sortField names, ascending
        /// because no direction is appended.
        /// </summary>
        public static List<ApprovedPart> SelectBy(ApprovedPartFields fieldName, object value, ApprovedPartFields sortField)
        {
            List<ApprovedPart> approvedparts = new List<ApprovedPart>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(connection, sql);
                AddParameter(cmd, "@value", value);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    // Create objects
                    approvedparts.Add(ToObject(reader));
                }
            }

            return LoadObjects(approvedparts);
        }

        /// <summary>
        /// Operator-based filter combined with ORDER BY on the sortField column.
        /// </summary>
        public static List<ApprovedPart> SelectBy(ApprovedPartFields fieldName, string operatorType, object value, ApprovedPartFields sortField)
        {
            List<ApprovedPart> approvedparts = new List<ApprovedPart>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(connection, sql);
                AddParameter(cmd, "@value", value);

                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    // Create objects
                    approvedparts.Add(ToObject(reader));
                }
            }

            return LoadObjects(approvedparts);
        }

        public static bool Insert(ref ApprovedPart approvedpart)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "INSERT INTO " + _tableName + " (" + _StockItemID + ", "
                                   + _EquipmentID + ") "
                                   + "VALUES (@StockItemID, @EquipmentID) SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(connection, sql);
                AddParameter(cmd, "StockItemID", approvedpart.StockItemID);
                AddParameter(cmd, "EquipmentID", approvedpart.EquipmentID);

                // The output parameter starts with no value and is typed Int32 so the provider
                // returns the identity as an int.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);    // Add Output Parameter Too

                // A reference is kept so the value can be read after execution, because output
                // values are only filled in once ExecuteNonQuery has run.
                IDataParameter outputParam = (IDataParameter)cmd.Parameters["ID"];  // Get reference to Output Parameter

                connection.Open();
                result = cmd.ExecuteNonQuery();

                // The (int) unboxing requires the returned value to be an Int32, which depends on
                // the DbType set on the output parameter above.
                approvedpart.ID = (int)outputParam.Value;   // Update object containing new ID;

            }

            // ExecuteNonQuery counts the rows the INSERT affected, so true means at least one row
            // was inserted.
            return (result > 0);
        }

        /// <summary>
        /// Rewrites both link columns of the row whose ID matches approvedpart.ID, and returns
        /// false when no row has that ID.
        /// </summary>
        public static bool Update(ApprovedPart approvedpart)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {

                string sql = "UPDATE " + _tableName + " SET " + _StockItemID + "=@StockItemID, "
                              + _EquipmentID + "=@EquipmentID WHERE " + _ID + "=@ID";

                IDbCommand cmd = DataConnection.Command(connection, sql);

                AddParameter(cmd, "ID", approvedpart.ID);
                AddParameter(cmd, "StockItemID", approvedpart.StockItemID);
                AddParameter(cmd, "EquipmentID", approvedpart.EquipmentID);

                connection.Open();
                result = cmd.ExecuteNonQuery();
            }

            return (result > 0);

        }

        /// <summary>
        /// Only approvedpart.ID is used and the other properties are ignored; returns false when no
        /// row had that ID.
        /// </summary>
        public static bool Delete(ApprovedPart approvedpart)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(connection, sql);
                AddParameter(cmd, "ID", approvedpart.ID);


                connection.Open();
                result = cmd.ExecuteNonQuery();

            }

            return (result > 0);

        }

        /// <summary>
        /// Removes every row of the table, and returns false when the table was already empty
        /// because zero rows are affected.
        /// </summary>
        public static bool DeleteAll()
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "DELETE FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(connection, sql);

                connection.Open();
                result = cmd.ExecuteNonQuery();

            }

            return (result > 0);

        }

        #endregion

        #region Utility Methods

        /// <summary>
        /// Builds an ApprovedPart from the reader's current row. ID is parsed without a DBNull
        /// check, so every row must carry a key. The two link columns are set only when they are
        /// not NULL and otherwise keep the constructor's values. Values are parsed through their
        /// text, so a column holding 42 becomes "42" and then 42.
        /// </summary>
        private static ApprovedPart ToObject(IDataReader reader)
        {
            ApprovedPart approvedpart = new ApprovedPart();
            approvedpart.ID = int.Parse(reader[_ID].ToString());
            if (reader[_StockItemID] != System.DBNull.Value) approvedpart.StockItemID = int.Parse(reader[_StockItemID].ToString());
            if (reader[_EquipmentID] != System.DBNull.Value) approvedpart.EquipmentID = int.Parse(reader[_EquipmentID].ToString());

            return approvedpart;

        }

        /// <summary>
        /// Per-object step that every result passes through before it is returned; it gives back
        /// its argument unchanged, so callers receive the objects ToObject built.
        /// </summary>
        private static ApprovedPart LoadObject(ApprovedPart approvedpart)
        {
            return approvedpart;
        }

        /// <summary>
        /// Copies each element through LoadObject into a new list in reader order, so the caller
        /// gets a different list instance from the one filled during reading.
        /// </summary>
        private static List<ApprovedPart> LoadObjects(List<ApprovedPart> approvedparts)
        {
            List<ApprovedPart> toReturn = new List<ApprovedPart>();
            foreach (ApprovedPart oAPar in approvedparts)
            {
                toReturn.Add(LoadObject(oAPar));
            }
            return toReturn;
        }

        #endregion

    }

}
