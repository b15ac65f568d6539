Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.Text
''' <summary>
''' Replaces the local JalnoLor database, either by copying database files into the SQL Server data
''' folder or by recreating the whole schema through SQL.
''' </summary>
Module DBReplication
    Public Function BackUpDBFiles(ByVal szDBName As String) As String
    End Function
    ''' <summary>
    ''' Returns the Data folder under the SQL Server path stored in the registry. With the fallback
    ''' path it gives "C:\Program Files\Microsoft SQL Server\MSSQL.1\MSSQL\Data". There is no
    ''' trailing backslash, so callers add one.
    ''' </summary>
    Public Function getSQLDirectory() As String
        'Get SQL Directory
        Dim RegKey As RegistryKey
        Dim RegSubKey As RegistryKey
        Dim regent As String
        Dim szSQLPath As String


        'Go after MS SQL Server
        RegKey = Registry.LocalMachine
        ' The path is relative to the HKEY_LOCAL_MACHINE root held in RegKey, so the key read is
        ' HKEY_LOCAL_MACHINE\Software\Microsoft\MSSQLServer\Setup. If that key holds no SQLPath
        ' value, the fixed fallback below decides where DuplicateDBFiles writes the database
        ' files.
        regent = "Software\Microsoft\MSSQLServer\Setup"
        ' CreateSubKey opens the key with write access and creates it if missing. This needs write
        ' rights under HKEY_LOCAL_MACHINE and leaves an empty key behind when none existed. A
        ' 32-bit process on 64-bit Windows reads the 32-bit registry view here.
        RegSubKey = RegKey.CreateSubKey(regent)


        'get SQL path name
        szSQLPath = CStr(RegSubKey.GetValue("SQLPath"))
        ' A missing key or SQLPath value gives Nothing, which Len counts as 0, so the fixed
        ' default path is used.
        If Len(szSQLPath) = 0 Then szSQLPath = "C:\Program Files\Microsoft SQL Server\MSSQL.1\MSSQL"
        ' String + String concatenates here. A SQLPath of D:\SQL\MSSQL gives D:\SQL\MSSQL\Data,
        ' while a value that already ends in a backslash, such as D:\SQL\, gives D:\SQL\\Data.
        ' DuplicateDBFiles passes the result straight to CreateDirectory and File.Copy without
        ' changing it.
        getSQLDirectory = szSQLPath + "\Data"
    End Function

    ''' <summary>
    ''' Returns the folder holding the running executable, without a trailing backslash.
    ''' </summary>
    Public Function getLocalPath() As String
        ' get the path that the application is currently executing from...
        Dim sLocalPath As String
        ' ExecutablePath is the full path of the running program, including the file name, for
        ' example C:\App\Prog.exe. It depends only on where the executable sits, not on the
        ' process's current directory.
        sLocalPath = System.Windows.Forms.Application.ExecutablePath
        ' GetDirectoryName drops the last part of the path, so C:\App\Prog.exe becomes C:\App.
        ' DuplicateDBFiles looks for the source .mdf and .ldf files in this folder, so they must
        ' be shipped next to the executable.
        sLocalPath = System.IO.Path.GetDirectoryName(sLocalPath)
        getLocalPath = sLocalPath

    End Function


    ''' <summary>
    ''' Copies &lt;name&gt;.ldf and &lt;name&gt;.mdf from the executable's folder into the SQL data
    ''' folder. Any file already there is first copied to a backup name. The data folder path is
    ''' returned whether or not the copies succeeded.
    ''' </summary>
    Public Function DuplicateDBFiles(ByVal szDBName As String) As String
        '------------------------------------------------------------------------
        'DuplicateDBFiles(ByVal szDBName As String) As String
        ' Purpose:  This function makes backup of files
        'prior to replacing with new copies.
        '------------------------------------------------------------------------
        Dim sTo As String
        ' sFrom and sTo are reused for each file in turn. Each Try block below sets both to full
        ' file paths before it copies anything.
        Dim sFrom As String
        Dim szLocalPath As String
        Dim szSQLPath As String

        ' getLocalPath gives the source folder and getSQLDirectory the target folder. Both calls,
        ' and the CreateDirectory call below, sit outside every Try block. A failing registry
        ' access, for example missing write rights for CreateSubKey, therefore throws out of this
        ' function and out of ReplicateDB.
        szLocalPath = getLocalPath()
        szSQLPath = getSQLDirectory()


        ' Here sTo holds only the data folder. CreateDirectory also creates any missing parent
        ' folders, so a fallback path that does not exist yet is built in full.
        sTo = szSQLPath
        sFrom = sTo

        ' Creates the data folder if it is missing and does nothing if it already exists.
        System.IO.Directory.CreateDirectory(sTo)


        ' The log file is handled first. If anything in this block throws, the data file is left
        ' untouched.
        Try


            ' With szDBName JalnoLor, a source folder C:\App and a data folder D:\SQL\Data, sFrom
            ' becomes C:\App\JalnoLor.ldf and sTo becomes D:\SQL\Data\JalnoLor.ldf. szDBName is
            ' inserted exactly as given, so callers pass the bare name with no extension or
            ' folder.
            sFrom = szLocalPath + "\" + szDBName + ".ldf"
            ' The steps run backup first, overwrite second. When the live file exists it is first
            ' copied to a _BU_ name, and only then is the source copied over it. A missing source
            ' file still leaves that backup behind, because the overwrite is the step that throws.
            sTo = szSQLPath + "\" + szDBName + ".ldf"

            ' Dir returns the file name when the file exists and an empty string otherwise.
            If Len(Dir(sTo)) > 0 Then
                ' The backup suffix is day, hour and minute with no padding. For example, day 5,
                ' hour 14, minute 7 gives "_BU_5147", and day 1, hour 12, minute 3 gives the same
                ' "_BU_1123" as day 11, hour 2, minute 3. Copy without overwrite throws if that
                ' name already exists, and the Catch then skips the rest.
                System.IO.File.Copy(sTo, sTo + "_BU_" + CStr(DateAndTime.Day(Now)) + CStr(Hour(Now)) + CStr(Minute(Now)))
            End If
            ' Overwrites the live file. While the server has this database attached it holds the
            ' file open, so the copy throws and the Catch jumps to the exit.
            System.IO.File.Copy(sFrom, sTo, True)
        Catch
            ' Jumping out of the Catch ends the copying. The .mdf block and the RmDir step do not
            ' run, and the exception is not rethrown, so the caller cannot tell from the return
            ' value which step stopped.
            GoTo DuplicateDBFiles_Exit
        End Try


        ' By the time this block runs, the log file has already been replaced. A failure here
        ' leaves the new .ldf beside the old .mdf.
        Try
            ' The data file follows the same scheme as the log file. For szDBName JalnoLor the
            ' target is <data folder>\JalnoLor.mdf and the source is <executable
            ' folder>\JalnoLor.mdf.
            sFrom = szLocalPath + "\" + szDBName + ".mdf"
            sTo = szSQLPath + "\" + szDBName + ".mdf"

            ' Dir receives a full path with no wildcards, so it returns either that one file's
            ' name or an empty string. Only an existing live .mdf triggers the backup copy.
            If Len(Dir(sTo)) > 0 Then
                ' Now is read again for each part and again for the .ldf backup above. Two backups
                ' made across a minute boundary can therefore get different suffixes, and the day,
                ' hour and minute parts of one suffix can even come from different moments.
                System.IO.File.Copy(sTo, sTo + "_BU_" + CStr(DateAndTime.Day(Now)) + CStr(Hour(Now)) + CStr(Minute(Now)))
            End If

            ' True allows the live .mdf to be overwritten. As with the log file, the server must
            ' not hold the file open. If it does, this copy throws after the new .ldf is already
            ' in place.
            System.IO.File.Copy(sFrom, sTo, True)
        Catch
            GoTo DuplicateDBFiles_Exit
        End Try

        ' This step runs only when both copies succeeded, because each Catch above jumps past it.
        Try
            ' RmDir removes only an empty folder. If the folder is missing or not empty, the error
            ' is swallowed.
            RmDir("c:\aisdb")
        Catch

        End Try


' Both Catch blocks jump here, so the return value is the same on success and failure.
DuplicateDBFiles_Exit:
        DuplicateDBFiles = szSQLPath
    End Function

    ''' <summary>
    ''' Copies the database files into place. It returns True whatever the copy did.
    ''' </summary>
    Public Function ReplicateDB(ByVal szDBName As String) As Boolean
        Dim s As String
        ' DuplicateDBFiles handles its own copy errors. Exceptions from the registry read and from
        ' CreateDirectory are not caught there, so they pass through this call to ReplicateDB's
        ' caller and no value is returned.
        s = DuplicateDBFiles(szDBName)
        ' This line is reached only when DuplicateDBFiles returned normally. Whether the files
        ' were actually copied is not checked here.
        ReplicateDB = True

        '---------------------------------------------------------------------------
        'NOTE:  After running this module SQL will need to be restarted
        'USE:  Net Stop MssqlServer
        'USE:  Net Start MssqlServer
        '---------------------------------------------------------------------------
    End Function

    ''' <summary>
    ''' Rebuilds JalnoLor from scratch through CreateDatabase, which drops the existing database and
    ''' all its data.
    ''' </summary>
    Public Function AttachDB(ByVal szDBName As String) As Boolean
        ' CreateDatabase catches every exception in its body and shows it in a message box. This
        ' call therefore returns normally even when the rebuild stops part way.
        CreateDatabase()

    End Function

    ''' <summary>
    ''' Drops and recreates JalnoLor on .\SQLEXPRESS, then adds its options, tables, keys, defaults,
    ''' indexes, view and triggers in that order. Each trigger must come after the tables it sits on
    ''' and the tables it updates. Returns True only when every statement ran. On the first error it
    ''' shows the stack trace and message and returns False.
    ''' </summary>
    Public Function CreateDatabase() As Boolean
        ' Drops any existing JalnoLor first, so every run discards all data in it. DROP DATABASE
        ' fails while another connection is using the database, and the Catch then reports the
        ' error before anything else runs.
        Dim ssql As New System.Text.StringBuilder("IF EXISTS (SELECT name FROM master.dbo.sysdatabases WHERE name = N'JalnoLor') DROP DATABASE [JalnoLor]")
        ' Each ExecuteNonQuery overwrites Result. Failures arrive as SqlException, not as a
        ' special count, so a step has succeeded once control reaches the next line. For DDL, SET
        ' and EXEC batches the value carries no row count the code relies on.
        Dim Result As Integer

        ' Any failing statement jumps to the Catch and skips every later step. The database can be
        ' left created but only partly built, and the function then returns False.
        Try
            ' Uses Windows authentication against the local SQLEXPRESS instance. The account
            ' running the application needs rights to drop and create databases there. The
            ' connection starts in master because JalnoLor may not exist yet.
            Dim Connection As New SqlConnection("Data Source=.\SQLEXPRESS;Integrated Security=SSPI;DATABASE=Master")
            ' Open throws when the .\SQLEXPRESS instance is not running or cannot be reached, or
            ' when the Windows account has no login there. The Catch then reports the error before
            ' anything has been dropped.
            Connection.Open()
            ' The command is bound to this one connection. Every later step reuses it by changing
            ' CommandText, so all statements share one session. That session's state, namely the
            ' current database set by USE and the SET options sent between statements, carries
            ' from one batch to the next.
            Dim command As New SqlCommand(ssql.ToString(), Connection)
            ' The same command object runs every statement below, so this 30-second limit applies
            ' to each statement separately.
            command.CommandTimeout = 30
            ' From here on every step follows the same pattern: clear the builder, append the
            ' statement text, copy it into CommandText, then execute. A new step must keep that
            ' order. Otherwise the previous statement's text is sent again or mixed with the new
            ' one.
            command.CommandText = ssql.ToString()
            ' When no JalnoLor exists, the IF skips the DROP and the call still succeeds.
            Result = command.ExecuteNonQuery()

            ' Each statement is sent in its own ExecuteNonQuery because CREATE VIEW and CREATE
            ' TRIGGER must be the first statement in a batch. GO is a client-tool separator that
            ' the server does not accept. Clearing the builder before each statement keeps exactly
            ' one statement per batch.
            ssql.Length = 0
            ' The collation named here is also stated on every varchar, char and text column
            ' below. Column comparisons are therefore case-insensitive and accent-sensitive
            ' whatever the server default is.
            ssql.AppendLine("CREATE DATABASE [JalnoLor]  COLLATE SQL_Latin1_General_CP1_CI_AS")
            ' CREATE DATABASE cannot run inside a user transaction. The connection opens no
            ' transaction, so each statement runs in autocommit mode as this command needs.
            command.CommandText = ssql.ToString()
            ' With no file clauses, the server chooses the file locations and sizes from its own
            ' defaults.
            Result = command.ExecuteNonQuery()


            ' sp_dboption takes the database name, the option name and 'true' or 'false'. It
            ' accepts any unique part of an option's name. That is why shortened names such as
            ' 'bulkcopy' and 'trunc. log' are accepted for the longer option names they stand for.
            ssql.Length = 0
            ' Options are set one sp_dboption call at a time, each as its own batch, so a failing
            ' option stops every later step. Autoclose off keeps the database open between
            ' connections.
            ssql.AppendLine("exec sp_dboption N'JalnoLor', N'autoclose', N'false'")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ' Turns on the select into/bulkcopy option, which allows SELECT INTO and bulk loads
            ' into this database.
            ssql.AppendLine("exec sp_dboption N'JalnoLor', N'bulkcopy', N'true'")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ' Truncating the log at each checkpoint keeps the log file small but leaves no log
            ' chain for log backups.
            ssql.AppendLine("exec sp_dboption N'JalnoLor', N'trunc. log', N'true'")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ' With torn page detection off, the server does not mark pages to detect writes that
            ' were cut off part way, for example by a power failure.
            ssql.AppendLine("exec sp_dboption N'JalnoLor', N'torn page detection', N'false'")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ' Read-only off and single-user off (below) leave the database writable and open to
            ' many connections. The triggers and the application's inserts need both.
            ssql.AppendLine("exec sp_dboption N'JalnoLor', N'read only', N'false'")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ' With dbo use off, the database is not limited to its owners. Any login with a user
            ' in JalnoLor can connect to it.
            ssql.AppendLine("exec sp_dboption N'JalnoLor', N'dbo use', N'false'")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ssql.AppendLine("exec sp_dboption N'JalnoLor', N'single', N'false'")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ' Autoshrink on lets the server shrink the database files in the background.
            ssql.AppendLine("exec sp_dboption N'JalnoLor', N'autoshrink', N'true'")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ' Every column below states NULL or NOT NULL explicitly, so neither this option nor
            ' the session's null default changes the schema. New columns need the same explicit
            ' setting.
            ssql.AppendLine("exec sp_dboption N'JalnoLor', N'ANSI null default', N'false'")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ' Recursive triggers stay off. The triggers on Binder, BinderType, Folder and Users
            ' each UPDATE the table they sit on, and with this off that UPDATE does not fire the
            ' same trigger again. It still fires the other triggers on that table. For example,
            ' the PageTypeID update made by BinderPageTypeID fires BinderFullname, whose
            ' UPDATE(BinderName) guard then skips the work.
            ssql.AppendLine("exec sp_dboption N'JalnoLor', N'recursive triggers', N'false'")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ' The database defaults for ANSI nulls and quoted identifier apply only to sessions
            ' that do not set these options themselves. The view and triggers below are created
            ' under the explicit SET commands sent just before each one.
            ssql.AppendLine("exec sp_dboption N'JalnoLor', N'ANSI nulls', N'false'")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ' With this false, a session that does not set CONCAT_NULL_YIELDS_NULL itself treats
            ' 'a' + NULL as 'a'. The name-building expressions in BinderFullname and WholeUserName
            ' give different results under the two settings, and the firing session's setting
            ' decides which applies.
            ssql.AppendLine("exec sp_dboption N'JalnoLor', N'concat null yields null', N'false'")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ' With cursor close on commit off, an open cursor survives the commit of the
            ' transaction it was opened in.
            ssql.AppendLine("exec sp_dboption N'JalnoLor', N'cursor close on commit', N'false'")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ' With this off, a cursor declared without LOCAL or GLOBAL is global and its name
            ' belongs to the whole connection. This applies to the cursors declared inside the
            ' triggers below, which is why each trigger closes and deallocates its cursor before
            ' it ends.
            ssql.AppendLine("exec sp_dboption N'JalnoLor', N'default to local cursor', N'false'")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ' This database default applies only to sessions that do not set QUOTED_IDENTIFIER
            ' themselves. It does not decide how the view and triggers are compiled, because the
            ' SET commands sent before each CREATE take effect for this session.
            ssql.AppendLine("exec sp_dboption N'JalnoLor', N'quoted identifier', N'false'")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ' The database value applies only to sessions that leave ANSI_WARNINGS unset. In a
            ' session where it is ON, a string longer than its varchar column makes the statement
            ' fail, and the value is not cut to fit.
            ssql.AppendLine("exec sp_dboption N'JalnoLor', N'ANSI warnings', N'false'")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ' Lets the server create single-column statistics on its own for columns used in query
            ' conditions. None are created here by hand.
            ssql.AppendLine("exec sp_dboption N'JalnoLor', N'auto create statistics', N'true'")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ' Lets the server refresh statistics on its own once enough rows have changed, so
            ' plans keep up with the data as the tables fill.
            ssql.AppendLine("exec sp_dboption N'JalnoLor', N'auto update statistics', N'true'")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ' USE switches this connection's current database and stays in force for every later
            ' command on it. All tables, keys, the view and the triggers below are therefore
            ' created in JalnoLor rather than master. It must come after CREATE DATABASE and
            ' before the first CREATE TABLE.
            ssql.AppendLine("use [JalnoLor]")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ' Ids are float in nearly every table. Float holds whole numbers exactly up to 2^53,
            ' which is 9,007,199,254,740,992, so integer ids below that compare exactly.
            ssql.AppendLine("CREATE TABLE [dbo].[Attachment] ([AttachmentID] [float] NOT NULL , [Active] [int] NOT NULL , [CreationUserID] [float] NULL , ")
            ' No CreationDateTime column in this schema has a default. The inserting code must set
            ' it, or the value is stored as NULL. In BlobTable, where the column is NOT NULL, the
            ' insert fails instead.
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL ,  [AttachmentName] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ' varchar(n) limits are counted in single-byte characters of this collation's code
            ' page, so Security holds at most 200 characters. With ANSI_WARNINGS ON in the
            ' session, a 201-character value makes the INSERT or UPDATE fail.
            ssql.AppendLine("	[AttachmentTypeID] [float] NULL , [BlobID] [float] NULL , [Security] [varchar] (200) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[CommentsText] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , [ParentTypeID] [float] NULL , ")
            ' ON [PRIMARY] places the table in the primary filegroup. It is the only filegroup the
            ' CREATE DATABASE above makes, since that statement names no files.
            ssql.AppendLine("	[ParentPK] [float] NULL ) ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ' SortOrder, ParentNode and ShowInReportTree get defaults of 0, 0 and 1 when the key
            ' is added further down.
            ssql.AppendLine("CREATE TABLE [dbo].[AttachmentType] (")
            ssql.AppendLine("	[AttachmentTypeID] [float] NOT NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ssql.AppendLine("	[CreationUserID] [float] NULL , ")
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL , ")
            ssql.AppendLine("	[AttachmentName] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[ImageIndex] [int] NULL , ")
            ssql.AppendLine("	[SortOrder] [int] NULL , ")
            ssql.AppendLine("	[ParentNode] [float] NULL , ")
            ' A bit column stores 0, 1 or NULL. Any nonzero number assigned to it, such as 5, is
            ' stored as 1.
            ssql.AppendLine("	[ShowInReportTree] [bit] NULL , ")
            ssql.AppendLine("	[BlobID] [float] NULL ")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[Binder] (")
            ' FullName, FolderName, PageTypeID and NextPageNumber on Binder are written by the
            ' triggers created at the end of this function. A value a caller stores there can be
            ' replaced by the next trigger run.
            ssql.AppendLine("	[BinderID] [float] NOT NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ssql.AppendLine("	[CreationUserID] [float] NULL , ")
            ssql.AppendLine("	[CurrentStatus] [int] NULL , ")
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL , ")
            ' BinderFullname fetches this value into a varchar(50) variable, the same length as
            ' the column, so the whole name reaches the FullName expression.
            ssql.AppendLine("	[BinderName] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ' BinderFullname builds FullName from BinderName and this value. A NULL here makes the
            ' month, day and year parts NULL. In a session where concatenating NULL yields NULL,
            ' the whole FullName becomes NULL.
            ssql.AppendLine("	[BinderDateTime] [datetime] NULL , ")
            ' BinderPageTypeID looks this value up in BinderType to fill PageTypeID. Changing it
            ' through an UPDATE fires that trigger, which then recopies the matching BPageTypeID.
            ssql.AppendLine("	[BinderTypeID] [float] NULL , ")
            ssql.AppendLine("	[NextPageNumber] [int] NULL , ")
            ssql.AppendLine("	[Supplemental] [int] NULL , ")
            ssql.AppendLine("	[Fullname] [varchar] (70) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[FolderName] [varchar] (150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[PageID] [float] NULL , ")
            ssql.AppendLine("	[PageTypeID] [float] NULL ")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[BinderApproval] (")
            ssql.AppendLine("	[BinderApprovalID] [float] NOT NULL , ")
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL , ")
            ssql.AppendLine("	[CreationUserID] [float] NULL , ")
            ssql.AppendLine("	[ApproveText] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL ")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[BinderApprovalSteps] (")
            ssql.AppendLine("	[BinderApprovalStepsID] [float] NOT NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ssql.AppendLine("	[BinderTypeID] [float] NULL , ")
            ssql.AppendLine("	[CurrentStatus] [int] NULL , ")
            ssql.AppendLine("	[NextStatus] [int] NULL , ")
            ssql.AppendLine("	[ReturnStatus] [int] NULL , ")
            ssql.AppendLine("	[ValidationLevelRequired] [int] NULL , ")
            ssql.AppendLine("	[CreationUserID] [float] NULL , ")
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL , ")
            ssql.AppendLine("	[ReasonForReturnPage] [float] NULL , ")
            ' At 2000 characters each, ApprovalMessage and DisapprovalMessage stay under the
            ' 8000-byte limit of a single varchar column.
            ssql.AppendLine("	[ApprovalMessage] [varchar] (2000) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[DisapprovalMessage] [varchar] (2000) COLLATE SQL_Latin1_General_CP1_CI_AS NULL")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[BinderBinder] (")
            ssql.AppendLine("	[BinderBinderID] [float] NOT NULL , ")
            ' Active is float here rather than int. The composite key still includes it, and a
            ' filter such as Active = 1 matches a stored 1.0.
            ssql.AppendLine("	[Active] [float] NOT NULL , ")
            ssql.AppendLine("	[CreationUserID] [float] NULL , ")
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL , ")
            ' ParentBinderID and ChildBinderID are plain float columns. With no foreign key, the
            ' server accepts any value, including ids of binders that do not exist.
            ssql.AppendLine("	[ParentBinderID] [float] NULL , ")
            ssql.AppendLine("	[ChildBinderID] [float] NULL ")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[BinderBlankPage] (")
            ssql.AppendLine("	[BinderBlankPageID] [float] NOT NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ssql.AppendLine("	[CreationUserID] [float] NULL , ")
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL , ")
            ssql.AppendLine("	[BinderID] [float] NULL , ")
            ssql.AppendLine("	[PageID] [float] NULL , ")
            ssql.AppendLine("	[AutoAddPageToBinder] [bit] NULL ")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[BinderMBI] (")
            ssql.AppendLine("	[BinderMBIID] [float] NOT NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL , ")
            ssql.AppendLine("	[CreationUserID] [float] NULL , ")
            ssql.AppendLine("	[BinderID] [float] NULL , ")
            ssql.AppendLine("	[MBIID] [float] NULL ")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[BinderMLI] (")
            ssql.AppendLine("	[BinderMLIID] [float] NOT NULL , ")
            ssql.AppendLine("	[CreationUserID] [float] NULL , ")
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ssql.AppendLine("	[BinderID] [float] NULL , ")
            ssql.AppendLine("	[MLIID] [float] NULL , ")

            ssql.AppendLine("	[AddressType] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[PremiseType] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[OtherPremiseType] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[StructureType] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[NumberOfPremiseEnter] [int] NULL , ")
            ssql.AppendLine("	[PremiseOccupancy] [bit] NULL , ")
            ssql.AppendLine("	[SecurityMeasures] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[ResidenceType] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[SurroundingArea] [varchar] (25) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[ResidenceTarget] [varchar] (25) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ' money keeps exactly four decimal places, so 12.345 is stored as 12.3450. A value
            ' with a fifth decimal place is rounded to four.
            ssql.AppendLine("	[OffArsonDamageAmount] [money] NULL , ")
            ssql.AppendLine("	[OffArsonType] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[ForcedEntry] [varchar] (10) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Feet] [int] NULL , ")
            ' char(10) pads every value to ten characters, so 'North' is stored as 'North'
            ' followed by five spaces. Equality comparisons ignore trailing spaces, but a client
            ' reading the column gets the padded text.
            ssql.AppendLine("	[Direction] [char] (10) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Milepost] [int] NULL , ")
            ssql.AppendLine("	[Town] [bit] NULL , ")
            ssql.AppendLine("	[City] [bit] NULL , ")
            ssql.AppendLine("	[Village] [bit] NULL , ")
            ssql.AppendLine("	[E] [bit] NULL , ")
            ssql.AppendLine("	[S] [bit] NULL , ")
            ssql.AppendLine("	[N] [bit] NULL , ")
            ssql.AppendLine("	[Miles] [int] NULL , ")
            ssql.AppendLine("	[Street1] [varchar] (100) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Street2] [varchar] (100) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[W] [bit] NULL , ")
            ssql.AppendLine("	[County] [varchar] (100) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Latitude_Northing] [varchar] (100) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Longitude_Easting] [varchar] (100) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[BinderMNI] (")
            ' Apart from BinderMNIID and Active, every column in BinderMNI allows NULL and has no
            ' default. A row therefore needs only those two values, and every other column starts
            ' as NULL.
            ssql.AppendLine("	[BinderMNIID] [float] NOT NULL , ")
            ssql.AppendLine("	[CreationUserID] [float] NULL , ")
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ssql.AppendLine("	[BinderID] [float] NULL , ")
            ssql.AppendLine("	[MNIID] [float] NULL , ")
            ssql.AppendLine("	[Complainant] [bit] NULL , ")
            ssql.AppendLine("	[ReportingParty] [bit] NULL , ")
            ssql.AppendLine("	[Victim] [bit] NULL , ")
            ssql.AppendLine("	[Witness] [bit] NULL , ")
            ssql.AppendLine("	[Suspect] [bit] NULL , ")

            ssql.AppendLine("	[Arrest] [bit] NULL , ")
            ssql.AppendLine("	[Juvenile] [bit] NULL , ")
            ssql.AppendLine("	[Other] [bit] NULL , ")
            ssql.AppendLine("	[OtherText] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Canvassed] [bit] NULL , ")
            ssql.AppendLine("	[JuvenileReferral] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")

            ssql.AppendLine("	[FireCasualty] [bit] NULL , ")
            ssql.AppendLine("	[CivCasualty] [bit] NULL , ")
            ssql.AppendLine("	[HelmetUsed] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[PersonNumber] [int] NULL , ")
            ssql.AppendLine("	[CitationNumber] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[InjuredTakenBy] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Driver] [bit] NULL , ")
            ssql.AppendLine("	[Passenger] [bit] NULL , ")
            ssql.AppendLine("	[Pedestrian] [bit] NULL , ")
            ssql.AppendLine("	[Ejected] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[FirstAidGivenBy] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[DriverAction] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[PedestrianAction] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[AlcoholDrugUse] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[InjurySeverity] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[SafetyEquipmentUsed] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[PhysicalCondition] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[PhysicalDefects] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[FirstAidGivenQualif] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Injury] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Restraint] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[SeatPosition] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[InjuredTakenTo] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[PerInvolvementType] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[SeatBelt] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[PedestrianActionNoIntersect] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[ConsumedAlcohol] [bit] NULL , ")
            ssql.AppendLine("	[ConsumedControlledSub] [bit] NULL , ")
            ssql.AppendLine("	[NotConsumedAlcohol] [bit] NULL , ")
            ssql.AppendLine("	[SobrietyUnkown] [bit] NULL , ")
            ssql.AppendLine("	[ConsumedMedication] [bit] NULL , ")
            ssql.AppendLine("	[TestedByInstrument] [bit] NULL , ")
            ssql.AppendLine("	[FieldSobrietyTest] [bit] NULL , ")
            ssql.AppendLine("	[EyeGazeNystagmus] [bit] NULL , ")
            ssql.AppendLine("	[FatigueAsleep] [bit] NULL , ")
            ssql.AppendLine("	[EyesightImp] [bit] NULL , ")
            ssql.AppendLine("	[HearingImp] [bit] NULL , ")
            ssql.AppendLine("	[ILL] [bit] NULL , ")
            ssql.AppendLine("	[Medication] [bit] NULL , ")
            ssql.AppendLine("	[Amputee] [bit] NULL , ")
            ssql.AppendLine("	[NoAppDefects] [bit] NULL , ")
            ssql.AppendLine("	[OtherImpairment] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[MCProt] [int] NULL , ")
            ssql.AppendLine("	[OwnerBit] [bit] NULL , ")
            ssql.AppendLine("	[OtherImpairmentBit] [bit] NULL , ")
            ssql.AppendLine("	[RestraintUsed] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[EjectionPath] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[FatalAlcoholSuspected] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[FatalAlcoholTested] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[FatalOtherDrugSuspected] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[FatalOtherDurgTested] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ' datetime always holds a date and a time together. Each of these two columns
            ' therefore carries a full datetime value, whichever part the writing code sets.
            ssql.AppendLine("	[FatalDateExpired] [datetime] NULL , ")
            ssql.AppendLine("	[FatalTimeExpired] [datetime] NULL , ")
            ssql.AppendLine("	[FatalTakenTo] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[W] [bit] NULL , ")
            ssql.AppendLine("	[B] [bit] NULL , ")
            ssql.AppendLine("	[C] [bit] NULL , ")
            ssql.AppendLine("	[BAC] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[AirBag] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Vision] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[PedLoc] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[PedVis] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[BacTestResults] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[RadioPosition] [int] NULL , ")
            ssql.AppendLine("	[Peda] [bit] NULL , ")
            ssql.AppendLine("	[Equestrian] [bit] NULL , ")
            ssql.AppendLine("	[NMV] [bit] NULL , ")
            ssql.AppendLine("	[NonContactVeh] [bit] NULL , ")
            ssql.AppendLine("	[Relation] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Role] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[NoID] [bit] NULL , ")
            ssql.AppendLine("	[FirstOffense] [bit] NULL , ")
            ssql.AppendLine("	[Under18] [bit] NULL , ")
            ssql.AppendLine("	[GuardianSameAddress] [bit] NULL , ")
            ssql.AppendLine("	[Cited] [bit] NULL , ")
            ssql.AppendLine("	[Occupant] [bit] NULL , ")
            ssql.AppendLine("	[TestType] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Remarks] [varchar] (200) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Exprt] [bit] NULL , ")
            ssql.AppendLine("	[ParentNotified] [bit] NULL , ")
            ssql.AppendLine("	[PersonInterviewed] [bit] NULL , ")
            ssql.AppendLine("	[StatementTaken] [bit] NULL , ")
            ssql.AppendLine("	[AddressHomeID] [int] NULL , ")
            ssql.AppendLine("	[FDCasualty] [bit] NULL , ")
            ssql.AppendLine("	[Patient] [bit] NULL , ")
            ssql.AppendLine("	[Tenant] [bit] NULL , ")
            ssql.AppendLine("	[BookingNumber] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[ArmedWith] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[SearchPerson] [bit] NULL , ")
            ssql.AppendLine("	[SearchVehicle] [bit] NULL , ")
            ssql.AppendLine("	[SearchArea] [bit] NULL , ")
            ssql.AppendLine("	[SearchOther] [varchar] (35) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[AdvisedDate] [datetime] NULL , ")
            ssql.AppendLine("	[Age] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[PARKED] [bit] NULL , ")
            ssql.AppendLine("	[BICYCLIST] [bit] NULL ")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[BinderMPI] (")
            ssql.AppendLine("	[BinderMPIID] [float] NOT NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ssql.AppendLine("	[CreationUserID] [float] NULL , ")
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL , ")
            ssql.AppendLine("	[MPIID] [float] NULL , ")
            ssql.AppendLine("	[BinderID] [float] NULL , ")
            ssql.AppendLine("	[LineNumber] [int] NULL , ")
            ' ItemNumber holds at most 12 characters, fewer than the 50 allowed for the other
            ' number-like text columns in this table. With ANSI_WARNINGS ON, a 13-character value
            ' makes the statement fail.
            ssql.AppendLine("	[ItemNumber] [varchar] (12) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[StorageNum] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[ControlNumber] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[TagNumber] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[ValueText] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[CommentText] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ' These bit columns are NOT NULL and have no default. Every insert into BinderMPI must
            ' give each of them a value, or it fails.
            ssql.AppendLine("	[AssetSeizedBit] [bit] NOT NULL , ")
            ssql.AppendLine("	[RecoveredBit] [bit] NOT NULL , ")
            ssql.AppendLine("	[BurnedBit] [bit] NOT NULL , ")
            ssql.AppendLine("	[CounterfeitBit] [bit] NOT NULL , ")
            ssql.AppendLine("	[UnknownBit] [bit] NOT NULL , ")
            ssql.AppendLine("	[EvidenceBit] [bit] NOT NULL , ")
            ssql.AppendLine("	[FoundBit] [bit] NOT NULL , ")
            ssql.AppendLine("	[RelinquishedBit] [bit] NOT NULL , ")
            ssql.AppendLine("	[SafeKeepingBit] [bit] NOT NULL , ")
            ssql.AppendLine("	[Damaged] [bit] NOT NULL , ")
            ssql.AppendLine("	[ConfiscatedBit] [bit] NOT NULL , ")
            ssql.AppendLine("	[RelIndv] [bit] NOT NULL , ")
            ssql.AppendLine("	[Suspects] [bit] NOT NULL , ")
            ssql.AppendLine("	[Victims] [bit] NOT NULL , ")
            ssql.AppendLine("	[Finder] [bit] NOT NULL , ")
            ssql.AppendLine("	[Owner] [bit] NOT NULL , ")
            ssql.AppendLine("	[Unknown] [bit] NOT NULL , ")
            ssql.AppendLine("	[NCICbit] [bit] NOT NULL , ")
            ssql.AppendLine("	[PropertyType] [varchar] (100) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ' RecoveredDateTime and DateRecover are separate nullable datetime columns. Nothing in
            ' this schema keeps them in step.
            ssql.AppendLine("	[RecoveredDateTime] [datetime] NULL , ")
            ssql.AppendLine("	[DateRecover] [datetime] NULL , ")
            ssql.AppendLine("	[RelatedDrugNarcotic] [bit] NULL , ")
            ssql.AppendLine("	[RecoveredValue] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ' Identifiers compare case-insensitively under this database's collation. A new column
            ' that differs from an existing one only by case, e.g. Relation and RELATION, would be
            ' rejected as a duplicate.
            ssql.AppendLine("CREATE TABLE [dbo].[BinderMVI] (")
            ssql.AppendLine("	[BinderMVIID] [float] NOT NULL , ")
            ssql.AppendLine("	[CreationUserID] [float] NULL , ")
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ssql.AppendLine("	[BinderID] [float] NULL , ")
            ssql.AppendLine("	[MVIID] [float] NULL , ")
            ssql.AppendLine("	[VehicleNumber] [int] NULL , ")
            ssql.AppendLine("	[OwnerNotified] [bit] NULL , ")
            ssql.AppendLine("	[Cited] [bit] NULL , ")
            ssql.AppendLine("	[VehDamage1] [int] NULL , ")
            ssql.AppendLine("	[VehDamage2] [int] NULL , ")
            ssql.AppendLine("	[VehDamage3] [int] NULL , ")
            ssql.AppendLine("	[VehDamage4] [int] NULL , ")
            ssql.AppendLine("	[VehDamage5] [int] NULL , ")
            ssql.AppendLine("	[VehDamage6] [int] NULL , ")
            ssql.AppendLine("	[VehDamage7] [int] NULL , ")
            ssql.AppendLine("	[VehDamage8] [int] NULL , ")
            ssql.AppendLine("	[VehDamage9] [int] NULL , ")
            ssql.AppendLine("	[VehDamage10] [int] NULL , ")
            ssql.AppendLine("	[VehDamage11] [int] NULL , ")
            ssql.AppendLine("	[VehDamage12] [int] NULL , ")
            ssql.AppendLine("	[VehDamage13] [int] NULL , ")
            ssql.AppendLine("	[VehDamage14] [int] NULL , ")
            ssql.AppendLine("	[VehDamage15] [int] NULL , ")
            ssql.AppendLine("	[VehDamage16] [int] NULL , ")
            ssql.AppendLine("	[VehDamage17] [int] NULL , ")
            ssql.AppendLine("	[VehDamage18] [int] NULL , ")
            ssql.AppendLine("	[VehDamage19] [int] NULL , ")
            ssql.AppendLine("	[VehDamage20] [int] NULL , ")
            ssql.AppendLine("	[VehDamage21] [int] NULL , ")
            ssql.AppendLine("	[DamagedAreas] [int] NULL , ")
            ssql.AppendLine("	[DirectionOfTravel] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[MovementPriorColl] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[SpeedLimit] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[ReasonSpeed] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[TowedTo] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[TowedBy] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[TowedOrderedBy] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[EstimatedSpeed] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[PointOfImpact] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[RoadCondition] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[RoadSurface] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[TrafficControl] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[RoadDesign1Lane] [bit] NULL , ")
            ssql.AppendLine("	[RoadDesign2Lanes] [bit] NULL , ")
            ssql.AppendLine("	[RoadDesign3Lanes] [bit] NULL , ")
            ssql.AppendLine("	[RoadDesign4Lanes] [bit] NULL , ")
            ssql.AppendLine("	[RoadDesignUndivided] [bit] NULL , ")
            ssql.AppendLine("	[RoadDesignPhysical] [bit] NULL , ")
            ssql.AppendLine("	[RoadDesignPainted] [bit] NULL , ")
            ssql.AppendLine("	[RoadDesignOneWay] [bit] NULL , ")
            ssql.AppendLine("	[RoadDesignRamp] [bit] NULL , ")
            ssql.AppendLine("	[RoadDesignFreeway] [bit] NULL , ")
            ssql.AppendLine("	[RoadDesignUndev] [bit] NULL , ")
            ssql.AppendLine("	[RoadDesignAlley] [bit] NULL , ")
            ssql.AppendLine("	[RoadDesignOther] [bit] NULL , ")
            ssql.AppendLine("	[RoadDesignConst] [bit] NULL , ")
            ssql.AppendLine("	[ExcessiveSpeed] [bit] NULL , ")
            ssql.AppendLine("	[SpeedTooFast] [bit] NULL , ")
            ssql.AppendLine("	[FailedToYield] [bit] NULL , ")
            ssql.AppendLine("	[PassedStopSign] [bit] NULL , ")
            ssql.AppendLine("	[DisregardedTraffic] [bit] NULL , ")
            ssql.AppendLine("	[DroveLeftOfCenter] [bit] NULL , ")
            ssql.AppendLine("	[ImproperOvertaking] [bit] NULL , ")
            ssql.AppendLine("	[AvoidNoContactVeh] [bit] NULL , ")
            ssql.AppendLine("	[AvoidNoContactOth] [bit] NULL , ")
            ssql.AppendLine("	[FollowingTooClose] [bit] NULL , ")
            ssql.AppendLine("	[MadeImproperTurn] [bit] NULL , ")
            ssql.AppendLine("	[DriverInattention] [bit] NULL , ")
            ssql.AppendLine("	[UnderInfluence] [bit] NULL , ")
            ssql.AppendLine("	[OtherImproperDriv] [bit] NULL , ")
            ssql.AppendLine("	[PedestrianError] [bit] NULL , ")
            ssql.AppendLine("	[InadequateBrakes] [bit] NULL , ")
            ssql.AppendLine("	[DriverlessVeh] [bit] NULL , ")
            ssql.AppendLine("	[DefectiveSteering] [bit] NULL , ")
            ssql.AppendLine("	[DefectiveTires] [bit] NULL , ")
            ssql.AppendLine("	[OtherMechDef] [bit] NULL , ")
            ssql.AppendLine("	[RoadDefect] [bit] NULL , ")
            ssql.AppendLine("	[OtherNoDriverErr] [bit] NULL , ")
            ssql.AppendLine("	[TrafControlNotFct] [bit] NULL , ")
            ssql.AppendLine("	[ImproperLaneChange] [bit] NULL , ")
            ssql.AppendLine("	[ImproperBraking] [bit] NULL , ")
            ssql.AppendLine("	[None] [bit] NULL , ")
            ssql.AppendLine("	[VehSkidded] [bit] NULL , ")
            ssql.AppendLine("	[RegOwner] [bit] NULL , ")
            ssql.AppendLine("	[WhatDriversWereDoing] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[VehicleDamage] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[HeadingOn] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[FatalCrashAvoidanceManuever] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[FatalVehicleDefect] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[FatalFireHazMatInvolvement] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[FatalCompLicRestrictions] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[TowDamage] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[TowOther] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Fire] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Hazmat] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[ComVeh] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Event1] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Event2] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Event3] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[EventMost1] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[EventMost2] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[EventMost3] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[EventLoc1] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[EventLoc2] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[EventLoc3] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[NumberOfOccupants] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[VehPlate] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Relation] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Recovered] [bit] NULL , ")
            ssql.AppendLine("	[RecoverDate] [datetime] NULL , ")
            ssql.AppendLine("	[Victims] [bit] NULL , ")
            ssql.AppendLine("	[Suspects] [bit] NULL , ")
            ssql.AppendLine("	[Damaged] [bit] NULL , ")
            ssql.AppendLine("	[Impound] [bit] NULL , ")
            ssql.AppendLine("	[Burned] [bit] NULL , ")
            ssql.AppendLine("	[Unfounded] [bit] NULL , ")
            ssql.AppendLine("	[Stolen] [bit] NULL , ")
            ssql.AppendLine("	[DRIVER_APPARENT_FACTOR] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[PEDESTRIAN_ACTION] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[DRIVER_PED_CONDITION] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[SAME_AS_DRIVER] [bit] NULL , ")
            ssql.AppendLine("	[OWNERS_NAMEID] [float] NULL , ")
            ssql.AppendLine("	[Dispo_OTHER] [bit] NULL , ")
            ssql.AppendLine("	[Dispo_OFFICER] [bit] NULL , ")
            ssql.AppendLine("	[Dispo_DRIVER] [bit] NULL , ")
            ssql.AppendLine("	[DISPOSITION_OF] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[PRIOR_MECHANICAL] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[NONE_APPARENT] [bit] NULL , ")
            ssql.AppendLine("	[REFER_TO_Narrative] [bit] NULL , ")
            ssql.AppendLine("	[VEHICLE_TYPE] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Describe_UNK] [bit] NULL , ")
            ssql.AppendLine("	[Describe_NONE] [bit] NULL , ")
            ssql.AppendLine("	[Describe_MINOR] [bit] NULL , ")
            ssql.AppendLine("	[Describe_MAJOR] [bit] NULL , ")
            ssql.AppendLine("	[Describe_MOD] [bit] NULL , ")
            ssql.AppendLine("	[Describe_TOTAL] [bit] NULL , ")
            ssql.AppendLine("	[ICC] [bit] NULL , ")
            ssql.AppendLine("	[PUC] [bit] NULL , ")
            ssql.AppendLine("	[CHP] [bit] NULL , ")
            ssql.AppendLine("	[SAME_Address_Driver] [bit] NULL")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[BinderOfficer] (")
            ssql.AppendLine("	[BinderOfficerID] [float] NOT NULL , ")
            ssql.AppendLine("	[BinderID] [float] NULL , ")
            ssql.AppendLine("	[CreationUserID] [float] NULL , ")
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ssql.AppendLine("	[UsersID] [float] NULL , ")
            ssql.AppendLine("	[RelationShip] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[BinderPage] (")
            ' BinderPage keys are int, while Binder and Page use float. When they are compared,
            ' the int side is converted to float.
            ssql.AppendLine("	[BinderPageID] [int] NOT NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ' CreationUserID is int here, while the other tables use float for user ids. Whole
            ' numbers up to 2,147,483,647 fit, and comparisons with float ids convert the int
            ' side.
            ssql.AppendLine("	[CreationUserID] [int] NULL , ")
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL , ")
            ssql.AppendLine("	[BinderID] [int] NULL , ")
            ssql.AppendLine("	[PageID] [int] NULL ")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[BinderType] (")
            ' MainPage and TaskPage are rewritten by the MainTaskPage trigger from FPageTypeID and
            ' BPageTypeID.
            ssql.AppendLine("	[BinderTypeID] [float] NOT NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ssql.AppendLine("	[BinderName] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[ImageIndex] [int] NULL , ")
            ssql.AppendLine("	[MainPage] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[TaskPage] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[NeedsApproval] [bit] NULL , ")
            ssql.AppendLine("	[CanCreateCase] [bit] NULL , ")
            ssql.AppendLine("	[AutoNumberID] [int] NULL , ")
            ssql.AppendLine("	[ShowInReportTree] [bit] NULL , ")
            ssql.AppendLine("	[SortOrder] [int] NULL , ")
            ssql.AppendLine("	[ApprovalStreamID] [int] NULL , ")
            ssql.AppendLine("	[ShowInAssignments] [bit] NULL , ")
            ssql.AppendLine("	[AutoAddPeople] [int] NULL , ")
            ssql.AppendLine("	[CaseImageIndex] [int] NULL , ")
            ssql.AppendLine("	[BinderCaption] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[SupplementCaption] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[DateCaption] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[OfficerCaption] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ' Unlike the other caption columns, FolderCaption is char(50), so every value comes
            ' back padded with spaces to 50 characters. For example 'Case' is returned as 'Case'
            ' followed by 46 spaces.
            ssql.AppendLine("	[FolderCaption] [char] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ' MainTaskPage copies this value into MainPage. FolderPageTypeID copies it into
            ' Folder.FPageTypeID for folders whose FolderTypeID names this binder type.
            ssql.AppendLine("	[FPageTypeID] [float] NULL , ")
            ' BPageTypeID feeds three triggers. MainTaskPage copies it into TaskPage,
            ' FolderPageTypeID into Folder.BPageTypeID, and BinderPageTypeID into
            ' Binder.PageTypeID.
            ssql.AppendLine("	[BPageTypeID] [float] NULL ")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[BlobTable] (")
            ssql.AppendLine("	[BlobTableID] [float] NOT NULL , ")
            ' An image column holds binary data up to 2^31-1 bytes, that is 2,147,483,647. It
            ' cannot be compared with = or used in ORDER BY, so rows are found through BlobTableID
            ' or BlobFileName. Its data is kept in the filegroup named by TEXTIMAGE_ON.
            ssql.AppendLine("	[BlobData] [image] NULL , ")
            ssql.AppendLine("	[BlobFileName] [varchar] (2000) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[CreationUserID] [float] NULL , ")
            ' Unlike the other tables, CreationDateTime is NOT NULL here and has no default, so
            ' every BlobTable insert must supply it.
            ssql.AppendLine("	[CreationDateTime] [datetime] NOT NULL")
            ' TEXTIMAGE_ON is given only on tables that have text or image columns. The server
            ' rejects the clause on a table without them, so it must be removed if such a table
            ' loses its last large column.
            ssql.AppendLine(") ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[CustomCursor] (")
            ssql.AppendLine("	[CustomCursorID] [float] NOT NULL , ")
            ssql.AppendLine("	[CursorStream] [image] NULL , ")
            ssql.AppendLine("	[CursorName] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL")
            ssql.AppendLine(") ON [PRIMARY] TEXTIMAGE_ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[FavoriteItem] (")
            ssql.AppendLine("	[FavoriteItemID] [float] NOT NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ssql.AppendLine("	[CreationUserID] [float] NULL , ")
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL , ")
            ssql.AppendLine("	[ImageIndex] [int] NULL , ")
            ssql.AppendLine("	[UserID] [float] NULL , ")
            ssql.AppendLine("	[ItemID] [float] NULL , ")
            ssql.AppendLine("	[ItemType] [int] NULL , ")
            ssql.AppendLine("	[ItemText] [varchar] (200) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[IDType] [float] NULL , ")
            ssql.AppendLine("	[FolderID] [float] NULL , ")
            ssql.AppendLine("	[FavoriteID] [float] NULL ")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[FavoriteSearch] (")
            ssql.AppendLine("	[FavoriteSearchID] [float] NOT NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ssql.AppendLine("	[CreationUserID] [float] NULL , ")
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL , ")
            ' A text column holds up to 2^31-1 characters. It cannot be compared with = or sorted,
            ' so searches must go through other columns such as FavoriteName or FavoriteSearchID.
            ssql.AppendLine("	[sSQL] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[GlobalBit] [bit] NULL , ")
            ssql.AppendLine("	[FavoriteName] [varchar] (200) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[GroupID] [float] NULL , ")
            ssql.AppendLine("	[ImageIndex] [int] NULL , ")
            ssql.AppendLine("	[UserID] [float] NULL , ")
            ssql.AppendLine("	[IDType] [int] NULL ")
            ssql.AppendLine(") ON [PRIMARY] TEXTIMAGE_ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[Favorites] (")
            ssql.AppendLine("	[FavoritesID] [float] NOT NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ssql.AppendLine("	[CreationUserID] [float] NULL , ")
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL , ")
            ssql.AppendLine("	[sSQL] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[GlobalBit] [bit] NULL , ")
            ssql.AppendLine("	[FavoriteName] [varchar] (200) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[GroupsID] [float] NULL , ")
            ssql.AppendLine("	[ImageIndex] [int] NULL , ")
            ssql.AppendLine("	[UserID] [float] NULL ")
            ssql.AppendLine(") ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[Folder] (")
            ' FPageTypeID and BPageTypeID are filled by the FolderPageTypeID trigger from the
            ' BinderType row that matches FolderTypeID.
            ssql.AppendLine("	[FolderID] [float] NOT NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ssql.AppendLine("	[CreationUserID] [float] NULL , ")
            ssql.AppendLine("	[TypeText] [int] NULL , ")
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL , ")
            ssql.AppendLine("	[FolderName] [varchar] (150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ' FolderPageTypeID reads this int into a float variable and compares it with
            ' BinderType.BinderTypeID. Every int converts to float exactly, so the match is exact.
            ssql.AppendLine("	[FolderTypeID] [int] NULL , ")
            ssql.AppendLine("	[CompletedDate] [datetime] NULL , ")
            ssql.AppendLine("	[PageID] [float] NULL , ")
            ssql.AppendLine("	[FPageTypeID] [float] NULL , ")
            ssql.AppendLine("	[BPageTypeID] [float] NULL , ")
            ssql.AppendLine("	[Client] [varchar] (150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[PCS_File] [varchar] (150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[FolderAssignment] (")
            ssql.AppendLine("	[FolderAssignmentID] [float] NOT NULL , ")
            ssql.AppendLine("	[CreationUserID] [float] NULL , ")
            ' CountAssignments counts only AssignmentType 0 (into WorkingCount) and 1 (into
            ' AssignedCount). Any other value is stored but changes neither count.
            ssql.AppendLine("	[AssignmentType] [int] NULL , ")
            ssql.AppendLine("	[DueDate] [datetime] NULL , ")
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL , ")
            ssql.AppendLine("	[FolderID] [float] NULL , ")
            ' Only rows with Active = 1 enter the counts. Setting a row's Active to 0 through an
            ' UPDATE fires CountAssignments, which recounts that user without the row.
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ' This value picks the Users row (the one with Active = 1) that receives the
            ' recomputed WorkingCount and AssignedCount.
            ssql.AppendLine("	[UsersID] [float] NULL ")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[FolderAutoNumber] (")
            ssql.AppendLine("	[FolderAutoNumberID] [float] NOT NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ssql.AppendLine("	[Folder1] [varchar] (20) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[FolderTimeCounter] [int] NULL , ")
            ssql.AppendLine("	[FolderTimeToIncrement] [datetime] NULL , ")
            ssql.AppendLine("	[FolderTimeInterval] [varchar] (4) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Folder3] [varchar] (20) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[FolderCounter] [int] NULL , ")
            ssql.AppendLine("	[FolderTimePosition] [int] NULL , ")
            ssql.AppendLine("	[Folder5] [varchar] (20) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ' CreationUserID is int in this table, unlike the float user id columns in most other
            ' tables.
            ssql.AppendLine("	[CreationUserID] [int] NULL , ")
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL , ")
            ssql.AppendLine("	[Folder7] [varchar] (20) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Folder9] [varchar] (20) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[FolderCounterPosition] [int] NULL , ")
            ssql.AppendLine("	[FolderCounterLength] [varchar] (2) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[FolderCounterFill] [varchar] (1) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[TodayFormat] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[TodayPosition] [int] NULL ")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[FolderBinder] (")
            ssql.AppendLine("	[FolderBinderID] [float] NOT NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ssql.AppendLine("	[CreationUserID] [float] NULL , ")
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL , ")
            ' SetFolderName uses FolderID and BinderID from an inserted or updated row here to
            ' copy Folder.FolderName onto Binder.FolderName.
            ssql.AppendLine("	[FolderID] [float] NULL , ")
            ssql.AppendLine("	[BinderID] [float] NULL , ")
            ssql.AppendLine("	[DeletionUserID] [float] NULL ")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[GroupBinderType] (")
            ssql.AppendLine("	[GroupBinderTypeID] [float] NOT NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ssql.AppendLine("	[GroupsID] [float] NULL , ")
            ssql.AppendLine("	[BinderTypeID] [float] NULL  ")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[GroupQueue] (")
            ssql.AppendLine("	[GroupQueueID] [float] NOT NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ssql.AppendLine("	[GroupID] [float] NULL , ")
            ssql.AppendLine("	[QueueID] [float] NULL , ")
            ssql.AppendLine("	[CreationUserID] [float] NULL  ")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[GroupUsers] (")
            ssql.AppendLine("	[GroupUsersID] [float] NOT NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ssql.AppendLine("	[CreationUserID] [float] NULL , ")
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL , ")
            ssql.AppendLine("	[GroupsID] [float] NULL , ")
            ssql.AppendLine("	[UsersID] [float] NULL  ")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[Groups] (")
            ssql.AppendLine("	[GroupsID] [float] NOT NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ' GroupName holds at most 25 characters, the shortest name column in the schema. With
            ' ANSI_WARNINGS ON, a longer name makes the statement fail.
            ssql.AppendLine("	[GroupName] [varchar] (25) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[GroupDescription] [varchar] (80) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[CaseAssignments] [bit] NULL , ")
            ssql.AppendLine("	[SystemAdministrator] [bit] NULL , ")
            ssql.AppendLine("	[Supervisor] [bit] NULL , ")
            ssql.AppendLine("	[Juvenile] [bit] NULL , ")
            ssql.AppendLine("	[QA] [bit] NULL , ")
            ssql.AppendLine("	[Records] [bit] NULL , ")
            ssql.AppendLine("	[QueueBuilder] [bit] NULL , ")
            ssql.AppendLine("	[PageBuilder] [bit] NULL , ")
            ssql.AppendLine("	[CreationUserID] [float] NULL , ")
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL , ")
            ssql.AppendLine("	[ShowInReportTree] [bit] NULL , ")
            ssql.AppendLine("	[SortOrder] [int] NULL  ")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[InkShape] (")
            ssql.AppendLine("	[InkShapeID] [float] NOT NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ssql.AppendLine("	[UsersID] [float] NULL , ")
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL , ")
            ' ShapeXML is text, so it has no practical length limit. It cannot be compared with =
            ' or sorted, so shapes are found through InkShapeID or ShapeName.
            ssql.AppendLine("	[ShapeXML] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[ShapeName] [varchar] (200) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ' PageTypeID gets a default of 0 further down, so an InkShape inserted without it
            ' carries 0 rather than NULL.
            ssql.AppendLine("	[PageTypeID] [float] NULL ")
            ssql.AppendLine(") ON [PRIMARY] TEXTIMAGE_ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' TableName is NOT NULL because it is the whole primary key of NextKey.
            ssql.AppendLine("CREATE TABLE [dbo].[NextKey] (")
            ' Under the case-insensitive collation, 'Binder' and 'BINDER' count as the same key
            ' value. Once one exists, inserting the other fails as a duplicate.
            ssql.AppendLine("	[TableName] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL , ")
            ' CurrentKey is float, the same type as most id columns. Whole numbers stored here
            ' compare exactly with those ids up to 2^53.
            ssql.AppendLine("	[CurrentKey] [float] NULL ")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[Page] (")
            ssql.AppendLine("	[PageID] [float] NOT NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ' XMLString is text, so page content is not limited by the 8000-byte varchar ceiling.
            ssql.AppendLine("	[XMLString] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[CreationUserID] [float] NULL , ")
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL , ")
            ' PageNumbering counts the active Page rows that carry this BinderID and writes the
            ' count into Binder.NextPageNumber.
            ssql.AppendLine("	[BinderID] [float] NULL , ")
            ssql.AppendLine("	[SortOrder] [int] NULL , ")
            ssql.AppendLine("	[PageTypeID] [float] NULL , ")
            ssql.AppendLine("	[PageName] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[InkType] [int] NULL , ")
            ssql.AppendLine("	[CurrentStatus] [int] NULL , ")
            ssql.AppendLine("	[DeletionUserID] [float] NULL ")
            ssql.AppendLine(") ON [PRIMARY] TEXTIMAGE_ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[PageRelation] (")
            ' PageRelation uses int for its id and both link columns. Comparisons with the float
            ' PageID in Page convert the int side to float.
            ssql.AppendLine("	[PageRelationID] [int] NOT NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ssql.AppendLine("	[ChildID] [int] NULL , ")
            ssql.AppendLine("	[ParentID] [int] NULL ")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[PageType] (")
            ssql.AppendLine("	[PageTypeID] [float] NOT NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ssql.AppendLine("	[XMLString] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[PageName] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[SortOrder] [int] NULL , ")
            ssql.AppendLine("	[RootLevel] [bit] NULL , ")
            ssql.AppendLine("	[ImageIndex] [int] NULL ")
            ssql.AppendLine(") ON [PRIMARY] TEXTIMAGE_ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[PickList] (")
            ' PicklistID is the only identity column. It starts at 1 and steps by 1, so inserts
            ' must leave it out unless IDENTITY_INSERT is switched on for the table.
            ssql.AppendLine("	[PicklistID] [int] IDENTITY (1, 1) NOT NULL , ")
            ssql.AppendLine("	[Code1] [varchar] (100) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Code2] [varchar] (100) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[DisplayText] [varchar] (100) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ' PicklistName holds at most 50 characters and has no index, so a lookup by name scans
            ' the table.
            ssql.AppendLine("	[PicklistName] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[SortOrder] [int] NULL , ")
            ssql.AppendLine("	[Used] [bit] NULL ")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[PicklistDynamic] (")
            ssql.AppendLine("	[PicklistDynamicID] [int] NOT NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ' sSQL is text here as in FavoriteSearch and Favorites. It cannot be filtered with =
            ' and is read back whole.
            ssql.AppendLine("	[sSQL] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[PicklistName] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ")
            ssql.AppendLine(") ON [PRIMARY] TEXTIMAGE_ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[PicturePage] (")
            ssql.AppendLine("	[PicturePageID] [float] NOT NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ssql.AppendLine("	[CreationUserID] [float] NULL , ")
            ssql.AppendLine("	[PictureID] [float] NULL , ")
            ssql.AppendLine("	[sText] [varchar] (2000) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[PictureHeading] [varchar] (2000) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL , ")
            ssql.AppendLine("	[Picture_Description] [varchar] (2000) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[PictureTable] (")
            ssql.AppendLine("	[PictureTableID] [float] NOT NULL , ")
            ssql.AppendLine("	[PictureData] [image] NULL , ")
            ssql.AppendLine("	[PictureFileName] [varchar] (300) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ' MasterTable and MasterTableID together form IX_MasterLink further down. MasterTable
            ' leads the index, so filtering on it is what lets a lookup seek.
            ssql.AppendLine("	[MasterTable] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[CreationUserID] [float] NULL , ")
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL , ")
            ssql.AppendLine("	[MasterTableID] [float] NULL ")
            ssql.AppendLine(") ON [PRIMARY] TEXTIMAGE_ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[QueueBuilder] (")
            ssql.AppendLine("	[QueueBuilderID] [float] NOT NULL , ")
            ssql.AppendLine("	[QueueName] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[ImageNumber] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[ContentType] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ' SelectionSQL and RemoveSQL hold up to 4000 characters each, half the 8000-character
            ' varchar ceiling.
            ssql.AppendLine("	[SelectionSQL] [varchar] (4000) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[AutoOpen] [bit] NULL , ")
            ssql.AppendLine("	[PriorityNumber] [int] NULL , ")
            ssql.AppendLine("	[RemoveText] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[RemoveSQL] [varchar] (4000) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Active] [int] NULL , ")
            ssql.AppendLine("	[AllGroups] [bit] NULL ")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("CREATE TABLE [dbo].[Users] (")
            ' FullName, LastNameSoundex, WorkingCount and AssignedCount on Users are maintained by
            ' the WholeUserName and CountAssignments triggers below.
            ssql.AppendLine("	[UsersID] [float] NOT NULL , ")
            ssql.AppendLine("	[Active] [int] NOT NULL , ")
            ' WholeUserName reads LastName into a varchar(50) variable for FullName, but computes
            ' LastNameSoundex from this column directly.
            ssql.AppendLine("	[LastName] [varchar] (100) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ' LastNameSoundex leads IX_LastSoundex. A Soundex code is four characters, so the
            ' varchar(10) length leaves room to spare.
            ssql.AppendLine("	[LastNameSoundex] [varchar] (10) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[DOB] [datetime] NULL , ")
            ssql.AppendLine("	[FirstName] [varchar] (60) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[MiddleName] [varchar] (60) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Suffix] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ' WholeUserName writes FullName in the form 'Last, First Middle Suffix' whenever a
            ' name column changes.
            ssql.AppendLine("	[FullName] [varchar] (250) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Weight] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Gender] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[HomePhone] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[WorkPhone] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[SSN] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[EmailAddress] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[CellPhone] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[OtherPhone] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[OtherPhoneType] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[HomeAddressID] [float] NULL , ")
            ssql.AppendLine("	[WorkAddressID] [float] NULL , ")
            ssql.AppendLine("	[UserName] [varchar] (30) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[UserPassword] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[District] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[TOCNumber] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[BadgeNumber] [varchar] (15) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Sign] [int] NULL , ")
            ssql.AppendLine("	[PasswordDays] [int] NULL , ")
            ssql.AppendLine("	[ChangePwFlag] [bit] NULL , ")
            ssql.AppendLine("	[Initials] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Deactivated] [bit] NULL , ")
            ssql.AppendLine("	[Activated] [datetime] NULL , ")
            ssql.AppendLine("	[CreationUserID] [float] NULL , ")
            ssql.AppendLine("	[CreationDateTime] [datetime] NULL , ")
            ssql.AppendLine("	[PasswordChangeDate] [datetime] NULL , ")
            ssql.AppendLine("	[SupervisorUserID] [float] NULL , ")
            ssql.AppendLine("	[Agency] [int] NULL , ")
            ssql.AppendLine("	[EmploymentStatus] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[BloodType] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[LastPhysicalDate] [datetime] NULL , ")
            ssql.AppendLine("	[NextPhysicalDate] [datetime] NULL , ")
            ssql.AppendLine("	[TerminationDate] [datetime] NULL , ")
            ssql.AppendLine("	[LastEvalDate] [datetime] NULL , ")
            ssql.AppendLine("	[LastPromotionDate] [datetime] NULL , ")
            ssql.AppendLine("	[Height] [int] NULL , ")
            ssql.AppendLine("	[YearsServiceThisAgency] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[StationAssigned] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[CityHireDate] [datetime] NULL , ")
            ssql.AppendLine("	[DeptHireDate] [datetime] NULL , ")
            ssql.AppendLine("	[DateFirstSwornAnyAgency] [datetime] NULL , ")
            ssql.AppendLine("	[DateSwornThisAgency] [datetime] NULL , ")
            ssql.AppendLine("	[TerminationReason] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[PlatoonUnit] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[RankPosition] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[YearsServed] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[SeniorityNbr] [int] NULL , ")
            ssql.AppendLine("	[Shift] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Rank] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[DLNumber] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[DLClass] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[DLState] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[DLExpiration] [datetime] NULL , ")
            ssql.AppendLine("	[PhysicianMNIID] [float] NULL , ")
            ssql.AppendLine("	[Alergy1] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Alergy2] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[ReasonableAccommodations] [varchar] (2000) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[CurrentStatus] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[CurrentUnit] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[CurrentStatusDate] [datetime] NULL , ")
            ssql.AppendLine("	[CurrentShift] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[CurrentStation] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ' AssignedCount and WorkingCount are written by CountAssignments on each change to
            ' FolderAssignment. A value written here directly is replaced at the next such change
            ' for that user.
            ssql.AppendLine("	[AssignedCount] [int] NULL , ")
            ssql.AppendLine("	[WorkingCount] [int] NULL , ")
            ssql.AppendLine("	[CurrentAssignment] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[Career] [bit] NULL , ")
            ssql.AppendLine("	[Volunteer] [bit] NULL , ")
            ssql.AppendLine("	[SuffixCode] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , ")
            ssql.AppendLine("	[AutoReco] [bit] NULL ")
            ssql.AppendLine(") ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' Most keys pair the ID with Active, so one ID may appear once per Active value. For
            ' example, a row with Active 1 and a row with Active 0 can both carry BinderID 7. A
            ' lookup by ID alone can therefore return more than one row unless it also filters on
            ' Active. Constraint names such as PK_Report here do not follow the table names, so
            ' anything that drops or changes a key must use the names as written. The tables are
            ' still empty at this point, so no existing rows are checked.
            ssql.AppendLine("ALTER TABLE [dbo].[Binder] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_Report] PRIMARY KEY  CLUSTERED ")
            ssql.AppendLine("	(")
            ' The clustered key stores rows in BinderID order, then Active. All versions of one
            ' binder sit side by side, and a filter on BinderID alone can still seek on the
            ' leading column.
            ssql.AppendLine("		[BinderID],")
            ssql.AppendLine("            [Active]")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[BinderApproval] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_BinderApproval] PRIMARY KEY  CLUSTERED ")
            ssql.AppendLine("	(")
            ssql.AppendLine("		[BinderApprovalID],")
            ssql.AppendLine("            [Active]")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[BinderApprovalSteps] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_BinderApprovalSteps] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[BinderApprovalStepsID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[BinderBinder] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_BinderBinder] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[BinderBinderID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[BinderBlankPage] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_BinderBlankPage] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[BinderBlankPageID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[BinderMBI] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_BinderMBI] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[BinderMBIID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[BinderMLI] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_BinderMLI] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[BinderMLIID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[BinderMNI] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_BinderMNI] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[BinderMNIID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[BinderMPI] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_BinderMPI] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[BinderMPIID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[BinderMVI] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_BinderMVI] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[BinderMVIID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[BinderOfficer] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_BinderOfficer] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[BinderOfficerID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[BinderPage] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_BinderPage] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ' The key columns of BinderPage are int. Ids above 2,147,483,647 cannot be stored
            ' here, even though the matching ids in Binder are float.
            ssql.AppendLine("		[BinderPageID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[BinderType] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_Binders] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[BinderTypeID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' BlobTable, CustomCursor and PickList have no Active column and are keyed on their ID
            ' alone.
            ssql.AppendLine("ALTER TABLE [dbo].[BlobTable] WITH NOCHECK ADD ")
            ' A table can have only one clustered index, and this key takes it. Adding a different
            ' clustered index later means dropping PK_BlobTable first.
            ssql.AppendLine("	CONSTRAINT [PK_BlobTable] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("            [BlobTableID]  ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[CustomCursor] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_CustomCursor] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("            [CustomCursorID]  ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[FavoriteItem] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_FavoriteItem] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[FavoriteItemID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[FavoriteSearch] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_FavoriteSearch] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[FavoriteSearchID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[Favorites] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_Favorites] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[FavoritesID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[Folder] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_Folder] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[FolderID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[FolderAssignment] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_FolderAssignments] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[FolderAssignmentID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[FolderAutoNumber] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_FolderNumber] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[FolderAutoNumberID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[FolderBinder] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_FolderBinders] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[FolderBinderID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[GroupBinderType] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_GroupBinderType] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[GroupBinderTypeID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[GroupQueue] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_GroupQueue] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[GroupQueueID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[GroupUsers] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_GroupMNI] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[GroupUsersID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[InkShape] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_InkShape] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[InkShapeID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' NextKey is keyed on TableName, so it holds one CurrentKey per name. PickList is the
            ' only identity table. Every other key column is NOT NULL with no default, so the
            ' inserting code must supply each key.
            ssql.AppendLine("ALTER TABLE [dbo].[NextKey] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_NextKey] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("            [TableName]  ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[Page] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_Page] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[PageID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[PageRelation] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_PageRelation] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[PageRelationID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[PageType] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_Pages] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[PageTypeID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[PickList] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_Pick] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ' An identity column alone does not stop duplicates, for example ones inserted while
            ' IDENTITY_INSERT is on. This key makes the server reject them.
            ssql.AppendLine("            [PicklistID]  ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[PicklistDynamic] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_PicklistDynamic] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[PicklistDynamicID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[PicturePage] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_PicturePage] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[PicturePageID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[PictureTable] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_PictureTable] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[PictureTableID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' QueueBuilder's Active column allows NULL, and a primary key column cannot. This key
            ' therefore uses QueueBuilderID alone.
            ssql.AppendLine("ALTER TABLE [dbo].[QueueBuilder] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_QueueBuilder] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("            [QueueBuilderID]  ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[Users] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_Users] PRIMARY KEY  CLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[UsersID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' Attachment and AttachmentType get nonclustered keys and no other index, so their
            ' rows are stored as heaps. Every other key in this database is clustered.
            ssql.AppendLine("ALTER TABLE [dbo].[Attachment] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [PK_Attachment] PRIMARY KEY  NONCLUSTERED  ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[AttachmentID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ' These defaults apply only when an INSERT leaves the column out. An explicit NULL is
            ' stored as NULL.
            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[AttachmentType] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [DF_AttachmentType_SortOrder] DEFAULT (0) FOR [SortOrder],")
            ssql.AppendLine("	CONSTRAINT [DF_AttachmentType_ParentNode] DEFAULT (0) FOR [ParentNode],")
            ssql.AppendLine("	CONSTRAINT [DF_AttachmentType_ShowInReportTree] DEFAULT (1) FOR [ShowInReportTree],")
            ' The three defaults and the key go in as one ALTER TABLE statement. If any part
            ' fails, the statement is rolled back and none of them is added. WITH NOCHECK only
            ' affects CHECK and FOREIGN KEY constraints, not defaults or keys.
            ssql.AppendLine("	CONSTRAINT [PK_AttachmentType] PRIMARY KEY  NONCLUSTERED ")
            ssql.AppendLine("	(  ")
            ssql.AppendLine("		[AttachmentTypeID],  ")
            ssql.AppendLine("            [Active] ")
            ssql.AppendLine("	)  ON [PRIMARY] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[BinderType] WITH NOCHECK ADD ")
            ' MainPage and TaskPage are varchar, so the numeric default 0 is stored as the text
            ' '0'. The MainTaskPage trigger overwrites both on insert in any case.
            ssql.AppendLine("	CONSTRAINT [DF_BinderType_MainPage] DEFAULT (0) FOR [MainPage],")
            ssql.AppendLine("	CONSTRAINT [DF_BinderType_TaskPage] DEFAULT (0) FOR [TaskPage], ")
            ' Trace for a BinderType inserted without page types: FPageTypeID and BPageTypeID get
            ' 0, MainTaskPage then writes '0' into MainPage and TaskPage, and Binder rows of that
            ' type receive PageTypeID 0 through BinderPageTypeID.
            ssql.AppendLine("	CONSTRAINT [DF_BinderType_FPageTypeID] DEFAULT (0) FOR [FPageTypeID],  ")
            ssql.AppendLine("	CONSTRAINT [DF_BinderType_BPageTypeID] DEFAULT (0) FOR [BPageTypeID] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' Folder and PageType are the only tables whose NOT NULL Active column has a default,
            ' which is 1. Every other table needs Active in each INSERT, or the insert fails.
            ssql.AppendLine("ALTER TABLE [dbo].[Folder] WITH NOCHECK ADD ")
            ' With this default, a Folder insert that leaves out Active gets 1. FolderPageTypeID
            ' and SetFolderName then find the row, since both look only at Active = 1.
            ssql.AppendLine("	CONSTRAINT [DF_Folder_Active] DEFAULT (1) FOR [Active] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[InkShape] WITH NOCHECK ADD ")
            ' PageTypeID defaults to 0 only when the INSERT leaves it out. An explicit NULL is
            ' still stored as NULL.
            ssql.AppendLine("	CONSTRAINT [DF_InkShape_PageTypeID] DEFAULT (0) FOR [PageTypeID] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[PageType] WITH NOCHECK ADD ")
            ssql.AppendLine("	CONSTRAINT [DF_Pages_Active] DEFAULT (1) FOR [Active], ")
            ' RootLevel is bit, so its default of 1 is stored as 1. ImageIndex is int, and its
            ' default of 1 is stored as the number 1.
            ssql.AppendLine("	CONSTRAINT [DF_Pages_RootLevel] DEFAULT (1) FOR [RootLevel], ")
            ssql.AppendLine("	CONSTRAINT [DF_Pages_ImageIndex] DEFAULT (1) FOR [ImageIndex] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("ALTER TABLE [dbo].[QueueBuilder] WITH NOCHECK ADD ")
            ' AutoOpen is bit and PriorityNumber is int, and both default to 0 when an INSERT
            ' leaves them out.
            ssql.AppendLine("	CONSTRAINT [DF_QueueBuilder_AutoOpen] DEFAULT (0) FOR [AutoOpen], ")
            ssql.AppendLine("	CONSTRAINT [DF_QueueBuilder_PriorityNumber] DEFAULT (0) FOR [PriorityNumber] ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' Because of the column order, a search on MasterTable alone, or on both columns, can
            ' seek this index. A search on MasterTableID alone cannot.
            ssql.AppendLine(" CREATE  INDEX [IX_MasterLink] ON [dbo].[PictureTable]([MasterTable], [MasterTableID]) ON [PRIMARY] ")

            ' CREATE INDEX without CLUSTERED builds a nonclustered index. Each index row points to
            ' the table row through the clustered key PK_PictureTable.
            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' Serves lookups on the Soundex code written by WholeUserName, optionally narrowed by
            ' first and middle name.
            ssql.AppendLine(" CREATE  INDEX [IX_LastSoundex] ON [dbo].[Users]([LastNameSoundex], [FirstName], [MiddleName]) ON [PRIMARY] ")

            ' IX_LastSoundex is nonclustered. Every update WholeUserName makes to LastNameSoundex
            ' also updates this index.
            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' SET options sent between statements stay in force on this connection. SQL Server
            ' stores the QUOTED_IDENTIFIER and ANSI_NULLS values in force when a view or trigger
            ' is created, and that object keeps them whatever the calling session later uses. Only
            ' the last pair sent before each CREATE counts. Several pairs are sent back to back,
            ' and the earlier one of two neighbouring pairs has no effect on any object.
            ssql.AppendLine("SET QUOTED_IDENTIFIER OFF  ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' This pair, QUOTED_IDENTIFIER OFF and ANSI_NULLS ON, is in force when UserTables is
            ' created just below.
            ssql.AppendLine("SET ANSI_NULLS ON  ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' User tables are the rows of sysobjects with xtype 'U'. ORDER BY is allowed in a view
            ' only together with TOP, and here the TOP also caps the list at the first 1000 names
            ' in name order.
            ssql.AppendLine("CREATE VIEW dbo.UserTables ")
            ssql.AppendLine("AS ")
            ssql.AppendLine("SELECT  top 1000   [name] ")
            ' dbo.sysobjects resolves in the database the view belongs to, so the view lists
            ' JalnoLor's own tables. UserTables itself has xtype 'V' and does not appear in the
            ' list.
            ssql.AppendLine("FROM         dbo.sysobjects ")
            ' ORDER BY here decides which 1000 names TOP keeps. A query on the view still needs
            ' its own ORDER BY to receive the rows in name order.
            ssql.AppendLine("WHERE     (xtype = 'U') order by [name] asc ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET QUOTED_IDENTIFIER OFF ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET ANSI_NULLS ON ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET QUOTED_IDENTIFIER OFF ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' This pair leaves ANSI_NULLS OFF when BinderPageTypeID is created, so that trigger
            ' keeps it OFF. With it off, a comparison such as BinderID = @BinderID is true when
            ' both sides are NULL. Every other trigger here is created with ANSI_NULLS ON.
            ssql.AppendLine("SET ANSI_NULLS OFF  ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' Sets the active Binder row's PageTypeID to the BPageTypeID of its active BinderType
            ' row. If no active BinderType row matches, @PageTypeID is NULL and PageTypeID is set
            ' to NULL.
            ssql.AppendLine("CREATE TRIGGER BinderPageTypeID ON [dbo].[Binder]  ")
            ssql.AppendLine("FOR INSERT, UPDATE, DELETE  ")
            ssql.AppendLine("AS ")
            ssql.AppendLine("Declare @BinderTypeID as float ")
            ssql.AppendLine("Declare @BinderID as float ")
            ssql.AppendLine("Declare @PageTypeID as float ")
            ' Top 1 without ORDER BY takes one row of Inserted, with no fixed choice. Only that
            ' one binder is handled per statement. On a DELETE, Inserted is empty and @BinderID is
            ' NULL. BinderID is NOT NULL, so even with ANSI_NULLS OFF no Binder row matches and
            ' nothing changes.
            ssql.AppendLine("Set @BinderID = (Select Top 1 BinderID from Inserted) ")
            ' The type is read back from the table's Active = 1 row, not from Inserted. When the
            ' changed row has Active 0, the active version's type is used, or NULL when no active
            ' version exists.
            ssql.AppendLine("Set @BinderTypeID = (Select Top 1 BinderTypeID from Binder where BinderID = @BinderID and Active = 1) ")
            ssql.AppendLine("Set @PageTypeID = (Select Top 1 BPageTypeID from BinderType Where BinderTypeID = @BinderTypeID and Active = 1) ")
            ' Only the Active = 1 version of the binder is written. Inactive rows with the same
            ' BinderID keep whatever PageTypeID they had.
            ssql.AppendLine("Update Binder Set PageTypeID = @PageTypeID Where BinderID = @BinderID and Active = 1 ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' This pair and the one after it are both sent before the next CREATE. Only the later
            ' pair (QUOTED_IDENTIFIER ON, ANSI_NULLS ON) is in force when BinderFullname is
            ' created.
            ssql.AppendLine("SET QUOTED_IDENTIFIER OFF ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET ANSI_NULLS ON ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' QUOTED_IDENTIFIER is ON for BinderFullname, MainTaskPage, FolderPageTypeID and
            ' WholeUserName. The view and the other triggers are created with it OFF, so in their
            ' text double quotes delimit strings, not names. This makes no difference at present
            ' because every name in them is bare or in square brackets.
            ssql.AppendLine("SET QUOTED_IDENTIFIER ON  ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET ANSI_NULLS ON ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' Fires only on INSERT and UPDATE, so deleting a binder leaves FullName as it was.
            ssql.AppendLine("CREATE TRIGGER BinderFullname ON dbo.Binder  ")
            ' Unlike BinderPageTypeID, which takes one row of Inserted, this trigger walks every
            ' row of Inserted. A multi-row update of names or dates renames each binder involved.
            ssql.AppendLine("FOR INSERT, UPDATE ")
            ssql.AppendLine("AS ")
            ssql.AppendLine("Declare @BinderID as float ")
            ' Lines starting with --- are T-SQL line comments. AppendLine ends each line with a
            ' newline, so a comment stops at its line end and does not swallow the next
            ' declaration.
            ssql.AppendLine("---Declare @HomeAddressID as float ")
            ssql.AppendLine("---Declare @WorkAddressID as float ")
            ssql.AppendLine("---Declare @MNIMLIID as float ")
            ssql.AppendLine("Declare @Name as Varchar(50)  ")
            ssql.AppendLine("Declare @TotalName as Varchar(50)  ")
            ' FETCH stores the datetime BinderDateTime into this varchar variable in the default
            ' text form 'Mon dd yyyy hh:miAM'. Month, Day and Year below convert that text back to
            ' a date, so only the date part reaches FullName.
            ssql.AppendLine("Declare @Date as Varchar(50)  ")
            ssql.AppendLine("declare @Active as int ")
            ' UPDATE(column) is true when the firing statement assigned that column, even to an
            ' unchanged value. On an INSERT it is true for every column, so a new binder always
            ' gets a FullName. An update that touches only other columns leaves FullName as it
            ' was.
            ssql.AppendLine("IF UPDATE(BinderName) or update(BinderDateTime)  ")
            ssql.AppendLine("	BEGIN ")
            ' Distinct over rows that include BinderID and Active collapses only exact duplicates,
            ' which a keyed table does not produce, so each changed row is visited once.
            ssql.AppendLine("	Declare Binder_Cursor CURSOR for Select Distinct BinderName, BinderDateTime,  BinderID,  Active FROM inserted ")
            ssql.AppendLine("	open Binder_Cursor ")
            ssql.AppendLine("	FETCH NEXT From Binder_Cursor INTO @Name,@Date, @BinderID,@Active ")
            ' @@FETCH_STATUS is 0 after a successful fetch and turns nonzero after the last row.
            ' Two changed binders make the loop body run twice, and an empty Inserted makes it run
            ' not at all.
            ssql.AppendLine("	WHILE @@FETCH_STATUS = 0 ")
            ssql.AppendLine("		BEGIN ")
            ' Builds 'BinderName (M/D/YYYY)' with month and day unpadded. For example, month 3 and
            ' day 7 give ' (3/7/' followed by the four-digit year and ')'.
            ssql.AppendLine("		set @TotalName =@Name + ' (' + cast(Month(@Date)  as varchar(2))+'/' + Cast(Day(@Date) as varchar(2)) + '/'  + cast( Year(@Date)  as varchar(4))+')'   ")
            ' Matches both BinderID and Active from the inserted row, so only the row version that
            ' changed gets the new name.
            ssql.AppendLine("		UPDATE Binder SET FullName = @TotalName   where BinderID = @BinderID and Active = @Active ")
            ' The fetch at the end of the loop body moves to the next row. Without it,
            ' @@FETCH_STATUS would stay 0 and the loop would not end.
            ssql.AppendLine("		FETCH NEXT From Binder_Cursor INTO @Name,@Date, @BinderID,@Active ")
            ssql.AppendLine("                                End ")
            ' The cursor is global (see the 'default to local cursor' setting above), so its name
            ' belongs to the connection. Closing and deallocating it frees the name, so the next
            ' firing on the same connection can declare Binder_Cursor again.
            ssql.AppendLine("	CLOSE Binder_Cursor ")
            ssql.AppendLine("	DEALLOCATE Binder_Cursor ")
            ssql.AppendLine("                                End ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET QUOTED_IDENTIFIER OFF ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET ANSI_NULLS ON ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' This pair, QUOTED_IDENTIFIER OFF and ANSI_NULLS ON, is in force when CreateFolderMNI
            ' is created below.
            ssql.AppendLine("SET QUOTED_IDENTIFIER OFF ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET ANSI_NULLS ON ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("CREATE TRIGGER CreateFolderMNI ON [dbo].[BinderMNI]  ")
            ssql.AppendLine("FOR INSERT, UPDATE, DELETE  ")
            ssql.AppendLine("AS ")
            ssql.AppendLine("Declare @MNIID float ")
            ssql.AppendLine("Declare @BinderID float ")
            ssql.AppendLine("Declare @FolderID float ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET QUOTED_IDENTIFIER OFF  ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET ANSI_NULLS ON ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' This pair, QUOTED_IDENTIFIER OFF and ANSI_NULLS ON, is in force when PageNumber is
            ' created below.
            ssql.AppendLine("SET QUOTED_IDENTIFIER OFF ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET ANSI_NULLS ON ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' BinderPage.BinderID is int, while @BinderID in this trigger is float. Every int
            ' converts to float exactly, so the lookup into Binder matches the same ids.
            ssql.AppendLine("CREATE TRIGGER PageNumber ON [dbo].[BinderPage]  ")
            ssql.AppendLine("FOR INSERT, UPDATE, DELETE  ")
            ssql.AppendLine("AS ")
            ssql.AppendLine("Declare @BinderID as float ")
            ssql.AppendLine("Declare @NumPages as int ")
            ssql.AppendLine("Declare @Active as int ")
            ' On a DELETE, Inserted is empty and @BinderID is NULL. Under ANSI_NULLS ON, BinderID
            ' = NULL matches no row, so a delete leaves NextPageNumber unchanged. With several
            ' rows in Inserted, Top 1 picks one binder with no fixed choice.
            ssql.AppendLine("Set @BinderID = (Select top 1 BinderID from inserted) ")
            ' NextPageNumber is set to the number of active BinderPage rows for the binder, e.g.
            ' three active pages give 3, and no pages give 0. The update has no Active filter, so
            ' every Binder row with that BinderID gets the value.
            ssql.AppendLine("Set @Numpages = (Select Count(BinderID) from BinderPage where BinderID = @BinderID and Active = 1) ")
            ssql.AppendLine("Update Binder set NextPageNumber = @Numpages where BinderID = @BinderID ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET QUOTED_IDENTIFIER OFF ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET ANSI_NULLS ON ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' This pair, QUOTED_IDENTIFIER ON and ANSI_NULLS ON, is in force when MainTaskPage is
            ' created below.
            ssql.AppendLine("SET QUOTED_IDENTIFIER ON  ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET ANSI_NULLS ON ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' MainTaskPage fires on DELETE as well. There Inserted is empty, the subquery returns
            ' NULL, and BinderTypeID = NULL matches no row under ANSI_NULLS ON, so nothing
            ' changes.
            ssql.AppendLine("CREATE TRIGGER  MainTaskPage ON [dbo].[BinderType]  ")
            ssql.AppendLine("FOR INSERT, UPDATE, DELETE  ")
            ssql.AppendLine("AS ")
            ' Copies the float FPageTypeID into the varchar MainPage and BPageTypeID into
            ' TaskPage, so an id of 12 is stored as '12'. The default float-to-text conversion
            ' keeps at most six digits, so an id of seven or more digits is stored in exponent
            ' form. The update covers every row with that BinderTypeID, active or not.
            ssql.AppendLine("Update BinderType set MainPage = FPageTypeID, TaskPage = BPageTypeID  where BinderTypeID = (Select Top 1 BinderTypeID from Inserted) ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET QUOTED_IDENTIFIER OFF ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET ANSI_NULLS ON ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' This pair, QUOTED_IDENTIFIER ON and ANSI_NULLS ON, is in force when FolderPageTypeID
            ' is created below.
            ssql.AppendLine("SET QUOTED_IDENTIFIER ON  ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET ANSI_NULLS ON ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("CREATE TRIGGER FolderPageTypeID ON [dbo].[Folder]  ")
            ssql.AppendLine("FOR INSERT, UPDATE, DELETE  ")
            ssql.AppendLine("AS ")
            ssql.AppendLine("Declare @BinderTypeID as float ")
            ssql.AppendLine("Declare @FolderID as float ")
            ssql.AppendLine("Declare @FPageTypeID as float ")
            ssql.AppendLine("Declare @BPageTypeID as float ")
            ' Top 1 takes one row of Inserted with no fixed choice. On a DELETE, @FolderID is
            ' NULL, and under ANSI_NULLS ON the lookups and the update below match nothing.
            ssql.AppendLine("Set @FolderID = (Select Top 1 FolderID from Inserted) ")
            ' FolderTypeID is looked up as a BinderTypeID, so folder types are rows of BinderType.
            ' Both page type ids come from the active BinderType row, and both are set to NULL
            ' when none matches.
            ssql.AppendLine("Set @BinderTypeID = (Select Top 1 FolderTypeID from Folder where FolderID = @FolderID and Active = 1) ")
            ' Because BinderType is keyed on BinderTypeID and Active, a filter on an id with
            ' Active = 1 finds at most one row. Top 1 here can therefore only pick that single
            ' row.
            ssql.AppendLine("Set @FPageTypeID = (Select Top 1 FPageTypeID from BinderType Where BinderTypeID = @BinderTypeID and Active = 1) ")
            ssql.AppendLine("Set @BPageTypeID = (Select Top 1 BPageTypeID from BinderType Where BinderTypeID = @BinderTypeID and Active = 1) ")
            ' Only the Active = 1 version of the folder is written. Both columns are set together,
            ' so they always come from the same BinderType row, or are both NULL.
            ssql.AppendLine("Update Folder Set FPageTypeID = @FPageTypeID,BPageTypeID = @BPageTypeID Where FolderID = @FolderID and Active = 1 ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET QUOTED_IDENTIFIER OFF ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET ANSI_NULLS ON ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' This pair, QUOTED_IDENTIFIER OFF and ANSI_NULLS ON, is in force when
            ' CountAssignments is created below.
            ssql.AppendLine("SET QUOTED_IDENTIFIER OFF ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET ANSI_NULLS ON ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("CREATE TRIGGER CountAssignments ON FolderAssignment ")
            ssql.AppendLine("FOR INSERT, UPDATE, Delete ")
            ssql.AppendLine("AS ")
            ssql.AppendLine("Declare @UsersID as float ")
            ssql.AppendLine("Declare @FolderID as float ")
            ssql.AppendLine("Declare @FolderAssignmentID as float ")
            ' FETCH converts the int AssignmentType into this varchar variable, so 1 becomes '1'.
            ' The counts below compare the table's int column directly.
            ssql.AppendLine("Declare @AssignmentType as varchar(50) ")
            ssql.AppendLine("Declare @Active as int ")
            ssql.AppendLine("Declare @AssignedCount as int ")
            ssql.AppendLine("Declare @WorkingCount as int ")
            ' Walks each distinct UsersID, FolderID and AssignmentType combination in Inserted, so
            ' a multi-row change recounts every user involved. A user who appears in several rows
            ' is recounted once per row, with the same result each time.
            ssql.AppendLine("	Declare Assign_Cursor CURSOR for Select Distinct UsersID, FolderID, AssignmentType FROM inserted ")
            ssql.AppendLine("	open Assign_Cursor ")
            ' On a DELETE, Inserted is empty, so this first fetch returns no row and the loop body
            ' never runs.
            ssql.AppendLine("	FETCH NEXT From Assign_Cursor INTO @UsersID,@FolderID,@AssignmentType ")
            ssql.AppendLine("	WHILE @@FETCH_STATUS = 0 ")
            ssql.AppendLine("		BEGIN ")
            ' WorkingCount counts distinct folders with an active type 0 assignment, and
            ' AssignedCount counts those with type 1. For example, active rows (folder 5, type 0),
            ' (folder 5, type 0) and (folder 6, type 1) give WorkingCount 1 and AssignedCount 1.
            ' Assignments of any other type are counted in neither.
            ssql.AppendLine("		set @WorkingCount = (Select Count(Distinct FolderID) from FolderAssignment Where UsersID = @UsersID and AssignmentType = 0 and Active = 1) ")
            ssql.AppendLine("		set @AssignedCount = (Select Count(Distinct FolderID) from FolderAssignment Where UsersID = @UsersID and AssignmentType = 1 and Active = 1) ")
            ' Only the user's Active = 1 row receives the counts.
            ssql.AppendLine("		UPDATE Users SET WorkingCount = @WorkingCount,  AssignedCount = @AssignedCount  where UsersID = @UsersID and Active = 1 ")
            ssql.AppendLine("		FETCH NEXT From Assign_Cursor INTO @UsersID,@FolderID,@AssignmentType ")
            ssql.AppendLine("                                                        End ")
            ' Assign_Cursor is global like the other trigger cursors. CLOSE and DEALLOCATE free
            ' its name before the next firing on the same connection.
            ssql.AppendLine("	CLOSE Assign_Cursor ")
            ssql.AppendLine("	DEALLOCATE Assign_Cursor ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET QUOTED_IDENTIFIER OFF ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET ANSI_NULLS ON ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' This pair, QUOTED_IDENTIFIER OFF and ANSI_NULLS ON, is in force when SetFolderName
            ' is created below.
            ssql.AppendLine("SET QUOTED_IDENTIFIER OFF ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET ANSI_NULLS ON ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("CREATE TRIGGER SetFolderName ON [dbo].[FolderBinder]  ")
            ssql.AppendLine("FOR INSERT, UPDATE, DELETE  ")
            ssql.AppendLine("AS ")
            ssql.AppendLine("Declare @FolderID as  float ")
            ssql.AppendLine("Declare @BinderID as  float ")
            ' Each Top 1 is a separate query with no ORDER BY. With several rows in Inserted,
            ' FolderID and BinderID are not tied to the same row. With one row, both come from it.
            ' On a DELETE, both are NULL and the update matches nothing under ANSI_NULLS ON.
            ssql.AppendLine("Set @FolderID = (Select Top 1 FolderID from inserted) ")
            ssql.AppendLine("Set @BinderID =(Select Top 1 BinderID from inserted) ")
            ' Copies the active Folder row's FolderName onto the active Binder row named in the
            ' FolderBinder row. If no active folder matches, Binder.FolderName becomes NULL. Both
            ' columns are varchar(150).
            ssql.AppendLine("Update Binder set FolderName = (Select top 1 FolderName from Folder where FolderID = @FolderID and Active = 1)  where BinderID = @BinderID and Active = 1 ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET QUOTED_IDENTIFIER OFF ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET ANSI_NULLS ON ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' This pair, QUOTED_IDENTIFIER OFF and ANSI_NULLS ON, is in force when PageNumbering
            ' is created below.
            ssql.AppendLine("SET QUOTED_IDENTIFIER OFF ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET ANSI_NULLS ON ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("CREATE TRIGGER PageNumbering ON [dbo].[Page]  ")
            ssql.AppendLine("FOR INSERT, UPDATE, DELETE  ")
            ssql.AppendLine("AS ")
            ssql.AppendLine("Declare @BinderID as float ")
            ssql.AppendLine("Declare @NumPages as int ")
            ssql.AppendLine("Declare @Active as int ")
            ' Top 1 takes one row of Inserted with no fixed choice. On a DELETE, @BinderID is NULL
            ' and, with ANSI_NULLS ON, the update below changes no Binder row.
            ssql.AppendLine("Set @BinderID = (Select top 1 BinderID from inserted) ")
            ' Writes the same Binder.NextPageNumber column as the PageNumber trigger on
            ' BinderPage, but counts rows in Page. Whichever of the two triggers ran last decides
            ' the stored value.
            ssql.AppendLine("Set @Numpages = (Select Count(BinderID) from Page where BinderID = @BinderID and Active = 1) ")
            ssql.AppendLine("Update Binder set NextPageNumber = @Numpages where BinderID = @BinderID ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET QUOTED_IDENTIFIER OFF ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET ANSI_NULLS ON ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' This pair, QUOTED_IDENTIFIER ON and ANSI_NULLS ON, is in force when WholeUserName is
            ' created below.
            ssql.AppendLine("SET QUOTED_IDENTIFIER ON  ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET ANSI_NULLS ON ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' WholeUserName fires only on INSERT and UPDATE. Deleting a user row leaves the
            ' FullName and LastNameSoundex of any other version of that user as they were.
            ssql.AppendLine("CREATE TRIGGER WholeUserName ON dbo.Users ")
            ssql.AppendLine("FOR INSERT, UPDATE ")
            ssql.AppendLine("AS ")
            ' @MNIID receives the UsersID from the cursor. Together with @Active, it selects the
            ' one Users row that the UPDATE below rewrites.
            ssql.AppendLine("Declare @MNIID as float ")
            ssql.AppendLine("---Declare @HomeAddressID as float ")
            ssql.AppendLine("---Declare @WorkAddressID as float ")
            ssql.AppendLine("---Declare @MNIMLIID as float ")
            ssql.AppendLine("Declare @LastName as Varchar(50)  ")
            ssql.AppendLine("Declare @FirstName as Varchar(50)  ")
            ssql.AppendLine("Declare @TotalName as varchar(150) ")
            ssql.AppendLine("declare @MiddleName as varchar(50) ")
            ssql.AppendLine("declare @Suffix as varchar(50) ")
            ssql.AppendLine("Declare @Active as int ")
            ' Updates that assign none of these four columns skip the rebuild. For example, the
            ' WorkingCount and AssignedCount update made by CountAssignments fires this trigger,
            ' but all four UPDATE() tests are false, so names stay as they were.
            ssql.AppendLine("IF UPDATE(LastName) or update(FirstName) or Update(middlename) or Update(Suffix) ")
            ssql.AppendLine("	BEGIN ")
            ' Walks every distinct row of Inserted, so a multi-row insert or update rebuilds the
            ' name of each user row involved. It matches on both UsersID and Active, so only the
            ' changed row version is touched.
            ssql.AppendLine("	Declare Name_Cursor CURSOR for Select Distinct LastName, FirstName, MiddleName, Suffix, UsersID, Active FROM inserted ")
            ssql.AppendLine("	open Name_Cursor ")
            ssql.AppendLine("	FETCH NEXT From Name_Cursor INTO @LastName,@FirstName,@MiddleName, @Suffix, @MNIID,@Active ")
            ssql.AppendLine("	WHILE @@FETCH_STATUS = 0 ")
            ssql.AppendLine("		BEGIN ")
            ' Worked example: LastName 'L  ', FirstName 'F', MiddleName 'M' and Suffix NULL give
            ' 'L, F M'. The isnull wrappers rely on CONCAT_NULL_YIELDS_NULL being ON in the
            ' session that fires the trigger. A NULL FirstName then makes the whole ', ...' tail
            ' NULL, which becomes '' and leaves only the last name. A NULL MiddleName or Suffix
            ' drops only that part. LastName and FirstName are trimmed on the right; MiddleName
            ' and Suffix are not.
            ssql.AppendLine("		set @TotalName = rtrim( isnull(@LastName,'')) + isnull(', ' + rtrim(@FirstName) + isnull(' ' + @MiddleName,'') + isnull(' ' + @Suffix,''),'')  ")
            ' Soundex reads the row's LastName column, not the variable, and returns a
            ' four-character code, e.g. 'S530' for 'Smith'. LastNameSoundex is varchar(10), and
            ' IX_LastSoundex indexes it together with FirstName and MiddleName.
            ssql.AppendLine("		UPDATE Users SET FullName = @TotalName, LastNameSoundex = Soundex(lastName)  where UsersID = @MNIID and Active = @Active ")
            ' The fetch at the end of the loop body moves the cursor to the next changed row. When
            ' none is left, @@FETCH_STATUS turns nonzero and the loop ends.
            ssql.AppendLine("		FETCH NEXT From Name_Cursor INTO @LastName, @FirstName, @MiddleName, @Suffix, @MNIID,@Active ")
            ssql.AppendLine("                                                                            End ")
            ssql.AppendLine("	CLOSE Name_Cursor ")
            ssql.AppendLine("	DEALLOCATE Name_Cursor ")
            ssql.AppendLine("                                                                            End ")
            ssql.AppendLine("/*if update(HomeAddressID) or Update(WorkAddressID) ")
            ssql.AppendLine("Begin ")
            ssql.AppendLine("Declare Address_Cursor CURSOR for Select Distinct HomeAddressID,WorkAddressID, MNIID FROM inserted ")
            ssql.AppendLine("	open Address_Cursor ")
            ssql.AppendLine("	FETCH NEXT From Address_Cursor INTO @HomeAddressID, @WorkAddressID, @MNIID ")
            ssql.AppendLine("	WHILE @@FETCH_STATUS = 0 ")
            ssql.AppendLine("		BEGIN ")
            ssql.AppendLine("		set ")
            ssql.AppendLine("set @TotalName =  isnull(@LastName,'') + isnull(', ' + @FirstName + isnull(' ' + @MiddleName,'') + isnull(' ' + @Suffix,''),'')  ")
            ssql.AppendLine("		UPDATE MNI SET FullName = @TotalName  where MNIID = @MNIID and Active = 1 ")
            ssql.AppendLine("		FETCH NEXT From Name_Cursor INTO @LastName, @FirstName, @MiddleName, @Suffix, @MNIID ")
            ssql.AppendLine("                                                                                End ")
            ssql.AppendLine("	CLOSE Address_Cursor ")
            ssql.AppendLine("	DEALLOCATE Address_Cursor ")
            ssql.AppendLine("END */ ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ' No CREATE follows this last pair. It only sets the session's options until the
            ' connection is closed below.
            ssql.AppendLine("SET QUOTED_IDENTIFIER OFF ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()


            ssql.Length = 0
            ssql.AppendLine("SET ANSI_NULLS ON ")

            command.CommandText = ssql.ToString()
            Result = command.ExecuteNonQuery()

            ssql.Length = 0
            Connection.Close()

            ' Reached only when every statement above succeeded.
            CreateDatabase = True
        Catch ex As Exception
            ' StackTrace comes first, then ' - ' and the message. MsgBox waits until the user
            ' closes it, so this path needs an interactive desktop session. After the box closes,
            ' the function ends with its default return value.
            MsgBox(ex.StackTrace + " - " + ex.Message, MsgBoxStyle.Critical, "Database Error")
        End Try


    End Function
End Module
