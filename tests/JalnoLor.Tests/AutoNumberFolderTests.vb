Imports System.Data
Imports JalnoLor

''' <summary>
''' The folder auto-number (ModStructures.AutoNumberFolder) against the SQL Server stand-in, through the SDK's
''' own database link.
''' </summary>
<Collection("JalnoLor windows")>
Public Class AutoNumberFolderTests
    Implements IDisposable

    ''' <summary>
    ''' DBLink's connection settings are shared state. They are read here, while the instance is
    ''' being made and before the constructor points them at the StandInDatabase server, so Dispose
    ''' can put back whatever was set before this test.
    ''' </summary>
    Private ReadOnly sOldConnection As String = DBLink.ConnectionString
    Private ReadOnly bOldDoNotConnect As Boolean = DBLink.DoNotConnect

    Public Sub New()
        StandInDatabase.Start()
        DBLink.ConnectionString = StandInDatabase.ConnectionString
        DBLink.DoNotConnect = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DBLink.ConnectionString = sOldConnection
        DBLink.DoNotConnect = bOldDoNotConnect
    End Sub

    <Fact>
    Public Sub AnIntervalWithoutATimePosition_KeepsTheStoredNextIncrementTime()
        ' The key from NextPK names the inserted row. The same number is then passed as text to
        ' AutoNumberFolder and used again in the later lookup.
        Dim dID As Double = DBLink.NextPK("FolderAutoNumber")
        DBLink.InsertData("Insert into FolderAutoNumber (FolderAutoNumberID, Active, Folder1, FolderTimeInterval, FolderTimePosition, FolderTimeToIncrement) Values (" & dID & ", 1, 'CASE-', 'D', 0, '2030-01-01 08:00:00')")

        ' Only Folder1 comes back as the number. FolderTimeToIncrement is read back afterwards to
        ' check that the call left the stored time unchanged.
        Assert.Equal("CASE-", AutoNumberFolder(dID.ToString))

        Dim dt As DataTable = DBLink.GetDataTable("Select FolderTimeToIncrement from FolderAutoNumber where FolderAutoNumberID = " & dID)
        Assert.Equal(New Date(2030, 1, 1, 8, 0, 0), CDate(dt.Rows(0)(0)))
    End Sub

End Class
