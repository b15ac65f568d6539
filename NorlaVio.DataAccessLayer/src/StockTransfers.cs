/*
 * Reads and writes rows of the StockTransfers table as StockTransfer objects. Each object holds a
 * stock item ID and code, a decimal quantity, from and to location IDs, a date, an employee ID and
 * an activity type string. Each public method opens its own connection from DataConnection, builds
 * SQL from the private column-name fields and enum field names, and binds values through
 * AddParameter. Rows pass through ToObject and then LoadObject or LoadObjects. Besides insert,
 * update and single-row delete, it offers single-condition filters, a substring search and sorted
 * variants.
 */
namespace NorlaVio.DataAccessLayer {
    using System;
    using System.Collections.Generic;
    using NorlaVio.BusinessEntities;
    using System.Data;

    public class StockTransfers : DataAccessObject {

        /// <summary>
        /// Table and column names used both to build SQL and to read columns in ToObject; each must
        /// match the schema, and a rename here applies to every query.
        /// </summary>
        private static string _tableName = "StockTransfers";
        private static string _ID = "ID";
        private static string _StockItemID = "StockItemID";
        private static string _StockCode = "StockCode";
        private static string _QtyTransferred = "QtyTransferred";
        private static string _FromLocation = "FromLocation";
        private static string _ToLocation = "ToLocation";
        private static string _ActivityDate = "ActivityDate";
        private static string _EmpID = "EmpID";
        private static string _ActivityType = "ActivityType";

        /// <summary>
        /// Returns every row unfiltered and unsorted; an empty table gives an empty list, never
        /// null.
        /// </summary>
        public static List<StockTransfer> SelectAll() {
            List<StockTransfer> StockChanges = new List<StockTransfer>();
            using (IDbConnection cn = DataConnection.Connection()) {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(cn, sql);
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read()) {
                    StockChanges.Add(ToObject(reader));
                }
            }
            return LoadObjects(StockChanges);
        }

