/*
 * Maps rows of the StockControl_Prefs table to StockControl_Pref objects and back, using plain SQL
 * run through DataConnection. Each public method opens its own connection, builds one SQL
 * statement from the column-name fields below, binds values through AddParameter, executes it, and
 * closes the connection when its using block ends. Read methods turn each row into an object with
 * ToObject and pass the results through LoadObject or LoadObjects before returning them. Write
 * methods return true when the database reports at least one affected row, and Insert also writes
 * the new identity back onto the object.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    public class StockControl_Prefs : DataAccessObject
    {
        /// <summary>
        /// Table and column names are kept once here and reused in every statement and in every
        /// reader lookup in ToObject, so a renamed column must be changed only in these fields for
        /// both the SQL and the mapping to follow.
        /// </summary>
        private static string _tableName = "StockControl_Prefs";
        private static string _ID = "ID";
        private static string _TradingAs = "TradingAs";
        private static string _PurchaseOrderLimit = "PurchaseOrderLimit";
        private static string _PODefaultText = "PODefaultText";
        private static string _LastPONum = "LastPONum";
        private static string _LastPODate = "LastPODate";
        private static string _AutoPONum = "AutoPONum";
        private static string _NotificationEmails = "NotificationEmails";
        private static string _MultiStockLocations = "MultiStockLocations";
        
        /// <summary>
        /// Returns every row with no filter or ordering, so the list order is whatever the database
        /// returns; an empty table gives an empty list rather than null.
        /// </summary>
        public static List<StockControl_Pref> SelectAll()
        {
            List<StockControl_Pref> stockcontrol_prefs = new List<StockControl_Pref>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, sql);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                // Rows are read inside the using block because the reader depends on the open
                // connection, which is closed when the block ends.
                while (reader.Read())
                {
                    stockcontrol_prefs.Add(ToObject(reader));
                }
            }
            
            return LoadObjects(stockcontrol_prefs);
        }
    
        /// <summary>
        /// Looks up one row by its key and returns null when nothing usable is found.
        /// </summary>
        public static StockControl_Pref SelectById(int id)
        {
            StockControl_Pref stockcontrol_pref = new StockControl_Pref();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "ID", id);
                connection.Open();
                IDataReader reader = command.ExecuteReader();

                // Each row read replaces the previous object, so if more than one row matched, the
                // last one read is the one returned.
                while (reader.Read())
                {
                    stockcontrol_pref = ToObject(reader);
                }
            }
            
            // When no row is read, the object is still the one built by new StockControl_Pref(),
            // so its ID decides the result; only an ID greater than zero counts as found.
            if (stockcontrol_pref.ID > 0)
            {
                return LoadObject(stockcontrol_pref);
            }
            else
	        {
                return null;
	        }
        }
    
        /// <summary>
        /// Filters on a single column for equality; the column name comes from the enum's ToString
        /// text, so each enum member name must match a column in the table.
        /// </summary>
        public static List<StockControl_Pref> SelectBy(Constants.StockControl_PrefFields fieldName, object value)
        {
            List<StockControl_Pref> stockcontrol_prefs = new List<StockControl_Pref>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand command = DataConnection.Command(connection, sql);
                // Only the compared value is sent as a parameter; the column name is part of the
                // SQL text.
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                
                while (reader.Read())
                {
                    stockcontrol_prefs.Add(ToObject(reader));
                }
            }

            return LoadObjects(stockcontrol_prefs);
        }
        
        public static List<StockControl_Pref> SelectBy(Constants.StockControl_PrefFields fieldName, string operatorType, object value)
        {
            List<StockControl_Pref> stockcontrol_prefs = new List<StockControl_Pref>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                
                while (reader.Read())
                {
                    stockcontrol_prefs.Add(ToObject(reader));
                }
            }

            return LoadObjects(stockcontrol_prefs);
        }
        
        /// <summary>
        /// Adds an ORDER BY on sortField; the enum is concatenated directly, so its name becomes
        /// the sort column text.
        /// </summary>
        public static List<StockControl_Pref> SelectBy(Constants.StockControl_PrefFields fieldName, object value, Constants.StockControl_PrefFields sortField)
        {
            List<StockControl_Pref> stockcontrol_prefs = new List<StockControl_Pref>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField;
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                
                while (reader.Read())
                {
                    stockcontrol_prefs.Add(ToObject(reader));
                }
            }

            return LoadObjects(stockcontrol_prefs);
        }
        
        public static List<StockControl_Pref> SelectBy(Constants.StockControl_PrefFields fieldName, string operatorType, object value, Constants.StockControl_PrefFields sortField)
        {
            List<StockControl_Pref> stockcontrol_prefs = new List<StockControl_Pref>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                
                while (reader.Read())
                {
                    stockcontrol_prefs.Add(ToObject(reader));
                }
            }

            return LoadObjects(stockcontrol_prefs);
        }

        /// <summary>
        /// Inserts every column except ID and then fills the passed object's ID with the identity
        /// the database generated for the new row.
        /// </summary>
        public static bool Insert(ref StockControl_Pref stockcontrol_pref)
        {
            int rowCount = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The batch ends with SET @ID = SCOPE_IDENTITY(), which puts the identity created
                // by this INSERT in the current scope into the output parameter, so identities
                // created by triggers do not reach it.
                string sql = "INSERT INTO " + _tableName + " ("
                                + _TradingAs + ", "
                                + _PurchaseOrderLimit + ", "
                                + _PODefaultText + ", "
                                + _LastPONum + ", "
                                + _LastPODate + ", "
                                + _AutoPONum + ", "
                                + _NotificationEmails + ", "
                                + _MultiStockLocations
                                + ") VALUES (@TradingAs, @PurchaseOrderLimit, @PODefaultText, @LastPONum, @LastPODate, @AutoPONum, @NotificationEmails, @MultiStockLocations) SET @ID = SCOPE_IDENTITY();";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "TradingAs", stockcontrol_pref.TradingAs);
                AddParameter(command, "PurchaseOrderLimit", stockcontrol_pref.PurchaseOrderLimit);
                AddParameter(command, "PODefaultText", stockcontrol_pref.PODefaultText);
                AddParameter(command, "LastPONum", stockcontrol_pref.LastPONum);
                AddParameter(command, "LastPODate", stockcontrol_pref.LastPODate);
                AddParameter(command, "AutoPONum", stockcontrol_pref.AutoPONum);
                AddParameter(command, "NotificationEmails", stockcontrol_pref.NotificationEmails);
                AddParameter(command, "MultiStockLocations", stockcontrol_pref.MultiStockLocations);
                // The ID parameter is declared as an Int32 output with no input value; it only
                // receives the identity once the batch has run.
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
                // The parameter is fetched before execution so its Value can be read afterwards,
                // once ExecuteNonQuery has filled it.
                IDataParameter param = (IDataParameter)command.Parameters["ID"];
                connection.Open();
                rowCount = command.ExecuteNonQuery();
                // The cast expects the output parameter to hold an int, so this line depends on
                // the INSERT having produced an identity.
                stockcontrol_pref.ID = (int)param.Value;
            }
            // The count comes from the INSERT alone, so a successful insert of one row gives 1 and
            // the method returns true.
            return rowCount > 0;
        }

        /// <summary>
        /// Overwrites all eight data columns of the row whose ID matches the object's ID; the
        /// method returns false when no row has that ID, for example when the object was never
        /// inserted and its ID is still unset.
        /// </summary>
        public static bool Update(StockControl_Pref stockcontrol_pref)
        {
            int rowCount = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "UPDATE " + _tableName + " SET "
                                + _TradingAs + "=@TradingAs, "
                                + _PurchaseOrderLimit + "=@PurchaseOrderLimit, "
                                + _PODefaultText + "=@PODefaultText, "
                                + _LastPONum + "=@LastPONum, "
                                + _LastPODate + "=@LastPODate, "
                                + _AutoPONum + "=@AutoPONum, "
                                + _NotificationEmails + "=@NotificationEmails, "
                                + _MultiStockLocations + "=@MultiStockLocations WHERE "
                                + _ID + "=@ID";
                IDbCommand command = DataConnection.Command(connection, sql);
                // ID is bound first here, but the parameters are named, so binding order does not
                // need to match their order in the SQL text.
                AddParameter(command, "ID", stockcontrol_pref.ID);
                AddParameter(command, "TradingAs", stockcontrol_pref.TradingAs);
                AddParameter(command, "PurchaseOrderLimit", stockcontrol_pref.PurchaseOrderLimit);
                AddParameter(command, "PODefaultText", stockcontrol_pref.PODefaultText);
                AddParameter(command, "LastPONum", stockcontrol_pref.LastPONum);
                AddParameter(command, "LastPODate", stockcontrol_pref.LastPODate);
                AddParameter(command, "AutoPONum", stockcontrol_pref.AutoPONum);
                AddParameter(command, "NotificationEmails", stockcontrol_pref.NotificationEmails);
                AddParameter(command, "MultiStockLocations", stockcontrol_pref.MultiStockLocations);
                connection.Open();
                rowCount = command.ExecuteNonQuery();
            }
            return rowCount > 0;
        }

        /// <summary>
        /// Deletes by ID only; the other properties of the passed object are ignored, and false
        /// means no row with that ID existed.
        /// </summary>
        public static bool Delete(StockControl_Pref stockcontrol_pref)
        {
            int rowCount = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command, "ID", stockcontrol_pref.ID);
                connection.Open();
                rowCount = command.ExecuteNonQuery();
            }
            return rowCount > 0;
        }

        /// <summary>
        /// Builds one object from the reader's current row, which must already be positioned by
        /// Read.
        /// </summary>
        private static StockControl_Pref ToObject(IDataReader reader)
        {
            StockControl_Pref stockcontrol_pref = new StockControl_Pref();
            // ID is parsed with no null check, so the ID column must never be null.
            stockcontrol_pref.ID = Int32.Parse(reader[_ID].ToString());
            // Every other column is assigned only when it is not DBNull; a null column leaves the
            // property at the value it has after construction.
            if (reader[_TradingAs] != DBNull.Value)
                stockcontrol_pref.TradingAs = reader[_TradingAs].ToString();
            // Decimal, date and boolean values are turned into text and parsed back, so they must
            // print in a form the current culture's Parse accepts; a bit column prints as True or
            // False, which Boolean.Parse reads.
            if (reader[_PurchaseOrderLimit] != DBNull.Value)
                stockcontrol_pref.PurchaseOrderLimit = Decimal.Parse(reader[_PurchaseOrderLimit].ToString());
            if (reader[_PODefaultText] != DBNull.Value)
                stockcontrol_pref.PODefaultText = reader[_PODefaultText].ToString();
            if (reader[_LastPONum] != DBNull.Value)
                stockcontrol_pref.LastPONum = reader[_LastPONum].ToString();
            if (reader[_LastPODate] != DBNull.Value)
                stockcontrol_pref.LastPODate = DateTime.Parse(reader[_LastPODate].ToString());
            if (reader[_AutoPONum] != DBNull.Value)
                stockcontrol_pref.AutoPONum = Boolean.Parse(reader[_AutoPONum].ToString());
            if (reader[_NotificationEmails] != DBNull.Value)
                stockcontrol_pref.NotificationEmails = reader[_NotificationEmails].ToString();
            if (reader[_MultiStockLocations] != DBNull.Value)
                stockcontrol_pref.MultiStockLocations = Boolean.Parse(reader[_MultiStockLocations].ToString());
            return stockcontrol_pref;
        }

        /// <summary>
        /// Returns the same instance unchanged; every read path calls it, so work added here
        /// applies to all selected objects.
        /// </summary>
        private static StockControl_Pref LoadObject(StockControl_Pref stockcontrol_pref)
        {
            return stockcontrol_pref;
        }

        /// <summary>
        /// Builds a new list holding the same objects in the same order, each passed through
        /// LoadObject, so an empty input list gives an empty list.
        /// </summary>
        private static List<StockControl_Pref> LoadObjects(List<StockControl_Pref> stockcontrol_prefs)
        {
            List<StockControl_Pref> objectsToLoad = new List<StockControl_Pref>();
            foreach (StockControl_Pref stockcontrol_pref in stockcontrol_prefs)
            {
                objectsToLoad.Add(LoadObject(stockcontrol_pref));
            }
            return objectsToLoad;
        }
    }
}
