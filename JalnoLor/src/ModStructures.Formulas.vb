Option Compare Text

Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports System.ServiceProcess
Partial Module ModStructures
    ''' <summary>
    ''' Builds a folder number from the FolderAutoNumber row with key AutoNumberID. Text that is not
    ''' numeric, or a key with no row, gives "". The result joins nine parts: a leading ID, then
    ''' four slots (positions 2, 4, 6 and 8), each followed by the literal from Folder3, Folder5,
    ''' Folder7 or Folder9.
    ''' </summary>
    Function AutoNumberFolder(ByVal AutoNumberID As String) As String
        If Not IsNumeric(AutoNumberID) Then
            Return ""
        End If
        Dim Data As New DataTable
        Dim FolderIDVal As String = ""
        Dim FolderID As String = ""
        Dim FolderIDL1 As String = ""
        Dim FolderIDR1 As String = ""
        Dim FolderIDL2 As String = ""
        Dim FolderIDR2 As String = ""
        Dim FolderIDL3 As String = ""
        Dim FolderIDR3 As String = ""
        Dim FolderIDL4 As String = ""
        Dim FolderIDR4 As String = ""
        Dim FolderIDTime As Date
        Dim FolderIDTimeToIncrement As Date
        Dim FolderIDCounter As Integer = 0
        Dim FolderIDCounterLen As Integer = 0
        Dim FolderIDCounterPos As Integer = 0
        Dim FolderIDTimeCounter As Integer = 0
        Dim FolderIDCounterFill As String = ""
        Dim FolderIDTimePosition As Integer = 0
        Dim FolderIDInterval As String = ""
        Dim sql As String = ""

        ' AutoNumberID is numeric here, so it is joined into the query as it stands.
        Data = DBLink.GetDataTable("Select * from FolderAutoNumber where FolderAutoNumberID = " & AutoNumberID)
        If Data.Rows.Count > 0 Then
            ' Folder1 gives the leading part, and the odd-numbered columns give the literals
            ' placed after each slot.
            FolderID = Data.Rows(0)("Folder1") & ""
            FolderIDL1 = Data.Rows(0)("Folder3") & ""
            FolderIDL2 = Data.Rows(0)("Folder5") & ""
            FolderIDL3 = Data.Rows(0)("Folder7") & ""
            FolderIDL4 = Data.Rows(0)("Folder9") & ""
            ' The marker "ID#" swaps in the current user's BadgeNumber. If the user row is
            ' missing, the marker text itself stays.
            If FolderID = "ID#" Then
                Dim Reader As New DataTable
                Reader = DBLink.GetDataTable("Select BadgeNumber from Users where UsersID = " & cGlobVal.UserID)
                If Reader.Rows.Count > 0 Then
                    FolderID = Reader.Rows(0)(0) & ""
                End If
            End If
            Dim iTodayFormatPos As Integer = 0
            Dim sTodayFormat As String = ""
            Dim sToday As String = ""
            ' A missing or unreadable position column counts as 0, which turns that feature off.
            Try
                iTodayFormatPos = Data.Rows(0)("TodayPosition")
            Catch ex As Exception
                iTodayFormatPos = 0
            End Try
            ' The date part fills the slot its position names, using Format with the stored
            ' pattern, so a pattern of "yyyy" fills it with the current year. A position other
            ' than 2, 4, 6 or 8 fills no slot.
            If iTodayFormatPos > 0 Then
                sTodayFormat = Data.Rows(0)("TodayFormat")
                sToday = Format(Now, sTodayFormat)
                Select Case iTodayFormatPos
                    Case 2
                        FolderIDR1 = sToday
                    Case 4
                        FolderIDR2 = sToday
                    Case 6
                        FolderIDR3 = sToday
                    Case 8
                        FolderIDR4 = sToday
                End Select
            End If
            Try
                FolderIDTimePosition = Data.Rows(0)("FolderTimePosition")
            Catch ex As Exception
                FolderIDTimePosition = 0
            End Try
            Try
                FolderIDTimeCounter = Data.Rows(0)("FolderTimeCounter")
            Catch ex As Exception
                FolderIDTimeCounter = 0
            End Try

            Try
                FolderIDTimePosition = Data.Rows(0)("FolderTimePosition")
            Catch ex As Exception
                FolderIDTimePosition = 0
            End Try
            Try
                FolderIDTimeCounter = Data.Rows(0)("FolderTimeCounter")
            Catch ex As Exception
            End Try
            ' The counter feature runs only when its position is above 0.
            Try
                FolderIDCounterPos = Data.Rows(0)("FolderCounterPosition")
            Catch ex As Exception
            End Try
            If FolderIDCounterPos > 0 Then
                Try
                    FolderIDCounterFill = Data.Rows(0)("FolderCounterFill") & ""
                Catch ex As Exception
                    FolderIDCounterFill = ""
                End Try
                Try
                    FolderIDCounterLen = Data.Rows(0)("FolderCounterLength")
                Catch ex As Exception
                End Try
                Try
                    FolderIDCounter = Data.Rows(0)("FolderCounter")
                Catch ex As Exception
                End Try
                ' The stored counter is the last number issued, so the next one is one higher. A
                ' missing value counts as 0, which makes the first number 1.
                FolderIDCounter = FolderIDCounter + 1
                FolderIDVal = FolderIDCounter.ToString
                ' Padding needs both a fill and a length. The fill is put in front until the
                ' length is reached, so counter 41 with fill "0" and length 5 becomes "00042".
                If Len(FolderIDCounterFill) > 0 And FolderIDCounterLen > 0 Then
                    While Len(FolderIDVal) < FolderIDCounterLen
                        FolderIDVal = FolderIDCounterFill & FolderIDVal
                    End While
                End If
                ' The counter is written after the date part, so when both name the same slot the
                ' counter replaces the date.
                Select Case FolderIDCounterPos
                    Case 2
                        FolderIDR1 = FolderIDVal
                    Case 4
                        FolderIDR2 = FolderIDVal
                    Case 6
                        FolderIDR3 = FolderIDVal
                    Case 8
                        FolderIDR4 = FolderIDVal
                End Select
                ' The new counter value is saved right away, so each call uses up one number even
                ' when the caller does not keep the result.
                sql = "Update FolderAutoNumber Set FolderCounter = " & FolderIDCounter & " where FolderAutoNumberID = " & AutoNumberID
                DBLink.UpdateData(sql, False)
            End If
            ' The time counter counts how many whole intervals have passed since the stored
            ' FolderTimetoIncrement.
            If FolderIDTimePosition > 0 Then
                Dim dtNow As Date
                FolderIDTimeToIncrement = Data.Rows(0)("FolderTimetoIncrement")
                dtNow = Now
                FolderIDInterval = Data.Rows(0)("FolderTimeInterval")

                ' The loop steps the time forward until it is no longer before now, adding 1 to
                ' the counter for each step. With interval "D", a stored time of yesterday 09:00
                ' and now at today 10:00, it steps twice, to tomorrow 09:00, and the counter goes
                ' up by 2. A stored time already in the future adds nothing.
                While FolderIDTimeToIncrement < dtNow
                    Select Case FolderIDInterval
                        Case "S", "s"
                            FolderIDTimeToIncrement = DateAdd(DateInterval.Second, 1, FolderIDTimeToIncrement)
                        Case "N", "n"
                            FolderIDTimeToIncrement = DateAdd(DateInterval.Minute, 1, FolderIDTimeToIncrement)
                        Case "H", "h"
                            FolderIDTimeToIncrement = DateAdd(DateInterval.Hour, 1, FolderIDTimeToIncrement)
                        Case "D", "d"
                            FolderIDTimeToIncrement = DateAdd(DateInterval.Day, 1, FolderIDTimeToIncrement)
                        Case "W", "w"
                            FolderIDTimeToIncrement = DateAdd(DateInterval.Day, 7, FolderIDTimeToIncrement)
                        Case "M", "m"
                            FolderIDTimeToIncrement = DateAdd(DateInterval.Month, 1, FolderIDTimeToIncrement)
                        Case "Y", "y"
                            FolderIDTimeToIncrement = DateAdd(DateInterval.Year, 1, FolderIDTimeToIncrement)
                        ' Any letter not listed is stepped a year at a time.
                        Case Else
                            FolderIDTimeToIncrement = DateAdd(DateInterval.Year, 1, FolderIDTimeToIncrement)

                    End Select
                    FolderIDTimeCounter = FolderIDTimeCounter + 1
                End While
                ' This is written last, so it replaces the date or counter when they share a slot.
                Select Case FolderIDTimePosition
                    Case 2
                        FolderIDR1 = FolderIDTimeCounter.ToString
                    Case 4
                        FolderIDR2 = FolderIDTimeCounter.ToString
                    Case 6
                        FolderIDR3 = FolderIDTimeCounter.ToString
                    Case 8
                        FolderIDR4 = FolderIDTimeCounter.ToString

                End Select
            End If
            ' Slots that no feature filled stay "", so only the literals show there.
            FolderIDVal = FolderID & FolderIDR1 & FolderIDL1 & FolderIDR2 & FolderIDL2 & FolderIDR3 & FolderIDL3 & FolderIDR4 & FolderIDL4
            Try
                FolderIDInterval = Data.Rows(0)("FolderTimeInterval") & ""
                ' The advanced time and the counter are saved only when an interval exists and the
                ' time feature is on. That way the next call counts only from the new time. Any
                ' failure here is ignored and the number is still returned.
                If Len(FolderIDInterval) > 0 And FolderIDTimePosition > 0 Then
                    sql = "Update FolderAutoNumber Set FolderTimeCounter = " & FolderIDTimeCounter & ", FolderTimeToIncrement = '" & FolderIDTimeToIncrement & "'  where FolderAutoNumberID = " & AutoNumberID
                    DBLink.UpdateData(sql, False)
                End If
            Catch ex As Exception

            End Try

            Return FolderIDVal
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Works out a withholding amount from iAmount after taking off 120 for each exemption, using a
    ''' bracket table for each marital status. Any other status, or an amount at or below the lowest
    ''' bound, gives 0.
    ''' </summary>
    Function FedTax(ByVal MaritalStatus As String, ByVal iExemptions As Integer, ByVal iAmount As Single) As Integer
        Dim iTaxHoldOut As Integer = CInt(iAmount)
        Select Case MaritalStatus
            Case "M", "m"
                ' The married path takes off the exemptions after rounding the amount to an
                ' Integer.
                iTaxHoldOut = iTaxHoldOut - (iExemptions * 120)
                Select Case iTaxHoldOut
                    Case Is <= 308
                        FedTax = 0
                    Case 308.01 To 858
                        iTaxHoldOut = iTaxHoldOut - 308
                        iTaxHoldOut = iTaxHoldOut / 10
                        FedTax = iTaxHoldOut
                    Case 858.01 To 2490
                        iTaxHoldOut = iTaxHoldOut - 858
                        ' iTaxHoldOut is an Integer, so each product is rounded before the base is
                        ' added, and the Integer result is rounded again. For example married, 1
                        ' exemption, 1000: 1000 - 120 = 880, (880 - 858) * 0.15 = 3.3, which
                        ' rounds to 3, plus 55 gives 58.
                        iTaxHoldOut = iTaxHoldOut * 0.15
                        FedTax = iTaxHoldOut + 55
                    Case 2490.01 To 4540
                        iTaxHoldOut = iTaxHoldOut - 2490
                        iTaxHoldOut = iTaxHoldOut * 0.25
                        FedTax = iTaxHoldOut + 299.8
                    Case 4540.01 To 7137
                        iTaxHoldOut = iTaxHoldOut - 4540
                        iTaxHoldOut = iTaxHoldOut * 0.28
                        FedTax = iTaxHoldOut + 812.3
                    Case 7137.01 To 12543
                        iTaxHoldOut = iTaxHoldOut - 7137
                        iTaxHoldOut = iTaxHoldOut * 0.33
                        FedTax = iTaxHoldOut + 1539.46
                    Case Is >= 12542.01
                        iTaxHoldOut = iTaxHoldOut - 12542
                        iTaxHoldOut = iTaxHoldOut * 0.35
                        FedTax = iTaxHoldOut + 3323.11
                End Select
            Case "S", "s"
                ' The single path takes off the exemptions from the Single amount first, then
                ' rounds. Its brackets test that Single value.
                iAmount = iAmount - (iExemptions * 120)
                iTaxHoldOut = CInt(iAmount)
                Select Case iAmount
                    Case Is <= 102
                        FedTax = 0
                    Case 102 To 372.99
                        iTaxHoldOut = iTaxHoldOut - 102
                        iTaxHoldOut = iTaxHoldOut * 0.1
                        FedTax = iTaxHoldOut
                    ' Example: single, 0 exemptions, 500. Then (500 - 373) * 0.15 = 19.05, which
                    ' rounds to 19, plus 27.1 gives 46.1, returned as 46.
                    Case 373 To 1184.99
                        iTaxHoldOut = iTaxHoldOut - 373
                        iTaxHoldOut = iTaxHoldOut * 0.15
                        FedTax = iTaxHoldOut + 27.1
                    Case 1185 To 2634.99
                        iTaxHoldOut = iTaxHoldOut - 1185
                        iTaxHoldOut = iTaxHoldOut * 0.25
                        FedTax = iTaxHoldOut + 148.9
                    Case 2635 To 5718.99
                        iTaxHoldOut = iTaxHoldOut - 2635
                        iTaxHoldOut = iTaxHoldOut * 0.28
                        FedTax = iTaxHoldOut + 511.4
                    Case 5719 To 12353.99
                        iTaxHoldOut = iTaxHoldOut - 5719
                        iTaxHoldOut = iTaxHoldOut * 0.33
                        FedTax = iTaxHoldOut + 1374.92
                    Case Is >= 12354
                        iTaxHoldOut = iTaxHoldOut - 12354
                        iTaxHoldOut = iTaxHoldOut * 0.35
                        FedTax = iTaxHoldOut + 3564.47
                End Select
        End Select
    End Function
    ''' <summary>
    ''' Works out a state amount from a bracket table for each status, then takes off a fixed credit
    ''' for each exemption count, and never returns less than 0. Any other status gets no bracket
    ''' amount and returns 0.
    ''' </summary>
    Function StateTax(ByVal MaritalStatus As String, ByVal iExemptions As Integer, ByVal iAmount As Single) As Single
        Dim iTaxHoldOut As Integer = CInt(iAmount)
        Select Case MaritalStatus
            Case "M", "m"
                ' And binds tighter than Or. The amount is 0 when it is below 383 with fewer than
                ' 3 exemptions, or below 764 with 3 or more.
                If iTaxHoldOut < 383 And iExemptions < 3 Or (iTaxHoldOut < 764 And iExemptions > 2) Then
                    StateTax = 0
                    Exit Function
                End If
                ' Fewer than 3 exemptions take off 116, and 3 or more take off 231.
                If iExemptions < 3 Then
                    iTaxHoldOut = iTaxHoldOut - 116
                Else
                    iTaxHoldOut = iTaxHoldOut - 231
                End If
                Select Case iTaxHoldOut
                    Case Is <= 448
                        StateTax = 0.01 * iTaxHoldOut
                    Case 448.01 To 1064
                        iTaxHoldOut = iTaxHoldOut - 448
                        StateTax = (0.02 * iTaxHoldOut) + 4.48
                    Case 1064.01 To 1680
                        iTaxHoldOut = iTaxHoldOut - 1064
                        StateTax = (0.04 * iTaxHoldOut) + 16.8
                    Case 1680.01 To 2332
                        iTaxHoldOut = iTaxHoldOut - 1680
                        StateTax = (0.06 * iTaxHoldOut) + 41.44
                    Case 2332.01 To 2944
                        iTaxHoldOut = iTaxHoldOut - 2332
                        StateTax = (0.08 * iTaxHoldOut) + 80.56
                    Case Is > 2944
                        iTaxHoldOut = iTaxHoldOut - 2944
                        StateTax = (0.093 * iTaxHoldOut) + 129.52
                End Select
            Case "S", "s"
                If iTaxHoldOut < 383 Then
                    StateTax = 0
                    Exit Function
                End If
                iTaxHoldOut = iTaxHoldOut - 116
                ' Example: single, 1 exemption, 1000. Then 1000 - 116 = 884, 0.06 * (884 - 840) +
                ' 20.72 = 23.36, and the credit of 3.08 leaves 20.28.
                Select Case iTaxHoldOut
                    Case Is <= 224
                        StateTax = 0.01 * iTaxHoldOut
                    Case 224.01 To 532
                        iTaxHoldOut = iTaxHoldOut - 224
                        StateTax = (0.02 * iTaxHoldOut) + 2.24
                    Case 532.01 To 840
                        iTaxHoldOut = iTaxHoldOut - 532
                        StateTax = (0.04 * iTaxHoldOut) + 8.4
                    Case 840.01 To 1166
                        iTaxHoldOut = iTaxHoldOut - 840
                        StateTax = (0.06 * iTaxHoldOut) + 20.72
                    Case 1166.01 To 1472
                        iTaxHoldOut = iTaxHoldOut - 1166
                        StateTax = (0.08 * iTaxHoldOut) + 40.28
                    Case Is > 1472
                        iTaxHoldOut = iTaxHoldOut - 1472
                        StateTax = (0.093 * iTaxHoldOut) + 64.76
                End Select
        End Select

        ' Credits are listed for 0 to 10 exemptions only, so a higher count gets no credit here.
        Select Case iExemptions
            Case 0
                StateTax = StateTax - 0
            Case 1
                StateTax = StateTax - 3.08
            Case 2
                StateTax = StateTax - 6.15
            Case 3
                StateTax = StateTax - 9.23
            Case 4
                StateTax = StateTax - 12.31
            Case 5
                StateTax = StateTax - 15.38
            Case 6
                StateTax = StateTax - 18.46
            Case 7
                StateTax = StateTax - 21.54
            Case 8
                StateTax = StateTax - 24.62
            Case 9
                StateTax = StateTax - 27.69
            Case 10
                StateTax = StateTax - 30.77
        End Select

        ' This clamp keeps a credit larger than the bracket amount from giving a negative result.
        If StateTax < 0 Then StateTax = 0
    End Function
    ''' <summary>
    ''' Copies the text of fill field iIndex into every field whose index appears in that field's
    ''' comma-separated formula. For example, formula "3,7" sends the text to fields 3 and 7. When
    ''' no form is set yet, the active MDI child is used.
    ''' </summary>
    Sub CopyData(ByVal iIndex As Integer)
        If frmxml Is Nothing Then frmxml = CType(ABC.MDIForm.ActiveMdiChild, xmlForm)
        If frmxml Is Nothing Then Exit Sub
        Dim sSyntax As String = frmxml.aFillText(iIndex).sFormula
        Dim sText As String = frmxml.aFillText(iIndex).sText
        Dim sArray() As String
        Dim iTo As Integer
        Dim iCounter As Integer
        sArray = Split(sSyntax, ",")
        For iCounter = 0 To UBound(sArray)
            ' Entries that are not numeric are skipped. A failing copy is dropped on its own, so
            ' the other targets in the list are still filled.
            Try
                If IsNumeric(sArray(iCounter)) Then
                    iTo = sArray(iCounter)
                    ' The last argument is False on every copy.
                    frmxml.SaveFastText(iTo, sText, False)
                End If
            Catch ex As Exception

            End Try
        Next
    End Sub


    ''' <summary>
    ''' Runs CopyData for field iIndex and drops any error, so a formula problem never reaches the
    ''' caller.
    ''' </summary>
    Sub CheckFormula(ByVal iIndex As Integer)
        Try
            If frmxml Is Nothing Then frmxml = CType(ABC.MDIForm.ActiveMdiChild, xmlForm)
            If frmxml Is Nothing Then Exit Sub
            CopyData(iIndex)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs the form's validation script, but only when the form has script text. A failure to find
    ''' the form ends quietly, and errors from the script are dropped.
    ''' </summary>
    Sub CheckValidation()
        Try
            If frmxml Is Nothing Then frmxml = CType(ABC.MDIForm.ActiveMdiChild, xmlForm)
        Catch ex As Exception
            Exit Sub
        End Try
        Try
            If frmxml Is Nothing Then Exit Sub
            If Len(frmxml.FormScript) > 0 Then
                frmxml.RunValidationScript()
            End If
        Catch ex As Exception

        End Try

    End Sub
    Sub CheckFormFormula()
    End Sub

    ''' <summary>
    ''' Picks the row of sSQL that best matches the typed sValue, letter by letter. Column 0 is the
    ''' code and column 1 is the text. On success it sets sCode and sText and returns True. No rows,
    ''' or no row scoring enough, returns False.
    ''' </summary>
    Function FindMatch(ByVal i As Integer, ByVal sSQL As String, ByVal sValue As String, ByRef sCode As String, ByRef sText As String) As Boolean
        Dim Data As New DataTable
        Dim iCounter As Integer
        Dim MaxIndex As Integer
        Dim iMaxValue As Integer
        Dim sCodeHolder As String
        Dim sTextHolder As String
        Dim sValueLetter As String
        Dim sTextLetter As String
        Dim iPosNum As Integer
        Dim ChkPosN As Integer
        Dim MaxCount As Integer
        Dim iPosCounter As Integer
        Dim iTotalLetterMatches As Integer
        Data = DBLink.GetDataTable(sSQL)
        If Data.Rows.Count > 0 Then
            With Data
                MaxIndex = .Rows.Count - 1
                For iCounter = 0 To MaxIndex
                    ' The text compared follows the field's view flags: code and text joined by a
                    ' space, the code alone, or the text alone.
                    If frmxml.aFillText(i).ViewCode Then
                        If frmxml.aFillText(i).ViewText Then
                            sTextLetter = .Rows(iCounter)(0) & " " & .Rows(iCounter)(1)
                        Else
                            sTextLetter = .Rows(iCounter)(0) & ""
                        End If
                    Else
                        sTextLetter = .Rows(iCounter)(1) & ""
                    End If
                    ' sCode is written for every row, so on failure it holds the last row's code
                    ' while sText is left unchanged.
                    sCode = .Rows(iCounter)(0) & ""
                    iTotalLetterMatches = 0
                    For iPosCounter = 1 To Len(sValue)
                        sValueLetter = Mid(sValue, iPosCounter, 1)
                        ' Each letter of sValue at position p is looked for from position p on,
                        ' ignoring case. A find exactly at p scores 10, a find one to four places
                        ' later scores 9 down to 6, and a miss or a further find scores nothing.
                        iPosNum = InStr(iPosCounter, sTextLetter, sValueLetter, vbTextCompare)
                        ChkPosN = iPosNum
                        If ChkPosN = iPosCounter Then
                            iTotalLetterMatches = iTotalLetterMatches + 10
                        ElseIf ChkPosN = iPosCounter + 1 Or ChkPosN = iPosCounter - 1 Then
                            iTotalLetterMatches = iTotalLetterMatches + 9
                        ElseIf ChkPosN = iPosCounter + 2 Or ChkPosN = iPosCounter - 2 Then
                            iTotalLetterMatches = iTotalLetterMatches + 8
                        ElseIf ChkPosN = iPosCounter + 3 Or ChkPosN = iPosCounter - 3 Then
                            iTotalLetterMatches = iTotalLetterMatches + 7
                        ElseIf ChkPosN = iPosCounter + 4 Or ChkPosN = iPosCounter - 4 Then
                            iTotalLetterMatches = iTotalLetterMatches + 6
                        End If
                    Next
                    ' A strict comparison means a tie keeps the earlier row, and a row scoring 0
                    ' is never chosen.
                    If iTotalLetterMatches > iMaxValue Then
                        iMaxValue = iTotalLetterMatches
                        sTextHolder = sTextLetter
                        sCodeHolder = sCode
                    End If
                Next
                ' A match needs an average above 8 points per letter. For example "jon" against
                ' "john" scores 10 + 10 + 9 = 29, which beats 3 * 8 = 24. An empty sValue scores 0
                ' and fails.
                If iMaxValue > (Len(sValue) * 8) Then
                    sCode = sCodeHolder
                    sText = sTextHolder
                    FindMatch = True
                End If
            End With
        End If
    End Function
    Public Function ReplaceSQL(ByVal sSQL As String) As String
        sSQL = Replace(sSQL, "@FolderID", frmxml.FolderID)
        sSQL = Replace(sSQL, "@BinderID", frmxml.BinderID)
        sSQL = Replace(sSQL, "@PageID", frmxml.PageID)
        sSQL = Replace(sSQL, "@PKID", frmxml.PKID)
        sSQL = Replace(sSQL, "@UserID", cGlobVal.UserID)
        Dim iStart As Integer = 1
        ' The named tokens are replaced before this scan, so only @n@ pairs and stray @ signs are
        ' left for it.
        While InStr(iStart, sSQL, "@") > 0
            Dim iBeg As Integer
            Dim iEnd As Integer
            Dim sNum As String
            iBeg = InStr(iStart, sSQL, "@")
            iEnd = InStr(iBeg + 1, sSQL, "@")
            If iBeg > 0 And iEnd > 0 Then
                ' The text between this @ and the next one is taken as a candidate field number.
                sNum = Mid(sSQL, iBeg + 1, (iEnd - iBeg) - 1)
                If IsNumeric(sNum) Then
                    Dim sString As String = frmxml.aFillText(sNum).sText
                    ' Replace swaps every copy of the token. The scan then restarts from the same
                    ' place, since the text after it has shifted. For example field 3 holding
                    ' O'Brien turns '@3@' into 'O''Brien'.
                    sSQL = Replace(sSQL, "@" & sNum & "@", Replace(sString, "'", "''"))
                Else
                    ' A non-numeric gap moves the start just past the first @, so the second @ can
                    ' open the next token. A lone @ with no partner ends the scan.
                    iStart = iBeg + 1
                End If
            Else
                Exit While
            End If
        End While
        Return sSQL
    End Function

End Module
