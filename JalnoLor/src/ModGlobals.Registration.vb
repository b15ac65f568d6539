Option Compare Text

Imports System.Configuration.Install
Imports System.Data.SqlClient
Imports System.IO
Imports Microsoft.Office.Interop

Imports Microsoft.VisualBasic.CallType
Imports System.Reflection
Imports System.ServiceProcess
Imports System.Net
Imports System.Web
Imports System.Security.Cryptography.X509Certificates
Imports nsoftware

Partial Module ModGlobals

    Public Function GotInternet() As Boolean

        Try
            ' Success means a response from this public site arrives; any exception leaves the
            ' result False.
            Dim request As System.Net.HttpWebRequest = System.Net.WebRequest.Create("http://www.google.com")
            Dim response As System.Net.HttpWebResponse

            response = request.GetResponse()
            request.Abort()

            ' A non-OK status leaves the function value at its default of False.
            If (response.StatusCode = System.Net.HttpStatusCode.OK) Then
                GotInternet = True
            End If
            response.Close()
        Catch SendTo_Ex As System.Net.WebException
            GotInternet = False

        Catch ex As Exception
            GotInternet = False
        End Try
    End Function

    Public Function ValidateRecurringRegistrationCode(ByVal sCode As String) As Boolean
        Dim sArray As String()
        Dim dtAdmitted As Date
        Dim dtRegTill As Date
        Dim iNumericCode As Integer
        Dim sRecurringCode As String
        Try
            sArray = Split(sCode, "-")
            ' The fifth dash-separated part is the number. A code with fewer parts throws, which
            ' the Catch turns into False.
            iNumericCode = CInt(sArray(4))
            dtAdmitted = DateAdd(DateInterval.Day, iNumericCode, #7/24/2010#)
            ' The code expires iNumericCode plus iRecurringRegistration days after 7/31/2010 and
            ' is rejected once that date is before today.
            dtRegTill = DateAdd(DateInterval.Day, iNumericCode + iRecurringRegistration, #7/31/2010#)

            If dtRegTill < Today Then
                ValidateRecurringRegistrationCode = False
                Exit Function
            End If
            ' The expected code is rebuilt from today's month and year, so a code matches only in
            ' the same month and year it was created.
            sRecurringCode = CreateRecurringRegistrationCode(iNumericCode)
            If sRecurringCode = sCode Then
                ValidateRecurringRegistrationCode = True
            Else
                ValidateRecurringRegistrationCode = False
            End If
        Catch ex As Exception
            ValidateRecurringRegistrationCode = False
        End Try
    End Function
    Public Function CreateRecurringRegistrationCode(ByVal inumber As Integer) As String
        Dim dtDate As Date
        Dim iday As Integer
        Dim imonth As Integer
        Dim iyear As Integer
        Dim cMonth As Char
        Dim cYear As Char
        Dim iTotal As Integer
        Dim iNumericCode = inumber

        dtDate = Today
        imonth = DatePart(DateInterval.Month, dtDate)
        cMonth = Chr(imonth + 69)
        iyear = DatePart(DateInterval.Year, dtDate)
        iyear = iyear - 2000
        cYear = Chr(iyear + 59)
        ' Example for March 2015: imonth is 3 and iyear is 15, so cMonth is Chr(72) "H", cYear is
        ' Chr(74) "J" and iTotal is 3+15+3=21. Number 40 then gives "3-ALRL-JH-2115-40-ML".
        iTotal = imonth + iyear + imonth
        CreateRecurringRegistrationCode = CStr(imonth) & "-ALRL-" & cYear & cMonth & "-" & iTotal.ToString & iyear.ToString & "-" & CStr(inumber) & "-ML"
    End Function
End Module
