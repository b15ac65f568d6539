/*
 * Maps rows of the SupplierItems table to SupplierItem entities and back, using SQL text built
 * from the table and column name fields below. Each query method opens its own connection from
 * DataConnection and binds values with AddParameter. It turns every row read into an entity
 * through ToObject, then passes the results through LoadObjects or LoadObject before returning.
 * Insert writes the database-assigned key back into the caller's object, while Update and Delete
 * find rows by ID and report whether any row changed.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    public class SupplierItems : DataAccessObject
    {
        /// <summary>
        /// Table and column names used to build every SQL string here and to index reader columns
        /// in ToObject, so each must match the database schema.
        /// </summary>
        private static string _tableName = "SupplierItems";
        private static string _ID = "ID";
        private static string _SupplierID = "SupplierID";
        private static string _StockItemID = "StockItemID";
        private static string _SupplierStockCode = "SupplierStockCode";

        #region CRUD Methods

        /// <summary>
        /// Reads every row of the table; an empty table gives an empty list, not null.
        /// </summary>
        public static List<SupplierItem> SelectAll() {
            List<SupplierItem> supplieritems = new List<SupplierItem>();

            using (IDbConnection connection = DataConnection.Connection()) {
                string procedureName = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, procedureName);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read()) {
                    supplieritems.Add(ToObject(reader));
                }
            }

            return LoadObjects(supplieritems);
        }

        /// <summary>
        /// Returns the row whose ID equals id, or null. The loop keeps the last row read, and the
        /// ID &gt; 0 check afterwards decides between that item and null, so a row whose ID is zero
        /// or negative is also reported as not found.
        /// </summary>
        public static SupplierItem SelectById(int id)
        {
            SupplierItem supplieritem = new SupplierItem();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string procedureName = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand command = DataConnection.Command(connection, procedureName);
                AddParameter(command, "ID", id);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    supplieritem = ToObject(reader);
                }
            }

            // With no matching row, supplieritem is still the freshly constructed object, so null
            // comes back as long as a new SupplierItem's ID is not positive.
            if (supplieritem.ID > 0)
            {
                return LoadObject(supplieritem);
            }

            return null;
        }


        public static List<SupplierItem> SelectBy(Constants.SupplierItemFields fieldName, object value)
        {
            List<SupplierItem> supplieritems = new List<SupplierItem>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string procedureName = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";

                IDbCommand command = DataConnection.Command(connection, procedureName);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    supplieritems.Add(ToObject(reader));
                }
            }

           return LoadObjects(supplieritems);
        }

        public static List<SupplierItem> SelectBy(Constants.SupplierItemFields fieldName, string operatorType, object value)
        {
            List<SupplierItem> supplieritems = new List<SupplierItem>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                // The operator goes into the SQL as the text CheckOperator returns, while the
                // compared value stays a bound parameter.
                string procedureName = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";

                IDbCommand command = DataConnection.Command(connection, procedureName);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                   supplieritems.Add(ToObject(reader));
                }
            }

           return LoadObjects(supplieritems);
        }

        /// <summary>
        /// Same equality filter as above, with rows ordered by the sortField column, which SQL
        /// sorts ascending when no direction is given.
        /// </summary>
        public static List<SupplierItem> SelectBy(Constants.SupplierItemFields fieldName, object value,  Constants.SupplierItemFields sortField)
        {
            List<SupplierItem> supplieritems = new List<SupplierItem>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string procedureName = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;

                IDbCommand command = DataConnection.Command(connection, procedureName);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                   supplieritems.Add(ToObject(reader));
                }
            }

           return LoadObjects(supplieritems);
        }

         /// <summary>
         /// Combines the operator filter with ordering by sortField.
         /// </summary>
         public static List<SupplierItem> SelectBy(Constants.SupplierItemFields fieldName, string operatorType, object value, Constants.SupplierItemFields sortField)
        {
            List<SupplierItem> supplieritems = new List<SupplierItem>();

            using (IDbConnection connection = DataConnection.Connection())
            {
                string procedureName = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;

                IDbCommand command = DataConnection.Command(connection, procedureName);
                AddParameter(command, "@value", value);

                connection.Open();
                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                   supplieritems.Add(ToObject(reader));
                }
            }

           return LoadObjects(supplieritems);
        }

        /// <summary>
        /// Inserts the three data columns and lets the database assign the key; the item is passed
        /// by ref and its ID is overwritten with the new value.
        /// </summary>
        public static bool Insert(ref SupplierItem supplieritem) {
            int rowAffected = 0;

            using (IDbConnection connection = DataConnection.Connection()) {
                // SCOPE_IDENTITY is the SQL Server function giving the identity value created by
                // this insert in the current scope, so an insert made elsewhere at the same time
                // does not put its key into @ID.
                string procedureName = "INSERT INTO " + _tableName + " (" +_SupplierID + ", " + _StockItemID + ", " + _SupplierStockCode + ") VALUES (@SupplierID, @StockItemID, @SupplierStockCode) SET @ID = SCOPE_IDENTITY();";

                IDbCommand command = DataConnection.Command(connection, procedureName);

                AddParameter(command, "SupplierID", supplieritem.SupplierID);
                AddParameter(command, "StockItemID", supplieritem.StockItemID);
                AddParameter(command, "SupplierStockCode", supplieritem.SupplierStockCode);
                
                // Output parameter with no input value; it is declared Int32 to match the int cast
                // below.
                AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter output = (IDataParameter)command.Parameters["ID"];

                connection.Open();
                rowAffected = command.ExecuteNonQuery();

                // Read after ExecuteNonQuery, because output values are filled only once the
                // command has run; if the database assigns 42 to the new row, supplieritem.ID
                // becomes 42.
                supplieritem.ID = (int)output.Value;
            }

            // ExecuteNonQuery counts the rows affected by the INSERT, so true means a row was
            // written.
            return rowAffected > 0;
        }

        /// <summary>
        /// Overwrites all three data columns of the row with the item's ID; returns false when no
        /// row has that ID.
        /// </summary>
        public static bool Update(SupplierItem supplieritem) {
            int rowAffected = 0;

            using (IDbConnection connection = DataConnection.Connection()) {
                string procedureName = "UPDATE " + _tableName + " SET "+ _SupplierID + "=@SupplierID, " + _StockItemID + "=@StockItemID, " + _SupplierStockCode + "=@SupplierStockCode WHERE " + _ID + "=@ID";

                IDbCommand command = DataConnection.Command(connection, procedureName);

                AddParameter(command, "ID", supplieritem.ID);
                 AddParameter(command, "SupplierID", supplieritem.SupplierID);
                 AddParameter(command, "StockItemID", supplieritem.StockItemID);
                 AddParameter(command, "SupplierStockCode", supplieritem.SupplierStockCode);
                
                connection.Open();
                rowAffected = command.ExecuteNonQuery();
            }

            return rowAffected > 0;
        }

        /// <summary>
        /// Only the item's ID is used to find the row; its other properties are ignored.
        /// </summary>
        public static bool Delete(SupplierItem supplieritem) {
            int rowAffected = 0;

            using (IDbConnection connection = DataConnection.Connection()) {
                string procedureName = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

                IDbCommand command = DataConnection.Command(connection, procedureName);

                AddParameter(command, "ID",supplieritem.ID);
                
                connection.Open();
                rowAffected = command.ExecuteNonQuery();
            }

            return rowAffected > 0;
        }


        #endregion /* CRUD Methods */


        #region Helper Methods

        /// <summary>
        /// Builds one entity from the reader's current row. ID is parsed without a DBNull check, so
        /// that column must hold a value; a DBNull in any other column leaves that property at
        /// whatever a new SupplierItem holds. Values go through ToString and int.Parse, so a
        /// SupplierID cell of 7 becomes the text "7" and then the integer 7.
        /// </summary>
        private static SupplierItem ToObject(IDataReader reader) {
            SupplierItem supplieritem = new SupplierItem();

            supplieritem.ID = int.Parse(reader[_ID].ToString());
            
            if (reader[_SupplierID] != DBNull.Value) {
               supplieritem.SupplierID = int.Parse(reader[_SupplierID].ToString());
           }
           if (reader[_StockItemID] != DBNull.Value) {
               supplieritem.StockItemID = int.Parse(reader[_StockItemID].ToString());
           }
           if (reader[_SupplierStockCode] != DBNull.Value) {
               supplieritem.SupplierStockCode = reader[_SupplierStockCode].ToString();
           }
           
            return supplieritem;
        }

         /// <summary>
         /// Returns the item unchanged; SelectById and LoadObjects send every entity they return
         /// through it.
         /// </summary>
         private static SupplierItem LoadObject(SupplierItem supplieritem) {
            return supplieritem;
        }

        /// <summary>
        /// Passes each item through LoadObject into a new list, keeping the order in which the
        /// reader produced the rows.
        /// </summary>
        private static List<SupplierItem> LoadObjects(List<SupplierItem> supplieritems) {
            List<SupplierItem> result = new List<SupplierItem>();

            foreach (SupplierItem supplieritem in supplieritems) {
                result.Add(LoadObject(supplieritem));
            }

            return result;
        }

        #endregion /* Helper Methods */
    }
}
