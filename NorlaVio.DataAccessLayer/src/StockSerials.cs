/*
 * Reads and writes rows of the StockSerials table as StockSerial objects through static methods.
 * Each method opens its own connection from DataConnection, runs one parameterized command, and
 * disposes the connection when its using block ends. Every read builds its SQL text, binds values
 * with AddParameter, maps each row through ToObject, then passes the result through LoadObject or
 * LoadObjects before returning. The SelectBy overloads splice enum field names into the SQL, and
 * any operator is first filtered by CheckOperator against a fixed list. Insert writes the
 * generated key back into the caller's object through its ref parameter.
 */
namespace NorlaVio.DataAccessLayer
{
    using System;
    using System.Collections.Generic;
    using System.Data;
    using NorlaVio.BusinessEntities;
    using NorlaVio.BusinessEntities.Constants;

    public class StockSerials : DataAccessObject
    {
        /// <summary>
        /// Table and column names shared by the query builders and ToObject. Insert, Update and
        /// ToObject all read these fields, so a column rename is made here once.
        /// </summary>
        private static string _tableName = "StockSerials";
        private static string _ID = "ID";
        private static string _StockItemID = "StockItemID";
        private static string _PurchaseOrderID = "PurchaseOrderID";
        private static string _Condition = "Condition";
        private static string _AmountUsed = "AmountUsed";
        private static string _SerialNumber = "SerialNumber";
        private static string _BatchNumber = "BatchNumber";
        private static string _StockType = "StockType";
        private static string _SupplierID = "SupplierID";
        private static string _SupplierInvoiceID = "SupplierInvoiceID";
        private static string _ProjectID = "ProjectID";
        private static string _LocationID = "LocationID";
        private static string _Notes = "Notes";

        /// <summary>
        /// Allow-list checked by CheckOperator. Entries are upper case because input is upper-cased
        /// before the lookup. A new operator must be added in upper case with single inner spaces,
        /// as in "NOT LIKE", since Trim removes only outer spaces.
        /// </summary>
        private static readonly string[] _allowedOperators = { "=", "<>", "!=", "<", ">", "<=", ">=", "LIKE", "NOT LIKE" };

