Option Compare Text

Friend Class frmApprove
    Public DBConnectionString As String
    Public SupervisorSelect As String
    Private sCheckedInitials As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Sub AddColumn(ByVal sColumn As String, ByVal iWidth As Integer)
        Me.ListView1.Columns.Add(sColumn, iWidth, HorizontalAlignment.Left)
    End Sub
    Public Sub AddRow(ByVal sRow As String)
        ' The row string is split on "|@|". Piece 0 becomes the item text, and pieces 1 through
        ' UBound-1 become subitems. The last piece is dropped because Button2_Click ends every row
        ' with the delimiter. For example, "5|@|Ann|@|" splits into "5", "Ann" and "", so only
        ' "Ann" is added as a subitem.
        Dim irows() As String = Split(sRow, "|@|")
        Dim lvItm As System.Windows.Forms.ListViewItem
        Dim i As Integer

        lvItm = New System.Windows.Forms.ListViewItem(irows(0))
        For i = 1 To UBound(irows) - 1
            lvItm.SubItems.Add(irows(i))
        Next
        ListView1.Items.Add(lvItm)

    End Sub
    ''' <summary>
    ''' Loads the full record for the selected ID and hands each non-empty column value to frmxml
    ''' under its column name, then refreshes that form.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Dim dt As DataTable
        Dim i As Integer
        Dim sVal, sId, sTitle As String

        Try
            If Me.ListView1.SelectedItems.Count = 0 Then Exit Sub

            frmxml.ClearTheForm(True, False)
            frmxml.ConnectToDatabase(frmxml.Approval.ConnectionString)

            ' Subitem 0 holds the ID because Button2_Click puts the query's first column there. It
            ' is inserted into the WHERE clause without quotes.
            sId = Me.ListView1.SelectedItems(0).SubItems(0).Text
            dt = frmxml.GetDataTable("Select * from " & frmxml.Approval.TableName & " where " & frmxml.Approval.TablePK & " = " & sId)

            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Columns.Count - 1
                    ' Appending "" turns a DBNull into an empty string, so null columns fail the
                    ' length test below and are skipped.
                    sVal = dt.Rows(0).Item(i) & ""
                    If Len(sVal) > 0 Then
                        sTitle = dt.Columns(i).ColumnName
                        frmxml.AddDataByAliasName(sVal, sTitle)
                    End If
                Next
            Else
                MsgBox("Row with ID = " & sId & " not found", vbInformation, "Data missing error")
            End If
            frmxml.RefreshForm()
        Catch ex As Exception
            MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
        End Try
        ' This runs after the Try/Catch, so the connection is closed whether the load succeeded or
        ' failed.
        frmxml.DisconnectFromDatabase()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The connection opens before the Try, and the Finally closes it on every exit, including
        ' the early Exit Sub after a failed login.
        frmxml.ConnectToDatabase(frmxml.Approval.ConnectionString)
        Try
        Dim sSelect As String, dt As DataTable
        Dim i, j As Integer, sItem As String

        ' Typed text replaces the @Password and @Initials placeholders, with single quotes
        ' doubled.
        sSelect = Replace(frmxml.Approval.SelectSupervisor, "@Password", Replace(txtPassword.Text, "'", "''"))
        sSelect = Replace(sSelect, "@Initials", Replace(txtInitials.Text, "'", "''"))

        dt = frmxml.GetDataTable(sSelect)
        If dt.Rows.Count = 0 Then
            MsgBox("Your Initials or Password was entered incorrectly!  Please try again.", vbInformation, "Invalid Login")
            Exit Sub
        End If
        ' Initials are stored only after a supervisor row matches, and Button1_Click uses them as
        ' the approver.
        sCheckedInitials = txtInitials.Text
        ' The dates are substituted using their default string form.
        sSelect = Replace(frmxml.Approval.SelectString, "@StartDate", DateTimePicker1.Value)
        sSelect = Replace(sSelect, "@EndDate", DateTimePicker2.Value)

        Me.ListView1.Columns.Clear()
        dt = frmxml.GetDataTable(sSelect)
        AddColumn(dt.Columns(0).ColumnName, 20)
        For i = 1 To dt.Columns.Count - 1 'We are assuming that the first column is ID
            ' Width follows MaxLength. For example, 30 gives 100, and -1 (the DataColumn default
            ' for no limit) falls through to 200.
            Select Case dt.Columns(i).MaxLength
                Case 1 To 10 : AddColumn(dt.Columns(i).ColumnName, 50)
                Case 11 To 50 : AddColumn(dt.Columns(i).ColumnName, 100)
                Case 51 To 100 : AddColumn(dt.Columns(i).ColumnName, 150)
                Case Else : AddColumn(dt.Columns(i).ColumnName, 200)
            End Select
        Next
        Me.ListView1.Items.Clear()
        For i = 0 To dt.Rows.Count - 1

            sItem = ""
            For j = 0 To dt.Columns.Count - 1
                ' Every value, including the last one, is followed by "|@|", which matches the
                ' trailing piece that AddRow skips.
                sItem = sItem & (dt.Rows(i).Item(j) & "|@|")
            Next
            AddRow(sItem)
        Next
        Finally
            frmxml.DisconnectFromDatabase()
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim sIDs As String, iCheckCount As Integer
        Dim i, iApproved As Integer
        Dim sUpdate As String
        Dim sErr() As String


        ' Builds a comma-separated ID list such as "3, 7, 9" and counts the checked rows.
        For i = 0 To Me.ListView1.CheckedItems.Count - 1
            If Len(sIDs) > 0 Then sIDs = sIDs & ", "
            sIDs = sIDs & Me.ListView1.CheckedItems(i).SubItems(0).Text
            iCheckCount = iCheckCount + 1
        Next
        frmxml.ConnectToDatabase(frmxml.Approval.ConnectionString)
        sUpdate = frmxml.Approval.UpdateString

        ' Appending "" keeps the replacement valid when no one has logged in yet.
        sUpdate = Replace(sUpdate, "@Initials", Replace(sCheckedInitials & "", "'", "''"))
        sUpdate = Replace(sUpdate, "@Now", Now)
        sUpdate = Replace(sUpdate, "@IDs", sIDs)


        Try
            iApproved = frmxml.UpdateData(sUpdate)
        Finally
            frmxml.DisconnectFromDatabase()
        End Try
        ' Success means rows affected equals rows checked. Any mismatch leaves every item on the
        ' list.
        If iApproved = iCheckCount Then
            MsgBox(iApproved & " Records Approved", vbInformation, "Success")
            Try
                ' Index 0 is removed each time because the checked collection shrinks with each
                ' removal, while the loop count was fixed when the loop started.
                For i = 0 To Me.ListView1.CheckedItems.Count - 1
                    Me.ListView1.CheckedItems(0).Remove()
                Next
            Catch
            End Try
        Else
            ReDim sErr(4)
            sErr(0) = "Error: "
            sErr(1) = iCheckCount
            sErr(2) = " records were set for approval but, "
            sErr(3) = iApproved
            sErr(4) = " records were approved!"
            MsgBox(sErr(0) & sErr(1) & sErr(2) & sErr(3) & sErr(4), vbInformation, "Failure")
        End If
    End Sub

    Private Sub frmApprove_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The default range runs from seven days ago to tomorrow, so entries made today fall
        ' inside it.
        Me.DateTimePicker1.Value = DateAdd(DateInterval.Day, -7, Today())
        Me.DateTimePicker2.Value = DateAdd(DateInterval.Day, 1, Today())
    End Sub
End Class