        /// <summary>
        /// Keeps the last row read for the given ID. If none is read, the freshly constructed
        /// StockTransfer is what reaches the ID test below.
        /// </summary>
        public static StockTransfer SelectById(int id) {
            StockTransfer StockChange = new StockTransfer();
            using (IDbConnection cn = DataConnection.Connection()) {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "ID", id);
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read()) {
                    StockChange = ToObject(reader);
                }
            }
            // Null is returned whenever the held ID is not positive, which is how a lookup that
            // read no row becomes null.
            return (StockChange.ID > 0) ? LoadObject(StockChange) : null;
        }
        public static List<StockTransfer> SelectBy(NorlaVio.BusinessEntities.Constants.StockTransferFields fieldName, object value) {
            List<StockTransfer> StockChanges = new List<StockTransfer>();
            using (IDbConnection cn = DataConnection.Connection()) {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";

                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "@value", value);
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read()) {
                    StockChanges.Add(ToObject(reader));
                }
            }
            return LoadObjects(StockChanges);
        }
        public static List<StockTransfer> SelectBy(NorlaVio.BusinessEntities.Constants.StockTransferFields fieldName, string operatorType, object value) {
            List<StockTransfer> StockChanges = new List<StockTransfer>();
            using (IDbConnection cn = DataConnection.Connection()) {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";

                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "@value", value);
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read()) {
                    StockChanges.Add(ToObject(reader));
                }
            }
            return LoadObjects(StockChanges);
        }
        /// <summary>
        /// Substring search: the pattern is built in SQL by wrapping the bound value in percent
        /// signs. A value of AB therefore matches a StockCode of XABY as well as one of AB.
        /// </summary>
        public static List<StockTransfer> SelectLike(NorlaVio.BusinessEntities.Constants.StockTransferFields fieldName, object value) {
            List<StockTransfer> StockChanges = new List<StockTransfer>();
            using (IDbConnection cn = DataConnection.Connection()) {
                // Concatenating '%' on both sides inside SQL keeps the value itself a parameter;
                // LIKE wildcard characters inside the value still act as wildcards.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " LIKE '%' + @value + '%'";

                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "@value", value);
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read()) {
                    StockChanges.Add(ToObject(reader));
                }
            }
            return LoadObjects(StockChanges);
        }
        /// <summary>
        /// Equality filter sorted ascending by the sortField member's name, since no direction is
        /// appended.
        /// </summary>
        public static List<StockTransfer> SelectBy(NorlaVio.BusinessEntities.Constants.StockTransferFields fieldName, object value, NorlaVio.BusinessEntities.Constants.StockTransferFields sortField) {
            List<StockTransfer> StockChanges = new List<StockTransfer>();
            using (IDbConnection cn = DataConnection.Connection()) {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " +
                sortField;

                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "@value", value);
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read()) {
                    StockChanges.Add(ToObject(reader));
                }
            }
            return LoadObjects(StockChanges);
        }
        /// <summary>
        /// Operator filter plus ORDER BY; both enum arguments are spliced in by member name.
        /// </summary>
        public static List<StockTransfer> SelectBy(NorlaVio.BusinessEntities.Constants.StockTransferFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.StockTransferFields sortField) {
            List<StockTransfer> StockChanges = new List<StockTransfer>();
            using (IDbConnection cn = DataConnection.Connection()) {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) +
                " @value ORDER BY " + sortField;

                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "@value", value);
                cn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read()) {
                    StockChanges.Add(ToObject(reader));
                }
            }
            return LoadObjects(StockChanges);
        }
        public static bool Insert(ref StockTransfer StockChange) {
            int result = 0;
            using (IDbConnection cn = DataConnection.Connection()) {
                string sql =
                    "INSERT INTO " + _tableName +
                    " (" + _StockItemID + ", " + _StockCode + ", " + _QtyTransferred + ", " + _FromLocation + ", " + _ToLocation + ", " + _ActivityDate + ", " + _EmpID + ", " + _ActivityType +
                    ") VALUES (@StockItemID, @StockCode, @QtyTransferred, @FromLocation, @ToLocation, @ActivityDate, @EmpID, @ActivityType) " +
                    "SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "StockItemID", StockChange.StockItemID);
                AddParameter(cmd, "StockCode", StockChange.StockCode);
                AddParameter(cmd, "QtyTransferred", StockChange.QtyTransferred);
                AddParameter(cmd, "FromLocation", StockChange.FromLocation);
                AddParameter(cmd, "ToLocation", StockChange.ToLocation);
                AddParameter(cmd, "ActivityDate", StockChange.ActivityDate);
                AddParameter(cmd, "EmpID", StockChange.EmpID);
                AddParameter(cmd, "ActivityType", StockChange.ActivityType);
                // Int32 output parameter with no input value; it only carries the new identity
                // back and is read after ExecuteNonQuery runs.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter output = (IDataParameter)cmd.Parameters["ID"];

                cn.Open();
                result = cmd.ExecuteNonQuery();
                StockChange.ID = (int)output.Value;
            }
            return (result > 0);
        }

        /// <summary>
        /// Rewrites every data column of the row matched by ID, so properties left unset on
        /// StockChange overwrite the stored values too. Returns false when no row matched.
        /// </summary>
        public static bool Update(StockTransfer StockChange) {
            int result = 0;
            using (IDbConnection cn = DataConnection.Connection()) {
                string sql =
                    "UPDATE " + _tableName +
                    " SET " + _StockItemID + "=@StockItemID, " + _StockCode + "=@StockCode, " + _QtyTransferred + "=@QtyTransferred, " + _FromLocation + "=@FromLocation, " + _ToLocation + "=@ToLocation, " + _ActivityDate + "=@ActivityDate, " + _EmpID + "=@EmpID, " + _ActivityType + "=@ActivityType" +
                    " WHERE " + _ID + "=@ID";

                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "ID", StockChange.ID);
                AddParameter(cmd, "StockItemID", StockChange.StockItemID);
                AddParameter(cmd, "StockCode", StockChange.StockCode);
                AddParameter(cmd, "QtyTransferred", StockChange.QtyTransferred);
                AddParameter(cmd, "FromLocation", StockChange.FromLocation);
                AddParameter(cmd, "ToLocation", StockChange.ToLocation);
                AddParameter(cmd, "ActivityDate", StockChange.ActivityDate);
                AddParameter(cmd, "EmpID", StockChange.EmpID);
                AddParameter(cmd, "ActivityType", StockChange.ActivityType);

                cn.Open();
                result = cmd.ExecuteNonQuery();
            }
            return (result > 0);
        }

        /// <summary>
        /// Deletes by StockChange.ID alone; returns false when no row had that ID.
        /// </summary>
        public static bool Delete(StockTransfer StockChange) {
            int result = 0;
            using (IDbConnection cn = DataConnection.Connection()) {
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(cn, sql);
                AddParameter(cmd, "ID", StockChange.ID);
                cn.Open();
                result = cmd.ExecuteNonQuery();
            }
            return (result > 0);
        }
        /// <summary>
        /// Maps the current reader row by column name. ID is parsed unconditionally, and each other
        /// column is assigned only when not DBNull; otherwise the property keeps the StockTransfer
        /// constructor's value. StockCode and ActivityType are copied as strings, while the numeric
        /// columns and the date are reparsed from their ToString text.
        /// </summary>
        private static StockTransfer ToObject(IDataReader reader) {
            StockTransfer StockChange = new StockTransfer();
            StockChange.ID = int.Parse(reader[_ID].ToString());
            if (reader[_StockItemID] != DBNull.Value) {
                StockChange.StockItemID = int.Parse(reader[_StockItemID].ToString());
            }
            if (reader[_StockCode] != DBNull.Value) {
                StockChange.StockCode = reader[_StockCode].ToString();
            }
            if (reader[_QtyTransferred] != DBNull.Value) {
                StockChange.QtyTransferred = decimal.Parse(reader[_QtyTransferred].ToString());
            }
            if (reader[_FromLocation] != DBNull.Value) {
                StockChange.FromLocation = int.Parse(reader[_FromLocation].ToString());
            }
            if (reader[_ToLocation] != DBNull.Value) {
                StockChange.ToLocation = int.Parse(reader[_ToLocation].ToString());
            }
            if (reader[_ActivityDate] != DBNull.Value) {
                // The date is turned into text and parsed back with DateTime.Parse, so its
                // conversion follows the current culture's date format.
                StockChange.ActivityDate = DateTime.Parse(reader[_ActivityDate].ToString());
            }
            if (reader[_EmpID] != DBNull.Value) {
                StockChange.EmpID = int.Parse(reader[_EmpID].ToString());
            }
            if (reader[_ActivityType] != DBNull.Value) {
                StockChange.ActivityType = reader[_ActivityType].ToString();
            }
            return StockChange;
        }
        /// <summary>
        /// Returns its argument unchanged; both SelectById and LoadObjects route each object
        /// through it.
        /// </summary>
        private static StockTransfer LoadObject(StockTransfer StockChange) {
            return StockChange;
        }
        /// <summary>
        /// Returns a new list holding the same instances in the same order after passing each
        /// through LoadObject.
        /// </summary>
        private static List<StockTransfer> LoadObjects(List<StockTransfer> StockChanges) {
            List<StockTransfer> objects = new List<StockTransfer>();
            foreach (StockTransfer StockChange in StockChanges) {
                objects.Add(LoadObject(StockChange));
            }
            return objects;
        }
    }
}
