Imports System.Data
Imports JalnoLor

''' <summary>
''' DBPool, the SDK's database link, against the SQL Server stand-in.
''' </summary>
Public Class DBPoolTests

    ''' <summary>
    ''' Each test gets its own DBPool, so DoNotConnect set in one test does not carry into another.
    ''' </summary>
    Private ReadOnly pool As New DBPool

    Public Sub New()
        StandInDatabase.Start()
        pool.ConnectionString = StandInDatabase.ConnectionString
    End Sub

    <Fact>
    Public Sub NextPK_CountsUpPerTableFromOne()
        ' No earlier call has counted for a fresh GUID-based table name, so its sequence must
        ' start at 1. The second name shows that each table keeps its own counter.
        Dim sTable As String = "T" & Guid.NewGuid.ToString("N")
        Assert.Equal(1.0, pool.NextPK(sTable))
        Assert.Equal(2.0, pool.NextPK(sTable))
        Assert.Equal(1.0, pool.NextPK(sTable & "Other"))
    End Sub

    <Fact>
    Public Sub InsertData_WritesTheRow_AndAnswersZeroWhenTheStatementFails()
        Dim dID As Double = pool.NextPK("Favorites")
        ' InsertData answers the number of rows written. That is 1 for this insert, and 0 rather
        ' than an exception for a statement against a table that does not exist.
        Assert.Equal(1, pool.InsertData("Insert into Favorites (FavoritesID, Active, FavoriteName) Values (" & dID & ", 1, 'Daily')"))
        Dim dt As DataTable = pool.GetDataTable("Select FavoriteName from Favorites where FavoritesID = " & dID)
        Assert.Equal("Daily", dt.Rows(0)(0))
        Assert.Equal(0, pool.InsertData("Insert into NoSuchTable (X) Values (1)"))
    End Sub

    <Fact>
    Public Sub DoNotConnect_SendsNothing()
        ' With DoNotConnect set, GetDataTable gives Nothing and UpdateData gives 0 without
        ' anything being sent.
        pool.DoNotConnect = True
        Assert.Null(pool.GetDataTable("Select FavoriteName from Favorites"))
        Assert.Equal(0, pool.UpdateData("Update Favorites set Active = 0", False))
    End Sub

End Class
