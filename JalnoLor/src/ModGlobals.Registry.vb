Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Resources
Imports Microsoft.Win32

''' <summary>
''' Globals of the running SDK (current form, shared dialogs and input panels, registration
''' state), UI translation and the registry and timing helpers the forms call.
''' </summary>
Partial Module ModGlobals

    ''' <summary>The document window being worked on; xmlForm sets it when it is set up or activated.</summary>
    Public frmxml As xmlForm
    ''' <summary>The document window the number pad types into.</summary>
    Public MyFormFill As xmlForm
    ''' <summary>The form open in the form designer's tool box.</summary>
    Public MyFormToDesign As xmlForm
    ''' <summary>A template being built with ink; Nothing while no builder is open.</summary>
    Public frmTemplateBuilder As xmlForm
    ''' <summary>The viewer that shows the pages as images.</summary>
    Public frmjpg As frmViewer
    Public MyFileDialog As frmFileDialog
    Public MyUserInput As frmUserInput
    Public frmInput As frmInputPanel
    Public frmInputUMPC As frmInputPanelUMPC
    Public frmNumPad As frmNumberPad
    ''' <summary>Recognizer context of the chosen handwriting language (SDKMainForm.ChooseLanguage).</summary>
    Public myRecoContext As Microsoft.Ink.RecognizerContext

    Public ValidRegistration As Boolean
    Public TrialEnd As Boolean
    ''' <summary>Form named on the command line after "|" (Splash).</summary>
    Public ShellForm As String = ""
    ''' <summary>True when the decimal separator is a comma.</summary>
    Public ForeignNumbers As Boolean
    ''' <summary>The school-house records printed by SDKMainForm.PrintSchoolHouse.</summary>
    Public oSCH() As tSchoolHouse

    ''' <summary>
    ''' One household of the school-house listing: address and up to five students and adults.
    ''' </summary>
    Public Structure tSchoolHouse
        Dim Address1, City, State, Zip, Phone, Household_Size As String
        Dim Stu_First_1, Stu_First_2, Stu_First_3, Stu_First_4, Stu_First_5 As String
        Dim Stu_Last_1, Stu_Last_2, Stu_Last_3, Stu_Last_4, Stu_Last_5 As String
        Dim Stu_ID_1, Stu_ID_2, Stu_ID_3, Stu_ID_4, Stu_ID_5 As String
        Dim School_1, School_2, School_3, School_4, School_5 As String
        Dim CaseNumber_1, CaseNumber_2, CaseNumber_3, CaseNumber_4, CaseNumber_5 As String
        Dim Benefit_Yes_1, Benefit_Yes_2, Benefit_Yes_3, Benefit_Yes_4, Benefit_Yes_5 As String
        Dim Foster_Yes_1, Foster_Yes_2, Foster_Yes_3, Foster_Yes_4, Foster_Yes_5 As String
        Dim Adult_Full_Name_1, Adult_Full_Name_2, Adult_Full_Name_3, Adult_Full_Name_4, Adult_Full_Name_5 As String
    End Structure

#Region "Fields of the patient form filled from a barcode (SDKMainForm.LoadBarCodetoForm)"
    ' Each is the index of the field whose alias is the name after ES_ in the current form.
    Public ReadOnly Property ES_StaffName As Integer
        Get
            Return frmxml.FindIndexFromAlias("StaffName")
        End Get
    End Property
    Public ReadOnly Property ES_Photographer As Integer
        Get
            Return frmxml.FindIndexFromAlias("Photographer")
        End Get
    End Property
    Public ReadOnly Property ES_TIN As Integer
        Get
            Return frmxml.FindIndexFromAlias("TIN")
        End Get
    End Property
    Public ReadOnly Property ES_LastName As Integer
        Get
            Return frmxml.FindIndexFromAlias("LastName")
        End Get
    End Property
    Public ReadOnly Property ES_FirstName As Integer
        Get
            Return frmxml.FindIndexFromAlias("FirstName")
        End Get
    End Property
    Public ReadOnly Property ES_Addr1 As Integer
        Get
            Return frmxml.FindIndexFromAlias("Addr1")
        End Get
    End Property
    Public ReadOnly Property ES_City As Integer
        Get
            Return frmxml.FindIndexFromAlias("City")
        End Get
    End Property
    Public ReadOnly Property ES_State As Integer
        Get
            Return frmxml.FindIndexFromAlias("State")
        End Get
    End Property
    Public ReadOnly Property ES_ZipCode As Integer
        Get
            Return frmxml.FindIndexFromAlias("ZipCode")
        End Get
    End Property
    Public ReadOnly Property ES_DOB As Integer
        Get
            Return frmxml.FindIndexFromAlias("DOB")
        End Get
    End Property
    Public ReadOnly Property ES_Age As Integer
        Get
            Return frmxml.FindIndexFromAlias("Age")
        End Get
    End Property
    Public ReadOnly Property ES_Gender As Integer
        Get
            Return frmxml.FindIndexFromAlias("Gender")
        End Get
    End Property
    Public ReadOnly Property ES_Allergies As Integer
        Get
            Return frmxml.FindIndexFromAlias("Allergies")
        End Get
    End Property
    Public ReadOnly Property ES_Medications As Integer
        Get
            Return frmxml.FindIndexFromAlias("Medications")
        End Get
    End Property
    Public ReadOnly Property ES_MedicationsCheckBox1 As Integer
        Get
            Return frmxml.FindIndexFromAlias("MedicationsCheckBox1")
        End Get
    End Property
    Public ReadOnly Property ES_MedicationsCheckBox3 As Integer
        Get
            Return frmxml.FindIndexFromAlias("MedicationsCheckBox3")
        End Get
    End Property
    Public ReadOnly Property ES_LastAccessedBy As Integer
        Get
            Return frmxml.FindIndexFromAlias("LastAccessedBy")
        End Get
    End Property
    Public ReadOnly Property ES_LastAccessedDateTime As Integer
        Get
            Return frmxml.FindIndexFromAlias("LastAccessedDateTime")
        End Get
    End Property
#End Region

    ''' <summary>
    ''' The text of the UI in the current language (MyLanguage): the entry of the English or German
    ''' string resources whose name is sText without its spaces (case ignored). A text with no entry
    ''' comes back as given.
    ''' </summary>
    Public Function GetString(ByVal sText As String) As String
        Dim rm As ResourceManager
        If MyLanguage = "German" Then
            rm = My.Resources.German.ResourceManager
        Else
            rm = My.Resources.English.ResourceManager
        End If
        rm.IgnoreCase = True
        Dim sName As String = Replace(sText, " ", "")
        Dim sValue As String = Nothing
        Try
            sValue = rm.GetString(sName, Globalization.CultureInfo.InvariantCulture)
        Catch ex As MissingManifestResourceException
        End Try
        If sValue Is Nothing Then Return sText
        Return sValue
    End Function

#Region "Registry"
    Private Function RegistryKeyName(ByVal AppName As String, ByVal Section As String) As String
        Return "Software\" & AppName & "\" & Section
    End Function

    ''' <summary>
    ''' Reads HKLM\Software\AppName\Section, value Key; sDefault when it is not there.
    ''' </summary>
    Public Function GetLocalmachineRegistrySetting(ByVal AppName As String, ByVal Section As String, ByVal Key As String, Optional ByVal sDefault As String = "") As String
        Return ReadRegistry(Registry.LocalMachine, AppName, Section, Key, sDefault)
    End Function

    ''' <summary>
    ''' Writes HKLM\Software\AppName\Section, value Key. Throws when the key cannot be written (no
    ''' administrator rights); callers fall back to the user's settings.
    ''' </summary>
    Public Sub SaveLocalmachineRegistrySetting(ByVal AppName As String, ByVal Section As String, ByVal Key As String, ByVal Setting As String)
        WriteRegistry(Registry.LocalMachine, AppName, Section, Key, Setting)
    End Sub

    Public Function GetCurrentUserRegistrySetting(ByVal AppName As String, ByVal Section As String, ByVal Key As String, Optional ByVal sDefault As String = "") As String
        Return ReadRegistry(Registry.CurrentUser, AppName, Section, Key, sDefault)
    End Function

    Public Sub SaveCurrentUserRegistrySetting(ByVal AppName As String, ByVal Section As String, ByVal Key As String, ByVal Setting As String)
        WriteRegistry(Registry.CurrentUser, AppName, Section, Key, Setting)
    End Sub

    Private Function ReadRegistry(ByVal Root As RegistryKey, ByVal AppName As String, ByVal Section As String, ByVal Key As String, ByVal sDefault As String) As String
        Using rk As RegistryKey = Root.OpenSubKey(RegistryKeyName(AppName, Section))
            If rk Is Nothing Then Return sDefault
            Dim o As Object = rk.GetValue(Key)
            If o Is Nothing Then Return sDefault
            Return CStr(o)
        End Using
    End Function

    Private Sub WriteRegistry(ByVal Root As RegistryKey, ByVal AppName As String, ByVal Section As String, ByVal Key As String, ByVal Setting As String)
        Using rk As RegistryKey = Root.CreateSubKey(RegistryKeyName(AppName, Section))
            rk.SetValue(Key, Setting)
        End Using
    End Sub
#End Region

    ''' <summary>
    ''' Waits i seconds while the form keeps handling its messages.
    ''' </summary>
    Public Sub ExecuteWait(ByVal i As Integer)
        WaitMilliSeconds(i * 1000)
    End Sub

    Public Sub WaitMilliSeconds(ByVal iMilliSeconds As Integer)
        Dim dtEnd As DateTime = Now.AddMilliseconds(iMilliSeconds)
        Do While dtEnd > Now
            System.Windows.Forms.Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' The value of the field FileNameSeedIndex of the current form, which names a new document
    ''' ("" when the form names none).
    ''' </summary>
    Public Function GetFileNameSeed(ByVal sIndex As String) As String
        If Len(sIndex) = 0 OrElse Val(sIndex) < 0 OrElse frmxml Is Nothing Then Return ""
        Dim sSeed As String = frmxml.ES(CInt(sIndex)) & ""
        For Each c As Char In Path.GetInvalidFileNameChars()
            sSeed = sSeed.Replace(c, "")
        Next
        Return Trim(sSeed)
    End Function

End Module
