Option Compare Text
Imports Rebex.Net
Imports System.IO
''' <summary>
''' Form that uploads the files named in ListBox1 from the folder in sPath to an FTP server, or
''' opens a web upload page, keeping its entries in the JalnoLor\Upload settings section so the Load
''' handler can refill the fields.
''' </summary>
Friend Class frmUpload
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Local folder that holds the files listed in ListBox1. The list items are bare file names
    ''' joined onto this path, so it must be set before UploadFiles runs.
    ''' </summary>
    Public sPath As String


    ''' <summary>
    ''' Settings are saved before the upload starts, so they are kept even if the upload then fails.
    ''' The password goes through SDKMainForm.ProtectSetting here, and frmUpload_Load reverses it
    ''' with UnprotectSetting. Storing Type "FTP" makes the next Load open the first tab.
    ''' </summary>
    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        'Save Settings
        SaveSetting("JalnoLor", "Upload", "Type", "FTP")
        SaveSetting("JalnoLor", "Upload", "FTPSite", txtFTPSite.Text)
        SaveSetting("JalnoLor", "Upload", "UserName", txtUserName.Text)
        SaveSetting("JalnoLor", "Upload", "Password", SDKMainForm.ProtectSetting(txtPassword.Text))
        SaveSetting("JalnoLor", "Upload", "SubDir", txtSubDirectory.Text)
        'Upload Files
        Me.Cursor = Cursors.WaitCursor
        ' UploadFiles turns this button back on only when it exits early for a missing site, user
        ' or password, or for a connect or directory error.
        btnUpload.Enabled = False
        Call UploadFiles(txtFTPSite.Text, txtUserName.Text, txtPassword.Text, txtSubDirectory.Text)
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Checks the inputs, then connects and logs in, changes to SubPath if one is given, and
    ''' uploads each list entry in turn. Each result is written back over that entry's row in
    ''' ListBox1. UseLAN is not read in this method.
    ''' </summary>
    Public Sub UploadFiles(ByVal Site As String, ByVal User As String, ByVal Password As String, Optional ByVal SubPath As String = "", Optional ByVal UseLAN As Boolean = False)
        If Len(Site) = 0 Then
            MsgBox("You must enter an FTP site!", MsgBoxStyle.Critical, "No Site entered")
            btnUpload.Enabled = True
            Exit Sub
        End If
        If Len(User) = 0 Then
            MsgBox("You must enter a User Name!", MsgBoxStyle.Critical, "No User entered")
            btnUpload.Enabled = True
            Exit Sub
        End If
        If Len(Password) = 0 Then
            MsgBox("You must enter a Password!", MsgBoxStyle.Critical, "No Password")
            btnUpload.Enabled = True
            Exit Sub
        End If
        If ListBox1.Items.Count = 0 Then
            MsgBox("You must select files to upload!", MsgBoxStyle.Critical, "No Files")
            btnUpload.Enabled = False
            Exit Sub
        End If
        'Make sure path ends with a \ 
        Dim sCurrentPath As String
        ' The trailing backslash lets each list entry be appended directly, so "C:\Pics" and
        ' "cat.jpg" become "C:\Pics\cat.jpg".
        sCurrentPath = sPath
        If sCurrentPath.EndsWith("\") Then
        Else
            sCurrentPath = sCurrentPath & "\"
        End If

        Dim PicCount As Integer
        PicCount = 0

        Dim bRenamed As Boolean
        bRenamed = False

        Dim ftp As New Ftp

        Try
            ' Uses passive mode on port 21 with binary transfers, so file bytes are sent unchanged
            ' and the remote size can be compared with the local size.
            ftp.Passive = True
            ftp.Connect(Site, 21)
            ftp.Login(User, Password)
            ftp.SetTransferType(FtpTransferType.Binary)
        Catch exp As Exception
            MsgBox("Could make connection!  " & exp.StackTrace & " - " & exp.Message, MsgBoxStyle.Critical, "FTP Connection error")
            btnUpload.Enabled = True
            Exit Sub
        End Try

        ' An empty SubPath keeps the login directory. If the directory change fails, the method
        ' disconnects and ignores any error from that disconnect.
        Try
            If Len(SubPath) > 0 Then
                ftp.ChangeDirectory(SubPath)
            End If
        Catch exp As Exception
            MsgBox("Could not Change to remote directory!  " & exp.StackTrace & " - " & exp.Message, MsgBoxStyle.Critical, "Error changing directory")
            btnUpload.Enabled = True
            Try
                ftp.Disconnect()
            Catch
            End Try
            Exit Sub
        End Try

        ' fil(i) matches ListBox1.Items(i) index for index, so each outcome replaces the row it
        ' came from.
        Dim fil(ListBox1.Items.Count - 1) As String
        Dim i As Integer
        For i = 0 To ListBox1.Items.Count - 1
            fil(i) = sCurrentPath & ListBox1.Items(i)
        Next

        'Set the size of the progress bar
        Dim nNumFiles As Integer
        nNumFiles = UBound(fil) + 1
        ProgressBar1.Maximum = nNumFiles
        ProgressBar1.Minimum = 0


        'Loop through the items in the listbox
        Dim sName As String
        Dim itmNo As Integer
        For itmNo = 0 To UBound(fil)
            Try


                Dim FI As New System.IO.FileInfo(fil(itmNo))
                sName = FI.Name
                Dim lLength As Long
                lLength = FI.Length
                ' A zero-length file is skipped. Its row stays unchanged and it does not count
                ' toward PicCount.
                If lLength > 0 Then
                    sName = FI.Name  'has the extension
                    Dim LocalName As String
                    ' Removes the extension so a suffix can go before it: "cat.jpg" has length 7
                    ' and ".jpg" has length 4, so Mid takes 3 characters and gives "cat".
                    LocalName = Mid(sName, 1, Len(sName) - Len(FI.Extension))

                    'Update the progress bar
                    Try
                        ProgressBar1.Value = itmNo
                        Dim nNum As Integer
                        nNum = itmNo + 1
                        StatusBar1.Text = "Uploading file " & nNum & " of " & nNumFiles & " files."
                    Catch exp As Exception

                    End Try

                    bRenamed = True
                    Try
                        'Do we need to rename the file

                        'get the files in the directory
                        Dim ftpList As FtpList
                        ' The listing is fetched again for each file, so files uploaded earlier in
                        ' this run count as collisions.
                        ftpList = ftp.GetList()
                        Dim nInc As Integer
                        nInc = 1
' When a remote name matches (ignoring case), a numbered name is built and the scan restarts from
' the top. For example, if cat.jpg and cat(1).jpg both exist, the result is cat(2).jpg and nInc
' ends at 3.
Check:
                        Dim i2 As Integer
                        For i2 = 0 To ftpList.Count - 1
                            'uppercase compare
                            If UCase(sName) = UCase(ftpList(i2).Name) Then
                                'Need to rename
                                sName = LocalName & "(" & nInc & ")" & FI.Extension
                                nInc = nInc + 1
                                GoTo Check
                            End If
                        Next

                        'PutFile(String localPath, String remoteName)
                        ftp.PutFile(fil(itmNo), sName)

                        Dim lRemoteLength As Long
                        ' The remote length is checked against the local length. A mismatch is
                        ' marked as a size error and is not counted.
                        lRemoteLength = ftp.GetFileLength(sName)
                        If lLength <> lRemoteLength Then
                            ListBox1.Items(itmNo) = sName & " - (Size Error)"
                        Else
                            ' nInc is above 1 only if the collision loop picked a new name.
                            If nInc > 1 Then
                                ListBox1.Items(itmNo) = sName & " - (Renamed File)"
                                PicCount = PicCount + 1
                            Else
                                ListBox1.Items(itmNo) = sName & " - (Upload Successful)"
                                PicCount = PicCount + 1
                            End If
                        End If
                    Catch exp As Exception
                        'Modify the Listbox to show the failure

                        ListBox1.Items(itmNo) = sName & " - (" & exp.StackTrace & " - " & exp.Message & ")"
                    End Try
                End If
            Catch exp As Exception
                'Modify the Listbox to show the failure
                ListBox1.Items(itmNo) = sName & " - (" & exp.StackTrace & " - " & exp.Message & ")"
            End Try
        Next

        ProgressBar1.Value = ProgressBar1.Maximum
        ' PicCount counts only files whose remote size matched, whether they were renamed or not.
        StatusBar1.Text = "Uploaded " & PicCount & " files successfully."
        Try
            ' Errors from disconnecting are ignored, since all the upload results are already
            ' shown in the list.
            ftp.Disconnect()
        Catch exp As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Fills both tabs from the saved settings. The web tab opens only when the last saved Type is
    ''' "Web". An empty value, as on the first run, selects the FTP tab.
    ''' </summary>
    Private Sub frmUpload_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtFTPSite.Text = GetSetting("JalnoLor", "Upload", "FTPSite", "")
        txtUserName.Text = GetSetting("JalnoLor", "Upload", "UserName", "")
        txtPassword.Text = SDKMainForm.UnprotectSetting(GetSetting("JalnoLor", "Upload", "Password", ""))
        txtSubDirectory.Text = GetSetting("JalnoLor", "Upload", "SubDir", "")
        'Web 
        txtWebSite.Text = GetSetting("JalnoLor", "Upload", "WebSite", "")
        txtUserNameWeb.Text = GetSetting("JalnoLor", "Upload", "UserNameWeb", "")
        txtPasswordWeb.Text = SDKMainForm.UnprotectSetting(GetSetting("JalnoLor", "Upload", "PasswordWeb", ""))
        Dim sLast As String
        sLast = GetSetting("JalnoLor", "Upload", "Type", "")
        If sLast = "Web" Then
            TabControl1.SelectedIndex = 1
        Else
            TabControl1.SelectedIndex = 0
        End If
    End Sub

    Private Sub txtFTPSite_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFTPSite.TextChanged

    End Sub

    ''' <summary>
    ''' Saves the web fields with Type "Web" and opens the address with Process.Start, which hands
    ''' it to the system's default handler for that kind of address. No upload is done here.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Save Settings
        SaveSetting("JalnoLor", "Upload", "Type", "Web")

        SaveSetting("JalnoLor", "Upload", "WebSite", txtWebSite.Text)
        SaveSetting("JalnoLor", "Upload", "UserNameWeb", txtUserNameWeb.Text)
        SaveSetting("JalnoLor", "Upload", "PasswordWeb", SDKMainForm.ProtectSetting(txtPasswordWeb.Text))
        'Open the web page
        Me.Cursor = Cursors.WaitCursor
        Button1.Enabled = False
        System.Diagnostics.Process.Start(txtWebSite.Text)
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' This handler and the two below all copy the selected row's text to the clipboard. After an
    ''' upload, that lets the user paste the final remote name or the error text.
    ''' </summary>
    Private Sub ListBox1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseClick
        If ListBox1.SelectedItem IsNot Nothing Then
            Clipboard.SetText(ListBox1.SelectedItem.ToString, TextDataFormat.Text)
        End If
    End Sub

    Private Sub ListBox1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDoubleClick
        If ListBox1.SelectedItem IsNot Nothing Then
            Clipboard.SetText(ListBox1.SelectedItem.ToString, TextDataFormat.Text)
        End If
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedItem IsNot Nothing Then
            Clipboard.SetText(ListBox1.SelectedItem.ToString, TextDataFormat.Text)
        End If
    End Sub
End Class
