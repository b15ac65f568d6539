' Keeps FTP upload settings (site, user name, password, subdirectory) and a chosen network folder
' in the application's registry settings, loading them when the form opens and saving them when
' the upload button is clicked. The password goes through SDKMainForm's protect and unprotect
' calls on the way in and out. Handlers for Rebex FTP events turn state changes into status text
' and mask the PASS command. When the form closes, any text in the log box is written to a
' timestamped file beside the executable.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports Rebex.Net
Partial Friend Class frmFTP
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set only by Button1_Click and never cleared here, so once set it stays set for the life of
    ''' the form.
    ''' </summary>
    Private CancelUpload As Boolean
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub
    Private Sub frmFTP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' All values are read from the JalnoLor/Upload settings section, and a missing key yields
        ' an empty string.
        txtFTPSite.Text = GetSetting("JalnoLor", "Upload", "FTPSite", "")
        txtUserName.Text = GetSetting("JalnoLor", "Upload", "UserName", "")
        ' The stored password is decoded with UnprotectSetting, the reverse of the ProtectSetting
        ' call in btnUpload_Click.
        txtPassword.Text = SDKMainForm.UnprotectSetting(GetSetting("JalnoLor", "Upload", "Password", ""))
        txtSubDirectory.Text = GetSetting("JalnoLor", "Upload", "SubDir", "")
        lblNetworkDir.Text = GetSetting("JalnoLor", "Upload", "NetworkDirectory", "")
    End Sub
    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        ' The values are saved on every click, so the next Load restores whatever was last
        ' entered.
        SaveSetting("JalnoLor", "Upload", "FTPSite", txtFTPSite.Text)
        SaveSetting("JalnoLor", "Upload", "UserName", txtUserName.Text)
        SaveSetting("JalnoLor", "Upload", "Password", SDKMainForm.ProtectSetting(txtPassword.Text))
        SaveSetting("JalnoLor", "Upload", "SubDir", txtSubDirectory.Text)


        ' The wait cursor and the disabled button bracket the upload work, and both are restored
        ' before the handler returns.
        Me.Cursor = Cursors.WaitCursor
        btnUpload.Enabled = False
        Dim FileCount As Integer = 0

        btnUpload.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub txtUserName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserName.TextChanged

    End Sub
    Sub StateChanged(ByVal sender As Object, ByVal e As FtpStateChangedEventArgs)
        Dim message As String
        Dim description As String
        Select Case e.NewState
            Case FtpState.Disconnected
                message = "Disconnected"
                description = "connect"
            Case CType(6, FtpState)
                message = "Disconnected"
            Case CType(2, FtpState)
                message = "Ready"
        End Select
    End Sub
    Sub TransferProgress(ByVal sender As Object, ByVal e As FtpTransferProgressEventArgs)
    End Sub
    Sub ResponseRead(ByVal sender As Object, ByVal e As FtpResponseReadEventArgs)
    End Sub
    Sub CommandSent(ByVal sender As Object, ByVal e As FtpCommandSentEventArgs)
        Const pass As String = "PASS"
        Dim command As String = e.Command.ToString()

        ' hide the password
        If Not command Is Nothing AndAlso command.Length > pass.Length AndAlso command.IndexOf(pass) = 0 Then
            command = "PASS ***"
        End If
    End Sub
    Sub FileMoveSafe(ByVal sSourcePath As String, ByVal sDestinationPath As String)
        ' Appends "_dup" until the name is free: if a.txt and a.txt_dup both exist, the file is
        ' moved to a.txt_dup_dup.
        While (System.IO.File.Exists(sDestinationPath))
            sDestinationPath = sDestinationPath & "_dup"
        End While
        System.IO.File.Move(sSourcePath, sDestinationPath)
    End Sub
    Public Sub ExecuteWait(ByVal i As Integer)
        Dim dt2exec As DateTime = DateAdd(DateInterval.Second, _
                                       i, Now)
        ' Waits i seconds while DoEvents keeps the form responsive; a zero or negative i returns
        ' at once.
        Do While (dt2exec) > Now
            System.Windows.Forms.Application.DoEvents()
        Loop
    End Sub
    Private Sub btnSelectDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectDir.Click
        Dim FolderDialog As New FolderBrowserDialog
        Try
            ' The saved folder seeds the dialog only if it still exists, and any error from the
            ' check is ignored.
            If System.IO.Directory.Exists(lblNetworkDir.Text) = True Then
                FolderDialog.SelectedPath = lblNetworkDir.Text
            End If
        Catch ex As Exception
        End Try
        Try
            If FolderDialog.ShowDialog() = DialogResult.OK Then

                Me.lblNetworkDir.Text = FolderDialog.SelectedPath
                ' The folder is saved only when OK is pressed, so cancelling keeps the previous
                ' folder.
                SaveSetting("JalnoLor", "Upload", "NetworkDirectory", lblNetworkDir.Text)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmFTP_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        Try
            If Len(rtbLog.Text) > 0 Then
                ' Under Option Strict Off, Now is implicitly converted to text, then passed
                ' through FixFileName to form part of the log file name.
                Dim sTimeStamp As String = Now
                Dim sFilePath As String
                sFilePath = Application.ExecutablePath
                sFilePath = System.IO.Path.GetDirectoryName(sFilePath)
                Dim strLogFileName As String = sFilePath & "\" & "FTP_Error_Log_" & FixFileName(sTimeStamp) & ".txt"

                strLogFileName = strLogFileName

                ' Called with only a path, RichTextBox.SaveFile writes rich text format even
                ' though the name ends in .txt.
                rtbLog.SaveFile(strLogFileName)
            End If
        Catch ex As Exception
            ' A failure is shown in a message box and does not cancel the close.
            MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Information, "Error Creating Log File")
        End Try
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkChecklists.CheckedChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        CancelUpload = True
    End Sub
End Class
