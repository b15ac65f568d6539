Option Compare Text

''' <summary>
''' Holds one table's rows in memory as columns of cField data, with a primary key and a dirty flag
''' for each row index, and writes rows to the database through DBPool by building SQL text. Row
''' indexes run from 0 to m_MaxRows inclusive.
''' </summary>
Friend Class cTable

    Private m_Name As String
    Private m_TableIndex As Integer
    ''' <summary>
    ''' One cField per column, appended by AddField or by SetData. Each field stores its own values
    ''' by row index, so every column shares the row numbering used by m_PKID and m_Dirty.
    ''' </summary>
    Public m_Fields() As JalnoLor.cField
    ''' <summary>
    ''' Primary key for each row, kept as a string. A value below 1 makes SaveTable insert the row
    ''' rather than update it. The array is sized by the MaxRows setter to m_MaxRows + 1 elements.
    ''' </summary>
    Private m_PKID() As String
    ''' <summary>
    ''' Per-row change flag. UpdateSQL and InsertSQL return at once for a clean row unless bForce is
    ''' set. They clear the flag only after the database call succeeds, so a failed row stays dirty
    ''' for the next save.
    ''' </summary>
    Private m_Dirty() As Boolean
    ''' <summary>
    ''' Key column name, used in every WHERE clause and as the first column of each INSERT.
    ''' </summary>
    Public PKName As String
    Public bFromDB As Boolean
    Public bAlwaysFromDB As Boolean
    Public PageOffset As Integer
    ''' <summary>
    ''' Assigning this field directly skips the array resizing done by the MaxRows property. The
    ''' Dirty setter re-checks the array size for that reason.
    ''' </summary>
    Public m_MaxRows As Integer

    ''' <summary>
    ''' Highest valid row index, not a row count: MaxRows = 4 gives arrays of 5 elements.
    ''' </summary>
    Public Property MaxRows() As Integer
        Get
            Return m_MaxRows
        End Get
        Set(ByVal Value As Integer)
            ' Arrays only grow, or are created when missing. Lowering the value keeps the larger
            ' arrays but narrows the range that PKID and Dirty accept. For example, setting 5 and
            ' then 3 leaves 6 elements but treats indexes 4 and 5 as out of range.
            If Value > m_MaxRows Or m_PKID Is Nothing Then
                If m_PKID Is Nothing Then
                    ' No Preserve on first allocation because there is nothing to keep.
                    ReDim m_PKID(Value)
                    ReDim m_Dirty(Value)
                Else
                    ReDim Preserve m_PKID(Value)
                    ReDim Preserve m_Dirty(Value)
                End If
            End If
            m_MaxRows = Value
        End Set
    End Property

    ''' <summary>
    ''' Writes row iRow as a change to an existing key. It reads the active record for that key. If
    ''' the current user created that record within the last hour, the record is updated in place.
    ''' Otherwise a new version with the same key is inserted from the edited fields plus the old
    ''' record's other values, and the older versions are stepped down. When no record exists at
    ''' all, the work passes to InsertSQL, which gives the row a new key.
    ''' </summary>
    Public Function UpdateSQL(ByVal DBLink As JalnoLor.DBPool, ByVal iRow As Integer, Optional ByVal bForce As Boolean = False) As String
        Dim i As Integer
        Dim tmpCurrentDB As JalnoLor.DBPool
        Dim bIsNumeric As Boolean
        Dim tmpStr As String
        Dim SelSQL As String
        Dim RecID As Integer
        Dim UpdSQL As String
        Dim DataType As String
        Dim rs As DataTable
        Dim TableDate As Date
        Dim CurrentDate As Date
        Dim tmpData As String
        Dim MaxLength As Integer
        Dim AddFieldSQL As String
        Dim tmpMaxLen As Integer
        Dim StrSQL As String
        Dim StrValues As String
        Dim CreationDate As Date
        Dim bEditOwner As Boolean

        ' bForce writes the row even when it is not marked dirty.
        If bForce = False Then
            If m_Dirty Is Nothing = True Then Exit Function
            If m_Dirty(iRow) = False Then Exit Function
        End If

        Try
            SelSQL = "Select * from " & m_Name & " where Active = 1 and " & PKName & " =  " & m_PKID(iRow)
            ' Start of the one-hour window in which the record's creator may edit it in place.
            CurrentDate = DateAdd(DateInterval.Hour, -1, Now)
            rs = DBLink.GetDataTable(SelSQL)
            UpdSQL = "Update " & m_Name & " Set "

            If rs.Rows.Count > 0 Then
                'Active record - update it

                tmpStr = rs.Rows(0).Item("CreationUserID")
                TableDate = CDate(rs.Rows(0).Item("CreationDateTime"))
                ' With Option Compare Text the user ID comparison ignores letter case. Example:
                ' created at 10:30 and saved at 11:15 gives CurrentDate 10:15 < 10:30, so the row
                ' is updated in place. Saved at 11:45, it is versioned instead.
                If tmpStr = cGlobVal.UserID And CurrentDate < TableDate Then
                    bEditOwner = True
                Else
                    bEditOwner = False
                End If
            Else
                'Look for inactive record
                SelSQL = "Select * from " & m_Name & " where Active = 0 and " & PKName & " =  " & m_PKID(iRow)
                rs = DBLink.GetDataTable(SelSQL)
                If rs.Rows.Count > 0 Then
                    'Inactive record - Treat as if it is an insert

                Else
                    'No records found; treat as insert

                    UpdSQL = InsertSQL(DBLink, iRow, bForce)
                    ' InsertSQL calls NextPK, so the row ends up with a new key stored in m_PKID.
                    Exit Function
                End If

            End If

            If bEditOwner = True Then
                'Active Record
                'Field by field, check if DataType Matches; if not alter table, then update or insert


                For i = 0 To UBound(m_Fields)
                    tmpData = m_Fields(i).Data(iRow)
                    If Len(tmpData) > 0 Then

                        ' Link columns are skipped here and appended once after the loop from
                        ' frmxml.aTable.
                        If m_Fields(i).ColName = Linkfield Or _
                        m_Fields(i).ColName = Linkfield2 Then Continue For

                        'Attempt to access datatype of field

                        Try

                            ' Looking up a column the table lacks throws, which sends control to
                            ' the Catch that adds the column.
                            DataType = rs.Columns(m_Fields(i).ColName).DataType.FullName
                            MaxLength = rs.Columns(m_Fields(i).ColName).MaxLength
                        Catch
                            'Field does not exist in table - add it, and do NOT assume it's an integer or decimal
                            If Len(tmpData) < 50 Then
                                ' New or widened text columns get 50 characters, or twice the data
                                ' length when that is longer. For example, 30 characters gives
                                ' Varchar(50) and 80 characters gives Varchar(160).
                                tmpMaxLen = 50
                            Else
                                tmpMaxLen = Len(tmpData) * 2
                            End If
                            AddFieldSQL = "ALTER TABLE " & m_Name & " ADD " & m_Fields(i).ColName & " Varchar(" & tmpMaxLen & ") NULL"
                            DBLink.InsertData(AddFieldSQL)
                            DataType = "System.String"
                        End Try

                        'if this is a string field, make sure value is padded with quotes
                        Select Case DataType

                            ' For numeric columns bIsNumeric is False, which here means the value
                            ' is written through SqlValue. Non-numeric text widens the column to
                            ' Varchar, and SqlValue then quotes it.
                            Case "System.Decimal", "System.Double", "System.Single", "System.Int16", "System.Int64", "System.Int32"
                                'Numeric Field
                                bIsNumeric = False
                                If Not IsNumeric(tmpData) Then
                                    'Numeric, but invalid data
                                    If Len(tmpData) < 50 Then
                                        tmpMaxLen = 50
                                    Else
                                        tmpMaxLen = Len(tmpData) * 2
                                    End If
                                    StrSQL = "ALTER TABLE " & m_Name & " Alter Column " & m_Fields(i).ColName & " Varchar(" & tmpMaxLen & ") NULL"
                                    DBLink.InsertData(StrSQL)
                                End If

                            Case "System.Byte", "System.Byte[]"
                                bIsNumeric = False


                            ' Dates take the quoted path (bIsNumeric True). An unparseable date
                            ' turns the column into Varchar before the value is written.
                            Case "System.DateTime"
                                'DateTime Field
                                bIsNumeric = True

                                If Not IsDate(tmpData) Then
                                    'Not Numeric and Invalid Date; change DataType

                                    If Len(tmpData) < 50 Then
                                        tmpMaxLen = 50
                                    Else
                                        tmpMaxLen = Len(tmpData) * 2
                                    End If
                                    StrSQL = "ALTER TABLE " & m_Name & " Alter Column " & m_Fields(i).ColName & " Varchar(" & tmpMaxLen & ") NULL"
                                    DBLink.InsertData(StrSQL)
                                End If

                            ' Normalises to 0 or 1. Because of Option Compare Text, any casing of
                            ' "true" becomes "1"; every other value, including "False", becomes
                            ' "0".
                            Case "System.Boolean"
                                'NonNumeric Field
                                bIsNumeric = False
                                If tmpData = "True" Or tmpData = "TRUE" Then tmpData = "1"
                                If tmpData = "0" Or tmpData = "1" Then
                                Else
                                    tmpData = "0"
                                End If

                            Case "System.String"
                                'String Field
                                bIsNumeric = True
                                ' The column is widened only when the new text is longer than the
                                ' column's reported MaxLength.
                                If Len(tmpData) > MaxLength Then
                                    If Len(tmpData) < 50 Then
                                        tmpMaxLen = 50
                                    Else
                                        tmpMaxLen = Len(tmpData) * 2
                                    End If
                                    StrSQL = "ALTER TABLE " & m_Name & " Alter Column " & m_Fields(i).ColName & " Varchar(" & tmpMaxLen & ") NULL"
                                    DBLink.InsertData(StrSQL)
                                End If


                        End Select

                        ' In this method bIsNumeric = True marks values that are written inside
                        ' single quotes.
                        If bIsNumeric = True Then
                            ' Single quotes are doubled so the text stays inside its SQL literal.
                            tmpData = Replace(tmpData, "'", "''")
                            ' A field holding only Chr(222) is written as an empty string for text
                            ' columns and as Null for other quoted types. In the unquoted path
                            ' below it becomes 0.
                            If tmpData = Chr(222) Then

                                If DataType = "System.String" Then
                                    UpdSQL = UpdSQL & m_Fields(i).ColName & " = '', "
                                Else
                                    UpdSQL = UpdSQL & m_Fields(i).ColName & " = Null, "
                                End If
                            Else
                                UpdSQL = UpdSQL & m_Fields(i).ColName & " = '" & tmpData & "', "
                            End If

                        Else
                            If tmpData = Chr(222) Then tmpData = "0"

                            UpdSQL = UpdSQL & m_Fields(i).ColName & " = " & SqlValue(tmpData) & ", "
                        End If
                    End If
                Next i
                ' Linkfield takes the value at index 0 of the linked table entry, the same for
                ' every row. Linkfield2 below takes the entry for this row, iRow.
                If Len(Linkfield) > 0 Then UpdSQL = UpdSQL & Linkfield & " = " & frmxml.aTable(LinkTableIndex)(0) & ", "
                If Len(Linkfield2) > 0 Then UpdSQL = UpdSQL & Linkfield2 & " = " & frmxml.aTable(LinkTableIndex2)(iRow) & ", "
                ' Removes the separator left after the last assignment.
                If Right(UpdSQL, 2) = ", " Then UpdSQL = Left(UpdSQL, Len(UpdSQL) - 2)
                UpdSQL = UpdSQL & " Where " & PKName & " = " & m_PKID(iRow).ToString & " and Active  = 1"
                ' A zero result from UpdateData leaves the row dirty.
                If DBLink.UpdateData(UpdSQL, False) = 0 Then Exit Function
            Else
                'InActive Record - perform insert
                StrSQL = "Insert Into " & m_Name & " ("
                ' In this branch UpdSQL holds the INSERT column list. It starts with the key, so
                ' every later column is preceded by ", ", which the duplicate check further down
                ' relies on.
                UpdSQL = PKName & ", Active, CreationUserID, CreationDateTime, "
                ' The existing key is reused and the new version starts at Active = 2. The
                ' decrement after a successful insert brings it to 1.
                StrValues = " Values (" & m_PKID(iRow) & ", 2, " & cGlobVal.UserID & ", Getdate(), "

                For i = 0 To UBound(m_Fields)
                    tmpData = m_Fields(i).Data(iRow)
                    If Len(tmpData) > 0 Then
                        If m_Fields(i).ColName = Linkfield Or _
                        m_Fields(i).ColName = Linkfield2 Then Continue For

                        Try
                            DataType = rs.Columns(m_Fields(i).ColName).DataType.FullName
                        Catch

                            ' A missing column is added as Varchar(50) whatever the data length.
                            AddFieldSQL = "ALTER TABLE " & m_Name & " ADD " & m_Fields(i).ColName & " Varchar(50) NULL"
                            DBLink.InsertData(AddFieldSQL)
                            DataType = "System.String"

                        End Try

                        Select Case DataType

                            Case "System.Int32"
                                bIsNumeric = False
                                If Not IsNumeric(tmpData) Then
                                End If
                                'Invalid or out of range; treat as text
                                If Not IsNumeric(tmpData) OrElse CDbl(tmpData) > Integer.MaxValue Or CDbl(tmpData) < -2147483647 Then
                                    AddFieldSQL = "ALTER TABLE " & m_Name & " Alter Column " & m_Fields(i).ColName & " Varchar(" & IIf(Len(tmpData) < 50, 50, Len(tmpData) * 2) & ") NULL"
                                    DBLink.InsertData(AddFieldSQL)
                                End If

                            Case "System.Int64"
                                bIsNumeric = False
                                If Not IsNumeric(tmpData) Then
                                End If
                                'Treat as a Decimal
                                If Len(tmpData) > 18 Then
                                End If

                            Case "System.Int16"
                                bIsNumeric = False
                                If Not IsNumeric(tmpData) Then
                                End If
                                'Invalid or out of range; treat as text
                                If Not IsNumeric(tmpData) OrElse CDbl(tmpData) > 32767 Or CDbl(tmpData) < -32767 Then
                                    AddFieldSQL = "ALTER TABLE " & m_Name & " Alter Column " & m_Fields(i).ColName & " Varchar(" & IIf(Len(tmpData) < 50, 50, Len(tmpData) * 2) & ") NULL"
                                    DBLink.InsertData(AddFieldSQL)
                                End If

                            Case "System.Decimal"
                                bIsNumeric = False
                                If Not IsNumeric(tmpData) Then
                                End If

                            Case "System.Double"
                                bIsNumeric = False
                                If Not IsNumeric(tmpData) Then
                                End If

                            Case "System.Single"
                                bIsNumeric = False
                                If Not IsNumeric(tmpData) Then
                                End If
                            Case "System.Byte", "System.Byte[]"
                                bIsNumeric = False


                            Case "System.DateTime"
                                bIsNumeric = True
                                If Not IsDate(tmpData) Then
                                End If

                            Case "System.Boolean"
                                bIsNumeric = False
                                If tmpData = "0" Or tmpData = "1" Then
                                Else
                                    tmpData = "0"
                                End If

                            Case "System.String"
                                bIsNumeric = True

                        End Select
                        ' In this branch the Chr(222) marker becomes an empty quoted string for
                        ' every quoted type, including dates.
                        If bIsNumeric = True Then
                            If tmpData = Chr(222) Then
                                tmpData = ""
                            End If
                            UpdSQL = UpdSQL & m_Fields(i).ColName & ", "
                            tmpData = Replace(tmpData, "'", "''")
                            StrValues = StrValues & "'" & tmpData & "', "
                        Else
                            If tmpData = Chr(222) Then
                                tmpData = "0"
                            End If
                            ' Boolean text is turned into the 1/0 form the database column
                            ' expects.
                            If tmpData = "True" Then tmpData = "1"
                            If tmpData = "False" Then tmpData = "0"
                            UpdSQL = UpdSQL & m_Fields(i).ColName & ", "
                            StrValues = StrValues & SqlValue(tmpData) & ", "
                        End If

                    End If
                Next i

                If Len(Linkfield) > 0 Then
                    UpdSQL = UpdSQL & Linkfield & ", "
                    StrValues = StrValues & frmxml.aTable(LinkTableIndex)(0) & ", "
                End If
                If Len(Linkfield2) > 0 Then
                    UpdSQL = UpdSQL & Linkfield2 & ", "
                    StrValues = StrValues & frmxml.aTable(LinkTableIndex2)(iRow) & ", "
                End If
                ' Copies each non-null column of the old record (row 0 of rs) that the new version
                ' does not already name. This way values the user did not edit carry over into the
                ' new version.
                For i = 0 To rs.Columns.Count - 1
                    Select Case UCase(rs.Columns(i).ColumnName)

                        ' The key and the audit columns are already in the column list with fresh
                        ' values.
                        Case UCase(PKName)

                        Case "ACTIVE", "CREATIONUSERID", "CREATIONDATETIME"

                        Case Else
                            If rs.Rows(0).IsNull(i) Then Continue For
                            ' Searching for ", Name," relies on the leading key column, so every
                            ' column already added is preceded by a comma and space.
                            If InStr(UpdSQL, ", " & rs.Columns(i).ColumnName & ",") = 0 Then
                                ' Text and date values are quoted with doubled quotes. Other types
                                ' are written raw, with Booleans mapped to 1/0, and empty values
                                ' are skipped.
                                If rs.Columns(i).DataType.Equals(System.Type.GetType("System.String")) Or _
                                rs.Columns(i).DataType.Equals(System.Type.GetType("System.DateTime")) Then

                                    UpdSQL = UpdSQL & rs.Columns(i).ColumnName & ", "
                                    tmpData = rs.Rows(0).Item(i)
                                    tmpData = Replace(tmpData, "'", "''")
                                    StrValues = StrValues & "'" & tmpData & "', "
                                Else
                                    tmpData = rs.Rows(0).Item(i) & ""
                                    If Len(tmpData) > 0 Then
                                        If StrComp(rs.Columns(i).DataType.FullName, "System.Boolean", CompareMethod.Text) = 0 Then
                                            If tmpData = "True" Then tmpData = "1"
                                            If tmpData = "False" Then tmpData = "0"
                                        End If
                                        UpdSQL = UpdSQL & rs.Columns(i).ColumnName & ", "
                                        StrValues = StrValues & tmpData & ", "
                                    End If
                                End If
                            End If

                    End Select
                Next i

                ' Closes both the column list and the value list with ")".
                If Right(UpdSQL, 2) = ", " Then UpdSQL = Left(UpdSQL, Len(UpdSQL) - 2) & ")"
                If Right(StrValues, 2) = ", " Then StrValues = Left(StrValues, Len(StrValues) - 2) & ")"
                UpdSQL = StrSQL & UpdSQL & StrValues
                ' Only a positive result from InsertData counts as success. Otherwise the method
                ' exits and the row stays dirty.
                RecID = DBLink.InsertData(UpdSQL)
                If RecID > 0 Then
                    'Once a row is inserted, deactivate the inactive record
                    UpdSQL = "Update " & m_Name & " Set Active = Active - 1 where " & PKName.ToString & " =  " & m_PKID(iRow).ToString
                    DBLink.UpdateData(UpdSQL, False)

                Else
                    Exit Function
                End If
            End If

        Catch
            ' Any exception abandons this row without clearing its dirty flag.
            Exit Function
        End Try
        Try
            m_Dirty(iRow) = False
        Catch
        End Try

    End Function

    ''' <summary>
    ''' Loads data from the database into the row fields and returns True only for a table that has
    ''' no Linkfield and is not the first table. The first table (TableIndex 0) takes its key from
    ''' frmxml.PKID. A table with Linkfield loads every active row that shares the parent key into
    ''' rows 0 onward. Any other table loads row iRow by its own key.
    ''' </summary>
    Public Function SelectSQL(ByVal DBLink As JalnoLor.DBPool, ByVal iRow As Integer) As Boolean
        Dim i As Integer
        Dim FKID As String
        Dim SelSQL As String
        Dim rs As DataTable
        Dim bInsert As Boolean
        Dim j As Integer

        Try
            If TableIndex = 0 Then

                ' Going through the PKID property grows the arrays when iRow is past m_MaxRows.
                Me.PKID(iRow) = frmxml.PKID


                SelSQL = "Select * from " & m_Name & " where Active = 1 and " & PKName & " = " & m_PKID(iRow)
                bInsert = False

            Else
                If Len(Linkfield) > 0 Then
                    'Share the same foreign key as the previous table
                    FKID = frmxml.aTable(LinkTableIndex)(0)
                    bInsert = False
                    ' With a parent key of 0 or less no query is built, so the method clears the
                    ' dirty flag and returns without loading.
                    If CDbl(FKID) > 0 Then
                        SelSQL = "Select * from " & m_Name & " where Active = 1 and " & Linkfield & " = " & FKID & " Order by " & PKName
                        rs = DBLink.GetDataTable(SelSQL)

                        For i = 0 To rs.Rows.Count - 1
                            ' Result rows past MaxRows are ignored. The table never grows to fit
                            ' them.
                            If i <= MaxRows Then
                                m_PKID(i) = rs.Rows(i).Item(PKName)
                                ' Linkfield2 values are pushed to the linked table only when that
                                ' table is index 0 or comes after this one.
                                If Len(Linkfield2) > 0 And (LinkTableIndex2 = 0 Or LinkTableIndex2 > TableIndex) Then
                                    frmxml.aTable(LinkTableIndex2)(i) = rs.Rows(i).Item(Linkfield2)
                                End If
                                For j = 0 To UBound(m_Fields)

                                    Try

                                        ' A missing column raises an error that is shown with the
                                        ' column name, and loading carries on with the next field.
                                        m_Fields(j)(i) = rs.Rows(i).Item(m_Fields(j).ColName) & ""


                                    Catch ex As Exception
                                        MsgBox(m_Fields(j).ColName)

                                    End Try

                                Next j

                            End If
                        Next i
                        ' This path returns False without clearing any dirty flags.
                        SelectSQL = bInsert
                        Exit Function

                    End If

                Else
                    If CDbl(m_PKID(iRow)) > 0 Then
                        SelSQL = "Select * from " & m_Name & " where Active = 1 and " & PKName & " = " & m_PKID(iRow)
                    End If

                    ' Tables without a link are flagged True even when no query is run.
                    bInsert = True
                End If
            End If
            ' The flag is cleared before loading because the loaded values match the database.
            m_Dirty(iRow) = False
            SelectSQL = bInsert


            ' No key to look up, so the fields keep whatever they held.
            If Len(SelSQL) = 0 Then Exit Function

            rs = DBLink.GetDataTable(SelSQL)

            If rs.Rows.Count > 0 Then
                If iRow <= MaxRows Then
                    m_PKID(iRow) = rs.Rows(0).Item(PKName)
                    If Len(Linkfield2) > 0 And (LinkTableIndex2 = 0 Or LinkTableIndex2 > TableIndex) Then
                        frmxml.aTable(LinkTableIndex2)(iRow) = rs.Rows(0).Item(Linkfield2)
                    End If
                    For j = 0 To UBound(m_Fields)
                        Try
                            ' Columns absent from the result set are blanked rather than left with
                            ' old data.
                            m_Fields(j)(iRow) = rs.Rows(0).Item(m_Fields(j).ColName) & ""
                        Catch
                            m_Fields(j)(iRow) = ""
                        End Try
                    Next j
                End If
            End If

        Catch ex As Exception
            ' Errors are reported in a message box, and the return value is whatever was set
            ' before the failure.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Database")
        End Try
    End Function

    ''' <summary>
    ''' Saves rows 0 through m_MaxRows in order. A key below 1 means the row has never been stored,
    ''' so it is inserted. Any other key goes through UpdateSQL's update-or-version logic.
    ''' </summary>
    Public Function SaveTable(ByVal DBLink As JalnoLor.DBPool, Optional ByVal bForce As Boolean = False) As String
        Dim i As Integer

        If m_PKID Is Nothing = True Then
            ' Only the key array is created here. If m_Dirty is still Nothing, both writers return
            ' at once unless bForce is set.
            ReDim m_PKID(m_MaxRows)
        End If
        For i = 0 To m_MaxRows
            If m_PKID(i) < 1 Then
                'Realtime Insert
                InsertSQL(DBLink, i, bForce)

            Else
                'Realtime Update
                UpdateSQL(DBLink, i, bForce)
            End If
        Next i
    End Function

    ''' <summary>
    ''' Inserts row iRow as a new active record. It takes a fresh key from DBLink.NextPK and stores
    ''' it in m_PKID before anything is written. If an active record already has that key, it hands
    ''' the row to UpdateSQL without bForce. Otherwise it builds the column and value lists with the
    ''' same type checks and column widening as UpdateSQL, then adds the LinkFK columns.
    ''' </summary>
    Public Function InsertSQL(ByVal DBLink As JalnoLor.DBPool, ByVal iRow As Integer, Optional ByVal bForce As Boolean = False) As String
        Dim i As Integer
        Dim tmpCurrentDB As JalnoLor.DBPool
        Dim bIsNumeric As Boolean
        Dim tmpStr As String
        Dim SelSQL As String
        Dim RecID As Integer
        Dim InsSQL As String
        Dim InsSQL2 As String
        Dim DataType As String
        Dim rs As DataTable
        Dim TableDate As Date
        Dim CurrentDate As Date
        Dim tmpData As String
        Dim MaxLength As Integer
        Dim AddFieldSQL As String
        Dim AlterSQL As String
        Dim tmpMaxLen As Integer
        Dim StrSQL As String
        Dim StrValues As String
        Try

            If bForce = False Then
                If m_Dirty Is Nothing = True Then Exit Function
                If m_Dirty(iRow) = False Then Exit Function
            End If
            ' The new key stays in m_PKID even if the insert later fails, so a later save takes
            ' the update path.
            m_PKID(iRow) = DBLink.NextPK(m_Name)
            StrSQL = "Insert Into " & m_Name & " ("
            InsSQL = PKName & ", Active, CreationUserID, CreationDateTime, "
            StrValues = " Values (" & m_PKID(iRow) & ", 1, " & cGlobVal.UserID & ", Getdate(), "

            SelSQL = "Select * from " & m_Name & " where Active = 1 and " & PKName & " =  " & m_PKID(iRow)

            rs = DBLink.GetDataTable(SelSQL)

            ' If the new key already exists, UpdateSQL handles the row.
            If rs.Rows.Count > 0 Then
                UpdateSQL(DBLink, iRow)

                Exit Function
            End If


            For i = 0 To UBound(m_Fields)

                tmpData = m_Fields(i).Data(iRow)
                If Len(tmpData) > 0 Then
                    If m_Fields(i).ColName = Linkfield Or _
                    m_Fields(i).ColName = Linkfield2 Then Continue For
                    ' Every field except FolderID starts as quoted. FolderID keeps the previous
                    ' field's setting unless its column type is one of those listed below, which
                    ' set the flag for themselves.
                    If m_Fields(i).ColName <> "FolderID" Then
                        bIsNumeric = True
                    End If


                    Try

                        DataType = rs.Columns(m_Fields(i).ColName).DataType.FullName
                        MaxLength = rs.Columns(m_Fields(i).ColName).MaxLength
                    Catch
                        'Field does not exist in table - add it, and do NOT assume it's an integer or decimal
                        If Len(tmpData) < 50 Then
                            tmpMaxLen = 50
                        Else
                            tmpMaxLen = Len(tmpData) * 2
                        End If
                        AddFieldSQL = "ALTER TABLE " & m_Name & " ADD " & m_Fields(i).ColName & " Varchar(" & tmpMaxLen & ") NULL"
                        DBLink.InsertData(AddFieldSQL)
                        DataType = "System.String"

                    End Try

                    'if this is a string field, make sure value is padded with quotes 
                    Select Case DataType

                        Case "System.Decimal", "System.Double", "System.Single", "System.Int16", "System.Int64", "System.Int32"
                            'Numeric Field
                            bIsNumeric = False
                            If Not IsNumeric(tmpData) Then
                                'Numeric, but invalid data
                                If Len(tmpData) < 50 Then
                                    tmpMaxLen = 50
                                Else
                                    tmpMaxLen = Len(tmpData) * 2
                                End If
                                AlterSQL = "ALTER TABLE " & m_Name & " Alter Column " & m_Fields(i).ColName & " Varchar(" & tmpMaxLen & ") NULL"
                                DBLink.InsertData(AlterSQL)
                            End If

                        ' Byte and binary values go through SqlValue, which leaves numbers and 0x
                        ' hex text unquoted.
                        Case "System.Byte", "System.Byte[]"
                            bIsNumeric = False


                        Case "System.DateTime"
                            'DateTime Field
                            bIsNumeric = True

                            If Not IsDate(tmpData) Then
                                'Not Numeric and Invalid Date; change DataType

                                If Len(tmpData) < 50 Then
                                    tmpMaxLen = 50
                                Else
                                    tmpMaxLen = Len(tmpData) * 2
                                End If
                                AlterSQL = "ALTER TABLE " & m_Name & " Alter Column " & m_Fields(i).ColName & " Varchar(" & tmpMaxLen & ") NULL"
                                DBLink.InsertData(AlterSQL)
                            End If

                        Case "System.Boolean"
                            'NonNumeric Field
                            bIsNumeric = False
                            If tmpData = "True" Or tmpData = "TRUE" Then tmpData = "1"
                            If tmpData = "0" Or tmpData = "1" Then
                            Else
                                tmpData = "0"
                            End If

                        Case "System.String"
                            'String Field
                            bIsNumeric = True
                            If Len(tmpData) > MaxLength Then
                                If Len(tmpData) < 50 Then
                                    tmpMaxLen = 50
                                Else
                                    tmpMaxLen = Len(tmpData) * 2
                                End If
                                AlterSQL = "ALTER TABLE " & m_Name & " Alter Column " & m_Fields(i).ColName & " Varchar(" & tmpMaxLen & ") NULL"
                                DBLink.InsertData(AlterSQL)
                            End If


                    End Select

                    If bIsNumeric = True Then
                        InsSQL = InsSQL & m_Fields(i).ColName & ", "
                        tmpData = Replace(tmpData, "'", "''")
                        ' The Chr(222) marker becomes '' for text columns and Null for other
                        ' quoted types.
                        If tmpData = Chr(222) Then

                            If DataType = "System.String" Then
                                StrValues = StrValues & " '', "
                            Else
                                StrValues = StrValues & " Null, "
                            End If
                        Else
                            StrValues = StrValues & "'" & tmpData & "', "
                        End If

                    Else
                        If tmpData = Chr(222) Then tmpData = "0"
                        InsSQL = InsSQL & m_Fields(i).ColName & ", "
                        StrValues = StrValues & SqlValue(tmpData) & ", "
                    End If
                End If
            Next i
            ' LinkFK is added only when the field loop has not already named it. The search looks
            ' for " Name," because list items are joined with ", ". Its value comes from index 0
            ' of the linked table entry, while LinkFK2 below uses this row's entry.
            If Len(LinkFK) > 0 Then
                If InStr(InsSQL, " " & LinkFK & ",") = 0 Then
                    InsSQL = InsSQL & LinkFK & ", "
                    StrValues = StrValues & frmxml.aTable(LinkTableIndex)(0) & ", "
                End If
            End If
            If Len(LinkFK2) > 0 Then
                If InStr(InsSQL, " " & LinkFK2 & ",") = 0 Then
                    InsSQL = InsSQL & LinkFK2 & ", "
                    StrValues = StrValues & frmxml.aTable(LinkTableIndex2)(iRow) & ", "
                End If
            End If
            ' Trims the last separator and closes each list, giving Insert Into T (k, Active, ...,
            ' Col) Values (...).
            If Right(InsSQL, 2) = ", " Then InsSQL = Left(InsSQL, Len(InsSQL) - 2) & ")"
            If Right(StrValues, 2) = ", " Then StrValues = Left(StrValues, Len(StrValues) - 2) & ")"
            InsSQL = StrSQL & InsSQL & StrValues

            ' A zero result leaves the row dirty so it is retried.
            If DBLink.InsertData(InsSQL) = 0 Then Exit Function

        Catch
            Exit Function
        End Try
        Try
            m_Dirty(iRow) = False
        Catch
        End Try

    End Function

    ''' <summary>
    ''' Chooses between a raw number and a quoted literal. Text that parses as an invariant-culture
    ''' decimal, such as "12.5", "-3" or "1E3", or that is 0x followed by hex digits, such as "0x1F"
    ''' or just "0x", is returned unchanged. Anything else is quoted with inner quotes doubled, so
    ''' O'Brien becomes 'O''Brien'. "1,000" is quoted because Float does not allow thousands
    ''' separators.
    ''' </summary>
    Private Function SqlValue(ByVal Value As String) As String
        Dim d As Decimal
        If Decimal.TryParse(Value, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, d) Then Return Value
        If System.Text.RegularExpressions.Regex.IsMatch(Value, "^0[xX][0-9A-Fa-f]*\z") Then Return Value
        Return "'" & Replace(Value, "'", "''") & "'"
    End Function

    ''' <summary>
    ''' Default indexer over row keys. It returns "-1" for an index outside 0..m_MaxRows, "0" before
    ''' the array exists or when the stored key is not numeric, and the stored key otherwise.
    ''' </summary>
    Default Public Property PKID(ByVal iRow As Integer) As String
        Get
            If iRow > m_MaxRows Or iRow < 0 Then Return "-1"


            If m_PKID Is Nothing = True Then Return "0"
            If IsNumeric(m_PKID(iRow)) = True Then Return m_PKID(iRow)
            Return "0"
        End Get
        Set(ByVal Value As String)
            ' Writing past m_MaxRows grows the arrays through MaxRows first. Writing to a negative
            ' index is ignored.
            If iRow > m_MaxRows Or iRow < 0 Then

                If iRow > m_MaxRows Then
                    MaxRows = iRow
                    m_PKID(iRow) = Value
                End If
            Else
                If m_PKID Is Nothing = True Then
                    ReDim m_PKID(m_MaxRows)
                End If

                m_PKID(iRow) = Value

            End If

            If Value = 0 Then
                If m_Fields Is Nothing = False Then
                    Dim i As Integer
                    i = 0
                End If

            End If


        End Set
    End Property

    ''' <summary>
    ''' Reading an index outside 0..m_MaxRows returns True, so unknown rows count as changed.
    ''' Reading before the array exists returns False.
    ''' </summary>
    Public Property Dirty(ByVal iRow As Integer) As Boolean
        Get
            If iRow > m_MaxRows Or iRow < 0 Then Return True
            If m_Dirty Is Nothing = True Then Return False
            Return m_Dirty(iRow)
        End Get
        Set(ByVal value As Boolean)
            If iRow > m_MaxRows Or iRow < 0 Then
                If iRow > m_MaxRows Then
                    ' Growing through MaxRows keeps the key and flag arrays the same length.
                    MaxRows = iRow
                    m_Dirty(iRow) = value
                End If
            Else
                ' Also catches an array left shorter than m_MaxRows after direct assignment to the
                ' public m_MaxRows field.
                If m_Dirty Is Nothing = True OrElse UBound(m_Dirty) < m_MaxRows Then
                    ReDim Preserve m_Dirty(m_MaxRows)
                End If

                m_Dirty(iRow) = value

            End If

        End Set
    End Property

    ''' <summary>
    ''' Returns the highest field index, not the count. For example, three fields give 2 and no
    ''' fields give -1.
    ''' </summary>
    Public ReadOnly Property FieldCount() As Integer
        Get
            If m_Fields Is Nothing Then Return -1
            Return UBound(m_Fields)
        End Get
    End Property

    ''' <summary>
    ''' Blanks row iRow in every field. The dirty flag and key for that row are left unchanged.
    ''' </summary>
    Public Sub ClearFields(ByVal iRow As Integer)
        Dim i As Integer
        If m_Fields Is Nothing = False Then
            For i = 0 To UBound(m_Fields)
                If m_Fields(i) Is Nothing = False Then
                    m_Fields(i).Data(iRow) = ""

                End If

            Next i
            i = 0
        End If
    End Sub

    ''' <summary>
    ''' Appends the field and returns its index: 0 for the first field, then one more than the
    ''' previous upper bound.
    ''' </summary>
    Public Function AddField(ByVal clsField As JalnoLor.cField) As Integer
        Dim l As Integer
        l = 0
        If m_Fields Is Nothing = True Then
            ReDim m_Fields(l)
            m_Fields(l) = clsField

        Else
            l = UBound(m_Fields) + 1
            ReDim Preserve m_Fields(l)
            m_Fields(l) = clsField
        End If
        Return l
    End Function

    ''' <summary>
    ''' Case-insensitive lookup that returns the first matching column. With no match, the function
    ''' ends without a Return and gives Nothing.
    ''' </summary>
    Public Function GetData(ByVal ColumnName As String, ByVal iRow As Integer) As String
        Dim i As Integer

        If m_Fields Is Nothing = True Then Return ""
        For i = 0 To UBound(m_Fields)
            If StrComp(m_Fields(i).ColName, ColumnName, CompareMethod.Text) = 0 Then
                Return m_Fields(i).Data(iRow)
            End If
        Next i
    End Function

    ''' <summary>
    ''' Stores Data in column ColumnName at row iRow and marks the row dirty only when the stored
    ''' value changes. An unknown column is created on first use. Under Option Compare Text, both
    ''' the column match and the change test ignore letter case, so replacing "abc" with "ABC" is
    ''' not counted as a change.
    ''' </summary>
    Public Function SetData(ByVal Data As String, ByVal ColumnName As String, ByVal iRow As Integer) As String
        Dim i As Integer
        Dim FoundRow As Boolean
        Dim f As JalnoLor.cField


        If Len(ColumnName) = 0 Then Exit Function
        If m_Fields Is Nothing = True Then

            f = New JalnoLor.cField
            ' Setting Dirty first grows the row arrays when iRow is beyond m_MaxRows.
            Me.Dirty(iRow) = True
            f.ColName = ColumnName
            f.Data(iRow) = Data
            Me.AddField(f)
            f = Nothing

        Else

            For i = 0 To UBound(m_Fields)
                If m_Fields(i).ColName = ColumnName Then

                    FoundRow = True
                    If m_Fields(i).Data(iRow) <> Data Then
                        Me.Dirty(iRow) = True
                        m_Fields(i).Data(iRow) = Data
                    End If
                    Exit For


                End If
            Next i
            If FoundRow = False Then
                f = New JalnoLor.cField
                Me.Dirty(iRow) = True
                f.ColName = ColumnName
                f.Data(iRow) = Data
                Me.AddField(f)
                f = Nothing
            End If

        End If

    End Function

    Public Property Name() As String
        Get
            Return m_Name
        End Get
        Set(ByVal Value As String)
            m_Name = Value
        End Set
    End Property

    ''' <summary>
    ''' Position of this table in frmxml.aTable. SelectSQL treats index 0 as the table whose key
    ''' comes from frmxml.PKID.
    ''' </summary>
    Public Property TableIndex() As Integer
        Get
            Return m_TableIndex
        End Get
        Set(ByVal Value As Integer)
            m_TableIndex = Value
        End Set
    End Property

    Public LinkTable As String
    ''' <summary>
    ''' Column holding the key taken from entry LinkTableIndex of frmxml.aTable. SelectSQL uses it
    ''' to load all child rows, and UpdateSQL writes it in place of any field of the same name.
    ''' </summary>
    Public Linkfield As String
    Public LinkTableIndex As Integer
    Public LinkTable2 As String
    Public Linkfield2 As String
    Public LinkTableIndex2 As Integer
    ''' <summary>
    ''' Column names that InsertSQL adds with values from the LinkTableIndex and LinkTableIndex2
    ''' entries when the field list lacks them.
    ''' </summary>
    Public LinkFK As String
    Public LinkFK2 As String

End Class
