/*
 * Builds ADO.NET connections and commands for the provider named by the static DataProvider, so
 * callers work through IDbConnection and IDbCommand without naming a provider. The provider and
 * connection strings are process-wide static state and should be set before the first call. Each
 * factory method reads DataProvider at call time, and any value other than OleDb or Odbc gives
 * SqlClient objects.
 */
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;
using System.Data.OleDb;
using System.Data.Odbc;

using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer
{
	/// <summary>
	/// Create Connections and Commands
	/// </summary>
	public class DataConnection
	{
		#region Private Static Variables

		/// <summary>
		/// Shared by every caller in the process, so a change affects only connections and commands
		/// created after it.
		/// </summary>
		private static AdoDotNetDataProvider _dataProvider;
		private static string _defaultConnectionString;
		private static string _connectionString2;

		#endregion

		#region Public Static Properties

		public static AdoDotNetDataProvider DataProvider
		{
			get { return _dataProvider; }
			set { _dataProvider = value; }
		}
		
		public static string DefaultConnectionString
		{
			get	{ return _defaultConnectionString; }
			set	{ _defaultConnectionString = value;	}
		}

		public static string ConnectionString2
		{
			get	{ return _connectionString2; }
			set	{ _connectionString2 = value; }
		}
		#endregion

		#region Connection Methods

		/// <summary>
		/// The returned connection is not opened. The caller opens and disposes it, as the DAO
		/// methods do with a using block.
		/// </summary>
		public static IDbConnection Connection()
		{
			switch (DataProvider)
			{
				case AdoDotNetDataProvider.OleDb:
					return new OleDbConnection(DefaultConnectionString);

				case AdoDotNetDataProvider.Odbc:
					return new OdbcConnection(DefaultConnectionString);

				default:
					return new SqlConnection(DefaultConnectionString);
			}
		}


		/// <summary>
		/// Uses the same provider choice as Connection(), but with the given string, so a database
		/// other than the default can be reached.
		/// </summary>
		public static IDbConnection Connection(string connString)
		{
			switch (DataProvider)
			{
				case AdoDotNetDataProvider.OleDb:
					return new OleDbConnection(connString);

				case AdoDotNetDataProvider.Odbc:
					return new OdbcConnection(connString);

				default:
					return new SqlConnection(connString);
			}
		}

		#endregion

		#region Command Methods
		public static IDbCommand Command()
		{
			// Connection and CommandText are left null, and the caller must set both before
			// executing.
			return Command(null, null, CommandType.Text);
		}

		public static IDbCommand Command(IDbConnection connection, string commandText)
		{
			return Command(connection, commandText, CommandType.Text);
		}

		/// <summary>
		/// The command type is chosen from DataProvider independently of the connection passed in,
		/// so both should be created while the same provider is in force.
		/// </summary>
		public static IDbCommand Command(IDbConnection connection, string commandText, CommandType commandType)
		{
			IDbCommand command;

			switch (DataProvider)
			{
				case AdoDotNetDataProvider.OleDb:
					command = new OleDbCommand();
					break;

				case AdoDotNetDataProvider.Odbc:
					command = new OdbcCommand();
					break;

				default:
					command = new SqlCommand();
					break;
			}

			command.Connection = connection;
			command.CommandType = commandType;
			command.CommandText = commandText;
			return command;
		}

		#endregion
	}
}
