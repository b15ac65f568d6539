' Runs when the form loads. It connects to an FTP server with Rebex, changes to the ftptest
' folder, and fills ListView1 with one row per remote entry: name, rounded size, a fixed "ActFrm"
' column and modification time. A failed connect or directory change shows a message box and ends
' the load early. The outer Finally disconnects and disposes the client on every exit path.
Option Compare Text

Partial Friend Class frmFTPDownload

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmFTPDownload_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ftp As New Rebex.Net.Ftp
        Dim ftpList As Rebex.Net.FtpList
        Dim i As Integer
        Dim sTemp As String
        Dim itemX As ListViewItem
        Dim lTemp As Long

        Try
        Try
            ' Active mode makes the server open the listing's data connection back to this
            ' machine.
            ftp.Passive = False
            ftp.Connect("203.0.113.7", 21)
            ftp.Login("FTP_USER_PLACEHOLDER", "FTP_PASSWORD_PLACEHOLDER")
            ftp.SetTransferType(Rebex.Net.FtpTransferType.Binary)
        Catch x As Exception
            MsgBox("Could not make connection!  " & x.StackTrace & " - " & x.Message, _
            MsgBoxStyle.Critical, "FTP Connection error")
            ' Exit Sub inside the outer Try still runs the Finally, so the client is released.
            Exit Sub
        End Try

        Try
            ftp.ChangeDirectory("ftptest")
        Catch x As Exception
            MsgBox("Could not Change to remote directory!  " & x.StackTrace & " - " & x.Message, _
            MsgBoxStyle.Critical, "Error changing directory")
            Exit Sub
        End Try

        ftpList = ftp.GetList
        For i = 0 To ftpList.Count - 1
            sTemp = ftpList(i).Name
            itemX = New ListViewItem(sTemp)
            itemX.ImageIndex = 7
            lTemp = CLng(ftpList(i).Size)
            ' CInt rounds to even and overflows above about 2.1 billion KB, e.g. 1536 bytes / 1024
            ' = 1.5 gives 2.
            lTemp = CInt(lTemp / 1024)
            sTemp = CStr(lTemp)
            ' The digit count picks the format: 12345 KB becomes "12,345 KB", and seven or more
            ' digits switch to MB, e.g. 1500000 KB / 1024 rounds to 1465 MB.
            Select Case Len(sTemp)
                Case 1 To 3
                    sTemp = sTemp & " KB"
                Case 4
                    sTemp = Mid(sTemp, 1, 1) & "," & Mid(sTemp, 2) & " KB"
                Case 5
                    sTemp = Mid(sTemp, 1, 2) & "," & Mid(sTemp, 3) & " KB"
                Case 6
                    sTemp = Mid(sTemp, 1, 3) & "," & Mid(sTemp, 4) & " KB"
                Case 7, 8, 9, 10, 11, 12, 13, 14
                    lTemp = CInt(lTemp / 1024)
                    sTemp = CStr(lTemp) & " MB"
            End Select
            itemX.SubItems.Add(sTemp)
            itemX.SubItems.Add("ActFrm")
            itemX.SubItems.Add(CStr(ftpList(i).Modified))
            Me.ListView1.Items.Add(itemX)
        Next

        Finally
        Try
            ' Disconnect errors are ignored so that Dispose still runs.
            ftp.Disconnect()
        Catch x As Exception
        End Try
        ftp.Dispose()
        End Try
    End Sub
End Class
