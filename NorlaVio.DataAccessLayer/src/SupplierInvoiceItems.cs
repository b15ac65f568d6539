/*
 * Maps rows of the SupplierInvoiceItems table to SupplierInvoiceItem entities and back through
 * static ADO.NET commands. Each public method opens its own connection from DataConnection, builds
 * SQL from the column-name constants, binds values with AddParameter, and lets the using block
 * close the connection. Rows read from the database pass through ToObject and then through
 * LoadObjects or LoadObject before reaching the caller. Insert writes the database-generated ID
 * back onto the entity, and Update and Delete find the row by that ID, so an item must be inserted
 * before it can be updated or deleted.
 */
using System;
using System.Data;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer 
{
	/// <summary>
	/// Static-only data access for invoice line items. AddParameter and CheckOperator come from the
	/// DataAccessObject base class.
	/// </summary>
	public class SupplierInvoiceItems : DataAccessObject
	{
		#region Table, fields definition
		/// <summary>
		/// These names are used both to build SQL text and to index reader columns in ToObject, so
		/// renaming a constant changes the query and the read together.
		/// </summary>
		static string _tableName    = "SupplierInvoiceItems";

		// Fields
		static string _ID           = "ID";
        static string _InvoiceID    = "InvoiceID";
        static string _StockCode    = "StockCode";
        static string _QtyDelivered = "QtyDelivered";
        static string _StockItemID  = "StockItemID";
        static string _ItemAmount   = "ItemAmount";
        static string _ItemTotal    = "ItemTotal";
        static string _GST          = "GST";
        static string _GLCode       = "GLCode";
        static string _POItemID     = "POItemID";
		#endregion

		#region Select methods
		/// <summary>
		/// Reads every row with no filter and no ORDER BY, so the list keeps whatever order the
		/// database returns. An empty table yields an empty list, never null.
		/// </summary>
		public static List<SupplierInvoiceItem> SelectAll()
		{
			List<SupplierInvoiceItem> supplierinvoiceitems = new List<SupplierInvoiceItem>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				// Create SELECT command
				String query = "SELECT * FROM " + _tableName;
				IDbCommand cmd = DataConnection.Command(connection, query);

				connection.Open();

				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					supplierinvoiceitems.Add(ToObject(reader));
				}
			}

			return LoadObjects(supplierinvoiceitems);
		}

		public static SupplierInvoiceItem SelectById(int id)
		{
			// This placeholder is kept when no row matches, and the ID check below turns that case
			// into null. If several rows matched, the loop would keep only the last one.
			SupplierInvoiceItem supplierinvoiceitem = new SupplierInvoiceItem();
			using (IDbConnection connection = DataConnection.Connection())
			{
				String query = String.Format(@"SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand cmd = DataConnection.Command(connection, query);
				AddParameter(cmd, "ID", id);

				connection.Open();

				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					supplierinvoiceitem = ToObject(reader);
				}
			}

			// Only an ID above zero counts as found, so a row whose ID is zero or negative is also
			// reported as null.
			if (supplierinvoiceitem.ID > 0)
				return LoadObject(supplierinvoiceitem);

			return null;
		}

		public static List<SupplierInvoiceItem> SelectBy(SupplierInvoiceItemFields fieldName, Object value)
		{
			List<SupplierInvoiceItem> supplierinvoiceitems = new List<SupplierInvoiceItem>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				String query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

				IDbCommand cmd = DataConnection.Command(connection, query);
				AddParameter(cmd, "@value", value);

				connection.Open();

				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					supplierinvoiceitems.Add(ToObject(reader));
				}
			}

			return LoadObjects(supplierinvoiceitems);
		}

		public static List<SupplierInvoiceItem> SelectBy(SupplierInvoiceItemFields fieldName, string operatorType, object value)
		{
			List<SupplierInvoiceItem> supplierinvoiceitems = new List<SupplierInvoiceItem>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				// The operator text goes through the base class's CheckOperator before it is
				// placed between the column name and the parameter.
				String query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

				IDbCommand cmd = DataConnection.Command(connection, query);
				AddParameter(cmd, "@value", value);

				connection.Open();

				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					supplierinvoiceitems.Add(ToObject(reader));
				}
			}

			return LoadObjects(supplierinvoiceitems);
		}

		/// <summary>
		/// sortField is placed into ORDER BY by its enum name, in the same way as fieldName. No
		/// direction is given, so rows come back in ascending order.
		/// </summary>
		public static List<SupplierInvoiceItem> SelectBy(SupplierInvoiceItemFields fieldName, Object value, SupplierInvoiceItemFields sortField)
		{
			List<SupplierInvoiceItem> supplierinvoiceitems = new List<SupplierInvoiceItem>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				String query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

				IDbCommand cmd = DataConnection.Command(connection, query);
				AddParameter(cmd, "@value", value);

				connection.Open();

				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					supplierinvoiceitems.Add(ToObject(reader));
				}
			}

			return LoadObjects(supplierinvoiceitems);
		}

		/// <summary>
		/// Combines the two forms above: it filters by column, operator and value, then orders by
		/// sortField.
		/// </summary>
		public static List<SupplierInvoiceItem> SelectBy(SupplierInvoiceItemFields fieldName, string operatorType, object value, SupplierInvoiceItemFields sortField)
		{
			List<SupplierInvoiceItem> supplierinvoiceitems = new List<SupplierInvoiceItem>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				String query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();

				IDbCommand cmd = DataConnection.Command(connection, query);
				AddParameter(cmd, "@value", value);

				connection.Open();

				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					supplierinvoiceitems.Add(ToObject(reader));
				}
			}

			return LoadObjects(supplierinvoiceitems);
		}
		#endregion
		
		#region Insert, update, delete methods
		/// <summary>
		/// Adds one item and assigns its new identity. Because the parameter is ref, the caller's
		/// variable sees the ID written below. Returns true when the insert touched at least one
		/// row.
		/// </summary>
		public static bool Insert(ref SupplierInvoiceItem supplierinvoiceitem)
		{
			int rowAffected = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{
				// ID is left out of the column list because the database generates it. The
				// trailing SET @ID = SCOPE_IDENTITY(), in the same batch, copies the identity
				// created by this insert into the output parameter.
				String query = "INSERT INTO " + _tableName + " (" +
									_InvoiceID + ", " +
									_POItemID + ", " +
									_StockCode + ", " +
									_QtyDelivered + ", " +
									_StockItemID + ", " +
									_ItemAmount + ", " +
									_ItemTotal + ", " +
									_GST + ", " +
									_GLCode + ") " +
								"VALUES " +
								"(@InvoiceID, @POItemID, @StockCode, @QtyDelivered, @StockItemID, @ItemAmount, @ItemTotal, @GST, @GLCode) SET @ID = SCOPE_IDENTITY();";
				
				IDbCommand cmd = DataConnection.Command(connection, query);
				AddParameter(cmd, "InvoiceID", supplierinvoiceitem.InvoiceID);
				AddParameter(cmd, "POItemID", supplierinvoiceitem.POItemID);
				AddParameter(cmd, "StockCode", supplierinvoiceitem.StockCode);
				AddParameter(cmd, "QtyDelivered", supplierinvoiceitem.QtyDelivered);
				AddParameter(cmd, "StockItemID", supplierinvoiceitem.StockItemID);
				AddParameter(cmd, "ItemAmount", supplierinvoiceitem.ItemAmount);
				AddParameter(cmd, "ItemTotal", supplierinvoiceitem.ItemTotal);
				AddParameter(cmd, "GST", supplierinvoiceitem.GST);
				AddParameter(cmd, "GLCode", supplierinvoiceitem.GLCode);
				// Declared as an Int32 output with no input value. Its reference is kept so the
				// value can be read after execution.
				AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
				IDataParameter outputID = (IDataParameter)cmd.Parameters["ID"];
				
				connection.Open();

				rowAffected = cmd.ExecuteNonQuery();

				// This is read only after ExecuteNonQuery has run the batch. The value is unboxed
				// straight to int, so a batch that produced no identity makes this cast throw
				// instead of returning false.
				supplierinvoiceitem.ID = (int)outputID.Value;
			}

			return (rowAffected > 0);
		}

		/// <summary>
		/// Overwrites every mapped column of the row whose ID equals the entity's ID with the
		/// entity's current values. Returns false when no row has that ID, for example for an
		/// entity that was never inserted.
		/// </summary>
		public static bool Update(SupplierInvoiceItem supplierinvoiceitem)
		{
			int rowAffected = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{
				String query = "UPDATE " + _tableName + " SET " +
									_InvoiceID + "=@InvoiceID, " +
									_POItemID + "=@POItemID, " +
									_StockCode + "=@StockCode, " +
									_QtyDelivered + "=@QtyDelivered, " +
									_StockItemID + "=@StockItemID, " +
									_ItemAmount + "=@ItemAmount, " +
									_ItemTotal + "=@ItemTotal, " +
									_GST + "=@GST, " +
									_GLCode + "=@GLCode" +
								" WHERE " + _ID + "=@ID";

				IDbCommand cmd = DataConnection.Command(connection, query);

				AddParameter(cmd, "ID", supplierinvoiceitem.ID);
				AddParameter(cmd, "InvoiceID", supplierinvoiceitem.InvoiceID);
				AddParameter(cmd, "POItemID", supplierinvoiceitem.POItemID);
				AddParameter(cmd, "StockCode", supplierinvoiceitem.StockCode);
				AddParameter(cmd, "QtyDelivered", supplierinvoiceitem.QtyDelivered);
				AddParameter(cmd, "StockItemID", supplierinvoiceitem.StockItemID);
				AddParameter(cmd, "ItemAmount", supplierinvoiceitem.ItemAmount);
				AddParameter(cmd, "ItemTotal", supplierinvoiceitem.ItemTotal);
				AddParameter(cmd, "GST", supplierinvoiceitem.GST);
				AddParameter(cmd, "GLCode", supplierinvoiceitem.GLCode);

				connection.Open();

				rowAffected = cmd.ExecuteNonQuery();
			}

			return (rowAffected > 0);
		}

		/// <summary>
		/// Only the entity's ID is used; its other properties are ignored. Returns false if the row
		/// is already gone.
		/// </summary>
		public static bool Delete(SupplierInvoiceItem supplierinvoiceitem)
		{
			int rowAffected = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{
				String query = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand cmd = DataConnection.Command(connection, query);
				AddParameter(cmd, "ID", supplierinvoiceitem.ID);
				
				connection.Open();

				rowAffected = cmd.ExecuteNonQuery();
			}

			return (rowAffected > 0);
		}
		#endregion

		#region Private members
		/// <summary>
		/// Builds one entity from the reader's current row. Each value is turned into text and
		/// parsed back to the property's type. For example, an ItemAmount of 12.50 becomes "12.50"
		/// and then 12.50m.
		/// </summary>
		private static SupplierInvoiceItem ToObject(IDataReader reader)
		{
			SupplierInvoiceItem supplierinvoiceitem = new SupplierInvoiceItem();

			// ID is parsed with no DBNull check, so every row must carry an ID. All other columns
			// may be NULL.
			supplierinvoiceitem.ID           = Int32.Parse(reader[_ID].ToString());
			// A NULL column is skipped, which leaves the property at whatever a new
			// SupplierInvoiceItem holds.
			if (reader[_InvoiceID] != DBNull.Value)
				supplierinvoiceitem.InvoiceID    = Int32.Parse(reader[_InvoiceID].ToString());
			if (reader[_POItemID] != DBNull.Value)
				supplierinvoiceitem.POItemID    = Int32.Parse(reader[_POItemID].ToString());
			if (reader[_StockCode] != DBNull.Value)
				supplierinvoiceitem.StockCode    = Int32.Parse(reader[_StockCode].ToString());
			if (reader[_QtyDelivered] != DBNull.Value)
				supplierinvoiceitem.QtyDelivered = decimal.Parse(reader[_QtyDelivered].ToString());
			if (reader[_StockItemID] != DBNull.Value)
				supplierinvoiceitem.StockItemID  = Int32.Parse(reader[_StockItemID].ToString());
			if (reader[_ItemAmount] != DBNull.Value)
				supplierinvoiceitem.ItemAmount   = decimal.Parse(reader[_ItemAmount].ToString());
			if (reader[_ItemTotal] != DBNull.Value)
				supplierinvoiceitem.ItemTotal    = decimal.Parse(reader[_ItemTotal].ToString());
			if (reader[_GST] != DBNull.Value)
				supplierinvoiceitem.GST          = Boolean.Parse(reader[_GST].ToString());
			if (reader[_GLCode] != DBNull.Value)
				supplierinvoiceitem.GLCode       = Int32.Parse(reader[_GLCode].ToString());

			return supplierinvoiceitem;
		}

		/// <summary>
		/// Returns the same instance it receives. Every read result passes through here, so
		/// per-entity loading added here would apply to all select methods.
		/// </summary>
		private static SupplierInvoiceItem LoadObject(SupplierInvoiceItem supplierinvoiceitem)
		{
			return supplierinvoiceitem;
		}

		/// <summary>
		/// Builds a new list that holds the same instances in the same order.
		/// </summary>
		private static List<SupplierInvoiceItem> LoadObjects(List<SupplierInvoiceItem> supplierinvoiceitems)
		{
			List<SupplierInvoiceItem> objects = new List<SupplierInvoiceItem>();

			foreach (SupplierInvoiceItem supplierinvoiceitem in supplierinvoiceitems)
			{
				objects.Add(LoadObject(supplierinvoiceitem));
			}

			return objects;
		}
		#endregion
	}
}
