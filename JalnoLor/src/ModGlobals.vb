' Holds application-wide state and helper routines that other code reads and writes directly,
' including global flags, image index arrays, Excel interop handles and two database pools.
' Startup helpers create database files by copying bundled ".Temp" templates from the executable's
' folder when a target file is missing, and point a keyboard button manager at this executable
' through current-user registry values. Other routines show an input dialog that falls back to
' InputBox, drive a barcode emulator window with Win32 messages, clean file names, map border
' width names to sizes, load images without keeping the file open and read the screen DPI through
' GDI. Option Compare Text makes string comparisons, including Select Case, ignore case.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports System.Diagnostics
Imports System.Data.OleDb
Imports System.IO
Imports System.Xml.Serialization


Partial Module ModGlobals

    Public cGlobVal As New cGlobals
    Public MyLanguage As String = "English"

    ''' <summary>
    ''' These are the GetDeviceCaps indexes for horizontal and vertical logical pixels per inch,
    ''' passed to DPI by DPIX and DPIY.
    ''' </summary>
    Private Const LOGPIXELSX = 88
    Private Const LOGPIXELSY = 90
    Public ShowAllErrors As Boolean
        Public EnteredUsername As String
        Public EnteredPassword As String
        Public iPrivateBranding As Integer

    Public FolderImage() As Integer
    Public BinderImage() As Integer
    Public PageImage() As Integer
    Public AttachmentImage() As Integer
    Public BlobImage() As Integer

    Public bDownloading As Boolean
    Public sErrorString As String
    Public DialogFileName As String

    Public MyDPI As Integer
        Public MyDPIY As Integer

    Public BatchPrinting As Boolean
    Public BatchFileName As String

        Public gExcelApp As Microsoft.Office.Interop.Excel.ApplicationClass
        Public gExcelBook As Microsoft.Office.Interop.Excel.Workbook
        Public gExcelSheet As Microsoft.Office.Interop.Excel.Worksheet
        Public gExcelRow As Integer

    Public iPrivateBrand As Integer
    Public iRecurringRegistration As Integer
        ''' <summary>
        ''' Both pools are created when the module is first used, so callers never find them as
        ''' Nothing.
        ''' </summary>
        Public DBLink As New DBPool
        Public DBLink2 As New DBPool

    Private Declare Function CreateDC Lib "Gdi32.dll" (ByVal lpszDriver As String, ByVal lpszDeviceName As String, ByVal lpszOutput As String, ByVal DEVMODE As IntPtr) As IntPtr
    Private Declare Function GetDeviceCaps Lib "Gdi32.dll" (ByVal hDC As IntPtr, ByVal nIndex As Integer) As Integer
    Private Declare Function DeleteDC Lib "Gdi32.dll" (ByVal hDC As IntPtr) As Boolean
    Private Declare Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As IntPtr) As Integer
    Private Declare Function FindWindow Lib "user32.dll" (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr


    ''' <summary>
    ''' One frmUserInput instance is reused, and InputResult is read after GetResponse returns. If
    ''' anything throws, the plain InputBox is shown instead, and sInputscope is ignored.
    ''' </summary>
    Public Function InkInputBox(ByVal sLabel As String, ByVal sTitle As String, Optional ByVal sInputscope As String = "", Optional ByVal sDefault As String = "") As String
        'can take parameters like "telephone:"
        Try
            ' The form is created on first use and kept in MyUserInput, so later calls use the
            ' same instance.
            If MyUserInput Is Nothing Then
                MyUserInput = New frmUserInput
            End If
            MyUserInput.GetResponse(sLabel, sTitle, sInputscope, sDefault)
            Return MyUserInput.InputResult
        Catch ex As System.Exception
            'just in case the dll is not loaded
            Return InputBox(sLabel, sTitle, sDefault)
        End Try

    End Function
    Function SetU1ButtonRegistry()
        Try
            ' InStr returns 0 when the text is not found, and 0 equals Nothing for an Integer. The
            ' reconfiguration therefore runs only when slot L02 does not already name AMCapt.exe,
            ' compared without case.
            Dim ua = GetCurrentUserRegistrySetting("Panasonic", "KBD_Btn_Mgr", "ContentsAppL02", "")
            If InStr(ua, "AMCapt.exe", CompareMethod.Text) = Nothing Then
                ' Only the first matching process is killed. The manager is stopped before the new
                ' values are written and started again at the end.
                Dim proc() As Process = Process.GetProcessesByName("KBDMgrApp")
                If proc.Length > 0 Then
                    proc(0).Kill()
                End If
                ' ExecutablePath includes the exe file name, so slot L01 launches this program
                ' itself.
                Dim JalnoLorInstallPath As String = Application.ExecutablePath
                SaveCurrentUserRegistrySetting("Panasonic", "KBD_Btn_Mgr", "ContentsAppL01", JalnoLorInstallPath)
                SaveCurrentUserRegistrySetting("Panasonic", "KBD_Btn_Mgr", "ContentsAppL02", "C:\Program Files\Panasonic\AMCapT\AMCapt.exe /shutter")
                SaveCurrentUserRegistrySetting("Panasonic", "KBD_Btn_Mgr", "ContentsAppL03", "C:\Windows\System32\notepad.exe")
                If File.Exists("C:\Program Files\Panasonic\KbMgrapp\KBDMgrApp.exe") Then
                    Process.Start("C:\Program Files\Panasonic\KbMgrapp\KBDMgrApp.exe")
                End If

            End If
        Catch ex As Exception
            ' The error is shown and not rethrown. The function declares no return type and
            ' returns Nothing.
            MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Critical, "Keyboard Manager error")
        End Try
    End Function

    Function StartBarcodeReader()
        Dim rv As Integer

        Try
            ' A Nothing class name makes FindWindow match on the window title alone. It returns a
            ' zero handle when no window has that title.
            Dim ph As IntPtr = FindWindow(Nothing, "BCR2D_Emu")
            MsgBox(ph.ToString, MsgBoxStyle.Information, "handle to barcode emulator")
            If ph <> 0 Then
                'send the command to the window
                rv = SendMessage(ph, &H111, &H8014, Nothing) '&H111 = WM_COMMAND
                MsgBox(rv.ToString, MsgBoxStyle.Critical, "SendMessage return")
            Else
                'start the emulator program and make it visible
                Process.Start("C:\Program Files\Panasonic\BCR2D_Emu\BCR2D_Emu.exe", "/On")
                'wait 1 second for the window to appear
                Dim dEnd As Date = DateAdd(DateInterval.Second, 1, Now)
                While dEnd > Now
                    Application.DoEvents()
                End While
                'get the window handle again
                ph = FindWindow(Nothing, "BCR2D_Emu")
                MsgBox(ph.ToString, MsgBoxStyle.Information, "handle to barcode emulator 2")
                If ph <> 0 Then
                    'send the command to the window
                    rv = SendMessage(ph, &H111, &H8014, Nothing) '&H111 = WM_COMMAND
                    MsgBox(rv.ToString, MsgBoxStyle.Critical, "SendMessage return 2")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Critical, "Barcode reader error")
        End Try
    End Function
    ''' <summary>
    ''' If the PatientPath setting is empty, the first candidate is "\ActiveLearning.MDB" on the
    ''' current drive's root. The fallback path in the install folder is returned without checking
    ''' that the file exists.
    ''' </summary>
    Function GetLearningDBPath() As String
        Dim ua As String = GetSetting("JalnoLor", "Options", "PatientPath")
        Dim learningdbpath As String = ua & "\ActiveLearning.MDB"
        If File.Exists(learningdbpath) Then
            Return learningdbpath
        Else
            Dim JalnoLorInstallPath As String = Application.ExecutablePath
            JalnoLorInstallPath = Path.GetDirectoryName(JalnoLorInstallPath)
            learningdbpath = JalnoLorInstallPath & "\ActiveLearning.MDB"
            Return learningdbpath
        End If
    End Function

    Sub LoadAIIncomplete()
        Try
            Dim ua As String = GetSetting("JalnoLor", "Options", "PatientPath")
            Dim MyDocsPath As String = GetMyDocumentsJalnoLorPath()
            ' The default folder is saved as PatientPath only when this call creates it. If the
            ' folder already exists and the setting is empty, mdb below stays empty and nothing is
            ' copied.
            If Len(ua) = 0 Then
                ua = MyDocsPath & "\My Master Folder"
                If Not Directory.Exists(ua) Then
                    Directory.CreateDirectory(ua)
                    SaveSetting("JalnoLor", "Options", "PatientPath", ua)
                End If
            End If

            ' The setting is read again so that a value saved just above is used.
            Dim mdb As String = GetSetting("JalnoLor", "Options", "PatientPath")
            If Len(mdb) > 0 Then
                Dim dbPathCorrect As String = mdb & "\AIIncomplete.mdb"

                Dim JalnoLorInstallPath As String = Application.ExecutablePath
                JalnoLorInstallPath = Path.GetDirectoryName(JalnoLorInstallPath)

                ' The With block only tests the Boolean. An existing database is never
                ' overwritten.
                With File.Exists(dbPathCorrect)
                    If .Equals(True) Then
                        'do nothing
                    Else
                        Dim DBPathBIM As String = JalnoLorInstallPath & "\AIIncomplete.Temp"
                        If File.Exists(DBPathBIM) Then
                            ' The template stays in the install folder, so a deleted database is
                            ' recreated on the next call. File.Copy without overwrite throws if
                            ' the target appears in the meantime, and the empty Catch absorbs
                            ' that.
                            File.Copy(DBPathBIM, dbPathCorrect)
                        End If
                    End If
                End With
            End If
        Catch ex As Exception
            'error occurs if someone tries to run program from a cd or the startup shortcut is broken
        End Try
    End Sub
    Sub LoadContactLensDatabase()
        Try

            ' The folder and file path are fixed, unlike LoadAIIncomplete, which uses the
            ' PatientPath setting.
            With Directory.Exists("C:\JalnoLor")
                If .Equals(False) Then
                    Directory.CreateDirectory("C:\JalnoLor")
                End If
            End With

            Dim dbPathCorrect As String = "C:\JalnoLor\Contact Lens.mdb"
            With File.Exists(dbPathCorrect)
                If .Equals(True) Then
                    'do nothing
                Else
                    Dim JalnoLorInstallPath As String = Application.ExecutablePath
                    JalnoLorInstallPath = Path.GetDirectoryName(JalnoLorInstallPath)
                    Dim DBPathBIM As String = JalnoLorInstallPath & "\Contact Lens.Temp"
                    If File.Exists(DBPathBIM) Then
                        File.Copy(DBPathBIM, dbPathCorrect)
                    Else
                        'do nothing
                    End If
                End If
            End With
        Catch ex As Exception
            'error occurs if someone tries to run program from a cd or the startup shortcut is broken
        End Try
    End Sub
    ''' <summary>
    ''' Each reserved path character and every dot becomes an underscore, so "a.b/c:d" gives
    ''' "a_b_c_d". Because dots are replaced, any extension must be appended after calling this.
    ''' </summary>
    Function FixFileName(ByVal Filename As String) As String
        Filename = Replace(Filename, "/", "_")
        Filename = Replace(Filename, "\", "_")
        Filename = Replace(Filename, ":", "_")
        Filename = Replace(Filename, "*", "_")
        Filename = Replace(Filename, "?", "_")
        Filename = Replace(Filename, "<", "_")
        Filename = Replace(Filename, ">", "_")
        Filename = Replace(Filename, "|", "_")
        FixFileName = Replace(Filename, ".", "_")
    End Function

    ''' <summary>
    ''' The named widths give fractional sizes, and "1" to "15" give whole numbers. Empty and
    ''' unrecognised values give 1, and with Option Compare Text, "HairLine" also matches
    ''' "hairline".
    ''' </summary>
    Function GetBDWidth(ByVal sBDWidth As String) As Single
        Select Case sBDWidth
            Case "hairline" : Return 0.1275
            Case "qtrpoint" : Return 0.25
            Case "halfpoint" : Return 0.5
            Case "3qtrpoint" : Return 0.75
            Case "1", "" : Return 1
            Case "2" : Return 2
            Case "3" : Return 3
            Case "4" : Return 4
            Case "5" : Return 5
            Case "6" : Return 6
            Case "7" : Return 7
            Case "8" : Return 8
            Case "9" : Return 9
            Case "10" : Return 10
            Case "11" : Return 11
            Case "12" : Return 12
            Case "13" : Return 13
            Case "14" : Return 14
            Case "15" : Return 15
            Case Else : Return 1
        End Select
    End Function
    ''' <summary>
    ''' The whole file is read into memory and the file is closed before the image is built. The
    ''' MemoryStream is left open because GDI+ needs the source stream for as long as the image
    ''' lives. Any failure returns Nothing.
    ''' </summary>
    Function LoadImage(ByVal sFileName As String) As Image
        'load image from a file without locking the file
        Try
            Dim ms As MemoryStream
            Dim fs As New FileStream(sFileName, FileMode.Open, FileAccess.Read)
            Try
                Dim br As New BinaryReader(fs)
                ' CInt throws for files of 2 GB or more, and the outer Catch turns that into
                ' Nothing.
                ms = New MemoryStream(br.ReadBytes(CInt(fs.Length)))
            Finally
                fs.Close()
            End Try
            LoadImage = Image.FromStream(ms)
        Catch ex As Exception

        End Try

    End Function

    Public Function DPIX() As Integer
        DPIX = DPI(LOGPIXELSX)
    End Function
    Public Function DPIY() As Integer
        DPIY = DPI(LOGPIXELSY)
    End Function
    ''' <summary>
    ''' This creates a device context for the whole display and asks it for the given capability.
    ''' DeleteDC runs in Finally, so the context is released even if GetDeviceCaps throws.
    ''' </summary>
    Public Function DPI(ByVal logPixelOrientation As Integer)
        Dim dc As IntPtr = CreateDC("DISPLAY", Nothing, Nothing, IntPtr.Zero)
        Try
            Return GetDeviceCaps(dc, logPixelOrientation)
        Finally
            DeleteDC(dc)
        End Try
    End Function

End Module
