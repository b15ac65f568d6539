/*
 * Maps rows of the CoalPrep table to CoalPrep entities and back through static methods that each
 * open their own connection from DataConnection, run one SQL statement with its values bound as
 * parameters, and close the connection when the using block ends. Read methods turn each row into
 * an entity with ToObject, then pass the list through LoadObjects, which calls LoadObject per
 * item; SelectById calls LoadObject directly. Filtered reads take their column name from a
 * CoalPrepFields enum member and their operator from CheckOperator. Insert, Update and Delete
 * report success as a positive affected-row count. The private static strings hold the table and
 * column names shared by the SQL text and the reader lookups.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;
using DotNetHelpers.UltimateImageResizer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Stateless apart from the static name strings, so every method can be called in any order;
    /// each call gets its own connection and command.
    /// </summary>
    public class CoalPreps : DataAccessObject
    {

        #region Variables

        /// <summary>
        /// Table name that every statement in this class targets; the column-name fields below must
        /// match its columns, because ToObject reads columns by these names.
        /// </summary>
        private static string _tableName = "CoalPrep";
        /// <summary>
        /// Identity key column; SelectById, Update and Delete filter on it, and Insert leaves it
        /// out of the column list so the database assigns it.
        /// </summary>
        private static string _ID = "ID";
        private static string _PrepDate = "PrepDate";
        private static string _PlantFeed = "PlantFeed";
        private static string _WashedProduct = "WashedProduct";
        private static string _HoursRun = "HoursRun";
        private static string _AshPercentage = "AshPercentage";
        private static string _Shift = "Shift";
        private static string _DailyComment = "DailyComment";
        private static string _SafetyComment = "SafetyComment";

        #endregion


        #region Methods

        /// <summary>
        /// Selects CoalPrep records all
        /// </summary>
        /// <returns>CoalPrep records</returns>
        public static List<CoalPrep> SelectAll()
        {
            // Rows are added in the order the reader returns them; with no ORDER BY, that order is
            // whatever the database chooses.
            List<CoalPrep> coalpreps = new List<CoalPrep>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, sql);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { coalpreps.Add(ToObject(reader)); }
            }
            // LoadObjects runs after the using block has closed the connection, so anything it
            // does cannot use this reader.
            return LoadObjects(coalpreps);
        }

        /// <summary>
        /// Selects a single CoalPrep record from a unique identifier
        /// </summary>
        /// <returns>CoalPrep records</returns>
        public static CoalPrep SelectById(int id)
        {
            // Placeholder result: if no row matches, the loop never replaces it, and the ID check
            // on the return line decides between it and null.
            CoalPrep coalprep = new CoalPrep();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = String.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "ID", id);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                // Should more than one row match, each replaces the previous one, so the last row
                // read is kept.
                while (reader.Read()) { coalprep = ToObject(reader); }
            }
            // A row with an ID that is not positive, or the untouched placeholder, gives null; for
            // example, asking for ID 42 when no such row exists returns null rather than an empty
            // entity.
            return coalprep.ID > 0 ? LoadObject(coalprep) : null;
        }

        /// <summary>
        /// Selects one or more CoalPrep records dependant on the CoalPrepFields Enum
        /// </summary>
        /// <param name="fieldName">NorlaVio.BusinessEntities.Constants.CoalPrepFields Enum</param>
        /// <param name="value">Parameter Value</param>
        /// <returns>CoalPrep records</returns>
        public static List<CoalPrep> SelectBy(NorlaVio.BusinessEntities.Constants.CoalPrepFields fieldName, object value)
        {
            List<CoalPrep> coalpreps = new List<CoalPrep>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The enum member's name becomes the column name, so each CoalPrepFields member
                // used here must be spelled exactly like a column in the table; for example,
                // (Shift, 2) produces "WHERE Shift = @value".
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand command = DataConnection.Command(connection, sql);
                // Only the compared value travels as a parameter; the column name was already
                // written into the SQL text above.
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { coalpreps.Add(ToObject(reader)); }
            }
            return LoadObjects(coalpreps);
        }

        /// <summary>
        /// Selects one or more CoalPrep records dependant on the CoalPrepFields Enum
        /// </summary>
        /// <param name="fieldName">NorlaVio.BusinessEntities.Constants.CoalPrepFields Enum</param>
        /// <param name="operatorType">Operator</param>
        /// <param name="value">Parameter Value</param>
        /// <returns>CoalPrep records</returns>
        public static List<CoalPrep> SelectBy(NorlaVio.BusinessEntities.Constants.CoalPrepFields fieldName, string operatorType, object value)
        {
            List<CoalPrep> coalpreps = new List<CoalPrep>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // operatorType is placed between the column and @value. It must be a SQL
                // comparison operator such as "<", ">=" or "<>". For example, (PlantFeed, ">",
                // 100) produces "WHERE PlantFeed > @value".
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { coalpreps.Add(ToObject(reader)); }
            }
            // Returns an empty list, not null, when no row matches.
            return LoadObjects(coalpreps);
        }

        /// <summary>
        /// Selects one or more CoalPrep records dependant on the CoalPrepFields Enum and sorted by the CoalPrepFields Enum
        /// </summary>
        /// <param name="fieldName">NorlaVio.BusinessEntities.Constants.CoalPrepFields Enum</param>
        /// <param name="value">Parameter Value</param>
        /// <param name="sortField">NorlaVio.BusinessEntities.Constants.CoalPrepFields Enum</param>
        /// <returns>CoalPrep records</returns>
        public static List<CoalPrep> SelectBy(NorlaVio.BusinessEntities.Constants.CoalPrepFields fieldName, object value, NorlaVio.BusinessEntities.Constants.CoalPrepFields sortField)
        {
            List<CoalPrep> coalpreps = new List<CoalPrep>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Adds an ORDER BY with no direction keyword, so rows come back in ascending order
                // of sortField; for example, (Shift, 1, PrepDate) returns first-shift rows,
                // earliest date first.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { coalpreps.Add(ToObject(reader)); }
            }
            return LoadObjects(coalpreps);
        }

        /// <summary>
        /// Selects one or more CoalPrep records dependant on the CoalPrepFields Enum and sorted by the CoalPrepFields Enum
        /// </summary>
        /// <param name="fieldName">NorlaVio.BusinessEntities.Constants.CoalPrepFields Enum</param>
        /// <param name="operatorType">Operator</param>
        /// <param name="value">Parameter Value</param>
        /// <param name="sortField">NorlaVio.BusinessEntities.Constants.CoalPrepFields Enum</param>
        /// <returns>CoalPrep records</returns>
        public static List<CoalPrep> SelectBy(NorlaVio.BusinessEntities.Constants.CoalPrepFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.CoalPrepFields sortField)
        {
            List<CoalPrep> coalpreps = new List<CoalPrep>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // This combines the comparison operator with an ascending sort on sortField. For
                // example, (Shift, "=", 2, PrepDate) returns the second-shift rows, earliest date
                // first.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read()) { coalpreps.Add(ToObject(reader)); }
            }
            return LoadObjects(coalpreps);
        }

        /// <summary>
        /// Inserts a CoalPrep record
        /// </summary>
        /// <param name="coalprep">CoalPrep Object</param>
        /// <returns>Boolean</returns>
        public static bool Insert(ref CoalPrep coalprep)
        {
            // Stays 0 if the statement affects no row, which makes the method return false.
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Eight columns are inserted; ID is omitted, and the trailing SET copies
                // SCOPE_IDENTITY(), the identity value generated by this INSERT in this scope,
                // into the @ID output parameter.
                string sql = "INSERT INTO " + _tableName 
                    + " (" + _PrepDate + ", " + _PlantFeed + ", " + _WashedProduct + ", " + _HoursRun + ", " + _AshPercentage + ", " + _Shift + ", " + _DailyComment + ", " + _SafetyComment + ")" 
                    + " VALUES (@PrepDate, @PlantFeed, @WashedProduct, @HoursRun, @AshPercentage, @Shift, @DailyComment, @SafetyComment) SET @ID = SCOPE_IDENTITY();";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "PrepDate", coalprep.PrepDate);
                AddParameter(command, "PlantFeed", coalprep.PlantFeed);
                AddParameter(command, "WashedProduct", coalprep.WashedProduct);
                AddParameter(command, "HoursRun", coalprep.HoursRun);
                AddParameter(command, "AshPercentage", coalprep.AshPercentage);
                AddParameter(command, "Shift", coalprep.Shift);
                AddParameter(command, "DailyComment", coalprep.DailyComment);
                AddParameter(command, "SafetyComment", coalprep.SafetyComment);
                // Output parameter of type Int32 with no input value; it must be added before the
                // lookup below, which finds it by the name "ID".
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);

                // A reference to the parameter is kept so its Value can be read after execution;
                // the output value is only filled in once ExecuteNonQuery has run.
                IDataParameter outputID = (IDataParameter)command.Parameters["ID"];
                connection.Open();
                result = command.ExecuteNonQuery();
                // Writes the generated key back into the caller's object, which is why the
                // argument is passed by ref; after a successful insert of a new row, coalprep.ID
                // holds the new key.
                coalprep.ID = (int)outputID.Value;
            }
            // True when at least one row was inserted, false when the count is 0.
            return result > 0 ? true : false;
        }

        /// <summary>
        /// Updates a CoalPrep record
        /// </summary>
        /// <param name="coalprep">CoalPrep Object</param>
        /// <returns>Boolean</returns>
        public static bool Update(CoalPrep coalprep)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Every one of the eight data columns is overwritten from the object, so a caller
                // must load the full record first or unchanged columns will be replaced with
                // whatever the object holds.
                string sql = "UPDATE " + _tableName + " SET " 
                    + _PrepDate + "=@PrepDate" + ", " 
                    + _PlantFeed + "=@PlantFeed" + ", " 
                    + _WashedProduct + "=@WashedProduct" + ", " 
                    + _HoursRun + "=@HoursRun" + ", " 
                    + _AshPercentage + "=@AshPercentage" + ", " 
                    + _Shift + "=@Shift" + ", " 
                    + _DailyComment + "=@DailyComment" + ", " 
                    + _SafetyComment + "=@SafetyComment" 
                    + " WHERE " 
                    + _ID + "=@ID";
                IDbCommand command = DataConnection.Command(connection, sql);
                // ID selects the row; it is the only value that is not written.
                AddParameter(command, "ID", coalprep.ID);
                AddParameter(command, "PrepDate", coalprep.PrepDate);
                AddParameter(command, "PlantFeed", coalprep.PlantFeed);
                AddParameter(command, "WashedProduct", coalprep.WashedProduct);
                AddParameter(command, "HoursRun", coalprep.HoursRun);
                AddParameter(command, "AshPercentage", coalprep.AshPercentage);
                AddParameter(command, "Shift", coalprep.Shift);
                AddParameter(command, "DailyComment", coalprep.DailyComment);
                AddParameter(command, "SafetyComment", coalprep.SafetyComment);

                connection.Open();
                result = command.ExecuteNonQuery();
            }
            // False when no row has that ID, since the update then affects 0 rows.
            return result > 0 ? true : false;
        }

        /// <summary>
        /// Deletes a CoalPrep record
        /// </summary>
        /// <param name="coalprep">CoalPrep Object</param>
        /// <returns>Boolean</returns>
        public static bool Delete(CoalPrep coalprep)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Deletes by key only; the other properties of the passed object are ignored.
                string sql = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "ID", coalprep.ID);
                connection.Open();
                result = command.ExecuteNonQuery();
            }
            // False when no row had that ID, so deleting the same record twice returns true and
            // then false.
            return result > 0 ? true : false;
        }

        #endregion


        #region Helper Methods

        /// <summary>
        /// Map the CoalPrep Data Reader to a CoalPrep collection
        /// </summary>
        /// <param name="reader">CoalPrep Data Reader</param>
        /// <returns>CoalPrep object</returns>
        private static CoalPrep ToObject(IDataReader reader)
        {
            // Properties whose column is DBNull are never assigned, so they keep the values the
            // CoalPrep constructor gives them.
            CoalPrep coalprep = new CoalPrep();

            // ID is read without a DBNull check, unlike the other columns, so the reader must
            // always supply a value for it.
            coalprep.ID = int.Parse(reader[_ID].ToString());
            // Each non-null value goes through ToString and then Parse for the target type; for
            // example, a stored decimal 12.5 becomes the text "12.5" and is parsed back to 12.5m.
            if (reader[_PrepDate] != DBNull.Value) { coalprep.PrepDate = DateTime.Parse(reader[_PrepDate].ToString()); }
            if (reader[_PlantFeed] != DBNull.Value) { coalprep.PlantFeed = decimal.Parse(reader[_PlantFeed].ToString()); }
            if (reader[_WashedProduct] != DBNull.Value) { coalprep.WashedProduct = decimal.Parse(reader[_WashedProduct].ToString()); }
            if (reader[_HoursRun] != DBNull.Value) { coalprep.HoursRun = decimal.Parse(reader[_HoursRun].ToString()); }
            if (reader[_AshPercentage] != DBNull.Value) { coalprep.AshPercentage = decimal.Parse(reader[_AshPercentage].ToString()); }
            if (reader[_Shift] != DBNull.Value) { coalprep.Shift = int.Parse(reader[_Shift].ToString()); }
            // Comment columns are copied as text with no parsing.
            if (reader[_DailyComment] != DBNull.Value) { coalprep.DailyComment = reader[_DailyComment].ToString(); }
            if (reader[_SafetyComment] != DBNull.Value) { coalprep.SafetyComment = reader[_SafetyComment].ToString(); }

            return coalprep;
        }

        /// <summary>
        /// Load CoalPrep object 
        /// </summary>
        /// <param name="coalprep">CoalPrep Object</param>
        /// <returns>CoalPrep record</returns>
        private static CoalPrep LoadObject(CoalPrep coalprep)
        {
            // Returns the same instance unchanged; it is the single place where per-record loading
            // happens, so any later step added here reaches every read method.
            return coalprep;
        }

        /// <summary>
        /// Load CoalPrep collection object 
        /// </summary>
        /// <param name="coalpreps">CoalPrep collection Objects</param>
        /// <returns>List of CoalPrep records</returns>
        private static List<CoalPrep> LoadObjects(List<CoalPrep> coalpreps)
        {
            // Builds a new list holding one LoadObject result per input item, in the same order;
            // an empty input gives an empty list.
            List<CoalPrep> coalpreptemps = new List<CoalPrep>();
            foreach (CoalPrep coalprep in coalpreps)
            {
                coalpreptemps.Add(LoadObject(coalprep));
            }
            return coalpreptemps;
        }

        /// <summary>
        /// Returns the operator when it is one of the supported SQL comparison operators
        /// </summary>
        /// <param name="operatorType">Operator</param>
        /// <returns>Operator text</returns>
        private static string CheckOperator(string operatorType)
        {
            // Null becomes an empty string, which then fails the check below; surrounding spaces
            // are removed and letters upper-cased, so " like " becomes "LIKE".
            string op = (operatorType ?? string.Empty).Trim().ToUpperInvariant();
            // Only these nine forms are accepted, and the multi-word form must have exactly one
            // space: "NOT  LIKE" with two spaces is rejected.
            string[] allowed = { "=", "<>", "!=", "<", ">", "<=", ">=", "LIKE", "NOT LIKE" };
            // Throws before any connection opens, so an unsupported operator such as "IN" never
            // reaches the database.
            if (!allowed.Contains(op)) { throw new ArgumentException("Unsupported comparison operator.", "operatorType"); }
            // Returns the normalised form, not the caller's original text; for example, "<= " is
            // returned as "<=".
            return op;
        }

        #endregion

    }
}
