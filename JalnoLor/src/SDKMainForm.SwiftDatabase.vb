' Builds a hierarchy of lookup tables in an Access database from the flat Hygiene table, and holds
' several form handlers. Each level reads the ID and name of every row in a parent table, selects
' the distinct child values that Hygiene pairs with that name, and inserts them with the parent's
' ID as a foreign key. The levels must run in the order written, because each later level reads a
' table that an earlier level filled. The handlers refresh the favorite windows, toggle subfolder
' watching, write the patient folder names to a timestamped text file and open it, and open an
' Outlook draft mail.
Option Compare Text
Option Explicit On

Imports System
Imports System.IO
Imports System.Xml.XPath
Imports System.Xml.Xsl
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Bitmap
Imports System.Drawing.Image
Imports System.Math
Imports System.Array
Imports System.IO.Ports
Imports System.IO.Path
Imports System.Diagnostics.Process
Imports System.Threading.Thread
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Microsoft.Ink
Imports System.Configuration.Install
Imports System.ServiceProcess
Imports ExpTreeLib

Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form

#Region "Form Code"
#Region "Enumerators"
    ''' <summary>
    ''' Members count up from 0, so Recognize is 0 and InspectionPoints is 14. Editor is pinned to
    ''' 16, which leaves 15 unused and shifts every later member, so Pen is 30. Inserting or moving
    ''' a member changes the numbers of all members after it.
    ''' </summary>
    Public Enum Ink_Mode
        Recognize
        Correction
        Task
        FYI
        Signature
        TabOrder
        FieldLinking
        AutoIncrement
        Phrase
        FastEntry
        TextToInk
        KeyBoard
        InputPanel
        HiLighter
        InspectionPoints
        Editor = 16
        LockForSignature
        Drawing
        FreeText
        NoInk
        [Erase]
        Highlighter
        Cursor
        Pointer
        A1000
        [Type]
        InputTable
        ClinicalNotes
        DropDown
        Pen
    End Enum

#End Region
#End Region

#Region "Classes"
#Region "Swift Database Changes"
    ''' <summary>
    ''' Fills the tables in this order: Equipment to Section, Section to Criteria, Criteria to
    ''' Subheading, Subheading2, Subheading3 and Observation, then Observation to Correction.
    ''' Nothing is cleared first, so a second run inserts every row again.
    ''' </summary>
    Public Sub SwiftDatabaseBuild()
        Dim dt As DataTable
        Dim dt2 As DataTable
        Dim iChildID As Integer
        Dim strParentValue As String
        Dim strTemp As String
        Dim iCounter As Integer
        Dim iCounter2 As Integer
        Dim strSQL As String
        Dim iRows As Integer
        Dim strChildTable As String
        Dim strParentColumn As String
        Dim strTemp1 As String
        Dim strTemp2 As String
        Dim strTemp3 As String
        Dim strTemp4 As String
        Dim strTemp5 As String
        Dim strTemp6 As String
        Dim strTemp7 As String

        ' GetDataTable and InsertData below are called only after this connection to the fixed
        ' database path is opened.
        Call ConnectToAccess("C:\JalnoLor\Swift.mdb")
        Try
            'Section
            strParentColumn = "Equipment"
            strChildTable = "Section"
            ' Each parent table has a column with the same name as the table, for example an
            ' Equipment column in the Equipment table.
            strSQL = "Select ID, " & strParentColumn & " From " & strParentColumn
            dt = GetDataTable(strSQL)
            For iCounter = 0 To dt.Rows.Count - 1
                ' Despite its name, iChildID holds the parent row's ID, which is written into the
                ' child's ParentID column. For example, Equipment row 3 named "Oven", with Hygiene
                ' sections "A" and "B", produces Section rows ("A", 3) and ("B", 3).
                iChildID = dt.Rows(iCounter).Item(0)
                ' A null parent name is not turned into a string here, so the assignment fails and
                ' control passes to the Catch.
                strParentValue = dt.Rows(iCounter).Item(1)
                ' Children are matched by the parent's name only. Two parent rows with the same
                ' name therefore each receive the full set of children found for that name. Single
                ' quotes are doubled so that the literal stays valid: O'Neil becomes O''Neil.
                strSQL = "Select Distinct [" & strChildTable & "] From Hygiene Where [" & strParentColumn & "] = '" & Replace(strParentValue, "'", "''") & "'"
                dt2 = GetDataTable(strSQL)
                For iCounter2 = 0 To dt2.Rows.Count - 1
                    ' Concatenating with "" turns a DBNull into an empty string, so a missing
                    ' child value is stored as an empty-text row.
                    strTemp = dt2.Rows(iCounter2).Item(0) & ""
                    strTemp = Replace(strTemp, "'", "''")
                    strSQL = "Insert Into [" & strChildTable & "] ([" & strChildTable & "], [" & strParentColumn & "ID]) Values ('" & strTemp & "', " & iChildID & ")"
                    iRows = InsertData(strSQL)
                    ' A count other than 1 does not stop the loop. It only sets this level's flag
                    ' variable.
                    If iRows <> 1 Then
                        strTemp1 = "error"
                    End If
                Next
            Next

            'Criteria
            strParentColumn = strChildTable
            ' Criteria rows hang off the Section rows inserted above.
            strChildTable = "Criteria"
            strSQL = "Select ID, [" & strParentColumn & "] From [" & strParentColumn & "]"
            dt = GetDataTable(strSQL)
            For iCounter = 0 To dt.Rows.Count - 1
                iChildID = dt.Rows(iCounter).Item(0)
                strParentValue = dt.Rows(iCounter).Item(1)
                strSQL = "Select Distinct [" & strChildTable & "] From Hygiene Where [" & strParentColumn & "] = '" & Replace(strParentValue, "'", "''") & "'"
                dt2 = GetDataTable(strSQL)
                For iCounter2 = 0 To dt2.Rows.Count - 1
                    strTemp = dt2.Rows(iCounter2).Item(0) & ""
                    strTemp = Replace(strTemp, "'", "''")
                    strSQL = "Insert Into [" & strChildTable & "] ([" & strChildTable & "], [" & strParentColumn & "ID]) Values ('" & strTemp & "', " & iChildID & ")"
                    iRows = InsertData(strSQL)
                    If iRows <> 1 Then
                        strTemp2 = "error"
                    End If
                Next
            Next

            'Subheading
            strParentColumn = strChildTable
            ' The parent here is Criteria, because strChildTable still held "Criteria" when it was
            ' copied above.
            strChildTable = "Subheading"
            strSQL = "Select ID, [" & strParentColumn & "] From [" & strParentColumn & "]"
            dt = GetDataTable(strSQL)
            For iCounter = 0 To dt.Rows.Count - 1
                iChildID = dt.Rows(iCounter).Item(0)
                strParentValue = dt.Rows(iCounter).Item(1)
                strSQL = "Select Distinct [" & strChildTable & "] From Hygiene Where [" & strParentColumn & "] = '" & Replace(strParentValue, "'", "''") & "'"
                dt2 = GetDataTable(strSQL)
                For iCounter2 = 0 To dt2.Rows.Count - 1
                    strTemp = dt2.Rows(iCounter2).Item(0) & ""
                    strTemp = Replace(strTemp, "'", "''")
                    strSQL = "Insert Into [" & strChildTable & "] ([" & strChildTable & "], [" & strParentColumn & "ID]) Values ('" & strTemp & "', " & iChildID & ")"
                    iRows = InsertData(strSQL)
                    If iRows <> 1 Then
                        strTemp3 = "error"
                    End If
                Next
            Next

            'SW
            strParentColumn = "Criteria"
            ' Subheading2 and Subheading3 are also children of Criteria, and they are siblings of
            ' Subheading rather than nested under it.
            strChildTable = "Subheading2"

            ' From this level on, the table and column names are not bracketed, so they must be
            ' valid identifiers without brackets.
            strSQL = "Select ID, " & strParentColumn & " From " & strParentColumn
            dt = GetDataTable(strSQL)
            For iCounter = 0 To dt.Rows.Count - 1
                iChildID = dt.Rows(iCounter).Item(0)
                strParentValue = dt.Rows(iCounter).Item(1)
                strSQL = "Select Distinct " & strChildTable & " From Hygiene Where " & strParentColumn & " = '" & Replace(strParentValue, "'", "''") & "'"
                dt2 = GetDataTable(strSQL)
                For iCounter2 = 0 To dt2.Rows.Count - 1
                    strTemp = dt2.Rows(iCounter2).Item(0) & ""
                    strTemp = Replace(strTemp, "'", "''")
                    strSQL = "Insert Into " & strChildTable & " (" & strChildTable & ", " & strParentColumn & "ID) Values ('" & strTemp & "', " & iChildID & ")"
                    iRows = InsertData(strSQL)
                    If iRows <> 1 Then
                        strTemp4 = "error"
                    End If
                Next
            Next

            'SW2
            strParentColumn = "Criteria"
            strChildTable = "Subheading3"

            strSQL = "Select ID, " & strParentColumn & " From " & strParentColumn
            dt = GetDataTable(strSQL)
            For iCounter = 0 To dt.Rows.Count - 1
                iChildID = dt.Rows(iCounter).Item(0)
                strParentValue = dt.Rows(iCounter).Item(1)
                strSQL = "Select Distinct " & strChildTable & " From Hygiene Where " & strParentColumn & " = '" & Replace(strParentValue, "'", "''") & "'"
                dt2 = GetDataTable(strSQL)
                For iCounter2 = 0 To dt2.Rows.Count - 1
                    strTemp = dt2.Rows(iCounter2).Item(0) & ""
                    strTemp = Replace(strTemp, "'", "''")
                    strSQL = "Insert Into " & strChildTable & " (" & strChildTable & ", " & strParentColumn & "ID) Values ('" & strTemp & "', " & iChildID & ")"
                    iRows = InsertData(strSQL)
                    If iRows <> 1 Then
                        strTemp5 = "error"
                    End If
                Next
            Next

            'Observation
            strParentColumn = "Criteria"
            strChildTable = "Observation"

            strSQL = "Select ID, " & strParentColumn & " From " & strParentColumn
            dt = GetDataTable(strSQL)
            For iCounter = 0 To dt.Rows.Count - 1
                iChildID = dt.Rows(iCounter).Item(0)
                strParentValue = dt.Rows(iCounter).Item(1)
                ' Distinct applies to the pair. The same observation listed with two section
                ' numbers gives two Observation rows.
                strSQL = "Select Distinct " & strChildTable & ", SectionNO From Hygiene Where " & strParentColumn & " = '" & Replace(strParentValue, "'", "''") & "'"
                dt2 = GetDataTable(strSQL)
                For iCounter2 = 0 To dt2.Rows.Count - 1
                    strTemp = dt2.Rows(iCounter2).Item(0) & ""
                    strTemp = Replace(strTemp, "'", "''")
                    ' SectionNO is written as quoted text, with its quotes doubled as for the
                    ' name.
                    strSQL = "Insert Into " & strChildTable & " (" & strChildTable & ", " & strParentColumn & "ID, SectionNO) Values ('" & strTemp & "', " & iChildID & ", '" & Replace(dt2.Rows(iCounter2).Item(1) & "", "'", "''") & "')"
                    iRows = InsertData(strSQL)
                    If iRows <> 1 Then
                        strTemp6 = "error"
                    End If
                Next
            Next

            'Correction
            strParentColumn = "Observation"
            strChildTable = "Correction"

            ' Correction rows are keyed to Observation IDs. An observation name that appears under
            ' two criteria has two Observation rows, and each one gets all of the corrections
            ' found for that name.
            strSQL = "Select ID, " & strParentColumn & " From " & strParentColumn
            dt = GetDataTable(strSQL)
            For iCounter = 0 To dt.Rows.Count - 1
                iChildID = dt.Rows(iCounter).Item(0)
                strParentValue = dt.Rows(iCounter).Item(1)
                strSQL = "Select Distinct " & strChildTable & " From Hygiene Where " & strParentColumn & " = '" & Replace(strParentValue, "'", "''") & "'"
                dt2 = GetDataTable(strSQL)
                For iCounter2 = 0 To dt2.Rows.Count - 1
                    strTemp = dt2.Rows(iCounter2).Item(0) & ""
                    strTemp = Replace(strTemp, "'", "''")
                    strSQL = "Insert Into " & strChildTable & " (" & strChildTable & ", " & strParentColumn & "ID) Values ('" & strTemp & "', " & iChildID & ")"
                    iRows = InsertData(strSQL)
                    If iRows <> 1 Then
                        strTemp7 = "error"
                    End If
                Next
            Next

        Catch ex As Exception
            ' Any failure stops the remaining levels. Rows inserted before it stay in the
            ' database, and the error is passed on to the caller.
            Dim strError As String
            strError = ex.StackTrace & " - " & ex.Message
            ' The position of the loop is appended with no separators, so the counters, table
            ' names and values run together in the message.
            strError = strError & iCounter & strParentColumn & strChildTable & iCounter2 & strTemp & strParentValue
            ' The original exception is kept as the inner exception, and the rows already inserted
            ' stay in the database.
            Throw New Exception(strError, ex)
        End Try
    End Sub
