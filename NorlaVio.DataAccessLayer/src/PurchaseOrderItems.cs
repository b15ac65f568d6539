/*
 * Reads and writes rows of the PurchaseOrderItems table as PurchaseOrderItem objects, using SQL
 * text assembled from the static column-name strings and values bound as parameters. Every public
 * method opens its own connection from DataConnection inside a using block, builds one statement,
 * binds values with AddParameter and runs it, so no connection or transaction is shared between
 * calls. Each query sends every row through ToObject, then through LoadObjects or LoadObject
 * before returning. Insert, Update and Delete report success as an affected-row count above zero,
 * and Insert also writes the database-generated identity back into the caller's object.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;
using System.Data.SqlClient;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// All members are static and there is no instance state, so callers use the class name
    /// directly and concurrent calls share only the read-only-in-practice column-name strings.
    /// </summary>
    public class PurchaseOrderItems : DataAccessObject
    {
        //the names of your database table
        private static string _tableName = "PurchaseOrderItems";
        //the names of your database columns
        private static string _ID = "ID";
        private static string _PurchaseOrderID = "PurchaseOrderID";
        private static string _OrderQty = "OrderQty";
        private static string _ProductID = "ProductID";
        private static string _ProductDesc = "ProductDesc";
        private static string _BarCode = "BarCode";
        private static string _SupplierCode = "SupplierCode";
        private static string _ItemCost = "ItemCost";
        private static string _ItemTotal = "ItemTotal";
        private static string _NoGST = "NoGST";
        private static string _BuyUnits = "BuyUnits";
        private static string _DeliveredQty = "DeliveredQty";
        /// <summary>
        /// These strings are used both to build SQL and to look up reader columns in ToObject, so
        /// each must match the table's real column name exactly. PurchaseOrders is a separate
        /// column from PurchaseOrderID, and both are handled as int.
        /// </summary>
        private static string _PurchaseOrders = "PurchaseOrders";
        private static string _GLCode = "GLCode";

        #region Public Methods

        /// <summary>
        /// Loads every row of the table with no filter, so an empty table gives an empty list, not
        /// null.
        /// </summary>
        public static List<PurchaseOrderItem> SelectAll()
        {
            List<PurchaseOrderItem> purchaseorderitems = new List<PurchaseOrderItem>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // With no ORDER BY, the row order is whatever the database returns and should not
                // be relied on.
                string sqlStatement = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(connection, sqlStatement);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {    
                    //call ToObject to create object from data in DataReader
                    purchaseorderitems.Add(ToObject(reader));
                }
            }
            // LoadObjects copies the items into a new list, passing each one through LoadObject,
            // so the list returned is not the one filled above.
            return LoadObjects(purchaseorderitems);
        }

        /// <summary>
        /// Returns the single item whose ID matches, or null when no row matches.
        /// </summary>
        public static PurchaseOrderItem SelectById(int id)
        {
            PurchaseOrderItem purchaseorderitem = new PurchaseOrderItem();

            using (IDbConnection connection = DataConnection.Connection())
            {   string sqlStatement = string.Format("SELECT * FROM {0} WHERE {1}=@ID", 
                                                     _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(connection, sqlStatement);
                    // The parameter is named without the @ prefix here while the SelectBy
                    // overloads use "@value", so AddParameter is relied on to bind both spellings
                    // to the @ placeholders in the SQL.
                    AddParameter(cmd, "ID", id);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                // ID is the key, so at most one row is expected; if several came back, the last
                // one read would win.
                while (reader.Read())
                {
                    //call ToObject to create object from data in DataReader
                    purchaseorderitem = ToObject(reader);
                }
            }
            // When no row was read, the freshly constructed item is still held here, and it
            // produces null as long as its ID is not positive. Any row with a positive ID goes
            // through LoadObject before it is returned.
            if (purchaseorderitem.ID > 0)
                return LoadObject(purchaseorderitem);
            return null;
        }

        /// <summary>  
        /// Select data by unique field so either 0 or 1 rows are returned
        /// </summary>  
        /// <param name="fieldName">a member of Constants.PurchaseOrderItemFields enum</param>  
        /// <param name="value">a valid value for the field</param>  
        /// <returns>a List of type PurchaseOrderItem</returns>  
        public static List<PurchaseOrderItem> SelectBy(
            PurchaseOrderItemFields fieldName, object value)
        {
            List<PurchaseOrderItem> purchaseorderitems = new List<PurchaseOrderItem>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // fieldName.ToString() gives the enum member's name, so each
                // PurchaseOrderItemFields member must be spelled exactly like its column. For
                // example, SelectBy(PurchaseOrderItemFields.ProductID, 42) runs "SELECT * FROM
                // PurchaseOrderItems WHERE ProductID = @value" with @value bound to 42. Any number
                // of matching rows is returned.
                string sqlStatement = "SELECT * FROM " + _tableName + " WHERE " +
                                       fieldName.ToString() + " = @value";
                IDbCommand cmd = DataConnection.Command(connection, sqlStatement);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    //call ToObject to create object from data in DataReader
                    purchaseorderitems.Add(ToObject(reader));
                }
            }
            return LoadObjects(purchaseorderitems);
        }

        public static List<PurchaseOrderItem> SelectBy(
           PurchaseOrderItemFields fieldName, string operatorType, object value)
        {
            List<PurchaseOrderItem> purchaseorderitems = new List<PurchaseOrderItem>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The resulting text has the form "WHERE DeliveredQty <op> @value", where <op> is
                // CheckOperator's return value. The value itself is always bound as a parameter,
                // never pasted into the SQL.
                string sqlStatement = "SELECT * FROM " + _tableName + " WHERE " +
                                       fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(connection, sqlStatement);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    //call ToObject to create object from data in DataReader
                    purchaseorderitems.Add(ToObject(reader));
                }
            }
            return LoadObjects(purchaseorderitems);
        }
        /// <summary>
        /// Combines two conditions. joinOperand is placed verbatim between them, so it must be a
        /// SQL logical keyword such as AND or OR.
        /// </summary>
        public static  List<PurchaseOrderItem> SelectBy(
             PurchaseOrderItemFields fieldName1, string operatorType1, object value1,
             string joinOperand,
             PurchaseOrderItemFields fieldName2, string operatorType2, object value2)
        {
            List<PurchaseOrderItem> purchaseorderitems = new List<PurchaseOrderItem>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // For example, fields PurchaseOrderID and DeliveredQty with joinOperand "AND" give
                // "WHERE PurchaseOrderID <op1> @value1  AND DeliveredQty <op2> @value2". Each <op>
                // is CheckOperator's result for its operator argument, and the two values are
                // bound separately below.
                string sqlStatement = "SELECT * FROM " + _tableName +
                    " WHERE " + fieldName1.ToString() + " " + CheckOperator(operatorType1) + " @value1  " +
                    joinOperand + " " + fieldName2.ToString() + " " + CheckOperator(operatorType2) +
                    " @value2";
                IDbCommand cmd = DataConnection.Command(connection, sqlStatement);
                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    //call ToObject to create object from data in DataReader
                    purchaseorderitems.Add(ToObject(reader));
                }
            }
            return LoadObjects(purchaseorderitems);
        }

        /// <summary>
        /// Equality filter as in the two-argument overload, with the rows sorted ascending by
        /// sortField (no direction is given in the SQL).
        /// </summary>
        public static List<PurchaseOrderItem> SelectBy(
        PurchaseOrderItemFields fieldName, object value, PurchaseOrderItemFields sortField)
        {
            List<PurchaseOrderItem> purchaseorderitems = new List<PurchaseOrderItem>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // sortField also goes in through ToString(), so it too must name a real column.
                // For example, filtering on PurchaseOrderID and sorting by ProductID gives "...
                // WHERE PurchaseOrderID = @value ORDER BY ProductID".
                string sqlStatement = "SELECT * FROM " + _tableName + " WHERE " +
                    fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(connection, sqlStatement);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    //call ToObject to create object from data in DataReader
                    purchaseorderitems.Add(ToObject(reader));
                }
            }
            return LoadObjects(purchaseorderitems);
        }

        /// <summary>
        /// Combines the CheckOperator comparison with an ascending ORDER BY on sortField.
        /// </summary>
        public static List<PurchaseOrderItem> SelectBy(
            PurchaseOrderItemFields fieldName, string operatorType, object value,
             PurchaseOrderItemFields sortField)
        {
            List<PurchaseOrderItem> purchaseorderitems = new List<PurchaseOrderItem>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlStatement = "SELECT * FROM " + _tableName + " WHERE " +
                    fieldName.ToString() + " " + CheckOperator(operatorType) + " @value" +
                    " ORDER BY " + sortField.ToString();
                IDbCommand cmd = DataConnection.Command(connection, sqlStatement);
                AddParameter(cmd, "@value", value);
                connection.Open();
                IDataReader reader = cmd.ExecuteReader();
                while (reader.Read())
                {
                    //call ToObject to create object from data in DataReader
                    purchaseorderitems.Add(ToObject(reader));
                }
            }
            return LoadObjects(purchaseorderitems);
        }

        /// <summary>
        /// The item is passed by ref, and its ID is overwritten with the identity the database
        /// generates for the new row.
        /// </summary>
        public static bool Insert(ref PurchaseOrderItem purchaseorderitem)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // ID is left out of the column list because the database assigns it. The trailing
                // SET @ID = SCOPE_IDENTITY() runs in the same batch, so it captures the identity
                // from this insert rather than from inserts made on other connections.
                string sqlStatement = "INSERT INTO " + _tableName +
                    " (" + _PurchaseOrderID + ", " +
                    _OrderQty + ", " +
                    _ProductID + ", " +
                    _ProductDesc + ", " +
                    _BarCode + ", " +
                    _SupplierCode + ", " +
                    _ItemCost + ", " +
                    _ItemTotal + ", " +
                    _NoGST + ", " +
                    _BuyUnits + ", " +
                    _DeliveredQty + ", " +
                    _PurchaseOrders + ", " +
                    _GLCode + 
                    ") VALUES (@PurchaseOrderID, @OrderQty, @ProductID, @ProductDesc, @BarCode, @SupplierCode, @ItemCost, @ItemTotal, @NoGST, @BuyUnits, @DeliveredQty, @PurchaseOrders, @GLCode) SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(connection, sqlStatement);
                AddParameter(cmd, "PurchaseOrderID", purchaseorderitem.PurchaseOrderID);
                AddParameter(cmd, "OrderQty", purchaseorderitem.OrderQty);
                AddParameter(cmd, "ProductID", purchaseorderitem.ProductID);
                AddParameter(cmd, "ProductDesc", purchaseorderitem.ProductDesc);
                AddParameter(cmd, "BarCode", purchaseorderitem.BarCode);
                AddParameter(cmd, "SupplierCode", purchaseorderitem.SupplierCode);
                AddParameter(cmd, "ItemCost", purchaseorderitem.ItemCost);
                AddParameter(cmd, "ItemTotal", purchaseorderitem.ItemTotal);
                AddParameter(cmd, "NoGST", purchaseorderitem.NoGST);
                AddParameter(cmd, "BuyUnits", purchaseorderitem.BuyUnits);
                AddParameter(cmd, "DeliveredQty", purchaseorderitem.DeliveredQty);
                AddParameter(cmd, "PurchaseOrders", purchaseorderitem.PurchaseOrders);
                AddParameter(cmd, "GLCode", purchaseorderitem.GLCode);
                // Output parameter with no input value. The database fills it through the SET @ID
                // statement at the end of the SQL.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                // The parameter is fetched back by the name "ID", so this depends on AddParameter
                // registering it under that exact key. The reference is kept so the value can be
                // read once the command has run.
                IDataParameter output_id = (IDataParameter)cmd.Parameters["ID"];
                connection.Open();
                result = cmd.ExecuteNonQuery();
                // The output value can only be read after ExecuteNonQuery completes. The cast to
                // int expects SCOPE_IDENTITY to have produced a value, which it does once the
                // INSERT has added a row.
                purchaseorderitem.ID = (int)output_id.Value;
            }
            // ExecuteNonQuery returns the affected-row count, so a successful insert gives 1 and
            // returns true.
            return (result > 0);
        }

        /// <summary>
        /// Overwrites every column except ID with the item's current values, so any property left
        /// at its default is written as that default.
        /// </summary>
        public static bool Update(PurchaseOrderItem purchaseorderitem)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The row is chosen only by ID. An item whose ID matches no row changes nothing,
                // and the method returns false.
                string sqlStatement = "UPDATE " + _tableName + " SET " +
                    _PurchaseOrderID + "=@PurchaseOrderID, " +
                    _OrderQty + "=@OrderQty, " +
                    _ProductID + "=@ProductID, " +
                    _ProductDesc + "=@ProductDesc, " +
                    _BarCode + "=@BarCode, " +
                    _SupplierCode + "=@SupplierCode, " +
                    _ItemCost + "=@ItemCost, " +
                    _ItemTotal + "=@ItemTotal, " +
                    _NoGST + "=@NoGST, " +
                    _BuyUnits + "=@BuyUnits, " +
                    _DeliveredQty + "=@DeliveredQty, " +
                    _PurchaseOrders + "=@PurchaseOrders, " +
                    _GLCode + "=@GLCode WHERE " +
                    _ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(connection, sqlStatement);
                AddParameter(cmd, "ID", purchaseorderitem.ID);
                AddParameter(cmd, "PurchaseOrderID", purchaseorderitem.PurchaseOrderID);
                AddParameter(cmd, "OrderQty", purchaseorderitem.OrderQty);
                AddParameter(cmd, "ProductID", purchaseorderitem.ProductID);
                AddParameter(cmd, "ProductDesc", purchaseorderitem.ProductDesc);
                AddParameter(cmd, "BarCode", purchaseorderitem.BarCode);
                AddParameter(cmd, "SupplierCode", purchaseorderitem.SupplierCode);
                AddParameter(cmd, "ItemCost", purchaseorderitem.ItemCost);
                AddParameter(cmd, "ItemTotal", purchaseorderitem.ItemTotal);
                AddParameter(cmd, "NoGST", purchaseorderitem.NoGST);
                AddParameter(cmd, "BuyUnits", purchaseorderitem.BuyUnits);
                AddParameter(cmd, "DeliveredQty", purchaseorderitem.DeliveredQty);
                AddParameter(cmd, "PurchaseOrders", purchaseorderitem.PurchaseOrders);
                AddParameter(cmd, "GLCode", purchaseorderitem.GLCode);
                connection.Open();
                result = cmd.ExecuteNonQuery();
            }
            // True when at least one row matched the ID and was updated.
            return (result > 0);
        }

        /// <summary>
        /// Only the item's ID is used; all other properties are ignored.
        /// </summary>
        public static bool Delete(PurchaseOrderItem purchaseorderitem)
        {
            int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
                string sqlStatement = string.Format("DELETE FROM {0} WHERE {1}=@ID", 
                                            _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(connection, sqlStatement);
                // An ID that matches no row deletes nothing, so the method returns false rather
                // than throwing.
                AddParameter(cmd, "ID", purchaseorderitem.ID);
                connection.Open();
                result = cmd.ExecuteNonQuery();
            }
            // The object passed in is not changed, and it keeps its old ID after the row is gone.
            return (result > 0);
        }

        #endregion

        #region Private Methods

        /// <summary>
        /// Builds one item from the reader's current row, so the caller must already have called
        /// Read() and got true. Columns are looked up by name, so the row's column order does not
        /// matter.
        /// </summary>
        private static PurchaseOrderItem ToObject(IDataReader reader)
        {
            PurchaseOrderItem purchaseorderitem = new PurchaseOrderItem();

            // ID is parsed with no DBNull check, so every row must have a non-null integer ID. An
            // empty value would make int.Parse throw.
            purchaseorderitem.ID = int.Parse(reader[_ID].ToString());
            if (reader[_PurchaseOrderID] != DBNull.Value)
            {
                purchaseorderitem.PurchaseOrderID = int.Parse(reader[_PurchaseOrderID].ToString());
            }
            if (reader[_OrderQty] != DBNull.Value)
            {
                // Each nullable column is converted through its text form, with ToString and Parse
                // both using the current culture so the value survives the round trip; for
                // example, 12.50 becomes "12.50" and then 12.50m. A column holding DBNull is
                // skipped, so that property keeps whatever value the PurchaseOrderItem constructor
                // gave it.
                purchaseorderitem.OrderQty = decimal.Parse(reader[_OrderQty].ToString());
            }
            if (reader[_ProductID] != DBNull.Value)
            {
                purchaseorderitem.ProductID = int.Parse(reader[_ProductID].ToString());
            }
            if (reader[_ProductDesc] != DBNull.Value)
            {
                purchaseorderitem.ProductDesc = reader[_ProductDesc].ToString();
            }
            if (reader[_BarCode] != DBNull.Value)
            {
                purchaseorderitem.BarCode = reader[_BarCode].ToString();
            }
            if (reader[_SupplierCode] != DBNull.Value)
            {
                purchaseorderitem.SupplierCode = reader[_SupplierCode].ToString();
            }
            if (reader[_ItemCost] != DBNull.Value)
            {
                purchaseorderitem.ItemCost = decimal.Parse(reader[_ItemCost].ToString());
            }
            if (reader[_ItemTotal] != DBNull.Value)
            {
                purchaseorderitem.ItemTotal = decimal.Parse(reader[_ItemTotal].ToString());
            }
            if (reader[_NoGST] != DBNull.Value)
            {
                // bool.Parse accepts only "True" or "False" in any letter case, which is the text
                // a boolean column value produces. A column read as a number would give text like
                // "1" and throw.
                purchaseorderitem.NoGST = bool.Parse(reader[_NoGST].ToString());
            }
            if (reader[_BuyUnits] != DBNull.Value)
            {
                purchaseorderitem.BuyUnits = int.Parse(reader[_BuyUnits].ToString());
            }
            if (reader[_DeliveredQty] != DBNull.Value)
            {
                purchaseorderitem.DeliveredQty = decimal.Parse(reader[_DeliveredQty].ToString());
            }
            if (reader[_PurchaseOrders] != DBNull.Value)
            {
                purchaseorderitem.PurchaseOrders = int.Parse(reader[_PurchaseOrders].ToString());
            }
            if (reader[_GLCode] != DBNull.Value)
            {
                purchaseorderitem.GLCode = int.Parse(reader[_GLCode].ToString());
            }

            return purchaseorderitem;
        }

        /// <summary>
        /// Returns the item it is given without changing it. SelectById and LoadObjects send every
        /// loaded item through here.
        /// </summary>
        private static PurchaseOrderItem LoadObject(PurchaseOrderItem purchaseorderitem)
        {
            return purchaseorderitem;
        }

        /// <summary>
        /// Builds a new list in the same order as the input. An empty input gives an empty list.
        /// </summary>
        private static List<PurchaseOrderItem> LoadObjects(List<PurchaseOrderItem> purchaseorderitems)
        {
            List<PurchaseOrderItem> temppurchaseorderitems = new List<PurchaseOrderItem>();
            foreach (PurchaseOrderItem purchaseorderitem in purchaseorderitems)
                temppurchaseorderitems.Add(LoadObject(purchaseorderitem));
            return temppurchaseorderitems;
        }

        #endregion
    }
}
