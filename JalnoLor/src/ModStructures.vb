Option Compare Text

Partial Module ModStructures

#Region "Dates and Times"

    Public Function fixMonthYear(ByVal sDate As String) As String
        Dim sOut As String
        Dim iLen As Integer
        Dim i As Integer

        ' Separators are turned into "/" before letters are mapped, so the masks below only need
        ' one separator. Here "|" is a slash, while FixNumber reads it as 1.
        sDate = Replace(sDate, "|", "/")
        sDate = Replace(sDate, "\", "/")
        sDate = Replace(sDate, "-", "/")
        sDate = Replace(sDate, ",", "/")
        sDate = Replace(sDate, "l", "1")
        sDate = Replace(sDate, "O", "0")
        sDate = Replace(sDate, "o", "0")
        sDate = Replace(sDate, "i", "1")
        sDate = Replace(sDate, "I", "1")
        sDate = Replace(sDate, "L", "1")

        sDate = Replace(sDate, "C", "0")
        sDate = Replace(sDate, "c", "0")
        sDate = Replace(sDate, "S", "5")
        sDate = Replace(sDate, "s", "5")
        sDate = Replace(sDate, "(", "1") ' lets hope a 1 comes before the 8 :-)
        sDate = Replace(sDate, "z", "2")
        sDate = Replace(sDate, "Z", "2")
        sDate = Replace(sDate, "B", "8")

        ' This runs at most twice. A mask with a space has its spaces turned into slashes and is
        ' masked again; any other mask leaves the loop with sOut still holding it for the check
        ' below.
        Do
            sOut = ""
            iLen = Len(sDate)
            ' Each digit becomes X and every other character stays, so "12/2024" masks to
            ' "XX/XXXX".
            For i = 1 To iLen
                Dim sTemp As String
                sTemp = Mid(sDate, i, 1)
                Select Case sTemp
                    Case "1", "2", "3", "4", "5", "6", "7", "8", "9", "0"
                        sTemp = "X"
                    Case Else
                End Select
                sOut = sOut & sTemp
            Next

            Select Case sOut
                Case "X XX", "XX XX", "X XXXX", "XX XXXX"
                    sDate = Replace(sDate, " ", "/")
                Case Else
                    Exit Do
            End Select
        Loop

        ' Only m/yy, m/yyyy, mm/yy and mm/yyyy survive. A one-digit month gets a leading zero, so
        ' "5 2024" gives "05/2024"; anything else returns an empty string.
        Select Case sOut
            Case "X/XX", "X/XXXX"
                sDate = "0" & sDate
            Case "XX/XX", "XX/XXXX"
                sOut = Mid(sDate, 1, 2)
                If IsNumeric(sOut) Then
                    i = CInt(sOut)
                    ' A two-digit month outside 1 to 12 clears the whole result.
                    If i < 1 Or i > 12 Then sDate = ""
                Else
                    sDate = ""
                End If
            Case Else
                sDate = ""
        End Select

        fixMonthYear = sDate
    End Function

    ''' <summary>
    ''' Corrects OCR'ed DL State Nubmers
    ''' </summary>
    Public Function FixDLNumber(ByVal sValue As String) As String
        Dim sTemp As String

        ' The first character is kept as read and only the rest is cleaned. A one-character input
        ' becomes that character followed by "0".
        sTemp = Mid(sValue, 2)
        sTemp = FixNumber(sTemp)

        FixDLNumber = Mid(sValue, 1, 1) & sTemp
    End Function

    ''' <summary>
    ''' Converts erroneous string of bad numbers into a real 9'3" type number
    ''' </summary>
    Public Function FixHeight(ByVal sValue As String) As String
        Dim sTemp As String
        Dim iLen As Integer

        ' The first digit is feet and the next two are inches, so "5ll" gives 5'-11" and "5" gives
        ' 5'-0". Anything after the third digit is dropped; Chr(34) is the double quote.
        sTemp = FixNumber(sValue)
        sTemp = Replace(sTemp, "-", "")
        iLen = Len(sTemp)
        If iLen = 1 Then
            FixHeight = sTemp & "'-0" & Chr(34)
        Else
            FixHeight = Mid(sTemp, 1, 1) & "'-" & Mid(sTemp, 2, 2) & Chr(34)
        End If

    End Function


#End Region


    ''' <summary>
    ''' Converts erroneous string of bad numbers into a real number
    ''' </summary>
    Public Function FixNumber(ByVal sValue As String) As String
        Dim sOut As String
        Dim i As Integer
        Dim iLen As Integer

        ' Any string IsNumeric already accepts is returned untouched, skipping both the letter
        ' mapping and the character filter below.
        If IsNumeric(sValue) Then
            FixNumber = sValue
            Exit Function
        End If

        sValue = Replace(sValue, "l", "1")
        sValue = Replace(sValue, "i", "1")
        sValue = Replace(sValue, "|", "1")
        sValue = Replace(sValue, "/", "1")
        sValue = Replace(sValue, "\", "1")
        sValue = Replace(sValue, "l", "1") ' These two rows were added becaues sometimes the L is becoming a relationshipoffset. 10/18/05

        sValue = Replace(sValue, "O", "0")
        sValue = Replace(sValue, "o", "0")
        sValue = Replace(sValue, "I", "1")
        sValue = Replace(sValue, "C", "0")
        sValue = Replace(sValue, "c", "0")
        sValue = Replace(sValue, "S", "5")
        sValue = Replace(sValue, "s", "5")
        sValue = Replace(sValue, "(", "1")
        sValue = Replace(sValue, ")", "1")
        sValue = Replace(sValue, "z", "2")
        sValue = Replace(sValue, "Z", "2")
        sValue = Replace(sValue, "B", "8")

        sValue = Replace(sValue, "z", "2")
        sValue = Replace(sValue, "b", "0")
        sValue = Replace(sValue, "d", "0")
        sValue = Replace(sValue, "e", "3")
        sValue = Replace(sValue, "h", "4")
        sValue = Replace(sValue, "j", "1")
        sValue = Replace(sValue, "q", "0")
        sValue = Replace(sValue, "t", "1")
        sValue = Replace(sValue, "v", "0")
        sValue = Replace(sValue, "u", "0")


        sOut = ""

        iLen = Len(sValue) - 1

        For i = 0 To iLen
            ' Only digits, ".", "-", "+" and "," survive. Chars is zero-based, hence the loop from
            ' 0 to Len - 1.
            If InStr("123456789.0-+,", sValue.Chars(i)) > 0 Then sOut &= sValue.Chars(i)
        Next


        ' Input with nothing usable yields "0", never an empty string.
        If sOut = "" Then sOut = "0"

        FixNumber = sOut
    End Function

    ''' <summary>
    ''' Converts erroneous string of bad numbers into a real dollar amount string
    ''' </summary>
    Public Function FixCurrency(ByVal sValue As String) As String
        Dim sOut As String
        Dim i As Integer
        Dim iLen As Integer

        If IsNumeric(sValue) Then
            FixCurrency = sValue
            Exit Function
        End If

        sValue = Replace(sValue, "l", "1")
        sValue = Replace(sValue, "i", "1")
        sValue = Replace(sValue, "|", "1")
        sValue = Replace(sValue, "/", "1")
        sValue = Replace(sValue, "\", "1")
        sValue = Replace(sValue, "l", "1") ' These two rows were added becaues sometimes the L is becoming a relationshipoffset. 10/18/05

        sValue = Replace(sValue, "O", "0")
        sValue = Replace(sValue, "o", "0")
        sValue = Replace(sValue, "I", "1")
        sValue = Replace(sValue, "C", "0")
        sValue = Replace(sValue, "c", "0")
        sValue = Replace(sValue, "S", "5")
        sValue = Replace(sValue, "s", "5")
        sValue = Replace(sValue, "(", "1")
        sValue = Replace(sValue, ")", "1")
        sValue = Replace(sValue, "z", "2")
        sValue = Replace(sValue, "Z", "2")
        sValue = Replace(sValue, "B", "8")

        sValue = Replace(sValue, "z", "2")
        sValue = Replace(sValue, "b", "0")
        sValue = Replace(sValue, "d", "0")
        sValue = Replace(sValue, "e", "3")
        sValue = Replace(sValue, "h", "4")
        sValue = Replace(sValue, "j", "1")
        sValue = Replace(sValue, "q", "0")
        sValue = Replace(sValue, "t", "1")
        sValue = Replace(sValue, "v", "0")
        sValue = Replace(sValue, "u", "0")


        sOut = ""

        iLen = Len(sValue) - 1

        For i = 0 To iLen
            ' Unlike FixNumber, "$" is kept and "+" and "," are dropped, so "l,25O" becomes
            ' "1250".
            If InStr("123456789.0-$", sValue.Chars(i)) > 0 Then sOut &= sValue.Chars(i)
        Next


        If sOut = "" Then sOut = "0"

        FixCurrency = sOut
    End Function

    ''' <summary>
    ''' Converts erroneous string of bad numbers into a real number
    ''' </summary>
    Public Function FixCreditCard(ByVal sValue As String) As String
        Dim sOut As String
        Dim i As Integer
        Dim iLen As Integer


        ' This mapping differs from FixNumber: "b" and "s" become 3 and 2 here. There is no
        ' IsNumeric shortcut, so even clean input is regrouped.
        sValue = Replace(sValue, "l", "1")
        sValue = Replace(sValue, "i", "1")
        sValue = Replace(sValue, "|", "1")
        sValue = Replace(sValue, "/", "1")
        sValue = Replace(sValue, "\", "1")
        sValue = Replace(sValue, "z", "2")
        sValue = Replace(sValue, "b", "3")
        sValue = Replace(sValue, "d", "0")
        sValue = Replace(sValue, "e", "3")
        sValue = Replace(sValue, "h", "4")
        sValue = Replace(sValue, "j", "1")
        sValue = Replace(sValue, "o", "0")
        sValue = Replace(sValue, "q", "0")
        sValue = Replace(sValue, "s", "2")
        sValue = Replace(sValue, "t", "1")


        sOut = ""

        iLen = Len(sValue) - 1

        For i = 0 To iLen
            If InStr("1234567890", sValue.Chars(i)) > 0 Then sOut = sOut & sValue.Chars(i)

            ' Lengths are checked after every character. A space goes in once 4, 9 or 14
            ' characters are built, and the loop stops at 19 to 21, so at most 16 digits come out:
            ' "4ll1222233334444x" gives "4111 2222 3333 4444".
            Select Case Len(sOut) - 4
                Case 0, 5, 10
                    sOut = sOut & " "

                Case 15, 16, 17
                    Exit For

                Case Else
            End Select
        Next

        FixCreditCard = sOut
    End Function

    ''' <summary>
    ''' Converts erroneous string of bad numbers into a real number
    ''' </summary>
    Public Function FixZip(ByVal sValue As String) As String
        Dim sOut As String
        Dim i As Integer
        Dim iLen As Integer

        sValue = Replace(sValue, "l", "1")
        sValue = Replace(sValue, "i", "1")
        sValue = Replace(sValue, "|", "1")
        sValue = Replace(sValue, "/", "1")
        sValue = Replace(sValue, "\", "1")
        sValue = Replace(sValue, "z", "2")
        sValue = Replace(sValue, "b", "3")
        sValue = Replace(sValue, "d", "0")
        sValue = Replace(sValue, "e", "3")
        sValue = Replace(sValue, "h", "4")
        sValue = Replace(sValue, "j", "1")
        sValue = Replace(sValue, "o", "0")
        sValue = Replace(sValue, "q", "0")
        sValue = Replace(sValue, "s", "2")
        sValue = Replace(sValue, "t", "1")


        sOut = ""

        iLen = Len(sValue) - 1

        For i = 0 To iLen
            If InStr("1234567890", sValue.Chars(i)) > 0 Then

                ' The length is checked before each digit is appended. At 5 a hyphen goes in and
                ' at 10 the loop stops, so "l234567890" gives "12345-6789", and five digits stay
                ' without a hyphen.
                Select Case Len(sOut) - 5
                    Case 0
                        sOut = sOut & "-"
                    Case 5
                        Exit For
                    Case Else
                End Select
                sOut = sOut & sValue.Chars(i)
            End If

        Next

        FixZip = sOut
    End Function

#Region "Dates and Times"
    ''' <summary>
    ''' Splits sDateTime at the first space, fixes the date part and the time
    ''' part separately and joins them again. Without a space the whole string
    ''' is treated as a date.
    ''' </summary>
    Public Function FixDateTime(ByVal sDateTime As String) As String
        Dim i As Integer
        Dim sDate, sTime As String

        i = InStr(sDateTime, " ")
        If i = 0 Then
            'This is just the date
            FixDateTime = fixdate(sDateTime)
            Exit Function
        End If
        ' Break the date and the time into two variables
        sDate = Mid(sDateTime, 1, i - 1)
        ' Only the first space splits the value. Everything after it, further spaces included,
        ' goes to the time part.
        sTime = Mid(sDateTime, i + 1)

        'Fix the date
        sDate = fixdate(sDate)
        'Fix the time without adding the PM/AM indicator
        sTime = fixtime(sTime, False)

        'Create a space between time for a 10:30pm format.
        If Len(sTime) = 5 And Len(sDate) > 0 Then sTime = " " & sTime
        'Patch together the FixeDate and FixTime together
        FixDateTime = sDate & sTime
    End Function


    ''' <param name="sTime">Time to check. Ahh duh</param>
    ''' <param name="bColon">Include a colon? Ahh duh</param>
    ''' <returns>Any string value</returns>
    ''' <remarks>
    ''' Checks if the military time sTime is a valid 24 hour military time
    ''' and if it is, returns the value in HHMM format. If bColon = True then
    ''' the colon will be inserted where normally a court clerk would put it.
    ''' HHMMh = Hour
    ''' HHMMm = Minutes
    ''' </remarks>
    Public Function CheckMilitaryTime(ByVal sTime As String, Optional ByVal bColon As Boolean = False) As String
        Dim sTemp As String
        Dim bIsTime As Boolean
        Dim i As Integer
        Dim sFirstDigit As String
        Dim sSecondDigit As String
        Dim sThirdDigit As String
        Dim sLastTwo As String
        ' Colons are stripped first, so "9:30" and "930" are both read as "0930".
        sTime = Replace(sTime, ":", "")
        ' Concatenating "" turns Nothing into an empty string, which then returns "" without a
        ' message.
        sTemp = sTime & ""
        If Len(sTemp) = 0 Then
            CheckMilitaryTime = ""
            Exit Function
        End If
        bIsTime = True

        Do
            'the first digit will be the 1st digit of hours
            Select Case Len(sTemp)
                Case 4
                ' Three digits mean a one-digit hour, padded to four.
                Case 3
                    sTemp = "0" & sTemp
                Case Else
                    bIsTime = False
                    Exit Do
            End Select
            'Break up the time into it's integral parts
            sFirstDigit = Mid(sTemp, 1, 1)

            'Check the military time
            Select Case sFirstDigit
                Case "0", "1"
                    'the first digit of the minutes can't be more than 5
                    sSecondDigit = Mid(sTemp, 3, 1)
                    Select Case sSecondDigit
                        Case "0", "1", "2", "3", "4", "5"

                        Case Else
                            bIsTime = False
                    End Select


                ' Hours starting with 2 allow 20 to 23 with any valid minutes, and 24 only as
                ' 2400.
                Case "2"
                    'the second digit can't be more than 4, if it's 0 to 3 then the third digit can't be more than 5
                    sSecondDigit = Mid(sTemp, 2, 1)
                    Select Case sSecondDigit
                        Case "0", "1", "2", "3"
                            'This means the 3rd digit can't be greater than 5
                            sThirdDigit = Mid(sTemp, 3, 1)
                            Select Case sThirdDigit
                                Case "0", "1", "2", "3", "4", "5"
                                Case Else
                                    bIsTime = False
                            End Select
                        Case "4"
                            'This means the 3rd and 4th digit can't be greater than 00

                            sLastTwo = Mid(sTemp, 3, 2)
                            If sLastTwo <> "00" Then bIsTime = False
                        Case Else
                            bIsTime = False
                    End Select

                    If bIsTime = False Then Exit Do

                Case Else
                    bIsTime = False
                    Exit Do
            End Select

            ' The loop runs once; Exit Do only serves as an early way out of the checks.
            Exit Do
        Loop

        CheckMilitaryTime = sTemp
        ' Invalid input shows a modal message box and then returns an empty string.
        If bIsTime = False Then
            MsgBox("Please enter a Military Time in the format: HHMM", MsgBoxStyle.Exclamation, "Input Error")
            CheckMilitaryTime = ""
        ElseIf bColon = True Then
            ' With bColon the four digits are split two and two, so "930" gives "09:30".
            CheckMilitaryTime = Mid(sTemp, 1, 2) & ":" & Mid(sTemp, 3)
        End If
    End Function


#End Region

End Module
