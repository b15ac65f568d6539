' Handles the form's file-system menu actions: choosing the working case folder and filling empty
' form fields from its name, picking the folder, template and photo roots through a folder dialog,
' and creating, renaming, copying and pasting entries in the tvFolders and tvTemplates trees.
' Chosen roots persist through GetSetting/SaveSetting under the JalnoLor Options section, where
' FolderPath, TemplatePath and PhotoPath are shared by the property and methods here, while
' MyPatientFolder holds the current case folder in memory. Tree nodes carry their full disk path
' in Tag, with ImageIndex 0 marking a folder, so each rename or paste updates Tag along with the
' disk. Option Compare Text makes the = string comparisons here case-insensitive.
Option Compare Text
Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form

#Region " ChangeSubDirectory "
    ''' <summary>
    ''' Makes sDirectory the current case folder: closes visible MDI children, builds the folder
    ''' under the PatientPath root (creating it if needed), records it, then parses the folder name
    ''' into form fields and refreshes the trees.
    ''' </summary>
    Public Sub ChangeSubDirectory(ByVal sDirectory As String)
        Try
            If Me.HasChildren = True Then
                ' Walks from the end because MdiChildren is read again on each pass and shrinks as
                ' children close, so counting down keeps index i valid; hidden children are left
                ' open.
                For i As Integer = MdiChildren.Length - 1 To 0 Step -1
                    If MdiChildren(i).Visible = True Then
                        MdiChildren(i).Close()
                    End If
                Next
            End If
        Catch ex As Exception
        End Try

        ' With no PatientPath setting the root falls back to "My Master Folder" under the path
        ' from GetMyDocumentsJalnoLorPath.
        Dim sPath As String = GetSetting("JalnoLor", "Options", "PatientPath", "")
        If Len(sPath) = 0 Then sPath = GetMyDocumentsJalnoLorPath() & "\My Master Folder"
        Try
            ' A display entry such as "Report ~ 1234-Smith,John" keeps only the text after the
            ' first " ~ ", here "1234-Smith,John"; any further " ~ " parts are dropped.
            If InStr(sDirectory, " ~ ", CompareMethod.Text) > 0 Then
                Dim vSplit() As String = Split(sDirectory, " ~ ", -1, CompareMethod.Text)
                sDirectory = vSplit(1)
            End If
        Catch ex As Exception
        End Try
        sDirectory = FixFileName(sDirectory)
        Dim sFolder As String = sPath + "\" + sDirectory + ""
        ' CreateDirectory also builds any missing parent folders, so a new PatientPath root is
        ' created here too.
        If Not IO.Directory.Exists(sFolder) Then
            IO.Directory.CreateDirectory(sFolder)
        End If
        MyPatientFolder = sFolder
        ' Saved under FolderPath, the key read by the FolderPath property, SetMyFolders and the
        ' rename handler, not under PatientPath.
        SaveSetting("JalnoLor", "Options", "FolderPath", sFolder)
        ResetGlobalVariables()
        ' Each field below is filled only if it is still empty, so values already on the form are
        ' kept; a separator counts only past the first character (InStr > 1).
        If Not IsNumeric(sDirectory) Then
            ' A comma name splits only when it has exactly one comma; "1234-Smith,John" gives
            ' vSplit "1234-Smith" and "John", and a second comma leaves every field untouched.
            If InStr(sDirectory, ",", CompareMethod.Text) > 1 Then
                Dim vSplit() As String = Split(sDirectory, ",", -1, CompareMethod.Text)
                If UBound(vSplit) = 1 Then
                    ' For "1234-Smith,John" the dash splits "1234-Smith" into "1234" and "Smith",
                    ' giving folder and case number 1234, last name Smith, first name John and
                    ' patient name "Smith, John".
                    If InStr(vSplit(0), "-", CompareMethod.Text) > 1 Then
                        Dim vSplit2() As String = Split(vSplit(0), "-", -1, CompareMethod.Text)
                        If UBound(vSplit2) = 1 Then
                            If Len(Me("folder_number")) = 0 Then Me("folder_number") = vSplit2(0)
                            If Len(Me("case_number")) = 0 Then Me("case_number") = vSplit2(0)
                            If Len(Me("last_name")) = 0 Then Me("last_name") = vSplit2(1)
                            If Len(Me("first_name")) = 0 Then Me("first_name") = vSplit(1)
                            If Len(Me("patient_name")) = 0 Then Me("patient_name") = vSplit2(1) + ", " + vSplit(1)
                        End If
                    Else

                        ' Without a leading number, "Smith,John" gives last name Smith, first name
                        ' John, patient name "Smith, John" and the whole "Smith,John" as the
                        ' folder number.
                        If Len(Me("last_name")) = 0 Then Me("last_name") = vSplit(0)
                        If Len(Me("first_name")) = 0 Then Me("first_name") = vSplit(1)
                        If Len(Me("patient_name")) = 0 Then Me("patient_name") = vSplit(0) + ", " + vSplit(1)
                        If Len(Me("folder_number")) = 0 Then Me("folder_number") = sDirectory
                    End If
                End If
            ElseIf InStr(sDirectory, "-", CompareMethod.Text) > 1 Then
                Dim vSplit() As String = Split(sDirectory, "-", -1, CompareMethod.Text)
                If UBound(vSplit) = 1 Then
                    If Len(Me("folder_number")) = 0 Then Me("folder_number") = vSplit(0)
                    If Len(Me("case_number")) = 0 Then Me("case_number") = vSplit(0)
                    If Len(Me("patient_name")) = 0 Then Me("patient_name") = vSplit(1)

                    ' The part after the dash is read as first then last name only when it has
                    ' exactly two words: "John Smith" gives first name John and last name Smith,
                    ' while three words set neither.
                    Dim vNames() As String = Split(vSplit(1), " ", -1, CompareMethod.Text)
                    If UBound(vNames) = 1 Then
                        If Len(Me("last_name")) = 0 Then Me("last_name") = vNames(1)
                        If Len(Me("first_name")) = 0 Then Me("first_name") = vNames(0)
                    End If
                End If
            Else
                'change all the names to sdirectory in case that was what was selected
                If Len(Me("patient_name")) = 0 Then Me("patient_name") = sDirectory
                If Len(Me("applicant_name")) = 0 Then Me("applicant_name") = sDirectory
                If Len(Me("case_name")) = 0 Then Me("case_name") = sDirectory
                If Len(Me("customer_name")) = 0 Then Me("customer_name") = sDirectory
            End If
        Else
            'change the case numbers
            If Len(Me("folder_number")) = 0 Then Me("folder_number") = sDirectory
            ' A purely numeric folder name such as "1234" becomes both the folder number and the
            ' case number; name fields are not touched.
            If Len(Me("case_number")) = 0 Then Me("case_number") = sDirectory
        End If
        ' Refreshes the favourite windows with the new folder, then opens the whole folder tree
        ' and the first level of the template tree.
        FavoriteFormWindows(True, True, True, False)
        tvFolders.ExpandAll()
        tvTemplates.Nodes(0).Expand()
    End Sub
#End Region
#Region "AddIncomplete"
    Public Sub AddIncomplete()

    End Sub

    Public Sub AddToIncomplete(ByVal sPath As String, ByVal sFilename As String)

    End Sub
    Public Sub DeleteFromIncomplete(ByVal spath As String, ByVal sFilename As String)

    End Sub
#End Region
#Region "mnuShowAllFiles_Click"
    ''' <summary>
    ''' Toggles whether all files are shown and rebuilds the favourite windows with the new check
    ''' state.
    ''' </summary>
    Private Sub mnuShowAllFiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShowAllFiles.Click
        Dim bCancel As Boolean
        ' bCancel is read after MenuPreClick, so a True value from it stops the handler before any
        ' change and before MenuPostClickEvent.
        ABC.MenuPreClick(sender.Text, bCancel)
        If bCancel Then Exit Sub
        mnuShowAllFiles.Checked = Not (mnuShowAllFiles.Checked)
        FavoriteFormWindows(True, True, True, False)
        ABC.MenuPostClickEvent(sender.Text)
    End Sub
#End Region
#Region "mnuSelectFolderDirectory_Click"
    Private Sub mnuSelectFolderDirectory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSelectFolderDirectory.Click
        Dim bCancel As Boolean
        ABC.MenuPreClick(sender.Text, bCancel)
        If bCancel Then Exit Sub
        Call SetMyFolders(True)
        ABC.MenuPostClickEvent(sender.Text)
    End Sub
    ''' <summary>
    ''' Resolves the folder root in order: MyPatientFolder if set, else the FolderPath setting, else
    ''' "My Folders" under the documents path, created on demand. Set only writes the setting, so
    ''' while MyPatientFolder is non-empty Get keeps returning it.
    ''' </summary>
    Public Property FolderPath()
        Get
            Dim sFolderPath As String
            If Len(MyPatientFolder) > 0 Then
                sFolderPath = MyPatientFolder
            Else
                sFolderPath = GetSetting("JalnoLor", "Options", "FolderPath", "")
            End If
            If Len(sFolderPath) = 0 Then
                Dim sPath As String = GetMyDocumentsJalnoLorPath()

                sFolderPath = sPath + "\My Folders"
                If Not IO.Directory.Exists(sFolderPath) Then
                    IO.Directory.CreateDirectory(sFolderPath)
                End If
            End If
            Return sFolderPath
        End Get
        Set(ByVal vNewValue)
            SaveSetting("JalnoLor", "Options", "FolderPath", vNewValue)
        End Set
    End Property
    ''' <summary>
    ''' Shows a folder dialog opened at the saved FolderPath (or a created "My Folders" default),
    ''' saves the choice and returns it; a cancelled dialog returns "" and leaves the setting
    ''' unchanged.
    ''' </summary>
    Public Function SetMyFolders(Optional ByVal OpenFolder As Boolean = True) As String

        Dim sPath As String = GetMyDocumentsJalnoLorPath()

        Dim sSelectedDirectory As String = GetSetting("JalnoLor", "Options", "FolderPath", "")
        If Len(sSelectedDirectory) = 0 Then
            sSelectedDirectory = sPath + "\My Folders"
            If Not IO.Directory.Exists(sSelectedDirectory) Then
                IO.Directory.CreateDirectory(sSelectedDirectory)
            End If
        End If
        SetMyFolders = sSelectedDirectory
        Dim dlg As New System.Windows.Forms.FolderBrowserDialog
        dlg.SelectedPath = sSelectedDirectory
        Dim result As DialogResult = dlg.ShowDialog()
        If result = Windows.Forms.DialogResult.OK Then
            SaveSetting("JalnoLor", "Options", "FolderPath", dlg.SelectedPath)
            ' OpenFolder = False saves the new root without rebuilding the favourite windows.
            If OpenFolder = True Then
                FavoriteFormWindows(True, True, True, False)
            End If
            SetMyFolders = dlg.SelectedPath
        Else
            SetMyFolders = ""
        End If

    End Function
#End Region
#Region "mnuSelectTemplateDirectory_Click"
    Private Sub mnuSelectTemplateDirectory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSelectTemplateDirectory.Click
        Dim bCancel As Boolean
        ABC.MenuPreClick(sender.Text, bCancel)
        If bCancel Then Exit Sub
        Call SetMyTemplates("")
        ABC.MenuPostClickEvent(sender.Text)
    End Sub
    ''' <summary>
    ''' Sets the template root: a given existing path is saved directly with no dialog; otherwise
    ''' the user picks one, starting at the saved TemplatePath or a created "My Templates" default.
    ''' </summary>
    Public Sub SetMyTemplates(Optional ByVal sFullPath As String = "")
        ' Paths of three characters or fewer skip the direct route, so "" or a drive root like
        ' "C:\" always falls through to the dialog.
        If Len(sFullPath) > 3 Then
            If IO.Directory.Exists(sFullPath) Then
                SaveSetting("JalnoLor", "Options", "TemplatePath", sFullPath)
                FavoriteFormWindows(True, True, True, False)
                Exit Sub
            End If
        End If
        Dim sPath As String = GetMyDocumentsJalnoLorPath()

        Dim sSelectedDirectory As String = GetSetting("JalnoLor", "Options", "TemplatePath", "")
        If Len(sSelectedDirectory) = 0 Then
            sSelectedDirectory = sPath + "\My Templates"
            If Not IO.Directory.Exists(sSelectedDirectory) Then
                IO.Directory.CreateDirectory(sSelectedDirectory)
            End If
        End If
        Dim dlg As New System.Windows.Forms.FolderBrowserDialog
        dlg.SelectedPath = sSelectedDirectory
        Dim result As DialogResult = dlg.ShowDialog()
        If result = Windows.Forms.DialogResult.OK Then
            SaveSetting("JalnoLor", "Options", "TemplatePath", dlg.SelectedPath)
            FavoriteFormWindows(True, True, True, False)
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Same dialog pattern for PhotoPath with a "My Photos" default; unlike the folder and template
    ''' roots, nothing is refreshed after saving.
    ''' </summary>
    Public Sub SetMyPhotos()

        Dim sPath As String = GetMyDocumentsJalnoLorPath()

        Dim sSelectedDirectory As String = GetSetting("JalnoLor", "Options", "PhotoPath", "")
        If Len(sSelectedDirectory) = 0 Then
            sSelectedDirectory = sPath + "\My Photos"
            If Not IO.Directory.Exists(sSelectedDirectory) Then
                IO.Directory.CreateDirectory(sSelectedDirectory)
            End If
        End If
        Dim dlg As New System.Windows.Forms.FolderBrowserDialog
        dlg.SelectedPath = sSelectedDirectory
        Dim result As DialogResult = dlg.ShowDialog()
        If result = Windows.Forms.DialogResult.OK Then
            SaveSetting("JalnoLor", "Options", "PhotoPath", dlg.SelectedPath)
        End If
    End Sub
#Region "mnuNewFolderFileSystem_Click"
    ''' <summary>
    ''' Creates a subfolder under the nearest folder node of tvTemplates and shows it in the tree
    ''' without a full reload.
    ''' </summary>
    Private Sub mnuNewFolderFileSystem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNewFolderFileSystem.Click
        Dim tvNode As TreeNode = tvTemplates.SelectedNode
        ' Climbs from the selection to the first ancestor with ImageIndex 0; with no selection, or
        ' after climbing past a top-level node, it restarts at the first root node.
        Do
            If tvNode Is Nothing Then
                tvNode = tvTemplates.Nodes(0)
            End If
            If tvNode.ImageIndex = 0 Then
                Exit Do
            End If
            tvNode = tvNode.Parent
        Loop
        Dim sDirectory As String = CStr(tvNode.Tag)
        Dim sNewFolder As String = InkInputBox("Enter the New Folder Name", "New Folder", "", "")
        If Len(sNewFolder) > 0 Then
            ' The new folder path is the folder node's Tag plus the typed name, e.g.
            ' "C:\Templates" and "Forms" give "C:\Templates\Forms".
            sDirectory += "\" + sNewFolder
            Try
                IO.Directory.CreateDirectory(sDirectory)
                Dim tNode As New TreeNode(sNewFolder)
                tNode.Tag = sDirectory
                ' Inserted at index 0 so the new folder shows first among the node's children, and
                ' only after CreateDirectory succeeded.
                tvNode.Nodes.Insert(0, tNode)

            Catch ex As Exception
                MsgBox(ex.StackTrace + " - " + ex.Message, MsgBoxStyle.Exclamation, "Error creating Folder!")
            End Try
        End If
    End Sub
#End Region
#Region "mnuRename2_Click"
    ''' <summary>
    ''' Renames the selected tvFolders entry on disk and in the tree; ImageIndex 0 means a folder,
    ''' any other index a file.
    ''' </summary>
    Private Sub mnuRename2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRename2.Click
        Dim tvNode As TreeNode = tvFolders.SelectedNode
        If tvNode Is Nothing Then
            MsgBox("Please select something to rename.", MsgBoxStyle.Information, "Nothing Selected")
            Exit Sub
        End If
        Dim sNewName As String, sOldName As String
        If tvNode.ImageIndex = 0 Then
            'folder here
            sNewName = InkInputBox("Enter the new Folder name", "Rename Folder", "(!IS_FILE_FILENAME)", "")
            If Len(sNewName) > 0 Then
                sOldName = tvNode.Text
                'do the folder rename here
                'first change the tag path name
                Dim vSplit() As String = Split(tvNode.Tag, "\", , CompareMethod.Text)
                ' Only the last path segment is replaced, so Tag "C:\Data\Old" with new name "New"
                ' gives "C:\Data\New".
                vSplit(UBound(vSplit)) = sNewName
                Dim sNewPath As String = Join(vSplit, "\")
                'then save the directory rename
                IO.Directory.Move(tvNode.Tag, sNewPath)
                'change the myPatientFolder and folderpath to the sNewPath if equal to the current existing one
                If Len(MyPatientFolder) > 0 Then
                    ' If a case folder is active only the in-memory MyPatientFolder is repointed;
                    ' otherwise the saved FolderPath setting is updated when it names the renamed
                    ' folder.
                    If MyPatientFolder = tvNode.Tag Then MyPatientFolder = sNewPath
                Else
                    Dim sFolderPath = GetSetting("JalnoLor", "Options", "FolderPath", "")
                    If sFolderPath = tvNode.Tag Then
                        SaveSetting("JalnoLor", "Options", "FolderPath", sNewPath)
                    End If
                End If
                tvNode.Text = sNewName
                ' Must run before Tag is overwritten, because it reads the old path from Tag to
                ' rewrite the stored paths of every descendant.
                RetagChildNodes(tvNode, CStr(tvNode.Tag), sNewPath)
                tvNode.Tag = sNewPath
            End If

        Else
            'file here
            sNewName = InkInputBox("Enter the new File name", "Rename File", "(!IS_FILE_FILENAME)", "")
            If Len(sNewName) > 0 Then
                sOldName = tvNode.Text
                Dim vFile As New IO.FileInfo(tvNode.Tag)
                ' The old extension is appended unless the new name already contains it anywhere,
                ' case-insensitively: old "a.pdf" with "b" gives "b.pdf", while "B.PDF" stays as
                ' typed.
                If InStr(sNewName, vFile.Extension, CompareMethod.Text) > 0 Then
                    'do not add the extension again
                Else
                    sNewName += vFile.Extension
                End If
                'do the file rename here
                'first change the tag path name
                Dim vSplit() As String = Split(tvNode.Tag, "\", , CompareMethod.Text)
                vSplit(UBound(vSplit)) = sNewName
                Dim sNewPath As String = Join(vSplit, "\")
                'then save the directory rename
                IO.Directory.Move(tvNode.Tag, sNewPath)
                'change the actual name

                tvNode.Text = sNewName

                tvNode.Tag = sNewPath

            End If
        End If

    End Sub
    ''' <summary>
    ''' Rewrites the Tag of each descendant whose path starts with sOldPath plus a backslash,
    ''' keeping the rest of the path.
    ''' </summary>
    Private Sub RetagChildNodes(ByVal tvParent As TreeNode, ByVal sOldPath As String, ByVal sNewPath As String)
        For Each tChild As TreeNode In tvParent.Nodes
            Dim sTag As String = CStr(tChild.Tag)
            ' The trailing backslash in the match keeps "C:\Data\Old" from matching
            ' "C:\Data\Older\x"; "C:\Data\Old\a.pdf" becomes "C:\Data\New\a.pdf" because Substring
            ' keeps "\a.pdf".
            If Len(sTag) > 0 AndAlso sTag.StartsWith(sOldPath & "\", StringComparison.OrdinalIgnoreCase) Then
                tChild.Tag = sNewPath & sTag.Substring(Len(sOldPath))
            End If
            ' Recurses into every child whether or not it matched, so the whole subtree is
            ' visited.
            RetagChildNodes(tChild, sOldPath, sNewPath)
        Next
    End Sub
#End Region
#Region "mnuCopy2_Click"
    ''' <summary>
    ''' Puts the selected tvFolders path on the clipboard as a one-item FileDrop list and as plain
    ''' text, so pastes here and in other applications can read it.
    ''' </summary>
    Private Sub mnuCopy2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCopy2.Click
        Try
            Dim tvNode As TreeNode = tvFolders.SelectedNode
            If tvNode Is Nothing Then
                MsgBox("Please select a file to copy.", MsgBoxStyle.Information, "Nothing Selected")
                Exit Sub
            End If
            Dim data As New DataObject()
            ' Add a list of strings as a FileDrop entry
            Dim vNodes(0) As String
            vNodes(0) = CStr(tvNode.Tag)
            data.SetData(DataFormats.FileDrop, False, vNodes)
            data.SetData(DataFormats.Text, False, tvNode.Tag)

            Clipboard.SetDataObject(data)

        Catch ex As Exception
            MsgBox(ex.StackTrace + " - " + ex.Message)
        End Try
    End Sub
#End Region
#Region "mnuRenameFileSystem_Click"
    ''' <summary>
    ''' Same rename flow as mnuRename2_Click but on tvTemplates, keeping the saved TemplatePath
    ''' setting in step instead of the folder settings.
    ''' </summary>
    Private Sub mnuRenameFileSystem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRenameFileSystem.Click
        Dim tvNode As TreeNode = tvTemplates.SelectedNode
        If tvNode Is Nothing Then
            MsgBox("Please select something to rename.", MsgBoxStyle.Information, "Nothing Selected")
            Exit Sub
        End If
        Dim sNewName As String, sOldName As String
        If tvNode.ImageIndex = 0 Then
            'folder here
            sNewName = InkInputBox("Enter the new Folder name", "Rename Folder", "(!IS_FILE_FILENAME)", "")
            If Len(sNewName) > 0 Then
                sOldName = tvNode.Text
                'do the folder rename here
                'first change the tag path name
                Dim vSplit() As String = Split(tvNode.Tag, "\", , CompareMethod.Text)
                vSplit(UBound(vSplit)) = sNewName
                Dim sNewPath As String = Join(vSplit, "\")
                'then save the directory rename
                IO.Directory.Move(tvNode.Tag, sNewPath)
                Dim sFolderPath = GetSetting("JalnoLor", "Options", "TemplatePath", "")
                ' The saved root is repointed only when it is exactly the renamed folder, compared
                ' case-insensitively.
                If sFolderPath = tvNode.Tag Then
                    SaveSetting("JalnoLor", "Options", "TemplatePath", sNewPath)
                End If
                'change the actual node Name
                tvNode.Text = sNewName
                ' Called before Tag changes for the same reason as in mnuRename2_Click: the old
                ' path is read from Tag.
                RetagChildNodes(tvNode, CStr(tvNode.Tag), sNewPath)
                tvNode.Tag = sNewPath
            End If

        Else
            'file here
            sNewName = InkInputBox("Enter the new File name", "Rename File", "(!IS_FILE_FILENAME)", "")
            If Len(sNewName) > 0 Then
                sOldName = tvNode.Text
                Dim vFile As New IO.FileInfo(tvNode.Tag)
                If InStr(sNewName, vFile.Extension, CompareMethod.Text) > 0 Then
                    'do not add the extension again
                Else
                    sNewName += vFile.Extension
                End If
                'do the file rename here
                'first change the tag path name
                Dim vSplit() As String = Split(tvNode.Tag, "\", , CompareMethod.Text)
                vSplit(UBound(vSplit)) = sNewName
                Dim sNewPath As String = Join(vSplit, "\")
                'then save the directory rename
                IO.Directory.Move(tvNode.Tag, sNewPath)
                'change the actual name
                tvNode.Text = sNewName
                tvNode.Tag = sNewPath
            End If
        End If

    End Sub
#End Region
#Region "mnuCopyFileSystem_Click    mnuPasteFileSystem_Click        "
    ''' <summary>
    ''' Same clipboard format as mnuCopy2_Click, taken from the tvTemplates selection.
    ''' </summary>
    Private Sub mnuCopyFileSystem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCopyFileSystem.Click
        Try
            Dim tvNode As TreeNode = tvTemplates.SelectedNode
            If tvNode Is Nothing Then
                MsgBox("Please select a file to copy.", MsgBoxStyle.Information, "Nothing Selected")
                Exit Sub
            End If
            Dim data As New DataObject()
            ' Add a list of strings as a FileDrop entry
            Dim vNodes(0) As String
            vNodes(0) = CStr(tvNode.Tag)
            data.SetData(DataFormats.FileDrop, False, vNodes)
            data.SetData(DataFormats.Text, False, tvNode.Tag)

            Clipboard.SetDataObject(data)

        Catch ex As Exception
            MsgBox(ex.StackTrace + " - " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies clipboard files into the selected tvTemplates folder, or into the parent folder when
    ''' a file is selected, and adds a node for each copied file.
    ''' </summary>
    Private Sub mnuPasteFileSystem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPasteFileSystem.Click
        Try
            Dim sNodes() As String
            Dim tvNode As TreeNode = tvTemplates.SelectedNode
            If tvNode Is Nothing Then
                MsgBox("Please select a directory to paste to.", MsgBoxStyle.Information, "Folder Not Selected")
                Exit Sub
            End If

            Dim oData As IDataObject = Clipboard.GetDataObject
            ' FileDrop must be present, but plain text is preferred when it is non-empty, so a
            ' copy made here yields its single path from Text and a drop list with no text yields
            ' every path from FileDrop.
            If oData.GetDataPresent(DataFormats.FileDrop) Then
                Dim oList As String = CStr(oData.GetData(DataFormats.Text, True))
                If Len(oList) = 0 Then
                    Dim vSplat() As String = oData.GetData(DataFormats.FileDrop, True)
                    sNodes = vSplat
                Else
                    ReDim sNodes(0)
                    sNodes(0) = oList
                End If
            Else
                Return
            End If
            ' A file node is swapped for its parent, so a paste on a file lands next to it.
            If tvNode.ImageIndex = 0 Then
                'this is a directory not a file  so we add to this directory
            Else
                'we add to the parent directory
                tvNode = tvNode.Parent
            End If
            ' Each file is copied before its node is added, so a failed copy shows an error with
            ' no node for that file, while files handled earlier stay copied and listed.
            For i As Integer = 0 To UBound(sNodes)
                Dim sNode As String = sNodes(i)
                Dim vSplat() As String = Split(sNode, "\", , CompareMethod.Text)
                Dim sFilename As String = vSplat(UBound(vSplat))
                Dim vFile As New IO.FileInfo(sNode)
                ' The label is the last path segment with the extension text removed, e.g.
                ' "C:\x\Intake.actfrm" gives "Intake".
                sFilename = Replace(sFilename, vFile.Extension, "")
                Dim tNode As New TreeNode(sFilename)
                tNode.Tag = CStr(tvNode.Tag) & "\" & vFile.Name
                ' Picks the tree icon from the upper-cased extension; any extension not listed
                ' gets index 8, and folders keep index 0.
                Select Case UCase(vFile.Extension)
                    Case ".ACTFRM"
                        tNode.ImageIndex = 1
                    Case ".ACTINK"
                        tNode.ImageIndex = 2
                    Case ".PDF"
                        tNode.ImageIndex = 3
                    Case ".DOC", ".RTF"
                        tNode.ImageIndex = 4
                    Case ".XLS"
                        tNode.ImageIndex = 5
                    Case ".BMP", ".JPG", ".JPEG", ".TIF", ".GIF", ".TIFF"
                        tNode.ImageIndex = 6
                    Case ".TXT"
                        tNode.ImageIndex = 7
                    Case Else
                        tNode.ImageIndex = 8
                End Select
                'now copy the file to the destination
                IO.File.Copy(sNode, tvNode.Tag & "\" & vFile.Name)
                'add the file to the tree view
                tvNode.Nodes.Add(tNode)
            Next

        Catch ex As Exception
            MsgBox(ex.StackTrace + " - " + ex.Message)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Passes an empty path, which never passes the length check in SetMyTemplates, so the template
    ''' folder dialog always opens.
    ''' </summary>
    Private Sub mnuSetRootFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSetRootFolder.Click
        SetMyTemplates("")
    End Sub
End Class
