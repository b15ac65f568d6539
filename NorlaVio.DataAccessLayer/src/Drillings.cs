/*
 * Maps rows of the Drilling table to Drilling entities and back through static methods. Each
 * method opens its own connection from DataConnection, runs one SQL statement and lets the using
 * block close the connection. Read paths bind the filter value as a parameter, turn each row into
 * an entity with ToObject and pass the results through LoadObjects or LoadObject. Write paths bind
 * every entity property to a named parameter and report success when at least one row changed.
 * Column names live in static fields used both in the SQL text and as reader keys, while parameter
 * names are separate string literals.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// All members are static, so the class keeps no per-instance state. AddParameter is called
    /// unqualified and comes from the base DataAccessObject.
    /// </summary>
    public class Drillings : NorlaVio.DataAccessLayer.DataAccessObject
    {
        /// <summary>
        /// The table name and the column names below are spliced into SQL text and also used to
        /// index the data reader. Each must match a database column exactly, because ToObject reads
        /// every one of them by name and a lookup on a missing column fails.
        /// </summary>
        private static string _tableName = "Drilling";
        private static string _ID = "ID";
        private static string _DrillDate = "DrillDate";
        private static string _Shift = "Shift";
        private static string _DocketNumber = "DocketNumber";
        private static string _Operator = "Operator";
        private static string _Pattern = "Pattern";
        private static string _DrillNumber = "DrillNumber";
        private static string _DrillMetres = "DrillMetres";
        private static string _DrillHours = "DrillHours";
        private static string _StandByHours = "StandByHours";
        private static string _TrammingHours = "TrammingHours";
        private static string _BreakdownHours = "BreakdownHours";
        private static string _MineDelayHours = "MineDelayHours";
        private static string _MaintHours = "MaintHours";
        private static string _MiscHours = "MiscHours";
        private static string _DefectNotes = "DefectNotes";
        private static string _Comments = "Comments";
#region Select Methods
        /// <summary>
        /// Applies no filter and no ORDER BY, so the list comes back in whatever order the database
        /// returns. An empty table gives an empty list, not null.
        /// </summary>
        public static List<Drilling> SelectAll()
        {
            var drillings = new List<Drilling>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                var sql = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, sql);
                conn.Open();
                // Rows are drained inside the using block because they can only be read while the
                // connection is still open.
                var reader = cmd.ExecuteReader();
                while(reader.Read())
                {
                   drillings.Add(ToObject(reader));
                }
            }
            return LoadObjects(drillings);
        }

        /// <summary>
        /// The key is bound as a parameter. If several rows matched, the loop would keep the last
        /// one read.
        /// </summary>
        public static Drilling SelectById(int id)
        {
            var drilling = new Drilling();
            using (IDbConnection conn = DataConnection.Connection())
            {
                var sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", id);
                conn.Open();
                var reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    drilling = ToObject(reader);
                }
            }
            // Only a positive ID counts as found. When no row is read, the object constructed
            // above decides the outcome, and a row whose ID is zero or below also comes back as
            // null.
            if (drilling.ID > 0)
            {
                return LoadObject(drilling);
            }
            return null;
        }

        public static List<Drilling> SelectBy(Constants.DrillingFields fieldName, object value)
        {
            var drillings = new List<Drilling>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                var sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);               
                conn.Open();
                var reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                   drillings.Add(ToObject(reader));
                }
            }
            return LoadObjects(drillings);
        }
        public static List<Drilling> SelectBy(Constants.DrillingFields fieldName, string operatorType, object value)
        {
            var drillings = new List<Drilling>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                var sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);              
                conn.Open();
                var reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                   drillings.Add(ToObject(reader));
                }
            }
            return LoadObjects(drillings);
        }
        /// <summary>
        /// Both conditions must hold because they are joined by AND. Passing the same enum member
        /// twice gives two tests on one column, each with its own parameter.
        /// </summary>
        public static List<Drilling> SelectBy(Constants.DrillingFields fieldName1, object value1, Constants.DrillingFields fieldName2, object value2)
        {
            var drillings = new List<Drilling>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                var sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1.ToString() + " = @value1 AND " + fieldName2.ToString() + " = @value2";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);                       
                conn.Open();
                var reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                   drillings.Add(ToObject(reader));
                }
            }
            return LoadObjects(drillings);
        }
        /// <summary>
        /// The sort column also comes from the enum, so ORDER BY never takes free text. No
        /// direction is given, so SQL's default ascending order applies.
        /// </summary>
        public static List<Drilling> SelectBy(Constants.DrillingFields fieldName, object value, Constants.DrillingFields sortField)
        {
            var drillings = new List<Drilling>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                var sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);               
                conn.Open();
                var reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                   drillings.Add(ToObject(reader));
                }
            }
            return LoadObjects(drillings);
        }
        /// <summary>
        /// Combines the checked operator of the three-argument overload with the enum-based ORDER
        /// BY. Validation still happens before the connection is opened.
        /// </summary>
        public static List<Drilling> SelectBy(Constants.DrillingFields fieldName, string operatorType, object value, Constants.DrillingFields sortField)
        {
            var drillings = new List<Drilling>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                var sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);                      
                conn.Open();
                var reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                   drillings.Add(ToObject(reader));
                }
            }
            return LoadObjects(drillings);
        }
#endregion
#region [ CRUD Operations ]
        /// <summary>
        /// Writes the database-generated key back into the entity's ID, so the caller's object
        /// carries the new key once the call returns.
        /// </summary>
        public static bool Insert(ref Drilling drilling)
        {
            var rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // The column list omits ID so the database assigns it. The trailing SET @ID =
                // SCOPE_IDENTITY() copies the identity created by this INSERT into the output
                // parameter within the same command.
                var sql = "INSERT INTO " + _tableName + " (" + _DrillDate + ", " + _Shift + ", " + _DocketNumber + ", " + _Operator + ", " + _Pattern + ", " + _DrillNumber + ", " + _DrillMetres + ", " + _DrillHours + ", " + _StandByHours + ", " + _TrammingHours + ", " + _BreakdownHours + ", " + _MineDelayHours + ", " + _MaintHours + ", " + _MiscHours + ", " + _DefectNotes + ", " + _Comments + ") VALUES (@DrillDate, @Shift, @DocketNumber, @Operator, @Pattern, @DrillNumber, @DrillMetres, @DrillHours, @StandByHours, @TrammingHours, @BreakdownHours, @MineDelayHours, @MaintHours, @MiscHours, @DefectNotes, @Comments) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "DrillDate", drilling.DrillDate);
                AddParameter(cmd, "Shift", drilling.Shift);
                AddParameter(cmd, "DocketNumber", drilling.DocketNumber);
                AddParameter(cmd, "Operator", drilling.Operator);
                AddParameter(cmd, "Pattern", drilling.Pattern);
                AddParameter(cmd, "DrillNumber", drilling.DrillNumber);
                AddParameter(cmd, "DrillMetres", drilling.DrillMetres);
                AddParameter(cmd, "DrillHours", drilling.DrillHours);
                AddParameter(cmd, "StandByHours", drilling.StandByHours);
                AddParameter(cmd, "TrammingHours", drilling.TrammingHours);
                AddParameter(cmd, "BreakdownHours", drilling.BreakdownHours);
                AddParameter(cmd, "MineDelayHours", drilling.MineDelayHours);
                AddParameter(cmd, "MaintHours", drilling.MaintHours);
                AddParameter(cmd, "MiscHours", drilling.MiscHours);
                AddParameter(cmd, "DefectNotes", drilling.DefectNotes);
                AddParameter(cmd, "Comments", drilling.Comments);
                // Handle the return parameter
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                // Fetched by the same name given to AddParameter so its value can be read after
                // execution.
                var output = (IDataParameter)cmd.Parameters["ID"];                

                conn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
				// An output parameter is only filled once ExecuteNonQuery has run, so this read
				// must come after it. The cast expects the Int32 type declared for the parameter.
				drilling.ID = (int)output.Value;                
            }
            return rowsAffected > 0;
        }
        /// <summary>
        /// Writes every column except ID from the entity's current values, so a property left at
        /// its default is stored as that default. Returns false when no row has that ID.
        /// </summary>
        public static bool Update(Drilling drilling)
        {
            var rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                var sql = "UPDATE " + _tableName + " SET " + _DrillDate + "=@DrillDate, " + _Shift + "=@Shift, " + _DocketNumber + "=@DocketNumber, " + _Operator + "=@Operator, " + _Pattern + "=@Pattern, " + _DrillNumber + "=@DrillNumber, " + _DrillMetres + "=@DrillMetres, " + _DrillHours + "=@DrillHours, " + _StandByHours + "=@StandByHours, " + _TrammingHours + "=@TrammingHours, " + _BreakdownHours + "=@BreakdownHours, " + _MineDelayHours + "=@MineDelayHours, " + _MaintHours + "=@MaintHours, " + _MiscHours + "=@MiscHours, " + _DefectNotes + "=@DefectNotes, " + _Comments + "=@Comments WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", drilling.ID);
                AddParameter(cmd, "DrillDate", drilling.DrillDate);
                AddParameter(cmd, "Shift", drilling.Shift);
                AddParameter(cmd, "DocketNumber", drilling.DocketNumber);
                AddParameter(cmd, "Operator", drilling.Operator);
                AddParameter(cmd, "Pattern", drilling.Pattern);
                AddParameter(cmd, "DrillNumber", drilling.DrillNumber);
                AddParameter(cmd, "DrillMetres", drilling.DrillMetres);
                AddParameter(cmd, "DrillHours", drilling.DrillHours);
                AddParameter(cmd, "StandByHours", drilling.StandByHours);
                AddParameter(cmd, "TrammingHours", drilling.TrammingHours);
                AddParameter(cmd, "BreakdownHours", drilling.BreakdownHours);
                AddParameter(cmd, "MineDelayHours", drilling.MineDelayHours);
                AddParameter(cmd, "MaintHours", drilling.MaintHours);
                AddParameter(cmd, "MiscHours", drilling.MiscHours);
                AddParameter(cmd, "DefectNotes", drilling.DefectNotes);
                AddParameter(cmd, "Comments", drilling.Comments);                
                conn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }
            return rowsAffected > 0;
        }
        /// <summary>
        /// Only the entity's ID is used and every other property is ignored. Returns false when no
        /// row with that ID exists.
        /// </summary>
        public static bool Delete(Drilling drilling)
        {
            var rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                var sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", drilling.ID);
                conn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }
            return rowsAffected > 0;
        }
        #endregion
#region [ Helper Methods ]
        /// <summary>
        /// Builds one entity from the reader's current row. Every column except ID is copied only
        /// when it is not DBNull, otherwise the entity keeps its own default. Values go through
        /// ToString before parsing, so DateTime.Parse and decimal.Parse follow the current culture;
        /// for example, DrillMetres 12.50 becomes "12.50" and then 12.50m where '.' is the decimal
        /// separator.
        /// </summary>
        private static Drilling ToObject(IDataReader reader)
        {
            var drilling = new Drilling();
            drilling.ID = int.Parse(reader[_ID].ToString());
                       
            if (reader[_DrillDate] != DBNull.Value)
                drilling.DrillDate = DateTime.Parse(reader[_DrillDate].ToString());
            if (reader[_Shift] != DBNull.Value)
                drilling.Shift = int.Parse(reader[_Shift].ToString());
            if (reader[_DocketNumber] != DBNull.Value)
                drilling.DocketNumber = reader[_DocketNumber].ToString();
            if (reader[_Operator] != DBNull.Value)
                drilling.Operator = int.Parse(reader[_Operator].ToString());
            if (reader[_Pattern] != DBNull.Value)
                drilling.Pattern = int.Parse(reader[_Pattern].ToString());
            if (reader[_DrillNumber] != DBNull.Value)
                drilling.DrillNumber = int.Parse(reader[_DrillNumber].ToString());
            if (reader[_DrillMetres] != DBNull.Value)
                drilling.DrillMetres = decimal.Parse(reader[_DrillMetres].ToString());
            if (reader[_DrillHours] != DBNull.Value)
                drilling.DrillHours = decimal.Parse(reader[_DrillHours].ToString());
            if (reader[_StandByHours] != DBNull.Value)
                drilling.StandByHours = decimal.Parse(reader[_StandByHours].ToString());
            if (reader[_TrammingHours] != DBNull.Value)
                drilling.TrammingHours = decimal.Parse(reader[_TrammingHours].ToString());
            if (reader[_BreakdownHours] != DBNull.Value)
                drilling.BreakdownHours = decimal.Parse(reader[_BreakdownHours].ToString());
            if (reader[_MineDelayHours] != DBNull.Value)
                drilling.MineDelayHours = decimal.Parse(reader[_MineDelayHours].ToString());
            if (reader[_MaintHours] != DBNull.Value)
                drilling.MaintHours = decimal.Parse(reader[_MaintHours].ToString());
            if (reader[_MiscHours] != DBNull.Value)
                drilling.MiscHours = decimal.Parse(reader[_MiscHours].ToString());
            if (reader[_DefectNotes] != DBNull.Value)
                drilling.DefectNotes = reader[_DefectNotes].ToString();
            if (reader[_Comments] != DBNull.Value)
                drilling.Comments = reader[_Comments].ToString();
            
            return drilling;   
        }
        /// <summary>
        /// Returns the entity unchanged. Every select passes each of its results through here, so
        /// per-entity loading added in this method reaches all of them.
        /// </summary>
        private static Drilling LoadObject(Drilling drilling)
        {
            return drilling;
        }
        /// <summary>
        /// Copies the entities into a new list, keeping their order and the same object references,
        /// after passing each one through LoadObject.
        /// </summary>
        private static List<Drilling> LoadObjects(List<Drilling> drillings)
        {
            var objects = new List<Drilling>();
            foreach (Drilling drilling in drillings)
            {
                objects.Add(LoadObject(drilling));
            }
            return objects;
        }
        /// <summary>
        /// Trims and upper-cases the input before checking it against the list, so " not like "
        /// becomes NOT LIKE and is accepted. Null becomes an empty string and is rejected. The
        /// normalised form is what goes into the SQL, and both &lt;&gt; and != are accepted.
        /// </summary>
        private static string CheckOperator(string operatorType)
        {
            var allowed = new[] { "=", "<>", "!=", "<", ">", "<=", ">=", "LIKE", "NOT LIKE" };
            var op = (operatorType ?? string.Empty).Trim().ToUpperInvariant();
            if (Array.IndexOf(allowed, op) < 0)
                throw new ArgumentException("Unsupported comparison operator.", "operatorType");
            return op;
        }
        #endregion
    }
}
