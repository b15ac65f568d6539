' Lets the user pick a patient folder under a master directory, either from calendar appointments
' or from a listing of that directory's subfolders. LoadOutLook reads yesterday's, today's or
' tomorrow's appointments from Outlook's default calendar and its subfolders. LoadList and
' SearchList list subfolders by first letter, by typed text or by last access time. The chosen
' radio button is saved as the "FolderSearchView" setting and restored on Load. btnViewChart turns
' the selected entry into a folder path, hands it to the main MDI form and fills that form's empty
' fields from the folder name. Option Compare Text makes the string comparisons below
' case-insensitive.
Option Compare Text

Imports Microsoft.Office.Interop

Public Class frmFolderSearch

    Public myMDIForm As SDKMainForm

    ''' <summary>
    ''' Guard flag: while it is True, the next radio-button CheckedChanged handler to run only
    ''' resets it to False and skips its work. This lets the error path in LoadOutLook switch the
    ''' radio button without loading the list a second time.
    ''' </summary>
    Private bLoaded As Boolean
    
    ''' <summary>
    ''' Setting Checked raises that button's CheckedChanged handler, which does the actual loading.
    ''' An unrecognised stored value checks no button, so the list stays empty until the user picks
    ''' a view.
    ''' </summary>
    Private Sub frmFolderSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim strView As String = GetSetting("JalnoLor", "Options", "FolderSearchView", "today")

        Select Case strView
            Case "viewall"
                rbAllPatients.Checked = True
            Case "bydate"
                rbLast20.Checked = True
            Case "yesterday"
                rbYesterday.Checked = True
            Case "today"
                rbToday.Checked = True
            Case "tomorrow"
                rbTomorrow.Checked = True
        End Select

    End Sub
    Private Sub LoadOutLook()

        Try


            Dim dtdate As Date
            Dim objApplication As Outlook._Application
            Dim objNamespace As Outlook._NameSpace
            Dim objFolder As Outlook.MAPIFolder
            Dim objCalItem As Microsoft.Office.Interop.Outlook.AppointmentItem
            Dim strItems() As String
            Dim objItems As Outlook.Items
            Dim lngCount As Integer
            Dim i As Integer
            Dim j As Integer
            Dim strSubfName As String
            Dim strFIlter As String = ""
            Dim strTime As String


            objApplication = New Microsoft.Office.Interop.Outlook.Application
            objNamespace = objApplication.Session
            objFolder = objNamespace.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderCalendar)

            strSubfName = objFolder.Name

            ' Yesterday and tomorrow are offsets from Today. Every other view, including the
            ' folder views, uses today's date.
            If rbTomorrow.Checked = True Then
                dtdate = DateAdd(DateInterval.Day, 1, Today())
            ElseIf rbYesterday.Checked = True Then
                dtdate = DateAdd(DateInterval.Day, -1, Today())
            Else
                dtdate = Today()
            End If


            ' The Restrict filter spans the whole chosen day. It becomes "[Start] >= '<short date>
            ' 12:00 AM' AND [Start] <= '<short date> 11:59 PM'", so the date text follows the
            ' current culture's short date format.
            strFIlter = "[Start] >= '" & dtdate.ToShortDateString & " 12:00 AM'" 'anytime during the day
            strFIlter = strFIlter & " AND [Start] <= '" & dtdate.ToShortDateString & " 11:59 PM'"


            objItems = objFolder.Items.Restrict(strFIlter)

            ' Only the default calendar's items are sorted by start time. Subfolder items further
            ' down are shown in whatever order Restrict returns them.
            objItems.Sort("[Start]")

            lngCount = objItems.Count


            Me.ListBox1.Items.Clear()
            ReDim strItems(lngCount)

            ' Outlook collections are 1-based, so the loop runs from 1 to Count.
            For i = 1 To lngCount
                objCalItem = objItems.Item(i)
                dtdate = objCalItem.Start

                strTime = dtdate.ToShortTimeString



                ' A start whose short time text equals "12:00 AM" is shown as "All Day". This
                ' matches only when the culture's short time format produces exactly that text.
                If strTime = "12:00 AM" Then strTime = "All Day"

                ' The " ~ " separator is what btnViewChart splits on to recover the subject as the
                ' folder name.
                Me.ListBox1.Items.Add(strTime & " ~ " & objCalItem.Subject)
            Next


            If objFolder.Folders.Count > 0 Then
                ' The combo is filled only once per form instance: a blank entry, "All", then
                ' every calendar subfolder name. Later reloads reuse that list.
                If Me.ComboBox1.Items.Count = 0 Then
                    Me.ComboBox1.Items.Add("")
                    Me.ComboBox1.Items.Add("All")
                    For i = 1 To objFolder.Folders.Count
                        Me.ComboBox1.Items.Add(objFolder.Folders.Item(i).Name)
                    Next
                End If

                For j = 1 To objFolder.Folders.Count
                    ' A subfolder is included when the combo is blank, "All", or names that
                    ' subfolder. The heading row is added only in the blank/"All" case, so a
                    ' single chosen subfolder is listed without a heading.
                    If Me.ComboBox1.Text = "" Or Me.ComboBox1.Text = "All" Or Me.ComboBox1.Text = objFolder.Folders.Item(j).Name Then

                        If Me.ComboBox1.Text = objFolder.Folders.Item(j).Name Then

                        Else

                            Me.ListBox1.Items.Add("APPOINTMENTS FOR " & UCase(objFolder.Folders.Item(j).Name & ""))

                        End If
                        objItems = objFolder.Folders.Item(j).Items.Restrict(strFIlter)

                        For i = 1 To objItems.Count
                            objCalItem = objItems.Item(i)

                            dtdate = objCalItem.Start
                            strTime = dtdate.ToShortTimeString
                            If strTime = "12:00 AM" Then strTime = "All Day"
                            Me.ListBox1.Items.Add(strTime & " ~ " & objCalItem.Subject)
                        Next
                    End If
                Next
            End If
        Catch ex As Exception
            ' Any failure in the Outlook path, such as Outlook being unavailable, falls back to
            ' the folder list. The All view is checked while bLoaded is True, so its handler does
            ' not run LoadList again.
            Try
                Call LoadList()
                bLoaded = True
                rbAllPatients.Checked = True
                bLoaded = False
            Catch ex2 As Exception

            End Try

        End Try

    End Sub
    ''' <summary>
    ''' An empty FirstLetter lists every subfolder. Otherwise only names starting with it are
    ''' listed. Errors are swallowed, and a failure before the list is cleared leaves the old
    ''' entries showing.
    ''' </summary>
    Private Sub LoadList(Optional ByVal FirstLetter As String = "")

        Try


            Dim strParentPath As String
            Dim strPath As String
            Dim strFiles() As String
            Dim strName() As String


            Dim i As Integer
            Dim dtDate As Date
            Dim dtDate2 As Date
            Dim bCheck As Boolean
            Dim strCheck As String

            strParentPath = GetSetting("JalnoLor", "Options", "PatientPath")

            strPath = GetMyDocumentsJalnoLorPath()

            ' With no stored PatientPath, the default master folder is created if missing. Unlike
            ' SearchList, the path is not saved back to the settings.
            If Len(strParentPath) = 0 Then
                strParentPath = strPath & "\My Master Folder"
                If Not System.IO.Directory.Exists(strParentPath) Then System.IO.Directory.CreateDirectory(strParentPath)
            End If

            If Len(FirstLetter) = 0 Then
                strFiles = System.IO.Directory.GetDirectories(strParentPath)
            Else
                strFiles = System.IO.Directory.GetDirectories(strParentPath, FirstLetter & "*")
            End If


            ' Bubble sort in newest-first order of last access time, repeating passes until a pass
            ' makes no swap. If folder B was accessed later than folder A, they swap, so B comes
            ' first. The whole list is kept, and an empty array skips the loop because UBound is
            ' -1.
            If rbLast20.Checked = True Then
                Do
                    bCheck = False
                    For i = 1 To UBound(strFiles)
                        dtDate = System.IO.Directory.GetLastAccessTime(strFiles(i - 1))
                        dtDate2 = System.IO.Directory.GetLastAccessTime(strFiles(i))
                        If dtDate < dtDate2 Then
                            strCheck = strFiles(i - 1)
                            strFiles(i - 1) = strFiles(i)
                            strFiles(i) = strCheck
                            bCheck = True

                        End If
                    Next

                Loop Until bCheck = False
            End If


            Me.ListBox1.Items.Clear()
            For i = 0 To UBound(strFiles)
                ' Only the last path segment, the folder name, is shown. btnViewChart rebuilds the
                ' full path from the master folder.
                strName = Split(strFiles(i), "\")
                Me.ListBox1.Items.Add(strName(UBound(strName)))
            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Every letter link shares this handler. The link's text becomes the name prefix passed to
    ''' LoadList.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel9.LinkClicked, LinkLabel8.LinkClicked, LinkLabel7.LinkClicked, LinkLabel6.LinkClicked, LinkLabel5.LinkClicked, LinkLabel4.LinkClicked, LinkLabel36.LinkClicked, LinkLabel35.LinkClicked, LinkLabel34.LinkClicked, LinkLabel33.LinkClicked, LinkLabel32.LinkClicked, LinkLabel31.LinkClicked, LinkLabel30.LinkClicked, LinkLabel3.LinkClicked, LinkLabel29.LinkClicked, LinkLabel28.LinkClicked, LinkLabel27.LinkClicked, LinkLabel26.LinkClicked, LinkLabel25.LinkClicked, LinkLabel24.LinkClicked, LinkLabel23.LinkClicked, LinkLabel22.LinkClicked, LinkLabel21.LinkClicked, LinkLabel20.LinkClicked, LinkLabel2.LinkClicked, LinkLabel19.LinkClicked, LinkLabel18.LinkClicked, LinkLabel17.LinkClicked, LinkLabel16.LinkClicked, LinkLabel15.LinkClicked, LinkLabel14.LinkClicked, LinkLabel13.LinkClicked, LinkLabel12.LinkClicked, LinkLabel11.LinkClicked, LinkLabel10.LinkClicked, LinkLabel1.LinkClicked
        Dim lnkLetter As LinkLabel = DirectCast(sender, LinkLabel)
        LoadList(lnkLetter.Text)

    End Sub

    Private Sub btnViewChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewChart.Click

        ' Heading rows added by LoadOutLook are not folders, so picking one does nothing.
        If CStr(Me.ListBox1.SelectedItem).StartsWith("APPOINTMENTS FOR ") Then
            Exit Sub
        End If

        Dim i As Integer
        Dim strPath As String
        Dim strReturn As String
        Dim strFile As String
        Try
            ' Visible MDI child windows are closed before switching folders, and errors while
            ' closing are ignored.
            If Me.myMDIForm.HasChildren Then

                Dim children() As Form = myMDIForm.MdiChildren
                For i = 0 To children.Length - 1
                    If children(i).Visible Then children(i).Close()
                Next
            End If
        Catch ex As Exception

        End Try


        strReturn = GetSetting("JalnoLor", "Options", "PatientPath", "")
        If Len(strReturn) = 0 Then strReturn = GetMyDocumentsJalnoLorPath() & "\My Master Folder"

        Try

            Call LoadAIIncomplete()

        Catch ex As Exception

        End Try


        Try


            strFile = Me.ListBox1.SelectedItem

            ' Appointment rows "time ~ subject" are reduced to the subject. For example, "9:00 AM
            ' ~ 33-Smith, John" becomes "33-Smith, John". Only the text between the first and
            ' second " ~ " is kept.
            If InStr(strFile, " ~ ", CompareMethod.Text) > 0 Then
                Dim str_Renamed() As String
                str_Renamed = Split(strFile, " ~ ", , CompareMethod.Text)
                strFile = str_Renamed(1)
            End If

        Catch ex As Exception

        End Try

        strFile = ModGlobals.FixFileName(strFile)

        strPath = strReturn & "\" & strFile & ""

        ' Choosing an appointment, or a name added by btnAddFolder, creates its folder on the
        ' spot.
        If Not System.IO.Directory.Exists(strPath) Then System.IO.Directory.CreateDirectory(strPath)


        ' The folder is set on the main form before ResetGlobalVariables runs. The watcher is
        ' pointed at it afterwards.
        Me.myMDIForm.MyPatientFolder = strPath

        SaveSetting("JalnoLor", "Options", "FolderPath", strPath)

        Call myMDIForm.ResetGlobalVariables()

        Me.myMDIForm.PatientFolderWatcher.Path = Me.myMDIForm.MyPatientFolder
        Me.myMDIForm.PatientFolderWatcher.NotifyFilter = IO.NotifyFilters.CreationTime Or IO.NotifyFilters.FileName Or IO.NotifyFilters.LastAccess Or IO.NotifyFilters.LastWrite
        Me.myMDIForm.PatientFolderWatcher.EnableRaisingEvents = True

        ' Non-numeric names are parsed into name and number fields; purely numeric names fill only
        ' folder_number and case_number. Fields are written only when empty. A number field is
        ' also replaced when its current value is non-numeric and the parsed value is numeric.
        Select Case True
            Case Not IsNumeric(strFile)

                'e.g. 33 - Last, First M or 50-Last, First


                If InStr(strFile, ",", CompareMethod.Text) > 1 Then
                    ' The name must contain exactly one comma, not in the first position, or
                    ' nothing is assigned. The text after the comma keeps its leading space:
                    ' "33-Smith, John" gives the first name " John".
                    Dim strSeps() As String = Split(strFile, ",", , CompareMethod.Text)
                    If UBound(strSeps) = 1 Then
                        If InStr(strSeps(0), "-", CompareMethod.Text) > 1 Then '33-Last, First M or 50-Last, First
                            Dim strSeps2() As String = Split(strSeps(0), "-", , CompareMethod.Text)
                            ' The part before the comma must contain exactly one dash. "33-Smith"
                            ' gives folder and case number "33" and last name "Smith".
                            If UBound(strSeps2) = 1 Then '33 - Last
                                If Len(Me.myMDIForm("folder_number")) = 0 Then
                                    Me.myMDIForm("folder_number") = strSeps2(0)
                                ElseIf Not IsNumeric(Me.myMDIForm("folder_number")) And IsNumeric(strSeps2(0)) Then
                                    Me.myMDIForm("folder_number") = strSeps2(0)
                                End If
                                If Len(Me.myMDIForm("case_number")) = 0 Then
                                    Me.myMDIForm("case_number") = strSeps2(0)
                                ElseIf Not IsNumeric(Me.myMDIForm("case_number")) And IsNumeric(strSeps2(0)) Then
                                    Me.myMDIForm("case_number") = strSeps2(0)
                                End If
                                If Len(Me.myMDIForm("last_name")) = 0 Then Me.myMDIForm("last_name") = strSeps2(1)
                                If Len(Me.myMDIForm("first_name")) = 0 Then Me.myMDIForm("first_name") = strSeps(1)
                                If Len(Me.myMDIForm("patient_name")) = 0 Then Me.myMDIForm("patient_name") = strSeps2(1) & ", " & strSeps(1)
                            End If

                        Else
                            ' A comma but no dash: "Smith, John" gives last name "Smith" and first
                            ' name " John". folder_number receives the whole name only if it is
                            ' empty, since the name is non-numeric here.
                            If Len(Me.myMDIForm("last_name")) = 0 Then Me.myMDIForm("last_name") = strSeps(0)
                            If Len(Me.myMDIForm("first_name")) = 0 Then Me.myMDIForm("first_name") = strSeps(1)
                            If Len(Me.myMDIForm("patient_name")) = 0 Then Me.myMDIForm("patient_name") = strSeps(0) & ", " & strSeps(1)

                            If Len(Me.myMDIForm("folder_number")) = 0 Then
                                Me.myMDIForm("folder_number") = strFile
                            ElseIf Not IsNumeric(Me.myMDIForm("folder_number")) And IsNumeric(strFile) Then
                                Me.myMDIForm("folder_number") = strFile
                            End If

                        End If
                    End If


                ElseIf InStr(strFile, "-", CompareMethod.Text) > 1 Then
                    ' A dash but no comma: "50-John Smith" gives number "50" and patient name
                    ' "John Smith". First and last names come from that part only when it holds
                    ' exactly one space, so "50 - John Smith" (leading space, two spaces) sets no
                    ' first or last name.
                    Dim strSeps() As String = Split(strFile, "-", , CompareMethod.Text)
                    If UBound(strSeps) = 1 Then
                        If Len(Me.myMDIForm("folder_number")) = 0 Then Me.myMDIForm("folder_number") = strSeps(0)
                        If Len(Me.myMDIForm("case_number")) = 0 Then Me.myMDIForm("case_number") = strSeps(0)
                        If Len(Me.myMDIForm("patient_name")) = 0 Then Me.myMDIForm("patient_name") = strSeps(1)
                        Dim strSeps2() As String = Split(strSeps(1), " ", , CompareMethod.Text)
                        If UBound(strSeps2) = 1 Then
                            If Len(Me.myMDIForm("last_name")) = 0 Then Me.myMDIForm("last_name") = strSeps2(1)
                            If Len(Me.myMDIForm("first_name")) = 0 Then Me.myMDIForm("first_name") = strSeps2(0)
                        End If
                    End If


                Else
                    ' With no comma or dash after the first character, the whole folder name fills
                    ' all four name-type fields.
                    If Len(Me.myMDIForm("patient_name")) = 0 Then Me.myMDIForm("patient_name") = strFile
                    If Len(Me.myMDIForm("applicant_name")) = 0 Then Me.myMDIForm("applicant_name") = strFile
                    If Len(Me.myMDIForm("case_name")) = 0 Then Me.myMDIForm("case_name") = strFile
                    If Len(Me.myMDIForm("customer_name")) = 0 Then Me.myMDIForm("customer_name") = strFile
                End If


            Case Else
                ' Numeric folder names, such as "1024", are taken as both folder and case number.
                If Len(Me.myMDIForm("folder_number")) = 0 Then Me.myMDIForm("folder_number") = strFile
                If Len(Me.myMDIForm("case_number")) = 0 Then Me.myMDIForm("case_number") = strFile

        End Select
        myMDIForm.FavoriteFormWindows(True, True, True, False)
        myMDIForm.tvFolders.ExpandAll()
        myMDIForm.tvTemplates.Nodes(0).Expand()
        Me.Close()
    End Sub

    ''' <summary>
    ''' The first text box acts as a prefix and the second as text that must follow it. "Sm" and
    ''' "Jo" give the pattern "Sm*Jo*".
    ''' </summary>
    Private Sub SearchList(Optional ByVal FirstLetter As String = "", Optional ByVal SecondPart As String = "")

        Dim strParentPath As String
        Dim strPath As String
        Dim strFiles() As String
        Dim strName() As String
        Dim i As Integer
        Dim strstar As String


        strParentPath = GetSetting("JalnoLor", "Options", "PatientPath")
        strPath = GetMyDocumentsJalnoLorPath()

        If Len(strParentPath) = 0 Then
            strParentPath = strPath & "\My Master Folder"
            If Not System.IO.Directory.Exists(strParentPath) Then
                System.IO.Directory.CreateDirectory(strParentPath)
                ' The default master folder path is saved as the setting only when this call had
                ' to create the folder.
                SaveSetting("JalnoLor", "Options", "PatientPath", strParentPath)
            End If
        End If

        If Len(SecondPart) > 0 Then
            strstar = SecondPart & "*"
        Else
            strstar = ""
        End If

        If Len(FirstLetter) = 0 And Len(SecondPart) = 0 Then
            strFiles = System.IO.Directory.GetDirectories(strParentPath)
        Else
            strFiles = System.IO.Directory.GetDirectories(strParentPath, FirstLetter & "*" & strstar)
        End If

        ' If the prefix search finds nothing, the first text may appear anywhere in the name. "Sm"
        ' and "Jo" then give "*Sm*Jo*".
        If UBound(strFiles) = -1 And Len(FirstLetter) > 0 Then
            strFiles = System.IO.Directory.GetDirectories(strParentPath, "*" & FirstLetter & "*" & strstar)
        End If

        If UBound(strFiles) = -1 And Len(SecondPart) > 0 And Len(FirstLetter) = 0 Then
            strFiles = System.IO.Directory.GetDirectories(strParentPath, "*" & strstar)
        End If


        Me.ListBox1.Items.Clear()
        ' When nothing matches, the add button appears, labelled with the typed text.
        If UBound(strFiles) = -1 Then
            Me.btnAddFolder.Text = Me.txtUser.Text & " " & Me.txtUser2.Text & " has not been added!  Click here to add."
            Me.btnAddFolder.Visible = True
        Else
            Me.btnAddFolder.Visible = False
        End If

        For i = 0 To UBound(strFiles)
            strName = Split(strFiles(i), "\")
            Me.ListBox1.Items.Add(strName(UBound(strName)))
        Next

    End Sub


    ''' <summary>
    ''' Both text boxes share this handler, so each keystroke re-runs the search. Exceptions are
    ''' ignored so typing never raises an error.
    ''' </summary>
    Private Sub txtUser_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUser.TextChanged, txtUser2.TextChanged
        Try
            SearchList(Me.txtUser.Text, Me.txtUser2.Text)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ListBox1_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedValueChanged
        ' Len of a missing selection is 0, so View Chart stays disabled until a row is chosen.
        If Len(Me.ListBox1.SelectedItem) = 0 Then
            Me.btnViewChart.Enabled = False
        Else
            Me.btnViewChart.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Lets the user pick a new master folder, starting at the current one. On OK the setting is
    ''' saved, the list is reloaded in the current sort mode, and the main form reloads its global
    ''' values.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim strPath As String
        Dim strappPath As String
        Dim dia As FolderBrowserDialog
        Dim dResult As DialogResult

        strPath = GetMyDocumentsJalnoLorPath()

        strappPath = GetSetting("JalnoLor", "Options", "PatientPath", "")
        If Len(strappPath) = 0 Then
            strappPath = strPath & "\My Master Folder"
            If Not System.IO.Directory.Exists(strappPath) Then System.IO.Directory.CreateDirectory(strappPath)
        End If


        dia = New FolderBrowserDialog
        dia.SelectedPath = strappPath
        dResult = dia.ShowDialog

        If dResult = Windows.Forms.DialogResult.OK Then
            SaveSetting("JalnoLor", "Options", "PatientPath", dia.SelectedPath)
            Call LoadList()
            Me.myMDIForm.LoadGlobalValues()
        End If
    End Sub

    Private Sub btnAddFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFolder.Click
        ' The two text boxes are joined as "first - second". "50" and "John Smith" give "50 - John
        ' Smith". The entry is only added to the list; its folder is created when View Chart is
        ' pressed.
        Dim strFile As String = Me.txtUser.Text & " - " & Me.txtUser2.Text
        strFile = Trim(strFile)
        strFile = FixFileName(strFile)
        Me.ListBox1.Items.Add(strFile)
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both check and uncheck, so work is done only for the newly checked
    ''' button. Appointment views put the list at the top of the group box and make it taller.
    ''' </summary>
    Private Sub rbToday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbToday.CheckedChanged

        If bLoaded = False Then
            If Me.rbToday.Checked = True Then
                SaveSetting("JalnoLor", "Options", "FolderSearchView", "today")
                Me.GroupBox1.Text = "Today's Appointments"
                Me.ListBox1.Top = 17
                Me.ListBox1.Height = 264
                Call LoadOutLook()
                SaveSetting("JalnoLor", "Options", "TodayAppointments", True)
            End If
        Else
            bLoaded = False
        End If

    End Sub

    Private Sub rbTomorrow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTomorrow.CheckedChanged

        If bLoaded = False Then

            If Me.rbTomorrow.Checked = True Then
                SaveSetting("JalnoLor", "Options", "FolderSearchView", "tomorrow")
                Me.GroupBox1.Text = "Tomorrow's Appointments"

                Me.ListBox1.Top = 17
                Me.ListBox1.Height = 264

                Call LoadOutLook()
                SaveSetting("JalnoLor", "Options", "TomorrowAppointments", True)
            End If

        Else
            bLoaded = False
        End If


    End Sub

    ''' <summary>
    ''' The folder views move the list down to 80 and shorten it. All and last-access views both
    ''' save the same "AllPatients" flag.
    ''' </summary>
    Private Sub rbAllPatients_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAllPatients.CheckedChanged

        If bLoaded = False Then
            If Me.rbAllPatients.Checked = True Then
                SaveSetting("JalnoLor", "Options", "FolderSearchView", "viewall")
                Me.GroupBox1.Text = "Existing Folders"
                Me.ListBox1.Top = 80
                Me.ListBox1.Height = 200
                Call LoadList()
                SaveSetting("JalnoLor", "Options", "AllPatients", True)
            End If
        Else
            bLoaded = False
        End If
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbYesterday.CheckedChanged

        If bLoaded = False Then

            If Me.rbYesterday.Checked = True Then
                SaveSetting("JalnoLor", "Options", "FolderSearchView", "yesterday")
                Me.GroupBox1.Text = "Yesterday's Appointments"
                Me.ListBox1.Top = 17
                Me.ListBox1.Height = 264
                Call LoadOutLook()
                SaveSetting("JalnoLor", "Options", "YesterdayAppointments", True)
            End If

        Else
            bLoaded = False
        End If

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged


    End Sub

    ''' <summary>
    ''' Changing the calendar subfolder selection reloads the appointment list.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Call LoadOutLook()
    End Sub

    ''' <summary>
    ''' Clearing the second text box raises TextChanged, which re-runs SearchList.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.txtUser2.Clear()
    End Sub

    ''' <summary>
    ''' Same layout as the All view. LoadList sees rbLast20 checked and sorts the folders by last
    ''' access time.
    ''' </summary>
    Private Sub rbLast20_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbLast20.CheckedChanged
        If bLoaded = False Then
            If Me.rbLast20.Checked = True Then
                SaveSetting("JalnoLor", "Options", "FolderSearchView", "bydate")
                Me.GroupBox1.Text = "Existing Folders"
                Me.ListBox1.Top = 80
                Me.ListBox1.Height = 200
                Call LoadList()
                SaveSetting("JalnoLor", "Options", "AllPatients", True)
            End If
        Else
            bLoaded = False
        End If
    End Sub

    ''' <summary>
    ''' Clearing the first text box raises TextChanged, which re-runs SearchList.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.txtUser.Clear()
    End Sub
End Class
