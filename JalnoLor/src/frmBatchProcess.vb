' Collects .ActInk files, runs the chosen scripts on each, and then leaves, deletes or archives
' the files whose results look successful, either when Start is pressed or when Timer1 sees that
' the time in nexttime has passed. RunBatch is the core: it can first pull attachments from unread
' Outlook mail through OutlookSearch, then opens each file in a new form from ABC.MDIForm, gathers
' the text each enabled RunBatchProcessN returns, and logs it to RichTextBox1.
' CheckStartEnabledState keeps Button3 in step with the inputs, and SetNextTime re-arms the timer
' and writes the settings back. Option Compare Text makes the Select Case and InStr checks below
' case-insensitive, so "error" counts as "Error".
Option Compare Text

Imports System.IO
Imports Microsoft.Office.Interop.Outlook
Imports System.Drawing.Printing

''' <summary>
''' Batch form that collects .ActInk files, optionally from unread Outlook mail, runs up to five
''' scripts on each and then leaves, deletes or archives the ones that succeeded. Settings live
''' under the "JalnoLor"/"BatchProcess" registry section.
''' </summary>
Public Class frmBatchProcess

    ''' <summary>
    ''' Next scheduled run. It stays Date.MinValue until Load reads a saved time or SetNextTime sets
    ''' one, and Timer1_Tick compares it with Now.
    ''' </summary>
    Private nexttime As Date

    ''' <summary>
    ''' Switching to "leave files" can lift the archive-directory requirement, so the Start button
    ''' state is recomputed.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbLeaveFiles.CheckedChanged

        CheckStartEnabledState()

    End Sub
    ''' <summary>
    ''' Writes every setting that Load reads back. When no run was ever scheduled, nexttime2 stays
    ''' empty, so the next Load sees length 0 and keeps Timer1 off.
    ''' </summary>
    Private Sub frmBatchProcess_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        Dim nexttime2 As String = ""
        If nexttime <> Date.MinValue Then nexttime2 = nexttime
        SaveSetting("JalnoLor", "BatchProcess", "NextScheduleTime", nexttime2)

        SaveSetting("JalnoLor", "BatchProcess", "Interval", cboInterval.Text)
        ' The Decimal value is stored as text, and Load converts it back with CInt.
        SaveSetting("JalnoLor", "BatchProcess", "Number", NumericUpDown1.Value)

        ' The Boolean is stored as its string form ("True"/"False"), which Load turns back into
        ' Checked by implicit conversion.
        If CheckBox1.Checked = True Then
            SaveSetting("JalnoLor", "BatchProcess", "Process1", CheckBox1.Checked)
        Else
            SaveSetting("JalnoLor", "BatchProcess", "Process1", CheckBox1.Checked)
        End If
        If CheckBox2.Checked = True Then
            SaveSetting("JalnoLor", "BatchProcess", "Process2", CheckBox2.Checked)
        Else
            SaveSetting("JalnoLor", "BatchProcess", "Process2", CheckBox2.Checked)
        End If
        If CheckBox3.Checked = True Then
            SaveSetting("JalnoLor", "BatchProcess", "Process3", CheckBox3.Checked)
        Else
            SaveSetting("JalnoLor", "BatchProcess", "Process3", CheckBox3.Checked)
        End If
        If CheckBox4.Checked = True Then
            SaveSetting("JalnoLor", "BatchProcess", "Process4", CheckBox4.Checked)
        Else
            SaveSetting("JalnoLor", "BatchProcess", "Process4", CheckBox4.Checked)
        End If
        If CheckBox5.Checked = True Then
            SaveSetting("JalnoLor", "BatchProcess", "Process5", CheckBox5.Checked)
        Else
            SaveSetting("JalnoLor", "BatchProcess", "Process5", CheckBox5.Checked)
        End If

        SaveSetting("JalnoLor", "BatchProcess", "Process1Label", CheckBox1.Text)
        SaveSetting("JalnoLor", "BatchProcess", "Process2Label", CheckBox2.Text)
        SaveSetting("JalnoLor", "BatchProcess", "Process3Label", CheckBox3.Text)
        SaveSetting("JalnoLor", "BatchProcess", "Process4Label", CheckBox4.Text)
        SaveSetting("JalnoLor", "BatchProcess", "Process5Label", CheckBox5.Text)

        SaveSetting("JalnoLor", "BatchProcess", "CheckOutlook", chkboxWatchOutlook.Checked)
        SaveSetting("JalnoLor", "BatchProcess", "OutlookSubject", txtSubjectLine.Text)

        ' Only the checked radio button writes the key. If none is checked, the previously stored
        ' value stays.
        If rbArchiveFiles.Checked = True Then
            SaveSetting("JalnoLor", "BatchProcess", "AfterProcessing", "Archive")
        End If
        If rbDeleteFiles.Checked = True Then
            SaveSetting("JalnoLor", "BatchProcess", "AfterProcessing", "Delete")
        End If
        If rbLeaveFiles.Checked = True Then
            SaveSetting("JalnoLor", "BatchProcess", "AfterProcessing", "Leave")
        End If

    End Sub
    ''' <summary>
    ''' Fills the controls from the registry, using the given defaults when a key is missing. On a
    ''' first run that means Process 1 only, Archive, and every 24 Hours.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Text = "Batch Processing"
        Dim x As String
        Dim z As String
        Dim r As String
        Dim q As String = GetSetting("JalnoLor", "BatchProcess", "Directory", "")
        TextBox1.Text = q

        x = GetSetting("JalnoLor", "BatchProcess", "CheckOutlook", "False")
        ' Implicit String-to-Boolean conversion. A stored value that is not a Boolean form would
        ' raise a conversion error here.
        chkboxWatchOutlook.Checked = x

        x = GetSetting("JalnoLor", "BatchProcess", "OutlookSubject", "")
        txtSubjectLine.Text = x

        q = GetSetting("JalnoLor", "BatchProcess", "Process1", "True")
        CheckBox1.Checked = q
        q = GetSetting("JalnoLor", "BatchProcess", "Process2", "False")
        CheckBox2.Checked = q
        q = GetSetting("JalnoLor", "BatchProcess", "Process3", "False")
        CheckBox3.Checked = q
        q = GetSetting("JalnoLor", "BatchProcess", "Process4", "False")
        CheckBox4.Checked = q
        q = GetSetting("JalnoLor", "BatchProcess", "Process5", "False")
        CheckBox5.Checked = q

        x = GetSetting("JalnoLor", "BatchProcess", "Process1Label", "Process 1")
        CheckBox1.Text = x
        x = GetSetting("JalnoLor", "BatchProcess", "Process2Label", "Process 2")
        CheckBox2.Text = x
        x = GetSetting("JalnoLor", "BatchProcess", "Process3Label", "Process 3")
        CheckBox3.Text = x
        x = GetSetting("JalnoLor", "BatchProcess", "Process4Label", "Process 4")
        CheckBox4.Text = x
        x = GetSetting("JalnoLor", "BatchProcess", "Process5Label", "Process 5")
        CheckBox5.Text = x

        ' With Option Compare Text the match ignores case. An unknown value leaves the radio
        ' buttons as the designer set them.
        q = GetSetting("JalnoLor", "BatchProcess", "AfterProcessing", "Archive")
        Select Case q
            Case "Archive"
                rbArchiveFiles.Checked = True
            Case "Delete"
                rbDeleteFiles.Checked = True
            Case "Leave"
                rbLeaveFiles.Checked = True
        End Select

        q = GetSetting("JalnoLor", "BatchProcess", "ArchiveDirectory", "")
        tbArchiveDirectory.Text = q

        ' An empty value means nothing is scheduled. Otherwise CDate parses the saved time in the
        ' current culture and the timer is started, so a time already past makes the first tick
        ' run the batch.
        q = GetSetting("JalnoLor", "BatchProcess", "NextScheduleTime", "")
        If Len(q) = 0 Then
            lblNextScheduledTime.Text = "None Scheduled"
            Timer1.Enabled = False
        Else
            lblNextScheduledTime.Text = q
            nexttime = CDate(q)
            Timer1.Enabled = True
        End If

        z = GetSetting("JalnoLor", "BatchProcess", "Interval", "Hours")
        cboInterval.Text = z
        r = GetSetting("JalnoLor", "BatchProcess", "Number", "24")
        ' CInt of the stored number. A value outside the NumericUpDown's Minimum/Maximum makes the
        ' Value setter throw.
        NumericUpDown1.Value = CInt(r)

        ' Runs last, so the enabled state and label reflect the values just loaded rather than the
        ' designer defaults.
        CheckStartEnabledState()
        SetProcessesToRunLabel()

    End Sub
    ''' <summary>
    ''' Builds the summary label. For example, three files and processes 1 and 3 checked give
    ''' "Processes to Run on 3 files: Process 1 Process 3 ". The count covers only the top level of
    ''' the folder, while RunBatch also searches subfolders.
    ''' </summary>
    Public Sub SetProcessesToRunLabel()

        Dim numfiles As Integer

        If Len(TextBox1.Text) > 0 Then

            Try

                Dim di() As String
                di = Directory.GetFiles(TextBox1.Text, "*.ActInk")
                ' GetFiles returns an empty array for an empty folder, whose UBound is -1, so the
                ' count becomes 0. If the folder is unreadable, the empty Catch leaves numfiles at
                ' 0.
                numfiles = UBound(di) + 1
            Catch ex As Exception
            End Try

            If numfiles > 0 Then
                lblProcessestoRun.Text = "Processes to Run on " & numfiles & " files: "
            Else
                lblProcessestoRun.Text = "Processes to Run: "
            End If

        Else
            lblProcessestoRun.Text = "Processes to Run: "
        End If

        ' Labels are appended in checkbox order 1 to 5, each followed by a space.
        If CheckBox1.Checked = True Then
            lblProcessestoRun.Text &= CheckBox1.Text & " "
        End If
        If CheckBox2.Checked = True Then
            lblProcessestoRun.Text &= CheckBox2.Text & " "
        End If
        If CheckBox3.Checked = True Then
            lblProcessestoRun.Text &= CheckBox3.Text & " "
        End If
        If CheckBox4.Checked = True Then
            lblProcessestoRun.Text &= CheckBox4.Text & " "
        End If
        If CheckBox5.Checked = True Then
            lblProcessestoRun.Text &= CheckBox5.Text & " "
        End If
    End Sub
    ''' <summary>
    ''' Picks the source folder. Cancel leaves the current folder unchanged, and a chosen path is
    ''' saved at once rather than waiting for form close.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim yo As DialogResult
        yo = FolderBrowserDialog1.ShowDialog()
        If yo = System.Windows.Forms.DialogResult.Cancel Then Exit Sub

        Dim dir As String
        dir = FolderBrowserDialog1.SelectedPath
        SaveSetting("JalnoLor", "BatchProcess", "Directory", dir)
        TextBox1.Text = dir

        CheckStartEnabledState()

    End Sub
    ''' <summary>
    ''' Same as Button1 but for the archive folder, stored under ArchiveDirectory.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim yo As DialogResult
        yo = FolderBrowserDialog1.ShowDialog()
        If yo = System.Windows.Forms.DialogResult.Cancel Then Exit Sub

        Dim dir As String
        dir = FolderBrowserDialog1.SelectedPath
        SaveSetting("JalnoLor", "BatchProcess", "ArchiveDirectory", dir)
        tbArchiveDirectory.Text = dir

        CheckStartEnabledState()

    End Sub
    ''' <summary>
    ''' Button3 is enabled only when a source folder is named, at least one process is checked, and,
    ''' in archive mode, an archive folder is named. Folder existence is checked later, in
    ''' Button3_Click and RunBatch.
    ''' </summary>
    Public Sub CheckStartEnabledState()

        Dim enabled As Boolean
        enabled = True

        If Len(TextBox1.Text) = 0 Then enabled = False
        If CheckBox1.Checked = False And CheckBox2.Checked = False And CheckBox3.Checked = False And CheckBox4.Checked = False And CheckBox5.Checked = False Then enabled = False
        If rbArchiveFiles.Checked = True Then
            If Len(tbArchiveDirectory.Text) = 0 Then enabled = False
        End If

        Button3.Enabled = enabled

    End Sub
    ''' <summary>
    ''' One handler serves all five process check boxes.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged, CheckBox5.CheckedChanged, CheckBox2.CheckedChanged, CheckBox4.CheckedChanged, CheckBox3.CheckedChanged
        CheckStartEnabledState()
    End Sub
    Private Sub cboInterval_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboInterval.SelectedIndexChanged
        CheckStartEnabledState()
    End Sub
    Private Sub rbDeleteFiles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDeleteFiles.CheckedChanged
        CheckStartEnabledState()
    End Sub
    ''' <summary>
    ''' The archive folder controls are usable only while archiving is selected.
    ''' </summary>
    Private Sub rbArchiveFiles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbArchiveFiles.CheckedChanged
        CheckStartEnabledState()
        Button2.Enabled = rbArchiveFiles.Checked
        tbArchiveDirectory.Enabled = rbArchiveFiles.Checked
    End Sub
    ''' <summary>
    ''' Validates the archive folder before a manual run. RunBatch repeats these checks because
    ''' timer-started runs do not pass through here.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        'Process the Batch

        If rbArchiveFiles.Checked = True Then
            If Len(tbArchiveDirectory.Text) = 0 Then
                MsgBox("You must choose an archive directory in order to archive the files!", MsgBoxStyle.Information, "No Archive Directory Selected")
                Exit Sub
            End If
            If Directory.Exists(tbArchiveDirectory.Text) = False Then
                MsgBox("The archive directory does not exist or is unavailable!", MsgBoxStyle.Information, "Invalid Archive Directory Selected")
                Exit Sub
            End If
        End If

        RunBatch()

    End Sub
    ''' <summary>
    ''' Timer1 and Button3 are switched off for the whole run so ticks and clicks cannot start a
    ''' second run. Early exits re-arm the schedule only if the timer was on, while a completed run
    ''' always calls SetNextTime, which turns the timer on.
    ''' </summary>
    Public Sub RunBatch()
        Dim resultsok As Boolean
        Dim timerWasOn As Boolean = Me.Timer1.Enabled
        Me.Timer1.Enabled = False
        Me.Button3.Enabled = False
        Dim q As String
        Dim shortname As String
        ' Any Outlook failure is swallowed, so the batch still processes whatever files are
        ' already in the folder.
        Try
            If Me.chkboxWatchOutlook.Checked = True Then
                If Len(Me.txtSubjectLine.Text) > 0 Then
                    ' Shows a little progress while mail is being fetched, before the file count
                    ' is known.
                    ProgressBar1.Value = 1
                    OutlookSearch()
                End If
            End If
        Catch ex As Exception

        End Try

        If rbArchiveFiles.Checked = True Then
            If Len(tbArchiveDirectory.Text) = 0 Then
                MsgBox("You must choose an archive directory in order to archive the files!", MsgBoxStyle.Information, "No Archive Directory Selected")
                If timerWasOn Then SetNextTime()
                Exit Sub
            End If
            If Directory.Exists(tbArchiveDirectory.Text) = False Then
                MsgBox("The archive directory does not exist or is unavailable!", MsgBoxStyle.Information, "Invalid Archive Directory Selected")
                If timerWasOn Then SetNextTime()
                Exit Sub
            End If
        End If

        If Directory.Exists(TextBox1.Text) = True Then
            Dim FFF() As String
            Dim ReturnMessages() As String
            ' Searches subfolders too. ReturnMessages is sized to match, so index x holds the
            ' result for FFF(x).
            FFF = Directory.GetFiles(TextBox1.Text, "*.ActInk", System.IO.SearchOption.AllDirectories)
            ReDim ReturnMessages(UBound(FFF))

            ' UBound of an empty array is -1, meaning no files were found.
            If UBound(FFF) < 0 Then
                'No Files Found
                RichTextBox1.SelectionColor = Color.DarkOrange
                RichTextBox1.AppendText("The directory does not have any files to process @ " & Now() & vbCrLf)
                CheckStartEnabledState()
                If timerWasOn Then SetNextTime()
                Exit Sub
            End If

            ' Maximum is the file count, and Value is set to the zero-based index of each file.
            ' The bar only reaches full when it is filled after the loop.
            ProgressBar1.Maximum = UBound(FFF) + 1

            ProgressBar1.Value = 1
            ' The counter on the MDI form is reset for each batch and increased once per file
            ' opened.
            ABC.MDIForm.FormsProcessed = 0

            Dim x As Integer
            For x = 0 To UBound(FFF)


                Dim FilestoProcess As String
                FilestoProcess = FFF(x)

                'Checking for last form in the batch
                If x = UBound(FFF) Then
                    ' Set before processing each file. With four files it is True only when x is
                    ' 3.
                    ABC.MDIForm.LastFormInBatch = True
                Else
                    ABC.MDIForm.LastFormInBatch = False
                End If

                ProgressBar1.Value = x

                ' A file that disappeared after the listing is not opened, and its ReturnMessages
                ' entry is never filled.
                If File.Exists(FilestoProcess) = True Then
                    ' The form is set up before ReadXMLT loads the file. MyFileName is assigned
                    ' after loading, and the window title shows the short name.
                    frmxml = ABC.MDIForm.GetNewBlankForm("")
                    frmxml.MdiParent = ABC.MDIForm
                    frmxml.SetUpForm()

                    frmxml.ReadXMLT(FilestoProcess, False, True)
                    frmxml.MyFileName = FilestoProcess


                    shortname = GetShortFilename(FilestoProcess)

                    CType(frmxml, Form).Text = shortname

                    Dim y As Integer
                    ' q collects the output of every enabled process for this file, in order 1 to
                    ' 5.
                    q = ""
                    If CheckBox1.Checked = True Then
                        ' Each page is selected through PageNumber before the call. The " Page:n"
                        ' prefix is added only for multi-page files. For example, with 3 pages
                        ' each returning "OK", q becomes " Page:1OK Page:2OK Page:3OK".
                        ' NoNeedToProcessOtherPages stops after the current page.
                        For y = 1 To frmxml.Pages
                            If frmxml.Pages > 1 Then q = q & " Page:" & y
                            frmxml.PageNumber = y
                            q = q & frmxml.RunBatchProcess1()
                            If frmxml.NoNeedToProcessOtherPages = True Then Exit For
                        Next
                        ' q is shared across processes, so "No Return Given" is added only when
                        ' every enabled process so far returned nothing.
                        If Len(q) = 0 Then q = "No Return Given"
                    End If

                    If CheckBox2.Checked = True Then
                        For y = 1 To frmxml.Pages
                            ' Unlike the other processes, this one puts a space after the page
                            ' number.
                            If frmxml.Pages > 1 Then q = q & " Page:" & y & " "
                            frmxml.PageNumber = y
                            q = q & frmxml.RunBatchProcess2()
                            If frmxml.NoNeedToProcessOtherPages = True Then Exit For
                        Next
                        If Len(q) = 0 Then q = "No Return Given"
                    End If

                    If CheckBox3.Checked = True Then
                        For y = 1 To frmxml.Pages
                            If frmxml.Pages > 1 Then q = q & " Page:" & y
                            frmxml.PageNumber = y
                            q = q & frmxml.RunBatchProcess3()
                            If frmxml.NoNeedToProcessOtherPages = True Then Exit For
                        Next

                        If Len(q) = 0 Then q = "No Return Given"
                    End If

                    If CheckBox4.Checked = True Then
                        For y = 1 To frmxml.Pages
                            If frmxml.Pages > 1 Then q = q & " Page:" & y
                            frmxml.PageNumber = y
                            q = q & frmxml.RunBatchProcess4()
                            If frmxml.NoNeedToProcessOtherPages = True Then Exit For
                        Next
                        If Len(q) = 0 Then q = "No Return Given"
                    End If

                    If CheckBox5.Checked = True Then
                        For y = 1 To frmxml.Pages
                            If frmxml.Pages > 1 Then q = q & " Page:" & y
                            frmxml.PageNumber = y
                            q = q & frmxml.RunBatchProcess5()
                            If frmxml.NoNeedToProcessOtherPages = True Then Exit For
                        Next
                        If Len(q) = 0 Then q = "No Return Given"
                    End If

                    ' Each form is closed before the next file is opened, so only one is open at a
                    ' time.
                    frmxml.CloseTheForm()
                    ABC.MDIForm.FormsProcessed += 1


                    ReturnMessages(x) = q

                    ' resultsok becomes True when q contains "Error" or "Failure", ignoring case.
                    ' For example, " Page:1 Failure: bad" gives True, and True selects the red log
                    ' colour below.
                    If InStr(q, "Error") = 0 And InStr(q, "Failure") = 0 Then
                        resultsok = False
                    Else
                        resultsok = True
                    End If

                End If

                ' Each log line shows the file name in dark blue, then its result in red when
                ' flagged or in sea green otherwise.
                RichTextBox1.SelectionColor = Color.DarkBlue
                RichTextBox1.AppendText(shortname & ": ")
                If resultsok = True Then
                    RichTextBox1.SelectionColor = Color.Red
                Else
                    RichTextBox1.SelectionColor = Color.MediumSeaGreen
                End If

                RichTextBox1.AppendText(q & vbCrLf)

            Next

            ' Second pass, after every file has been run, so files are deleted or moved only once
            ' all processing is done. The same Error/Failure test decides which files count as
            ' successful.
            For x = 0 To UBound(FFF)
                If InStr(ReturnMessages(x), "Error") = 0 And InStr(ReturnMessages(x), "Failure") = 0 Then
                    resultsok = False
                    If rbDeleteFiles.Checked = True Then
                        IO.File.Delete(FFF(x))
                        q &= " - File Deleted"
                    End If

                    If rbArchiveFiles.Checked = True Then

                        Try
                            Dim filestomove As String
                            filestomove = FFF(x)
                            shortname = GetShortFilename(filestomove)
                            ' Avoids overwriting in the archive. If report.ActInk and
                            ' report(2).ActInk already exist, the file is moved to
                            ' report(3).ActInk; a first duplicate gets (2).
                            Dim numberduplicates As Integer = 2
                            If File.Exists(tbArchiveDirectory.Text & "\" & shortname & ".ActInk") = True Then
                                While File.Exists(tbArchiveDirectory.Text & "\" & shortname & "(" & numberduplicates & ").ActInk") = True
                                    numberduplicates += 1
                                End While
                                File.Move(filestomove, tbArchiveDirectory.Text & "\" & shortname & "(" & numberduplicates & ").ActInk")
                            Else
                                File.Move(filestomove, tbArchiveDirectory.Text & "\" & shortname & ".ActInk")
                            End If
                        Catch ex As Exception
                            RichTextBox1.SelectionColor = Color.Red
                            RichTextBox1.AppendText(FFF(x) & ": archive move failed - " & ex.Message & vbCrLf)
                        End Try

                    End If
                Else
                    ' Files whose results mention Error or Failure stay in the source folder under
                    ' every option.
                    resultsok = True
                End If
            Next
        Else
            ' The source folder is missing. Nothing is processed, and the schedule is re-armed
            ' only if it was running.
            MsgBox("The directory " & TextBox1.Text & " does not exist or cannot be found", MsgBoxStyle.Critical + vbOKOnly, "Directory Error")
            CheckStartEnabledState()
            If timerWasOn Then SetNextTime()
            Exit Sub
        End If

        ' Fills the bar, since the loop left it one short of Maximum.
        ProgressBar1.Value = ProgressBar1.Maximum

        CheckStartEnabledState()

        ' Also arms the schedule after a manual Start when the timer was off before.
        SetNextTime()

    End Sub
    ''' <summary>
    ''' Runs the batch only once Now has passed nexttime. RunBatch disables the timer while it
    ''' works, so ticks cannot overlap.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Now() > nexttime Then
            RunBatch()
        End If
    End Sub
    ''' <summary>
    ''' Computes the next run from now. For example, "Minutes" with 15 at 10:00 gives 10:15.
    ''' Interval text outside the four cases leaves nexttime unchanged, but the timer is still
    ''' enabled.
    ''' </summary>
    Public Sub SetNextTime()

        Select Case cboInterval.Text
            Case "Seconds"
                nexttime = DateAdd(DateInterval.Second, NumericUpDown1.Value, Now())
            Case "Minutes"
                nexttime = DateAdd(DateInterval.Minute, NumericUpDown1.Value, Now())
            Case "Hours"
                nexttime = DateAdd(DateInterval.Hour, NumericUpDown1.Value, Now())
            Case "Days"
                nexttime = DateAdd(DateInterval.Day, NumericUpDown1.Value, Now())
        End Select

        ' The label shows the Date in its default string form, and the same value is saved for
        ' Load to parse with CDate.
        lblNextScheduledTime.Text = nexttime
        Me.Timer1.Enabled = True


        ' The settings are saved here as well as on close, so the schedule and choices survive
        ' even if the form is never closed normally.
        SaveSetting("JalnoLor", "BatchProcess", "NextScheduleTime", nexttime)
        SaveSetting("JalnoLor", "BatchProcess", "Interval", Me.cboInterval.Text)
        SaveSetting("JalnoLor", "BatchProcess", "Number", Me.NumericUpDown1.Value)
        SaveSetting("JalnoLor", "BatchProcess", "Process1", Me.CheckBox1.Checked)
        SaveSetting("JalnoLor", "BatchProcess", "Process2", Me.CheckBox2.Checked)
        SaveSetting("JalnoLor", "BatchProcess", "Process3", Me.CheckBox3.Checked)
        SaveSetting("JalnoLor", "BatchProcess", "Process4", Me.CheckBox4.Checked)
        SaveSetting("JalnoLor", "BatchProcess", "Process5", Me.CheckBox5.Checked)

        SaveSetting("JalnoLor", "BatchProcess", "Process1Label", Me.CheckBox1.Text)
        SaveSetting("JalnoLor", "BatchProcess", "Process2Label", Me.CheckBox2.Text)
        SaveSetting("JalnoLor", "BatchProcess", "Process3Label", Me.CheckBox3.Text)
        SaveSetting("JalnoLor", "BatchProcess", "Process4Label", Me.CheckBox4.Text)
        SaveSetting("JalnoLor", "BatchProcess", "Process5Label", Me.CheckBox5.Text)

    End Sub
    ''' <summary>
    ''' Arms the schedule without running a batch now.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        SetNextTime()
    End Sub
    Private Sub CheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click

    End Sub
    ''' <summary>
    ''' Right-click renames the process. InputBox returns an empty string on Cancel, which keeps the
    ''' old name. The summary label is not rebuilt on this path.
    ''' </summary>
    Private Sub CheckBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox1.MouseClick

        If e.Button = Windows.Forms.MouseButtons.Right Then

            Dim result As String = InputBox("Enter the new process name")
            If Len(result) > 0 Then
                CheckBox1.Text = result
                SaveSetting("JalnoLor", "BatchProcess", "Process1Label", result)
            End If

        End If

    End Sub
    Private Sub CheckBox2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox2.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then

            Dim result As String = InputBox("Enter the new process name")
            If Len(result) > 0 Then
                CheckBox2.Text = result
                SaveSetting("JalnoLor", "BatchProcess", "Process2Label", result)
            End If


        End If
    End Sub
    Private Sub CheckBox3_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox3.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then

            Dim result As String = InputBox("Enter the new process name")
            If Len(result) > 0 Then
                CheckBox3.Text = result
                SaveSetting("JalnoLor", "BatchProcess", "Process3Label", result)
            End If


        End If
    End Sub
    Private Sub CheckBox4_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox4.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then

            Dim result As String = InputBox("Enter the new process name")
            If Len(result) > 0 Then
                CheckBox4.Text = result
                SaveSetting("JalnoLor", "BatchProcess", "Process4Label", result)
            End If


        End If
    End Sub
    Private Sub CheckBox5_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox5.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then

            Dim result As String = InputBox("Enter the new process name")
            If Len(result) > 0 Then
                CheckBox5.Text = result
                SaveSetting("JalnoLor", "BatchProcess", "Process5Label", result)
            End If


        End If
    End Sub
    ''' <summary>
    ''' Here the current name is passed as InputBox's title, not as default text, so the box opens
    ''' empty. The label is rebuilt whether or not the name changed.
    ''' </summary>
    Private Sub ChangeProcessNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeProcessNameToolStripMenuItem.Click

        Dim result As String = InputBox("Enter the new name for Process 1", CheckBox1.Text)

        If Len(result) > 0 Then
            CheckBox1.Text = result
            SaveSetting("JalnoLor", "BatchProcess", "Process1Label", result)
        End If

        SetProcessesToRunLabel()

    End Sub
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Dim result As String = InputBox("Enter the new name for Process 2", CheckBox2.Text)

        If Len(result) > 0 Then
            CheckBox2.Text = result
            SaveSetting("JalnoLor", "BatchProcess", "Process2Label", result)
        End If

        SetProcessesToRunLabel()
    End Sub
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Dim result As String = InputBox("Enter the new name for Process 3", CheckBox3.Text)

        If Len(result) > 0 Then
            CheckBox3.Text = result
            SaveSetting("JalnoLor", "BatchProcess", "Process3Label", result)
        End If

        SetProcessesToRunLabel()
    End Sub
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Dim result As String = InputBox("Enter the new name for Process 4", CheckBox4.Text)

        If Len(result) > 0 Then
            CheckBox4.Text = result
            SaveSetting("JalnoLor", "BatchProcess", "Process4Label", result)
        End If

        SetProcessesToRunLabel()
    End Sub
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Dim result As String = InputBox("Enter the new name for Process 5", CheckBox5.Text)

        If Len(result) > 0 Then
            CheckBox5.Text = result
            SaveSetting("JalnoLor", "BatchProcess", "Process5Label", result)
        End If

        SetProcessesToRunLabel()
    End Sub
    ''' <summary>
    ''' Exports the coloured log as RTF, with the usual overwrite prompt.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        With New SaveFileDialog

            .Filter = "Rich Text File|*.rtf"
            .FilterIndex = 0
            .OverwritePrompt = True
            Select Case .ShowDialog

                Case DialogResult.OK, DialogResult.Yes
                    RichTextBox1.SaveFile(.FileName, RichTextBoxStreamType.RichText)
            End Select

        End With

    End Sub
    Private Sub RichTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox1.TextChanged

    End Sub
    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub
    ''' <summary>
    ''' Closing raises FormClosing, which saves the settings.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        Me.Close()

    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub
    ''' <summary>
    ''' Starts Outlook through COM and scans unread Inbox mail whose subject contains
    ''' txtSubjectLine, ignoring case. Each .ActInk attachment is saved into the source folder, the
    ''' mail is marked read, and it is given a category. The search repeats through Start after any
    ''' pass that saved something; since saved mail is now read, the Restrict filter excludes it and
    ''' the loop ends on the first pass that finds nothing new.
    ''' </summary>
    Public Sub OutlookSearch()

        Dim FoundMessages As Boolean
        Dim myOlApp As New Microsoft.Office.Interop.Outlook.Application
