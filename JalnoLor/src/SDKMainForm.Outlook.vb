Option Compare Text

Imports System.IO
Imports System.Runtime.InteropServices
Imports Outlook = Microsoft.Office.Interop.Outlook


Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Scans the unread messages in the Inbox of the session's first top-level folder and acts on
    ''' at most one recognised submission per call. A web-form submission is forwarded to a fixed
    ''' list, and a key request gets a reply carrying a generated key. Each message the method acts
    ''' on is marked read, so a later call moves on to the next one. Messages with other subjects
    ''' are left unread and skipped.
    ''' </summary>
    Private Sub OutlookFolderSearch()
        'This code searches the body of any unread emails flagged as submissions to the online information request and forwards them

        Dim oApp As New Outlook.Application
        Dim oUnreadItems As Outlook.Items
        Dim oMail As Outlook.MailItem
        Dim oFvLMail As Outlook.MailItem
        Dim oEmailAdd As String
        Dim i As Integer

        ' Restrict returns only the items whose Unread flag is True, so the loop below never sees
        ' messages already handled by an earlier call.
        oUnreadItems = oApp.Session.Folders.Item(1).Folders.Item("Inbox").Items.Restrict("[Unread] = True")


        Dim names(oUnreadItems.Count * 2) As String
        Dim EmailBody As String
        Dim holdEmailBody As String
        Dim holdEmailSubject As String
        Dim colNames(oUnreadItems.Count * 2) As String
        Dim HowLoop As Integer = 1
        Dim po As Integer
        Dim pp As Integer
        Dim userInput As String
        Dim holdUserInput As String
        Dim removeList As String
        Dim NotDoneList As String
        Dim lookFor As String

        ' Outlook item collections are 1-based, so the loop runs from 1 to Count rather than from
        ' 0.
        For i = 1 To oUnreadItems.Count
            ' Clamps the index to the collection's current count before it is used with Item.
            If i > oUnreadItems.Count Then
                i = oUnreadItems.Count
            End If

            oMail = oUnreadItems.Item(i)

            EmailBody = oMail.Body
            Dim emailSubject As String = oMail.Subject

            ' Option Compare Text makes this equality and the InStr searches below
            ' case-insensitive, so a subject that differs only in letter case still matches.
            If emailSubject = "Submission: Online Information Request Form" Then
                Dim strTemp1 As String = oMail.Body

                'Searches for the email address in the body of the email associated with the initial submission
                Dim nStart As Integer
                Dim nEnd As Integer
                Dim strEmailAddress As String
                Dim strReqPhone As String
                ' Takes the text from the "email:" label to the end of its line; without a label,
                ' nStart is 0 and the guard below skips extraction, leaving strEmailAddress as
                ' Nothing.
                nStart = InStr(strTemp1, "email:")
                nEnd = InStr(nStart + 1, strTemp1, vbCrLf)
                If nStart > 0 And nEnd > nStart Then
                    nStart = nStart + 7
                    strEmailAddress = Mid(strTemp1, nStart, nEnd - nStart)
                    ' A value without "@" marks the message with the red category and as read,
                    ' then ends the whole scan without forwarding it.
                    If InStr(strEmailAddress, "@") = 0 Then
                        oMail.Categories = "Red Category"
                        oMail.UnRead = False
                        Exit Sub
                    End If
                End If

                ' The phone value is extracted the same way as the email, with the same
                ' 7-character offset past "phone:".
                nStart = InStr(strTemp1, "phone:")
                nEnd = InStr(nStart + 1, strTemp1, vbCrLf)
                If nStart > 0 And nEnd > nStart Then
                    nStart = nStart + 7
                    strReqPhone = Mid(strTemp1, nStart, nEnd - nStart)
                    ' Only the second character of the phone value is checked. Anything other than
                    ' a digit, space, parenthesis or hyphen there flags the message red and ends
                    ' the scan.
                    Select Case Mid(strReqPhone, 2, 1)
                        Case "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", " ", "(", ")", "-"
                        Case Else
                            oMail.Categories = "Red Category"
                            oMail.UnRead = False
                            Exit Sub
                    End Select
                End If

                ' If neither label was found, both variables are still Nothing and compare as
                ' equal, so a submission with no email and no phone is also flagged red rather
                ' than forwarded.
                If strReqPhone = strEmailAddress Then
                    oMail.Categories = "Red Category"
                    oMail.UnRead = False
                    Exit Sub
                End If

                ' Builds a plain-text forward whose body copies the original sender, sent time,
                ' recipient and subject as an "Original Message" header above the submitted text.
                oFvLMail = CType(oApp.CreateItem(Outlook.OlItemType.olMailItem), Outlook.MailItem)
                oFvLMail.To = "person1@company.example;person2@company.example;person3@company.example"
                oFvLMail.BodyFormat = Outlook.OlBodyFormat.olFormatPlain
                With oFvLMail
                    .Body = "I got it!" & vbCrLf & vbCrLf & vbCrLf & "-----Original Message-----" & vbCrLf & "From: webform@webhost.example [mailto:" & "webform@webhost.example] On Behalf Of " & oMail.SentOnBehalfOfName & vbCrLf & "Sent: " & oMail.SentOn.ToLongDateString & " " & oMail.SentOn.ToLongTimeString & vbCrLf & "To: sales@company.example" & vbCrLf & "Subject: Submission: Online Information Request Form" & vbCrLf & vbCrLf & oMail.Body
                End With
                oFvLMail.Subject = "FW: " & emailSubject
                oFvLMail.Send()
                ' Marking the original as read after sending keeps it out of the Restrict filter
                ' on the next call; Exit Sub then stops after this single forward.
                oMail.UnRead = False
                Exit Sub
            ElseIf emailSubject = "Registration Key Request" Then
                Dim strSoftCode As String
                Dim strTemp1 As String = oMail.Body
                Dim nSoftCode As Integer
                ' "Software Code: " is 15 characters long, so the code starts at nSoftCode + 15
                ' and exactly 10 characters are taken. Shorter text at the end of the body yields
                ' fewer characters.
                nSoftCode = InStr(strTemp1, "Software Code: ")
                ' When the label is missing, no reply is sent and the message stays unread, so the
                ' loop moves on to the next unread item.
                If nSoftCode > 0 Then
                    strSoftCode = Mid(strTemp1, nSoftCode + 15, 10)
                    ' The 10-character code is replaced by GenerateKey's result, which is appended
                    ' straight after the colon in the reply body.
                    strSoftCode = GenerateKey(strSoftCode)

                    Dim RegKeyResponse As Outlook.MailItem = CType(oApp.CreateItem(Outlook.OlItemType.olMailItem), Outlook.MailItem)
                    ' The reply goes back to the request's sender address, with a fixed blind
                    ' copy, and quotes the original message beneath the key.
                    RegKeyResponse.To = oMail.SenderEmailAddress
                    RegKeyResponse.BCC = "person4@company.example"
                    RegKeyResponse.BodyFormat = Outlook.OlBodyFormat.olFormatPlain
                    With RegKeyResponse
                        .Body = "Thank you!  This is your Registration Key:" & strSoftCode & vbCrLf & vbCrLf & vbCrLf & "-----Original Message-----" & vbCrLf & "From: " & oMail.SenderEmailAddress & vbCrLf & "Sent: " & oMail.SentOn.ToLongDateString & " " & oMail.SentOn.ToLongTimeString & vbCrLf & "To: registration@company.example" & vbCrLf & "Subject: Registration Key Request" & vbCrLf & vbCrLf & oMail.Body
                    End With
                    RegKeyResponse.Subject = "RE: " & emailSubject
                    RegKeyResponse.Send()
                    oMail.UnRead = False
                    Exit Sub
                End If

            End If
        Next

    End Sub

    ''' <summary>
    ''' Saves the currently open document to an .ActInk file, attaches it to a new message, and
    ''' displays the message for the user to finish and send. An empty display name saves over the
    ''' open file's own path instead of making a copy under the user's documents folder.
    ''' </summary>
    Public Sub SendEmailThroughOutlook(ByVal sTo As String, ByVal sBody As String, ByVal sDisplayName As String, ByVal sSubject As String, Optional ByVal sLocation As String = "")
        Try

            sDisplayName = FixFileName(sDisplayName)

            Dim mail As Outlook.MailItem
            Dim oApp As New Outlook.Application
            Dim xAttach As Outlook.Attachment
            Dim sActInkfile As String
            Dim sFileName As String
            Dim bDeleteFile As Boolean
            Dim sTempFile As String

            mail = oApp.CreateItem(Outlook.OlItemType.olMailItem)

            ' Without an open document there is nothing to attach, so the method stops after
            ' warning the user; the message already created is never shown.
            If MYfrmxml Is Nothing Then
                MsgBox("File not open for email.", MsgBoxStyle.Critical, "Open file to email")
                Exit Sub
            End If

            sActInkfile = MYfrmxml.MyFileName


            sTempFile = GetMyDocumentsJalnoLorPath()
            ' With no display name, the temporary path is the open file's own name, so the save
            ' below rewrites that file in place.
            If Len(sDisplayName) = 0 Then
                sDisplayName = sActInkfile
                sTempFile = sDisplayName
            Else
                sTempFile = sTempFile & "\" & sDisplayName & ".ActInk"
            End If
            bDeleteFile = False
            ' bDeleteFile records that a file already existed at this path before the save; such a
            ' file is kept afterwards, and only a file this method created is removed.
            If IO.File.Exists(sTempFile) = True Then
                Kill(sTempFile)
                bDeleteFile = True
            End If

            MYfrmxml.SaveActInk(sTempFile)
            ' The attachment is added only if the save actually produced a file; otherwise the
            ' user is told and no message is shown.
            If IO.File.Exists(sTempFile) = True Then

                With mail
                    xAttach = .Attachments.Add(sTempFile)
                    .Subject = sSubject
                End With
            Else
                MsgBox("Could not find the attachment", MsgBoxStyle.Critical, "File not Found Error")
                Exit Sub
            End If

            ' Puts back the file name read before SaveActInk ran, so MyFileName ends the call as
            ' it began.
            MYfrmxml.MyFileName = sActInkfile

            If Len(sBody) > 0 Then
                mail.Body = sBody
            End If

            If Len(sTo) > 0 Then
                mail.To = sTo
            End If

            mail.Display()
            ' Removes the copy only when it did not exist before this call, so a pre-existing file
            ' at that path survives.
            If IO.File.Exists(sTempFile) = True And bDeleteFile = False Then
                Kill(sTempFile)
            End If

        Catch err As Exception
            ' Any failure, including Outlook being unavailable, is reported in a message box
            ' rather than passed to the caller.
            MsgBox(err.StackTrace & " - " & err.Message, MsgBoxStyle.Exclamation, "Email Error")
        End Try
    End Sub

    ''' <summary>
    ''' Attaches each named file to a new message and displays it. Empty names are skipped, and a
    ''' name that does not exist aborts the whole message before it is shown. Empty subject, body or
    ''' recipient arguments leave those fields unset for the user to fill in.
    ''' </summary>
    Public Sub SendFileThroughOutlook(ByVal sTo As String, ByVal sBody As String, ByVal sSubject As String, ByVal ParamArray aFileNames() As String)
        Try
            Dim mail As Outlook.MailItem
            Dim oApp As New Outlook.Application
            Dim xAttach As Outlook.Attachment

            mail = oApp.CreateItem(Outlook.OlItemType.olMailItem)
            For Each sFileName As String In aFileNames
                If Len(sFileName) > 0 Then
                    If IO.File.Exists(sFileName) = True Then
                        With mail
                            xAttach = .Attachments.Add(sFileName)
                        End With
                    Else
                        MsgBox("Could not find the attachment", MsgBoxStyle.Critical, "File not Found Error")
                        Exit Sub
                    End If
                End If
            Next

            If Len(sSubject) > 0 Then
                mail.Subject = sSubject
            End If

            If Len(sBody) > 0 Then
                mail.Body = sBody
            End If

            If Len(sTo) > 0 Then
                mail.To = sTo
            End If

            mail.Display()

        Catch err As Exception
            MsgBox(err.StackTrace & " - " & err.Message, MsgBoxStyle.Exclamation, "Email Error")
        End Try
    End Sub
    ''' <summary>
    ''' Saves the open document under the display name in the user's documents folder and mails it
    ''' with a fixed subject. It is sent at once when a recipient is given, and otherwise displayed
    ''' for the user. The temporary file is removed in both branches after the message has been sent
    ''' or shown.
    ''' </summary>
    Public Sub SendToFieldTech(ByVal sTo As String, ByVal sBody As String, ByVal sDisplayName As String)
        Const sSubject As String = "Workflow 6.1"
        Try

            sDisplayName = FixFileName(sDisplayName)

            Dim mail As Outlook.MailItem
            Dim oApp As New Outlook.Application
            Dim xAttach As Outlook.Attachment
            Dim sActInkfile As String
            Dim sFileName As String
            Dim sTempFile As String

            mail = oApp.CreateItem(Outlook.OlItemType.olMailItem)

            If MYfrmxml Is Nothing Then
                MsgBox("File not open for email.", MsgBoxStyle.Critical, "Open file to email")
                Exit Sub
            End If

            sActInkfile = MYfrmxml.MyFileName


            sTempFile = GetMyDocumentsJalnoLorPath()
            sTempFile = sTempFile & "\" & sDisplayName & ".ActInk"

            ' An old file at the same path is deleted first, so the existence check after
            ' SaveActInk reflects only the new save.
            If IO.File.Exists(sTempFile) = True Then
                Kill(sTempFile)
            End If

            MYfrmxml.SaveActInk(sTempFile)
            If IO.File.Exists(sTempFile) = True Then

                With mail
                    xAttach = .Attachments.Add(sTempFile)
                    .Subject = sSubject
                End With
            Else
                MsgBox("Could not find the attachment", MsgBoxStyle.Critical, "File not Found Error")
                Exit Sub
            End If

            MYfrmxml.MyFileName = sActInkfile

            If Len(sBody) > 0 Then
                mail.Body = sBody
            End If

            ' With a recipient the message goes out without user interaction; with none it is only
            ' displayed, because Send needs at least one address.
            If Len(sTo) > 0 Then
                mail.To = sTo
                mail.Send()
                If IO.File.Exists(sTempFile) = True Then
                    Kill(sTempFile)
                End If
            Else
                mail.Display()
                If IO.File.Exists(sTempFile) = True Then
                    Kill(sTempFile)
                End If
            End If
        Catch err As Exception
            MsgBox(err.StackTrace & " - " & err.Message, MsgBoxStyle.Exclamation, "Email Error")
        End Try
    End Sub


    ''' <summary>
    ''' Creates a one-hour meeting request for the recipients, attaches the saved document, and
    ''' opens it for review after saving it to the calendar.
    ''' </summary>
    Public Sub SendToFieldTech(ByVal sTo As String, ByVal sLocation As String, ByVal sStart As String, ByVal sTitle As String, ByVal sNotes As String, ByVal sDisplayName As String, Optional ByVal bGetMap As Boolean = False)

        bGetMap = False
        Dim oApp As New Outlook.Application
        Dim oAppt As Outlook.AppointmentItem

        oAppt = oApp.CreateItem(Outlook.OlItemType.olAppointmentItem)
        oAppt.Subject = sTitle
        oAppt.Location = sLocation
        ' Start and duration are set only when the text parses as a date. Otherwise Outlook's
        ' defaults for a new appointment stay in place, and the 60-minute duration is not applied.
        If IsDate(sStart) Then
            oAppt.Start = CDate(sStart)
            oAppt.Duration = 60
        End If

        oAppt.RequiredAttendees = sTo
        oAppt.ResponseRequested = True
        ' Setting olMeeting turns the appointment into a meeting request, so RequiredAttendees
        ' receive an invitation and, with ResponseRequested, are asked to reply.
        oAppt.MeetingStatus = Outlook.OlMeetingStatus.olMeeting
        oAppt.ReminderMinutesBeforeStart = 15
        oAppt.ReminderSet = True

        Dim sBaseFile As String
        Dim sMap As String

        ' Starting from an empty path means that if the documents-path lookup fails, the cleanup's
        ' File.Exists check finds nothing and deletes nothing.
        sBaseFile = ""
        ' Errors while saving or attaching are swallowed, so the appointment is still saved and
        ' shown, just without the attachment.
        Try

            sBaseFile = GetMyDocumentsJalnoLorPath()

            sBaseFile = sBaseFile & "\" & sDisplayName & ".ActInk"

            If IO.File.Exists(sBaseFile) = True Then
                Kill(sBaseFile)
            End If
            MYfrmxml.SaveActInk(sBaseFile)
            If IO.File.Exists(sBaseFile) = True Then
                oAppt.Attachments.Add(sBaseFile)
            End If

            If bGetMap = True Then
                sMap = GetMap(sLocation)
                If Len(sMap) > 0 Then
                    oAppt.Attachments.Add(GetMap(sLocation))
                End If
            End If

        Catch
            '/ ignore it
        End Try

        oAppt.Body = sNotes
        ' Saving before Display stores the item in the calendar even if the user then closes the
        ' window without sending.
        oAppt.Save()
        oAppt.Display()
        Try
            If IO.File.Exists(sBaseFile) = True Then
                Kill(sBaseFile)
            End If
        Catch
            '/ ignore it
        End Try
    End Sub

    ''' <summary>
    ''' Builds a task request for a single recipient with the saved document attached, then saves
    ''' and displays it, following the same save, attach and clean-up steps as the appointment
    ''' overload.
    ''' </summary>
    Public Sub SendTaskToFieldTech(ByVal sTo As String, ByVal sLocation As String, ByVal sStart As String, ByVal sTitle As String, ByVal sNotes As String, ByVal sDisplayName As String, Optional ByVal bGetMap As Boolean = False)
        bGetMap = False
        Dim oApp As New Outlook.Application
        Dim oTask As Microsoft.Office.Interop.Outlook.TaskItem
        oTask = oApp.CreateItem(Outlook.OlItemType.olTaskItem)
        oTask.Subject = sTitle
        If IsDate(sStart) Then oTask.StartDate = CDate(sStart)
        ' Assign turns the task into an assignable task request before the recipient is added to
        ' it.
        oTask.Assign()
        oTask.Recipients.Add(sTo)

        Dim sBaseFile As String
        Dim sMap As String

        sBaseFile = ""

        Try

            sBaseFile = GetMyDocumentsJalnoLorPath()

            sBaseFile = sBaseFile & "\" & sDisplayName & ".ActInk"

            If IO.File.Exists(sBaseFile) = True Then
                Kill(sBaseFile)
            End If
            MYfrmxml.SaveActInk(sBaseFile)
            If IO.File.Exists(sBaseFile) = True Then
                oTask.Attachments.Add(sBaseFile)
            End If

            If bGetMap = True Then
                sMap = GetMap(sLocation)
                If Len(sMap) > 0 Then
                    oTask.Attachments.Add(GetMap(sLocation))
                End If
            End If
        Catch
            '/ ignore it
        End Try
        oTask.Body = sNotes
        oTask.Save()
        oTask.Display()
        Try
            If IO.File.Exists(sBaseFile) = True Then
                Kill(sBaseFile)
            End If
        Catch
            '/ ignore it
        End Try
    End Sub

    ''' <summary>
    ''' Opens a browser window and hands it the destination so that form can load the directions.
    ''' </summary>
    Public Sub GetDirections(ByVal sTo As String)
        Dim xBrowser As New frmBrowser
        xBrowser.Show()
        xBrowser.GetDirections(sTo)
    End Sub

    ''' <summary>
    ''' Looks up the address in a browser dialog and writes the HTML captured in MapHTML to Map.HTML
    ''' in the user's documents folder. It returns that file's path, or an empty string when nothing
    ''' was captured or any step throws.
    ''' </summary>
    Public Function GetMap(ByVal sAddress As String) As String
        Try
            ' Reserved URL characters are percent-encoded and spaces turned into "+". For example,
            ' "1 Main St, #2" becomes "1+Main+St%2C+%232".
            sAddress = Replace(sAddress, "&", "%26")
            sAddress = Replace(sAddress, "#", "%23")
            sAddress = Replace(sAddress, ",", "%2C")
            sAddress = Replace(sAddress, " ", "+")

            Dim sFileName As String
            Dim sPath As String

            sPath = GetMyDocumentsJalnoLorPath()
            sPath = sPath & "\"

            sFileName = sPath & "Map.HTML"
            ' MapHTML is cleared before the dialog opens, so HTML left from an earlier lookup is
            ' never written out as this address's map.
            MapHTML = ""

            Dim xForm As New frmWebBrowser
            xForm.WebBrowser1.Navigate("http://maps.google.com/maps?f=q&hl=en&geocode=&time=&date=&ttype=&q=" & sAddress)
            ' ShowDialog blocks until the browser form closes, so MapHTML is read only after that
            ' form has finished.
            xForm.ShowDialog()


            If Len(MapHTML) > 0 Then
                ' A StreamWriter opened on a path overwrites an existing file, so each lookup
                ' replaces the previous Map.HTML.
                Dim pWriter As New IO.StreamWriter(sFileName)

                pWriter.Write(MapHTML)
                pWriter.Close()

                pWriter = Nothing
                Return sFileName
            Else
                Return ""
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function
End Class
