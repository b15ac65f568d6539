/*
 * Reads and writes rows of the PreStartIssues table as PreStartIssue entities through the ADO.NET
 * interfaces that DataConnection hands out. Each public method opens its own connection in a using
 * block, builds a SQL string from the static table and column name fields, binds values with
 * AddParameter and executes it. Reads turn every row into an entity with ToObject and pass the
 * list through LoadObjects, which calls LoadObject per item. Writes report success as whether at
 * least one row was affected. Apart from the static name strings, no state is kept between calls,
 * so methods can be called in any order.
 */
using System;
using System.Collections.Generic;
using System.Data;

using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// AddParameter and CheckOperator are not declared in this class, so they come from
    /// DataAccessObject or its bases. All members are static, so callers use the class without
    /// making an instance.
    /// </summary>
    public class PreStartIssues : DataAccessObject 
    {
        /// <summary>
        /// Every statement below is built from this name, so changing it retargets all reads and
        /// writes at once.
        /// </summary>
        private static string _tableName = "PreStartIssues";

        private static string _ID = "ID";
        private static string _Title = "Title";
        private static string _Description = "Description";
        private static string _Severity = "Severity";
        private static string _ReportForService = "ReportForService";
        private static string _Active = "Active";
        private static string _AssetTypeID = "AssetTypeID";
        private static string _JobTypeID = "JobTypeID";
        private static string _DocID = "DocID";
        private static string _NonBoolean = "NonBoolean";        

        /// <summary>
        /// Returns an empty list when the table has no rows. The rows are not sorted.
        /// </summary>
        public static List<PreStartIssue> SelectAll()
        {
            List<PreStartIssue> result = new List<PreStartIssue>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string queryStatement = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, queryStatement);
                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    result.Add(ToObject(reader));
                }
            }

            return LoadObjects(result);
        }

        /// <summary>
        /// Starts from a freshly built entity, so the test after the loop can tell whether any row
        /// was read.
        /// </summary>
        public static PreStartIssue SelectById(int id)
        {
            PreStartIssue result = new PreStartIssue();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string queryStatement = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, queryStatement);
                PreStartIssues.AddParameter(command, "ID", id);

                connection.Open();

                IDataReader reader = command.ExecuteReader();
                
                // The loop keeps only the last row read. A unique ID gives at most one row.
                while (reader.Read())
                {
                    result = ToObject(reader);
                }
            }
            // Returns null unless the entity left after reading has a positive ID. With no
            // matching row, that entity is the freshly constructed one, so the result depends on
            // its default ID.
            if (result.ID > 0)
            {
                return LoadObject(result);
            }

            return null;
        }

        public static List<PreStartIssue> SelectBy(Constants.PreStartIssueFields fieldName, object value)
        {
            List<PreStartIssue> result = new List<PreStartIssue>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string queryStatement = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand command = DataConnection.Command(connection, queryStatement);
                PreStartIssues.AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    result.Add(ToObject(reader));
                }
            }

            return LoadObjects(result);
        }

        public static List<PreStartIssue> SelectBy(Constants.PreStartIssueFields fieldName, string operatorType, object value)
        {
            List<PreStartIssue> result = new List<PreStartIssue>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string queryStatement = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand command = DataConnection.Command(connection, queryStatement);
                PreStartIssues.AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    result.Add(ToObject(reader));
                }
            }

            return LoadObjects(result);
        }

        /// <summary>
        /// The two conditions are always joined with AND, so a row must meet both. For OR, use the
        /// overload that takes a join operand.
        /// </summary>
        public static List<PreStartIssue> SelectBy(Constants.PreStartIssueFields fieldName1, string operatorType1, object value1, Constants.PreStartIssueFields fieldName2, string operatorType2, object value2)
        {
            List<PreStartIssue> result = new List<PreStartIssue>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string queryStatement = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand command = DataConnection.Command(connection, queryStatement);
                PreStartIssues.AddParameter(command, "@value1", value1);
                PreStartIssues.AddParameter(command, "@value2", value2);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    result.Add(ToObject(reader));
                }
            }

            return LoadObjects(result);
        }

        public static List<PreStartIssue> SelectBy(Constants.PreStartIssueFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.PreStartIssueFields fieldName2, string operatorType2, object value2)
        {
            List<PreStartIssue> result = new List<PreStartIssue>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string queryStatement = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand command = DataConnection.Command(connection, queryStatement);
                 PreStartIssues.AddParameter(command, "@value1", value1);
                 PreStartIssues.AddParameter(command, "@value2", value2);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    result.Add(ToObject(reader));
                }
            }

            return LoadObjects(result);
        }
        /// <summary>
        /// The three conditions are not wrapped in parentheses, so SQL precedence applies and AND
        /// binds tighter than OR. Passing "OR" then "AND" means A OR (B AND C), not (A OR B) AND C.
        /// </summary>
        public static List<PreStartIssue> SelectBy(Constants.PreStartIssueFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.PreStartIssueFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.PreStartIssueFields fieldName3, string operatorType3, object value3 )
        {
            List<PreStartIssue> result = new List<PreStartIssue>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string queryStatement = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3.ToString() + " " + CheckOperator(operatorType3) + " @value3"; 
                IDbCommand command = DataConnection.Command(connection, queryStatement);
                PreStartIssues.AddParameter(command, "@value1", value1);
                PreStartIssues.AddParameter(command, "@value2", value2);
                PreStartIssues.AddParameter(command, "@value3", value3);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    result.Add(ToObject(reader));
                }
            }

            return LoadObjects(result);
        }

        /// <summary>
        /// ORDER BY gives no direction, so SQL sorts ascending by sortField. Rows with equal sort
        /// values come back in no fixed order.
        /// </summary>
        public static List<PreStartIssue> SelectBy(Constants.PreStartIssueFields fieldName, object value, Constants.PreStartIssueFields sortField)
        {
            List<PreStartIssue> result = new List<PreStartIssue>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string queryStatement = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, queryStatement);
                PreStartIssues.AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    result.Add(ToObject(reader));
                }
            }

            return LoadObjects(result);
        }

        /// <summary>
        /// This is the operator form of the sorted lookup. The filter goes through CheckOperator,
        /// and the results are ordered ascending by sortField.
        /// </summary>
        public static List<PreStartIssue> SelectBy(Constants.PreStartIssueFields fieldName, string operatorType, object value, Constants.PreStartIssueFields sortField)
        {
            List<PreStartIssue> result = new List<PreStartIssue>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string queryStatement = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, queryStatement);
                PreStartIssues.AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    result.Add(ToObject(reader));
                }
            }

            return LoadObjects(result);
        }

        /// <summary>
        /// The entity is passed by ref so that its ID can be set to the key the database generates.
        /// Callers must pass a variable, not an expression.
        /// </summary>
        public static bool Insert(ref PreStartIssue prestartissue)
        {
            int affectedRows = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // ID is left out of the column list, so the database supplies it. SET @ID =
                // SCOPE_IDENTITY() runs in the same batch and copies the identity value created by
                // this INSERT into the output parameter, not one made by other sessions.
                string queryStatement = @"INSERT INTO " + _tableName + " (" + _Title + ", " + _Description + ", " + _Severity + ", " + _ReportForService + ", " + _Active + ", " + _AssetTypeID + ", " + _JobTypeID + ", " + _DocID + ", " + _NonBoolean + @") 
                                                                    VALUES (@Title, @Description, @Severity, @ReportForService, @Active, @AssetTypeID, @JobTypeID, @DocID, @NonBoolean)
                                                                    SET @ID = SCOPE_IDENTITY();";
                IDbCommand command = DataConnection.Command(connection, queryStatement);
                        PreStartIssues.AddParameter(command, "Title", prestartissue.Title);
                        PreStartIssues.AddParameter(command, "Description", prestartissue.Description);
                        PreStartIssues.AddParameter(command, "Severity", prestartissue.Severity);
                        PreStartIssues.AddParameter(command, "ReportForService", prestartissue.ReportForService);
                        PreStartIssues.AddParameter(command, "Active", prestartissue.Active);
                        PreStartIssues.AddParameter(command, "AssetTypeID", prestartissue.AssetTypeID);
                        PreStartIssues.AddParameter(command, "JobTypeID", prestartissue.JobTypeID);
                        PreStartIssues.AddParameter(command, "DocID", prestartissue.DocID);
                        PreStartIssues.AddParameter(command, "NonBoolean", prestartissue.NonBoolean);
                        // The output parameter starts with no value and is typed Int32 so that it
                        // can receive the identity value after execution.
                        PreStartIssues.AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
                        // A reference to the ID parameter is kept so its Value can be read after
                        // ExecuteNonQuery has filled it.
                        IDataParameter idParam = (IDataParameter)command.Parameters["ID"];

                connection.Open();
                affectedRows = command.ExecuteNonQuery();
                // The generated key is only known after the command has run, so it is copied back
                // here, before the connection is disposed.
                prestartissue.ID = (int)idParam.Value;
            }

            // ExecuteNonQuery counts the inserted row, so a successful insert returns true.
            return affectedRows > 0;
        }
        /// <summary>
        /// Overwrites all nine data columns of the row whose ID matches. Fields left unset on the
        /// entity are written as they are, not skipped.
        /// </summary>
        public static bool Update(PreStartIssue prestartissue)
        {
            int affectedRows = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The WHERE clause uses only ID, so every other value in the entity is treated as
                // new data to store.
                string queryStatement = @"UPDATE " + _tableName + " SET " + _Title + "=@Title, " + _Description + "=@Description, " + _Severity + "=@Severity, " + _ReportForService + "=@ReportForService, " + _Active + "=@Active, " + _AssetTypeID + "=@AssetTypeID, " + _JobTypeID + "=@JobTypeID, " + _DocID + "=@DocID, " + _NonBoolean + "=@NonBoolean  WHERE " + _ID + "=@ID";
                IDbCommand command = DataConnection.Command(connection, queryStatement);
                    PreStartIssues.AddParameter(command, "ID", prestartissue.ID);
                    PreStartIssues.AddParameter(command, "Title", prestartissue.Title);
                    PreStartIssues.AddParameter(command, "Description", prestartissue.Description);
                    PreStartIssues.AddParameter(command, "Severity", prestartissue.Severity);
                    PreStartIssues.AddParameter(command, "ReportForService", prestartissue.ReportForService);
                    PreStartIssues.AddParameter(command, "Active", prestartissue.Active);
                    PreStartIssues.AddParameter(command, "AssetTypeID", prestartissue.AssetTypeID);
                    PreStartIssues.AddParameter(command, "JobTypeID", prestartissue.JobTypeID);
                    PreStartIssues.AddParameter(command, "DocID", prestartissue.DocID);
                    PreStartIssues.AddParameter(command, "NonBoolean", prestartissue.NonBoolean);
                
                connection.Open();
                affectedRows = command.ExecuteNonQuery();
            }

            // Returns false when no row has the given ID. In that case nothing is changed and no
            // exception is raised.
            return affectedRows > 0;
        }

        /// <summary>
        /// Only the entity's ID is used. The other fields may differ from the stored row and the
        /// row is still removed.
        /// </summary>
        public static bool Delete(PreStartIssue prestartissue)
        {
            int affectedRows = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string queryStatement = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, queryStatement);
                PreStartIssues.AddParameter(command, "ID", prestartissue.ID);

                connection.Open();
                affectedRows = command.ExecuteNonQuery();
            }

            return affectedRows > 0;
        }

        /// <summary>
        /// Removes every row in the table, with no filter at all.
        /// </summary>
        public static bool DeleteAll()
        {
            int affectedRows = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string queryStatement = "DELETE FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, queryStatement);

                connection.Open();
                affectedRows = command.ExecuteNonQuery();
            }

            // An already empty table gives zero affected rows, so this returns false even though
            // the statement succeeded.
            return affectedRows > 0;
        }

        /// <summary>
        /// Builds an entity from the current reader row by looking up each column by name. Column
        /// order in SELECT * does not matter, but every named column must be present.
        /// </summary>
        private static PreStartIssue ToObject(IDataReader reader)
        {            
            PreStartIssue result = new PreStartIssue();
            // ID is parsed without a DBNull check, so every row must have a non-null ID. The value
            // goes through ToString and int.Parse rather than a direct cast.
            result.ID = int.Parse(reader[_ID].ToString());
            // A NULL column leaves the property at whatever the PreStartIssue constructor set,
            // instead of overwriting it.
            if (reader[_Title] != DBNull.Value) result.Title = reader[_Title].ToString();
            if (reader[_Description] != DBNull.Value) result.Description = reader[_Description].ToString();
            if (reader[_Severity] != DBNull.Value) result.Severity = reader[_Severity].ToString();
            // bool.Parse accepts "True" or "False" in any case, which is what a boolean column
            // value gives through ToString. Text such as "1" would throw FormatException.
            if (reader[_ReportForService] != DBNull.Value) result.ReportForService = bool.Parse(reader[_ReportForService].ToString());
            if (reader[_Active] != DBNull.Value) result.Active = bool.Parse(reader[_Active].ToString());
            // The ID columns are parsed from their text form, so an integer value of 42 becomes
            // "42" and then 42.
            if (reader[_AssetTypeID] != DBNull.Value) result.AssetTypeID = int.Parse(reader[_AssetTypeID].ToString());
            if (reader[_JobTypeID] != DBNull.Value) result.JobTypeID = int.Parse(reader[_JobTypeID].ToString());
            if (reader[_DocID] != DBNull.Value) result.DocID = int.Parse(reader[_DocID].ToString());
            if (reader[_NonBoolean] != DBNull.Value) result.NonBoolean = bool.Parse(reader[_NonBoolean].ToString());
            return result;
        }

        /// <summary>
        /// Returns the same instance unchanged. Every Select method passes its results through
        /// here, so what callers receive is exactly what ToObject built.
        /// </summary>
        private static PreStartIssue LoadObject(PreStartIssue prestartissue)
        {
            return prestartissue;
        }

        /// <summary>
        /// Copies the entities, in reading order, into a new list through LoadObject. An empty
        /// input gives an empty list rather than null.
        /// </summary>
        private static List<PreStartIssue> LoadObjects(List<PreStartIssue> prestartissues)
        {
            List<PreStartIssue> results = new List<PreStartIssue>();
            foreach (PreStartIssue prestartissue in prestartissues)
            {
                results.Add(LoadObject(prestartissue));
            }
            return results;
        }
    }
}
