namespace BrideRa.BusinessTier.DAL
{
	#region using directives

	using System;
	using System.Data;
	using System.Data.Odbc;
	using System.Data.SqlClient;
	using System.Data.OleDb;

    using BrideRa.BusinessTier.BusinessEntities.Constants;

	#endregion

	/// <summary>
	/// This Class serves as a generic object through out the Data Access Tier. This class helps assist proper communication
	/// interaction with the database by exposing a single configurable connection that other classes may use.
	/// This allows for changing the connection string dynamically, for assit devleopment purposes.
	/// </summary>
	public class DataConnection
	{
        /// <summary>
        /// Both settings are process-wide statics shared by every caller, so changing them affects
        /// every later connection and command.
        /// </summary>
        private static AdoDotNetDataProvider _dataProvider;
        private static string _connectionString;

        /// <summary>
        /// The static DataProvider Attribute is used to processes so called "polymorphic" database communication. 
        /// "Polymorphic" which means database communcation that can be interchanged by supplying from one of the 
        /// different Data Provider "types" (OleDb, ODBC, SqlClient etc...) supported through out ADO.NET.
        /// </summary>
        public static AdoDotNetDataProvider DataProvider
        {
            // Any value other than OleDb or Odbc, including the enum default, falls through to
            // SqlClient in Connection and Command.
            get { return _dataProvider; }
            set { _dataProvider = value; }
        }


        /// <summary>
        /// THe static ConnectionString Attribute is the actual connection string being used for polymorphic database 
        /// communication. It is the relevant connection string that allows the Database Access Tier to communcation
        /// with the appropriate database.
        /// </summary>
        public static string ConnectionString
        {
            get { return _connectionString; }
            set { _connectionString = value; }
        }

        /// <summary>
        /// This method processes and wizards up the appropriate type of DataProvider (OleDB, ODBC, SqlClient, etc...).
        /// </summary>
        public static IDbConnection Connection()
        {
            // Any provider value not listed here yields a SqlConnection.
            switch (DataProvider)
            {
                case AdoDotNetDataProvider.OleDb:
                    return new OleDbConnection(ConnectionString);
                case AdoDotNetDataProvider.Odbc:
                    return new OdbcConnection(ConnectionString);
                default:
                    return new SqlConnection(ConnectionString);
            }
        }

        /// <summary>
        /// This method processes and wizards up the appropriate type of Commandobject (OleDb, ODBC, SqlClient, etc...).
        /// </summary>
        /// <returns>Returns an IDbCommand compliant command object.</returns>
        public static IDbCommand Command()
        {
            // Gives a command with no connection and no text. Both must be set before it can
            // execute.
            return Command(null, null, CommandType.Text);
        }

        /// <summary>
        /// This method processes and wizards up the appropriate type of Commandobject (OleDb, ODBC, SqlClient, etc...).
        /// </summary>
        /// <param name="connection">IDbConnection compliant command passed in as an object.</param>
        /// <param name="commandText">The SQL code for the relevant database communication that is to be implemented.</param>
        /// <returns>Returns an IDbCommand compliant command object.</returns>
        public static IDbCommand Command(IDbConnection connection, string commandText)
        {
            return Command(connection, commandText, CommandType.Text);
        }


        /// <summary>
        /// This method processes and wizards up the appropriate type of Commandobject (OleDb, ODBC, SqlClient, etc...).
        /// </summary>
        /// <param name="connection">IDbConnection compliant command passed in as an object.</param>
        /// <param name="commandText">The SQL code for the relevant database communication that is to be implemented.</param>
        /// <param name="commandType">The type property you want to assign to the IDbCommand object.</param>
        /// <returns>Returns an IDbCommand compliant command object.</returns>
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
            // The connection is not opened here, and a null connection is allowed.
            command.Connection = connection;
            command.CommandType = commandType;
            command.CommandText = commandText;

            return command;
        }
    }
}