Start:
        ' Takes the first top-level folder of the session and its subfolder named "Inbox", keeping
        ' only unread items.
        Dim myOlItems As Microsoft.Office.Interop.Outlook.Items = myOlApp.Session.Folders.Item(1).Folders.Item("Inbox").Items.Restrict("[Unread] = True")

        FoundMessages = False
        Dim SearchthisSubject As String
        Dim MailitemSubject As String
        Try
            SearchthisSubject = UCase(Me.txtSubjectLine.Text)
            ' The loop variable is typed MailItem, so an item of another kind raises a cast error.
            ' The outer Catch then ends this pass.
            For Each olMailItem As Microsoft.Office.Interop.Outlook.MailItem In myOlItems
                MailitemSubject = UCase(olMailItem.Subject)

                If InStr(MailitemSubject, SearchthisSubject, CompareMethod.Text) > 0 Then
                    Dim myatts As Microsoft.Office.Interop.Outlook.Attachments = olMailItem.Attachments
                    Dim myatt As Microsoft.Office.Interop.Outlook.Attachment
                    For Each myatt In myatts
                        If myatt.FileName.EndsWith(".ActInk", True, System.Globalization.CultureInfo.CurrentCulture) Then
                            Dim saveDirectory As String = TextBox1.Text
                            Dim x As Integer = 1
                            Dim attachmentname As String = Path.GetFileName(myatt.FileName)
                            ' Removes the first ".ActInk" from the name so a counter can be
                            ' inserted before the extension. For example, "job.ActInk" becomes
                            ' "job".
                            attachmentname = Replace(attachmentname, ".ActInk", "", 1, 1)
                            If Len(saveDirectory) > 0 Then
                                If Directory.Exists(saveDirectory) = True Then
                                    Dim filename As String = saveDirectory & "\" & attachmentname & ".ActInk"
                                    ' Picks a free name. If job.ActInk exists, it tries
                                    ' job(1).ActInk, then job(2).ActInk, and so on; numbering here
                                    ' starts at 1, whereas the archive starts at 2.
                                    While File.Exists(filename) = True
                                        filename = saveDirectory & "\" & attachmentname & "(" & x & ").ActInk"
                                        x += 1
                                    End While
                                    myatt.SaveAsFile(filename)
                                    ' The mail is marked read only after its attachment is saved,
                                    ' and FoundMessages then forces another pass.
                                    olMailItem.UnRead = False
                                    FoundMessages = True
                                    Try

                                        ' The category is assigned by its name as a string. If
                                        ' this fails, a message box shows the error, but the
                                        ' attachment still counts as saved.
                                        olMailItem.Categories = "Green Category"
                                        olMailItem.Save()

                                    Catch ex As Exception


                                        MsgBox(ex.StackTrace & " - " & ex.Message)

                                    End Try

                                    Me.RichTextBox1.SelectionColor = Color.DarkBlue
                                    Me.RichTextBox1.AppendText("Email attachment saved as: " & filename & vbCrLf)
                                Else
                                    ' The folder is missing. The mail stays unread, and a message
                                    ' appears for each matching attachment.
                                    MsgBox("The Directory " & saveDirectory & " does not exist!", MsgBoxStyle.Critical, "Directory Missing Error")
                                End If
                            End If
                        End If
                    Next myatt
                End If
            Next olMailItem
        Catch ex As Exception

        End Try
        ' Repeats the whole search, rebuilding the unread list, until a pass saves nothing.
        If FoundMessages = True Then GoTo Start

    End Sub

End Class
