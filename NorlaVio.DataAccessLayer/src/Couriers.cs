/*
 * Reads and writes rows of the Couriers table as Courier objects, running one SQL statement per
 * call on a connection from DataConnection that is opened and disposed inside that call. Each row
 * read goes through ToObject and then through LoadObjects or LoadObject before it is returned.
 * Filter and sort columns are taken from the name of a CourierFields value, so each enum name must
 * equal a column name. Values always go in as named parameters through AddParameter. Insert hands
 * the generated identity back through its ref argument.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
	public class Couriers : DataAccessObject
	{
		/// <summary>
		/// Table and column names used to build every statement and to read columns by name in
		/// ToObject.
		/// </summary>
		private static string _tableName = "Couriers";
		private static string _ID = "ID";
		private static string _CourierName = "CourierName";
		private static string _FreightType = "FreightType";
		private static string _Phone = "Phone";
		private static string _Fax = "Fax";
		private static string _Email = "Email";
		private static string _Updated = "Updated";

		/// <summary>
		/// Returns every row in table order as read; an empty table gives an empty list, not null.
		/// </summary>
		public static List<Courier> SelectAll()
		{
			List<Courier> couriers = new List<Courier>();

            using (IDbConnection connection = DataConnection.Connection())
            {
            	string query = "SELECT * FROM " + _tableName;
				IDbCommand command = DataConnection.Command(connection, query);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                Courier courier = ToObject(reader);
                couriers.Add(courier);
                }
				
			}

			return LoadObjects(couriers);
		}
		
		/// <summary>
		/// Returns the matching courier, or null when the ID read back is not positive. When no row
		/// matches, that check falls on the ID of the new Courier() created here.
		/// </summary>
		public static Courier SelectById(int id)
		{
			Courier courier = new Courier();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string query = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
				IDbCommand command = DataConnection.Command(connection, query);
				// The name "ID" pairs with the @ID placeholder in the query above.
				AddParameter(command, "ID", id);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

				// If more than one row came back, each overwrites the last, so the final row read
				// wins.
				while (reader.Read())
				{
					courier = ToObject(reader);
				}

			}


			if (courier.ID > 0)
			{
				return LoadObject(courier);
			}

			return null;
		}

		public static List<Courier> SelectBy(Constants.CourierFields fieldName, object value)
		{
			List<Courier> couriers = new List<Courier>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
				IDbCommand command = DataConnection.Command(connection, query);
				AddParameter(command, "@value", value);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					Courier courier = ToObject(reader);
					couriers.Add(courier);
				}
				
			}

			return LoadObjects(couriers);
		}

		public static List<Courier> SelectBy(Constants.CourierFields fieldName, string operatorType, object value)
		{
			List<Courier> couriers = new List<Courier>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
				IDbCommand command = DataConnection.Command(connection, query);
				AddParameter(command, "@value", value);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					Courier courier = ToObject(reader);
					couriers.Add(courier);
				}
				
			}

			return LoadObjects(couriers);
		}
		
		/// <summary>
		/// Equality filter plus ORDER BY on sortField, which with no direction is ascending in SQL.
		/// </summary>
		public static List<Courier> SelectBy(Constants.CourierFields fieldName, object value, Constants.CourierFields sortField)
		{
			List<Courier> couriers = new List<Courier>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
				IDbCommand command = DataConnection.Command(connection, query);
				AddParameter(command, "@value", value);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					Courier courier = ToObject(reader);
					couriers.Add(courier);
				}
				
			}

			return LoadObjects(couriers);
		}
		
		/// <summary>
		/// Combines the operator filter with ORDER BY on sortField.
		/// </summary>
		public static List<Courier> SelectBy(Constants.CourierFields fieldName, string operatorType, object value, Constants.CourierFields sortField)
		{
			List<Courier> couriers = new List<Courier>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string query = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
				IDbCommand command = DataConnection.Command(connection, query);
				AddParameter(command, "@value", value);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					Courier courier = ToObject(reader);
					couriers.Add(courier);
				}
				
			}

			return LoadObjects(couriers);
		}

		public static bool Insert(ref Courier courier)
		{
			int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
				// Build a parameterized SQL string and receive back the new id
                string query = "INSERT INTO " + _tableName + " ("
                    + _CourierName + ", "
                    + _FreightType + ", "
                    + _Phone + ", "
                    + _Fax + ", "
                    + _Email + ", "
                    + _Updated + ") VALUES (@CourierName, @FreightType, @Phone, @Fax, @Email, @Updated) SET @ID = SCOPE_IDENTITY();";

                IDbCommand command = DataConnection.Command(connection, query);
                AddParameter(command, Constants.CourierFields.CourierName.ToString(), courier.CourierName);
                AddParameter(command, Constants.CourierFields.FreightType.ToString(), courier.FreightType);
                AddParameter(command, Constants.CourierFields.Phone.ToString(), courier.Phone);
                AddParameter(command, Constants.CourierFields.Fax.ToString(), courier.Fax);
                AddParameter(command, Constants.CourierFields.Email.ToString(), courier.Email);
                AddParameter(command, Constants.CourierFields.Updated.ToString(), courier.Updated);
                // Output parameter with no input value; it must be added before the lookup below
                // can find it.
                AddParameter(command, Constants.CourierFields.ID.ToString(), null, DbType.Int32, ParameterDirection.Output);

                IDataParameter idParameter = (IDataParameter)command.Parameters["ID"];

				connection.Open();

                result = command.ExecuteNonQuery();

                // Output parameter values are filled in only after the command has run, so this
                // read must follow ExecuteNonQuery.
                courier.ID = (int)idParameter.Value;
            }

			// True when the INSERT reported at least one affected row.
			return result > 0;
		}

		/// <summary>
		/// Overwrites all six data columns of the row whose ID matches courier.ID. Updated is
		/// written as supplied by the caller. Returns false when no row has that ID.
		/// </summary>
		public static bool Update(Courier courier)
		{
			int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
			string query = "UPDATE " + _tableName + " SET "
                + _CourierName + "=@CourierName, "
                + _FreightType + "=@FreightType, "
                + _Phone + "=@Phone, "
                + _Fax + "=@Fax, "
                + _Email + "=@Email, "
                + _Updated + "=@Updated WHERE "
                + _ID + "=@ID";

			IDbCommand command = DataConnection.Command(connection, query);
			AddParameter(command, Constants.CourierFields.ID.ToString(), courier.ID);
			AddParameter(command, Constants.CourierFields.CourierName.ToString(), courier.CourierName);
			AddParameter(command, Constants.CourierFields.FreightType.ToString(), courier.FreightType);
			AddParameter(command, Constants.CourierFields.Phone.ToString(), courier.Phone);
			AddParameter(command, Constants.CourierFields.Fax.ToString(), courier.Fax);
			AddParameter(command, Constants.CourierFields.Email.ToString(), courier.Email);
			AddParameter(command, Constants.CourierFields.Updated.ToString(), courier.Updated);

			connection.Open();

            result = command.ExecuteNonQuery();
            }

			return result > 0;
		}

		/// <summary>
		/// Only courier.ID is used; other properties are ignored. Returns false when no row was
		/// deleted.
		/// </summary>
		public static bool Delete(Courier courier)
		{
			int result = 0;

            using (IDbConnection connection = DataConnection.Connection())
            {
			string query = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
			IDbCommand command = DataConnection.Command(connection, query);
			AddParameter(command, "ID", courier.ID);

			connection.Open();

			result = command.ExecuteNonQuery();
            }

			return result > 0;
		}

		/// <summary>
		/// Builds a Courier from the reader's current row. ID is parsed from its string form, so a
		/// NULL ID ("" after ToString) throws FormatException. Each other column is set only when
		/// not NULL, so a NULL column leaves the property at its default.
		/// </summary>
		private static Courier ToObject(IDataReader reader)
		{
			Courier courier = new Courier();
            courier.ID = int.Parse(reader[_ID].ToString());
            if (reader[_CourierName] != DBNull.Value)
                courier.CourierName = reader[_CourierName].ToString();
            if (reader[_FreightType] != DBNull.Value)
                courier.FreightType = reader[_FreightType].ToString();
            if (reader[_Phone] != DBNull.Value)
                courier.Phone = reader[_Phone].ToString();
            if (reader[_Fax] != DBNull.Value)
                courier.Fax = reader[_Fax].ToString();
            if (reader[_Email] != DBNull.Value)
                courier.Email = reader[_Email].ToString();
            if (reader[_Updated] != DBNull.Value)
                courier.Updated = reader[_Updated].ToString();
            

			return courier;
		}

		/// <summary>
		/// Returns its argument unchanged; every object read passes through here before reaching
		/// the caller.
		/// </summary>
		private static Courier LoadObject(Courier courier)
		{
			return courier;
		}

		/// <summary>
		/// Builds a new list in the same order, passing each courier through LoadObject.
		/// </summary>
		private static List<Courier> LoadObjects(List<Courier> couriers)
		{
			List<Courier> loadedCouriers = new List<Courier>();

			foreach (Courier courier in couriers)
			{
				loadedCouriers.Add(LoadObject(courier));
			}

			return loadedCouriers;
		}
	}
}
