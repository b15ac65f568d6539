/*
 * Maps rows of the AccommodationBeds table to AccommodationBed objects and back, using static
 * methods over DataConnection and the parameter helpers of DataAccessObject. Each public method
 * opens its own connection, builds SQL from the column-name fields and binds values as parameters.
 * Read methods turn rows into objects through ToObject, then pass them through LoadObjects or
 * LoadObject before returning. Write methods report success as at least one affected row. The
 * SelectBy overloads put an enum name into the SQL as the column and, where given, a sort column
 * and an operator checked by CheckOperator.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer
{
	public class AccommodationBeds : DataAccessObject
	{
		// Private data members
		private static string _tableName = "AccommodationBeds";

		/// <summary>
		/// Column names are used both in the SQL text and as reader indexes in ToObject, so they
		/// must match the table's column names exactly.
		/// </summary>
		private static string _ID = "ID";
		private static string _SupplierID = "SupplierID";
		private static string _BedNum = "BedNum";

		// Public Methods
		public static List<AccommodationBed> SelectAll()
		{
			List<AccommodationBed> accommodationbeds = new List<AccommodationBed>();

			// The connection is disposed when this block ends, so every row is read and converted
			// inside it, before LoadObjects runs on the filled list.
			using (IDbConnection connection = DataConnection.Connection())
			{
				// Define the Sql statement to execute
				string sql = "SELECT * FROM " + _tableName;
				IDbCommand command = DataConnection.Command(connection, sql);

				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					accommodationbeds.Add(ToObject(reader));
				}
			}
			// Return the list of AccommodationBed objects that are returned
			// by the private ToObject method.
			return LoadObjects(accommodationbeds);
		}

		/// <summary>
		/// Returns the row whose ID equals id, or null when no row is found.
		/// </summary>
		public static AccommodationBed SelectById(int id)
		{
			AccommodationBed accommodationbed = new AccommodationBed();

			using (IDbConnection connection = DataConnection.Connection())
			{
				// Define the Sql statement to execute
				string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand cmd = DataConnection.Command(connection, sql);

				AddParameter(cmd, "ID", id);

				connection.Open();
				IDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					// Each row read replaces the previous object, so the last row is kept; with no
					// rows the object stays as constructed and is returned only if its ID is above
					// 0.
					accommodationbed = ToObject(reader);
				}
			}
			// Return the AccommodationBed object
			if (accommodationbed.ID > 0) // A valid ID is not 0
				return LoadObject(accommodationbed);
			else
				return null;
		}

		/// <summary>
		/// The enum member's name becomes the column name in the SQL text, so
		/// AccommodationBedFields names must match column names; only the value is bound as a
		/// parameter.
		/// </summary>
		public static List<AccommodationBed> SelectBy(AccommodationBedFields fieldName, object value)
		{
			List<AccommodationBed> accommodationbeds = new List<AccommodationBed>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				// Define the Sql statement to execute
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
				IDbCommand command = DataConnection.Command(connection, sql);

				AddParameter(command, "@value", value);

				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					accommodationbeds.Add(ToObject(reader));
				}
			}
			// Return the list of AccommodationBed objects that are returned
			// by the private ToObject method.
			return LoadObjects(accommodationbeds);
		}

		/// <summary>
		/// CheckOperator trims and upper-cases the operator before it enters the SQL, so " like "
		/// becomes LIKE; an unknown operator throws ArgumentException before the connection is
		/// opened.
		/// </summary>
		public static List<AccommodationBed> SelectBy(AccommodationBedFields fieldName, string operatorType, object value)
		{
			List<AccommodationBed> accommodationbeds = new List<AccommodationBed>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				// Define the Sql statement to execute
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
				IDbCommand command = DataConnection.Command(connection, sql);

				AddParameter(command, "@value", value);

				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					accommodationbeds.Add(ToObject(reader));
				}
			}
			// Return the list of AccommodationBed objects that are returned
			// by the private ToObject method.
			return LoadObjects(accommodationbeds);
		}

		/// <summary>
		/// ORDER BY gets the sort field's name with no direction, so rows come back in ascending
		/// order.
		/// </summary>
		public static List<AccommodationBed> SelectBy(AccommodationBedFields fieldName, object value, AccommodationBedFields sortField)
		{
			List<AccommodationBed> accommodationbeds = new List<AccommodationBed>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				// Define the Sql statement to execute
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
				IDbCommand command = DataConnection.Command(connection, sql);

				AddParameter(command, "@value", value);

				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					accommodationbeds.Add(ToObject(reader));
				}
			}
			// Return the list of AccommodationBed objects that are returned
			// by the private ToObject method.
			return LoadObjects(accommodationbeds);
		}

		public static List<AccommodationBed> SelectBy(AccommodationBedFields fieldName, string operatorType, object value, AccommodationBedFields sortField)
		{
			List<AccommodationBed> accommodationbeds = new List<AccommodationBed>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				// Define the Sql statement to execute
				string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
				IDbCommand command = DataConnection.Command(connection, sql);

				AddParameter(command, "@value", value);

				connection.Open();
				IDataReader reader = command.ExecuteReader();
				while (reader.Read())
				{
					accommodationbeds.Add(ToObject(reader));
				}
			}
			// Return the list of AccommodationBed objects that are returned
			// by the private ToObject method.
			return LoadObjects(accommodationbeds);
		}

		/// <summary>
		/// The entity is passed by ref and its ID is set to the generated key, so the caller's
		/// object holds the new ID after the call.
		/// </summary>
		public static bool Insert(ref AccommodationBed accommodationbed)
		{
			int result = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{
				// Both statements run as one batch; SCOPE_IDENTITY gives the identity created by
				// this insert, and SET passes it back through the output parameter @ID.
				string sql = "INSERT INTO " + _tableName + " (" + _SupplierID + ", " + _BedNum + ") " +
				             "VALUES (@SupplierID, @BedNum) SET @ID = SCOPE_IDENTITY();";
				IDbCommand command = DataConnection.Command(connection, sql);

				// Add the database parameters
				AddParameter(command, "SupplierID", accommodationbed.SupplierID);
				AddParameter(command, "BedNum", accommodationbed.BedNum);
				// The output parameter starts as DBNull and is typed Int32 so the provider can
				// return the new key into it.
				AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);

				// Retrieve a reference to the output parameter
				IDataParameter param = (IDataParameter) command.Parameters["ID"];

				connection.Open();
				// Output parameter values are filled in only when the command runs, which is why
				// param.Value is read after this call.
				result = command.ExecuteNonQuery();

				// Retrieve the new ID
				accommodationbed.ID = (int) param.Value;
			}

			return (result > 0);
		}

		/// <summary>
		/// Overwrites SupplierID and BedNum of the row with the entity's ID; returns false when no
		/// row has that ID.
		/// </summary>
		public static bool Update(AccommodationBed accommodationbed)
		{
			int result = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{
				string sql = "UPDATE " + _tableName + " SET " +
				             _SupplierID + "=@SupplierID, " +
				             _BedNum + "=@BedNum " +
				             "WHERE " + _ID + "=@ID";
				
				IDbCommand command = DataConnection.Command(connection, sql);

				// Add the database parameters
				AddParameter(command, "ID", accommodationbed.ID);
				AddParameter(command, "SupplierID", accommodationbed.SupplierID);
				AddParameter(command, "BedNum", accommodationbed.BedNum);

				connection.Open();
				result = command.ExecuteNonQuery();
			}

			return (result > 0);
		}

		/// <summary>
		/// Only the entity's ID is used; false means no row with that ID existed.
		/// </summary>
		public static bool Delete(AccommodationBed accommodationbed)
		{
			int result = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{
				// Define the Sql statement to execute
				string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand command = DataConnection.Command(connection, sql);

				// Add the database parameters
				AddParameter(command, "ID", accommodationbed.ID);

				connection.Open();
				result = command.ExecuteNonQuery();
			}

			return (result > 0);
		}

		// Private Methods
		private static AccommodationBed ToObject(IDataReader reader)
{
			AccommodationBed accommodationbed = new AccommodationBed();

			// ID is parsed without a DBNull check, unlike the other two columns, so every row must
			// carry one; values pass through ToString, so a stored 7 becomes "7" and then 7.
			accommodationbed.ID = int.Parse(reader[_ID].ToString());
			// A null SupplierID or BedNum leaves that property at the value the new object was
			// constructed with.
			if (reader[_SupplierID] != DBNull.Value)
				accommodationbed.SupplierID = int.Parse(reader[_SupplierID].ToString());
			if (reader[_BedNum] != DBNull.Value)
				accommodationbed.BedNum = int.Parse(reader[_BedNum].ToString());

			return accommodationbed;
		}

  private static AccommodationBed LoadObject(AccommodationBed accommodationbed)
		{
			return accommodationbed;
		}

  /// <summary>
  /// Builds a new list in the same order by passing each item through LoadObject, which returns it
  /// unchanged; an empty input gives an empty list.
  /// </summary>
  private static List<AccommodationBed> LoadObjects(List<AccommodationBed> accommodationbeds)
		{
			List<AccommodationBed> accommodationbedsToLoad = new List<AccommodationBed>();

			foreach (AccommodationBed accommodationbed in accommodationbeds)
			{
				accommodationbedsToLoad.Add(LoadObject(accommodationbed));
			}

			return accommodationbedsToLoad;
		}
	}
}
