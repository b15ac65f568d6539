// Stand-in for System.Data.SqlServerCe (SQL Server Compact cannot be had here): SqlCeConnection and SqlCeCommand as
// UpdateTablets (010) uses them, over a SQLite file through Mono.Data.Sqlite. A new, empty tablet database gets the
// tablet tables (NorlaVioRO.sql, the columns 010's INSERTs name) when it is opened.
using System.Data;
using System.Data.Common;
using System.IO;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    public sealed class SqlCeConnection : DbConnection
    {
        internal readonly SqliteConnection Inner;

        public SqlCeConnection(string connectionString)
        {
            Inner = new SqliteConnection(connectionString);
        }

        public override string ConnectionString { get { return Inner.ConnectionString; } set { Inner.ConnectionString = value; } }
        public override string Database { get { return Inner.Database; } }
        public override string DataSource { get { return Inner.DataSource; } }
        /// <summary>
        /// ServerVersion here gives the SQLite library's version, not a SQL Server Compact one.
        /// </summary>
        public override string ServerVersion { get { return Inner.ServerVersion; } }
        public override ConnectionState State { get { return Inner.State; } }

        public override void ChangeDatabase(string databaseName) { Inner.ChangeDatabase(databaseName); }
        public override void Close() { Inner.Close(); }

        /// <summary>
        /// Opens (creating it when missing) the database file; a database without tables gets the tablet tables.
        /// </summary>
        public override void Open()
        {
            Inner.Open();
            using (var check = new SqliteCommand("SELECT COUNT(*) FROM sqlite_master WHERE type = 'table'", Inner))
            {
                if (Convert.ToInt32(check.ExecuteScalar()) > 0) return;
            }
            using (var script = new StreamReader(typeof(SqlCeConnection).Assembly.GetManifestResourceStream("NorlaVioRO.sql")))
            using (var create = new SqliteCommand(script.ReadToEnd(), Inner))
            {
                create.ExecuteNonQuery();
            }
        }

        protected override DbTransaction BeginDbTransaction(IsolationLevel isolationLevel) { return Inner.BeginTransaction(isolationLevel); }
        protected override DbCommand CreateDbCommand() { return new SqlCeCommand(null, this); }
        protected override void Dispose(bool disposing) { if (disposing) Inner.Dispose(); base.Dispose(disposing); }
    }

    public sealed class SqlCeCommand : DbCommand
    {
        private readonly SqliteCommand inner = new SqliteCommand();
        private SqlCeConnection connection;

        public SqlCeCommand(string commandText, SqlCeConnection connection)
        {
            CommandText = commandText;
            Connection = connection;
        }

        public override string CommandText { get { return inner.CommandText; } set { inner.CommandText = value; } }
        public override int CommandTimeout { get { return inner.CommandTimeout; } set { inner.CommandTimeout = value; } }
        public override CommandType CommandType { get { return inner.CommandType; } set { inner.CommandType = value; } }
        public override bool DesignTimeVisible { get; set; }
        public override UpdateRowSource UpdatedRowSource { get { return inner.UpdatedRowSource; } set { inner.UpdatedRowSource = value; } }

        protected override DbConnection DbConnection
        {
            get { return connection; }
            set { connection = (SqlCeConnection)value; inner.Connection = connection == null ? null : connection.Inner; }
        }

        protected override DbParameterCollection DbParameterCollection { get { return inner.Parameters; } }
        protected override DbTransaction DbTransaction { get { return inner.Transaction; } set { inner.Transaction = (SqliteTransaction)value; } }

        public override void Cancel() { inner.Cancel(); }
        public override void Prepare() { inner.Prepare(); }
        protected override DbParameter CreateDbParameter() { return inner.CreateParameter(); }

        public override int ExecuteNonQuery() { Bind(); return inner.ExecuteNonQuery(); }
        public override object ExecuteScalar() { Bind(); return inner.ExecuteScalar(); }
        protected override DbDataReader ExecuteDbDataReader(CommandBehavior behavior) { Bind(); return inner.ExecuteReader(behavior); }

        /// <summary>
        /// SQL Server Compact matches a parameter named "ID" to @ID in the text; SQLite needs the prefix in the name.
        /// </summary>
        private void Bind()
        {
            foreach (SqliteParameter parameter in inner.Parameters)
            {
                if (!string.IsNullOrEmpty(parameter.ParameterName) && "@:$".IndexOf(parameter.ParameterName[0]) < 0)
                {
                    parameter.ParameterName = "@" + parameter.ParameterName;
                }
            }
        }

        protected override void Dispose(bool disposing) { if (disposing) inner.Dispose(); base.Dispose(disposing); }
    }
}
