using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.DataAccessLayer
{
	/// <summary>
	/// Data access for the ATMBookings table. Every method opens its own connection inside a using
	/// block, so the connection is closed when the method returns, even if the query throws.
	/// </summary>
	public class ATMBookings : DataAccessObject
	{
		#region Data

		/// <summary>
		/// Table and column names are concatenated straight into the SQL text below. They must
		/// match the database schema exactly, because only values are sent as parameters.
		/// </summary>
		static string _tableName = "ATMBookings";

		#region Database

		/// <summary>
		/// The primary key. It is left out of the INSERT column list and filled back in from the
		/// identity value the database assigns.
		/// </summary>
		static string _ID = "ID";
		static string _Type = "Type";
		static string _EmployeeID = "EmployeeID";
		static string _SupplierID = "SupplierID";
		static string _FromDate = "FromDate";
		static string _ToDate = "ToDate";
		static string _PurchaseOrderID = "PurchaseOrderID";
		static string _Cost = "Cost";
		static string _ParentID = "ParentID";
		static string _BookingNum = "BookingNum";
		static string _BedID = "BedID";
		static string _FlightRegoNum = "FlightRegoNum";
		static string _Description = "Description";
		static string _NotificationSent = "NotificationSent";
		static string _FlightUsed = "FlightUsed";
		static string _Credited = "Credited";
		static string _ProjectID = "ProjectID";
		static string _Roster = "Roster";
		#endregion

		#endregion

		#region Select

		/// <summary>
		/// Selects all ATMBookings.
		/// </summary>
		/// <returns>Collection of all ATMBookings.</returns>
		public static List<ATMBooking> SelectAll()
		{
			List<ATMBooking> atmbookings = new List<ATMBooking>();

			using (IDbConnection cnn = DataConnection.Connection())
			{
				// Returns an empty list, not null, when the table has no rows.
				string sql = "SELECT * FROM " + _tableName;
				IDbCommand cmd = DataConnection.Command(cnn, sql);
				cnn.Open();
				IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
				{
					atmbookings.Add(ToObject(reader));
				}
			}
			return LoadObjects(atmbookings);
		}

		/// <summary>
		/// Selects ATMBookings by its primary key.
		/// </summary>
		/// <param name="id">ID of the ATMBooking.</param>
		/// <returns>A ATMBooking object.</returns>
		public static ATMBooking SelectById(int id)
		{
			ATMBooking atmbooking = new ATMBooking();

			using (IDbConnection cnn = DataConnection.Connection())
			{
				// The key is passed as a parameter, so only the column name is formatted into the
				// text.
				string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand cmd = DataConnection.Command(cnn, sql);
				AddParameter(cmd, "ID", id);
				cnn.Open();
				IDataReader reader = cmd.ExecuteReader();

				// If more than one row came back, each one would overwrite the previous, leaving
				// the last row read.
				while (reader.Read())
				{
					atmbooking = ToObject(reader);
				}
			}
			// A new ATMBooking is expected to have ID 0. When no row matched, the object is still
			// the default one, so an ID of 0 or less is reported as null rather than as an empty
			// booking.
			if (atmbooking.ID > 0)
			{
				return LoadObject(atmbooking);
			}
			return null;
		}

		/// <summary>
		/// Selects all ATMBookings by a field.
		/// </summary>
		/// <param name="fieldName">Constants.ATMBookingFields name.</param>
		/// <param name="value">Value of the field.</param>
		/// <returns>A collection of Constants.ATMBookingFields objects.</returns>
		public static List<ATMBooking> SelectBy(Constants.ATMBookingFields fieldName, object value)
		{
			List<ATMBooking> atmbookings = new List<ATMBooking>();

			using (IDbConnection cnn = DataConnection.Connection())
			{
				// The enum value is turned into its member name by string concatenation. Each
				// Constants.ATMBookingFields member name must therefore equal a column name in
				// this table.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value";
				IDbCommand cmd = DataConnection.Command(cnn, sql);
				AddParameter(cmd, "@value", value);
				cnn.Open();
				IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
				{
					atmbookings.Add(ToObject(reader));
				}
			}
			return LoadObjects(atmbookings);
		}

		/// <summary>
		/// Selects all ATMBookings by a field and an operator.
		/// </summary>
		/// <param name="fieldName">Constants.ATMBookingFields name.</param>
		/// <param name="operatorType">The operator to use in SQL.</param>
		/// <param name="value">Value of the field.</param>
		/// <returns>A collection of Constants.ATMBookingFields objects.</returns>
		public static List<ATMBooking> SelectBy(Constants.ATMBookingFields fieldName, string operatorType, object value)
		{
			List<ATMBooking> atmbookings = new List<ATMBooking>();

			using (IDbConnection cnn = DataConnection.Connection())
			{
				// operatorType is inserted into the SQL text as given, between the column name and
				// the parameter, so it must be a valid SQL comparison operator such as "=", "<" or
				// "LIKE".
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value";
				IDbCommand cmd = DataConnection.Command(cnn, sql);
				AddParameter(cmd, "@value", value);
				cnn.Open();
				IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
				{
					atmbookings.Add(ToObject(reader));
				}
			}
			return LoadObjects(atmbookings);
		}

		/// <summary>
		/// Selects all ATMBookings by 2 fields and an operator.
		/// </summary>
		/// <param name="fieldName1">First Constants.ATMBookingFields name.</param>
		/// <param name="operatorType1">First operator to use in SQL.</param>
		/// <param name="value1">Value of the first field.</param>
		/// <param name="fieldName2">Second Constants.ATMBookingFields name.</param>
		/// <param name="operatorType2">Second operator to use in SQL.</param>
		/// <param name="value2">Value of the second field.</param>
		/// <returns>A collection of Constants.ATMBookingFields objects.</returns>
		public static List<ATMBooking> SelectBy(Constants.ATMBookingFields fieldName1, string operatorType1, object value1, Constants.ATMBookingFields fieldName2, string operatorType2, object value2)
		{
			List<ATMBooking> atmbookings = new List<ATMBooking>();

			using (IDbConnection cnn = DataConnection.Connection())
			{
				// All conditions are joined with AND, so a row must satisfy both to be returned.
				// For example, (EmployeeID, "=", 5, FromDate, ">=", someDate) returns that
				// employee's bookings starting on or after that date.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2";
				IDbCommand cmd = DataConnection.Command(cnn, sql);
				AddParameter(cmd, "@value1", value1);
				AddParameter(cmd, "@value2", value2);
				cnn.Open();
				IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
				{
					atmbookings.Add(ToObject(reader));
				}
			}
			return LoadObjects(atmbookings);
		}

		/// <summary>
		/// Selects all ATMBookings by 3 fields and an operator.
		/// </summary>
		/// <param name="fieldName1">First Constants.ATMBookingFields name.</param>
		/// <param name="operatorType1">First operator to use in SQL.</param>
		/// <param name="value1">Value of the first field.</param>
		/// <param name="fieldName2">Second Constants.ATMBookingFields name.</param>
		/// <param name="operatorType2">Second operator to use in SQL.</param>
		/// <param name="value2">Value of the second field.</param>
		/// <param name="fieldName3">Third Constants.ATMBookingFields name.</param>
		/// <param name="operatorType3">Third operator to use in SQL.</param>
		/// <param name="value3">Value of the third field.</param>
		/// <returns>A collection of Constants.ATMBookingFields objects.</returns>
		public static List<ATMBooking> SelectBy(Constants.ATMBookingFields fieldName1, string operatorType1, object value1, Constants.ATMBookingFields fieldName2, string operatorType2, object value2, Constants.ATMBookingFields fieldName3, string operatorType3, object value3)
		{
			List<ATMBooking> atmbookings = new List<ATMBooking>();

			using (IDbConnection cnn = DataConnection.Connection())
			{
				// Same pattern as the two-field overload, with a third condition ANDed on.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2 AND " + fieldName3 + " " + CheckOperator(operatorType3) + " @value3";
				IDbCommand cmd = DataConnection.Command(cnn, sql);
				AddParameter(cmd, "@value1", value1);
				AddParameter(cmd, "@value2", value2);
				AddParameter(cmd, "@value3", value3);
				cnn.Open();
				IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
				{
					atmbookings.Add(ToObject(reader));
				}
			}
			return LoadObjects(atmbookings);
		}

		/// <summary>
		/// Selects all ATMBookings by 4 fields and operators;
		/// </summary>
		/// <param name="fieldName1">First Constants.ATMBookingFields name.</param>
		/// <param name="operatorType1">First operator to use in SQL.</param>
		/// <param name="value1">Value of the first field.</param>
		/// <param name="fieldName2">Second Constants.ATMBookingFields name.</param>
		/// <param name="operatorType2">Second operator to use in SQL.</param>
		/// <param name="value2">Value of the second field.</param>
		/// <param name="fieldName3">Third Constants.ATMBookingFields name.</param>
		/// <param name="operatorType3">Third operator to use in SQL.</param>
		/// <param name="value3">Value of the third field.</param>
		/// <param name="fieldName4">Fourth Constants.ATMBookingFields name.</param>
		/// <param name="operatorType4">Fourth operator to use in SQL.</param>
		/// <param name="value4">Value of the fourth field.</param>
		/// <returns>A collection of Constants.ATMBookingFields objects.</returns>
		public static List<ATMBooking> SelectBy(Constants.ATMBookingFields fieldName1, string operatorType1, object value1, Constants.ATMBookingFields fieldName2, string operatorType2, object value2, Constants.ATMBookingFields fieldName3, string operatorType3, object value3, Constants.ATMBookingFields fieldName4, string operatorType4, object value4)
		{
			List<ATMBooking> atmbookings = new List<ATMBooking>();

			using (IDbConnection cnn = DataConnection.Connection())
			{
				// Same pattern as the two-field overload, with four conditions ANDed together.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName1 + " " + CheckOperator(operatorType1) + " @value1 AND " + fieldName2 + " " + CheckOperator(operatorType2) + " @value2 AND " + fieldName3 + " " + CheckOperator(operatorType3) + " @value3 AND " + fieldName4 + " " + CheckOperator(operatorType4) + " @value4";
				IDbCommand cmd = DataConnection.Command(cnn, sql);
				AddParameter(cmd, "@value1", value1);
				AddParameter(cmd, "@value2", value2);
				AddParameter(cmd, "@value3", value3);
				AddParameter(cmd, "@value4", value4);
				cnn.Open();
				IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
				{
					atmbookings.Add(ToObject(reader));
				}
			}
			return LoadObjects(atmbookings);
		}

		/// <summary>
		/// Selects all ATMBookings by sorted by a field.
		/// </summary>
		/// <param name="fieldName">Constants.ATMBookingFields name.</param>
		/// <param name="value">Value of the field.</param>
		/// <param name="sortField">Constants.ATMBookingFields to sort by.</param>
		/// <returns>A collection of Constants.ATMBookingFields objects.</returns>
		public static List<ATMBooking> SelectBy(Constants.ATMBookingFields fieldName, object value, Constants.ATMBookingFields sortField)
		{
			List<ATMBooking> atmbookings = new List<ATMBooking>();

			using (IDbConnection cnn = DataConnection.Connection())
			{
				// sortField also becomes a column name through the enum member name. The sort is
				// ascending because no direction is given.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " = @value ORDER BY " + sortField;
				IDbCommand cmd = DataConnection.Command(cnn, sql);
				AddParameter(cmd, "@value", value);
				cnn.Open();
				IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
				{
					atmbookings.Add(ToObject(reader));
				}
			}
			return LoadObjects(atmbookings);
		}

		/// <summary>
		/// Selects all ATMBookings by a field and an operator,
		/// and sorts the results.
		/// </summary>
		/// <param name="fieldName">Constants.ATMBookingFields name.</param>
		/// <param name="operatorType">The operator to use in SQL.</param>
		/// <param name="value">Value of the field.</param>
		/// <returns>A collection of Constants.ATMBookingFields objects.</returns>
		public static List<ATMBooking> SelectBy(Constants.ATMBookingFields fieldName, string operatorType, object value, Constants.ATMBookingFields sortField)
		{
			List<ATMBooking> atmbookings = new List<ATMBooking>();

			using (IDbConnection cnn = DataConnection.Connection())
			{
				// Filters with a caller-supplied operator, then sorts ascending by sortField.
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField;
				IDbCommand cmd = DataConnection.Command(cnn, sql);
				AddParameter(cmd, "@value", value);
				cnn.Open();
				IDataReader reader = cmd.ExecuteReader();

				while (reader.Read())
				{
					atmbookings.Add(ToObject(reader));
				}
			}
			return LoadObjects(atmbookings);
		}
		#endregion

		#region Insert

		/// <summary>
		/// Inserts a ATMBooking.
		/// </summary>
		/// <param name="atmbooking">The ATMBooking.</param>
		/// <returns>Whether the Insert succeeded.</returns>
		public static bool Insert(ref ATMBooking atmbooking)
		{
			int ret = 0;
			using (IDbConnection cnn = DataConnection.Connection())
			{
				// The ID column is omitted because the database generates it. SCOPE_IDENTITY()
				// returns the identity created in this statement's scope, so identities generated
				// elsewhere, such as by triggers, are not picked up.
				string sql =
					"INSERT INTO " + _tableName + " ("
					+ _Type + ", "
					+ _EmployeeID + ", "
					+ _SupplierID + ", "
					+ _FromDate + ", "
					+ _ToDate + ", "
					+ _PurchaseOrderID + ", "
					+ _Cost + ", "
					+ _ParentID + ", "
					+ _BookingNum + ", "
					+ _BedID + ", "
					+ _FlightRegoNum + ", "
					+ _Description + ", "
					+ _NotificationSent + ", "
					+ _FlightUsed + ", "
					+ _Credited + ", "
					+ _ProjectID + ", "
					+ _Roster + ") VALUES (@Type, @EmployeeID, @SupplierID, @FromDate, @ToDate, @PurchaseOrderID, @Cost, @ParentID, @BookingNum, @BedID, @FlightRegoNum, @Description, @NotificationSent, @FlightUsed, @Credited, @ProjectID, @Roster) SET @ID = SCOPE_IDENTITY();";
				IDbCommand cmd = DataConnection.Command(cnn, sql);
				AddParameter(cmd, "Type", atmbooking.Type);
				AddParameter(cmd, "EmployeeID", atmbooking.EmployeeID);
				AddParameter(cmd, "SupplierID", atmbooking.SupplierID);
				AddParameter(cmd, "FromDate", atmbooking.FromDate);
				AddParameter(cmd, "ToDate", atmbooking.ToDate);
				AddParameter(cmd, "PurchaseOrderID", atmbooking.PurchaseOrderID);
				AddParameter(cmd, "Cost", atmbooking.Cost);
				AddParameter(cmd, "ParentID", atmbooking.ParentID);
				AddParameter(cmd, "BookingNum", atmbooking.BookingNum);
				AddParameter(cmd, "BedID", atmbooking.BedID);
				AddParameter(cmd, "FlightRegoNum", atmbooking.FlightRegoNum);
				AddParameter(cmd, "Description", atmbooking.Description);
				AddParameter(cmd, "NotificationSent", atmbooking.NotificationSent);
				AddParameter(cmd, "FlightUsed", atmbooking.FlightUsed);
				AddParameter(cmd, "Credited", atmbooking.Credited);
				AddParameter(cmd, "ProjectID", atmbooking.ProjectID);
				AddParameter(cmd, "Roster", atmbooking.Roster);
				// An output parameter receives the value of SET @ID. Its name must match the @ID
				// used in the SQL text.
				AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
				// A reference is kept to the parameter so its Value can be read after execution.
				IDataParameter newID = (IDataParameter)cmd.Parameters["ID"];
				cnn.Open();
				// ExecuteNonQuery returns the row count of the INSERT, so ret is 1 when the row
				// was added.
				ret = cmd.ExecuteNonQuery();
				// The unboxing cast to int throws if the output value is DBNull, that is, if no
				// identity was produced.
				atmbooking.ID = (int)newID.Value;
			}
			return (ret > 0);
		}
		#endregion

		#region Update

		/// <summary>
		/// Updates a ATMBooking.
		/// </summary>
		/// <param name="atmbooking">The ATMBooking.</param>
		/// <returns>Whether the Update succeeded.</returns>
		public static bool Update(ATMBooking atmbooking)
		{
			int ret = 0;
			using (IDbConnection cnn = DataConnection.Connection())
			{
				// Every column except ID is overwritten with the object's current values.
				// Properties the caller never set are written as the entity's default values,
				// which may not be null.
				string sql = "UPDATE "
					+ _tableName + " SET "
					+ _Type+ "=@Type, "
					+ _EmployeeID+ "=@EmployeeID, "
					+ _SupplierID+ "=@SupplierID, "
					+ _FromDate+ "=@FromDate, "
					+ _ToDate+ "=@ToDate, "
					+ _PurchaseOrderID+ "=@PurchaseOrderID, "
					+ _Cost+ "=@Cost, "
					+ _ParentID+ "=@ParentID, "
					+ _BookingNum+ "=@BookingNum, "
					+ _BedID+ "=@BedID, "
					+ _FlightRegoNum+ "=@FlightRegoNum, "
					+ _Description+ "=@Description, "
					+ _NotificationSent+ "=@NotificationSent, "
					+ _FlightUsed+ "=@FlightUsed, "
					+ _Credited+ "=@Credited, "
					+ _ProjectID+ "=@ProjectID, "
					+ _Roster + "=@Roster WHERE " + _ID + "=@ID";

				IDbCommand cmd = DataConnection.Command(cnn, sql);
				// The ID selects the row and is never itself changed.
				AddParameter(cmd, "ID", atmbooking.ID);
				AddParameter(cmd, "Type", atmbooking.Type);
				AddParameter(cmd, "EmployeeID", atmbooking.EmployeeID);
				AddParameter(cmd, "SupplierID", atmbooking.SupplierID);
				AddParameter(cmd, "FromDate", atmbooking.FromDate);
				AddParameter(cmd, "ToDate", atmbooking.ToDate);
				AddParameter(cmd, "PurchaseOrderID", atmbooking.PurchaseOrderID);
				AddParameter(cmd, "Cost", atmbooking.Cost);
				AddParameter(cmd, "ParentID", atmbooking.ParentID);
				AddParameter(cmd, "BookingNum", atmbooking.BookingNum);
				AddParameter(cmd, "BedID", atmbooking.BedID);
				AddParameter(cmd, "FlightRegoNum", atmbooking.FlightRegoNum);
				AddParameter(cmd, "Description", atmbooking.Description);
				AddParameter(cmd, "NotificationSent", atmbooking.NotificationSent);
				AddParameter(cmd, "FlightUsed", atmbooking.FlightUsed);
				AddParameter(cmd, "Credited", atmbooking.Credited);
				AddParameter(cmd, "ProjectID", atmbooking.ProjectID);
				AddParameter(cmd, "Roster", atmbooking.Roster);
		cnn.Open();
				ret = cmd.ExecuteNonQuery();
			}
			// Returns false when no row has this ID, because zero rows were affected.
			return (ret > 0);
		}
		#endregion

		#region Delete

		/// <summary>
		/// Deletes a ATMBooking.
		/// </summary>
		/// <param name="atmbooking">The ATMBooking.</param>
		/// <returns>Whether the Delete succeeded.</returns>
		public static bool Delete(ATMBooking atmbooking)
		{
			int ret = 0;
			using (IDbConnection cnn = DataConnection.Connection())
			{
				// Only the ID of the passed booking is used. All its other properties are ignored.
				string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand cmd = DataConnection.Command(cnn, sql);
				AddParameter(cmd, "ID", atmbooking.ID);
				cnn.Open();
				ret = cmd.ExecuteNonQuery();
			}
			// Returns false when the ID did not match any row.
			return (ret > 0);
		}
		#endregion

		#region Helpers

		/// <summary>
		/// Maps the current reader row to an ATMBooking. Columns holding DBNull are skipped, so
		/// their properties keep the entity's default values; for example, a null Cost stays at
		/// whatever ATMBooking initialises it to.
		/// </summary>
		private static ATMBooking ToObject(IDataReader reader)
		{
			ATMBooking atmbooking = new ATMBooking();

			// ID is read without a DBNull check, so every row must have a non-null ID.
			atmbooking.ID = int.Parse(reader[_ID].ToString());
			if (reader[_Type] != System.DBNull.Value)
				atmbooking.Type = reader[_Type].ToString();
			if (reader[_EmployeeID] != System.DBNull.Value)
				atmbooking.EmployeeID = int.Parse(reader[_EmployeeID].ToString());
			if (reader[_SupplierID] != System.DBNull.Value)
				atmbooking.SupplierID = int.Parse(reader[_SupplierID].ToString());
			if (reader[_FromDate] != System.DBNull.Value)
				atmbooking.FromDate = System.DateTime.Parse(reader[_FromDate].ToString());
			if (reader[_ToDate] != System.DBNull.Value)
				atmbooking.ToDate = System.DateTime.Parse(reader[_ToDate].ToString());
			if (reader[_PurchaseOrderID] != System.DBNull.Value)
				atmbooking.PurchaseOrderID = int.Parse(reader[_PurchaseOrderID].ToString());
			if (reader[_Cost] != System.DBNull.Value)
				atmbooking.Cost = decimal.Parse(reader[_Cost].ToString());
			if (reader[_ParentID] != System.DBNull.Value)
				atmbooking.ParentID = int.Parse(reader[_ParentID].ToString());
			if (reader[_BookingNum] != System.DBNull.Value)
				atmbooking.BookingNum = reader[_BookingNum].ToString();
			if (reader[_BedID] != System.DBNull.Value)
				atmbooking.BedID = int.Parse(reader[_BedID].ToString());
			if (reader[_FlightRegoNum] != System.DBNull.Value)
				atmbooking.FlightRegoNum = reader[_FlightRegoNum].ToString();
			if (reader[_Description] != System.DBNull.Value)
				atmbooking.Description = reader[_Description].ToString();
			if (reader[_NotificationSent] != System.DBNull.Value)
				atmbooking.NotificationSent = bool.Parse(reader[_NotificationSent].ToString());
			if (reader[_FlightUsed] != System.DBNull.Value)
				atmbooking.FlightUsed = bool.Parse(reader[_FlightUsed].ToString());
			if (reader[_Credited] != System.DBNull.Value)
				atmbooking.Credited = bool.Parse(reader[_Credited].ToString());
			if (reader[_ProjectID] != System.DBNull.Value)
				atmbooking.ProjectID = int.Parse(reader[_ProjectID].ToString());
			if (reader[_Roster] != System.DBNull.Value)
				atmbooking.Roster = reader[_Roster].ToString();
			return atmbooking;
		}

		/// <summary>
		/// Returns the same instance unchanged, so callers get the object ToObject built.
		/// </summary>
		private static ATMBooking LoadObject(ATMBooking atmbooking)
		{
			return atmbooking;
		}

		/// <summary>
		/// Builds a new list holding the same booking instances, in the same order as the query
		/// returned them.
		/// </summary>
		private static List<ATMBooking> LoadObjects(List<ATMBooking> atmbookings)
		{
			List<ATMBooking> results = new List<ATMBooking>();
			foreach (ATMBooking atmbooking in atmbookings)
			{
				results.Add(LoadObject(atmbooking));
			}
			return results;
		}
		#endregion
	}
}
