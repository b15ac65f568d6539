/*
 * Maps rows of the Web_Sys table to Web_Sy objects and back, using the base class helpers
 * DataConnection.Command and AddParameter to build parameterised commands. Each query method opens
 * its own connection inside a using block and reads all rows through ToObject. Each query result
 * then passes through LoadObject or LoadObjects before it is returned. Insert, Update and Delete
 * each send one command and report success when ExecuteNonQuery affected more than zero rows. The
 * column-name strings at the top are shared by the SQL text and the reader lookups, while the
 * SelectBy overloads take column names from Web_SyFields member names instead.
 */
using System;
using System.Data;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using DotNetHelpers;
using DotNetHelpers.UltimateImageResizer;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Data access class for "Web_Sys" database table.
    /// </summary>
    public class Web_Sys : DataAccessObject
    {
        #region Constant strings

        /// <summary>
        /// Column names of the table; each is used both when building command text and when
        /// indexing the data reader in ToObject, so the two stay in step when a name changes here.
        /// </summary>
        private static string _tableName = "Web_Sys";
        private static string _ID = "ID";
        private static string _AutoUpdateAccounts = "AutoUpdateAccounts";
        private static string _AutoUpdateOrders = "AutoUpdateOrders";
        private static string _AutoUpdateProducts = "AutoUpdateProducts";
        private static string _AutoUpdateStock = "AutoUpdateStock";
        private static string _UpdateFrequency = "UpdateFrequency";
        private static string _UpdateInterval = "UpdateInterval";
        private static string _ConfirmEmailText = "ConfirmEmailText";
        private static string _ConfirmReadyText = "ConfirmReadyText";
        private static string _AutoStockUpdate = "AutoStockUpdate";
        private static string _AutoPriceUpdate = "AutoPriceUpdate";
        private static string _UpdateTime = "UpdateTime";

        #endregion

        #region Table functions

        #region SelectAll

        /// <summary>
        /// Returns every row as one Web_Sy per row, in the order the reader yields them; an empty
        /// table gives an empty list, not null.
        /// </summary>
        public static List<Web_Sy> SelectAll()
        {
            List<Web_Sy> objects = new List<Web_Sy>();
            using (IDbConnection contextConnection = DataConnection.Connection())
            {
                string commandText = "SELECT * FROM " + _tableName;
                IDbCommand contextCommand = DataConnection.Command(contextConnection, commandText);
                contextConnection.Open();
                // The reader is consumed fully while the connection is still open, because the
                // using block closes the connection before the objects are returned.
                IDataReader reader = contextCommand.ExecuteReader();
                while (reader.Read())
                {
                    objects.Add(ToObject(reader));
                }
            }
            return LoadObjects(objects);
        }

        #endregion

        #region SelectById

        /// <summary>
        /// Returns the row whose ID matches, or null when none is found.
        /// </summary>
        public static Web_Sy SelectById(int id)
        {
            Web_Sy obj = new Web_Sy();
            using (IDbConnection contextConnection = DataConnection.Connection())
            {
                string commandText = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand contextCommand = DataConnection.Command(contextConnection, commandText);
                AddParameter(contextCommand, "ID", id);
                contextConnection.Open();
                IDataReader reader = contextCommand.ExecuteReader();
                // If more than one row matched, each overwrites obj, so the last row read is the
                // one returned.
                while (reader.Read())
                {
                    obj = ToObject(reader);
                }
            }
            // When no row is read, obj keeps the ID given by a fresh Web_Sy, so only a row with a
            // positive ID is returned; a stored ID of 0 or below also yields null.
            if (obj.ID > 0)
                return LoadObject(obj);
            else
                return null;
        }

        #endregion

        #region SelectBy

        public static List<Web_Sy> SelectBy(Web_SyFields fieldName, object value)
        {
            List<Web_Sy> objects = new List<Web_Sy>();
            using (IDbConnection contextConnection = DataConnection.Connection())
            {
                string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand contextCommand = DataConnection.Command(contextConnection, commandText);
                AddParameter(contextCommand, "@value", value);
                contextConnection.Open();
                IDataReader reader = contextCommand.ExecuteReader();
                while (reader.Read())
                {
                    objects.Add(ToObject(reader));
                }
            }
            return LoadObjects(objects);
        }

        public static List<Web_Sy> SelectBy(Web_SyFields fieldName, string operatorType, object value)
        {
            List<Web_Sy> objects = new List<Web_Sy>();
            using (IDbConnection contextConnection = DataConnection.Connection())
            {
                string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand contextCommand = DataConnection.Command(contextConnection, commandText);
                AddParameter(contextCommand, "@value", value);
                contextConnection.Open();
                IDataReader reader = contextCommand.ExecuteReader();
                while (reader.Read())
                {
                    objects.Add(ToObject(reader));
                }
            }
            return LoadObjects(objects);
        }

        /// <summary>
        /// Equality filter with the rows ordered by sortField, which again uses the enum member
        /// name as the column.
        /// </summary>
        public static List<Web_Sy> SelectBy(Web_SyFields fieldName, object value, Web_SyFields sortField)
        {
            List<Web_Sy> objects = new List<Web_Sy>();
            using (IDbConnection contextConnection = DataConnection.Connection())
            {
                string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand contextCommand = DataConnection.Command(contextConnection, commandText);
                AddParameter(contextCommand, "@value", value);
                contextConnection.Open();
                IDataReader reader = contextCommand.ExecuteReader();
                while (reader.Read())
                {
                    objects.Add(ToObject(reader));
                }
            }
            return LoadObjects(objects);
        }

        /// <summary>
        /// Combines the operator form of the filter with ORDER BY on sortField.
        /// </summary>
        public static List<Web_Sy> SelectBy(Web_SyFields fieldName, string operatorType, object value, Web_SyFields sortField)
        {
            List<Web_Sy> objects = new List<Web_Sy>();
            using (IDbConnection contextConnection = DataConnection.Connection())
            {
                string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand contextCommand = DataConnection.Command(contextConnection, commandText);
                AddParameter(contextCommand, "@value", value);
                contextConnection.Open();
                IDataReader reader = contextCommand.ExecuteReader();
                while (reader.Read())
                {
                    objects.Add(ToObject(reader));
                }
            }
            return LoadObjects(objects);
        }

        #endregion

        #region Insert

        /// <summary>
        /// Inserts every column except ID and writes the new identity back into the caller's object
        /// through the ref parameter; returns true when a row was inserted.
        /// </summary>
        public static bool Insert(ref Web_Sy web_sy)
        {
            int result = -1;
            using (IDbConnection contextConnection = DataConnection.Connection())
            {
                // SET @ID = SCOPE_IDENTITY() runs in the same batch, so the output parameter
                // receives the identity generated by this insert in this scope, not one produced
                // by another session or a trigger.
                string commandText = "INSERT INTO " + _tableName  + " (" + _AutoUpdateAccounts + ", " + _AutoUpdateOrders + ", " + _AutoUpdateProducts + ", " + _AutoUpdateStock + ", " + _UpdateFrequency + ", " + _UpdateInterval + ", " + _ConfirmEmailText + ", " + _ConfirmReadyText + ", " + _AutoStockUpdate + ", " + _AutoPriceUpdate + ", " + _UpdateTime + ") VALUES (@AutoUpdateAccounts, @AutoUpdateOrders, @AutoUpdateProducts, @AutoUpdateStock, @UpdateFrequency, @UpdateInterval, @ConfirmEmailText, @ConfirmReadyText, @AutoStockUpdate, @AutoPriceUpdate, @UpdateTime) SET @ID = SCOPE_IDENTITY();";
                IDbCommand contextCommand = DataConnection.Command(contextConnection, commandText);
                AddParameter(contextCommand, "AutoUpdateAccounts", web_sy.AutoUpdateAccounts);
                AddParameter(contextCommand, "AutoUpdateOrders", web_sy.AutoUpdateOrders);
                AddParameter(contextCommand, "AutoUpdateProducts", web_sy.AutoUpdateProducts);
                AddParameter(contextCommand, "AutoUpdateStock", web_sy.AutoUpdateStock);
                AddParameter(contextCommand, "UpdateFrequency", web_sy.UpdateFrequency);
                AddParameter(contextCommand, "UpdateInterval", web_sy.UpdateInterval);
                AddParameter(contextCommand, "ConfirmEmailText", web_sy.ConfirmEmailText);
                AddParameter(contextCommand, "ConfirmReadyText", web_sy.ConfirmReadyText);
                AddParameter(contextCommand, "AutoStockUpdate", web_sy.AutoStockUpdate);
                AddParameter(contextCommand, "AutoPriceUpdate", web_sy.AutoPriceUpdate);
                AddParameter(contextCommand, "UpdateTime", web_sy.UpdateTime);
                // The ID parameter is declared as an Int32 output with no input value, and its
                // handle is taken before execution so that its Value can be read afterwards.
                AddParameter(contextCommand, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter param = (IDataParameter)contextCommand.Parameters["ID"];
                contextConnection.Open();
                result = contextCommand.ExecuteNonQuery();
                // The ID is read inside the using block, after ExecuteNonQuery has filled the
                // output parameter and before the connection closes.
                web_sy.ID = (int)param.Value;
            }
            return (result > 0);
        }

        #endregion

        #region Update

        /// <summary>
        /// Overwrites all non-key columns of the row whose ID equals web_sy.ID; returns false when
        /// no row has that ID, because then zero rows are affected.
        /// </summary>
        public static bool Update(Web_Sy web_sy)
        {
            int result = -1;
            using (IDbConnection contextConnection = DataConnection.Connection())
            {
                string commandText = "UPDATE " + _tableName + " SET " + _AutoUpdateAccounts + "=@AutoUpdateAccounts, " + _AutoUpdateOrders + "=@AutoUpdateOrders, " + _AutoUpdateProducts + "=@AutoUpdateProducts, " + _AutoUpdateStock + "=@AutoUpdateStock, " + _UpdateFrequency + "=@UpdateFrequency, " + _UpdateInterval + "=@UpdateInterval, " + _ConfirmEmailText + "=@ConfirmEmailText, " + _ConfirmReadyText + "=@ConfirmReadyText, " + _AutoStockUpdate + "=@AutoStockUpdate, " + _AutoPriceUpdate + "=@AutoPriceUpdate, " + _UpdateTime + "=@UpdateTime WHERE " + _ID + "=@ID";
                IDbCommand contextCommand = DataConnection.Command(contextConnection, commandText);
                AddParameter(contextCommand, "ID", web_sy.ID);
                AddParameter(contextCommand, "AutoUpdateAccounts", web_sy.AutoUpdateAccounts);
                AddParameter(contextCommand, "AutoUpdateOrders", web_sy.AutoUpdateOrders);
                AddParameter(contextCommand, "AutoUpdateProducts", web_sy.AutoUpdateProducts);
                AddParameter(contextCommand, "AutoUpdateStock", web_sy.AutoUpdateStock);
                AddParameter(contextCommand, "UpdateFrequency", web_sy.UpdateFrequency);
                AddParameter(contextCommand, "UpdateInterval", web_sy.UpdateInterval);
                AddParameter(contextCommand, "ConfirmEmailText", web_sy.ConfirmEmailText);
                AddParameter(contextCommand, "ConfirmReadyText", web_sy.ConfirmReadyText);
                AddParameter(contextCommand, "AutoStockUpdate", web_sy.AutoStockUpdate);
                AddParameter(contextCommand, "AutoPriceUpdate", web_sy.AutoPriceUpdate);
                AddParameter(contextCommand, "UpdateTime", web_sy.UpdateTime);
                contextConnection.Open();
                result = contextCommand.ExecuteNonQuery();
            }
            return (result > 0);
        }

        #endregion

        #region Delete

        /// <summary>
        /// Deletes by ID only, ignoring the other fields of web_sy; the result is false when no row
        /// had that ID.
        /// </summary>
        public static bool Delete(Web_Sy web_sy)
        {
            int result = -1;
            using (IDbConnection contextConnection = DataConnection.Connection())
            {
                string commandText = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand contextCommand = DataConnection.Command(contextConnection, commandText);
                AddParameter(contextCommand, "ID", web_sy.ID);
                contextConnection.Open();
                result = contextCommand.ExecuteNonQuery();
            }
            return (result > 0);
        }

        #endregion

        #endregion

        #region Helper methods

        /// <summary>
        /// Builds one Web_Sy from the reader's current row. The ID is parsed without a DBNull
        /// check, so that column must hold a value. Every other column is assigned only when it is
        /// not DBNull, and otherwise the property keeps its Web_Sy default.
        /// </summary>
        private static Web_Sy ToObject(IDataReader reader)
        {
        	Web_Sy web_sy = new Web_Sy();
            web_sy.ID = int.Parse(reader[_ID].ToString());
            // Boolean columns go through ToString and then bool.Parse, so their text must be a
            // form bool.Parse accepts, such as True or False, or the parse throws.
            if (reader[_AutoUpdateAccounts] != DBNull.Value)
               web_sy.AutoUpdateAccounts = bool.Parse(reader[_AutoUpdateAccounts].ToString());
            if (reader[_AutoUpdateOrders] != DBNull.Value)
               web_sy.AutoUpdateOrders = bool.Parse(reader[_AutoUpdateOrders].ToString());
            if (reader[_AutoUpdateProducts] != DBNull.Value)
               web_sy.AutoUpdateProducts = bool.Parse(reader[_AutoUpdateProducts].ToString());
            if (reader[_AutoUpdateStock] != DBNull.Value)
               web_sy.AutoUpdateStock = bool.Parse(reader[_AutoUpdateStock].ToString());
            if (reader[_UpdateFrequency] != DBNull.Value)
               web_sy.UpdateFrequency = reader[_UpdateFrequency].ToString();
            // UpdateInterval is parsed with int.Parse, which throws on text that is not an integer
            // or that falls outside the Int32 range.
            if (reader[_UpdateInterval] != DBNull.Value)
               web_sy.UpdateInterval = int.Parse(reader[_UpdateInterval].ToString());
            if (reader[_ConfirmEmailText] != DBNull.Value)
               web_sy.ConfirmEmailText = reader[_ConfirmEmailText].ToString();
            if (reader[_ConfirmReadyText] != DBNull.Value)
               web_sy.ConfirmReadyText = reader[_ConfirmReadyText].ToString();
            if (reader[_AutoStockUpdate] != DBNull.Value)
               web_sy.AutoStockUpdate = bool.Parse(reader[_AutoStockUpdate].ToString());
            if (reader[_AutoPriceUpdate] != DBNull.Value)
               web_sy.AutoPriceUpdate = bool.Parse(reader[_AutoPriceUpdate].ToString());
            // DateTime.Parse works on the string form of the value, and both that ToString and the
            // Parse depend on the current culture.
            if (reader[_UpdateTime] != DBNull.Value)
               web_sy.UpdateTime = DateTime.Parse(reader[_UpdateTime].ToString());
            return web_sy;
        }

        /// <summary>
        /// Returns the object it is given unchanged; SelectById calls it directly, and LoadObjects
        /// calls it for each item of a list.
        /// </summary>
        private static Web_Sy LoadObject(Web_Sy web_sy)
        {
            return web_sy;
        }

        /// <summary>
        /// Copies the list into a new one, passing each item through LoadObject, so callers get a
        /// new list in the same order; an empty list yields an empty list.
        /// </summary>
        private static List<Web_Sy> LoadObjects(List<Web_Sy> web_sys)
        {
            List<Web_Sy> tmpWeb_Sys = new List<Web_Sy>();
            foreach (Web_Sy web_sy in web_sys)
            {
                tmpWeb_Sys.Add(LoadObject(web_sy));
            }
            return tmpWeb_Sys;
        }

        #endregion
    }
}
