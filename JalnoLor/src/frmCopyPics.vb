Option Compare Text
Partial Friend Class frmCopyPics

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub btnPicDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPicDir.Click
        Dim result As DialogResult
        Dim folder As New FolderBrowserDialog

        ' A missing or empty path is not passed to the dialog, so it opens at its default start
        ' folder.
        If System.IO.Directory.Exists(txtPicDir.Text) Then
            folder.SelectedPath = txtPicDir.Text
        End If
        result = folder.ShowDialog
        ' Cancel leaves the box unchanged. The boxes are read-only, so apart from Load this dialog
        ' is the only way to set them.
        If result = DialogResult.OK Then
            txtPicDir.Text = folder.SelectedPath
        End If
    End Sub

    Private Sub btnUploadDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUploadDir.Click
        Dim result As DialogResult
        Dim folder As New FolderBrowserDialog

        If System.IO.Directory.Exists(txtUploadDir.Text) Then
            folder.SelectedPath = txtUploadDir.Text
        End If
        result = folder.ShowDialog
        If result = DialogResult.OK Then
            txtUploadDir.Text = folder.SelectedPath
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    End Sub

    ''' <summary>
    ''' Each load points both boxes at Pictures and Upload beside the executable, creating them if
    ''' absent. This replaces any path chosen earlier.
    ''' </summary>
    Private Sub frmCopyPics_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim apppath As String
        apppath = Application.ExecutablePath
        apppath = System.IO.Path.GetDirectoryName(apppath)
        If System.IO.Directory.Exists((apppath & "\Pictures")) Then
            'dir exists
        Else
            System.IO.Directory.CreateDirectory((apppath & "\Pictures"))
        End If
        txtPicDir.Text = apppath & "\Pictures"
        If Not System.IO.Directory.Exists((apppath & "\Upload")) Then
            System.IO.Directory.CreateDirectory((apppath & "\Upload"))
        End If
        txtUploadDir.Text = apppath & "\Upload"
    End Sub
End Class
