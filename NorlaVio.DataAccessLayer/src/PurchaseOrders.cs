/*
 * Reads and writes rows of the PurchaseOrders table as PurchaseOrder objects. It uses
 * DataConnection for provider-specific connections and commands, and AddParameter and
 * CheckOperator from DataAccessObject for parameters and comparison operators. Each public method
 * opens its own connection in a using block, runs one statement and closes it, so no connection or
 * transaction spans two calls. Reads map each row through ToObject and then pass the results
 * through LoadObjects or LoadObject. Writes report success as at least one affected row, and
 * Insert writes the generated key back into the caller's object.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    /// Data Access Object (DAO) PurchaseOrders
    /// </summary>
	public class PurchaseOrders : DataAccessObject
	{
        #region Table and Table Field Names

        /// <summary>
        /// These column names build every SQL statement and index the reader in ToObject. The
        /// matching @ parameter names are written out separately in Insert and Update, so renaming
        /// a column means changing both places.
        /// </summary>
        private static string _tableName = "PurchaseOrders";
        private static string _ID = "ID";
        private static string _PONumber = "PONumber";
        private static string _OrderDate = "OrderDate";
        private static string _OrderTotal = "OrderTotal";
        private static string _OrderGST = "OrderGST";
        private static string _DeliveryDate = "DeliveryDate";
        private static string _SupplierID = "SupplierID";
        private static string _PaymentTerms = "PaymentTerms";
        private static string _FreightCost = "FreightCost";
        private static string _FreightBy = "FreightBy";
        private static string _POCompleted = "POCompleted";
        private static string _Printed = "Printed";
        private static string _ProjectID = "ProjectID";
        private static string _JobID = "JobID";
        private static string _EquipmentID = "EquipmentID";
        private static string _CustomerID = "CustomerID";
        private static string _Approved = "Approved";
        private static string _ApprovedBy = "ApprovedBy";

        #endregion

        #region SelectAll / SelectById Methods

        /// <summary>
        /// Gets all PurchaseOrders.
        /// </summary>
        public static List<PurchaseOrder> SelectAll()
        {
            // Rows are added in reader order. An empty table gives an empty list, never null.
            List<PurchaseOrder> purchaseorders = new List<PurchaseOrder>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                string text = "SELECT * FROM " + _tableName;
                IDbCommand cmd = DataConnection.Command(conn, text);

                // The connection must be open before ExecuteReader. The using block closes it only
                // after every row has been copied into the list.
                conn.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    purchaseorders.Add(ToObject(reader));
                }
            }

            return LoadObjects(purchaseorders);
        }

        /// <summary>
        /// Gets a PurchaseOrder by its primary key.
        /// </summary>
        /// <param name="id">The ID.</param>
        public static PurchaseOrder SelectById(int id)
        {
            PurchaseOrder purchaseorder = new PurchaseOrder();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // The table and column come from the fixed names above, and only the id travels as
                // a parameter.
                string text = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, text);

                AddParameter(cmd, "ID", id);

                conn.Open();
                IDataReader reader = cmd.ExecuteReader();

                // If several rows matched, the last one read wins. If none matched, the fresh
                // object created above is kept.
                while (reader.Read())
                {
                    purchaseorder = ToObject(reader);
                }
            }

            // Only an ID above zero counts as found; otherwise null is returned, so callers must
            // check for null.
            return (purchaseorder.ID > 0 ? LoadObject(purchaseorder) : null);
        }

        #endregion

        #region SelectBy Methods

        /// <summary>
        /// Gets a list of PurchaseOrders.
        /// </summary>
        /// <param name="fieldName">The field to query against.</param>
        /// <param name="value">The value to find.</param>
        public static List<PurchaseOrder> SelectBy(PurchaseOrderFields fieldName, Object value)
        {
            List<PurchaseOrder> purchaseorders = new List<PurchaseOrder>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // Concatenating the enum puts its member name into the SQL as the column name, so
                // each PurchaseOrderFields member must spell a real column. For example,
                // SupplierID with value 7 gives WHERE SupplierID = @value, with @value bound to 7.
                string text = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
                IDbCommand cmd = DataConnection.Command(conn, text);

                AddParameter(cmd, "@value", value);

                conn.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    purchaseorders.Add(ToObject(reader));
                }
            }

            return LoadObjects(purchaseorders);
        }

        public static List<PurchaseOrder> SelectBy(PurchaseOrderFields fieldName, string operatorType, Object value)
        {
            List<PurchaseOrder> purchaseorders = new List<PurchaseOrder>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // The text CheckOperator returns for operatorType sits between the column name and
                // @value. The value itself stays a bound parameter.
                string text = "SELECT * FROM " + _tableName + " WHERE " + 
                    fieldName + " " + CheckOperator(operatorType) + " @value";
                IDbCommand cmd = DataConnection.Command(conn, text);

                AddParameter(cmd, "@value", value);

                conn.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    purchaseorders.Add(ToObject(reader));
                }
            }

            return LoadObjects(purchaseorders);
        }

        public static List<PurchaseOrder> SelectBy(PurchaseOrderFields fieldName, string operatorType, Object value, PurchaseOrderFields fieldName2, string operatorType2, Object value2)
        {
            List<PurchaseOrder> purchaseorders = new List<PurchaseOrder>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // Both conditions must hold. Here the parameters are @value and @value2, while the
                // three- and four-condition overloads number every one from @value1.
                string text = "SELECT * FROM " + _tableName + " WHERE " +
                    fieldName + " " + CheckOperator(operatorType) + " @value AND " +
                    fieldName2 + " " + CheckOperator(operatorType2) + " @value2";
                IDbCommand cmd = DataConnection.Command(conn, text);

                AddParameter(cmd, "@value", value);
                AddParameter(cmd, "@value2", value2);

                conn.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    purchaseorders.Add(ToObject(reader));
                }
            }

            return LoadObjects(purchaseorders);
        }


        public static List<PurchaseOrder> SelectBy(PurchaseOrderFields fieldName1, string operatorType1, Object value1, PurchaseOrderFields fieldName2, string operatorType2, Object value2, PurchaseOrderFields fieldName3, string operatorType3, Object value3)
        {
            List<PurchaseOrder> purchaseorders = new List<PurchaseOrder>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // All three conditions are joined with AND. None of these overloads can express
                // OR.
                string text = "SELECT * FROM " + _tableName + " WHERE " +
                    fieldName1 + " " + CheckOperator(operatorType1) + " @value1 AND " +
                    fieldName2 + " " + CheckOperator(operatorType2) + " @value2 AND " + 
                    fieldName3 + " " + CheckOperator(operatorType3) + " @value3";
                IDbCommand cmd = DataConnection.Command(conn, text);

                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                AddParameter(cmd, "@value3", value3);

                conn.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    purchaseorders.Add(ToObject(reader));
                }
            }

            return LoadObjects(purchaseorders);
        }

        public static List<PurchaseOrder> SelectBy(PurchaseOrderFields fieldName1, string operatorType1, Object value1, PurchaseOrderFields fieldName2, string operatorType2, Object value2, PurchaseOrderFields fieldName3, string operatorType3, Object value3, PurchaseOrderFields fieldName4, string operatorType4, Object value4)
        {
            List<PurchaseOrder> purchaseorders = new List<PurchaseOrder>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // This is the same AND pattern extended to four conditions, each with its own
                // operator and numbered parameter.
                string text = "SELECT * FROM " + _tableName + " WHERE " +
                    fieldName1 + " " + CheckOperator(operatorType1) + " @value1 AND " +
                    fieldName2 + " " + CheckOperator(operatorType2) + " @value2 AND " +
                    fieldName3 + " " + CheckOperator(operatorType3) + " @value3 AND " +
                    fieldName4 + " " + CheckOperator(operatorType4) + " @value4";
                IDbCommand cmd = DataConnection.Command(conn, text);

                AddParameter(cmd, "@value1", value1);
                AddParameter(cmd, "@value2", value2);
                AddParameter(cmd, "@value3", value3);
                AddParameter(cmd, "@value4", value4);

                conn.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    purchaseorders.Add(ToObject(reader));
                }
            }

            return LoadObjects(purchaseorders);
        }

        public static List<PurchaseOrder> SelectBy(PurchaseOrderFields fieldName, Object value, PurchaseOrderFields sortField)
        {
            List<PurchaseOrder> purchaseorders = new List<PurchaseOrder>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // sortField's member name follows ORDER BY with no direction, so rows come back in
                // ascending order.
                string text = "SELECT * FROM " + _tableName + " WHERE " + 
                    fieldName + " = @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(conn, text);

                AddParameter(cmd, "@value", value);

                conn.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    purchaseorders.Add(ToObject(reader));
                }
            }

            return LoadObjects(purchaseorders);
        }

        public static List<PurchaseOrder> SelectBy(PurchaseOrderFields fieldName, string operatorType, Object value, PurchaseOrderFields sortField)
        {
            List<PurchaseOrder> purchaseorders = new List<PurchaseOrder>();

            using (IDbConnection conn = DataConnection.Connection())
            {
                // The filter uses a chosen operator, then the result is sorted ascending on
                // sortField.
                string text = "SELECT * FROM " + _tableName + " WHERE " +
                    fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;
                IDbCommand cmd = DataConnection.Command(conn, text);

                AddParameter(cmd, "@value", value);

                conn.Open();
                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    purchaseorders.Add(ToObject(reader));
                }
            }

            return LoadObjects(purchaseorders);
        }

        #endregion

        #region Insert,Update,Delete Methods

        // Insert
        public static bool Insert(ref PurchaseOrder purchaseorder)
        {
            int result = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                // The column list and the VALUES list must keep the same order, with one
                // placeholder per column. ID is absent from both. The trailing SET @ID =
                // SCOPE_IDENTITY() copies the identity value produced by this insert, in the same
                // batch and scope, into the output parameter.
                string text = "INSERT INTO " + _tableName + " (" +
                   _PONumber + ", " +
                   _OrderDate + ", " +
                   _OrderTotal + ", " +
                   _OrderGST + ", " +
                   _DeliveryDate + ", " +
                   _SupplierID + ", " +
                   _PaymentTerms + ", " +
                   _FreightCost + ", " +
                   _FreightBy + ", " +
                   _POCompleted + ", " +
                   _Printed + ", " +
                   _ProjectID + ", " +
                   _JobID + ", " +
                   _EquipmentID + ", " +
                   _CustomerID + ", " +
                   _Approved + ", " +
                   _ApprovedBy + ") VALUES (" +
                   "@PONumber, " + 
                   "@OrderDate, " + 
                   "@OrderTotal, " + 
                   "@OrderGST, " + 
                   "@DeliveryDate, " + 
                   "@SupplierID, " + 
                   "@PaymentTerms, " + 
                   "@FreightCost, " + 
                   "@FreightBy, " + 
                   "@POCompleted, " + 
                   "@Printed, " + 
                   "@ProjectID, " + 
                   "@JobID, " + 
                   "@EquipmentID, " + 
                   "@CustomerID, " + 
                   "@Approved, " + 
                   "@ApprovedBy) SET @ID = SCOPE_IDENTITY();";
                IDbCommand cmd = DataConnection.Command(conn, text);

                AddParameter(cmd, "PONumber", purchaseorder.PONumber);
                AddParameter(cmd, "OrderDate", purchaseorder.OrderDate);
                AddParameter(cmd, "OrderTotal", purchaseorder.OrderTotal);
                AddParameter(cmd, "OrderGST", purchaseorder.OrderGST);
                AddParameter(cmd, "DeliveryDate", purchaseorder.DeliveryDate);
                AddParameter(cmd, "SupplierID", purchaseorder.SupplierID);
                AddParameter(cmd, "PaymentTerms", purchaseorder.PaymentTerms);
                AddParameter(cmd, "FreightCost", purchaseorder.FreightCost);
                AddParameter(cmd, "FreightBy", purchaseorder.FreightBy);
                AddParameter(cmd, "POCompleted", purchaseorder.POCompleted);
                AddParameter(cmd, "Printed", purchaseorder.Printed);
                AddParameter(cmd, "ProjectID", purchaseorder.ProjectID);
                AddParameter(cmd, "JobID", purchaseorder.JobID);
                AddParameter(cmd, "EquipmentID", purchaseorder.EquipmentID);
                AddParameter(cmd, "CustomerID", purchaseorder.CustomerID);
                AddParameter(cmd, "Approved", purchaseorder.Approved);
                AddParameter(cmd, "ApprovedBy", purchaseorder.ApprovedBy);
                // This is an Int32 output parameter with no input value, so the batch can fill it.
                AddParameter(cmd, "ID", null, System.Data.DbType.Int32, ParameterDirection.Output);

                // The parameter is fetched by name before execution so its Value can be read after
                // ExecuteNonQuery returns.
                IDataParameter idCol = (IDataParameter)cmd.Parameters[_ID];

                conn.Open();
                // Holds the number of rows the INSERT affected, which is 1 for a successful
                // single-row insert.
                result = cmd.ExecuteNonQuery();

                // Writes the generated key into the caller's PurchaseOrder so it can later be
                // passed to Update or Delete. The (int) cast throws if the output value is DBNull.
                purchaseorder.ID = (int)idCol.Value;
            }

            // Returns true only when at least one row was inserted.
            return (result > 0);
        }

        // Update
        public static bool Update(PurchaseOrder purchaseorder)
        {
            int result = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
				// Every non-key column is overwritten, so the caller must pass a fully loaded
				// object, and any property left at its default is stored as that default. The
				// WHERE on ID limits the change to that one row.
				string text = "UPDATE " + _tableName + " SET " +
					_PONumber + "=@PONumber, " + 
					_OrderDate + "=@OrderDate, " + 
					_OrderTotal + "=@OrderTotal, " + 
					_OrderGST + "=@OrderGST, " + 
					_DeliveryDate + "=@DeliveryDate, " + 
					_SupplierID + "=@SupplierID, " + 
					_PaymentTerms + "=@PaymentTerms, " + 
					_FreightCost + "=@FreightCost, " + 
					_FreightBy + "=@FreightBy, " + 
					_POCompleted + "=@POCompleted, " + 
					_Printed + "=@Printed, " + 
					_ProjectID + "=@ProjectID, " + 
					_JobID + "=@JobID, " + 
					_EquipmentID + "=@EquipmentID, " + 
					_Approved + "=@Approved, " + 
					_ApprovedBy + "=@ApprovedBy, " + 
					_CustomerID + "=@CustomerID WHERE " + 
					_ID + "=@ID";
                IDbCommand cmd = DataConnection.Command(conn, text);

                AddParameter(cmd, "ID", purchaseorder.ID);
                AddParameter(cmd, "PONumber", purchaseorder.PONumber);
                AddParameter(cmd, "OrderDate", purchaseorder.OrderDate);
                AddParameter(cmd, "OrderTotal", purchaseorder.OrderTotal);
                AddParameter(cmd, "OrderGST", purchaseorder.OrderGST);
                AddParameter(cmd, "DeliveryDate", purchaseorder.DeliveryDate);
                AddParameter(cmd, "SupplierID", purchaseorder.SupplierID);
                AddParameter(cmd, "PaymentTerms", purchaseorder.PaymentTerms);
                AddParameter(cmd, "FreightCost", purchaseorder.FreightCost);
                AddParameter(cmd, "FreightBy", purchaseorder.FreightBy);
                AddParameter(cmd, "POCompleted", purchaseorder.POCompleted);
                AddParameter(cmd, "Printed", purchaseorder.Printed);
                AddParameter(cmd, "ProjectID", purchaseorder.ProjectID);
                AddParameter(cmd, "JobID", purchaseorder.JobID);
                AddParameter(cmd, "EquipmentID", purchaseorder.EquipmentID);
                AddParameter(cmd, "Approved", purchaseorder.Approved);
                AddParameter(cmd, "ApprovedBy", purchaseorder.ApprovedBy);
                AddParameter(cmd, "CustomerID", purchaseorder.CustomerID);

                conn.Open();
                // Zero affected rows, for example an ID that is not in the table, makes Update
                // return false rather than throw.
                result = cmd.ExecuteNonQuery();
            }

            return (result > 0);
        }

        // Delete
        public static bool Delete(PurchaseOrder purchaseorder)
        {
            int result = 0;

            using (IDbConnection conn = DataConnection.Connection())
            {
                // Only the ID of the passed object is used, and its other properties are ignored.
                string text = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(conn, text);
                AddParameter(cmd, "ID", purchaseorder.ID);

                conn.Open();
                result = cmd.ExecuteNonQuery();
            }

            // Returns false when no row had that ID, as on a second Delete of the same order.
            return (result > 0);
        }

        #endregion

        #region Helper Methods

        private static PurchaseOrder ToObject(IDataReader reader)
        {
            PurchaseOrder purchaseorder = new PurchaseOrder();
            // ID is parsed without a DBNull check, so the column must never be NULL. Every value
            // goes through ToString and then Parse, so a row with ID 42 becomes the string "42"
            // and then the int 42.
            purchaseorder.ID = Int32.Parse(reader[_ID].ToString());
            // Each remaining column is checked against DBNull first. A NULL leaves the property at
            // whatever value a new PurchaseOrder starts with.
            if (reader[_PONumber] != DBNull.Value)
                purchaseorder.PONumber = reader[_PONumber].ToString();
            if (reader[_OrderDate] != DBNull.Value)
                purchaseorder.OrderDate = DateTime.Parse(reader[_OrderDate].ToString());
            if (reader[_OrderTotal] != DBNull.Value)
                purchaseorder.OrderTotal = Decimal.Parse(reader[_OrderTotal].ToString());
            if (reader[_OrderGST] != DBNull.Value)
                purchaseorder.OrderGST = Decimal.Parse(reader[_OrderGST].ToString());
            if (reader[_DeliveryDate] != DBNull.Value)
                purchaseorder.DeliveryDate = DateTime.Parse(reader[_DeliveryDate].ToString());
            if (reader[_SupplierID] != DBNull.Value)
                purchaseorder.SupplierID = Int32.Parse(reader[_SupplierID].ToString());
            if (reader[_PaymentTerms] != DBNull.Value)
                purchaseorder.PaymentTerms = reader[_PaymentTerms].ToString();
            if (reader[_FreightCost] != DBNull.Value)
                purchaseorder.FreightCost = Decimal.Parse(reader[_FreightCost].ToString());
            if (reader[_FreightBy] != DBNull.Value)
                purchaseorder.FreightBy = Int32.Parse(reader[_FreightBy].ToString());
            // A bit column read as bool prints as True or False, which Boolean.Parse accepts.
            if (reader[_POCompleted] != DBNull.Value)
                purchaseorder.POCompleted = Boolean.Parse(reader[_POCompleted].ToString());
            if (reader[_Printed] != DBNull.Value)
                purchaseorder.Printed = Boolean.Parse(reader[_Printed].ToString());
            if (reader[_ProjectID] != DBNull.Value)
                purchaseorder.ProjectID = Int32.Parse(reader[_ProjectID].ToString());
            if (reader[_JobID] != DBNull.Value)
                purchaseorder.JobID = Int32.Parse(reader[_JobID].ToString());
            if (reader[_EquipmentID] != DBNull.Value)
                purchaseorder.EquipmentID = Int32.Parse(reader[_EquipmentID].ToString());
            if (reader[_CustomerID] != DBNull.Value)
                purchaseorder.CustomerID = Int32.Parse(reader[_CustomerID].ToString());
            if (reader[_Approved] != DBNull.Value)
                purchaseorder.Approved = Boolean.Parse(reader[_Approved].ToString());
            if (reader[_ApprovedBy] != DBNull.Value)
                purchaseorder.ApprovedBy = Int32.Parse(reader[_ApprovedBy].ToString());
            return purchaseorder;
        }

        /// <summary>
        /// Returns the same instance unchanged. Every read method passes its results through here
        /// before returning them.
        /// </summary>
        private static PurchaseOrder LoadObject(PurchaseOrder purchaseorder)
        {
            return purchaseorder;
        }

        private static List<PurchaseOrder> LoadObjects(List<PurchaseOrder> purchaseorders)
        {
            // Builds a new list instead of returning the input, holding the same object references
            // in the same order. An empty input gives an empty list.
            List<PurchaseOrder> objs = new List<PurchaseOrder>();

            foreach (PurchaseOrder purchaseorder in purchaseorders)
            {
                objs.Add(LoadObject(purchaseorder));
            }

            return objs;
        }

        #endregion
	}
}
