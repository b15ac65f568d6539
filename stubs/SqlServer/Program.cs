// Stand-in for Microsoft SQL Server: listens on 127.0.0.1 for TDS clients (System.Data.SqlClient) and runs their
// SQL on a SQLite file. When the file does not exist it is created from the project's own T-SQL schema script.
// Usage: dotnet SqlServerStandIn.dll [--port 1433] [--db NorlaVio.db] [--schema path/to/NorlaVio.sql]
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text.RegularExpressions;
using System.Threading;
using Microsoft.Data.Sqlite;

namespace SqlServerStandIn
{
	public static class Program
	{
		public static string ConnectionString;

		public static int Main(string[] args)
		{
			int port = 1433;
			string db = "NorlaVio.db";
			string schema = null;
			for (int i = 0; i + 1 < args.Length; i += 2)
			{
				switch (args[i])
				{
					case "--port": port = int.Parse(args[i + 1]); break;
					case "--db": db = args[i + 1]; break;
					case "--schema": schema = args[i + 1]; break;
					default: Console.Error.WriteLine("unknown option " + args[i]); return 2;
				}
			}
			ConnectionString = new SqliteConnectionStringBuilder { DataSource = Path.GetFullPath(db), DefaultTimeout = 60 }.ToString();
			if (!File.Exists(db))
			{
				CreateDatabase(schema ?? FindSchema());
			}
			using (var c = new SqliteConnection(ConnectionString))
			{
				c.Open();
				using (var cmd = new SqliteCommand("PRAGMA journal_mode=WAL", c)) cmd.ExecuteNonQuery();
			}

			var listener = new TcpListener(IPAddress.Loopback, port);
			listener.Start();
			Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" + port + ", database " + Path.GetFullPath(db));
			while (true)
			{
				TcpClient client = listener.AcceptTcpClient();
				client.NoDelay = true;
				new Thread(() => new TdsSession(client).Run()) { IsBackground = true }.Start();
			}
		}

		/// <summary>The schema script shipped with the NorlaVio data access layer, found from this program's folder up.</summary>
		static string FindSchema()
		{
			for (var dir = new DirectoryInfo(AppContext.BaseDirectory); dir != null; dir = dir.Parent)
			{
				string path = Path.Combine(dir.FullName, "NorlaVio.DataAccessLayer", "src", "Schema", "NorlaVio.sql");
				if (File.Exists(path)) return path;
			}
			throw new FileNotFoundException("schema script NorlaVio.sql not found; give --schema");
		}

		/// <summary>Runs the T-SQL script batch by batch (GO lines) through the same translation as the clients' SQL.</summary>
		static void CreateDatabase(string script)
		{
			string tmp = new SqliteConnectionStringBuilder(ConnectionString).DataSource + ".new";
			File.Delete(tmp);
			var cs = new SqliteConnectionStringBuilder(ConnectionString) { DataSource = tmp, Pooling = false }.ToString();
			using (var c = new SqliteConnection(cs))
			{
				c.Open();
				using (var tx = c.BeginTransaction())
				{
					foreach (string batch in Regex.Split(File.ReadAllText(script), @"^\s*GO\s*$", RegexOptions.Multiline | RegexOptions.IgnoreCase))
					{
						foreach (string statement in TSql.Split(batch))
						{
							string sql = TSql.TranslateDdl(statement);
							if (sql.Trim().Length == 0) continue;
							using (var cmd = new SqliteCommand(sql, c, tx)) cmd.ExecuteNonQuery();
						}
					}
					tx.Commit();
				}
			}
			File.Move(tmp, new SqliteConnectionStringBuilder(ConnectionString).DataSource);
			Console.WriteLine("created database from " + script);
		}
	}
}
