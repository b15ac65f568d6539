/*
 * Maps rows of the Invoice_Prefs table to and from BusinessEntities.Invoice_Pref objects using SQL
 * text built from the column-name constants below. Each public method opens its own connection
 * from DataConnection inside a using block, builds a command, binds values through the inherited
 * AddParameter and executes it. Reads turn each row into an entity with ToObject and then pass the
 * results through LoadObject or LoadObjects. Writes report success as at least one affected row,
 * and Insert writes the database-generated key back into the caller's entity through its ref
 * parameter.
 */
using System.Collections.Generic;
using System.Data;
using BusinessEntities = NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
	/// <summary>
	/// Represents a <see cref="Invoice_Prefs"/> entity.
	/// </summary>
	public class Invoice_Prefs : DataAccessObject
	{
		#region Constants
		/// <summary>
		/// The table and column names are concatenated directly into SQL text and also used as
		/// reader column keys in ToObject, so each value must match the database identifier
		/// exactly.
		/// </summary>
		private static string _tableName = "Invoice_Prefs";

		private static string _ID = "ID";
		private static string _TradingAs = "TradingAs";
		private static string _LastInvoiceNum = "LastInvoiceNum";
		private static string _InvoiceLimit = "InvoiceLimit";
		private static string _DefaultInvNote = "DefaultInvNote";
		private static string _LastInvoiceDate = "LastInvoiceDate";
		private static string _DefaultGLAccount = "DefaultGLAccount";
		private static string _Tax = "Tax";
		private static string _TaxRate = "TaxRate";
		private static string _ExportedAsPaid = "ExportedAsPaid";
		private static string _CancelCreditHold = "CancelCreditHold";
		private static string _AllowOpenCreditOverride = "AllowOpenCreditOverride";
		private static string _InvoiceDisclaimer = "InvoiceDisclaimer";
		/// <summary>
		/// Holds the ReceiptMessage column name; Insert, Update and ToObject all refer to the
		/// column through this field.
		/// </summary>
		private static string _ReceiptMessqage = "ReceiptMessage";
		private static string _EnforceCreditHold = "EnforceCreditHold";
		#endregion

		/// <summary>
		/// Retrieves all <see cref="Invoice_Prefs"/> from the connection source.
		/// </summary>
		public static List<BusinessEntities.Invoice_Pref> SelectAll()
		{
			// An empty table yields an empty list, never null.
			var results = new List<BusinessEntities.Invoice_Pref>();
			// The connection is disposed when this block ends, so every row must be read inside
			// the block before the list is returned.
			using (var connection = DataConnection.Connection())
			{
				string sql = "SELECT * FROM " + _tableName;

				var command = DataConnection.Command(connection, sql);
				connection.Open();
				var reader = command.ExecuteReader();
				while (reader.Read())
				{
					results.Add(ToObject(reader));
				}
			}
			// LoadObjects returns a new list holding the same entities in the same order.
			return LoadObjects(results);
		}

		/// <summary>
		/// Retrieves a <see cref="Invoice_Pref"/> from the connection source.
		/// </summary>
		/// <param name="id">The id of the Invoice_Pref.</param>
		/// <returns>A <see cref="Invoice_Pref"/>.</returns>
		public static BusinessEntities.Invoice_Pref SelectById(int id)
		{
			// Starting from a fresh entity means that when no row matches, ID keeps the value a
			// new entity holds, and the check on the return line decides between entity and null.
			var invoice_pref = new BusinessEntities.Invoice_Pref();

			using (var connection = DataConnection.Connection())
			{
				string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);

				var command = DataConnection.Command(connection, sql);
				// The id is bound as a parameter rather than spliced into the SQL text.
				AddParameter(command, "ID", id);

				connection.Open();
				var reader = command.ExecuteReader();
				// If more than one row matched, each read overwrites the previous one, so the last
				// row wins.
				while (reader.Read())
				{
					invoice_pref = ToObject(reader);
				}
			}
			// Only an entity whose ID is above zero is returned; no match, or a row whose ID is
			// zero or negative, gives null.
			return invoice_pref.ID > 0 ? LoadObject(invoice_pref) : (BusinessEntities.Invoice_Pref)null;
		}

		/// <summary>
		/// Retrieves a list of <see cref="Invoice_Pref"/> from the connection source.
		/// </summary>
		/// <returns>A List of <see cref="Invoice_Pref"/>.</returns>
		public static List<BusinessEntities.Invoice_Pref> SelectBy(Constants.Invoice_PrefFields fieldName, object value)
		{
			var results = new List<BusinessEntities.Invoice_Pref>();
			using (var connection = DataConnection.Connection())
			{
				// The column name is the enum member's ToString, so each member name must equal a
				// column of the table; for example fieldName TradingAs yields "SELECT * FROM
				// Invoice_Prefs WHERE TradingAs = @value", with value bound as the parameter.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

				var command = DataConnection.Command(connection, sql);
				AddParameter(command, "@value", value);

				connection.Open();
				var reader = command.ExecuteReader();
				while (reader.Read())
				{
					results.Add(ToObject(reader));
				}
			}
			return LoadObjects(results);
		}

		/// <summary>
		/// Retrieves a list of <see cref="Invoice_Pref"/> from the connection source using a comparison operator.
		/// </summary>
		/// <returns>A List of <see cref="Invoice_Pref"/>.</returns>
		public static List<BusinessEntities.Invoice_Pref> SelectBy(Constants.Invoice_PrefFields fieldName, string operatorType, object value)
		{
			var results = new List<BusinessEntities.Invoice_Pref>();
			using (var connection = DataConnection.Connection())
			{
				// Whatever CheckOperator returns is placed between the column and the parameter;
				// with operatorType ">" and fieldName TaxRate the text becomes "... WHERE TaxRate
				// > @value".
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

				var command = DataConnection.Command(connection, sql);
				AddParameter(command, "@value", value);

				connection.Open();
				var reader = command.ExecuteReader();
				while (reader.Read())
				{
					results.Add(ToObject(reader));
				}
			}
			return LoadObjects(results);
		}

		/// <summary>
		/// Retrieves a list of <see cref="Invoice_Pref"/> from the connection source.
		/// </summary>
		/// <returns>A List of <see cref="Invoice_Pref"/>.</returns>
		public static List<BusinessEntities.Invoice_Pref> SelectBy(Constants.Invoice_PrefFields fieldName, object value, Constants.Invoice_PrefFields sortField)
		{
			var results = new List<BusinessEntities.Invoice_Pref>();
			using (var connection = DataConnection.Connection())
			{
				// The sort column also comes from the enum's ToString; with no direction given,
				// SQL orders ascending.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

				var command = DataConnection.Command(connection, sql);
				AddParameter(command, "@value", value);

				connection.Open();
				var reader = command.ExecuteReader();
				while (reader.Read())
				{
					results.Add(ToObject(reader));
				}
			}
			return LoadObjects(results);
		}

		/// <summary>
		/// Retrieves a list of <see cref="Invoice_Pref"/> from the connection source using a comparison operator.
		/// </summary>
		/// <returns>A List of <see cref="Invoice_Pref"/>.</returns>
		public static List<BusinessEntities.Invoice_Pref> SelectBy(Constants.Invoice_PrefFields fieldName, string operatorType, object value, Constants.Invoice_PrefFields sortField)
		{
			var results = new List<BusinessEntities.Invoice_Pref>();
			using (var connection = DataConnection.Connection())
			{
				// Combines the operator form with ORDER BY, for example "... WHERE InvoiceLimit >=
				// @value ORDER BY TradingAs".
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();

				var command = DataConnection.Command(connection, sql);
				AddParameter(command, "@value", value);

				connection.Open();
				var reader = command.ExecuteReader();
				while (reader.Read())
				{
					results.Add(ToObject(reader));
				}
			}
			return LoadObjects(results);
		}

		/// <summary>
		/// Inserts a <see cref="Invoice_Pref"/> into the connection source.
		/// </summary>
		/// <param name="invoice_pref">The <see cref="Invoice_Prefs"/> to insert.</param>
		public static bool Insert(ref BusinessEntities.Invoice_Pref invoice_pref)
		{
			int rowsAffected = 0;
			using (var connection = DataConnection.Connection())
			{
				// The ID column is left out so the database generates it, and SET @ID =
				// SCOPE_IDENTITY() in the same batch returns that key; the 13 column names and the
				// 13 VALUES parameters are matched by position, so a column added to one list must
				// be added at the same place in the other.
				string sql = "INSERT INTO " + _tableName + " (" + _TradingAs + ", " + _LastInvoiceNum + ", " + _InvoiceLimit + ", " + _DefaultInvNote + ", " + _LastInvoiceDate + ", " + _DefaultGLAccount + ", " + _Tax + ", " + _TaxRate + ", " + _ExportedAsPaid + ", " + _CancelCreditHold + ", " + _AllowOpenCreditOverride + ", " + _InvoiceDisclaimer + ", " + _ReceiptMessqage + ") VALUES (@TradingAs, @LastInvoiceNum, @InvoiceLimit, @DefaultInvNote, @LastInvoiceDate, @DefaultGLAccount, @Tax, @TaxRate, @ExportedAsPaid, @CancelCreditHold, @AllowOpenCreditOverride, @InvoiceDisclaimer, @ReceiptMessage) SET @ID = SCOPE_IDENTITY();";

				IDbCommand command = DataConnection.Command(connection, sql);
				AddParameter(command, "TradingAs", invoice_pref.TradingAs);
				AddParameter(command, "LastInvoiceNum", invoice_pref.LastInvoiceNum);
				AddParameter(command, "InvoiceLimit", invoice_pref.InvoiceLimit);
				AddParameter(command, "DefaultInvNote", invoice_pref.DefaultInvNote);
				AddParameter(command, "LastInvoiceDate", invoice_pref.LastInvoiceDate);
				AddParameter(command, "DefaultGLAccount", invoice_pref.DefaultGLAccount);
				AddParameter(command, "Tax", invoice_pref.Tax);
				AddParameter(command, "TaxRate", invoice_pref.TaxRate);
				AddParameter(command, "ExportedAsPaid", invoice_pref.ExportedAsPaid);
				AddParameter(command, "CancelCreditHold", invoice_pref.CancelCreditHold);
				AddParameter(command, "AllowOpenCreditOverride", invoice_pref.AllowOpenCreditOverride);
				AddParameter(command, "InvoiceDisclaimer", invoice_pref.InvoiceDisclaimer);
				AddParameter(command, "ReceiptMessage", invoice_pref.ReceiptMessage);

				// The output parameter must be registered before execution; it is fetched back
				// from the command's parameter collection so its value can be read afterwards.
				AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
				var outputIDParameter = (IDataParameter)command.Parameters["ID"];

				connection.Open();
				rowsAffected = command.ExecuteNonQuery();

				// Read only after ExecuteNonQuery has run; because the entity is passed by ref,
				// the caller's object receives the new key.
				invoice_pref.ID = (int)outputIDParameter.Value;
			}

			// True when at least one row was inserted.
			return rowsAffected > 0;
		}

		/// <summary>
		/// Updates a <see cref="Invoice_Pref"/> in the connection source.
		/// </summary>
		/// <param name="invoice_pref">The <see cref="Invoice_Prefs"/> to update.</param>
		public static bool Update(BusinessEntities.Invoice_Pref invoice_pref)
		{
			int rowsAffected = 0;
			using (var connection = DataConnection.Connection())
			{
				// Every one of the 13 non-key columns is written from the entity, unchanged ones
				// included, and the row is located by ID alone.
				string sql = "UPDATE " + _tableName + " SET " + _TradingAs + "=@TradingAs, " + _LastInvoiceNum + "=@LastInvoiceNum, " + _InvoiceLimit + "=@InvoiceLimit, " + _DefaultInvNote + "=@DefaultInvNote, " + _LastInvoiceDate + "=@LastInvoiceDate, " + _DefaultGLAccount + "=@DefaultGLAccount, " + _Tax + "=@Tax, " + _TaxRate + "=@TaxRate, " + _ExportedAsPaid + "=@ExportedAsPaid, " + _CancelCreditHold + "=@CancelCreditHold, " + _AllowOpenCreditOverride + "=@AllowOpenCreditOverride, " + _InvoiceDisclaimer + "=@InvoiceDisclaimer, " + _ReceiptMessqage + "=@ReceiptMessage  WHERE " + _ID + "=@ID";

				var command = DataConnection.Command(connection, sql);
				AddParameter(command, "ID", invoice_pref.ID);
				AddParameter(command, "TradingAs", invoice_pref.TradingAs);
				AddParameter(command, "LastInvoiceNum", invoice_pref.LastInvoiceNum);
				AddParameter(command, "InvoiceLimit", invoice_pref.InvoiceLimit);
				AddParameter(command, "DefaultInvNote", invoice_pref.DefaultInvNote);
				AddParameter(command, "LastInvoiceDate", invoice_pref.LastInvoiceDate);
				AddParameter(command, "DefaultGLAccount", invoice_pref.DefaultGLAccount);
				AddParameter(command, "Tax", invoice_pref.Tax);
				AddParameter(command, "TaxRate", invoice_pref.TaxRate);
				AddParameter(command, "ExportedAsPaid", invoice_pref.ExportedAsPaid);
				AddParameter(command, "CancelCreditHold", invoice_pref.CancelCreditHold);
				AddParameter(command, "AllowOpenCreditOverride", invoice_pref.AllowOpenCreditOverride);
				AddParameter(command, "InvoiceDisclaimer", invoice_pref.InvoiceDisclaimer);
				AddParameter(command, "ReceiptMessage", invoice_pref.ReceiptMessage);

				connection.Open();
				rowsAffected = command.ExecuteNonQuery();
			}

			// False when no row carries the entity's ID.
			return rowsAffected > 0;
		}

		/// <summary>
		/// Removes the row whose ID equals the entity's ID; no other property of the entity is
		/// read, and the result is false when nothing matched.
		/// </summary>
		public static bool Delete(BusinessEntities.Invoice_Pref invoice_pref)
		{
			int rowsAffected = 0;

			using (var connection = DataConnection.Connection())
			{
				string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);

				var command = DataConnection.Command(connection, sql);
				AddParameter(command, "ID", invoice_pref.ID);
				connection.Open(); rowsAffected = command.ExecuteNonQuery();
			}

			return rowsAffected > 0;
		}
		#region Helper Methods
		/// <summary>
		/// Creates a <see cref="Invoice_Pref"/> from an <see cref="IDataReader"/>.
		/// </summary>
		/// <param name="reader">The reader.</param>
		/// <returns>A <see cref="Invoice_Pref"/>.</returns>
		private static BusinessEntities.Invoice_Pref ToObject(IDataReader reader)
		{
			var invoice_pref = new BusinessEntities.Invoice_Pref();
			// ID is parsed without a DBNull check, so every row read here must have a non-null ID
			// column.
			invoice_pref.ID = int.Parse(reader[_ID].ToString());
			// Each remaining column is copied only when it is not DBNull; a null column leaves the
			// property at whatever value a new entity holds.
			if (reader[_TradingAs] != System.DBNull.Value)
			{
				invoice_pref.TradingAs = reader[_TradingAs].ToString();
			}
			if (reader[_LastInvoiceNum] != System.DBNull.Value)
			{
				invoice_pref.LastInvoiceNum = int.Parse(reader[_LastInvoiceNum].ToString());
			}
			if (reader[_InvoiceLimit] != System.DBNull.Value)
			{
				// Decimal values go through text: ToString on the reader value, then decimal.Parse
				// back into a number.
				invoice_pref.InvoiceLimit = decimal.Parse(reader[_InvoiceLimit].ToString());
			}
			if (reader[_DefaultInvNote] != System.DBNull.Value)
			{
				invoice_pref.DefaultInvNote = reader[_DefaultInvNote].ToString();
			}
			if (reader[_LastInvoiceDate] != System.DBNull.Value)
			{
				invoice_pref.LastInvoiceDate = System.DateTime.Parse(reader[_LastInvoiceDate].ToString());
			}
			if (reader[_DefaultGLAccount] != System.DBNull.Value)
			{
				invoice_pref.DefaultGLAccount = int.Parse(reader[_DefaultGLAccount].ToString());
			}
			if (reader[_Tax] != System.DBNull.Value)
			{
				// bool.Parse accepts the True or False text a boxed bool produces; a column
				// returned as any other type, such as an integer 1, makes it throw
				// FormatException.
				invoice_pref.Tax = bool.Parse(reader[_Tax].ToString());
			}
			if (reader[_TaxRate] != System.DBNull.Value)
			{
				invoice_pref.TaxRate = decimal.Parse(reader[_TaxRate].ToString());
			}
			if (reader[_ExportedAsPaid] != System.DBNull.Value)
			{
				invoice_pref.ExportedAsPaid = bool.Parse(reader[_ExportedAsPaid].ToString());
			}
			if (reader[_CancelCreditHold] != System.DBNull.Value)
			{
				invoice_pref.CancelCreditHold = bool.Parse(reader[_CancelCreditHold].ToString());
			}
			if (reader[_AllowOpenCreditOverride] != System.DBNull.Value)
			{
				invoice_pref.AllowOpenCreditOverride = bool.Parse(reader[_AllowOpenCreditOverride].ToString());
			}
			if (reader[_InvoiceDisclaimer] != System.DBNull.Value)
			{
				invoice_pref.InvoiceDisclaimer = reader[_InvoiceDisclaimer].ToString();
			}
			if (reader[_ReceiptMessqage] != System.DBNull.Value)
			{
				invoice_pref.ReceiptMessage = reader[_ReceiptMessqage].ToString();
			}
			return invoice_pref;
		}

		/// <summary>
		/// Loads a <see cref="Invoice_Pref"/> with its child objects.
		/// </summary>
		/// <param name="invoice_pref">The Invoice_Pref to load.</param>
		private static BusinessEntities.Invoice_Pref LoadObject(BusinessEntities.Invoice_Pref invoice_pref)
		{
			// Returns the entity unchanged; SelectById and LoadObjects both route every result
			// through this method.
			return invoice_pref;
		}

		/// <summary>
		/// Loads a list of <see cref="Invoice_Pref"/> with their child objects.
		/// </summary>
		/// <param name="invoice_prefs">The list of Invoice_Prefs to load.</param>
		private static List<BusinessEntities.Invoice_Pref> LoadObjects(List<BusinessEntities.Invoice_Pref> invoice_prefs)
		{
			// Builds a fresh list rather than returning the input, keeping the original order of
			// entities.
			List<BusinessEntities.Invoice_Pref> returnInvoice_prefs = new List<BusinessEntities.Invoice_Pref>();
			foreach (BusinessEntities.Invoice_Pref invoice_pref in invoice_prefs)
			{
				returnInvoice_prefs.Add(LoadObject(invoice_pref));
			}
			return returnInvoice_prefs;
		}
		#endregion
	}
}
