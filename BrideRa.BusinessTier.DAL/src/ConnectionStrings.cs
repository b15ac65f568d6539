/*
 * Reads and writes rows of the ConnectionStrings table and maps them to ConnectionString objects.
 * Every public method opens its own connection through DataConnection, so the provider and
 * connection string set on DataConnection must be in place before any call. Queries send their
 * values as command parameters built by the inherited AddParameter. Read paths turn each row into
 * an object with ToObject and then pass the results through LoadObject or LoadObjects before
 * returning them. Write paths report success as whether at least one row was affected.
 */
namespace BrideRa.BusinessTier.DAL
{
    #region using directives

    using System;
    using System.Collections.Generic;
    using System.Data;

	using BrideRa.BusinessTier.BusinessEntities;
    using BrideRa.BusinessTier.BusinessEntities.Constants;

    #endregion

	/// <summary>
    /// This class is the Data Access Class for the <cref="ConnectionString"> object.
    /// Provides all database communcation related to the <cref="ConnectionString"> object.
	/// </summary>
    public class ConnectionStrings : DataAccessObject
    {
		#region Attributes
		/// <summary>
		/// Each name below is used both as a column name in the SQL text and as the key for reading
		/// that column back in ToObject, so changing one changes both the SQL and the mapping.
		/// </summary>
		private static string _tableName	= "ConnectionStrings";
		private static string _ID			= "ID";
		private static string _Organisation = "Organisation";
		private static string _OrgCode		= "OrgCode";
		private static string _Server		= "Server";
		private static string _DatabaseName	= "DatabaseName";
		private static string _Description	= "Description";
		private static string _Username		= "Username";
		private static string _Password		= "Password";
		private static string _DBClient		= "DBClient";
		private static string _OrgEmail		= "OrgEmail";
		private static string _Active		= "Active";
		#endregion

		/// <summary>
		/// Returns one object per row in the table, or an empty list when the table is empty.
		/// </summary>
		public static List<ConnectionString> SelectAll()
		{
			List<ConnectionString> connectionStrings = new List<ConnectionString>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string commandText = string.Format(
					"SELECT * FROM {0}", _tableName
					);
				IDbCommand command = DataConnection.Command(connection, commandText);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					connectionStrings.Add(ToObject(reader));
				}
			}

