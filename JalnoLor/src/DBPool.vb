Option Strict Off
Option Explicit On
Imports System.Configuration
Imports System.Data.SqlClient
Imports System.IO

''' <summary>
''' The SDK's SQL Server database (DBLink, DBLink2 and the forms' own links). The connection
''' string is the host's appSetting "JalnoLorConnectionString", else the JalnoLor database on this
''' machine. While DoNotConnect is True no statement is sent: reads give Nothing and writes 0.
''' </summary>
Public Class DBPool

    Public Const DefaultConnectionString As String = "Data Source=127.0.0.1;Initial Catalog=JalnoLor;Integrated Security=SSPI"

    Private m_ConnectionString As String
    Public DoNotConnect As Boolean

    Public Property ConnectionString() As String
        Get
            If Len(m_ConnectionString) = 0 Then
                m_ConnectionString = ConfigurationManager.AppSettings("JalnoLorConnectionString")
                If Len(m_ConnectionString) = 0 Then m_ConnectionString = DefaultConnectionString
            End If
            Return m_ConnectionString
        End Get
        Set(ByVal value As String)
            m_ConnectionString = value
        End Set
    End Property

    Private Function OpenConnection() As SqlConnection
        Dim cn As New SqlConnection(ConnectionString)
        cn.Open()
        Return cn
    End Function

    Public Function GetDataTable(ByVal sSQL As String, ByVal ParamArray aParameters() As SqlParameter) As DataTable
        If DoNotConnect Then Return Nothing
        Dim dt As New DataTable
        Using cn As SqlConnection = OpenConnection()
            Using da As New SqlDataAdapter(sSQL, cn)
                da.SelectCommand.Parameters.AddRange(aParameters)
                da.Fill(dt)
            End Using
        End Using
        Return dt
    End Function

    Public Function GetDataset(ByVal sSQL As String) As DataSet
        If DoNotConnect Then Return Nothing
        Dim ds As New DataSet
        Using cn As SqlConnection = OpenConnection()
            Using da As New SqlDataAdapter(sSQL, cn)
                da.Fill(ds)
            End Using
        End Using
        Return ds
    End Function

    Private Function Execute(ByVal sSQL As String) As Integer
        If DoNotConnect Then Return 0
        Using cn As SqlConnection = OpenConnection()
            Using cmd As New SqlCommand(sSQL, cn)
                Return cmd.ExecuteNonQuery()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Runs an INSERT (or other statement); the rows it changed, 0 when it failed.
    ''' </summary>
    Public Function InsertData(ByVal sSQL As String) As Integer
        Try
            Return Execute(sSQL)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Runs an UPDATE; the rows it changed, 0 when it failed (shown when bShowError is True).
    ''' </summary>
    Public Function UpdateData(ByVal sSQL As String, ByVal bShowError As Boolean) As Integer
        Try
            Return Execute(sSQL)
        Catch ex As Exception
            If bShowError Then MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Database")
            Return 0
        End Try
    End Function

    Public Function DeleteData(ByVal sSQL As String) As Integer
        Try
            Return Execute(sSQL)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' The next primary key of sTable: NextKey.CurrentKey raised by one (the first key is 1).
    ''' </summary>
    Public Function NextPK(ByVal sTable As String) As Double
        If DoNotConnect Then Return 0
        Using cn As SqlConnection = OpenConnection()
            Dim cmd As New SqlCommand("UPDATE NextKey SET CurrentKey = CurrentKey + 1 WHERE TableName = @TableName", cn)
            cmd.Parameters.AddWithValue("@TableName", sTable)
            If cmd.ExecuteNonQuery() = 0 Then
                cmd.CommandText = "INSERT INTO NextKey (TableName, CurrentKey) VALUES (@TableName, 1)"
                cmd.ExecuteNonQuery()
            End If
            cmd.CommandText = "SELECT CurrentKey FROM NextKey WHERE TableName = @TableName"
            Return CDbl(cmd.ExecuteScalar())
        End Using
    End Function

    Public Function NextPKInt(ByVal sTable As String) As Integer
        Return CInt(NextPK(sTable))
    End Function

    ''' <summary>
    ''' Stores the cursor file in CustomCursor; its new CustomCursorID.
    ''' </summary>
    Public Function SaveCursor(ByVal sFileName As String) As Single
        Dim iID As Single = CSng(NextPK("CustomCursor"))
        If DoNotConnect Then Return 0
        Using cn As SqlConnection = OpenConnection()
            Using cmd As New SqlCommand("INSERT INTO CustomCursor (CustomCursorID, CursorStream, CursorName) VALUES (@ID, @Stream, @Name)", cn)
                cmd.Parameters.AddWithValue("@ID", iID)
                cmd.Parameters.Add("@Stream", SqlDbType.Image).Value = File.ReadAllBytes(sFileName)
                cmd.Parameters.AddWithValue("@Name", Path.GetFileName(sFileName))
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Return iID
    End Function

    ''' <summary>
    ''' Writes the attachment BlobTableID = BID into the Attachments folder under its file name;
    ''' the path written ("" when there is no such attachment).
    ''' </summary>
    Public Function GetBlob(ByVal BID As Single) As String
        Dim dt As DataTable = Nothing
        If DoNotConnect Then Return ""
        Using cn As SqlConnection = OpenConnection()
            Using cmd As New SqlCommand("SELECT BlobData, BlobFileName FROM BlobTable WHERE BlobTableID = @ID", cn)
                cmd.Parameters.AddWithValue("@ID", BID)
                Using rdr As SqlDataReader = cmd.ExecuteReader()
                    If Not rdr.Read() Then Return ""
                    Dim sDir As String = Path.Combine(GetMyDocumentsJalnoLorPath(), "Attachments")
                    Directory.CreateDirectory(sDir)
                    Dim sName As String = rdr("BlobFileName") & ""
                    Dim sFile As String = Path.Combine(sDir, Path.GetFileName(Replace(sName, "\", "/")))
                    If Not IsDBNull(rdr("BlobData")) Then File.WriteAllBytes(sFile, CType(rdr("BlobData"), Byte()))
                    Return sFile
                End Using
            End Using
        End Using
    End Function

End Class