        /// <summary>
        /// Returns every row, unfiltered; an empty table yields an empty list rather than null.
        /// </summary>
        public static List<StockSerial> SelectAll()
        {
            List<StockSerial> stockserials = new List<StockSerial>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, query);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    stockserials.Add(ToObject(reader));
                }
            }

            return LoadObjects(stockserials);
        }

        /// <summary>
        /// Starts from a blank StockSerial and replaces it with each row read. If no row matches,
        /// the ID check below returns null. If several rows matched, the last one read would be
        /// kept.
        /// </summary>
        public static StockSerial SelectById(int id)
        {
            StockSerial stockserial = new StockSerial();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "ID", id);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    stockserial = ToObject(reader);
                }
            }
            // An ID of zero or less is treated as not found, so a row stored with such an ID is
            // also reported as null.
            if (stockserial.ID > 0)
            {
                return LoadObject(stockserial);
            }
            else
            {
                return null;
            }
        }
        /// <summary>
        /// Same lookup pattern as SelectById but keyed by serial number. When more than one row
        /// shares the serial, each read overwrites the previous one, so the final row the reader
        /// returns wins.
        /// </summary>
        public static StockSerial SelectBySerialNum(string serialNum)
        {
            StockSerial stockserial = new StockSerial();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = string.Format("SELECT * FROM {0} WHERE {1}=@SerialNumber", _tableName, _SerialNumber);
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "SerialNumber", serialNum);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    stockserial = ToObject(reader);
                }
            }
            if (stockserial.ID > 0)
            {
                return LoadObject(stockserial);
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Equality filter on one column. The column name is the enum member's ToString text, so
        /// each StockSerialFields member name must match a column name exactly.
        /// </summary>
        public static List<StockSerial> SelectBy(StockSerialFields fieldName, object value)
        {
            List<StockSerial> stockserials = new List<StockSerial>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // Only the value is bound as a parameter. The field name is concatenated because
                // SQL parameters can stand only for values, not for column names.
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    stockserials.Add(ToObject(reader));
                }
            }

            return LoadObjects(stockserials);
        }

        public static List<StockSerial> SelectBy(StockSerialFields fieldName, string operatorType, object value)
        {
            List<StockSerial> stockserials = new List<StockSerial>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    stockserials.Add(ToObject(reader));
                }
            }

            return LoadObjects(stockserials);
        }

        /// <summary>
        /// Two conditions joined by AND, each with its own operator and parameter. Both operators
        /// are checked while the query text is built, so an unsupported one throws
        /// ArgumentException before the connection is opened.
        /// </summary>
        public static List<StockSerial> SelectBy(StockSerialFields fieldName, string operatorType, object value, StockSerialFields fieldName2, string operatorType2, object value2)
        {
            List<StockSerial> stockserials = new List<StockSerial>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value AND " + fieldName2.ToString() + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "@value", value);
                AddParameter(cmd, "@value2", value2);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    stockserials.Add(ToObject(reader));
                }
            }

            return LoadObjects(stockserials);
        }

        /// <summary>
        /// Equality filter with results ordered by sortField. No direction is given, so SQL sorts
        /// ascending.
        /// </summary>
        public static List<StockSerial> SelectBy(StockSerialFields fieldName, object value, StockSerialFields sortField)
        {
            List<StockSerial> stockserials = new List<StockSerial>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    stockserials.Add(ToObject(reader));
                }
            }

            return LoadObjects(stockserials);
        }

        /// <summary>
        /// Combines the operator check with ordering. An invalid operator throws while the query
        /// text is built, before the connection is opened.
        /// </summary>
        public static List<StockSerial> SelectBy(StockSerialFields fieldName, string operatorType, object value, StockSerialFields sortField)
        {
            List<StockSerial> stockserials = new List<StockSerial>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    stockserials.Add(ToObject(reader));
                }
            }

            return LoadObjects(stockserials);
        }

        /// <summary>
        /// Inserts every column except ID and reads the new identity back through an output
        /// parameter. Because the object is passed by ref and its ID is set in place, the caller's
        /// variable holds the new key afterwards. Returns true when at least one row was affected.
        /// </summary>
        public static bool Insert(ref StockSerial stockserial)
        {
            int result = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                // SCOPE_IDENTITY returns the identity generated in the current scope, so a key
                // produced by a trigger on another table is not picked up instead of this row's.
                string query = "INSERT INTO " + _tableName + " (" + _StockItemID + ", " + _PurchaseOrderID + ", " + _Condition + ", " + _AmountUsed + ", " + _SerialNumber + ", " + _BatchNumber + ", " + _StockType + ", " + _SupplierID + ", " + _SupplierInvoiceID + ", " + _ProjectID + ", " + _LocationID + ", " + _Notes + ") VALUES (@StockItemID, @PurchaseOrderID, @Condition, @AmountUsed, @SerialNumber, @BatchNumber, @StockType, @SupplierID, @SupplierInvoiceID, @ProjectID, @LocationID, @Notes) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "StockItemID", stockserial.StockItemID);
                AddParameter(cmd, "PurchaseOrderID", stockserial.PurchaseOrderID);
                AddParameter(cmd, "Condition", stockserial.Condition);
                AddParameter(cmd, "AmountUsed", stockserial.AmountUsed);
                AddParameter(cmd, "SerialNumber", stockserial.SerialNumber);
                AddParameter(cmd, "BatchNumber", stockserial.BatchNumber);
                AddParameter(cmd, "StockType", stockserial.StockType);
                AddParameter(cmd, "SupplierID", stockserial.SupplierID);
                AddParameter(cmd, "SupplierInvoiceID", stockserial.SupplierInvoiceID);
                AddParameter(cmd, "ProjectID", stockserial.ProjectID);
                AddParameter(cmd, "LocationID", stockserial.LocationID);
                AddParameter(cmd, "Notes", stockserial.Notes);
                // An output parameter's value is filled in only once ExecuteNonQuery completes,
                // which is why param.Value is read after that call rather than before.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter param = (IDataParameter)cmd.Parameters["ID"];
                conn.Open();
                result = cmd.ExecuteNonQuery();
                // The cast unboxes directly, so the returned value must be a boxed Int32, as the
                // DbType.Int32 declaration above requests.
                stockserial.ID = (int)param.Value;
            }

            return (result > 0);
        }

        /// <summary>
        /// Overwrites every non-key column of the row whose ID matches. Fields left at their
        /// defaults on the object overwrite stored values too, so changing one field means loading
        /// the row first. Returns false when no row has that ID.
        /// </summary>
        public static bool Update(StockSerial stockserial)
        {
            int result = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = "UPDATE " + _tableName + " SET " + _StockItemID + "=@StockItemID, " + _PurchaseOrderID + "=@PurchaseOrderID, " + _Condition + "=@Condition, " + _AmountUsed + "=@AmountUsed, " + _SerialNumber + "=@SerialNumber, " + _StockType + "=@Stocktype, " + _BatchNumber + "=@BatchNumber, " + _SupplierID + "=@SupplierID, " + _SupplierInvoiceID + "=@SupplierInvoiceID, " + _ProjectID + "=@ProjectID, " + _LocationID + "=@LocationID, " + _Notes + "=@Notes WHERE " + _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "ID", stockserial.ID);
                AddParameter(cmd, "StockItemID", stockserial.StockItemID);
                AddParameter(cmd, "PurchaseOrderID", stockserial.PurchaseOrderID);
                AddParameter(cmd, "Condition", stockserial.Condition);
                AddParameter(cmd, "AmountUsed", stockserial.AmountUsed);
                AddParameter(cmd, "SerialNumber", stockserial.SerialNumber);
                AddParameter(cmd, "BatchNumber", stockserial.BatchNumber);
                AddParameter(cmd, "StockType", stockserial.StockType);
                AddParameter(cmd, "SupplierID", stockserial.SupplierID);
                AddParameter(cmd, "SupplierInvoiceID", stockserial.SupplierInvoiceID);
                AddParameter(cmd, "ProjectID", stockserial.ProjectID);
                AddParameter(cmd, "LocationID", stockserial.LocationID);
                AddParameter(cmd, "Notes", stockserial.Notes);
                conn.Open();
                result = cmd.ExecuteNonQuery();
            }

            return (result > 0);
        }

        /// <summary>
        /// Only the object's ID is used to find the row; its other fields are ignored. Returns
        /// false when no row matched.
        /// </summary>
        public static bool Delete(StockSerial stockserial)
        {
            int result = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                string query = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, query);
                AddParameter(cmd, "ID", stockserial.ID);
                conn.Open();
                result = cmd.ExecuteNonQuery();
            }

            return (result > 0);
        }

        /// <summary>
        /// Normalizes and validates an operator before it is spliced into SQL text: null becomes
        /// empty, outer spaces are trimmed, and letters are upper-cased. So " not like " returns
        /// "NOT LIKE", while "==" or null throws ArgumentException naming operatorType.
        /// </summary>
        private static string CheckOperator(string operatorType)
        {
            string op = (operatorType ?? string.Empty).Trim().ToUpperInvariant();
            if (Array.IndexOf(_allowedOperators, op) < 0)
            {
                throw new ArgumentException("Unsupported operator.", "operatorType");
            }
            return op;
        }

        /// <summary>
        /// Maps the current reader row to a new StockSerial by column name, so column order in the
        /// table does not matter. ID is parsed without a NULL check, so it must hold a value. Every
        /// other column is copied only when it is not DBNull, leaving the object's own default for
        /// NULL columns.
        /// </summary>
        private static StockSerial ToObject(IDataReader reader)
        {
            StockSerial stockserial = new StockSerial();

            // Values go through ToString and Parse rather than a direct cast, so any numeric
            // column whose text parses as Int32 is accepted; a bigint holding 42 becomes 42.
            stockserial.ID = Int32.Parse(reader[_ID].ToString());
            if (reader[_StockItemID] != DBNull.Value)
            {
                stockserial.StockItemID = Int32.Parse(reader[_StockItemID].ToString());
            }
            if (reader[_PurchaseOrderID] != DBNull.Value)
            {
                stockserial.PurchaseOrderID = Int32.Parse(reader[_PurchaseOrderID].ToString());
            }
            if (reader[_Condition] != DBNull.Value)
            {
                stockserial.Condition = reader[_Condition].ToString();
            } 
            if (reader[_AmountUsed] != DBNull.Value)
            {
                // AmountUsed is rebuilt from its text form with Decimal.Parse, which reads the
                // text using the current culture's number format.
                stockserial.AmountUsed = Decimal.Parse(reader[_AmountUsed].ToString());
            } 
            if (reader[_SerialNumber] != DBNull.Value)
            {
                stockserial.SerialNumber = reader[_SerialNumber].ToString();
            } 
            if (reader[_BatchNumber] != DBNull.Value)
            {
                stockserial.BatchNumber = reader[_BatchNumber].ToString();
            }
            if (reader[_StockType] != DBNull.Value)
            {
                stockserial.StockType = Int32.Parse(reader[_StockType].ToString());
            }
            if (reader[_SupplierID] != DBNull.Value)
            {
                stockserial.SupplierID = Int32.Parse(reader[_SupplierID].ToString());
            }
            if (reader[_SupplierInvoiceID] != DBNull.Value)
            {
                stockserial.SupplierInvoiceID = Int32.Parse(reader[_SupplierInvoiceID].ToString());
            }
            if (reader[_ProjectID] != DBNull.Value)
            {
                stockserial.ProjectID = Int32.Parse(reader[_ProjectID].ToString());
            } 
            if (reader[_LocationID] != DBNull.Value)
            {
                stockserial.LocationID = Int32.Parse(reader[_LocationID].ToString());
            } 
            if (reader[_Notes] != DBNull.Value)
            {
                stockserial.Notes = reader[_Notes].ToString();
            }

            return stockserial;
        }

        /// <summary>
        /// Returns the object unchanged. Every select method's result passes through here, single
        /// rows directly and lists via LoadObjects, so anything added here applies to all reads.
        /// </summary>
        private static StockSerial LoadObject(StockSerial stockserial)
        {
            return stockserial;
        }

        /// <summary>
        /// Builds a new list by passing each item through LoadObject in order. An empty input gives
        /// an empty list.
        /// </summary>
        private static List<StockSerial> LoadObjects(List<StockSerial> stockserials)
        {
            List<StockSerial> cs = new List<StockSerial>();
            foreach (StockSerial c in stockserials)
            {
                cs.Add(NorlaVio.DataAccessLayer.StockSerials.LoadObject(c));
            }
            return cs;
        }
    }
}
