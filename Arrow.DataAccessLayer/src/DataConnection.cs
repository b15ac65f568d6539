/*
 * Creates provider-specific connections and commands from two static settings, DataProvider and
 * ConnectionString. Both are shared across the process and must be set before the first Connection
 * or Command call. OleDb and Odbc select those ADO.NET providers; any other DataProvider value
 * gives SqlClient.
 */
using System.Data;
using Arrow.BusinessEntities.Constants;

namespace Arrow.DataAccessLayer
{
    public class DataConnection
    {
        /// <summary>
        /// These are static fields, so a change affects every later call on any thread. Connections
        /// already created keep their own connection string.
        /// </summary>
        private static AdoDotNetDataProvider _dataProvider;
        private static string _connectionString;

        public static AdoDotNetDataProvider DataProvider
        {
            get { return DataConnection._dataProvider; }
            set { DataConnection._dataProvider = value; }
        }

        public static string ConnectionString
        {
            get { return DataConnection._connectionString; }
            set { DataConnection._connectionString = value; }
        }

        /// <summary>
        /// Returns a new, unopened connection. Callers open and dispose it, as DRSMASTs does with
        /// using blocks.
        /// </summary>
        public static IDbConnection Connection()
        {
            switch (DataConnection.DataProvider)
            {
                case AdoDotNetDataProvider.OleDb:
                    return new System.Data.OleDb.OleDbConnection(ConnectionString);
                case AdoDotNetDataProvider.Odbc:
                    return new System.Data.Odbc.OdbcConnection(ConnectionString);
                default:
                    return new System.Data.SqlClient.SqlConnection(ConnectionString);
            }
        }

        /// <summary>
        /// Returns a text command with no connection and no text; both must be set before it runs.
        /// </summary>
        public static IDbCommand Command()
        {
            return DataConnection.Command(null, null, CommandType.Text);
        }

        public static IDbCommand Command(IDbConnection connection, string commandText)
        {
            return DataConnection.Command(connection, commandText, CommandType.Text);
        }

        /// <summary>
        /// The command type follows the same provider choice as Connection. The command and the
        /// connection must therefore be made under the same DataProvider setting for the command to
        /// accept the connection.
        /// </summary>
        public static IDbCommand Command(IDbConnection connection, string commandText, CommandType commandType)
        {
            IDbCommand command;

            switch (DataConnection.DataProvider)
            {
                case AdoDotNetDataProvider.OleDb:
                    command = new System.Data.OleDb.OleDbCommand();
                    break;
                case AdoDotNetDataProvider.Odbc:
                    command = new System.Data.Odbc.OdbcCommand();
                    break;
                default:
                    command = new System.Data.SqlClient.SqlCommand();
                    break;
            }

            command.Connection = connection;
            command.CommandType = commandType;
            command.CommandText = commandText;

            return command;
        }
    }
}
