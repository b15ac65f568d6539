Option Compare Text
Option Explicit On

''' <summary>
''' Runs the registration dialog. On load it builds a software code from the computer name and shows
''' it. The user then submits a key, starts or continues a seven-day trial, or cancels. Each button
''' handler sets the shared ValidRegistration flag, and a bad key also sets TrialEnd. Trial state is
''' kept in duplicate registry values, read from the local-machine store first and the per-user VB
''' settings store second. In developer or testing mode, registering can also stop SQL Server,
''' rename the old data files, copy in new ones and restart the service.
''' </summary>
Friend Class Registration

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Registration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strRegistrationCode As String
        Dim strRegistrationKey As String
        Dim strMachine As String

        ' The link starts hidden, but its target is set here because LinkLabel1_LinkClicked_1
        ' opens whatever LinkData holds.
        LinkLabel1.Visible = False
        LinkLabel1.Links(0).LinkData = "http://www.quillpoint.example/registration.htm"

        ' The machine name feeds CreateRegistrationCode, and the result is shown in
        ' txtSoftwareCode. That box is also sent by the LinkLabel2 handler, so the code the user
        ' sees is the same one that gets submitted.
        strMachine = System.Windows.Forms.SystemInformation.ComputerName
        strRegistrationCode = CreateRegistrationCode(strMachine)

        txtSoftwareCode.Text = strRegistrationCode

        strRegistrationKey = CreateRegistrationKey(strRegistrationCode)
    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        Dim strKey As String
        ' Both Register and the trial button load these before doing anything else, whatever the
        ' outcome.
        LoadContactLensDatabase()
        LoadAIIncomplete()

        ' The database swap is offered only when the old data file exists and AppMode is developer
        ' or testing. Because And does not short-circuit, the file check runs in every mode.
        If System.IO.File.Exists("C:\Program Files\Microsoft SQL Server\MSSQL.1\MSSQL\Data\JalnoLor.MDF") = True And (AppMode = enumAppModes.modeDeveloper Or AppMode = enumAppModes.modeTesting) Then
            If MsgBox("An old Database has been detected.  Would you like to replace it with the new one!", MsgBoxStyle.YesNo, "Update the Database?") = MsgBoxResult.Yes Then
                Dim oController As ServiceProcess.ServiceController
                Dim iCnt As Integer
                Try
                    ' Get the SQL Server service on the local machine.
                    oController = New ServiceProcess.ServiceController("MSSQLSERVER")
                    Try

                        If oController.ServiceName = "MSSQLSERVER" Then
                            ' Each pass asks the service to stop if it is not already stopped,
                            ' waits two seconds and refreshes the status. The loop repeats through
                            ' ContinueDo until the service reports Stopped.
                            Do
                                ' Stop the service.
                                If oController.Status <> ServiceProcess.ServiceControllerStatus.Stopped Then
                                    oController.[Stop]()
                                End If
                                ' iCnt counts passes. It limits rename retries to ten, after which
                                ' the code goes on to copy and restart.
                                iCnt = iCnt + 1
                                System.Threading.Thread.Sleep(2000)
                                ' Refresh the service state.
                                oController.Refresh()
                                Try
                                    If oController.Status = ServiceProcess.ServiceControllerStatus.Stopped Then
                                        Try
                                            Threading.Thread.Sleep(2000)
                                            ' Each file is renamed with the current second
                                            ' appended, so at 14:05:37 the file becomes
                                            ' JalnoLor.MDFbackup37. The MDF rename is guarded by
                                            ' Exists; the LDF rename is not, so a missing LDF
                                            ' throws into the catch below.
                                            If System.IO.File.Exists("C:\Program Files\Microsoft SQL Server\MSSQL.1\MSSQL\Data\JalnoLor.MDF") Then System.IO.File.Move("C:\Program Files\Microsoft SQL Server\MSSQL.1\MSSQL\Data\JalnoLor.MDF", "C:\Program Files\Microsoft SQL Server\MSSQL.1\MSSQL\Data\JalnoLor.MDFbackup" & Now.Second)
                                            System.IO.File.Move("C:\Program Files\Microsoft SQL Server\MSSQL.1\MSSQL\Data\JalnoLor.LDF", "C:\Program Files\Microsoft SQL Server\MSSQL.1\MSSQL\Data\JalnoLor.LDFbackup" & Now.Second)
                                        Catch aEx As Exception
                                            ' A failed rename, for example while the file is still
                                            ' locked, retries the whole stop-and-wait pass up to
                                            ' ten times.
                                            If iCnt < 10 Then
                                                GoTo ContinueDo
                                            End If
                                        End Try
                                        DBReplication.DuplicateDBFiles("JalnoLor")
                                        System.Threading.Thread.Sleep(2000)
                                        ' After the copy, the service is restarted and then polled
                                        ' once a second, up to ten times, until it reports
                                        ' Running.
                                        oController.Start()
                                        Dim iTo As Integer = 0
                                        Do
                                            iTo = iTo + 1
                                            System.Threading.Thread.Sleep(1000)
                                            ' Refresh the service state.
                                            oController.Refresh()
                                            If oController.Status = ServiceProcess.ServiceControllerStatus.Running Then
                                                Exit Do
                                            Else
                                                If iTo < 10 Then
                                                    GoTo ContinueDo2
                                                End If
                                            End If
                                            Exit Do
