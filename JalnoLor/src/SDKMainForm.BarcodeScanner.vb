' Reads company and payer records from Access databases under the registry's patient path, turns
' scanned barcode text into changes on the form held in MYfrmxml, and wraps the barcode module's
' scanner lifecycle calls. A scan is left in the shared BarCodeText field, BarcodeTimer fires
' once, and LoadBarCodetoForm dispatches on the text's first three characters to staff, patient or
' medication handling, then clears the text. The scanner is used in the order power-up, then
' connect and setup, then shutdown, and shutdown also relaunches the emulator. The other members
' run the elapsed-time label, toolbar layout, menu clicks, folder lookup, file-name cleanup, and a
' stored user name and password that are kept under Windows data protection for the current user.
' Option Compare Text makes every string comparison in Select Case, and the = operator,
' case-insensitive in this file.
Option Compare Text

Imports System.IO

Imports System.Security.Cryptography
Imports JalnoLor.ModGlobals

Imports ExpTreeLib

Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form

    ' ------- WinMo related defines ---------------------------------

    '-------- timer related variables


    Public Function GetCompanyInfo() As DataTable
        Dim sPatientDir As String
        Dim sPatientDatabase As String
        Dim sQuery As String
        Dim resultTable As DataTable

        sPatientDir = GetSetting("JalnoLor", "Options", "PatientPath", "")
        sPatientDatabase = sPatientDir & "\ActiveCompanyInfo.mdb"

        ' A missing file is reported to the user and the function returns Nothing, so callers must
        ' check for Nothing before reading Rows.
        If (Not (System.IO.File.Exists(sPatientDatabase))) Then
            MsgBox("The Company Information Database is Missing! " & sPatientDatabase, MsgBoxStyle.Critical, "Missing Database")
            Return Nothing
        End If


        ConnectToAccess(sPatientDatabase)

        sQuery = "Select * from CompanyInfo"

        ' GetDataTable is given only the query text, so it runs against the database that
        ' ConnectToAccess just opened. Keep the connect, query, disconnect order, which all three
        ' lookups in this file follow.
        resultTable = GetDataTable(sQuery)

        DisconnectFromDatabase()
        Return resultTable

    End Function
    Public Function GetPayerDatatable(ByVal sPayerName As String) As DataTable

        Dim sPatientDir As String
        Dim sPatientDatabase As String
        Dim sQuery As String
        Dim resultTable As DataTable

        sPatientDir = GetSetting("JalnoLor", "Options", "PatientPath", "")
        ' Windows accepts the forward slash as a separator, so this path resolves the same as a
        ' backslash form would. There is no existence check here, so a missing Insurance.mdb gets
        ' no message box from this method.
        sPatientDatabase = sPatientDir & "/Insurance.mdb"

        ConnectToAccess(sPatientDatabase)

        ' Single quotes are doubled so a name such as A'B Health becomes 'A''B Health' and stays
        ' one SQL string literal.
        sQuery = "Select * From [Payer Table] where PayerName = '" & Replace(sPayerName, "'", "''") & "'"

        resultTable = GetDataTable(sQuery)

        DisconnectFromDatabase()
        Return resultTable

    End Function
    Public Function GetPayerInfo(ByVal sPayerName As String) As String

        Dim sPatientDir As String
        Dim sPatientDatabase As String
        Dim sQuery As String
        Dim resultTable As DataTable
        Dim sPayerInfo As String

        sPatientDir = GetSetting("JalnoLor", "Options", "PatientPath", "")
        sPatientDatabase = sPatientDir & "/Insurance.mdb"

        ConnectToAccess(sPatientDatabase)

        ' The column order here fixes the Item indexes below: Item(0) is PayerName through
        ' Item(11), which is PayerKey.
        sQuery = "Select PayerName,PayerAddr1,PayerAddr2,PayerCity,PayerState,PayerZip,PayerPhoneNumber,PayerRecCode,OfficeNumber,PayerNotes,PayerID,PayerKey From [Payer Table] where PayerName = '" & Replace(sPayerName, "'", "''") & "'"

        resultTable = GetDataTable(sQuery)
        ' Only the first matching row is read; any further rows with the same payer name are
        ' ignored.
        If (resultTable.Rows.Count > 0) Then
            ' All twelve values are joined with "||" after every field, the last one included.
            ' Values X, Y, … give "X||Y||…||", so splitting on "||" yields an empty thirteenth
            ' element.
            sPayerInfo = resultTable.Rows(0).Item(0) & "||" & resultTable.Rows(0).Item(1) & "||" & resultTable.Rows(0).Item(2) & "||" & resultTable.Rows(0).Item(3) & "||" & resultTable.Rows(0).Item(4) & "||" & resultTable.Rows(0).Item(5) & "||" & resultTable.Rows(0).Item(6) & "||" & resultTable.Rows(0).Item(7) & "||" & resultTable.Rows(0).Item(8) & "||" & resultTable.Rows(0).Item(9) & "||" & resultTable.Rows(0).Item(10) & "||" & resultTable.Rows(0).Item(11) & "||"

        Else
            ' When no payer matches, the caller gets an empty string rather than Nothing.
            sPayerInfo = ""
        End If

        DisconnectFromDatabase()
        Return sPayerInfo

    End Function

    Public Sub LoadDataToQuickBooks()

    End Sub

    Public Property BillingMode() As Boolean
        Get

        End Get
        Set(ByVal Value As Boolean)
            ' Whatever value is assigned, the setter leaves only buttons 7, 8, 15 and 36 visible
            ' and hides the rest of indexes 0 to 36. The toolbar must hold at least 37 buttons, or
            ' the indexing throws.
            ToolBar1.Buttons(0).Visible = False
            ToolBar1.Buttons(1).Visible = False
            ToolBar1.Buttons(2).Visible = False
            ToolBar1.Buttons(3).Visible = False
            ToolBar1.Buttons(4).Visible = False
            ToolBar1.Buttons(5).Visible = False
            ToolBar1.Buttons(6).Visible = False
            ToolBar1.Buttons(7).Visible = True
            ToolBar1.Buttons(8).Visible = True
            ToolBar1.Buttons(9).Visible = False
            ToolBar1.Buttons(10).Visible = False
            ToolBar1.Buttons(11).Visible = False
            ToolBar1.Buttons(12).Visible = False
            ToolBar1.Buttons(13).Visible = False
            ToolBar1.Buttons(14).Visible = False
            ToolBar1.Buttons(15).Visible = True
            ToolBar1.Buttons(16).Visible = False
            ToolBar1.Buttons(17).Visible = False
            ToolBar1.Buttons(18).Visible = False
            ToolBar1.Buttons(19).Visible = False
            ToolBar1.Buttons(20).Visible = False
            ToolBar1.Buttons(21).Visible = False
            ToolBar1.Buttons(22).Visible = False
            ToolBar1.Buttons(23).Visible = False
            ToolBar1.Buttons(24).Visible = False
            ToolBar1.Buttons(25).Visible = False
            ToolBar1.Buttons(26).Visible = False
            ToolBar1.Buttons(27).Visible = False
            ToolBar1.Buttons(28).Visible = False
            ToolBar1.Buttons(29).Visible = False
            ToolBar1.Buttons(30).Visible = False
            ToolBar1.Buttons(31).Visible = False
            ToolBar1.Buttons(32).Visible = False
            ToolBar1.Buttons(33).Visible = False
            ToolBar1.Buttons(34).Visible = False
            ToolBar1.Buttons(35).Visible = False
            ToolBar1.Buttons(36).Visible = True
        End Set
    End Property

    '-----------------------------------------------------------------------
    '-----------------------------------------------------------------------
    '-----------------------------------------------------------------------
    '----------------- Timer Related Functions Section  --------------------
    '-----------------------------------------------------------------------
    '-----------------------------------------------------------------------
    '-----------------------------------------------------------------------
    Private Sub SDKMainForm_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Each time the form is shown, the label and start time reset and Timer2 is set to tick
        ' once a minute.
        If Me.Visible Then
            lblTimer.Text = "00:00"
            TimerStartTime = Now
            ' 1000 ms × 60 = 60000 ms, so the minute-resolution label cannot change more often
            ' than once per minute.
            Timer2.Interval = 1000 * 60
            Timer2.Enabled = True
        End If
        ' Hiding the form saves settings before stopping Timer2, so no tick can run against a
        ' hidden form.
        If Not Me.Visible Then
            SaveSettings()
            Timer2.Enabled = False
        End If

    End Sub
    Public Sub ResetTimer()
        ' This does nothing while the form is hidden, so Timer2 stays off until VisibleChanged
        ' starts it again.
        If Me.Visible Then
            lblTimer.Text = "00:00"
            TimerStartTime = Now
            Timer2.Interval = 1000 * 60
            Timer2.Enabled = True
        End If
    End Sub
    Public Function GetElapsedTime() As String
        ' This returns the label text as shown, so its value is only as current as the last update
        ' to lblTimer.
        GetElapsedTime = lblTimer.Text
    End Function
    '-------------------------------------------------------------------------------------

    '-----------------  Functions to read Barcode  ---------------
    '-----------------  Used to process the barcode

    Private Sub BarcodeTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles BarcodeTimer.Tick
        ' The timer is disabled before processing, so each enable handles one scan, even if the
        ' handling throws.
        BarcodeTimer.Enabled = False
        LoadBarCodetoForm()
    End Sub

    ' ---------------------------------------------------------------------------
    Public Sub LoadBarCodetoForm()
        Dim sHeader As String
        Dim sBarCode As String
        Dim sPath As String
        Dim sPath2 As String
        Dim sName As String
        Dim sName2 As String

        ' Without a target form the method exits before the clear at the end, so BarCodeText stays
        ' in place for a later call.
        If MYfrmxml Is Nothing Then
            Exit Sub
        End If

        ' Text of five characters or fewer is neither parsed nor cleared.
        If (Len(BarCodeText) > 5) Then
            sHeader = Mid(BarCodeText, 1, 3)
            Select Case sHeader
                Case "]C0"
                    ' Only the single character at position 12 selects the staff member. Text
                    ' shorter than 12 gives "", so no case matches and the text is just cleared.
                    sBarCode = Mid(BarCodeText, 12, 1)
                    Select Case sBarCode
                        Case "1" 'Check for the first nurse

                            ' An empty staff field is first filled with the hard-coded name for
                            ' this badge, so the check below then passes.
                            If (Len(MYfrmxml.ES(ES_StaffName)) = 0) Then
                                'Populate with a dummy name
                                MYfrmxml.ES(ES_StaffName) = "Dana Whitcombe"
                                MYfrmxml.ES(ES_Photographer) = "Dana Whitcombe"
                                MYfrmxml.RefreshForm()

                            End If

                            ' InStr tests containment, not equality, so any staff value that
                            ' includes the expected name is accepted. Prefixing "" turns a Nothing
                            ' value into an empty string, which gives 0 and the red warning.
                            If (InStr("" & MYfrmxml.E(ES_StaffName), "Dana Whitcombe", vbTextCompare) = 0) Then ' Mismatch of Names, Force Access
                                MYfrmxml.ShowWarning("INVALID ACCESS", "Please try again!", Color.Red)
                            Else
                                MYfrmxml.ShowWarning("ACCESS GRANTED", "Please scan patient bar code!", Color.Green)
                            End If
                        Case "2" 'Check for the second nurse

                            If (Len(MYfrmxml.ES(ES_StaffName)) = 0) Then
                                'Populate with a dummy name
                                MYfrmxml.ES(ES_StaffName) = "Robin Castellan"
                                MYfrmxml.ES(ES_Photographer) = "Robin Castellan"
                                MYfrmxml.RefreshForm()

                            End If

                            If (InStr("" & MYfrmxml.E(ES_StaffName), "Robin Castellan", vbTextCompare) = 0) Then ' Mismatch of Names, Force Access
                                MYfrmxml.ShowWarning("INVALID ACCESS", "Please try again!", Color.Red)
                            Else
                                MYfrmxml.ShowWarning("ACCESS GRANTED", "Please scan patient bar code!", Color.Green)
                            End If
                    End Select

                Case "]z0"
                    ' The whole remainder from position 12 must equal a patient key exactly,
                    ' though case is ignored under Option Compare Text.
                    sBarCode = Mid(BarCodeText, 12)
                    Select Case sBarCode

                        Case "Norwood"
                            MYfrmxml.E(ES_FirstName) = "Peter"
                            MYfrmxml.E(ES_Addr1) = "100 Sample Street"
                            MYfrmxml.E(ES_City) = "Lakeview"
                            MYfrmxml.E(ES_State) = "MN"
                            MYfrmxml.E(ES_ZipCode) = "00001"
                            MYfrmxml.E(ES_LastName) = "Halvorsen"
                            MYfrmxml.E(ES_Age) = "36"
                            MYfrmxml.E(ES_Gender) = "Male"
                            MYfrmxml.E(ES_TIN) = "000000000"
                            MYfrmxml.E(ES_DOB) = "01/01/72"
                            MYfrmxml.E(ES_Medications) = "Acetaminophen 500mg"
                            MYfrmxml.E(ES_Allergies) = "Penicillin"

                            ' The photo is loaded from the executable's folder. Bitmap.FromFile
                            ' throws if the file is missing, and nothing here catches it, so the
                            ' warning is not hidden and BarCodeText is not cleared.
                            sPath = Application.ExecutablePath
                            sPath = System.IO.Path.GetDirectoryName(sPath)
                            MYfrmxml.aImage(3).Image = System.Drawing.Bitmap.FromFile(sPath & "\peternorwood.jpg")
                            MYfrmxml.aImage(3).FileName = sPath & "\peternorwood.jpg"
                            MYfrmxml.HideWarning()
                            MYfrmxml.RefreshForm()

                        Case "Marlowe"
                            MYfrmxml.E(ES_FirstName) = "Claire"
                            MYfrmxml.E(ES_LastName) = "Marlowe"
                            MYfrmxml.E(ES_Addr1) = "200 Example Avenue"
                            MYfrmxml.E(ES_City) = "Riverton"
                            MYfrmxml.E(ES_State) = "CA"
                            MYfrmxml.E(ES_ZipCode) = "00002"
                            MYfrmxml.E(ES_LastName) = "Marlowe"
                            MYfrmxml.E(ES_Age) = "27"
                            MYfrmxml.E(ES_Gender) = "Female"
                            MYfrmxml.E(ES_TIN) = "000000000"
                            MYfrmxml.E(ES_DOB) = "01/01/82"
                            MYfrmxml.E(ES_Medications) = "Hydromorphone 4mg"
                            MYfrmxml.E(ES_Allergies) = "Penicillin"

                            ' Same fill and photo load as the first patient, for the second key.
                            sPath2 = Application.ExecutablePath
                            sPath2 = System.IO.Path.GetDirectoryName(sPath2)
                            MYfrmxml.aImage(3).Image = System.Drawing.Bitmap.FromFile(sPath2 & "\clairemarlowe.jpg")
                            MYfrmxml.aImage(3).FileName = sPath2 & "\clairemarlowe.jpg"

                            MYfrmxml.HideWarning()
                            MYfrmxml.RefreshForm()
                    End Select
                Case "]L0"
                    ' The medication key is the remainder from position 22; an exact match is
                    ' needed, with case ignored.
                    sBarCode = Mid(BarCodeText, 22)
                    Select Case sBarCode
                        Case "Acetaminophen"
                            ' The scan is accepted only when the matching medication checkbox
                            ' field is set. Only then does it unlock ES_TIN and stamp the last
                            ' access with the current staff value and the time.
                            If (MYfrmxml.E(ES_MedicationsCheckBox1) = False) Then
                                MYfrmxml.ShowWarning("Incorrect Prescription", "Please Scan Again", Color.Red)
                            Else
                                MYfrmxml.HideWarning()
                                MYfrmxml.ELocked(ES_TIN) = False 'Can Now sign that they are taking medication
                                MYfrmxml.E(ES_LastAccessedBy) = MYfrmxml.E(ES_StaffName)
                                MYfrmxml.E(ES_LastAccessedDateTime) = Now()
                                MYfrmxml.RefreshForm()
                            End If
                        Case "Hydromorphone"
                            If (MYfrmxml.E(ES_MedicationsCheckBox3) = False) Then
                                MYfrmxml.ShowWarning("Incorrect Prescription", "Please Scan Again", Color.Red)
                            Else
                                MYfrmxml.HideWarning()
                                MYfrmxml.ELocked(ES_TIN) = False 'Can Now sign that they are taking medication
                                MYfrmxml.E(ES_LastAccessedBy) = MYfrmxml.E(ES_StaffName)
                                MYfrmxml.E(ES_LastAccessedDateTime) = Now()
                                MYfrmxml.RefreshForm()
                            End If
                        Case "Amoxil"
                            ' This key always warns and changes no field; the stored allergies
                            ' value is not consulted.
                            MYfrmxml.ShowWarning("WARNING: Patient Allergic to Penicillin", "Please Scan Again", Color.Red)
                    End Select
            End Select
            ' The text is cleared after any prefix, matched or not, so an unknown code is dropped
            ' rather than retried.
            BarCodeText = ""
        End If
    End Sub

    Public Function GetSpecialFolderPath(ByVal sSpecialFolder As String) As String
        Dim sFolder As String

        ' Names are upper-cased first, so "desktop" and "Desktop" take the same branch.
        sSpecialFolder = UCase$(sSpecialFolder)
        Select Case sSpecialFolder
            Case "DESKTOP", "DESKTOPDIRECTORY"
                Return (Environment.GetFolderPath(Environment.SpecialFolder.Desktop))

            Case "APPLICATIONDATA"
                Return (Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData))

            Case "FAVORITES"
                Return (Environment.GetFolderPath(Environment.SpecialFolder.Favorites))

            Case "MYDOCUMENTS"
                Return (Environment.GetFolderPath(Environment.SpecialFolder.Personal))

            Case "MYCOMPUTER"
                Return (Environment.GetFolderPath(Environment.SpecialFolder.MyComputer))

            Case "MYPICTURES"
                Return (Environment.GetFolderPath(Environment.SpecialFolder.MyPictures))

            Case "SYSTEM"
                Return (Environment.GetFolderPath(Environment.SpecialFolder.System))

            Case "APPPATH", "EXECUTABLEPATH"
                sFolder = System.Windows.Forms.Application.ExecutablePath
                sFolder = System.IO.Path.GetDirectoryName(sFolder)
                Return (sFolder)

            ' These two read registry settings, which give "" when the value has never been saved.
            Case "MYFOLDER", "FOLDERPATH"
                Return (GetSetting("JalnoLor", "Options", "FolderPath", ""))

            Case "TEMPLATEPATH", "TEMPLATES"
                Return (GetSetting("JalnoLor", "Options", "TemplatePath", ""))

            ' Any unrecognised name falls back to the user's documents folder instead of failing.
            Case Else
                Return (Environment.GetFolderPath(Environment.SpecialFolder.Personal))

        End Select

    End Function

    Private Sub MenuItem17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        ' The check state is flipped before HideToolbar runs.
        mnuHideToolbar.Checked = Not mnuHideToolbar.Checked
        HideToolbar()

    End Sub
    Public Function FixTheFileName(ByVal Filename As String) As String
        ' Every path separator, wildcard, colon, angle bracket, pipe and dot becomes "_". For
        ' example, "a/b:c.txt" becomes "a_b_c_txt", so a name passed with its extension loses the
        ' dot too.
        FixTheFileName = Replace(Filename, "/", "_")
        FixTheFileName = Replace(FixTheFileName, "\", "_")
        FixTheFileName = Replace(FixTheFileName, ":", "_")
        FixTheFileName = Replace(FixTheFileName, "*", "_")
        FixTheFileName = Replace(FixTheFileName, "?", "_")
        FixTheFileName = Replace(FixTheFileName, "<", "_")
        FixTheFileName = Replace(FixTheFileName, ">", "_")
        FixTheFileName = Replace(FixTheFileName, "|", "_")
        FixTheFileName = Replace(FixTheFileName, ".", "_")
    End Function

    Public Sub InitializeTheBarcodeScannerSoftware()
        ' This and the wrappers below pass straight through to barcodeModule1. The BarcodeReader
        ' routines further down call them in the order the hardware needs.
        barcodeModule1.InitializeBarcodeScannerSoftware()
    End Sub

    Public Sub FinalizeTheBarcodeScannerSoftware()
        barcodeModule1.FinalizeBarcodeScannerSoftware()
    End Sub
    Public Function PowerUpTheBarcodeScanner() As String
        PowerUpTheBarcodeScanner = barcodeModule1.PowerUpBarcode()
    End Function
    Public Function PowerDownTheBarcodeScanner() As String
        PowerDownTheBarcodeScanner = barcodeModule1.PowerDownBarcode()
    End Function

    Public Function ConnectToTheScanner() As Boolean
        ConnectToTheScanner = barcodeModule1.ConnectToScanner()
    End Function
    Public Function DisconnectFromTheBarcodeScanner() As Boolean
        ' This delegates through DisconnectFromTheScanner, so both names end in the same module
        ' call.
        DisconnectFromTheBarcodeScanner = DisconnectFromTheScanner()
    End Function

    Public Function TriggertheScanner() As String
        TriggertheScanner = barcodeModule1.TriggerScanner()
    End Function
    Public Function SetupTheScanner() As Boolean
        Dim e As Exception

        ' Setup and message registration sit in separate Try blocks, so the messages are still
        ' registered if setup throws. In that case the function returns its default False.
        Try
            SetupTheScanner = barcodeModule1.SetupScanner()
        Catch e

            MsgBox(e.StackTrace & " - " & e.Message)
        End Try


        ' Register the windows messages
        Try
            ' The five registered message IDs are kept in the _Handler_ fields; each call passes
            ' the same fixed name string.
            _Handler_WM_RAW_DATA = barcodeModule1.RegisterWindowMessage("WM_RAW_DATA")
            _Handler_WM_ISCP_FRAME = barcodeModule1.RegisterWindowMessage("WM_ISCP_FRAME")
            _Handler_WM_EFFICIENCY_DATA = barcodeModule1.RegisterWindowMessage("WM_EFFICIENCY_DATA")
            _Handler_WM_MULTIFRAME_IN_PROGRESS = barcodeModule1.RegisterWindowMessage("WM_MULTIFRAME_IN_PROGRESS")
            _Handler_WM_LOWLEVEL = barcodeModule1.RegisterWindowMessage("WM_LOWLEVEL")
        Catch e

            MsgBox(e.StackTrace & " - " & e.Message)
        End Try

    End Function
    Public Function DisconnectFromTheScanner() As Boolean
        DisconnectFromTheScanner = barcodeModule1.DisconnectFromScanner()
    End Function
    Public Function GetBarcodeDataFromTheScanner() As String
        GetBarcodeDataFromTheScanner = barcodeModule1.GetBarcodeDataFromScanner()
    End Function
    Public Sub KillBarcodeEmulator()

        Try
            Dim emulproc() As Diagnostics.Process
            ' Only the first process with this name is killed. Any others keep running, and
            ' failures are silently ignored.
            emulproc = Diagnostics.Process.GetProcessesByName("BCR2D_Emu")
            If emulproc.Length > 0 Then
                emulproc(0).Kill()
            End If
        Catch ex As Exception
            'Because it is an emulator don't show an error message
        End Try

    End Sub
    Public Sub StartBarcodeEmulator()
        Try
            ' The emulator starts only when its executable exists at this fixed path; otherwise
            ' nothing happens.
            Dim esname As String = "C:\Program Files\Panasonic\BCR2D_Emu\BCR2D_Emu.EXE"
            If System.IO.File.Exists(esname) = True Then
                System.Diagnostics.Process.Start(esname)
            End If
        Catch ex As Exception
            'Because it is an emulator don't show an error message
        End Try

    End Sub
    Public Sub BarcodeReaderPowerUp()
        Try
            ' Software initialisation must come before power-up. If it throws, power-up is skipped
            ' and the error is swallowed.
            InitializeTheBarcodeScannerSoftware()
            PowerUpTheBarcodeScanner()
        Catch ex As Exception
            'Because it is an emulator don't show an error message
        End Try

    End Sub
    Public Sub BarcodeReaderSetUp()
        Try
            ' The connection comes before setup; both return values are discarded here.
            ConnectToTheScanner()
            SetupTheScanner()
        Catch ex As Exception
            'Because it is an emulator don't show an error message
        End Try

    End Sub
    Public Sub BarcodeReaderShutDown()
        Try
            ' Shutdown reverses the start sequence (disconnect, power down, finalise) and then
            ' starts the emulator. A throw at any step skips every later step, including the
            ' emulator start.
            DisconnectFromTheScanner()
            PowerDownTheBarcodeScanner()
            FinalizeTheBarcodeScannerSoftware()
            StartBarcodeEmulator()
        Catch ex As Exception
            'Because it is an emulator don't show an error message
        End Try

    End Sub

    Private Sub mnuFF2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFF2.Click


        Dim bIgnoreEvent As Boolean

        ' bIgnoreEvent starts False; if it comes back True from MenuPreClick, the favourite is not
        ' set and the post-click call is skipped. sender is an Object, so .Text is resolved at run
        ' time.
        ABC.MenuPreClick(sender.Text, bIgnoreEvent)
        If (bIgnoreEvent) Then
            Exit Sub
        End If

        ' The favourite slot is passed as a string, "1" to "4", one for each menu item.
        SetFavoriteForm("2")

        ' The post-click call runs only after the favourite has been set.
        ABC.MenuPostClickEvent(sender.Text)

    End Sub

    Private Sub mnuFF1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFF1.Click

        Dim bIgnoreEvent As Boolean

        ' Same pre-click, set, post-click sequence as mnuFF2, for slot "1".
        ABC.MenuPreClick(sender.Text, bIgnoreEvent)
        If (bIgnoreEvent) Then
            Exit Sub
        End If

        SetFavoriteForm("1")

        ABC.MenuPostClickEvent(sender.Text)


    End Sub

    Private Sub mnuFF3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFF3.Click

        Dim bIgnoreEvent As Boolean

        ' Same sequence as the other favourite items, for slot "3".
        ABC.MenuPreClick(sender.Text, bIgnoreEvent)
        If (bIgnoreEvent) Then
            Exit Sub
        End If

        SetFavoriteForm("3")

        ABC.MenuPostClickEvent(sender.Text)

    End Sub

    Private Sub mnuFF4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFF4.Click

        Dim bIgnoreEvent As Boolean

        ' Same sequence as the other favourite items, for slot "4".
        ABC.MenuPreClick(sender.Text, bIgnoreEvent)
        If (bIgnoreEvent) Then
            Exit Sub
        End If

        SetFavoriteForm("4")

        ABC.MenuPostClickEvent(sender.Text)

    End Sub

    Public Property SalesForceUserName()
        Get
            Dim sUsername As Object
            ' The property is untyped, so the value is held and returned as Object.
            sUsername = GetSetting("JalnoLor", "SalesForce", "UserName", "")
            If Len(sUsername) = 0 Then
                ' A value entered at the prompt is returned but not saved. The next read prompts
                ' again unless the setter is used.
                sUsername = InkInputBox("Enter you Sales Force user name.", "UserName", "(!IS_LOGINNAME)|(!IS_EMAIL_USERNAME)")
            End If
            Return (sUsername)
        End Get
        Set(ByVal Value)
            SaveSetting("JalnoLor", "SalesForce", "UserName", Value)
        End Set

    End Property


    Property SalesForcePassword()
        Get
            Dim sPassword As Object
            ' The stored text is unprotected first. UnprotectSetting returns text it cannot decode
            ' unchanged, so a plain value saved earlier still works.
            sPassword = UnprotectSetting(GetSetting("JalnoLor", "SalesForce", "Password", ""))

            ' An empty result, whether nothing was stored or decryption gave an empty string,
            ' leads to a prompt. As with the user name, the entered value is not saved.
            If Len(sPassword) = 0 Then
                sPassword = InkInputBox("Enter you Sales Force password and security token.", "Password and Security Token", "(!IS_PASSWORD)")
            End If

            Return (sPassword)
        End Get
        Set(ByVal Value)
            ' The value is converted with CStr and encrypted before it reaches the registry, so
            ' only the protected Base64 form is stored.
            SaveSetting("JalnoLor", "SalesForce", "Password", ProtectSetting(CStr(Value)))
        End Set
    End Property

    Friend Shared Function ProtectSetting(ByVal sValue As String) As String
        ' Null or empty input is returned unchanged, so an empty password is stored as empty and
        ' the getter prompts again.
        If String.IsNullOrEmpty(sValue) Then
            Return sValue
        End If
        Dim data As Byte() = System.Text.Encoding.UTF8.GetBytes(sValue)
        ' The text is encoded as UTF-8, encrypted for the current Windows user with no extra
        ' entropy, then Base64-encoded. For example, "abc" becomes 3 bytes, then an encrypted
        ' blob, then its Base64 text.
        Return Convert.ToBase64String(ProtectedData.Protect(data, Nothing, DataProtectionScope.CurrentUser))
    End Function

    ''' <summary>
    ''' Returns the stored text unchanged when it is not Base64 or cannot be decrypted for the
    ''' current Windows user, such as another account or machine. The caller then uses that raw
    ''' text as the password.
    ''' </summary>
    Friend Shared Function UnprotectSetting(ByVal sStored As String) As String
        ' Null or empty input is returned as it is, mirroring ProtectSetting, without attempting
        ' decryption.
        If String.IsNullOrEmpty(sStored) Then
            Return sStored
        End If
        Try
            Dim data As Byte() = ProtectedData.Unprotect(Convert.FromBase64String(sStored), Nothing, DataProtectionScope.CurrentUser)
            Return System.Text.Encoding.UTF8.GetString(data)
        Catch ex As FormatException
            Return sStored
        Catch ex As CryptographicException
            Return sStored
        End Try
    End Function
End Class