#End Region
    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Call FavoriteFormWindows(True, True, False, True)
    End Sub

    Private Sub mnuIncludeSubdirectories_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuIncludeSubdirectories.Click
        ' Flips the menu check and applies it to the watcher. The favorite windows are refreshed
        ' only when subfolders are being turned on.
        mnuIncludeSubdirectories.Checked = Not (mnuIncludeSubdirectories.Checked)
        Me.PatientFolderWatcher.IncludeSubdirectories = mnuIncludeSubdirectories.Checked()
        If mnuIncludeSubdirectories.Checked() Then
            Call FavoriteFormWindows(True, True, False, True)
        End If
    End Sub

    Private Sub mnuCreateListOfFolders_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCreateListOfFolders.Click
        Dim strPath As String
        Dim strFolderPath As String
        Dim strListPath As String
        Dim filFolders As StreamWriter
        Dim astrDirectories() As String
        Dim iDirectories As Integer

        ' An empty setting makes GetDirectories fail, and the exception is reported by the Catch
        ' below.
        strPath = GetSetting("JalnoLor", "Options", "PatientPath", "")
        ' The timestamp parts are not zero-padded. Month 3, day 7, 9:05:02 gives
        ' List_3_7_<year>_9_5_2.txt. Two clicks in the same second target the same file, and the
        ' StreamWriter overwrites it.
        strListPath = strPath & "\List_" & _
                Date.Now.Month.ToString & "_" & Date.Now.Day.ToString & "_" & Date.Now.Year.ToString & "_" & _
                Date.Now.Hour.ToString & "_" & Date.Now.Minute.ToString & "_" & Date.Now.Second.ToString & ".txt"
        Try
            filFolders = New StreamWriter(strListPath)
            astrDirectories = System.IO.Directory.GetDirectories(strPath)
            For iDirectories = 0 To UBound(astrDirectories)
                strFolderPath = astrDirectories(iDirectories)
                If Len(Trim(strFolderPath)) > 0 Then
                    ' Removes the parent path so that only the folder name is written. Under
                    ' Option Compare Text, this match ignores case.
                    strFolderPath = Replace(strFolderPath, strPath & "\", "")
                    filFolders.WriteLine(strFolderPath)
                End If
            Next
            ' On success the writer is closed here and again in Finally. Closing a StreamWriter
            ' twice does not raise an error.
            filFolders.Close()
        Catch ex As Exception
            MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Exclamation, "List Error")
            Exit Sub
        Finally
            ' Finally runs even after the Exit Sub in the Catch, so the file is released on
            ' failure too.
            If filFolders IsNot Nothing Then filFolders.Close()
        End Try
        ' Reached only when no exception occurred. It opens the list with the shell's default
        ' program for .txt files.
        System.Diagnostics.Process.Start(strListPath)
    End Sub

#Region "Email Functions"
    ''' <summary>
    ''' Starts Outlook through COM and creates a new mail item. It sets only the non-empty arguments
    ''' and displays the draft for the user instead of sending it. Any failure is shown in a message
    ''' box and is not passed to the caller.
    ''' </summary>
    Public Sub SendMessageThroughOutlook(ByVal sTo As String, ByVal sBody As String, ByVal sSubject As String)
        Try
            Dim olApp As Microsoft.Office.Interop.Outlook.Application
            Dim olMail As Microsoft.Office.Interop.Outlook.MailItem

            olApp = New Microsoft.Office.Interop.Outlook.Application
            olMail = olApp.CreateItem(Microsoft.Office.Interop.Outlook.OlItemType.olMailItem)
            If Len(sSubject) > 0 Then
                olMail.Subject = sSubject
            End If
            If Len(sBody) > 0 Then olMail.Body = sBody
            If Len(sTo) > 0 Then olMail.To = sTo
            olMail.Display()

        Catch ex As Exception
            MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Exclamation, "Email Error")
        End Try
    End Sub

#End Region
#End Region

End Class
