' Option Compare Text makes string comparisons in this file ignore case, including the InStr
' checks for command-line markers and the "True" test on the tips setting. The splash form's Load
' handler reads the process command line into sFilename, sID, ShellForm and AppMode, then enables
' Timer1. The Timer1 tick builds the hidden main MDI form and publishes it as ABC.MDIForm. It then
' opens a page by numeric ID, loads an XML file into a new child form, or shows the main window
' with optional tips. The zoom level stored in settings is applied last.
Option Compare Text

Friend Class Splash

    ''' <summary>
    ''' Set by Splash_Load from the command line; Timer1_Tick hides the splash when it is non-empty
    ''' and loads it as an XML file into a child form.
    ''' </summary>
    Public sFilename As String
    ''' <summary>
    ''' Holds the first line of an .ActID file, kept only when IsNumeric accepts it; when non-empty,
    ''' Timer1_Tick opens that page and skips everything after.
    ''' </summary>
    Public sID As String

    ''' <summary>
    ''' Shared by both text boxes, so editing either one re-evaluates whether both now hold text
    ''' before Start and new-user creation are enabled.
    ''' </summary>
    Private Sub txtUser_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged, txtUser.TextChanged
        If Len(txtPassword.Text) > 0 And Len(txtUser.Text) > 0 Then
            btnStart.Enabled = True
            chkCreateNewUser.Enabled = True
        Else
            btnStart.Enabled = False
            chkCreateNewUser.Enabled = False
        End If
        Dim s As Screen = Screen.FromRectangle(New Rectangle)

    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Turns the timer off first so the startup sequence runs once, whichever Interval
        ' Splash_Load chose.
        Timer1.Enabled = False
        iRecurringRegistration = 0
        iPrivateBranding = 0
        Me.Text = "JalnoLor Software"
        ValidRegistration = True

        If iRecurringRegistration > 0 Then

            Dim sDateInstall As String
            Dim bValid As Boolean
            Dim itmp As Integer
            Dim idiff As Integer
            Dim ifrm As Integer