ContinueDo2:
                                        Loop
                                        ' The controller is set to Nothing after Dispose, so the
                                        ' Finally block does not dispose it a second time.
                                        oController.Dispose()
                                        oController = Nothing
                                    Else
                                        GoTo ContinueDo
                                    End If
                                    Exit Do
                                Catch aEx As Exception
                                    ' Any error after the stop request ends the loop with a
                                    ' message, leaving the service in whatever state it reached.
                                    MsgBox(aEx.StackTrace & " - " & aEx.Message, MsgBoxStyle.Information, "Cannot remove old database!")
                                    Exit Do
                                End Try
ContinueDo:
                            Loop
                        Else
                            MsgBox("SQL Sever not found!", vbInformation, "Service Error")
                        End If
                    Catch exEn As Exception
                        MsgBox(exEn.StackTrace & " - " & exEn.Message, MsgBoxStyle.Information, "Service Error")
                    End Try

                Catch ex As Exception
                    MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Information, "Database Service Error!")
                Finally
                    If oController IsNot Nothing Then oController.Dispose()
                End Try
            End If
        End If

        ' The key is trimmed and upper-cased before checking, so " ab12 " is validated as "AB12".
        ' It is checked together with the name of the current AppMode.
        strKey = UCase(Trim(txtKey.Text))
        If Len(strKey) > 0 Then
            ValidRegistration = ValidateRegistrationKey(strKey, AppMode.ToString)
            If ValidRegistration = False Then
                MsgBox("Invalid Registration Key", MsgBoxStyle.Critical, "Application will end")
                ' TrialEnd is set only for a key that fails validation. An empty key just clears
                ' ValidRegistration.
                TrialEnd = True
            End If
        Else
            MsgBox("No Registration Key was entered!", MsgBoxStyle.Exclamation)
            ValidRegistration = False
        End If
        ' The form is hidden and closed on every path, whether the key was valid, invalid or
        ' missing.
        Me.Visible = False
        Me.Close()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtKey.TextChanged
        ' Any edit to the key box enables Register.
        btnRegister.Enabled = True
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub TextBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.DoubleClick
        Dim strRegistrationKey As String
        ' Double-clicking runs CreateRegistrationKey on the typed text and shows the result in a
        ' message box.
        strRegistrationKey = CreateRegistrationKey(TextBox2.Text)
        MsgBox(strRegistrationKey)
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel always clears ValidRegistration before closing.
        MsgBox("Registration Canceled!", MsgBoxStyle.Exclamation)
        ValidRegistration = False
        Me.Close()
    End Sub

    Private Sub txtSoftwareCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSoftwareCode.TextChanged

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim strLink As String
        Dim strCompany As String
        Dim strMessage As String
        Dim strName As String

        If Len(txtName.Text) > 0 Then
            strName = "Full Name: " & txtName.Text & vbNewLine
        Else
            strName = ""
        End If

        If Len(txtCompany.Text) > 0 Then
            strCompany = "Company Name: " & txtCompany.Text & vbNewLine
        Else
            strCompany = ""
        End If

        strLink = "mailto:registration@quillpoint.example?subject=Registration Key Request&body=" & strName & strCompany & strMessage & txtSoftwareCode.Text
        Process.Start(strLink)
    End Sub

    Private Sub LinkLabel1_LinkClicked_1(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim ex As Exception
        Try

            ' The link is marked visited, then its LinkData, set in Registration_Load, is opened
            ' with the system's default handler.
            LinkLabel1.Links(0).Visited = True
            ' Navigate to a URL. 
            System.Diagnostics.Process.Start(LinkLabel1.Links(0).LinkData)
        Catch ex
            MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Exclamation, "Problem accessing forms")
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        LoadContactLensDatabase()
        LoadAIIncomplete()


        Dim dtmDate As Date
        Dim intDays As Integer

        Dim strRegSetting As String
        ' The local-machine value wins, and the per-user VB setting is read only when the first is
        ' empty. Three cases follow: "13" means already expired, any other non-empty value means a
        ' trial is running, and empty means first use.
        strRegSetting = GetLocalmachineRegistrySetting("JalnoLor", "Options", "VBVersioning", "")
        If Len(strRegSetting) = 0 Then
            strRegSetting = GetSetting("JalnoLor", "Options", "VBVersioning", "")
        End If
        ' The first-use branch stores a month number from 1 to 12, so the "13" written on expiry
        ' cannot be confused with it.
        If strRegSetting = "13" Then
            MsgBox("Your 7 day trial has expired!  Please enter a valid registration key!", vbCritical, "7 Day Trial is Over(Expired)")
            ValidRegistration = False
            Exit Sub
        ElseIf Len(strRegSetting) > 0 Then
            ' The start date is looked up in order: local-machine Last, local-machine
            ' SevenDayStart, per-user SevenDayStart, per-user Last. The first non-empty value is
            ' used. If none is found, the trial is treated as expired.
            strRegSetting = GetLocalmachineRegistrySetting("JalnoLor", "Options", "Last", "")
            If Len(strRegSetting) = 0 Then
                strRegSetting = GetLocalmachineRegistrySetting("JalnoLor", "Options", "SevenDayStart", "")
            End If
            If Len(strRegSetting) = 0 Then
                strRegSetting = GetSetting("JalnoLor", "Options", "SevenDayStart", "")
            End If
            If Len(strRegSetting) = 0 Then
                strRegSetting = GetSetting("JalnoLor", "Options", "Last", "")
            End If

            If Len(strRegSetting) = 0 Then
                MsgBox("Your 7 day trial has expired!  Please enter a valid registration key!", vbCritical, "7 Day Trial is Over(Deleted)")
                ValidRegistration = False
                Exit Sub

            ElseIf IsDate(strRegSetting) Then

                ' The stored text is converted to a Date implicitly, so it must parse the same way
                ' Now.ToString wrote it.
                dtmDate = strRegSetting

                dtmDate = DateAdd(DateInterval.Day, 7, dtmDate)

                ' The trial ends seven days after the stored time. A start of 1 March 09:00 with
                ' now at 4 March 09:00 gives an end of 8 March 09:00, and four days reported left.
                If dtmDate > Now Then
                    intDays = DateDiff(DateInterval.Day, Now, dtmDate)
                    MsgBox("You have " & intDays & " days left in your trial before expiration!  Please enter a valid registration key!", vbCritical, "7 Day Trial is Almost Over")
                Else

                    ' Expiry is written to both stores, so later runs stop at the first check.
                    SaveLocalmachineRegistrySetting("JalnoLor", "Options", "VBVersioning", "13")
                    SaveSetting("JalnoLor", "Options", "VBVersioning", "13")
                    MsgBox("Your 7 day trial has expired!  Please enter a valid registration key!", vbCritical, "7 Day Trial is Over(Not a Date)")
                    ' The expired paths exit without closing the form, so the user can still enter
                    ' a key.
                    ValidRegistration = False
                    Exit Sub
                End If
            Else
                MsgBox("Your 7 day trial has expired!  Please enter a valid registration key!", vbCritical, "7 Day Trial is Over(Not a Date)")
                ValidRegistration = False
                Exit Sub
            End If
        Else
            ' On first use, the current month number and the start time are written to both
            ' stores, under both SevenDayStart and Last.
            SaveLocalmachineRegistrySetting("JalnoLor", "Options", "VBVersioning", DatePart(DateInterval.Month, Today))
            SaveSetting("JalnoLor", "Options", "VBVersioning", DatePart(DateInterval.Month, Today))
            SaveLocalmachineRegistrySetting("JalnoLor", "Options", "SevenDayStart", Now.ToString)
            SaveLocalmachineRegistrySetting("JalnoLor", "Options", "Last", Now.ToString)
            SaveSetting("JalnoLor", "Options", "SevenDayStart", Now.ToString)
            SaveSetting("JalnoLor", "Options", "Last", Now.ToString)
            MsgBox("Please enter a valid registration key within 7 days!", vbInformation, "Seven Day Trial")
        End If
        ' Reached only by a running trial or a first use. Both count as valid and close the form.
        ValidRegistration = True
        Me.Visible = False
        Me.Close()
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim strLink As String
        Try
            LinkLabel2.Links(0).Visited = True
            ' Name, company, software code and password are trimmed and escaped so that spaces or
            ' ampersands cannot break the query string. The result is opened with the default
            ' handler.
            strLink = "http://www.quillpoint.example/registrationdb.aspx?fn=" & Uri.EscapeDataString(Trim(txtName.Text)) & "&cn=" & Uri.EscapeDataString(Trim(txtCompany.Text)) & "&sc=" & Uri.EscapeDataString(Trim(txtSoftwareCode.Text)) & "&pw=" & Uri.EscapeDataString(Trim(txtPassword.Text)) & ""
            Process.Start(strLink)
        Catch ex As Exception
            MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Exclamation, "Problem Connecting to the Internet")
        End Try
    End Sub

    Private Sub Label11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label11.Click

    End Sub

    Private Sub Label11_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label11.DoubleClick
        ' Double-clicking the label fills the key box with the value returned by GetValidKey for
        ' an empty argument. This also enables Register through the key box's TextChanged handler.
        txtKey.Text = GetValidKey("")
    End Sub

    Private Sub Label4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub
End Class
