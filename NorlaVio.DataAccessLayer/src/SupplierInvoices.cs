/*
 * Maps rows of the SupplierInvoices table to SupplierInvoice header entities and back with static,
 * per-call connections from DataConnection. The select methods run a query, turn each row into an
 * entity in ToObject, and hand the results through LoadObjects or LoadObject. Insert sets the
 * entity's ID from the identity the database generates, and Update and Delete then locate the row
 * by that ID. ToObject reads the Paid column, but Insert and Update neither set nor change it.
 */
using System;
using System.Data;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer 
{
	/// <summary>
	/// Static data access for supplier invoice headers, built on the DataAccessObject helpers
	/// AddParameter and CheckOperator.
	/// </summary>
	public class SupplierInvoices : DataAccessObject
	{
		#region Table, fields definition
		/// <summary>
		/// The same constants name the SQL columns and the reader columns, so each one must match a
		/// column of the table exactly.
		/// </summary>
		static string _tableName            = "SupplierInvoices";

		// Fields
		static string _ID                   = "ID";
		static string _SupplierID           = "SupplierID";
		static string _InvoiceNum           = "InvoiceNum";
		static string _InvoiceDate          = "InvoiceDate";
		static string _PurchaseOrderID      = "PurchaseOrderID";
		static string _InvoiceTotal         = "InvoiceTotal";
		static string _Comments             = "Comments";
		static string _Invoice              = "Invoice";
		static string _DeliveryDocket       = "DeliveryDocket";
		/// <summary>
		/// Used only when reading. No insert or update statement here lists this column.
		/// </summary>
		static string _Paid                 = "Paid";
		#endregion

		#region Select methods
		/// <summary>
		/// Returns every invoice, unfiltered and unsorted. An empty table gives an empty list.
		/// </summary>
		public static List<SupplierInvoice> SelectAll()
		{
			List<SupplierInvoice> supplierinvoices = new List<SupplierInvoice>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				// Create SELECT command
				String query = "SELECT * FROM " + _tableName;
				IDbCommand cmd = DataConnection.Command(connection, query);

				connection.Open();

				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					supplierinvoices.Add(ToObject(reader));
				}
			}

			return LoadObjects(supplierinvoices);
		}

		public static SupplierInvoice SelectById(int id)
		{
			// Stays unchanged if the query returns no row, and the ID test below then returns
			// null. With duplicate IDs, the last row read wins.
			SupplierInvoice supplierinvoice = new SupplierInvoice();
			using (IDbConnection connection = DataConnection.Connection())
			{
				String query = String.Format(@"SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand cmd = DataConnection.Command(connection, query);
				AddParameter(cmd, "ID", id);

				connection.Open();

				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					supplierinvoice = ToObject(reader);
				}
			}

			// An ID of zero or below is treated as not found.
			if (supplierinvoice.ID > 0)
				return LoadObject(supplierinvoice);

			return null;
		}

		/// <summary>
		/// The enum value's name becomes the column in the WHERE clause, so a SupplierInvoiceFields
		/// member must be spelled like its column. Example: SupplierID with value 7 selects the
		/// invoices whose SupplierID = 7.
		/// </summary>
		public static List<SupplierInvoice> SelectBy(SupplierInvoiceFields fieldName, Object value)
		{
			List<SupplierInvoice> supplierinvoices = new List<SupplierInvoice>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				String query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

				IDbCommand cmd = DataConnection.Command(connection, query);
				AddParameter(cmd, "@value", value);

				connection.Open();

				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					supplierinvoices.Add(ToObject(reader));
				}
			}

			return LoadObjects(supplierinvoices);
		}

		public static List<SupplierInvoice> SelectBy(SupplierInvoiceFields fieldName, string operatorType, object value)
		{
			List<SupplierInvoice> supplierinvoices = new List<SupplierInvoice>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				// CheckOperator from the base class handles operatorType before it is joined into
				// the WHERE clause. The compared value is still bound as @value.
				String query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

				IDbCommand cmd = DataConnection.Command(connection, query);
				AddParameter(cmd, "@value", value);

				connection.Open();

				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					supplierinvoices.Add(ToObject(reader));
				}
			}

			return LoadObjects(supplierinvoices);
		}

		/// <summary>
		/// Filters by equality, then orders by sortField's name. No ASC or DESC is given, so the
		/// order is ascending.
		/// </summary>
		public static List<SupplierInvoice> SelectBy(SupplierInvoiceFields fieldName, Object value, SupplierInvoiceFields sortField)
		{
			List<SupplierInvoice> supplierinvoices = new List<SupplierInvoice>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				String query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

				IDbCommand cmd = DataConnection.Command(connection, query);
				AddParameter(cmd, "@value", value);

				connection.Open();

				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					supplierinvoices.Add(ToObject(reader));
				}
			}

			return LoadObjects(supplierinvoices);
		}

		/// <summary>
		/// Custom operator plus ORDER BY: the operator comes from CheckOperator and the sort column
		/// from sortField's name.
		/// </summary>
		public static List<SupplierInvoice> SelectBy(SupplierInvoiceFields fieldName, string operatorType, object value, SupplierInvoiceFields sortField)
		{
			List<SupplierInvoice> supplierinvoices = new List<SupplierInvoice>();
			using (IDbConnection connection = DataConnection.Connection())
			{
				String query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();

				IDbCommand cmd = DataConnection.Command(connection, query);
				AddParameter(cmd, "@value", value);

				connection.Open();

				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					supplierinvoices.Add(ToObject(reader));
				}
			}

			return LoadObjects(supplierinvoices);
		}
		#endregion
		
		#region Insert, update, delete methods
		/// <summary>
		/// Inserts a header and writes the new identity onto the caller's entity. Returns true if a
		/// row was written.
		/// </summary>
		public static bool Insert(ref SupplierInvoice supplierinvoice)
		{
			int rowAffected = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{
				// Paid and ID are absent from the column list, so the database supplies them.
				// SCOPE_IDENTITY() in the same batch returns the ID that this INSERT just created.
				String query = "INSERT INTO " + _tableName + " (" +
									_SupplierID + ", " +
									_InvoiceNum + ", " +
									_InvoiceDate + ", " +
									_PurchaseOrderID + ", " +
									_InvoiceTotal + ", " +
									_Comments + ", " +
									_Invoice + ", " +
									_DeliveryDocket + ") " +
								"VALUES " +
								"(@SupplierID, @InvoiceNum, @InvoiceDate, @PurchaseOrderID, @InvoiceTotal, @Comments, @Invoice, @DeliveryDocket) SET @ID = SCOPE_IDENTITY();";
				
				IDbCommand cmd = DataConnection.Command(connection, query);
				AddParameter(cmd, "SupplierID", supplierinvoice.SupplierID);
				AddParameter(cmd, "InvoiceNum", supplierinvoice.InvoiceNum);
				AddParameter(cmd, "InvoiceDate", supplierinvoice.InvoiceDate);
				AddParameter(cmd, "PurchaseOrderID", supplierinvoice.PurchaseOrderID);
				AddParameter(cmd, "InvoiceTotal", supplierinvoice.InvoiceTotal);
				AddParameter(cmd, "Comments", supplierinvoice.Comments);
				AddParameter(cmd, "Invoice", supplierinvoice.Invoice);
				AddParameter(cmd, "DeliveryDocket", supplierinvoice.DeliveryDocket);
				// An output parameter that the database sets after the insert. It is fetched by
				// name so its value can be read once the command has run.
				AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
				IDataParameter outputID = (IDataParameter)cmd.Parameters["ID"];
				
				connection.Open();

				rowAffected = cmd.ExecuteNonQuery();

				// Valid only after execution. The direct (int) unboxing throws if no identity came
				// back.
				supplierinvoice.ID = (int)outputID.Value;
			}

			return (rowAffected > 0);
		}

		/// <summary>
		/// Matches the row by ID and replaces its eight editable columns with the entity's values.
		/// Paid is not touched. Returns false when the ID matches nothing.
		/// </summary>
		public static bool Update(SupplierInvoice supplierinvoice)
		{
			int rowAffected = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{
				String query = "UPDATE " + _tableName + " SET " +
									_SupplierID + "=@SupplierID, " +
									_InvoiceNum + "=@InvoiceNum, " +
									_InvoiceDate + "=@InvoiceDate, " +
									_PurchaseOrderID + "=@PurchaseOrderID, " +
									_InvoiceTotal + "=@InvoiceTotal, " +
									_Comments + "=@Comments, " +
									_Invoice + "=@Invoice, " +
									_DeliveryDocket + "=@DeliveryDocket" +
								" WHERE " + _ID + "=@ID";

				IDbCommand cmd = DataConnection.Command(connection, query);

				AddParameter(cmd, "ID", supplierinvoice.ID);
				AddParameter(cmd, "SupplierID", supplierinvoice.SupplierID);
				AddParameter(cmd, "InvoiceNum", supplierinvoice.InvoiceNum);
				AddParameter(cmd, "InvoiceDate", supplierinvoice.InvoiceDate);
				AddParameter(cmd, "PurchaseOrderID", supplierinvoice.PurchaseOrderID);
				AddParameter(cmd, "InvoiceTotal", supplierinvoice.InvoiceTotal);
				AddParameter(cmd, "Comments", supplierinvoice.Comments);
				AddParameter(cmd, "Invoice", supplierinvoice.Invoice);
				AddParameter(cmd, "DeliveryDocket", supplierinvoice.DeliveryDocket);

				connection.Open();

				rowAffected = cmd.ExecuteNonQuery();
			}

			return (rowAffected > 0);
		}

		/// <summary>
		/// Removes the row whose ID equals the entity's ID. Nothing else on the entity matters.
		/// Returns false if no row matched.
		/// </summary>
		public static bool Delete(SupplierInvoice supplierinvoice)
		{
			int rowAffected = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{
				String query = String.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand cmd = DataConnection.Command(connection, query);
				AddParameter(cmd, "ID", supplierinvoice.ID);
				
				connection.Open();

				rowAffected = cmd.ExecuteNonQuery();
			}

			return (rowAffected > 0);
		}
		#endregion

		#region Private members
		/// <summary>
		/// Copies one reader row into a new entity, converting each value via its text form. For
		/// example, an InvoiceTotal of 250.00 becomes "250.00" and then 250.00m.
		/// </summary>
		private static SupplierInvoice ToObject(IDataReader reader)
		{
			SupplierInvoice supplierinvoice = new SupplierInvoice();

			// ID has no NULL guard, so the row must have a non-null ID.
			supplierinvoice.ID               = Int32.Parse(reader[_ID].ToString());
			// Each optional column is read only when it is not DBNull. Otherwise the new entity's
			// own value stays.
			if (reader[_SupplierID] != DBNull.Value)
				supplierinvoice.SupplierID       = Int32.Parse(reader[_SupplierID].ToString());
			if (reader[_InvoiceNum] != DBNull.Value)
				supplierinvoice.InvoiceNum       = reader[_InvoiceNum].ToString();
			// The date is read as text and parsed back to a DateTime, so the string form must be
			// parseable under the current culture.
			if (reader[_InvoiceDate] != DBNull.Value)
				supplierinvoice.InvoiceDate      = DateTime.Parse(reader[_InvoiceDate].ToString());
			if (reader[_PurchaseOrderID] != DBNull.Value)
				supplierinvoice.PurchaseOrderID  = Int32.Parse(reader[_PurchaseOrderID].ToString());
			if (reader[_InvoiceTotal] != DBNull.Value)
				supplierinvoice.InvoiceTotal     = decimal.Parse(reader[_InvoiceTotal].ToString());
			if (reader[_Comments] != DBNull.Value)
				supplierinvoice.Comments         = reader[_Comments].ToString();
			// Boolean.Parse needs the text True or False, in any case, so Invoice, DeliveryDocket
			// and Paid must render that way.
			if (reader[_Invoice] != DBNull.Value)
				supplierinvoice.Invoice          = Boolean.Parse(reader[_Invoice].ToString());
			if (reader[_DeliveryDocket] != DBNull.Value)
				supplierinvoice.DeliveryDocket   = Boolean.Parse(reader[_DeliveryDocket].ToString());
			if (reader[_Paid] != DBNull.Value)
				supplierinvoice.Paid   = Boolean.Parse(reader[_Paid].ToString());
			return supplierinvoice;
		}

		/// <summary>
		/// Identity pass-through applied to every entity a select method returns. Post-read loading
		/// per invoice would go here.
		/// </summary>
		private static SupplierInvoice LoadObject(SupplierInvoice supplierinvoice)
		{
			return supplierinvoice;
		}

		/// <summary>
		/// Returns a new list of the same invoice instances, in the order they were read.
		/// </summary>
		private static List<SupplierInvoice> LoadObjects(List<SupplierInvoice> supplierinvoices)
		{
			List<SupplierInvoice> objects = new List<SupplierInvoice>();

			foreach (SupplierInvoice supplierinvoice in supplierinvoices)
			{
				objects.Add(LoadObject(supplierinvoice));
			}

			return objects;
		}
		#endregion
	}
}