Register:
            sDateInstall = GetLocalmachineRegistrySetting("JalnoLor", "Options", "pixelwidth", "")
            If Len(sDateInstall) = 0 Then
                sDateInstall = GetSetting("JalnoLor", "Options", "pixelwidth", "")
            End If

            If Len(sDateInstall) = 0 Then
                Dim frm As New frmRecurringRegistration
                frm.Label1.Text = "You have 7 days before you need to register this application."
                bValid = True
                frm.ShowDialog()
            ElseIf IsNumeric(sDateInstall) Then
                itmp = sDateInstall
                idiff = DateDiff(DateInterval.Day, #7/24/2010#, Today)
                If idiff > itmp - 8 Then

                    If idiff < itmp Then
                        ifrm = itmp - idiff
                        Dim frm As New frmRecurringRegistration
                        frm.Label1.Text = "You have " & ifrm & " days before you must to re-register this application."
                        bValid = True
                        frm.ShowDialog()
                    Else
                        Dim frm As New frmRecurringRegistration
                        frm.Label1.Text = "You must re-register this application before proceeding."
                        bValid = False
                        frm.ShowDialog()
                        GoTo Register
                    End If
                Else
                    bValid = True
                End If

            Else
                Dim frm As New frmRecurringRegistration
                frm.Label1.Text = "You have to register this application before proceeding."
                frm.ShowDialog()
                GoTo Register
            End If

            If bValid = False Then
                MsgBox("You have to register this application before proceeding.", MsgBoxStyle.OkCancel, "Must Register")
            End If

        End If

        If Len(sFilename) > 0 Then
            Me.Visible = False
        End If
        ' The main form is built and set up while invisible, then stored in ABC.MDIForm; every
        ' later step reaches it through that shared field.
        Dim mainForm As New SDKMainForm

        mainForm.Visible = False
        mainForm.SetupForm()



        ABC.MDIForm = mainForm

        If ValidRegistration = True Then
            mainForm.mnuSaveAs.Enabled = True
            mainForm.mnuSaveAsRoot.Enabled = True
            mainForm.mnuSaveTemplate.Enabled = True
        Else
            If Len(ShellForm) > 0 Then
                MsgBox("This Software is not registered.", MsgBoxStyle.Critical, "Unregistered Copy of the software")

            End If
        End If

        mainForm.mnuSaveAs.Enabled = False
        mainForm.mnuSaveAsRoot.Enabled = False
        mainForm.mnuSaveTemplate.Enabled = False
        mainForm.mnuSaveKDTInspection.Enabled = False
        mainForm.tbDesign.Buttons(2).Enabled = True


        ' Chooses one of three starts: a page ID from an .ActID file, a file named on the command
        ' line, or a plain start.
        If Len(sID) > 0 Then

            cGlobVal.UserID = 1.1
            cGlobVal.UserName = "Administrator"
            ABC.MDIForm.Show()
            Me.Hide()
            Me.Visible = False
            Me.Hide()

            ' The ID path leaves early, so the tips dialog and the stored zoom are never applied.
            ABC.MDIForm.OpenPage(CSng(sID))
            Exit Sub

        ElseIf Len(sFilename) > 0 Then

            cGlobVal.UserID = 1.1
            cGlobVal.UserName = "Administrator"
            ' Trees are populated and the picture timer started before the XML child form is
            ' created and read.
            ABC.MDIForm.PopulateTrees()

            ABC.MDIForm.Show()
            ABC.MDIForm.InsertPictureTimer.Enabled = True

            Me.Visible = False
            Me.Hide()

            ' The child form is parented to the MDI form before SetUpForm and ReadXMLT run, and
            ' its title is the shortened file name.
            frmxml = ABC.MDIForm.GetNewBlankForm("")
            frmxml.MdiParent = ABC.MDIForm
            frmxml.SetUpForm()

            frmxml.MyFileName = sFilename
            frmxml.ReadXMLT(sFilename, False, True)
            frmxml.Text = GetShortFilename(sFilename)
            frmxml.Show()
        End If
        ' With AppMode 1 or 3 the code falls through to the normal show-and-tips steps; any other
        ' positive value marks both login boxes and jumps straight to the zoom step.
        If AppMode > 0 Then

            If AppMode = 3 Then
            ElseIf AppMode = 1 Then
            Else
                txtUser.Factoid = "(!IS_DEFAULT)"
                txtPassword.Factoid = "(!IS_DEFAULT)"

                GoTo Finished
            End If
        End If

        cGlobVal.UserID = 1.1
        cGlobVal.UserName = "Administrator"
        ABC.MDIForm.Show()
        ABC.MDIForm.InsertPictureTimer.Enabled = True
        Me.Visible = False
        Me.Hide()
        Dim sShowTips As String
        ' The setting is stored as text and defaults to "True", so tips appear until it is
        ' changed; Option Compare Text lets "true" match as well.
        sShowTips = GetSetting("JalnoLor", "Options", "ShowTips", "True")
        If sShowTips = "True" Then
            Dim frmT As New frmTips
            frmT.ShowDialog()
        End If
' Both the normal path and the AppMode jump arrive here.
Finished:
        ' Any exception from a bad stored zoom value is swallowed, so zoomPagePositioning still
        ' runs with whatever the combo box holds.
        Try

            Dim sTemp As String
            sTemp = GetSetting("JalnoLor", "Options", "Zoom", "125%")
            ABC.MDIForm.cboZoom.Text = sTemp
        Catch ex As Exception

        End Try
        ABC.MDIForm.zoomPagePositioning()

    End Sub

    Private Sub Splash_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub Splash_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' Parses Environment.CommandLine for a pipe-separated shell form and for the .ActID, .ActFrm
    ''' and .ActInk markers, then remaps AppMode and starts Timer1.
    ''' </summary>
    Private Sub Splash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim bDatabase As Boolean

        Threading.Thread.CurrentThread.ApartmentState = Threading.ApartmentState.STA

        AppMode = 1


        PictureBox2.Visible = False
        Dim sCmd As String = Environment.CommandLine
        Dim sCmds() As String
        Dim [iS] As Integer
        ' Example: "app.exe" "C:\a.xml"|X keeps "app.exe" "C:\a.xml" in sCmd and X in ShellForm;
        ' scanning back from the pipe position first finds the closing quote, which yields an
        ' empty name, and then the opening quote, which yields C:\a.xml.
        [iS] = InStr(sCmd, "|")

        If [iS] > 0 Then
            sCmds = Split(sCmd, "|")
            sCmd = sCmds(0)
            ShellForm = sCmds(1)
            For i = [iS] To 1 Step -1
                If Mid(sCmd, i, 1) = """" Then
                    sFilename = Mid(sCmd, i)
                    sFilename = Replace(sFilename, """", "")
                    If Len(sFilename) > 0 Then Exit For
                End If
            Next
        End If
        ' Unlike the pipe scan, this loop stops at the first quote found before the marker, which
        ' for a quoted path is its opening quote, so the whole path becomes sFilename.
        [iS] = InStr(sCmd, ".ActID")
        If [iS] > 0 Then
            For i = [iS] To 1 Step -1
                If Mid(sCmd, i, 1) = """" Then
                    If AppMode = 2 Or AppMode = 5 Then

                        If bDatabase = False Then
                            MsgBox("Could not connect to the database, please contact system administrator!", MsgBoxStyle.Critical, "Database not Configured Properly!")
                            ABC.RegistrationFailSub()

                        End If
                    End If
                    sFilename = Mid(sCmd, i)
                    sFilename = Replace(sFilename, """", "")
                    ShowInTaskbar = False
                    If IO.File.Exists(sFilename) Then
                        Try
                            Using strmr As New IO.StreamReader(sFilename)
                                ' A numeric first line uses a 10 ms interval and clears sCmd and
                                ' sFilename, so no later marker check or AppMode remap applies,
                                ' and returns before the final Timer1 enable; a non-numeric line
                                ' leaves sFilename as the .ActID path.
                                sID = strmr.ReadLine
                                If IsNumeric(sID) Then
                                    Timer1.Interval = 10
                                    Timer1.Enabled = True
                                    sCmd = ""
                                    sFilename = ""

                                    strmr.Close()
                                    Exit Sub
                                Else
                                    sID = ""
                                End If
                            End Using
                        Catch ex As Exception

                        End Try
                    End If
                    Exit For
                End If
            Next
        End If

        ' Clearing sCmd after a match stops the .ActInk check below from also matching; the timer
        ' itself is started at the end of Load.
        [iS] = InStr(sCmd, ".ActFrm")
        If [iS] > 0 Then
            For i = [iS] To 1 Step -1
                If Mid(sCmd, i, 1) = """" Then
                    sFilename = Mid(sCmd, i)
                    sFilename = Replace(sFilename, """", "")

                    Timer1.Interval = 100
                    sCmd = ""
                    Exit For
                End If
            Next
        End If

        ' Without an .ActInk marker the form height becomes 443, but only when AppMode is above 1
        ' and is not 3.
        [iS] = InStr(sCmd, ".ActInk")
        If [iS] > 0 Then
            For i = [iS] To 1 Step -1
                If Mid(sCmd, i, 1) = """" Then
                    sFilename = Mid(sCmd, i)
                    sFilename = Replace(sFilename, """", "")
                    Timer1.Interval = 100
                    sCmd = ""
                    Exit For
                End If
            Next
        Else

            If AppMode > 1 Then
                If AppMode = 3 Then
                Else
                    Me.Height = 443
                End If
            End If
        End If
        ' Any file name longer than six characters remaps AppMode: 4 and 5 become 3, 3 stays 3,
        ' and 2 becomes 1; for example C:\a.xml (8 characters) triggers it.
        If Len(sFilename) > 6 Then
            Select Case AppMode
                Case 4, 5
                    AppMode = 3
                Case 3
                    AppMode = 3
                Case 1, 2
                    AppMode = 1
            End Select
        End If

        If AppMode > 1 Then
            If AppMode = 3 Then
            Else
            End If
        End If

        ' Starting the timer here defers main-form creation until after Load returns, using the
        ' interval chosen above or the designer default.
        Timer1.Enabled = True


    End Sub


    ''' <summary>
    ''' Turns itself off on the first tick.
    ''' </summary>
    Private Sub CloseTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseTimer.Tick
        CloseTimer.Enabled = False
        Try

        Catch
        End Try

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub
End Class