			// LoadObjects copies the items into a new list, so the list returned is not the one
			// filled above.
			return LoadObjects(connectionStrings);
		}


		/// <summary>
		/// Returns the matching row as an object, or null when nothing usable is found.
		/// </summary>
		public static ConnectionString SelectById(int id)
		{
			ConnectionString connectionString = new ConnectionString();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string commandText = string.Format(
					"SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID
					);
				IDbCommand command = DataConnection.Command(connection, commandText);
				AddParameter(command, "ID", id);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

				// If several rows match, each one overwrites the last, so the last row read wins.
				while (reader.Read())
				{
					connectionString = ToObject(reader);
				}
			}

            // Only an object whose ID is above zero is returned; in every other case the method
            // returns null.
            if (connectionString.ID > 0)
            {
                return LoadObject(connectionString);
            }

			return null;
		}



		/// <summary>
		/// Looks a row up by its OrgCode column and applies the same rules as SelectById: the last
		/// matching row wins, and null is returned unless the ID is above zero.
		/// </summary>
		public static ConnectionString SelectByCode(string code)
		{
			ConnectionString connectionString = new ConnectionString();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string commandText = string.Format(
					"SELECT * FROM {0} WHERE {1}=@OrgCode", _tableName, _OrgCode
					);
				IDbCommand command = DataConnection.Command(connection, commandText);
				AddParameter(command, "OrgCode", code);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					connectionString = ToObject(reader);
				}
			}

            if (connectionString.ID > 0)
            {
                return LoadObject(connectionString);
            }

			return null;
		}


        
		/// <summary>
		/// Filters on equality against the column named by the enum member, because
		/// fieldName.ToString() yields the member's name as written, which becomes the column name
		/// in the SQL.
		/// </summary>
		public static List<ConnectionString> SelectBy(ConnectionStringFields fieldName, object value)
        {
			List<ConnectionString> connectionStrings = new List<ConnectionString>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
				IDbCommand command = DataConnection.Command(connection, commandText);
				AddParameter(command, "@value", value);

                connection.Open();

                IDataReader reader = command.ExecuteReader();

                while (reader.Read())
                {
                    connectionStrings.Add(ToObject(reader));
                }
            }

			return LoadObjects(connectionStrings);
        }



		/// <summary>
		/// Same as the equality overload, but the comparison is taken from operatorType after
		/// ComparisonOperator checks and normalises it. An unsupported operator throws before any
		/// connection is opened.
		/// </summary>
		public static List<ConnectionString> SelectBy(ConnectionStringFields fieldName, string operatorType, object value)
		{
			List<ConnectionString> connectionStrings = new List<ConnectionString>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + ComparisonOperator(operatorType) + " @value";
				IDbCommand command = DataConnection.Command(connection, commandText);
				AddParameter(command, "@value", value);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					connectionStrings.Add(ToObject(reader));
				}
			}

            return LoadObjects(connectionStrings);
		}



		/// <summary>
		/// Same equality filter, with rows ordered by the column whose name is the sortField
		/// member.
		/// </summary>
		public static List<ConnectionString> SelectBy(ConnectionStringFields fieldName, object value, ConnectionStringFields sortField)
        {
			List<ConnectionString> connectionStrings = new List<ConnectionString>();

			using (IDbConnection connection = DataConnection.Connection())
			{
				string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();
				IDbCommand command = DataConnection.Command(connection, commandText);
				AddParameter(command, "@value", value);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					connectionStrings.Add(ToObject(reader));
				}
			}

			return LoadObjects(connectionStrings);
        }



		/// <summary>
		/// Combines the checked operator of the second overload with the ORDER BY of the third.
		/// </summary>
		public static List<ConnectionString> SelectBy(ConnectionStringFields fieldName, string operatorType, object value, ConnectionStringFields sortField)
		{
			List<ConnectionString> connectionStrings = new List<ConnectionString>();

			using (IDbConnection connection = DataConnection.Connection())
			{
                string commandText = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + ComparisonOperator(operatorType) + " @value ORDER BY " + sortField.ToString();
				IDbCommand command = DataConnection.Command(connection, commandText);
				AddParameter(command, "@value", value);

				connection.Open();

				IDataReader reader = command.ExecuteReader();

				while (reader.Read())
				{
					connectionStrings.Add(ToObject(reader));
				}
			}

			return LoadObjects(connectionStrings);
		}


		
		/// <summary>
		/// Adds a row and writes the new identity back into the object passed by ref. Returns true
		/// when the insert affected a row.
		/// </summary>
		public static bool Insert(ref ConnectionString connectionString)
		{
			int result = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{
				// OrgCode is not among the inserted columns. The trailing SET statement runs in
				// the same batch and copies the identity just created, through SQL Server's
				// SCOPE_IDENTITY, into the output parameter @ID.
				string commandText = string.Format(
					"INSERT INTO {0} " +
					"(" +
					"{1}, " +
					"{2}, " +
					"{3}, " +
					"{4}, " +
					"{5}, " +
					"{6}, " +
					"{7}, " +
					"{8}, " +
					"{9}" +
					") VALUES (" +
					"@Organisation, @Server, @DatabaseName, @Description, @Username, @Password, @DBClient, @OrgEmail, @Active) " +
					"SET @ID = SCOPE_IDENTITY();",
					_tableName,
					_Organisation,
					_Server,
					_DatabaseName,
					_Description,
					_Username,
					_Password,
					_DBClient,
					_OrgEmail,
					_Active
					);
				IDbCommand command = DataConnection.Command(connection, commandText);
				AddParameter(command, "Organisation", connectionString.Organisation);
				AddParameter(command, "Server", connectionString.Server);
				AddParameter(command, "DatabaseName", connectionString.DatabaseName);
				AddParameter(command, "Description", connectionString.Description);
				AddParameter(command, "Username", connectionString.Username);
				AddParameter(command, "Password", connectionString.Password);
				AddParameter(command, "DBClient", connectionString.DBClient);
				AddParameter(command, "OrgEmail", connectionString.OrgEmail);
				AddParameter(command, "Active", connectionString.Active);

				// The output parameter has no input value. Its DbType is Int32 so that, after
				// execution, its value can be cast to int.
				AddParameter(command, "ID", null, System.Data.DbType.Int32, System.Data.ParameterDirection.Output);

                // The parameter is looked up by the same name it was added under, so the two names
                // must stay in step.
                var returnValue = (IDataParameter)command.Parameters["ID"];

				connection.Open();

				result = command.ExecuteNonQuery();

				// Read only after ExecuteNonQuery has run, because an output parameter is filled
				// in by execution.
				connectionString.ID = (int)returnValue.Value;
			}

			return (result > 0);
		}

		/// <summary>
		/// Overwrites every stored column except ID and OrgCode on the row whose ID matches the
		/// object's ID. Returns false when no row has that ID.
		/// </summary>
		public static bool Update(ConnectionString connectionString)
		{
			int result = 0;

			using (IDbConnection connection = DataConnection.Connection())
			{
				string commandText = string.Format(
					"UPDATE {0} SET " +
					"{1}=@Organisation, " +
					"{2}=@Server, " +
					"{3}=@DatabaseName, " +
					"{4}=@Description, " +
					"{5}=@Username, " +
					"{6}=@Password, " +
					"{7}=@DBClient, " +
					"{8}=@OrgEmail, " +
					"{9}=@Active " +
					" WHERE {10}=@ID",
					_tableName,
					_Organisation,
					_Server,
					_DatabaseName,
					_Description,
					_Username,
					_Password,
					_DBClient,
					_OrgEmail,
					_Active,
					_ID
					);
				IDbCommand command = DataConnection.Command(connection, commandText);
				AddParameter(command, "ID", connectionString.ID);
				AddParameter(command, "Organisation", connectionString.Organisation);
				AddParameter(command, "Server", connectionString.Server);
				AddParameter(command, "DatabaseName", connectionString.DatabaseName);
				AddParameter(command, "Description", connectionString.Description);
				AddParameter(command, "Username", connectionString.Username);
				AddParameter(command, "Password", connectionString.Password);
				AddParameter(command, "DBClient", connectionString.DBClient);
				AddParameter(command, "OrgEmail", connectionString.OrgEmail);
				AddParameter(command, "Active", connectionString.Active);

				connection.Open();

				result = command.ExecuteNonQuery();
			}

			return (result > 0);
		}


		
		/// <summary>
		/// Only the object's ID is used to choose the row. Returns true when at least one row was
		/// removed.
		/// </summary>
		public static bool Delete(ConnectionString connectionString)
		{
			int result;

			using (IDbConnection connection = DataConnection.Connection())
			{
				string commandText = string.Format(
					"DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID
					);
				IDbCommand command = DataConnection.Command(connection, commandText);
				AddParameter(command, "ID", connectionString.ID);

				connection.Open();

				result = command.ExecuteNonQuery();
			}

			return (result > 0);
		}



		/// <summary>
		/// This method converts and returns an <cref="IDataReader"> object to a <cref="ConnectionString"> object.
		/// </summary>
		/// <param name="reader"> The <cref="IDataReader"> containing the detail information of a <cref="ConnectionString"> object.</param>
		/// <returns>Returns a <cref="ConnectionString"> object with the given input data.</returns>
		private static ConnectionString ToObject(IDataReader reader)
        {
            ConnectionString connectionString = new ConnectionString();
			
			connectionString.ID			= int.Parse(reader[_ID].ToString());
			if (reader[_Organisation] != DBNull.Value)	connectionString.Organisation = reader[_Organisation].ToString();
			if (reader[_OrgCode] != DBNull.Value)		connectionString.OrgCode = reader[_OrgCode].ToString();
			if (reader[_Server] != DBNull.Value)		connectionString.Server = reader[_Server].ToString();
			if (reader[_DatabaseName] != DBNull.Value)	connectionString.DatabaseName = reader[_DatabaseName].ToString();
			if (reader[_Description] != DBNull.Value)	connectionString.Description = reader[_Description].ToString();
			if (reader[_Username] != DBNull.Value)		connectionString.Username = reader[_Username].ToString();
			if (reader[_Password] != DBNull.Value)		connectionString.Password = reader[_Password].ToString();
			if (reader[_DBClient] != DBNull.Value)		connectionString.DBClient = reader[_DBClient].ToString();
			if (reader[_OrgEmail] != DBNull.Value)		connectionString.OrgEmail = reader[_OrgEmail].ToString();
			// bool.Parse accepts only "True" or "False" text, ignoring case and surrounding
			// spaces, so this column's value must print that way, as a boolean does.
			if (reader[_Active] != DBNull.Value)		connectionString.Active = bool.Parse(reader[_Active].ToString());

			return connectionString;
        }


		
		/// <summary>
		/// Returns the object it is given unchanged. All read paths pass through here, or through
		/// LoadObjects, before returning.
		/// </summary>
		private static ConnectionString LoadObject(ConnectionString connectionString)
		{
			return connectionString;
		}


		
		/// <summary>
		/// Normalises the operator text, then allows only a fixed set of comparison operators into
		/// the SQL text. For example, " not   like " is upper-cased and split on whitespace into
		/// "NOT" and "LIKE", then rejoined with single spaces as "NOT LIKE", which is accepted.
		/// </summary>
		private static string ComparisonOperator(string operatorType)
		{
			// Null is treated as an empty string. That normalises to "", which falls through to
			// the default case and throws.
			string op = string.Join(" ", (operatorType ?? string.Empty).ToUpperInvariant()
				.Split(new char[] { ' ', '\t', '\r', '\n' }, StringSplitOptions.RemoveEmptyEntries));

			switch (op)
			{
				case "=":
				case "<>":
				case "!=":
				case ">":
				case ">=":
				case "<":
				case "<=":
				case "LIKE":
				case "NOT LIKE":
					return op;
				default:
					throw new ArgumentException("Unsupported comparison operator.", "operatorType");
			}
		}


		
		/// <summary>
		/// Runs LoadObject on each item in order and collects the results in a new list, so an
		/// empty input gives an empty list.
		/// </summary>
		private static List<ConnectionString> LoadObjects(List<ConnectionString> connectionStrings)
		{
			List<ConnectionString> connectionStringsToLoad = new List<ConnectionString>();

			foreach (ConnectionString connectionString in connectionStrings)
			{
				connectionStringsToLoad.Add(LoadObject(connectionString));
			}

			return connectionStringsToLoad;
		}
		
    }
}
