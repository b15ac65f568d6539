' Handles the form's column-binding button, moves binder records through a workflow, and moves
' picture files next to inspection link files. Both workflow functions first read the active
' Binder row, then read the first active BinderApprovalSteps row that matches its type and current
' status, and then update CurrentStatus through DBLink. They return True only when that update
' reports at least one row. Option Compare Text makes string comparisons without an explicit
' compare mode, such as the table-name check and InStr, ignore case.
Option Compare Text

Imports System.IO
Imports System.Xml
Imports System.Data.SqlClient

Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports JalnoLor.ModGlobals
Imports Microsoft.Office.Interop

Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Requires a selected top-level node whose text equals the table combo text. Each checked node
    ''' in tvColumns becomes a bold child of that table node and is removed from tvColumns. When
    ''' chkAutoAdd is checked, an ALTER TABLE ADD with the chosen type runs first, and the node
    ''' moves only if that call returns nonzero.
    ''' </summary>
    Private Sub cmdAddAllColumns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddAllColumns.Click
        Dim tvn As New TreeNode
        Dim cn As New TreeNode
        tvn = TreeView1.SelectedNode

        If tvn Is Nothing Then
            MsgBox("Select the appropriate table node!")
        ElseIf tvn.Parent IsNot Nothing Then
            MsgBox("Select a node at the first level!")
        ElseIf tvn.Text <> cboTables.Text Then
            MsgBox("Select the correct table node!" & cboTables.Text)
        Else
            Dim SQLLine As String
            Dim result As Integer
            Dim DataType As String
            ' The last checked radio button decides the type. If none is checked, DataType stays
            ' Nothing, so Len gives 0. That blocks only the auto-add path, because the manual path
            ' never uses the type.
            If rbDate.Checked = True Then DataType = " datetime NULL "
            If rbBoolean.Checked = True Then DataType = " bit NULL "
            If rbNumber.Checked = True Then DataType = "int NULL"
            If rbFK.Checked = True Then DataType = "float(53) NULL"
            If rbString.Checked = True Then
                ' A non-numeric or non-positive length falls back to varchar(50).
                If Not IsNumeric(txtColLength.Text) Then
                    txtColLength.Text = "50"
                ElseIf CInt(txtColLength.Text) < 1 Then
                    txtColLength.Text = "50"
                End If
                DataType = "varchar (" & txtColLength.Text & ") NULL"
            End If
            ' The loop bound is fixed when the loop starts, but nodes are removed inside it. Each
            ' removal shifts later nodes down by one, so i is decremented and Next revisits the
            ' same index. Example: with A, B and C where A and B are checked, i=0 moves A and i
            ' becomes -1. Next sets i to 0 again, which is now B.
            For i As Integer = 0 To tvColumns.Nodes.Count - 1
                cn = tvColumns.Nodes(i)
                If cn.Checked = True Then
                    Dim tvn2 As New TreeNode
                    If chkAutoAdd.Checked = True Then
                        If Len(DataType) = 0 Then
                            MsgBox("Please select a data type!")
                            Exit Sub
                        End If
                        SQLLine = "ALTER TABLE " & cboTables.Text & " ADD " & cn.Text & " " & DataType
                        result = DBLink.InsertData(SQLLine)
                        If result = 0 Then
                            ' A failed add leaves the node in tvColumns and checked. The loop then
                            ' continues with the next index.
                            MsgBox("Could not add Column - """ & cn.Text & """", MsgBoxStyle.Critical)
                        Else
                            tvn2.Tag = cn.Text
                            tvn2.NodeFont = New Font("Arial", 8, FontStyle.Bold)
                            tvn2.Text = cn.Text
                            tvn.Nodes.Add(tvn2)
                            tvColumns.Nodes.Remove(cn)
                            cn = Nothing
                            If tvColumns.GetNodeCount(False) = 0 Then Exit Sub
                            i = i - 1
                        End If
                    Else
                        tvn2.Tag = cn.Text
                        tvn2.NodeFont = New Font("Arial", 8, FontStyle.Bold)
                        tvn2.Text = cn.Text
                        tvn.Nodes.Add(tvn2)
                        tvColumns.Nodes.Remove(cn)
                        cn = Nothing

                        If tvColumns.GetNodeCount(False) = 0 Then Exit Sub

                        i = i - 1
                    End If
                End If
                ' Stops once i reaches the current last index, so the fixed upper bound never
                ' indexes past the shrunken list. Example: with only C checked in A, B and C, i=2
                ' moves C. i becomes 1 and the count becomes 2, so 1 >= 1 exits.
                If i >= tvColumns.GetNodeCount(False) - 1 Then Exit Sub
            Next
        End If
    End Sub

    ''' <summary>
    ''' Status and validation values that cannot be read become 0, and an unreadable name becomes
    ''' "". A binder without a type, or one not found, aborts with False.
    ''' </summary>
    Public Function SendBinder(ByVal BinderID As String) As Boolean
        Dim TypeID, BinderName As String
        Dim BinderStatus, Validation As Integer
        Dim MyValid, MyStatus As Integer
        Dim Result As Integer
        Dim Approve As String
        Dim ret As Boolean
        Dim SQLLine As String
        Dim MyDT As New DataTable

        SQLLine = "Select CurrentStatus,BinderTypeID,ValidationLevel,BinderName from Binder where BinderID = '" & Replace(BinderID, "'", "''") & "' and Active = 1"
        MyDT = DBLink.GetDataTable(SQLLine)
        If MyDT.Rows.Count > 0 Then
            Try
                BinderStatus = MyDT.Rows(0)(0)
            Catch
                BinderStatus = 0
            End Try
            Try
                TypeID = MyDT.Rows(0)(1)
            Catch
                MsgBox("System Error, Binder does not have a type!")
                GoTo cantsend
            End Try
            Try
                Validation = MyDT.Rows(0)(2)
            Catch
                Validation = 0
            End Try
            Try
                BinderName = MyDT.Rows(0)(3)
            Catch
                BinderName = ""
            End Try
        Else
            MsgBox("Cannot send, binder not found!", MsgBoxStyle.Critical)
            GoTo cantsend
        End If

        ' TypeID and BinderStatus are concatenated without quotes, so the type value must be
        ' numeric text for this query to parse.
        SQLLine = "Select CurrentStatus,NextStatus,ValidationLevelRequired, ApprovalMessage from BinderApprovalSteps where BinderTypeID = " & TypeID & " And CurrentStatus = " & BinderStatus & " and Active = 1 "

        MyDT = DBLink.GetDataTable(SQLLine)
        If MyDT.Rows.Count > 0 Then
            MyStatus = MyDT.Rows(0)(1)
            MyValid = MyDT.Rows(0)(2)
            ' Concatenating "" turns a DBNull message into an empty string before #Name# is
            ' replaced by the binder name.
            Approve = MyDT.Rows(0)(3) & ""
            Approve = Replace(Approve, "#Name#", BinderName)
            ' The binder advances only when its ValidationLevel meets the step's requirement.
            ' Example: level 2 against a required 2 moves to NextStatus, while level 1 shows the
            ' validation message.
            If Validation >= MyValid Then
                SQLLine = "Update Binder set CurrentStatus = " & MyStatus & " where BinderID = '" & Replace(BinderID, "'", "''") & "' and Active = 1"
                Result = DBLink.UpdateData(SQLLine, False)
                If Result < 1 Then
                    MsgBox("Unknown error in sending!", MsgBoxStyle.Critical)
                Else
                    ret = True
                    ' Messages of zero or one character are treated as absent and not shown.
                    If Len(Approve) > 1 Then MsgBox(Approve, MsgBoxStyle.Information)
                End If
            Else
                MsgBox("Cannot send, validation must be performed first!", MsgBoxStyle.Critical)
            End If
        Else
            MsgBox("Cannot send, workflow is not configured properly!", MsgBoxStyle.Critical)
        End If
cantsend:
        Return ret
    End Function

    ''' <summary>
    ''' Mirrors SendBinder but moves to the step's ReturnStatus, and it needs no validation check.
    ''' </summary>
    Public Function ReturnBinder(ByVal BinderID As String) As Boolean
        Dim TypeID, BinderName As String
        Dim BinderStatus As Integer
        Dim ReturnStatusID As Integer
        Dim Result As Integer
        Dim UnApprove As String
        Dim ret As Boolean
        Dim SQLLine As String
        Dim MyDT As New DataTable
        ' Any exception inside this block is swallowed, and the function then returns whatever ret
        ' holds, which is False unless the update succeeded.
        Try
            SQLLine = "Select CurrentStatus,BinderTypeID,BinderName from Binder where BinderID = '" & Replace(BinderID, "'", "''") & "' and Active = 1"
            MyDT = DBLink.GetDataTable(SQLLine)
            If MyDT.Rows.Count > 0 Then
                Try
                    BinderStatus = MyDT.Rows(0)(0)
                Catch
                    BinderStatus = 0
                End Try
                Try
                    TypeID = MyDT.Rows(0)(1)
                Catch
                    MsgBox("System Error, Binder does not have a type!")
                    GoTo cantreturn
                End Try
                Try
                    BinderName = MyDT.Rows(0)(2)
                Catch
                    BinderName = ""
                End Try
            Else
                MsgBox("Cannot return, binder not found!", MsgBoxStyle.Critical)
                GoTo cantreturn
            End If

            SQLLine = "Select ReturnStatus,DisapprovalMessage from BinderApprovalSteps where BinderTypeID = " & TypeID & " And CurrentStatus = " & BinderStatus & " and Active = 1 "

            MyDT = DBLink.GetDataTable(SQLLine)
            If MyDT.Rows.Count > 0 Then
                ReturnStatusID = MyDT.Rows(0)(0)
                UnApprove = MyDT.Rows(0)(1) & ""
                UnApprove = Replace(UnApprove, "#Name#", BinderName)
                ' Resetting ValidationLevel to 0 means a later SendBinder from the returned status
                ' passes only if that step requires level 0 or less.
                SQLLine = "Update Binder set CurrentStatus = " & ReturnStatusID & ", ValidationLevel = 0 where BinderID = '" & Replace(BinderID, "'", "''") & "' and Active = 1"
                Result = DBLink.UpdateData(SQLLine, False)
                If Result < 1 Then
                    MsgBox("Unknown error in returning!", MsgBoxStyle.Critical)
                Else
                    If Len(UnApprove) > 1 Then MsgBox(UnApprove, MsgBoxStyle.Information)
                    ret = True
                End If
            Else
                MsgBox("Cannot return, workflow is not configured properly!", MsgBoxStyle.Critical)
            End If
        Catch
        End Try
cantreturn:
        Return ret
    End Function

    ''' <summary>
    ''' For each .ActLnk file in NewDir, the text before the first dot becomes a prefix. Every file
    ''' in OldDir whose base name appears in that XML as v="name" or value="name" is moved into
    ''' NewDir as prefix_name. Example: Site12.ActLnk containing value="IMG01" moves
    ''' OldDir\IMG01.jpg to NewDir\Site12_IMG01.jpg.
    ''' </summary>
    Public Sub CopyPictures(ByVal OldDir As String, ByVal NewDir As String)
        Dim PicCount As Integer
        Try
            Dim myStr As String
            Dim filearr() As String
            Dim xfilearr() As String
            Dim i As Integer
            Dim Pos As Integer
            Dim ExcludeDirs As Integer
            Dim NewFileName As String
            Dim Extension As String
            Dim myStr2 As String
            Dim myr As New DataTable
            Dim xdoc As New XmlDocument
            xdoc.XmlResolver = Nothing
            Dim FilePrefix As String
            Dim FileToCheck As String

            xfilearr = System.IO.Directory.GetFiles(NewDir, "*.ActLnk")
            ' With no link files the loop body never runs, so only this message appears and no
            ' count is reported.
            If UBound(xfilearr) = -1 Then
                MsgBox("Please place the Completed Inspection Files in " & NewDir, MsgBoxStyle.Critical, "No Inspections Found In the Destination Directory")
            End If

            For ExcludeDirs = 0 To UBound(xfilearr)
                filearr = Split(xfilearr(ExcludeDirs), "\")
                Array.Reverse(filearr)
                FilePrefix = filearr(0)
                Pos = InStr(FilePrefix, ".")
                ' The prefix ends at the first dot, so a file named a.b.ActLnk gives the prefix a.
                FilePrefix = Mid(FilePrefix, 1, Pos - 1)
                xdoc.Load(xfilearr(ExcludeDirs))
                ' Matching is a plain text search over the whole serialized XML, not a lookup of
                ' specific elements.
                myStr2 = xdoc.OuterXml

                ' OldDir is listed again for each link file, so a file already moved for an
                ' earlier link cannot match a later one.
                filearr = System.IO.Directory.GetFiles(OldDir, "*.*")
                For i = 0 To UBound(filearr)
                    myStr = filearr(i)
                    ' Removing OldDir plus a backslash leaves the bare file name, which assumes
                    ' OldDir is passed without a trailing backslash.
                    myStr = Replace(myStr, OldDir & "\", "")
                    Pos = InStr(myStr, ".")
                    ' A name with no dot is treated entirely as the base name, with an empty
                    ' extension.
                    If Pos = 0 Then Pos = Len(myStr) + 1
                    Extension = Mid(myStr, Pos)
                    FileToCheck = Mid(myStr, 1, Pos - 1)
                    If InStr(myStr2, "v=" & Chr(34) & FileToCheck & Chr(34)) > 0 Or InStr(myStr2, "value=" & Chr(34) & FileToCheck & Chr(34)) > 0 Then
                        NewFileName = FilePrefix & "_" & myStr
                        ' File.Move throws if the target name already exists in NewDir, and that
                        ' exception ends the whole operation through the Catch below.
                        System.IO.File.Move(filearr(i), NewDir & "\" & NewFileName)
                        PicCount = PicCount + 1
                    End If
                Next i
            Next ExcludeDirs
            ' Any error ends the whole move; files already moved stay in NewDir and the error and
            ' count are shown.
            If PicCount > 0 Then MsgBox("Moved " & PicCount & " files from " & OldDir & " to " & NewDir, MsgBoxStyle.Information, "Move & Rename Picture Files")
        Catch ex As Exception
            ' Reports the error together with the number of files moved before it happened.
            MsgBox(ex.Message & vbCrLf & "Moved " & PicCount & " files from " & OldDir & " to " & NewDir, MsgBoxStyle.Critical, "Move & Rename Picture Files")
        End Try
    End Sub

    Public Sub GoBack()
    End Sub
End Class
