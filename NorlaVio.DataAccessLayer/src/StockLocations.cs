/*
 * Maps rows of the StockLocation table to StockLocation objects and back; each row links a stock
 * item ID and a location ID with a decimal quantity. Every public method opens its own connection
 * from DataConnection and builds SQL from the private column-name fields, enum field names and
 * operator strings. It binds values through AddParameter and runs the command inside a using
 * block. Reads pass each row through ToObject, then through LoadObject or LoadObjects, before
 * returning. Writes report success as an affected-row count above zero, and no state is kept
 * between calls besides the table and column names.
 */
namespace NorlaVio.DataAccessLayer {
    using System;
    using System.Collections.Generic;
    using NorlaVio.BusinessEntities;
    using System.Data;

    public class StockLocations : DataAccessObject {

        /// <summary>
        /// Table and column names shared by every query here and by ToObject's reader lookups, so
        /// each must match the database schema exactly; changing one changes it in all SQL and in
        /// row mapping at once.
        /// </summary>
        private static string _tableName = "StockLocation";
        private static string _ID = "ID";
        private static string _StockItemID = "StockItemID";
        private static string _LocationID = "LocationID";
        private static string _Qty = "Qty";

        /// <summary>
        /// Reads every row with no filter and no ORDER BY, so list order is whatever the database
        /// returns; an empty table yields an empty list rather than null.
        /// </summary>
        public static List<StockLocation> SelectAll() {
            List<StockLocation> stocklocations = new List<StockLocation>();
            using (IDbConnection cn = DataConnection.Connection()) {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(cn, sql);
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();

                // All rows are turned into objects before the using block disposes the connection,
                // so the returned list does not depend on the reader staying open.
                while (reader.Read()) {
                    stocklocations.Add(ToObject(reader));

                }
            }
            return LoadObjects(stocklocations);
        }

