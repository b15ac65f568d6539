' Menu, toolbar and timer handlers for the main form, most of which act on the currently open form
' held in MYfrmxml and its aFillText field array. Tab-order handlers, field-name linking and the
' elapsed-time label all read or write those field entries, then rely on the open form to redraw.
' A session timer shares TimerStartTime across the tick, hover, click and reset handlers, and a
' separate Outlook timer repeats a folder search once started from its menu. Helper routines zip
' files, derive a key string from a code, keep a five-slot copy history and step an alphanumeric
' auto-number. Option Compare Text makes string comparisons here case-insensitive, so field names
' like "starttime" still match.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Microsoft.Office.Interop
Imports System.Windows.Forms
Imports System.Drawing
Imports System
Imports Microsoft.Ink
Imports System.Reflection.Assembly
Imports Microsoft.VisualBasic
Imports System.Math
Imports System.Data.SqlClient
Imports System.Configuration.ConfigurationSettings
Imports System.Xml.Xsl
Imports System.Xml.XPath
Imports System.Security.Permissions
Imports System.Runtime.InteropServices
Imports System.Drawing.SystemIcons
Imports System.Security
Imports System.Security.Cryptography
Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Toggles manual tab-order entry. Unchecking returns the open form to field-linking ink mode,
    ''' and checking asks for the first tab index to assign.
    ''' </summary>
    Private Sub mnuTabOrderManual_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTabOrderManual.Click
        If MYfrmxml Is Nothing Then Exit Sub
        mnuTabOrderManual.Checked = Not mnuTabOrderManual.Checked
        If Not mnuTabOrderManual.Checked Then
            MYfrmxml.InkMode = ClientAssembly.Ink_Mode.FieldLinking
        Else
            Dim i As Integer
            Dim sPrompt As String
            Dim iIndexStart As Integer
            sPrompt = InputBox("Enter the starting tab index!", "Starting Tab Index", "1")
            ' A non-numeric or cancelled reply leaves iIndexStart at 0, which the next check
            ' raises to 1 with a message.
            If IsNumeric(sPrompt) Then
                iIndexStart = CInt(sPrompt)
            End If
            If iIndexStart < 1 Then
                iIndexStart = 1
                MsgBox("First tab index must be 1 or greater!", MsgBoxStyle.Information, "Start index at 1")
            End If
            MYfrmxml.iTabIndex = iIndexStart
            ' Only on first entry into tab-order mode, each field's text is replaced by its
            ' current tab index so the existing order is visible while re-numbering.
            If MYfrmxml.InkMode <> ClientAssembly.Ink_Mode.TabOrder Then
                For i = 0 To UBound(MYfrmxml.aFillText)
                    MYfrmxml.aFillText(i).sText = MYfrmxml.aFillText(i).iTabIndex
                Next
            End If
            MYfrmxml.InkMode = ClientAssembly.Ink_Mode.TabOrder
        End If
    End Sub

    Private Sub mnuTabOrderAuto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTabOrderAuto.Click
        Try
            MYfrmxml.AutoSetTabOrder()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Any field with an empty name takes its Alias as its name, and named fields are left
    ''' unchanged. Errors, including having no open form, are swallowed.
    ''' </summary>
    Private Sub mnuLinkNameFieldName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLinkNameFieldName.Click
        Try
            Dim i As Integer
            For i = 0 To UBound(MYfrmxml.aFillText)
                If MYfrmxml.aFillText(i).sName = "" Then
                    MYfrmxml.aFillText(i).sName = MYfrmxml.aFillText(i).Alias
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub

    Private Sub mnuASPX_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuASPX.Click
        If MYfrmxml Is Nothing Then Exit Sub

        Dim frm As New frmASPX
        frm.ShowDialog()
    End Sub
    Private Sub mnuHTML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHTML.Click
        If MYfrmxml Is Nothing Then Exit Sub

    End Sub

    Private Sub mnuSalesForceSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSalesForceSettings.Click
        Dim frm As New frmSalesForce

        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Asks for a password and builds an AES-128 encrypted archive. An empty reply, which includes
    ''' Cancel on the InputBox, exits before any archive work.
    ''' </summary>
    Public Sub BuildPatientChart()
        Dim sArchiveName As String
        Dim sPassword As String = InputBox("Password for the encrypted copy:", "Encrypt Document")
        If sPassword = "" Then Exit Sub
        Dim zipper As nsoftware.IPWorksZip.Zip
        zipper = New nsoftware.IPWorksZip.Zip

        zipper.EncryptionAlgorithm = nsoftware.IPWorksZip.ZipEncryptionAlgorithms.eaAES128
        zipper.ArchiveFile = sArchiveName
        zipper.Password = sPassword
        zipper.RecurseSubdirectories = True
        ' The Finally block disposes the zip component even when Compress throws, and the
        ' exception still propagates to the caller.
        Try
            zipper.Compress()
        Finally
            zipper.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Adds the files matched by sPath to the archive named sFilename, descending into
    ''' subdirectories, and disposes the component whether or not compression succeeds.
    ''' </summary>
    Public Sub ZipFilesInTheDirectory(ByVal sPath As String, ByVal sFilename As String)
        Dim zipper As nsoftware.IPWorksZip.Zip
        zipper = New nsoftware.IPWorksZip.Zip
        zipper.ArchiveFile = sFilename
        zipper.RecurseSubdirectories = True
        Try
            zipper.IncludeFiles(sPath)
            zipper.Compress()
        Finally
            zipper.Dispose()
        End Try

    End Sub

