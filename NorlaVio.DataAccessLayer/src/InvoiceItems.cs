/*
 * Maps rows of the InvoiceItems table to InvoiceItem entities and back, building SQL text from the
 * column-name fields below and binding the data values as parameters. Every query method opens its
 * own connection inside a using block and reads all rows through ToObject. It then passes the list
 * to LoadObjects, which sends each item through LoadObject into a new list. Filter and sort
 * columns are named by an InvoiceItemFields member, while comparison operators must pass
 * CheckOperator's fixed list before being joined into the SQL. Insert, Update and Delete each run
 * one statement and report success as at least one affected row, and Insert also writes the new
 * identity back onto the caller's object.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Exposes only static methods, so callers need no instance; the only state the methods share
    /// is the private table and column-name strings below.
    /// </summary>
    public class InvoiceItems : DataAccessObject
    {
        /// <summary>
        /// Table and column names are spliced directly into SQL text, so each string must match the
        /// database schema exactly, and changing one changes every statement that uses it.
        /// </summary>
        private static string _tableName = "InvoiceItems";
        private static string _ID = "ID";        
        private static string _InvoiceID = "InvoiceID";        
        private static string _StockCode = "StockCode";        
        private static string _Qty = "Qty";        
        private static string _Descrip = "Descrip";        
        private static string _Rate = "Rate";        
        private static string _ItemAmount = "ItemAmount";        
        private static string _GST = "GST";        
        private static string _GLCode = "GLCode";        
        
        /// <summary>
        /// Returns every row as a list in the order the database yields it; an empty table gives an
        /// empty list, not null.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.InvoiceItem> SelectAll()
        {
            List<NorlaVio.BusinessEntities.InvoiceItem> invoiceitems = new List<NorlaVio.BusinessEntities.InvoiceItem>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string storedProcedure = "SELECT * FROM " + DataAccessLayer.InvoiceItems._tableName;
                IDbCommand cmd = DataConnection.Command(conn, storedProcedure);
                conn.Open();
                // All rows are read inside the using block, because the connection is disposed
                // once the block ends.
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    invoiceitems.Add(ToObject(reader));
                }
            }

            return LoadObjects(invoiceitems);
        }



        /// <summary>
        /// Looks up one item by primary key, returning null when nothing usable is found.
        /// </summary>
        public static NorlaVio.BusinessEntities.InvoiceItem SelectById(int id)
        {
            NorlaVio.BusinessEntities.InvoiceItem invoiceitem = new NorlaVio.BusinessEntities.InvoiceItem();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string storedProcedure = string.Format("SELECT * FROM {0} WHERE {1}=@ID", DataAccessLayer.InvoiceItems._tableName, DataAccessLayer.InvoiceItems._ID);
                IDbCommand cmd = DataConnection.Command(conn, storedProcedure);
                AddParameter(cmd, "ID", id);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                // If several rows came back, the last one read wins; the key column is expected to
                // yield at most one.
                while (reader.Read())
                {
                    invoiceitem = ToObject(reader);
                }
            }

            // When no row was read, the item built before the query is the one tested here, so the
            // result is null as long as a new InvoiceItem starts with an ID of zero or less; a
            // stored row whose ID is 0 or negative would also come back as null.
            if (invoiceitem.ID > 0)
            {
                return LoadObject(invoiceitem);
            }
            else
            {
                return null;
            }
        }

        public static List<NorlaVio.BusinessEntities.InvoiceItem> SelectBy(NorlaVio.BusinessEntities.Constants.InvoiceItemFields fieldName, object value)
        {
            List<NorlaVio.BusinessEntities.InvoiceItem> invoiceitems = new List<NorlaVio.BusinessEntities.InvoiceItem>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // The enum member's name becomes the column name, so each InvoiceItemFields member
                // must spell a real column.
                string storedProcedure = "SELECT * FROM " + DataAccessLayer.InvoiceItems._tableName + " WHERE " + fieldName.ToString () + " = @value";
                IDbCommand cmd = DataConnection.Command(conn, storedProcedure);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    invoiceitems.Add(ToObject(reader));
                }
            }

            return LoadObjects(invoiceitems);
        }

        /// <summary>
        /// The operator text must be one of the accepted SQL comparisons such as "&lt;", "&gt;="
        /// or "LIKE", with the value still passed as a parameter.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.InvoiceItem> SelectBy(NorlaVio.BusinessEntities.Constants.InvoiceItemFields fieldName, string operatorType, object value)
        {            
            List<NorlaVio.BusinessEntities.InvoiceItem> invoiceitems = new List<NorlaVio.BusinessEntities.InvoiceItem>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                // CheckOperator runs while this string is built, before conn.Open, so an
                // unsupported operator throws ArgumentException and no query is sent; the using
                // block still disposes the connection.
                string storedProcedure = "SELECT * FROM " + DataAccessLayer.InvoiceItems._tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(conn, storedProcedure);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    invoiceitems.Add(ToObject(reader));
                }
            }

            return LoadObjects(invoiceitems);
        }        
        
        /// <summary>
        /// Same equality filter as the two-argument overload, with rows ordered by sortField; no
        /// ASC or DESC is appended, so SQL sorts ascending.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.InvoiceItem> SelectBy(NorlaVio.BusinessEntities.Constants.InvoiceItemFields fieldName, object value, NorlaVio.BusinessEntities.Constants.InvoiceItemFields sortField)
        {
            List<NorlaVio.BusinessEntities.InvoiceItem> invoiceitems = new List<NorlaVio.BusinessEntities.InvoiceItem>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string storedProcedure = "SELECT * FROM " + DataAccessLayer.InvoiceItems._tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, storedProcedure);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    invoiceitems.Add(ToObject(reader));
                }
            }

            return LoadObjects(invoiceitems);
        }

        public static List<NorlaVio.BusinessEntities.InvoiceItem> SelectBy(NorlaVio.BusinessEntities.Constants.InvoiceItemFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.InvoiceItemFields sortField)
        {
            List<NorlaVio.BusinessEntities.InvoiceItem> invoiceitems = new List<NorlaVio.BusinessEntities.InvoiceItem>();
            using (IDbConnection conn = DataConnection.Connection())
            {
                string storedProcedure = "SELECT * FROM " + DataAccessLayer.InvoiceItems._tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(conn, storedProcedure);
                AddParameter(cmd, "@value", value);
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    invoiceitems.Add(ToObject(reader));
                }
            }

            return LoadObjects(invoiceitems);
        }        
        
        /// <summary>
        /// Inserts every field except ID, then writes the database-generated identity into
        /// invoiceitem.ID, which the caller sees through the ref parameter.
        /// </summary>
        public static bool Insert(ref NorlaVio.BusinessEntities.InvoiceItem invoiceitem)
        {
            int rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                // SCOPE_IDENTITY, a SQL Server function, returns the identity created by this
                // INSERT in the current scope, so identities generated elsewhere do not end up in
                // @ID.
                string storedProcedure = "INSERT INTO " + DataAccessLayer.InvoiceItems._tableName + " (" + DataAccessLayer.InvoiceItems._InvoiceID + ", " + DataAccessLayer.InvoiceItems._StockCode + ", " + DataAccessLayer.InvoiceItems._Qty + ", " + DataAccessLayer.InvoiceItems._Descrip + ", " + DataAccessLayer.InvoiceItems._Rate + ", " + DataAccessLayer.InvoiceItems._ItemAmount + ", " + DataAccessLayer.InvoiceItems._GST + ", " + DataAccessLayer.InvoiceItems._GLCode + ") VALUES (@InvoiceID, @StockCode, @Qty, @Descrip, @Rate, @ItemAmount, @GST, @GLCode) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(conn, storedProcedure);                
                AddParameter(cmd, "InvoiceID", invoiceitem.InvoiceID);                
                AddParameter(cmd, "StockCode", invoiceitem.StockCode);                
                AddParameter(cmd, "Qty", invoiceitem.Qty);                
                AddParameter(cmd, "Descrip", invoiceitem.Descrip);                
                AddParameter(cmd, "Rate", invoiceitem.Rate);                
                AddParameter(cmd, "ItemAmount", invoiceitem.ItemAmount);                
                AddParameter(cmd, "GST", invoiceitem.GST);                
                AddParameter(cmd, "GLCode", invoiceitem.GLCode);                
                // ID is declared as an Int32 output parameter with no input value, then fetched
                // back by name so its Value can be read after execution.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter outputID = (IDataParameter)cmd.Parameters["ID"];
                conn.Open();
                // The count covers the rows inserted by the INSERT; the SET assignment adds none.
                rowsAffected = cmd.ExecuteNonQuery();
                // Read only after ExecuteNonQuery, since output parameter values are filled in
                // when the command completes.
                invoiceitem.ID = (int)outputID.Value;
            }

            return (rowsAffected > 0);
        }

        /// <summary>
        /// Overwrites all eight data columns of the row whose ID matches invoiceitem.ID; returns
        /// false when no row has that ID.
        /// </summary>
        public static bool Update(NorlaVio.BusinessEntities.InvoiceItem invoiceitem)
        {
            int rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string storedProcedure = "UPDATE " + DataAccessLayer.InvoiceItems._tableName + " SET " + DataAccessLayer.InvoiceItems._InvoiceID + "=@InvoiceID, " + DataAccessLayer.InvoiceItems._StockCode + "=@StockCode, " + DataAccessLayer.InvoiceItems._Qty + "=@Qty, " + DataAccessLayer.InvoiceItems._Descrip + "=@Descrip, " + DataAccessLayer.InvoiceItems._Rate + "=@Rate, " + DataAccessLayer.InvoiceItems._ItemAmount + "=@ItemAmount, " + DataAccessLayer.InvoiceItems._GST + "=@GST, " + DataAccessLayer.InvoiceItems._GLCode + "=@GLCode WHERE " + DataAccessLayer.InvoiceItems._ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(conn, storedProcedure);                
                AddParameter(cmd, "ID", invoiceitem.ID);                
                AddParameter(cmd, "InvoiceID", invoiceitem.InvoiceID);                
                AddParameter(cmd, "StockCode", invoiceitem.StockCode);                
                AddParameter(cmd, "Qty", invoiceitem.Qty);                
                AddParameter(cmd, "Descrip", invoiceitem.Descrip);                
                AddParameter(cmd, "Rate", invoiceitem.Rate);                
                AddParameter(cmd, "ItemAmount", invoiceitem.ItemAmount);                
                AddParameter(cmd, "GST", invoiceitem.GST);                
                AddParameter(cmd, "GLCode", invoiceitem.GLCode);                
                conn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }

            return (rowsAffected > 0);
        }

        /// <summary>
        /// Only invoiceitem.ID is used and the other properties are ignored; an ID with no row
        /// yields false rather than an error.
        /// </summary>
        public static bool Delete(NorlaVio.BusinessEntities.InvoiceItem invoiceitem)
        {
            int rowsAffected = 0;
            using (IDbConnection conn = DataConnection.Connection())
            {
                string storedProcedure = string.Format("DELETE FROM {0} WHERE {1}=@ID", DataAccessLayer.InvoiceItems._tableName, DataAccessLayer.InvoiceItems._ID);
                IDbCommand cmd = DataConnection.Command(conn, storedProcedure);
                AddParameter(cmd, "ID", invoiceitem.ID);
                conn.Open();
                rowsAffected = cmd.ExecuteNonQuery();
            }

            return (rowsAffected > 0);
        }

        
        /// <summary>
        /// Builds one entity from the reader's current row; ID is parsed without a DBNull check, so
        /// the row must carry a value there, while each other column is copied only when non-null,
        /// leaving the property at its constructed value otherwise.
        /// </summary>
        private static NorlaVio.BusinessEntities.InvoiceItem ToObject(IDataReader reader)
        {
            NorlaVio.BusinessEntities.InvoiceItem invoiceitem = new NorlaVio.BusinessEntities.InvoiceItem();
            // Every value goes through ToString and then a Parse call, so its text form must suit
            // the target type; for example, an integer 42 becomes "42" and parses back to 42.
            invoiceitem.ID = Int32.Parse(reader[DataAccessLayer.InvoiceItems._ID].ToString());            
            if (reader[DataAccessLayer.InvoiceItems._InvoiceID] != DBNull.Value)
            {
                invoiceitem.InvoiceID = Int32.Parse(reader[DataAccessLayer.InvoiceItems._InvoiceID].ToString());
            }
            if (reader[DataAccessLayer.InvoiceItems._StockCode] != DBNull.Value)
            {
                invoiceitem.StockCode = Int32.Parse(reader[DataAccessLayer.InvoiceItems._StockCode].ToString());
            }
            if (reader[DataAccessLayer.InvoiceItems._Qty] != DBNull.Value)
            {
                invoiceitem.Qty = Decimal.Parse(reader[DataAccessLayer.InvoiceItems._Qty].ToString());
            }
            if (reader[DataAccessLayer.InvoiceItems._Descrip] != DBNull.Value)
            {
                invoiceitem.Descrip = reader[DataAccessLayer.InvoiceItems._Descrip].ToString();
            }
            if (reader[DataAccessLayer.InvoiceItems._Rate] != DBNull.Value)
            {
                invoiceitem.Rate = Decimal.Parse(reader[DataAccessLayer.InvoiceItems._Rate].ToString());
            }
            if (reader[DataAccessLayer.InvoiceItems._ItemAmount] != DBNull.Value)
            {
                invoiceitem.ItemAmount = Decimal.Parse(reader[DataAccessLayer.InvoiceItems._ItemAmount].ToString());
            }
            if (reader[DataAccessLayer.InvoiceItems._GST] != DBNull.Value)
            {
                // A bit column read as a bool gives "True" or "False", both of which Boolean.Parse
                // accepts.
                invoiceitem.GST = Boolean.Parse(reader[DataAccessLayer.InvoiceItems._GST].ToString());
            }
            if (reader[DataAccessLayer.InvoiceItems._GLCode] != DBNull.Value)
            {
                invoiceitem.GLCode = Int32.Parse(reader[DataAccessLayer.InvoiceItems._GLCode].ToString());
            }

            return invoiceitem;
        }

        /// <summary>
        /// Returns the same instance unchanged; every select method routes its results through
        /// here, so per-item loading added in this method reaches all queries.
        /// </summary>
        private static NorlaVio.BusinessEntities.InvoiceItem LoadObject(NorlaVio.BusinessEntities.InvoiceItem invoiceitem)
        {
            return invoiceitem;
        }

        /// <summary>
        /// Normalises the operator and checks it against a fixed list: " like " becomes "LIKE" and
        /// is returned, null becomes an empty string and is rejected, and anything else, such as
        /// "IN", throws ArgumentException.
        /// </summary>
        private static string CheckOperator(string operatorType)
        {
            string op = (operatorType ?? string.Empty).Trim().ToUpperInvariant();
            switch (op)
            {
                case "=":
                case "<>":
                case "!=":
                case "<":
                case ">":
                case "<=":
                case ">=":
                case "LIKE":
                case "NOT LIKE":
                    return op;
            }
            throw new ArgumentException("Unsupported comparison operator.", "operatorType");
        }

        /// <summary>
        /// Returns a new list with the same order and count as the input, one entry per item after
        /// LoadObject; an empty input gives an empty list.
        /// </summary>
        private static List<NorlaVio.BusinessEntities.InvoiceItem> LoadObjects(List<NorlaVio.BusinessEntities.InvoiceItem> invoiceitems)
        {
            List<NorlaVio.BusinessEntities.InvoiceItem> returnInvoiceItems = new List<NorlaVio.BusinessEntities.InvoiceItem>();
            foreach (NorlaVio.BusinessEntities.InvoiceItem curInvoiceItem in invoiceitems)
            {
                returnInvoiceItems.Add(LoadObject(curInvoiceItem));
            }

            return returnInvoiceItems;
        }
    }
}
