Option Strict Off
Option Explicit On
Imports System.Data.Common
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO

''' <summary>
''' The database the forms and scripts open for themselves (Access or SQL Server), the
''' JalnoLor documents folder, recent folders and date text.
''' </summary>
Partial Module ModStructures

    ''' <summary>The connection opened by ConnectToAccess or ConnectToSQL; Nothing when none is open.</summary>
    Private CurrentDB As DbConnection

    Public Sub ConnectToAccess(ByVal sDBPath As String)
        DisconnectFromDatabase()
        CurrentDB = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sDBPath)
        CurrentDB.Open()
    End Sub

    ''' <summary>
    ''' Opens sConn, or the database of DBLink when sConn is empty.
    ''' </summary>
    Public Sub ConnectToSQL(Optional ByVal sConn As String = "")
        DisconnectFromDatabase()
        If Len(sConn) = 0 Then sConn = DBLink.ConnectionString
        CurrentDB = New SqlConnection(sConn)
        CurrentDB.Open()
    End Sub

    Public Sub DisconnectFromDatabase()
        If CurrentDB Is Nothing Then Exit Sub
        CurrentDB.Dispose()
        CurrentDB = Nothing
    End Sub

    ''' <summary>
    ''' The rows sSQL selects from the open database (ConnectToAccess/ConnectToSQL).
    ''' </summary>
    Public Function GetDataTable(ByVal sSQL As String) As DataTable
        Dim dt As New DataTable
        Using cmd As DbCommand = CurrentDB.CreateCommand()
            cmd.CommandText = sSQL
            Using rdr As DbDataReader = cmd.ExecuteReader()
                dt.Load(rdr)
            End Using
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' Runs sSQL on the open database; the number of rows it changed.
    ''' </summary>
    Public Function InsertData(ByVal sSQL As String) As Integer
        Using cmd As DbCommand = CurrentDB.CreateCommand()
            cmd.CommandText = sSQL
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>
    ''' The JalnoLor folder in My Documents, which holds My Folders, My Templates and Attachments;
    ''' made when it is not there yet.
    ''' </summary>
    Public Function GetMyDocumentsJalnoLorPath() As String
        Return Directory.CreateDirectory(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "JalnoLor")).FullName
    End Function

    ''' <summary>
    ''' Puts sPath first in the recent folders (RecentDirs Dir1..Dir10), dropping an older entry
    ''' of the same folder and the eleventh.
    ''' </summary>
    Public Sub TrackRecentDirectories(ByVal sPath As String)
        Dim aDirs As New List(Of String)
        aDirs.Add(sPath)
        For i As Integer = 1 To 10
            Dim s As String = GetSetting("JalnoLor", "RecentDirs", "Dir" & i, "")
            If Len(s) > 0 AndAlso Not aDirs.Contains(s, StringComparer.OrdinalIgnoreCase) Then aDirs.Add(s)
        Next
        For i As Integer = 1 To 10
            If i <= aDirs.Count Then
                SaveSetting("JalnoLor", "RecentDirs", "Dir" & i, aDirs(i - 1))
            End If
        Next
    End Sub

    ''' <summary>
    ''' A date written as MM/dd/yyyy; text that is not a date comes back as given.
    ''' </summary>
    Public Function fixdate(ByVal sDate As String) As String
        If Not IsDate(sDate) Then Return sDate
        Return Format(CDate(sDate), "MM/dd/yyyy")
    End Function

End Module