        /// <summary>
        /// Looks up one row by ID and returns it or null. The loop overwrites on each row read, so
        /// only the last row read is kept; if no row is read, the object constructed above is what
        /// gets tested.
        /// </summary>
        public static StockLocation SelectById(int id) {
            StockLocation stocklocation = new StockLocation();
            using (IDbConnection cn = DataConnection.Connection()) {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "ID", id);
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read()) {
                    stocklocation = ToObject(reader);
                }
            }
            // Null comes back whenever the held object's ID is not positive, so a lookup that read
            // no row gives null as long as a new StockLocation starts with an ID of zero or less.
            return (stocklocation.ID > 0) ? LoadObject(stocklocation) : null;
        }
        public static List<StockLocation> SelectBy(NorlaVio.BusinessEntities.Constants.StockLocationFields fieldName, object value) {
            List<StockLocation> stocklocations = new List<StockLocation>();
            using (IDbConnection cn = DataConnection.Connection()) {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";

                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "@value", value);
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read()) {
                    stocklocations.Add(ToObject(reader));
                }
            }
            return LoadObjects(stocklocations);
        }
        public static List<StockLocation> SelectBy(NorlaVio.BusinessEntities.Constants.StockLocationFields fieldName, string operatorType, object value) {
            List<StockLocation> stocklocations = new List<StockLocation>();
            using (IDbConnection cn = DataConnection.Connection()) {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";

                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "@value", value);
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read()) {
                    stocklocations.Add(ToObject(reader));
                }
            }
            return LoadObjects(stocklocations);
        }
        public static List<StockLocation> SelectBy(NorlaVio.BusinessEntities.Constants.StockLocationFields fieldName1, string operatorType1, object value1, NorlaVio.BusinessEntities.Constants.StockLocationFields fieldName2, string operatorType2, object value2) {
            List<StockLocation> stocklocations = new List<StockLocation>();
            using (IDbConnection cn = DataConnection.Connection()) {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";

                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read()) {
                    stocklocations.Add(ToObject(reader));
                }
            }
            return LoadObjects(stocklocations);
        }
        public static List<StockLocation> SelectBy(NorlaVio.BusinessEntities.Constants.StockLocationFields fieldName1, string operatorType1, object value1, string joinOperand, NorlaVio.BusinessEntities.Constants.StockLocationFields fieldName2, string operatorType2, object value2) {
            List<StockLocation> stocklocations = new List<StockLocation>();
            using (IDbConnection cn = DataConnection.Connection()) {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand + " " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";

                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read()) {
                    stocklocations.Add(ToObject(reader));
                }
            }
            return LoadObjects(stocklocations);
        }
        /// <summary>
        /// Three conditions joined left to right by joinOperand1 and joinOperand2 with no
        /// parentheses, so SQL precedence decides grouping: with OR then AND, A OR B AND C is
        /// evaluated as A OR (B AND C).
        /// </summary>
        public static List<StockLocation> SelectBy(NorlaVio.BusinessEntities.Constants.StockLocationFields fieldName1, string operatorType1, object value1, string joinOperand1, NorlaVio.BusinessEntities.Constants.StockLocationFields fieldName2, string operatorType2, object value2, string joinOperand2, NorlaVio.BusinessEntities.Constants.StockLocationFields fieldName3, string operatorType3, object value3) {
            List<StockLocation> stocklocations = new List<StockLocation>();
            using (IDbConnection cn = DataConnection.Connection()) {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1  " + joinOperand1 + " " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2   " + joinOperand2 + " " + fieldName3 + " " + CheckOperator(operatorType3) + " @value3";

                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                AddParameter(cmd, "@value3", value3);
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read()) {
                    stocklocations.Add(ToObject(reader));
                }
            }
            return LoadObjects(stocklocations);
        }
        /// <summary>
        /// Equality filter sorted by the sortField member's name; no direction is appended, so
        /// SQL's default ascending order applies.
        /// </summary>
        public static List<StockLocation> SelectBy(NorlaVio.BusinessEntities.Constants.StockLocationFields fieldName, object value, NorlaVio.BusinessEntities.Constants.StockLocationFields sortField) {
            List<StockLocation> stocklocations = new List<StockLocation>();
            using (IDbConnection cn = DataConnection.Connection()) {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " +
                sortField;

                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "@value", value);
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read()) {
                    stocklocations.Add(ToObject(reader));
                }
            }
            return LoadObjects(stocklocations);
        }
        /// <summary>
        /// Combines the operator form with the sorted form; both fieldName and sortField reach the
        /// SQL as enum member names.
        /// </summary>
        public static List<StockLocation> SelectBy(NorlaVio.BusinessEntities.Constants.StockLocationFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.StockLocationFields sortField) {
            List<StockLocation> stocklocations = new List<StockLocation>();
            using (IDbConnection cn = DataConnection.Connection()) {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) +
                " @value ORDER BY " + sortField;

                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "@value", value);
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read()) {
                    stocklocations.Add(ToObject(reader));
                }
            }
            return LoadObjects(stocklocations);
        }
        public static bool Insert(ref StockLocation stocklocation) {
            int result = 0;
            using (IDbConnection cn = DataConnection.Connection()) {
                string sql =
                    "INSERT INTO " + _tableName +
                    " (" + _StockItemID + ", " + _LocationID + ", " + _Qty +
                    ") VALUES (@StockItemID, @LocationID, @Qty) " +
                    "SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "StockItemID", stocklocation.StockItemID);
                AddParameter(cmd, "LocationID", stocklocation.LocationID);
                AddParameter(cmd, "Qty", stocklocation.Qty);
                // Declared as an Int32 output parameter with no input value so that the SET @ID
                // result is passed back into it.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter output = (IDataParameter)cmd.Parameters["ID"];

                cn.Open();
                result = cmd.ExecuteNonQuery();
                // Output parameter values are only filled in once the command has executed, which
                // is why the ID is read after ExecuteNonQuery and not before.
                stocklocation.ID = (int)output.Value;
            }
            return (result > 0);
        }

        /// <summary>
        /// Overwrites all three data columns of the row matched by ID. Returns false when no row
        /// has that ID, because ExecuteNonQuery then reports zero rows.
        /// </summary>
        public static bool Update(StockLocation stocklocation) {
            int result = 0;
            using (IDbConnection cn = DataConnection.Connection()) {
                string sql =
                    "UPDATE " + _tableName +
                    " SET " + _StockItemID + "=@StockItemID, " + _LocationID + "=@LocationID, " + _Qty + "=@Qty" +
                    " WHERE " + _ID + "=@ID";

                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "ID", stocklocation.ID);
                AddParameter(cmd, "StockItemID", stocklocation.StockItemID);
                AddParameter(cmd, "LocationID", stocklocation.LocationID);
                AddParameter(cmd, "Qty", stocklocation.Qty);

                cn.Open();
                result = cmd.ExecuteNonQuery();
            }
            return (result > 0);
        }

        /// <summary>
        /// Only stocklocation.ID is used; its other properties play no part. Returns false when no
        /// row with that ID existed.
        /// </summary>
        public static bool Delete(StockLocation stocklocation) {
            int result = 0;
            using (IDbConnection cn = DataConnection.Connection()) {
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "ID", stocklocation.ID);
                cn.Open();
                result = cmd.ExecuteNonQuery();
            }
            return (result > 0);
        }
        /// <summary>
        /// Removes every row in the table. An already empty table gives zero affected rows and so
        /// returns false, meaning false here does not by itself signal an error.
        /// </summary>
        public static bool DeleteAll() {
            int result = 0;
            using (IDbConnection cn = DataConnection.Connection()) {
                string sql = "DELETE FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(cn, sql);
                cn.Open();
                result = cmd.ExecuteNonQuery();
            }
            return (result > 0);
        }
        /// <summary>
        /// Builds one object from the reader's current row by column name. ID is parsed
        /// unconditionally, while each other column is assigned only when it is not DBNull, leaving
        /// that property at the value StockLocation's constructor gave it. Values go through
        /// ToString and then Parse, so a Qty of 12.50 is formatted and reparsed under the current
        /// culture.
        /// </summary>
        private static StockLocation ToObject(IDataReader reader) {
            StockLocation stocklocation = new StockLocation();
            stocklocation.ID = int.Parse(reader[_ID].ToString());
            if (reader[_StockItemID] != DBNull.Value) {
                stocklocation.StockItemID = int.Parse(reader[_StockItemID].ToString());
            }
            if (reader[_LocationID] != DBNull.Value) {
                stocklocation.LocationID = int.Parse(reader[_LocationID].ToString());
            }
            if (reader[_Qty] != DBNull.Value) {
                stocklocation.Qty = decimal.Parse(reader[_Qty].ToString());
            }
            return stocklocation;
        }
        /// <summary>
        /// Returns its argument unchanged; SelectById calls it directly and the list methods reach
        /// it through LoadObjects, so both read paths pass through this one point.
        /// </summary>
        private static StockLocation LoadObject(StockLocation stocklocation) {
            return stocklocation;
        }
        /// <summary>
        /// Builds a new list holding the same instances in the same order, each passed through
        /// LoadObject; an empty input gives an empty list.
        /// </summary>
        private static List<StockLocation> LoadObjects(List<StockLocation> stocklocations) {
            List<StockLocation> objects = new List<StockLocation>();
            foreach (StockLocation stocklocation in stocklocations) {
                objects.Add(LoadObject(stocklocation));
            }
            return objects;
        }
    }
}
