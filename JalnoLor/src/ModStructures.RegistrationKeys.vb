Option Compare Text


Partial Module ModStructures

    ''' <summary>
    ''' Current application mode, compared in ValidateRegistrationKey and used by
    ''' CreateRegistrationCode to pick its three-letter suffix.
    ''' </summary>
    Public AppMode As Integer

    Public TotalErrors As Integer

    Function fixtime(ByVal sTime As String, Optional ByVal bColon As Boolean = False) As String

        fixtime = CheckMilitaryTime(sTime, bColon)

    End Function

    ''' <summary>
    ''' Wraps the text in two Chr(222) markers, takes one byte per character, reverses the bytes and
    ''' Base64-encodes them without the "=" padding; Decrypt undoes each of these steps.
    ''' </summary>
    Public Function Encrypt(ByVal InString As String) As String
        InString = Chr(222) & InString & Chr(222)
        ' The array bound is Len(InString), so there is one more slot than characters, and that
        ' last slot stays zero; after Array.Reverse the zero byte comes first.
        Dim Buffer(Len(InString)) As Byte
        For Cnt = 0 To Len(InString) - 1
            Buffer(Cnt) = Asc(Mid(InString, Cnt + 1, 1))
        Next
        Array.Reverse(Buffer)
        Encrypt = Convert.ToBase64String(Buffer)
        Encrypt = Replace(Encrypt, "=", "")
    End Function

    ''' <summary>
    ''' Returns "" for empty input, and on any exception the Catch leaves the function's default
    ''' result, Nothing.
    ''' </summary>
    Public Function Decrypt(ByVal InString As String) As String
        Try
            Dim Buffer() As Byte
            Dim Cnt As Integer, InString2 As String
            If Len(InString) = 0 Then
                Decrypt = ""
                Exit Function
            End If
            ' Restores the "=" padding that Encrypt stripped, because FromBase64String needs a
            ' length that is a multiple of 4.
            Select Case Len(InString) Mod 4
                Case 2
                    InString = InString & "=="
                Case 3
                    InString = InString & "="
            End Select
            Buffer = Convert.FromBase64String(InString)
            Array.Reverse(Buffer)
            For Cnt = 0 To UBound(Buffer)
                InString2 &= Chr(Buffer(Cnt))
            Next
            ' Reversed, the bytes read marker, text, marker, zero byte. For "ab" that is 5
            ' characters, so Mid$(…, 2, 5 - 3) returns "ab", dropping both markers and the zero.
            Decrypt = Mid$(InString2, 2, Len(InString2) - 3)
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Undoes the marking from CreateRegistrationCode, where "-" means the next letter was lower
    ''' case, then decodes the bytes in reverse and keeps only the nonzero ones.
    ''' </summary>
    Public Function GetComputerName(ByVal InString As String) As String
        Dim KeepNext As Boolean, sTemp As String
        For Cnt = 0 To Len(InString) - 1
            If InString(Cnt) = "-" Then
                KeepNext = True
            Else
                If KeepNext Then
                    sTemp &= LCase(InString(Cnt))
                Else
                    sTemp &= InString(Cnt)
                End If
                KeepNext = False
            End If
        Next
        InString = sTemp
        sTemp = ""
        Select Case Len(InString) Mod 4 '4 characters = 3 bytes
            Case 2
                InString = InString & "=="
            Case 3
                InString = InString & "="
        End Select
        Dim Buffer() As Byte = Convert.FromBase64String(InString)
        Array.Reverse(Buffer)
        For Cnt = 0 To UBound(Buffer)
            If Buffer(Cnt) > 0 Then
                sTemp &= Chr(Buffer(Cnt))
            End If
        Next
        Return sTemp
    End Function

    ''' <summary>
    ''' Builds this machine's expected key from its registration code, using the given computer name
    ''' or, if none is given, the local computer name.
    ''' </summary>
    Public Function GetValidKey(Optional ByVal sComputerName As String = "") As String
        Dim sCode As String
        Dim s As New System.Text.StringBuilder("UXA")
        Try
            If sComputerName = "" Then
                sComputerName = System.Windows.Forms.SystemInformation.ComputerName
            End If
            sCode = CreateRegistrationCode(sComputerName)
            ' Padding with W keeps positions 2 to 8 present when the code is short.
            If Len(sCode) < 8 Then

                sCode &= "WWWWWWWW"
            End If


            ' The code's characters are picked out of order between fixed letters. For a code
            ' "ABCDEFGH" the key is "UXACBHQFDEGBKL".
            s.Append(Mid$(sCode, 3, 1))
            s.Append(Mid$(sCode, 2, 1))
            s.Append(Mid$(sCode, 8, 1))
            s.Append("Q")
            s.Append(Mid$(sCode, 6, 1))

            s.Append(Mid$(sCode, 4, 1))
            s.Append(Mid$(sCode, 5, 1))
            s.Append(Mid$(sCode, 7, 1))
            s.Append("BKL")
            'Now Handle RecurringRegistration
            If ModGlobals.iRecurringRegistration > 0 Then
                ' The recurring-registration number goes after "BKL", so the key changes when that
                ' number changes.
                s.Append(ModGlobals.iRecurringRegistration)
            End If

        Catch ex As Exception

        End Try
        ' An exception inside the Try still returns whatever was appended, at least "UXA".
        Return s.ToString
    End Function

    Public Function ValidateRegistrationKey(ByVal sKey As String, ByVal sAppMode As String) As Boolean
        ' One fixed literal key is accepted outright, with no machine comparison and no settings
        ' saved.
        If sKey = "MASTER_KEY_PLACEHOLDER" Then
            Return True
        Else
            Dim SaveKey As String
            SaveKey = GetValidKey()
            ' An empty mode means the current AppMode. A non-numeric mode becomes 0 and passes
            ' only if AppMode is 0 or less.
            If Len(sAppMode) = 0 Then sAppMode = AppMode.ToString

            Dim sKey2 As Integer
            If IsNumeric(sAppMode) Then
                sKey2 = CInt(sAppMode)
            Else
                sKey2 = 0
            End If
            ' Option Compare Text makes this key comparison case-insensitive.
            If sKey = SaveKey And sKey2 >= AppMode Then
                ValidateRegistrationKey = True
                Try
                    ' Saves to the local machine registry first. If that throws, the same values
                    ' go to the per-user settings.
                    SaveLocalmachineRegistrySetting("JalnoLor", "Options", "StartMode", SaveKey)
                    SaveLocalmachineRegistrySetting("JalnoLor", "Options", "AppMode", AppMode)


                Catch ex As Exception
                    SaveSetting("JalnoLor", "Options", "StartMode", SaveKey)
                    SaveSetting("JalnoLor", "Options", "AppMode", AppMode)


                End Try


            Else
                ValidateRegistrationKey = False
                MsgBox("Invalid Registration key! Application will End!", MsgBoxStyle.Critical, "Please contact JalnoLor for Valid Key")

            End If
        End If

    End Function

    Public Function ValidateRegistrationKeyOLD(ByVal sCode As String, ByVal sKey As String, ByVal sDate As String, ByVal sAppMode As String) As Boolean

    End Function

    ''' <summary>
    ''' Encodes the name the way Encrypt does, without markers, so one trailing zero byte leads
    ''' after the reverse. Lower-case output is marked with "-", then the recurring number and a
    ''' mode tag are added.
    ''' </summary>
    Public Function CreateRegistrationCode(ByVal InString As String) As String
        Dim Buffer(Len(InString)) As Byte
        For Cnt = 0 To Len(InString) - 1
            Buffer(Cnt) = Asc(Mid(InString, Cnt + 1, 1))
        Next
        Array.Reverse(Buffer)
        Dim s As String = Convert.ToBase64String(Buffer)
        Dim RetVal As String
        For Cnt = 0 To Len(s) - 1
            ' Characters that UCase leaves as they are get copied unchanged. Every other character
            ' is written as "-" plus its upper-case form.
            If s(Cnt) = UCase(s(Cnt)) Then
                RetVal &= s(Cnt)
            Else

                RetVal &= "-" & UCase(s(Cnt))
            End If
        Next
        RetVal = Replace(RetVal, "=", "")
        If iRecurringRegistration > 0 Then
            RetVal &= iRecurringRegistration.ToString
        End If
        ' Modes without a case here, such as 0 or 4, get "XXX".
        Select Case AppMode
            Case 1
                RetVal &= "KDS"
            Case 2
                RetVal &= "OWT"
            Case 3
                RetVal &= "RHT"
            Case 5
                RetVal &= "VIF"
            Case Else
                RetVal &= "XXX"
        End Select

        Return RetVal
    End Function

    Public Function GetComputernamefromRegistrationCode(ByVal sCode As String) As String
        ' Drops the three-letter mode suffix. A recurring number, if one was appended, is not
        ' removed.
        Dim sVerificationLetters As String = Mid(sCode, 1, Len(sCode) - 3)
        sCode = ""
        For Cnt = 0 To Len(sVerificationLetters) - 1
            If sVerificationLetters(Cnt) = "-" Then
                ' Advancing Cnt skips the "-" itself, so the letter after it is added in lower
                ' case.
                Cnt = Cnt + 1
                sCode &= LCase(sVerificationLetters(Cnt))
            Else
                sCode &= sVerificationLetters(Cnt)
            End If
        Next
        Select Case Len(sCode) Mod 4 '4 characters = 3 bytes
            Case 2
                sCode = sCode & "=="
            Case 3
                sCode = sCode & "="
        End Select
        sVerificationLetters = ""
        Dim Buffer() As Byte = Convert.FromBase64String(sCode)
        Array.Reverse(Buffer)
        ' Unlike GetComputerName, zero bytes are kept here.
        For Cnt = 0 To UBound(Buffer)


            sVerificationLetters &= Chr(Buffer(Cnt))
        Next

        Return sVerificationLetters

    End Function

    ''' <summary>
    ''' Keeps every other character after removing dashes and raises each by two code points, with
    ''' digits and capitals wrapping. For "8AZB", '8' becomes '0' and 'Z' becomes 'B', giving "0B",
    ''' which is reversed to "B0".
    ''' </summary>
    Public Function CreateRegistrationKey(ByVal InString As String) As String
        InString = Replace(InString, "-", "")

        Dim sTemp As String
        ' With an odd length, the last character is never read.
        For Cnt = 0 To Len(InString) - 2 Step 2
            ' 58 and 59 are one and two past '9', and 91 and 92 are one and two past 'Z'. They
            ' wrap to '0', '1', 'A' and 'B'.
            Select Case Asc(InString(Cnt)) + 2
                Case 58
                    sTemp &= Chr(80 - 32)
                Case 59
                    sTemp &= Chr(81 - 32)
                Case 91
                    sTemp &= Chr(97 - 32)
                Case 92
                    sTemp &= Chr(98 - 32)
                Case Else
                    sTemp &= Chr(Asc(InString(Cnt)) + 2)
            End Select
        Next
        Dim Buffer() As Char = sTemp.ToCharArray
        Array.Reverse(Buffer)
        Dim RetVal As String
        For Cnt = 0 To UBound(Buffer)
            RetVal &= Buffer(Cnt)
        Next

        Return RetVal
    End Function

    ''' <summary>
    ''' Takes the part after the last backslash and cuts it at the second dot if there is one,
    ''' otherwise at the first. "C:\a\report.v1.pdf" gives "report.v1", and "x.pdf" gives "x".
    ''' </summary>
    Public Function GetShortFilename(ByVal sFilename As String) As String
        Dim arr() As String
        arr = Split(sFilename, "\")
        Array.Reverse(arr)
        sFilename = arr(0)
        Dim iPos As Integer
        iPos = InStr(sFilename, ".")
        If iPos > 0 Then
            Dim iPos2 As Integer
            iPos2 = InStr(iPos + 1, sFilename, ".")
            If iPos2 > 0 Then
                sFilename = Mid$(sFilename, 1, iPos2 - 1)
            Else
                sFilename = Mid$(sFilename, 1, iPos - 1)

            End If
        End If
        GetShortFilename = sFilename

    End Function

    ''' <summary>
    ''' Text containing "{}", or "{" when CopyPasteOK is set, is returned unchanged. Otherwise
    ''' spaces become underscores and only characters from the allowed list are kept.
    ''' </summary>
    Function CreateValidXMLTag(ByVal strXML As String, Optional ByVal CopyPasteOK As Boolean = False) As String
        On Error Resume Next
        ' Remove all spaces
        If InStr(strXML, "{}") > 0 Then
            CreateValidXMLTag = strXML
            Exit Function
        End If
        If InStr(strXML, "{") > 0 And CopyPasteOK = True Then
            CreateValidXMLTag = strXML
            Exit Function
        End If
        strXML = Replace(strXML, " ", "_")
        Dim c As Integer

        Dim strout As String
        For c = 0 To Len(strXML)
            If InStr("~ABCDEFGHIJKLMNOPQRSTUVWXYZ1234567890_", strXML(c)) > 0 Then
                strout = strout & strXML(c)
                ' Clearing an all-digit prefix stops a tag from starting with a number. "12 AB"
                ' gives "_AB".
                If IsNumeric(strout) Then
                    strout = ""
                End If
            End If
        Next
        CreateValidXMLTag = strout
    End Function

End Module
