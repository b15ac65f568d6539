/*
 * Starts one external database server process for the whole test run and points the data access
 * layer at it. Start asks the OS for a free loopback port, launches the server DLL with dotnet on
 * that port and a new temporary database file, and waits until the port accepts connections. It
 * then sets DefaultConnectionString. The port, the process and the started flag are static, so
 * every test class that calls Start shares one server, and exit handlers kill it and delete its
 * files.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;

namespace NorlaVio.Tests
{
    /// <summary>
    /// Starts the SQL Server stand-in (stubs/SqlServer) once per test run on a new temporary database, on a port free at
    /// the time (so two runs on one machine never share a database), and points the NorlaVio data access layer at it.
    /// Call Database.Start() first.
    /// </summary>
    public static class Database
    {
        /// <summary>
        /// Zero until Start has run; ConnectionString reads it on every call, so a string taken
        /// before Start names port 0.
        /// </summary>
        public static int Port { get; private set; }
        public static string ConnectionString { get { return "Data Source=127.0.0.1," + Port + ";Initial Catalog=NorlaVio;User ID=sa;Password=test"; } }

        /// <summary>
        /// _lock and _started let Start be called from every test constructor: only the first
        /// caller launches the server, and later calls return at once.
        /// </summary>
        private static readonly object _lock = new object();
        private static bool _started;
        private static Process _server;

        public static void Start()
        {
            lock (_lock)
            {
                if (!_started)
                {
                    // Binding to port 0 makes the OS pick an unused port, which is read back and
                    // then released so the server can bind it.
                    var free = new TcpListener(IPAddress.Loopback, 0);
                    free.Start();
                    Port = ((IPEndPoint)free.LocalEndpoint).Port;
                    free.Stop();
                    StartServer();
                    NorlaVio.DataAccessLayer.DataConnection.DefaultConnectionString = ConnectionString;
                    // Set last, so if StartServer throws, the flag stays false and the next Start
                    // tries the whole launch again.
                    _started = true;
                }
            }
        }

        private static void StartServer()
        {
            string root = AppDomain.CurrentDomain.BaseDirectory;
            // Walks up from the test binaries' folder to the first folder holding NorlaVio.sln;
            // GetDirectoryName returns null once above the root, which ends the search with an
            // exception.
            while (!File.Exists(Path.Combine(root, "NorlaVio.sln")))
            {
                root = Path.GetDirectoryName(root.TrimEnd(Path.DirectorySeparatorChar));
                if (root == null) throw new DirectoryNotFoundException("NorlaVio.sln not found above " + AppDomain.CurrentDomain.BaseDirectory);
            }
            string dll = Path.Combine(root, "stubs", "SqlServer", "bin", "Debug", "SqlServerStandIn.dll");
            // A fresh GUID in the name gives each run its own database file in the temp folder.
            string db = Path.Combine(Path.GetTempPath(), "NorlaVio.Tests." + Guid.NewGuid().ToString("N") + ".db");
            var start = new ProcessStartInfo("dotnet", "\"" + dll + "\" --port " + Port + " --db \"" + db + "\"")
            {
                UseShellExecute = false,
                RedirectStandardOutput = true,
                RedirectStandardError = true,
            };
            _server = Process.Start(start);
            // Both streams are read asynchronously so the child never blocks on a full pipe;
            // standard output is discarded, and error lines are echoed to the test's error stream.
            _server.OutputDataReceived += (s, e) => { };
            _server.ErrorDataReceived += (s, e) => { if (e.Data != null) Console.Error.WriteLine(e.Data); };
            _server.BeginOutputReadLine();
            _server.BeginErrorReadLine();
            // Hooked to both DomainUnload and ProcessExit, so it may run twice; the HasExited
            // check, the swallowed exceptions and a file search that then finds nothing make the
            // second run do nothing. It deletes every file whose name starts with the database
            // file's name.
            EventHandler stop = (s, e) =>
            {
                try { if (!_server.HasExited) _server.Kill(); } catch (Exception) { }
                foreach (string file in Directory.GetFiles(Path.GetDirectoryName(db), Path.GetFileName(db) + "*"))
                {
                    try { File.Delete(file); } catch (Exception) { }
                }
            };
            AppDomain.CurrentDomain.DomainUnload += stop;
            AppDomain.CurrentDomain.ProcessExit += stop;
            // Polls every 100 ms for at most 600 tries, about a minute, and throws at once if the
            // server process has exited; if the port never opens, the loop just ends without
            // error.
            for (int i = 0; i < 600 && !IsListening(); i++)
            {
                if (_server.HasExited) throw new InvalidOperationException("the SQL Server stand-in stopped: " + dll);
                Thread.Sleep(100);
            }
        }

        /// <summary>
        /// A refused or failed connect surfaces as SocketException and counts as not yet listening;
        /// any other exception propagates.
        /// </summary>
        private static bool IsListening()
        {
            try
            {
                using (var client = new TcpClient())
                {
                    client.Connect("127.0.0.1", Port);
                    return true;
                }
            }
            catch (SocketException)
            {
                return false;
            }
        }
    }
}
