Option Compare Text

Imports System.IO

Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form

    'Favorites Folder Windows/Panel/Treeview


    ''' <summary>
    ''' Shows or hides the favorites panel and rebuilds the template and patient folder trees. Each
    ''' part runs only when its flag is set.
    ''' </summary>
    Public Sub FavoriteFormWindows(ByVal bVisible As Boolean, ByVal ReloadFolder As Boolean, ByVal ReloadTemplates As Boolean, Optional ByVal LeaveOpenStatus As Boolean = False)


        Try

            ' With LeaveOpenStatus set, the panel keeps its current visibility and only the
            ' reloads run.
            If LeaveOpenStatus = False Then
                If bVisible = True Then

                    SplitterFileSystem.Visible = True
                    PanelFileSystem.Visible = True
                Else
                    ' A pinned panel stays open when asked to hide.
                    If chkPinFavorites.Checked = False Then
                        PanelFileSystem.Visible = False
                        SplitterFileSystem.Visible = False
                    End If
                End If
            End If

            If ReloadTemplates = True Then

                Dim tnRoot As TreeNode
                Dim tnNode As TreeNode
                Dim tvNode As TreeNode
                Dim strArrFolders() As String
                Dim strArrFiles() As String
                Dim strArr() As String
                Dim iFile As Integer
                Dim iFolder As Integer
                Dim strPath As String
                Dim strName As String
                Dim strPathShort As String
                Dim f As FileInfo
                Dim bIncomplete As Boolean

                'Load templates
                tvTemplates.Nodes.Clear()
                strPathShort = GetMyDocumentsJalnoLorPath()               'get My Documents JalnoLor folder name without main folder
                strPath = GetSetting("JalnoLor", "Options", "TemplatePath", "") 'get folder path from system registry
                ' The default is created on first use, and again when the saved folder is gone.
                If Len(strPath) = 0 OrElse Not IO.Directory.Exists(strPath) Then                'if first use of program instancego to deafult
                    strPath = strPathShort & "\My Templates"
                    SaveSetting("JalnoLor", "Options", "TemplatePath", strPath)
                    Try
                        If Not IO.Directory.Exists(strPath) Then IO.Directory.CreateDirectory(strPath) 'if folder does not exists then create it
                    Catch ex As Exception
                        MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Exclamation, "My Template Error")
                    End Try
                End If
                strArr = Split(strPath, "\", , vbTextCompare)
                ' The root text is the last path segment, so a trailing backslash would leave it
                ' empty.
                strName = strArr(UBound(strArr))              'get the root node text
                tnRoot = New TreeNode(strName)
                tnRoot.Tag = strPath                          'save the entire path in the tag
                tnRoot.ImageIndex = 0                         'Folder icon
                tnRoot.SelectedImageIndex = 9                 'selected folder icon

                'check for a sub folder
                strArrFolders = IO.Directory.GetDirectories(strPath)
                Array.Sort(strArrFolders)
                For iFolder = 0 To UBound(strArrFolders) Step 1   'for each subfolder in this template
                    strArr = Split(strArrFolders(iFolder), "\", , vbTextCompare)
                    strName = strArr(UBound(strArr))        'get the root node text
                    tnNode = New TreeNode(strName)
                    tnNode.Tag = strArrFolders(iFolder)     'save the entire path in the tag
                    tnNode.ImageIndex = 0                   'Folder icon
                    tnNode.SelectedImageIndex = 9           'selected folder icon
                    ' The "Incomplete Work" folder always lists only ink files, whatever the
                    ' show-all menu says.
                    If strArrFolders(iFolder).EndsWith("Incomplete Work", StringComparison.OrdinalIgnoreCase) Then
                        strArrFiles = IO.Directory.GetFiles(strArrFolders(iFolder), "*.ActInk")
                        bIncomplete = True
                    Else
                        If (mnuShowAllFiles.Checked = True) Then
                            strArrFiles = IO.Directory.GetFiles(strArrFolders(iFolder))  'get all files for this template
                        Else
                            strArrFiles = IO.Directory.GetFiles(strArrFolders(iFolder), "*.ActFrm")  'get all files for this template
                        End If
                        bIncomplete = False
                    End If
                    Array.Sort(strArrFiles)
                    For iFile = 0 To UBound(strArrFiles) Step 1            'for each file add it to the tree
                        f = New FileInfo(strArrFiles(iFile))
                        strArr = Split(strArrFiles(iFile), "\", , vbTextCompare)
                        strName = strArr(UBound(strArr))        'get the root node text
                        ' This strips an extension of any length. A file with no extension keeps
                        ' its full name.
                        strName = Mid(strName, 1, Len(strName) - Len(f.Extension)) 'remove .actfrm from name
                        tvNode = New TreeNode(strName)                'create node
                        tvNode.Tag = strArrFiles(iFile)               'save the entire path in the tag
                        ' UCase makes the extension match independent of case.
                        Select Case UCase(f.Extension)                'Set the form, file, scanner, microphone images
                            Case ".ACTFRM"
                                tvNode.ImageIndex = 1  'Form Icon
                            Case ".ACTINK"
                                tvNode.ImageIndex = 2  'Ink icon
                            Case ".PDF"
                                tvNode.ImageIndex = 3  'PDF icon
                            Case ".DOC", ".RTF"
                                tvNode.ImageIndex = 4  'word icon
                            Case ".XLS"
                                tvNode.ImageIndex = 5  'excel icon
                            Case ".BMP", ".JPG", ".JPEG", ".TIF", ".GIF", ".TIFF"
                                tvNode.ImageIndex = 6  'image icon
                            Case ".TXT"
                                tvNode.ImageIndex = 7     'text icon
                            Case ".AVI", ".WMV"
                                tvNode.ImageIndex = 8
                            Case Else
                                ' Files whose type is not listed are left out of the template
                                ' tree, even when all files are shown.
                                Continue For
                        End Select
                        tvNode.SelectedImageIndex = tvNode.ImageIndex      'selected image with be the same
                        tnNode.Nodes.Add(tvNode)
                    Next
                    tnRoot.Nodes.Add(tnNode)
                Next

                'Load any root templates
                strArrFiles = IO.Directory.GetFiles(strPath, "*.ActFrm")
                Array.Sort(strArrFiles)
                ' Walking the sorted list backwards and inserting each at index 0 leaves the root
                ' forms in ascending order, ahead of the subfolder nodes. For example, A, B, C are
                ' inserted as C, then B, then A, giving A, B, C.
                For iFile = UBound(strArrFiles) To 0 Step -1            'for each file add it to the tree
                    strArr = Split(strArrFiles(iFile), "\", , vbTextCompare)
                    strName = strArr(UBound(strArr))        'get the root node text
                    ' The 7 is the length of ".ActFrm". It holds only because the GetFiles pattern
                    ' above limits the list to that extension.
                    strName = Mid(strName, 1, Len(strName) - 7) 'remove .actfrm from name
                    tnNode = New TreeNode(strName)                'create node
                    tnNode.Tag = strArrFiles(iFile)               'save the entire path in the tag
                    tnNode.ImageIndex = 1  'Form Icon
                    tnNode.SelectedImageIndex = 1      'selected image with be the same
                    tnRoot.Nodes.Insert(0, tnNode)
                Next
                tvTemplates.Nodes.Add(tnRoot)
                tnRoot.Expand()

                ' This runs only after the template root has been added to tvTemplates.
                AddIncomplete()


            End If

            If ReloadFolder = True Then

                Dim tnRoot As TreeNode
                Dim tnNode As TreeNode
                Dim strArr() As String
                Dim strArrFiles() As String
                Dim iFile As Integer
                Dim strPath As String
                Dim strName As String
                Dim strPathShort As String
                Dim f As FileInfo


                'Load patient folders
                tvFolders.Nodes.Clear()
                strPathShort = GetMyDocumentsJalnoLorPath()
                ' A folder already chosen this session takes precedence over the saved setting and
                ' is not written back.
                If Len(MyPatientFolder) > 0 Then          'see if the folder has already been selected
                    strPath = MyPatientFolder
                Else
                    strPath = GetSetting("JalnoLor", "Options", "FolderPath", "") 'get folder path from system registry
                End If
                ' The default folder is saved only when neither a chosen nor a saved path exists.
                ' Creation errors are reported but the load goes on.
                If Len(strPath) = 0 Then                'if first use of program instancego to deafult
                    strPath = strPathShort & "\My Folders"
                    SaveSetting("JalnoLor", "Options", "FolderPath", strPath)
                    Try
                        If Not IO.Directory.Exists(strPath) Then IO.Directory.CreateDirectory(strPath) 'if folder does not exists then create it
                    Catch ex As Exception
                        MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Exclamation, "My Folders Error")
                    End Try
                End If
                ' Setting Path to a folder that does not exist throws, so the watcher is left as
                ' it was and no patient tree is added.
                PatientFolderWatcher.Path = strPath          'set the patient site view watcher to the patient folder
                PatientFolderWatcher.EnableRaisingEvents = True

                ' The root text is fixed and does not come from the folder name.
                tnRoot = New TreeNode("My Folder")
                CreateFolder(strPath, tnRoot)


                'load latest documents
                If (mnuShowAllFiles.Checked = True) Then
                    strArrFiles = IO.Directory.GetFiles(strPath)        'get all files for this template
                ElseIf (mnuOptions.Visible = True) Then
                    strArrFiles = IO.Directory.GetFiles(strPath, "*.ActInk") 'get all files for this template
                Else
                    strArrFiles = IO.Directory.GetFiles(strPath)        'get all files for this template
                End If
                Array.Sort(strArrFiles)
                ' The sort, this reverse and the Insert(0) below cancel out, so the files end up
                ' in ascending order above whatever CreateFolder put under tnRoot. For example, a,
                ' b, c are inserted as c, b, a and shown as a, b, c.
                Array.Reverse(strArrFiles)
                For iFile = 0 To UBound(strArrFiles) Step 1            'for each file add it to the tree
                    strArr = Split(strArrFiles(iFile), "\", , vbTextCompare)
                    f = New FileInfo(strArrFiles(iFile))
                    strName = f.Name
                    ' Replace removes every case-insensitive occurrence of the extension, so
                    ' "x.pdf.pdf" is shown as "x".
                    strName = Replace(f.Name, f.Extension, "", 1, , vbTextCompare)        'not really need (extensions are not listed in the treeview)
                    tnNode = New TreeNode(strName)                'create node
                    tnNode.Tag = strArrFiles(iFile)               'save the entire path in the tag
                    ' These folder icons are overwritten by the type below.
                    tnNode.ImageIndex = 0                         'Folder icon
                    tnNode.SelectedImageIndex = 9                 'selected folder icon
                    Select Case UCase(f.Extension)                'Set the form, file, scanner, microphone images
                        Case ".ACTFRM"
                            tnNode.ImageIndex = 1  'Form Icon
                        Case ".ACTINK"
                            tnNode.ImageIndex = 2  'Ink icon
                        Case ".PDF"
                            tnNode.ImageIndex = 3  'PDF icon
                        Case ".DOC", ".RTF"
                            tnNode.ImageIndex = 4  'word icon
                        Case ".XLS"
                            tnNode.ImageIndex = 5  'excel icon
                        Case ".BMP", ".JPG", ".JPEG", ".TIF", ".GIF", ".TIFF"
                            tnNode.ImageIndex = 6  'image icon
                        Case ".TXT"
                            tnNode.ImageIndex = 7     'text icon
                        Case ".ACTTEMP" 'don't show thesee image files
                            Continue For
                        Case ".ACTIO" 'don't show thesee image files
                            Continue For
                        ' Only the suffixes 0 to 11 are hidden. A file such as ".JPGINK12" falls
                        ' to Case Else and is shown.
                        Case ".JPGINK", ".JPGINK1", ".JPGINK2", ".JPGINK3", ".JPGINK4", ".JPGINK5", ".JPGINK6", ".JPGINK7", ".JPGINK8", ".JPGINK9", ".JPGINK10", ".JPGINK11", ".JPGINK0" 'don't show thesee image files
                            Continue For
                        Case ".TIFINK", ".TIFINK1", ".TIFINK2", ".TIFINK3", ".TIFINK4", ".TIFINK5", ".TIFINK6", ".TIFINK7", ".TIFINK8", ".TIFINK9", ".TIFINK10", ".TIFINK11", ".TIFINK0" 'don't show thesee image files
                            Continue For
                        Case ".TIFFINK", ".TIFFINK1", ".TIFFINK2", ".TIFFINK3", ".TIFFINK4", ".TIFFINK5", ".TIFFINK6", ".TIFFINK7", ".TIFFINK8", ".TIFFINK9", ".TIFFINK10", ".TIFFINK11", ".TIFFINK0" 'don't show thesee image files
                            Continue For
                        Case ".BMPINK", ".BMPINK1", ".BMPINK2", ".BMPINK3", ".BMPINK4", ".BMPINK5", ".BMPINK6", ".BMPINK7", ".BMPINK8", ".BMPINK9", ".BMPINK10", ".BMPINK11", ".BMPINK0" 'don't show thesee image files
                            Continue For
                        Case Else
                            ' Unknown types still appear here with icon 8, while the template tree
                            ' drops them.
                            tnNode.ImageIndex = 8
                    End Select
                    tnNode.SelectedImageIndex = tnNode.ImageIndex      'selected image with be the same
                    tnRoot.Nodes.Insert(0, tnNode)
                Next
                tvFolders.Nodes.Insert(0, tnRoot)
                tnRoot.Expand()



            End If

        Catch ex As Exception
            ' Any exception ends the whole call, so a failed template load also skips the folder
            ' reload.
            MsgBox(ex.StackTrace & " - " & ex.Message)
        End Try

    End Sub


End Class
