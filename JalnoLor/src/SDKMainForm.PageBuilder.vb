' Builds and runs the form's page-builder features: it swaps brace placeholders in SQL text for
' the user ID and relative dates, and it opens a stored attachment in its default program. The
' print handler shrinks the zoom of MYfrmxml until the page fits, prints one record of oSCH per
' page or the chosen page range, then restores the zoom. cmdAddTable and LoadColumns both use
' cboTables.Tag, which LoadColumns fills with the table's first column name and cmdAddTable stores
' as the new table's primary key. The menu toggle shows or hides the designer toolbox.
Option Compare Text
Option Strict Off
Option Explicit On
Imports System.Drawing.Printing

Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Matching is case-insensitive through CompareMethod.Text. Each token includes its closing
    ''' brace, so "{Last Hour}" never matches inside "{Last 3 Hours}". Under Option Strict Off the
    ''' Date values become strings in the current culture's format and are inserted with no quoting.
    ''' </summary>
    Public Function ReplaceSQLParameters(ByVal sSQL As String) As String
        Dim iCheck As Integer
        ' InStr returns 0 when no "{" is present, so text without placeholders comes back
        ' unchanged and no dates are computed.
        iCheck = InStr(sSQL, "{", CompareMethod.Text)
        If iCheck = 0 Then Return sSQL
        sSQL = Replace(sSQL, "{UserID}", cGlobVal.UserID, , , CompareMethod.Text)
        sSQL = Replace(sSQL, "{Today}", Today, , , CompareMethod.Text)
        ' Looking again after the two most common tokens lets a string that used only {UserID} or
        ' {Today} return early.
        iCheck = InStr(sSQL, "{", CompareMethod.Text)
        If iCheck = 0 Then Return sSQL
        ' Every "Last ..." token counts back from Now, so the result keeps the current time of
        ' day. For example, {Last 3 Hours} gives the moment exactly three hours before the call.
        sSQL = Replace(sSQL, "{Last Minute}", DateAdd(DateInterval.Minute, -1, Now), , , CompareMethod.Text)
        sSQL = Replace(sSQL, "{Last Hour}", DateAdd(DateInterval.Hour, -1, Now), , , CompareMethod.Text)
        sSQL = Replace(sSQL, "{Last 3 Hours}", DateAdd(DateInterval.Hour, -3, Now), , , CompareMethod.Text)
        sSQL = Replace(sSQL, "{Last 6 Hours}", DateAdd(DateInterval.Hour, -6, Now), , , CompareMethod.Text)
        sSQL = Replace(sSQL, "{Last 8 Hours}", DateAdd(DateInterval.Hour, -8, Now), , , CompareMethod.Text)
        sSQL = Replace(sSQL, "{Last 12 Hours}", DateAdd(DateInterval.Hour, -12, Now), , , CompareMethod.Text)
        If iCheck = 0 Then Return sSQL
        ' {Yesterday} alone counts back from Today, so it gives midnight at the start of the
        ' previous day rather than a time of day.
        sSQL = Replace(sSQL, "{Yesterday}", DateAdd(DateInterval.Day, -1, Today), , , CompareMethod.Text)
        sSQL = Replace(sSQL, "{Last Week}", DateAdd(DateInterval.Day, -7, Now), , , CompareMethod.Text)
        sSQL = Replace(sSQL, "{Last 2 Weeks}", DateAdd(DateInterval.Day, -14, Now), , , CompareMethod.Text)
        sSQL = Replace(sSQL, "{Last 3 Weeks}", DateAdd(DateInterval.Day, -21, Now), , , CompareMethod.Text)
        sSQL = Replace(sSQL, "{Last Month}", DateAdd(DateInterval.Month, -1, Now), , , CompareMethod.Text)
        If iCheck = 0 Then Return sSQL
        sSQL = Replace(sSQL, "{Last 2 Months}", DateAdd(DateInterval.Month, -2, Now), , , CompareMethod.Text)
        sSQL = Replace(sSQL, "{Last 3 Months}", DateAdd(DateInterval.Month, -3, Now), , , CompareMethod.Text)
        sSQL = Replace(sSQL, "{Last 4 Months}", DateAdd(DateInterval.Month, -4, Now), , , CompareMethod.Text)
        sSQL = Replace(sSQL, "{Last 6 Months}", DateAdd(DateInterval.Month, -6, Now), , , CompareMethod.Text)
        sSQL = Replace(sSQL, "{Last 9 Months}", DateAdd(DateInterval.Month, -9, Now), , , CompareMethod.Text)
        If iCheck = 0 Then Return sSQL
        ' {Last Year} goes back 12 months by month steps, while {Last 2 Years} and {Last 3 Years}
        ' use year steps.
        sSQL = Replace(sSQL, "{Last Year}", DateAdd(DateInterval.Month, -12, Now), , , CompareMethod.Text)
        sSQL = Replace(sSQL, "{Last 18 Months}", DateAdd(DateInterval.Month, -18, Now), , , CompareMethod.Text)
        sSQL = Replace(sSQL, "{Last 2 Years}", DateAdd(DateInterval.Year, -2, Now), , , CompareMethod.Text)
        sSQL = Replace(sSQL, "{Last 3 Years}", DateAdd(DateInterval.Year, -3, Now), , , CompareMethod.Text)
        Return sSQL
    End Function

    ''' <summary>
    ''' Returns "0" when nothing is opened, either because another attachment is open or because
    ''' BlobID fails to convert. Otherwise it returns BlobID. bSavingAttachment allows one
    ''' attachment to be open at a time across calls.
    ''' </summary>
    Public Function OpenAttachmentForEditing(ByVal BlobID As String) As String
        OpenAttachmentForEditing = "0"
        Try
            ' On this early exit the flag is left True, because the attachment that set it is
            ' still open.
            If bSavingAttachment = True Then
                MsgBox(sCurrentAttachment & " is still open!  Only one attachment can be saved at a time!")
                Exit Function
            End If
            bSavingAttachment = True
            Dim BID As Single
            BID = BlobID
            OpenAttachmentForEditing = BlobID

            Dim sFile As String = DBLink.GetBlob(BID)
            ' Splitting on backslashes and reversing the array puts the last path segment first,
            ' so element 0 is the file name taken from the string GetBlob returns.
            Dim icheck As String() = Split(sFile, "\")
            Array.Reverse(icheck)
            sCurrentAttachment = icheck(0)
            ' The file is launched from the Attachments folder under the user's document path, not
            ' from the full path GetBlob returned; only the file name is kept.
            sFile = GetMyDocumentsJalnoLorPath() & "\Attachments"
            If IO.Directory.Exists(sFile) = False Then IO.Directory.CreateDirectory(sFile)
            sFile = sFile & "\" & sCurrentAttachment
            Dim objProcess As New Diagnostics.Process()
            ' A file name with no executable lets the shell open the file in whatever program is
            ' registered for its extension.
            objProcess.StartInfo.FileName = sFile
            objProcess.Start()
            Try
                ' Blocks the calling thread until the launched program exits, so the flag is only
                ' cleared once editing ends.
                objProcess.WaitForExit()
            Catch Ex As Exception
                bSavingAttachment = False
            End Try
            Try
                objProcess.Dispose()
                objProcess.Close()
            Catch ex As Exception

            End Try
            bSavingAttachment = False
        Catch ex As Exception
        End Try
        ' Reached on both success and any caught error, so a failed launch does not leave later
        ' attachments blocked.
        bSavingAttachment = False
    End Function

    ''' <summary>
    ''' Runs once per printed page. The form's zoom is forced to 1 for measuring and then restored
    ''' at the end, so the on-screen zoom is not changed by printing.
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument2.PrintPage
        Dim iCurrentZoom As Single
        ' iDenominator holds the zoom to restore at the end.
        iCurrentZoom = MYfrmxml.iDenominator
        Dim bAdjust As Boolean = False
        MYfrmxml.Zoom(1, False)
        Dim dZoom As Double
        dZoom = 1

        Dim rPageBounds As RectangleF
        ' Each pass lowers the zoom by 0.01 and measures again. The loop ends when the form's
        ' printable area contains the page's area, or when its width no longer exceeds the page
        ' dimension it is compared against.
        Do
            If MYfrmxml.Landscape = 1 Then
                e.PageSettings.Landscape = True
                rPageBounds = MYfrmxml.PrintableArea()
                If rPageBounds.Contains(e.PageSettings.PrintableArea) Then
                    Exit Do
                Else
                    ' In landscape the form's width is compared with the page's printable height,
                    ' since the page is turned.
                    If rPageBounds.Width > e.PageSettings.PrintableArea.Height Then
                        dZoom = dZoom - 0.01
                        MYfrmxml.Zoom(CSng(dZoom), False)
                        bAdjust = True
                        GoTo NEXTPRINTCHECK
                    Else
                        Exit Do
                    End If
                End If
            Else
                e.PageSettings.Landscape = False
                rPageBounds = MYfrmxml.PrintableArea()
                If rPageBounds.Contains(e.PageSettings.PrintableArea) Then
                    Exit Do
                Else
                    If rPageBounds.Width > e.PageSettings.PrintableArea.Width Then
                        dZoom = dZoom - 0.01
                        MYfrmxml.Zoom(CSng(dZoom), False)
                        bAdjust = True
                        GoTo NEXTPRINTCHECK
                    Else
                        Exit Do
                    End If
                End If
            End If
NEXTPRINTCHECK:
        Loop
        ' In batch mode the For loop always stops after one record, so each PrintPage call prints
        ' the record at iBatchRecord. With UBound 2 and iBatchRecord 0, three calls print records
        ' 0, 1 and 2; the last sets HasMorePages False and resets iBatchRecord to 0 for the next
        ' batch.
        If BatchPrinting = True Then
            For i = iBatchRecord To UBound(oSCH)
                ' Each record's fields are copied into the form under fixed field names before it
                ' is drawn, then ClearForm empties them for the next record.
                MYfrmxml.AddSchoolHouseData(oSCH(i).Address1, "ADDRESS1")
                MYfrmxml.AddSchoolHouseData(oSCH(i).State, "STATE")
                MYfrmxml.AddSchoolHouseData(oSCH(i).City, "CITY")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Zip, "ZIPCODE")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Household_Size, "HOUSEHOLD_SIZE")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Phone, "PHONE")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Adult_Full_Name_1, "ADULT_FULL_NAME_1")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Adult_Full_Name_2, "ADULT_FULL_NAME_2")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Adult_Full_Name_3, "ADULT_FULL_NAME_3")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Adult_Full_Name_4, "ADULT_FULL_NAME_4")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Adult_Full_Name_5, "ADULT_FULL_NAME_5")

                MYfrmxml.AddSchoolHouseData(oSCH(i).Benefit_Yes_1, "BENEFIT_YES_1")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Benefit_Yes_2, "BENEFIT_YES_2")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Benefit_Yes_3, "BENEFIT_YES_3")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Benefit_Yes_4, "BENEFIT_YES_4")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Benefit_Yes_5, "BENEFIT_YES_5")
                MYfrmxml.AddSchoolHouseData(oSCH(i).CaseNumber_1, "CASE_NUMBER_1")
                MYfrmxml.AddSchoolHouseData(oSCH(i).CaseNumber_2, "CASE_NUMBER_2")
                MYfrmxml.AddSchoolHouseData(oSCH(i).CaseNumber_3, "CASE_NUMBER_3")
                MYfrmxml.AddSchoolHouseData(oSCH(i).CaseNumber_4, "CASE_NUMBER_4")
                MYfrmxml.AddSchoolHouseData(oSCH(i).CaseNumber_5, "CASE_NUMBER_5")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Foster_Yes_1, "FOSTER_CHILD_1")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Foster_Yes_2, "FOSTER_CHILD_2")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Foster_Yes_3, "FOSTER_CHILD_3")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Foster_Yes_4, "FOSTER_CHILD_4")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Foster_Yes_5, "FOSTER_CHILD_5")
                MYfrmxml.AddSchoolHouseData(oSCH(i).School_1, "SCHOOL_NAME_1")
                MYfrmxml.AddSchoolHouseData(oSCH(i).School_2, "SCHOOL_NAME_2")
                MYfrmxml.AddSchoolHouseData(oSCH(i).School_3, "SCHOOL_NAME_3")
                MYfrmxml.AddSchoolHouseData(oSCH(i).School_4, "SCHOOL_NAME_4")
                MYfrmxml.AddSchoolHouseData(oSCH(i).School_5, "SCHOOL_NAME_5")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Stu_First_1, "STU_FIRST_1")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Stu_First_2, "STU_FIRST_2")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Stu_First_3, "STU_FIRST_3")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Stu_First_4, "STU_FIRST_4")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Stu_First_5, "STU_FIRST_5")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Stu_ID_1, "STUDENT_ID_1")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Stu_ID_2, "STUDENT_ID_2")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Stu_ID_3, "STUDENT_ID_3")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Stu_ID_4, "STUDENT_ID_4")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Stu_ID_5, "STUDENT_ID_5")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Stu_Last_1, "STU_LAST_1")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Stu_Last_2, "STU_LAST_2")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Stu_Last_3, "STU_LAST_3")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Stu_Last_4, "STU_LAST_4")
                MYfrmxml.AddSchoolHouseData(oSCH(i).Stu_Last_5, "STU_LAST_5")
                MYfrmxml.PrintFromStructure(e, False, True, True, True, False, False, False, False, False, False, False, False, False)
                MYfrmxml.ClearForm(False)
                If i = UBound(oSCH) Then e.HasMorePages = False Else e.HasMorePages = True
                iBatchRecord = If(e.HasMorePages, i + 1, 0)
                Exit For
            Next
        Else
            ' This False is the default for single-form printing and stays so unless
            ' PrintFromStructure, which receives e, changes it or the page-range branch below sets
            ' it.
            e.HasMorePages = False
            If e.PageSettings.PrinterSettings.PrintRange = Printing.PrintRange.SomePages Then
                ' Pages are drawn only while the form's current page number is at or below ToPage.
                ' If the last requested page is still printing its bottom half, one more call is
                ' asked for so that half reaches paper.
                If e.PageSettings.PrinterSettings.ToPage >= MYfrmxml.PageNumber Then
                    MYfrmxml.PrintFromStructure(e, False, True, True, True, False, False, False, False, False, False, False, False, False)
                    If e.PageSettings.PrinterSettings.ToPage = MYfrmxml.PageNumber Then
                        If MYfrmxml.PrintingBottomHalf = True Then
                            e.HasMorePages = True
                        Else
                            e.HasMorePages = False
                        End If
                    End If
                Else
                    e.HasMorePages = False
                End If
            Else

                MYfrmxml.PrintFromStructure(e, False, True, True, True, False, False, False, False, False, False, False, False, False)
            End If
        End If
        ' Restores the zoom saved at the start. When it was already 1 the form is left at the
        ' measured print zoom.
        If iCurrentZoom <> 1 Then MYfrmxml.Zoom(iCurrentZoom, True)

    End Sub

    Private Sub Panel2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel2.Click
        Panel2.Visible = False
    End Sub

    ''' <summary>
    ''' Adds the selected table as a new top-level node colored with the first of the 16 colors in
    ''' cColor that no top-level node uses yet. The color's index becomes TableIndex. If all 16 are
    ''' taken, ii ends at 16 and acolor keeps its default empty value.
    ''' </summary>
    Private Sub cmdAddTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddTable.Click
        Dim tn As New TreeNode
        Dim tn1 As New TreeNode
        Dim Linked(15) As Boolean
        Dim acolor As Color
        Dim ii As Integer
        For i = 0 To TreeView1.GetNodeCount(False) - 1
            For ii = 0 To 15
                ' Exit For leaves only the inner loop, so every top-level node is still checked.
                If TreeView1.Nodes(i).ForeColor = cColor(ii) Then Linked(ii) = True : Exit For
            Next
        Next
        For ii = 0 To 15
            If Linked(ii) = False Then
                acolor = cColor(ii)
                Exit For
            End If
        Next
        Dim SCHS As New cTable
        SCHS.Name = Me.cboTables.Text
        ' cboTables.Tag is the first column name, which LoadColumns stores and checks against the
        ' table name plus "ID".
        SCHS.PKName = CStr(cboTables.Tag)
        SCHS.bFromDB = False
        SCHS.bAlwaysFromDB = False
        SCHS.TableIndex = ii
        ' Every new table is linked many-to-one to Binder through BinderID. The child node below
        ' shows that link, and its Tag holds the link field.
        SCHS.Linkfield = "BinderID"
        SCHS.LinkTable = "Binder"
        SCHS.LinkTableIndex = 0
        SCHS.LinkFK = "BinderID"
        tn.NodeFont = New Font("Arial", 9, FontStyle.Bold)
        tn.Tag = SCHS
        tn.Text = Me.cboTables.Text
        tn.ForeColor = acolor
        TreeView1.Nodes.Add(tn)
        TreeView1.SelectedNode = tn
        'Add BinderID link back to Binder!!
        Dim tn3 As New TreeNode
        tn3.Tag = "BinderID"
        tn3.NodeFont = New Font("Arial", 8, FontStyle.Bold)
        tn3.Text = "Many to One Link to Binder.BinderID(0)"
        tn.Nodes.Add(tn3)
        tn.Expand()
        TreeView1.Focus()
    End Sub

    ''' <summary>
    ''' Design mode on (Tools > Form Designer Tool Box checked) opens the designer's toolbox beside
    ''' the open form; off, or with no form open, closes it.
    ''' </summary>
    Public Sub SetUppageBuilder()
        ' The toolbox needs a form to attach to, so with no form loaded it is closed even while
        ' the menu item is checked.
        If mnuPageBuilder2.Checked AndAlso MYfrmxml IsNot Nothing Then
            Toolbox6.ShowToolbox(MYfrmxml)
        Else
            Toolbox6.CloseToolbox()
        End If
    End Sub

    Private Sub mnuPageBuilder2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPageBuilder2.Click
        ' The check mark is the only stored state for design mode; SetUppageBuilder reads it
        ' straight after the toggle.
        mnuPageBuilder2.Checked = Not (mnuPageBuilder2.Checked)
        SetUppageBuilder()
    End Sub

    Private Sub cboTables_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTables.SelectedIndexChanged
        Me.LoadColumns()
    End Sub

    ''' <summary>
    ''' Lists the selected table's editable columns in tvColumns as checked blue nodes, each with
    ''' its type name as Tag. It returns with an empty list when no table is selected or the primary
    ''' key check fails.
    ''' </summary>
    Public Sub LoadColumns()
        Dim sql As String
        Dim dt As New DataTable
        Me.tvColumns.Nodes.Clear()
        If (Len(cboTables.Text) = 0) Or ((cboTables.SelectedIndex < 0)) Then Exit Sub
        ' A single-row query is enough to read the column schema. Doubling "]" keeps a table name
        ' containing a bracket inside the quoted identifier.
        sql = "Select top 1 * from [" & Replace(cboTables.Text, "]", "]]") & "]"
        dt = DBLink.GetDataTable(sql)
        Me.tvColumns.Nodes.Clear()
        Me.cboTables.Tag = dt.Columns(0).ColumnName.ToString
        ' The first column must be named after the table plus "ID", for example "FolderID" for
        ' Folder. Option Compare Text makes this check case-insensitive. The Tag is already set
        ' even when the check fails.
        If CStr(cboTables.Tag) <> cboTables.Text + "ID" Then
            MsgBox("Could not find Primary Key for this table!  Please fix before this table can be used!")
            Exit Sub
        End If
        For i = 0 To dt.Columns.Count - 1
            Select Case dt.Columns(i).ColumnName
                ' Empty Case branches skip audit columns, the primary key and BinderID for every
                ' table.
                Case "Active"
                Case "CreationUserID"
                Case "CreationDateTime"
                Case CStr(cboTables.Tag)
                Case "BinderID"
                Case Else
                    ' Binder and Folder also hide their own system columns. GoTo jumps to the
                    ' label before Next, which skips adding the node; VB labels ignore case, so
                    ' Nextit and nextit are the same label.
                    Select Case cboTables.Text
                        Case "Binder"
                            Select Case dt.Columns(i).ColumnName
                                Case "BinderID", "Active", "CreationUserID", "CurrentStatus", "CreationDateTime", "BinderTypeID", "NextPageNumber", "Fullname", "PageID", "PageTypeID"
                                    GoTo Nextit
                            End Select
                        Case "Folder"
                            Select Case dt.Columns(i).ColumnName
                                Case "FolderID", "Active", "CreationUserID", "TypeText", "CreationDateTime", "FolderTypeID", "CompletedDate", "PageID", "FPageTypeID", "BPageTypeID", "Client", "PCS_File"
                                    GoTo nextit
                            End Select
                    End Select
                    Dim ssql As String
                    Dim tn As New TreeNode
                    ssql = dt.Columns(i).DataType.FullName
                    ' Removing the namespace leaves short type names, so "System.Int32" becomes
                    ' "Int32".
                    ssql = Replace(ssql, "System.", "")
                    tn.Text = dt.Columns(i).ColumnName
                    tn.Checked = True
                    tn.Tag = ssql
                    tn.ForeColor = Color.Blue
                    tvColumns.Nodes.Add(tn)
                    tn = Nothing
            End Select
nextit:
        Next
    End Sub
End Class
