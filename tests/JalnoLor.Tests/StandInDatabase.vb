Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' Starts the SQL Server stand-in (stubs/SqlServer) once for the JalnoLor tests on a new temporary
''' database made from JalnoLor.sql, on a port free at the time (so two runs on one machine never share a database).
''' </summary>
Public Module StandInDatabase

    ''' <summary>
    ''' Start sets Port once, and ConnectionString reads it.
    ''' </summary>
    Public Port As Integer
    Public ReadOnly Property ConnectionString As String
        Get
            ' The comma after the address is how the SqlClient connection string gives a TCP port.
            Return "Data Source=127.0.0.1," & Port & ";Initial Catalog=JalnoLor;User ID=sa;Password=test"
        End Get
    End Property
    Private ReadOnly StartLock As New Object
    Private Server As Process

    Public Sub Start()
        ' The lock and the Server check make Start run once. Concurrent callers wait for the first
        ' call to finish, and later callers return at once.
        SyncLock StartLock
            If Server IsNot Nothing Then Return
            ' Binding to port 0 makes the system pick a free port, which is read and released
            ' before the server is told to use it.
            Dim free As New TcpListener(IPAddress.Loopback, 0)
            free.Start()
            Port = CType(free.LocalEndpoint, IPEndPoint).Port
            free.Stop()
            Dim root As String = AppDomain.CurrentDomain.BaseDirectory
            ' The search walks up from the test binaries to the folder holding NorlaVio.sln. The
            ' server DLL and schema paths are built from that folder. If the search passes the
            ' drive root, it throws.
            Do Until File.Exists(Path.Combine(root, "NorlaVio.sln"))
                root = Path.GetDirectoryName(root.TrimEnd(Path.DirectorySeparatorChar))
                If root Is Nothing Then Throw New DirectoryNotFoundException("NorlaVio.sln not found")
            Loop
            Dim dll As String = Path.Combine(root, "stubs", "SqlServer", "bin", "Debug", "SqlServerStandIn.dll")
            Dim schema As String = Path.Combine(root, "tests", "JalnoLor.Tests", "JalnoLor.sql")
            ' A GUID in the database file name gives each run its own file.
            Dim db As String = Path.Combine(Path.GetTempPath(), "JalnoLor.Tests." & Guid.NewGuid.ToString("N") & ".db")
            ' Each path is quoted so that spaces in it do not split the arguments.
            Dim info As New ProcessStartInfo("dotnet", """" & dll & """ --port " & Port & " --db """ & db & """ --schema """ & schema & """")
            info.UseShellExecute = False
            info.RedirectStandardOutput = True
            info.RedirectStandardError = True
            Server = Process.Start(info)
            ' Output and error are read asynchronously so that the child never stalls on a full
            ' pipe.
            Server.BeginOutputReadLine()
            Server.BeginErrorReadLine()
            ' On unload or process exit, the server is killed and its database file deleted.
            ' Errors are swallowed because the process is ending anyway.
            Dim StopServer As EventHandler = Sub(sender, e)
                                                 Try
                                                     If Not Server.HasExited Then Server.Kill()
                                                     File.Delete(db)
                                                 Catch ex As Exception
                                                 End Try
                                             End Sub
            AddHandler AppDomain.CurrentDomain.DomainUnload, StopServer
            AddHandler AppDomain.CurrentDomain.ProcessExit, StopServer
            ' The port is polled up to 600 times at 100 ms, about a minute in all. A server that
            ' exits throws at once. After the last try, Start returns without throwing.
            For i As Integer = 1 To 600
                If IsListening() Then Return
                If Server.HasExited Then Throw New InvalidOperationException("the SQL Server stand-in stopped")
                Thread.Sleep(100)
            Next
        End SyncLock
    End Sub

    ''' <summary>
    ''' A successful TCP connect counts as ready. A refused connection comes back as SocketException
    ''' and means not yet.
    ''' </summary>
    Private Function IsListening() As Boolean
        Try
            Using client As New TcpClient()
                client.Connect("127.0.0.1", Port)
                Return True
            End Using
        Catch ex As SocketException
            Return False
        End Try
    End Function

End Module
