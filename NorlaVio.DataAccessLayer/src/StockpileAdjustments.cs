/*
 * Reads and writes rows of the StockpileAdjustments table as Entities.StockpileAdjustment objects,
 * each holding an int StockpileParent, an int Tonnes, a DateAdjusted date and an AdjustmentReason
 * text. Every public method opens its own connection in a using block, builds SQL from the static
 * column-name fields and binds values as parameters. Rows become entities through ToObject and are
 * returned through LoadObject or LoadObjects. Filters take a StockpileAdjustmentFields value as
 * the column and an optional operator, and ComparisonOperator checks the operator before it is
 * placed in the SQL.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using Entities = NorlaVio.BusinessEntities;
using Components = NorlaVio.DataAccessLayer;
using System.Collections.Generic;

namespace NorlaVio.DataAccessLayer
{
    public class StockpileAdjustments : DataAccessObject
    {
        /// <summary>
        /// Column names used both in SQL and as reader keys in ToObject. These must match the
        /// table, because SELECT * results are looked up by these strings.
        /// </summary>
        private static string _tableName = "StockpileAdjustments";
        private static string _ID = "ID";
        private static string _StockpileParent = "StockpileParent";
        private static string _Tonnes = "Tonnes";
        private static string _DateAdjusted = "DateAdjusted";
        private static string _AdjustmentReason = "AdjustmentReason";

        #region Methods
        /// <summary>
        /// Unfiltered, unordered read of the whole table. No rows gives an empty list.
        /// </summary>
        public static List<Entities.StockpileAdjustment> SelectAll()
        {
		    List<Entities.StockpileAdjustment> list = new List<Entities.StockpileAdjustment>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;

                IDbCommand cmd = DataConnection.Command(conn, sql);
                conn.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    list.Add(ToObject(reader));
                }
            }
            return LoadObjects(list); 
        }
        /// <summary>
        /// The last row read replaces the entity, and the ID filter normally yields at most one. A
        /// non-positive ID gives null, and with no matching row the result depends on the ID a
        /// fresh entity starts with.
        /// </summary>
        public static Entities.StockpileAdjustment SelectById(Int32 id)
        {
            Entities.StockpileAdjustment stockpileadjustment = new Entities.StockpileAdjustment();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", id);

                conn.Open();

                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    stockpileadjustment = ToObject(reader);
                }
            }
            if (stockpileadjustment.ID > 0)
                return LoadObject(stockpileadjustment);
            else
                return null;
        }
        public static List<Entities.StockpileAdjustment> SelectBy(Constants.StockpileAdjustmentFields fieldName, object value) 
        {
		    List<Entities.StockpileAdjustment> list = new List<Entities.StockpileAdjustment>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql;
                IDbCommand cmd;
                IDataReader reader;

                sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
                cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();
                reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    list.Add(ToObject(reader));
                }
            }
            return LoadObjects(list);
        }
        /// <summary>
        /// The operator goes through ComparisonOperator, so only the listed comparisons reach the
        /// SQL. An operator such as "like" turns into "LIKE", and the pattern then comes from
        /// value.
        /// </summary>
        public static List<Entities.StockpileAdjustment> SelectBy(Constants.StockpileAdjustmentFields fieldName, string operatorType, object value) 
        {
		    List<Entities.StockpileAdjustment> list = new List<Entities.StockpileAdjustment>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql;
                IDbCommand cmd;
                IDataReader reader;

                sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + ComparisonOperator(operatorType) + " @value";
                cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();
                reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    list.Add(ToObject(reader));
                }
            }
            return LoadObjects(list);
		}
        /// <summary>
        /// Sorts on sortField. SQL defaults to ascending, so this overload has no way to ask for
        /// descending order.
        /// </summary>
        public static List<Entities.StockpileAdjustment> SelectBy(Constants.StockpileAdjustmentFields fieldName, object value, Constants.StockpileAdjustmentFields sortField)
        {
		    List<Entities.StockpileAdjustment> list = new List<Entities.StockpileAdjustment>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql;
                IDbCommand cmd;
                IDataReader reader;

                sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;
                cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();
                reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    list.Add(ToObject(reader));
                }
            }
            return LoadObjects(list);
		}
        /// <summary>
        /// Checked operator plus ORDER BY. A member named DateAdjusted with operatorType "&gt;="
        /// and sortField DateAdjusted would list adjustments from a given date onward in date
        /// order.
        /// </summary>
        public static List<Entities.StockpileAdjustment> SelectBy(Constants.StockpileAdjustmentFields fieldName, string operatorType, object value, Constants.StockpileAdjustmentFields sortField)
        {
		    List<Entities.StockpileAdjustment> list = new List<Entities.StockpileAdjustment>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql;
                IDbCommand cmd;
                IDataReader reader;

                sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + ComparisonOperator(operatorType) + " @value ORDER BY " + sortField;
                cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "@value", value);
                conn.Open();
                reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    list.Add(ToObject(reader));
                }
            }
            return LoadObjects(list);
		}
        public static bool Insert(ref Entities.StockpileAdjustment stockpileadjustment)
        {
            int count = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = string.Format("INSERT INTO {0} ({1}, {2}, {3}, {4}) VALUES (@StockpileParent, @Tonnes, @DateAdjusted, @AdjustmentReason) SET @ID = SCOPE_IDENTITY();",
                    _tableName,
                    _StockpileParent, 
                    _Tonnes, 
                    _DateAdjusted, 
                    _AdjustmentReason);


                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "StockpileParent", stockpileadjustment.StockpileParent);
                AddParameter(cmd, "Tonnes", stockpileadjustment.Tonnes);
                AddParameter(cmd, "DateAdjusted", stockpileadjustment.DateAdjusted);
                AddParameter(cmd, "AdjustmentReason", stockpileadjustment.AdjustmentReason);
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);

                //Get the value of the SCOPE_IDENTIY();
                IDataParameter IDParm = (IDataParameter)cmd.Parameters["ID"];
                // The output parameter holds the identity only once ExecuteNonQuery has returned.
                // The unboxing cast to int then writes it onto the entity, and ref lets the
                // caller's variable see it.
                conn.Open();
                count = cmd.ExecuteNonQuery();
                stockpileadjustment.ID = (int)IDParm.Value;
            }
            return count > 0;
        }
        /// <summary>
        /// Writes all four value columns from the entity, so a partly filled entity overwrites
        /// stored values with whatever its properties hold. The result is false when no row has the
        /// entity's ID.
        /// </summary>
        public static bool Update(Entities.StockpileAdjustment stockpileadjustment)
        {
            int count = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = string.Format("UPDATE {0} SET {1}=@StockpileParent, {2}=@Tonnes, {3}=@DateAdjusted, {4}=@AdjustmentReason WHERE {5}=@ID",
                    _tableName,
                    _StockpileParent,
                    _Tonnes,
                    _DateAdjusted,
                    _AdjustmentReason, 
                    _ID);

                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", stockpileadjustment.ID);
                AddParameter(cmd, "StockpileParent", stockpileadjustment.StockpileParent);
                AddParameter(cmd, "Tonnes", stockpileadjustment.Tonnes);
                AddParameter(cmd, "DateAdjusted", stockpileadjustment.DateAdjusted);
                AddParameter(cmd, "AdjustmentReason", stockpileadjustment.AdjustmentReason);

                conn.Open();
                count = cmd.ExecuteNonQuery();
            }
            return count > 0;
        }
        /// <summary>
        /// Deletes by ID alone. The result is true only if a row with that ID existed.
        /// </summary>
        public static bool Delete(Entities.StockpileAdjustment stockpileadjustment)
        {
            int count = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID",
                    _tableName,
                    _ID);

                IDbCommand cmd = DataConnection.Command(conn, sql);
                AddParameter(cmd, "ID", stockpileadjustment.ID);

                conn.Open();
                count = cmd.ExecuteNonQuery();
            }
            return count > 0;
        }
        #endregion Methods

        #region Converters 
        /// <summary>
        /// The operator is normalised before it is checked: whitespace is collapsed and the text
        /// upper-cased, so "  &lt;=  " becomes "&lt;=" and "Not Like" becomes "NOT LIKE". Null or
        /// any value outside the list throws ArgumentException.
        /// </summary>
        private static string ComparisonOperator(string operatorType)
        {
            string op = operatorType == null ? string.Empty
                : string.Join(" ", operatorType.Split((char[])null, StringSplitOptions.RemoveEmptyEntries)).ToUpperInvariant();
            switch (op)
            {
                case "=": case "<>": case "!=": case "<": case ">": case "<=": case ">=":
                case "!<": case "!>": case "LIKE": case "NOT LIKE":
                    return op;
            }
            throw new ArgumentException("Unsupported comparison operator.", "operatorType");
        }
        /// <summary>
        /// ID is parsed with no DBNull check, so a NULL ID throws FormatException. The other four
        /// columns are checked, and a NULL leaves that property at its default. Tonnes and
        /// DateAdjusted are parsed from the value's text using the current culture. If the stored
        /// Tonnes text is not a whole number, such as "12.5", int.Parse throws FormatException.
        /// </summary>
        private static Entities.StockpileAdjustment ToObject(IDataReader reader)
        {
		    Entities.StockpileAdjustment stockpileadjustment = new Entities.StockpileAdjustment();
            stockpileadjustment.ID = int.Parse(reader[_ID].ToString());
            if(reader[_StockpileParent] != System.DBNull.Value)
                stockpileadjustment.StockpileParent = int.Parse(reader[_StockpileParent].ToString());
            if(reader[_Tonnes] != System.DBNull.Value)
                stockpileadjustment.Tonnes = int.Parse(reader[_Tonnes].ToString());
            if(reader[_DateAdjusted] != System.DBNull.Value)
                stockpileadjustment.DateAdjusted = DateTime.Parse(reader[_DateAdjusted].ToString());
            if(reader[_AdjustmentReason] != System.DBNull.Value)
                stockpileadjustment.AdjustmentReason = reader[_AdjustmentReason].ToString();
            return stockpileadjustment;
        }

        /// <summary>
        /// Returns the entity as given. Both single and list reads pass through here.
        /// </summary>
        private static Entities.StockpileAdjustment LoadObject(Entities.StockpileAdjustment stockpileadjustment)
        {
            return stockpileadjustment;
		}
        /// <summary>
        /// Copies the items into a new list in the same order, each passed through LoadObject.
        /// </summary>
        private static List<Entities.StockpileAdjustment> LoadObjects(List<Entities.StockpileAdjustment> stockpileadjustments)
        {
		    List<Entities.StockpileAdjustment> list = new List<Entities.StockpileAdjustment>();
            foreach (Entities.StockpileAdjustment stockpileadjustment in stockpileadjustments)
            {
                list.Add(LoadObject(stockpileadjustment));
            }
            return list;
        }
        #endregion Converters 
    }
}