#Region "Batch Processor"

    ''' <summary>
    ''' Shows the batch dialog modally, so FavoriteFormWindows runs only after the dialog closes.
    ''' </summary>
    Private Sub mnuBatchProcessor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBatchProcessor.Click
        Dim frm As New frmBatchProcess

        frm.ShowDialog()


        FavoriteFormWindows(False, True, True, False)

    End Sub

    Private Sub mnuBatchProcessing_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBatchProcessing.Click
        'turn on on/off
        mnuBatchProcessing.Checked = Not mnuBatchProcessing.Checked
        ' The toolbar's BatchProcess button is shown exactly when the menu item is checked.
        ToolBar1.Buttons("BatchProcess").Visible = mnuBatchProcessing.Checked

    End Sub

    Private Sub mnuSelectMyPhotos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSelectMyPhotos.Click
        Dim JustText As Boolean
        ' The pre-click call can set JustText through its ByRef argument, and when it does,
        ' neither the photo selection nor the post-click notification runs.
        ABC.MenuPreClick(sender.Text, JustText)
        If JustText Then Exit Sub
        SetMyPhotos()
        ABC.MenuPostClickEvent(sender.Text)
    End Sub

#End Region

    Private Sub mnuDisableGestures_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDisableGestures.Click
        ' The check state flips before the checks below, so it can change even when there is no
        ' open form or its panel is not collecting ink.
        mnuDisableGestures.Checked = Not mnuDisableGestures.Checked
        Try
            If MYfrmxml Is Nothing Then Exit Sub
            If Not (MYfrmxml.Panel1.InkEnabled And MYfrmxml.Panel1.Enabled) Then Exit Sub
            If mnuDisableGestures.Checked Then
                MYfrmxml.Panel1.CollectionMode = CollectionMode.InkOnly
            Else
                MYfrmxml.Panel1.CollectionMode = CollectionMode.InkAndGesture
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs one search immediately, then every 50,000 ms (50 seconds) through TimerOutlook_Tick.
    ''' </summary>
    Private Sub mnuOutlookSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOutlookSearch.Click
        OutlookFolderSearch()
        TimerOutlook.Interval = 50000
        TimerOutlook.Enabled = True
    End Sub

    Private Sub mnuSendAllAaPDFPaskage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSendAllAaPDFPaskage.Click
        ' Clears the other send-format options so the PDF package option is the only one checked.
        mnuSendAsActInk.Checked = False
        mnuSendAsImage.Checked = False
        mnuSendAsPDF.Checked = False
        mnuSendAllAaPDFPaskage.Checked = True
        SendEmailAsPDFPackage("", "", "", "", False)
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Dim dMinutes, dHours As Integer
        Dim iHours As Single

        ' Formats elapsed minutes as hh:mm. Example: 135 minutes gives 2.25 hours, truncated to 2;
        ' 135 - 120 leaves 15, shown as "02:15". Hours of 100 or more keep all their digits.
        dMinutes = DateDiff(DateInterval.Minute, TimerStartTime, Now())
        iHours = CSng(dMinutes / 60)
        iHours = Fix(iHours)
        dHours = CInt(iHours * 60)
        dMinutes = dMinutes - dHours

        Dim sHours As String
        Dim sMinutes As String
        sHours = iHours.ToString
        If Len(sHours) = 1 Then sHours = "0" & sHours
        sMinutes = dMinutes.ToString
        If Len(sMinutes) = 1 Then sMinutes = "0" & sMinutes

        lblTimer.Text = sHours & ":" & sMinutes

    End Sub

    Private Sub lblTimer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTimer.Click
        Dim bInserted As Boolean

        Try
            If bInserted Then Exit Sub
            If MYfrmxml Is Nothing Then Exit Sub

            Dim sHoursText, sMinutesText, sTime As String
            Dim iHoursText, iMinutes As Integer
            ' Reads hours from characters 1-2 and minutes from position 4 onward of the hh:mm
            ' label text.
            sHoursText = Mid(lblTimer.Text, 1, 2)
            sMinutesText = Mid(lblTimer.Text, 4)
            iHoursText = CInt(sHoursText)
            iMinutes = CInt(sMinutesText)

            sTime = ""
            ' Builds the elapsed-time phrase. Example: 2 h 20 min gives "2 hrs. 20 min.", 2 h 15
            ' min gives "2.25 hrs. ", and 0 h 7 min gives "7 min.". Quarter hours replace the
            ' whole phrase, and exactly on the hour only the hours part is kept.
            If iHoursText > 0 Then
                sTime = iHoursText & " hrs. "
            End If
            Select Case iMinutes
                Case 0

                Case 15
                    sTime = iHoursText & ".25 hrs. "
                Case 30
                    sTime = iHoursText & ".5 hrs. "
                Case 45
                    sTime = iHoursText & ".75 hrs. "
                Case Else
                    sTime = sTime & iMinutes & " min."
            End Select

            Dim i As Integer
            ' Fills StartTime, EndTime and ElapsedTime fields only when they are empty, so earlier
            ' entries are never overwritten. Each fill marks the form dirty so it is refreshed
            ' below.
            For i = 0 To UBound(MYfrmxml.aFillText)
                Dim sName As String = MYfrmxml.aFillText(i).sName & ""
                Select Case sName
                    Case "StartTime"
                        bInserted = True
                        If MYfrmxml.aFillText(i).sText = "" Then
                            MYfrmxml.aFillText(i).sText = TimerStartTime.ToShortTimeString()
                            MYfrmxml.bDirty = True
                        End If
                    Case "EndTime"
                        bInserted = True
                        If MYfrmxml.aFillText(i).sText = "" Then
                            MYfrmxml.aFillText(i).sText = Now().ToShortTimeString
                            MYfrmxml.bDirty = True
                        End If
                    Case "ElapsedTime"
                        bInserted = True
                        If MYfrmxml.aFillText(i).sText = "" Then
                            MYfrmxml.aFillText(i).sText = sTime
                            MYfrmxml.bDirty = True
                        End If
                End Select
            Next

            ' When a time field was found, the timer can be reset by setting TimerStartTime to
            ' now. Otherwise the user is told how to name the fields.
            If Not bInserted Then
                MsgBox("You can automatically insert the ""StartTime"", ""EndTime"" and ""ElapsedTime"" into the form by clicking this box if you set the ""Name"" property on the fields in the Designer Toolbox to ""StartTime"", ""EndTime"" and ""ElapsedTime"".", MsgBoxStyle.Information, "No fields have been set up to record the time.")
            Else
                Dim i1 As Integer = MsgBox("Would you like to reset the timer?", MsgBoxStyle.YesNo, "Reset Timer?")
                If i1 = vbYes Then
                    TimerStartTime = Now()
                    lblTimer.Text = "00:00"
                End If
            End If

            If MYfrmxml.bDirty Then
                MYfrmxml.Refresh()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub tvTemplates_BeforeCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvTemplates.BeforeCollapse
        tvExpanding = True

    End Sub

    Public Sub ResetGlobalVariables()
        Try
            LoadGlobalValues()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The timer label is visible exactly when the menu item is checked.
    ''' </summary>
    Private Sub mnuShowTimer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShowTimer.Click
        mnuShowTimer.Checked = Not mnuShowTimer.Checked
        lblTimer.Visible = mnuShowTimer.Checked
    End Sub

    Private Sub TimerOutlook_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerOutlook.Tick
        OutlookFolderSearch()

    End Sub

    ''' <summary>
    ''' Rearranges characters 2 to 8 of the code between fixed literal pieces and upper-cases the
    ''' result. Codes shorter than 8 get "W" padding. Example: "ABCDEFGH" gives "UXACBHQFDEGBKL",
    ''' and "AB" gives "UXAWBWQWWWWBKL".
    ''' </summary>
    Public Function GenerateKey(ByVal sCode As String) As String
        If Len(sCode) < 8 Then sCode += "WWWWWWWW"
        Dim sKey As String
        sKey = "UXA"
        sKey += Mid(sCode, 3, 1)
        sKey += Mid(sCode, 2, 1)
        sKey += Mid(sCode, 8, 1)
        sKey += "Q"
        sKey += Mid(sCode, 6, 1)
        sKey += Mid(sCode, 4, 1)
        sKey += Mid(sCode, 5, 1)
        sKey += Mid(sCode, 7, 1)
        sKey += "BKL"
        Return UCase(sKey)

    End Function

    ''' <summary>
    ''' Keeps the most recent copies in sCopy(1) to sCopy(5), newest first. Repeating the newest
    ''' item is ignored, and otherwise every entry shifts down one slot and the one in slot 5 is
    ''' dropped.
    ''' </summary>
    Public Sub AddCopyItem(ByVal NewItem As String)
        If NewItem = sCopy(1) Then Exit Sub
        Dim i As Integer
        For i = 5 To 2 Step -1
            sCopy(i) = sCopy(i - 1)
        Next
        sCopy(1) = NewItem

    End Sub

    Public Function IncrementAutoIncrementor() As String
        ' When auto-numbering is checked and its toolbar button is pushed, the button is released
        ' and the form goes back to fast-entry ink mode before the value is stepped.
        If mnuToggleAutoNumber.Checked And tbAutoIncrement.Pushed Then
            tbAutoIncrement.Pushed = False
            Try
                MYfrmxml.InkMode = ClientAssembly.Ink_Mode.FastEntry
            Catch ex As Exception

            End Try

        End If
        Dim i As Integer
        If Len(AutoIncrementor) = 0 Then AutoIncrementor = "1"
        ' Finds the first position from which the rest of the string is numeric and begins with a
        ' non-zero digit, then increments that numeric tail. Example: "A12" gives "A13". For
        ' "A009" the tail "9" becomes "10", and one leading "0" is dropped so the width is kept,
        ' giving "A010". A value with no non-zero digit in its numeric tail, such as "A00", is
        ' returned unchanged.
        For i = 1 To Len(AutoIncrementor)
            If IsNumeric(Mid(AutoIncrementor, i)) Then
                If CDbl(Mid(AutoIncrementor, i, 1)) <> 0 Then
                    Dim sLeft, sOld, sNew As String
                    sLeft = Mid(AutoIncrementor, 1, i - 1)
                    Dim iRight As Integer
                    iRight = CInt(Mid(AutoIncrementor, i))
                    sOld = iRight
                    iRight = iRight + 1
                    sNew = iRight
                    If Len(sOld) < Len(sNew) Then If sLeft.EndsWith("0") Then sLeft = Mid(sLeft, 1, Len(sLeft) - 1)
                    AutoIncrementor = sLeft & iRight.ToString
                    Exit For
                End If
            End If
        Next

        Return AutoIncrementor

    End Function

    Private Sub mnuAddNewTemplateToOpenForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAddNewTemplateToOpenForm.Click
        mnuAddNewTemplateToOpenForm.Checked = Not mnuAddNewTemplateToOpenForm.Checked

    End Sub

    Private Sub cboPageNmber_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPageNmber.DropDown
        'Add pagenumbers here.
        Try
            ' Clears the list and asks the open form to load its page names each time the list
            ' opens.
            cboPageNmber.Items.Clear()
            If Not MYfrmxml Is Nothing Then MYfrmxml.LoadPageNames()

            cboPageNmber.DropDownWidth = 200


        Catch ex As Exception

        End Try

    End Sub

    Private Sub cboPageNmber_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPageNmber.DropDownClosed
    End Sub

    Private Sub cboPageNmber_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPageNmber.SelectedIndexChanged
        Try
            ' Converts the zero-based selection into a one-based page number for the text box and
            ' empties the list, which the next drop-down rebuilds.
            Dim iText As Integer = (cboPageNmber.SelectedIndex + 1)
            cboPageNmber.Items.Clear()
            txtPageNumber.Text = CStr(iText)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblTimer_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblTimer.MouseClick
        ' A right-click offers to reset the timer start to now and the label to "00:00".
        If e.Button = MouseButtons.Right Then
            Dim iResponse As Integer
            iResponse = MsgBox("Would you like to reset the timer?", MsgBoxStyle.YesNo, "Reset Timer?")
            If iResponse = vbYes Then
                TimerStartTime = Now()
                lblTimer.Text = "00:00"
            End If
        End If
    End Sub

    Private Sub lblTimer_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTimer.MouseHover
        Dim dHours As Single
        Dim dMinutes, dHours1 As Integer
        Dim dSeconds As Integer
        Dim dSeconds1 As System.DateTime
        ' DateDiff counts minute boundaries crossed, not whole minutes, so seconds can come out
        ' negative and borrow a minute. Example: start 10:00:40, now 11:15:10 gives 75 minutes and
        ' -30 seconds, corrected to 74 min 30 s, shown as "01:14:30".
        dMinutes = DateDiff(DateInterval.Minute, TimerStartTime, Now())
        dSeconds1 = DateAdd(DateInterval.Minute, dMinutes, TimerStartTime)
        dSeconds = DateDiff(DateInterval.Second, dSeconds1, Now())
        If dSeconds < 0 Then dMinutes -= 1 : dSeconds += 60
        dHours = CSng(dMinutes / 60)
        dHours = Fix(dHours)
        dHours1 = CInt(dHours * 60)
        dMinutes = (dMinutes - dHours1)
        Dim sHours As String
        Dim sMinutes, sSeconds As String
        sHours = dHours.ToString
        If Len(sHours) = 1 Then sHours = "0" & sHours
        sMinutes = dMinutes.ToString
        If Len(sMinutes) = 1 Then sMinutes = "0" & sMinutes
        sSeconds = dSeconds.ToString
        If Len(sSeconds) = 1 Then sSeconds = "0" & sSeconds
        ToolTip1.SetToolTip(lblTimer, sHours & ":" & sMinutes & ":" & sSeconds)
    End Sub

End Class
