' Manages the folder tree of the main form: a tree of folders and document files in which each
' node's Tag holds its full disk path and ImageIndex 0 marks a folder, while other indexes encode
' the file type from its extension. Menu handlers paste, delete, create and refresh entries,
' keeping the disk and the tree in step by touching the file system first and adding or removing
' the node after. Dragging starts in MouseMove, which records the node in DraggedNode; DragDrop
' then uses that to tell an internal move from files dropped from Explorer or mail attachments.
' NewFileSaved and FindFolder slot a freshly saved document under its folder node. Option Compare
' Text makes plain string comparisons here case-insensitive.
Option Compare Text
Imports System.IO
Imports ExpTreeLib
Imports nsoftware.IPWorksZip
Imports System.Text
Imports System.Reflection
Imports System.Security.Cryptography
Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region "Custom menu editing"

    ''' <summary>
    ''' Pastes files from the clipboard into the selected folder, or into the parent folder of a
    ''' selected file. Each file is copied on disk and a matching child node is added.
    ''' </summary>
    Private Sub mnuPaste2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPaste2.Click
        Try
            Dim nodesSelected() As String
            Dim oNode As TreeNode = tvFolders.SelectedNode
            If oNode Is Nothing Then
                MsgBox("Please select a directory to paste to.", MsgBoxStyle.Information, "Folder Not Selected")
                Exit Sub
            End If

            Dim iData As System.Windows.Forms.IDataObject = Clipboard.GetDataObject()
            If iData.GetDataPresent(DataFormats.FileDrop) Then
                ' A non-empty Text entry wins over the FileDrop list and is treated as a single
                ' path; a drag started in this tree puts the same path in both formats.
                Dim sFile As String = iData.GetData(DataFormats.Text, True)
                If Len(sFile) = 0 Then
                    nodesSelected = CType(iData.GetData(DataFormats.FileDrop, True), String())
                Else
                    ReDim nodesSelected(0)
                    nodesSelected(0) = sFile
                End If


            Else
                Exit Sub
            End If
            ' ImageIndex 0 marks a folder, so a selected file node is replaced by the folder that
            ' holds it.
            If oNode.ImageIndex = 0 Then
                'ok keep it
            Else
                oNode = oNode.Parent
            End If

            'ok process nodes selected
            Dim i As Integer
            ' UBound gives the last index, so a single pasted path gives nCount = 0 and one pass
            ' of the loop.
            Dim nCount As Integer = UBound(nodesSelected)
            For i = 0 To nCount
                'separates filename
                Dim sfilename As String = nodesSelected(i)
                Dim asplit() As String
                asplit = Split(sfilename, "\")
                Dim nMax As Integer = UBound(asplit)
                Dim myfilename As String = asplit(nMax)
                Dim myinfo As New FileInfo(sfilename)
                ' Worked example: "C:\Docs\Plan.pdf" gives "Plan.pdf" as the last split part, and
                ' removing ".pdf" leaves "Plan" as the node text, while the Tag becomes the folder
                ' path & "\Plan.pdf".
                myfilename = Replace(myfilename, myinfo.Extension, "", , , CompareMethod.Text)

                Dim aNode As New TreeNode
                aNode.Text = myfilename
                aNode.Tag = oNode.Tag & "\" & myinfo.Name
                ' UCase makes the extension match regardless of case; these indexes are the same
                ' ones used in the drop handler below, and index 2 (.ActInk) is what the export
                ' and save handlers look for.
                Select Case UCase(myinfo.Extension)
                    Case ".ACTFRM"
                        aNode.ImageIndex = 1

                    Case ".ACTINK"
                        aNode.ImageIndex = 2

                    Case ".PDF"
                        aNode.ImageIndex = 3

                    Case ".DOC", ".RTF"
                        aNode.ImageIndex = 4

                    Case ".XLS"
                        aNode.ImageIndex = 5

                    Case ".BMP", ".JPG", ".JPEG", ".TIF", ".GIF", ".TIFF"
                        aNode.ImageIndex = 6

                    Case ".TXT"
                        aNode.ImageIndex = 7

                    Case Else
                        aNode.ImageIndex = 8

                End Select

                ' File.Copy does not overwrite, so a name already present in the folder throws
                ' before the node is added. The handler below reports it and the remaining files
                ' in the list are not pasted.
                IO.File.Copy(sfilename, oNode.Tag & "\" & myinfo.Name)
                oNode.Nodes.Add(aNode)
            Next

        Catch ex As Exception
            MsgBox(ex.StackTrace & " - " & ex.Message)
        End Try

    End Sub
    Private Sub mnuSetRootFolder2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSetRootFolder2.Click
        SetMyFolders(True)
    End Sub
    ''' <summary>
    ''' Only file nodes get past the first check. After a Yes answer the file is deleted from disk
    ''' and then its node is removed from the parent.
    ''' </summary>
    Private Sub mnuDelete2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDelete2.Click
        Dim oNode As TreeNode = tvFolders.SelectedNode
        Dim subdirs() As String
        Dim subfiles() As String
        Dim sAns As MsgBoxResult
        If oNode Is Nothing Then
            MsgBox("Please select something to delete.", MsgBoxStyle.Information, "Nothing Selected")
            Exit Sub
        End If
        If oNode.ImageIndex = 0 Then
            MsgBox("You cannot delete a folder. You must use Windows Explorer to delete folders!", MsgBoxStyle.Critical, "Cannot Delete Folder")
        Else
            If oNode.ImageIndex = 0 Then
                'folder
                Dim myfolder As String = oNode.Tag
                subfiles = IO.Directory.GetFiles(myfolder)
                If subfiles Is Nothing Then
                Else
                    MsgBox("Cannot delete directory with files still in it.", MsgBoxStyle.Critical, _
                                    "Delete files first")
                    Exit Sub
                End If
                subdirs = IO.Directory.GetDirectories(myfolder)
                If subfiles Is Nothing Then
                Else
                    MsgBox("Cannot delete directory with subdirectories still in it.", MsgBoxStyle.Critical, _
                                    "Delete subdirectories first")
                    Exit Sub
                End If
                sAns = MsgBox("Are you sure you want to delete " & oNode.Text & "?", MsgBoxStyle.YesNo, "Delete Folder?")
                If sAns = MsgBoxResult.Yes Then
                    'delete
                    IO.Directory.Delete(myfolder)
                    oNode.Parent.Nodes.Remove(oNode)
                Else
                End If
            Else
                sAns = MsgBox("Are you sure you want to delete " & oNode.Text & "?", MsgBoxStyle.YesNo, "Delete Folder?")
                If sAns = MsgBoxResult.Yes Then
                    'delete
                    IO.File.Delete(oNode.Tag)
                    oNode.Parent.Nodes.Remove(oNode)
                Else
                End If
            End If
        End If


    End Sub
    ''' <summary>
    ''' Starting from the selection, or from the root when nothing is selected, this climbs parents
    ''' until it reaches a folder node (ImageIndex 0). The new directory is created under that
    ''' folder's path.
    ''' </summary>
    Private Sub mnuNewFolder2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNewFolder2.Click
        Dim sfoldername As String
        Dim oNode As TreeNode = tvFolders.SelectedNode
        Dim sPath As String

        While 1 = 1
            If oNode Is Nothing Then
                oNode = tvFolders.Nodes(0)

            End If

            If oNode.ImageIndex = 0 Then
                Exit While
            End If
            oNode = oNode.Parent
        End While
        sPath = oNode.Tag

        ' An empty or cancelled entry has length 0 and leaves both the disk and the tree
        ' untouched.
        sfoldername = InkInputBox("Enter the New Folder Name", "New Folder", "", "")

        If Len(sfoldername) > 0 Then
            'create directory
            sPath = sPath & "\" & sfoldername
            Try
                IO.Directory.CreateDirectory(sPath)
                Dim newNode As New TreeNode
                newNode.Text = sfoldername
                newNode.Tag = sPath
                newNode.ImageIndex = 0
                newNode.SelectedImageIndex = 9
                ' Inserting at index 0 puts the new folder at the top of its parent's children;
                ' the node is added only after CreateDirectory succeeds.
                oNode.Nodes.Insert(0, newNode)

            Catch ex As Exception
                MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Exclamation, "Error creating Folder!")
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Both refresh menu items rebuild through the same FavoriteFormWindows call with identical
    ''' flags.
    ''' </summary>
    Private Sub mnuRefreshFolderTree_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRefreshFolderTree.Click
        FavoriteFormWindows(True, True, True, False)
    End Sub
    Private Sub mnuRefreshTemplateTree_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRefreshTemplateTree.Click
        FavoriteFormWindows(True, True, True, False)
    End Sub
    ''' <summary>
    ''' Starts a drag once the pointer, with the button held, has moved more than 40 pixels from
    ''' xMouse/yMouse on either axis. For example, a move of (45, 3) starts a drag, but (30, 30)
    ''' does not.
    ''' </summary>
    Private Sub tvFolders_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvFolders.MouseMove
        If bMouseDown Then
            'Check if the mouse pointer has moved more than 
            'the width of the DragSize rectangle centered on the MouseDown point. 
            Dim xDelta As Integer = e.X - xMouse
            Dim yDelta As Integer = e.Y - yMouse
            If (System.Math.Abs(xDelta) > 40) Or System.Math.Abs(yDelta) > 40 Then
                Dim nNode As New TreeNode
                nNode = tvFolders.SelectedNode
                If nNode Is Nothing Then
                    Exit Sub
                End If
                If nNode.ImageIndex = 0 Then
                    'dont allow drag of folders right now
                    Exit Sub
                End If
                Dim myfilename As String = nNode.Tag
                If Len(myfilename) > 0 Then
                    ' Setting DraggedNode is how the drop handler recognises a drag that began in
                    ' this tree rather than in another program.
                    DraggedNode = nNode
                    Dim myData As New DataObject()
                    Dim mynames(0) As String
                    mynames(0) = nNode.Tag
                    ' The path is offered both as a one-item FileDrop list, so Explorer can accept
                    ' it, and as Text, which the drop handler reads back.
                    myData.SetData(DataFormats.FileDrop, False, mynames)
                    myData.SetData(DataFormats.Text, False, nNode.Tag)
                    ' DoDragDrop does not return until the drag ends, so the flag reset below
                    ' happens after the drop.
                    tvFolders.DoDragDrop(myData, DragDropEffects.Copy)
                    tvFolders.AllowDrop = True
                End If

                ' Clearing the flag stops further mouse moves from starting a second drag until
                ' the mouse is pressed again.
                bMouseDown = False
            End If
            xDelta = 0
            yDelta = 0

        End If  'bMousedown
    End Sub
    ''' <summary>
    ''' Resolves the drop point to a target folder and then takes one of three paths. An Outlook or
    ''' Excel attachment is written to a special folder, external file paths are copied into the
    ''' target folder, and a node dragged from this tree is copied with a new node added.
    ''' </summary>
    Private Sub tvFolders_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvFolders.DragDrop
        Dim nNode As New TreeNode
        Dim thisTarget As New TreeNode
        Dim thisPoint As New Point
        Dim offsetPoint As New Point
        Dim pos As New Point
        Dim sfilename, thisname, todirectory As String
        Try
            bMouseDown = False
            thisPoint.X = 0
            thisPoint.Y = 0

            ' e.X and e.Y are screen coordinates. Subtracting the screen position of the control's
            ' client origin converts them, so an origin at (100, 200) and a drop at (150, 260)
            ' give (50, 60).
            offsetPoint = tvFolders.PointToScreen(thisPoint)
            pos.X = e.X - offsetPoint.X
            pos.Y = e.Y - offsetPoint.Y


            sfilename = e.Data.GetData("System.String", True)
            thisTarget = tvFolders.GetNodeAt(pos)
            If thisTarget Is Nothing Then
                ' A drop on empty space falls back to the root node.
                thisTarget = tvFolders.Nodes(0)

            End If

            tvFolders.SelectedNode = thisTarget
            'if not a folder, get parent folder
            If thisTarget.ImageIndex > 0 Then
                thisTarget = thisTarget.Parent
            End If

            If thisTarget.ImageIndex > 0 Then
                thisTarget = thisTarget.Parent
            End If
            todirectory = thisTarget.Tag
            ' DraggedNode is only set by this tree's MouseMove, so Nothing here means the data
            ' came from another application.
            If DraggedNode Is Nothing Then
                'How did we get here? Outlooke or Excel
                'file dropped from Outlook or Excel?
                If e.Data.GetDataPresent("FileGroupDescriptor") Then
                    Dim attachedStream As Stream = _
                      CType(e.Data.GetData("FileGroupDescriptor"), Stream)

                    Dim fileDescriptorBytes(512) As Byte
                    attachedStream.Read(fileDescriptorBytes, 0, 512)

                    Dim fileNameBuilder As StringBuilder = _
                      New StringBuilder("")
                    Dim fileIndex As Integer

                    ' Every non-zero byte from offset 76 through the end of the descriptor buffer
                    ' is appended as a character to form the attachment's file name.
                    For fileIndex = 76 To 512
                        If fileDescriptorBytes(fileIndex) <> 0 Then
                            fileNameBuilder.Append( _
                              Convert.ToChar(fileDescriptorBytes(fileIndex)))
                        End If
                    Next
                    attachedStream.Close()
                    ' The attachment is saved to the folder given by GetSpecialFolderPath, not to
                    ' the drop target, and no tree node is added for it.
                    Dim sPath As String = GetSpecialFolderPath("FOLDERPATH")

                    Dim P As String = sPath & "\" & fileNameBuilder.ToString()
                    ' On a clash the prefix is added again until the name is free. For example,
                    ' Memo.msg becomes CopyOfMemo.msg, then CopyOfCopyOfMemo.msg.
                    Dim sCopyName As String = fileNameBuilder.ToString()
                    While File.Exists(P)
                        sCopyName = "CopyOf" & sCopyName
                        P = sPath & "\" & sCopyName

                    End While

                    Dim fileDataStream As MemoryStream = _
                      CType(e.Data.GetData("FileContents", True), _
                        MemoryStream)
                    ' The file contents are read from the "FileContents" stream in one pass, and
                    ' exactly Length bytes are written to the new file.
                    Dim fileDataBytes(fileDataStream.Length) As Byte
                    fileDataStream.Position = 0
                    fileDataStream.Read(fileDataBytes, 0, _
                      CType(fileDataStream.Length, Integer))

                    Dim attachedFile As New FileStream(P, FileMode.Create)
                    attachedFile.Write(fileDataBytes, 0, CType(fileDataStream.Length, Integer))
                    attachedFile.Close()
                Else
                    'Array for dragged files links
                    Dim newData() As String
                    newData = e.Data.GetData(DataFormats.FileDrop, True)
                    Dim i As Integer
                    For i = 0 To UBound(newData)
                        Dim thisItem As String = newData(i)
                        ' File.Exists is False for directories, so dropped folders are skipped;
                        ' copied files get no tree node here and appear after a refresh.
                        If File.Exists(thisItem) = True Then
                            Dim thisFile As New FileInfo(thisItem)
                            thisname = thisFile.Name
                            IO.File.Copy(thisItem, todirectory & "\" & thisname)
                        End If

                    Next

                End If

            Else
                Select Case DraggedNode.TreeView.Name
                    Case "tvFolders"
                        ' sfilename is the path placed in the Text format at drag start. File.Copy
                        ' will not overwrite, so dropping into a folder that already holds that
                        ' name raises, and the error is reported below.
                        Dim mi As New FileInfo(sfilename)
                        Dim thisdirectory As String = mi.DirectoryName
                        thisname = mi.Name
                        todirectory = todirectory & "\" & thisname
                        IO.File.Copy(sfilename, todirectory)
                        thisname = Replace(thisname, mi.Extension, "", , , CompareMethod.Text)
                        Dim aNode As New TreeNode
                        aNode.Text = thisname
                        aNode.Tag = todirectory

                        Select Case UCase(mi.Extension)
                            Case ".ACTFRM"
                                aNode.ImageIndex = 1

                            Case ".ACTINK"
                                aNode.ImageIndex = 2

                            Case ".PDF"
                                aNode.ImageIndex = 3

                            Case ".DOC", ".RTF"
                                aNode.ImageIndex = 4

                            Case ".XLS"
                                aNode.ImageIndex = 5

                            Case ".BMP", ".JPG", ".JPEG", ".TIF", ".GIF", ".TIFF"
                                aNode.ImageIndex = 6

                            Case ".TXT"
                                aNode.ImageIndex = 7

                            Case Else
                                aNode.ImageIndex = 8

                        End Select
                        ' The copy's node is added under the resolved folder, and the original
                        ' node stays where it was.
                        thisTarget.Nodes.Add(aNode)


                    Case Else
                        'treeview2
                        'its one of our Ink Files, you know what to do now
                        '2007.10.29 - do nothing
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Exclamation, "Error Dropping File")
        End Try

        nNode = Nothing
        thisTarget = Nothing
        thisPoint = Nothing
        sfilename = Nothing

    End Sub
    ''' <summary>
    ''' Picks the cursor effect for data that enters the tree. The checks run in order and later
    ''' ones overwrite e.Effect, so a FileGroupDescriptor always ends up as Copy. Explorer FileDrop
    ''' data shows Move when the source allows it, although the drop handler only copies.
    ''' </summary>
    Private Sub tvFolders_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvFolders.DragEnter
        'Allow to drop into Treeview???
        'dragged from outlook, intenet Explorer, and Windows explorer
        If e.Data.GetDataPresent("Text") = True Then
            e.Effect = DragDropEffects.Copy
            tvFolders.AllowDrop = True
        End If
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            If (e.AllowedEffect And DragDropEffects.Move) = DragDropEffects.Move Then e.Effect = DragDropEffects.Move Else e.Effect = DragDropEffects.Copy
            tvFolders.AllowDrop = True
        End If

        'file dropped from Outlook or Excel?
        If e.Data.GetDataPresent("FileGroupDescriptor") Then
            e.Effect = DragDropEffects.Copy
            tvFolders.AllowDrop = True
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Only .ActInk documents (ImageIndex 2) can have their data copied into the form that is
    ''' currently open.
    ''' </summary>
    Private Sub mnuExportDatatoCurrentForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExportDatatoCurrentForm.Click
        Try
            Dim iNode As TreeNode = tvFolders.SelectedNode

            If iNode Is Nothing Then
                MsgBox("Please select a file to copy.", MsgBoxStyle.Information, "Nothing Selected")
                Exit Sub
            End If
            If iNode.ImageIndex = 2 Then
                Dim sfilename As String = iNode.Tag
                MYfrmxml.CopyActInkDataToCurrentOpenForm(sfilename, False)
            Else
                MsgBox("You can only Export data from a Document (.ActInk)", MsgBoxStyle.Information, "Cannot Export")
            End If
        Catch ex As Exception
            MsgBox(ex.StackTrace & " - " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Adds a just-saved document under its folder node without a full rebuild. For example,
    ''' "C:\Forms\Jobs\Memo.ActInk" gives the node text "Memo" (the last 7 characters removed) and
    ''' the folder "C:\Forms\Jobs".
    ''' </summary>
    Public Sub NewFileSaved(ByVal sFile As String)
        Dim nMax As Integer
        Dim asplit() As String = Split(sFile, "\")
        nMax = UBound(asplit)
        Dim fname As String = asplit(nMax)
        nMax = nMax - 1
        fname = Mid(fname, 1, Len(fname) - 7)
        ' Dropping the last path segment and rejoining what remains gives the containing folder's
        ' path.
        ReDim Preserve asplit(nMax)
        Dim sFolder As String = Join(asplit, "\")

        Dim iNode As TreeNode = FindFolder(tvFolders.Nodes(0), sFolder)
        ' When no node matches the folder, the whole tree is rebuilt through FavoriteFormWindows
        ' and expanded instead.
        If iNode Is Nothing Then
            FavoriteFormWindows(PanelFileSystem.Visible, True, False, False)
            tvFolders.ExpandAll()
        Else
            Dim i As Integer
            For i = 0 To iNode.GetNodeCount(False) - 1
                ' A file already listed under the folder is left alone, with paths compared
                ' case-insensitively, so saving twice does not create a duplicate.
                If UCase(iNode.Nodes(i).Tag) = UCase(sFile) Then
                    Exit Sub
                End If
            Next
            'ok place new one in
            Dim aNode As New TreeNode(fname)
            aNode.Tag = sFile
            aNode.ImageIndex = 2
            aNode.SelectedImageIndex = 2
            iNode.Nodes.Insert(0, aNode)
            iNode.Expand()
        End If


    End Sub

    ''' <summary>
    ''' Depth-first search from xNode for the folder whose Tag equals sPath, ignoring case. Only
    ''' folder nodes (ImageIndex 0) are descended into, and the first match found is returned.
    ''' newNode stays Nothing when nothing matches, so the result is Nothing then.
    ''' </summary>
    Public Function FindFolder(ByVal xNode As TreeNode, ByVal sPath As String) As TreeNode
        Dim cNode, newNode As TreeNode

        If (UCase(xNode.Tag) = UCase(sPath)) Then
            newNode = xNode
        Else
            For Each cNode In xNode.Nodes
                If cNode.ImageIndex = 0 Then
                    'folder
                    If UCase(cNode.Tag) = UCase(sPath) Then
                        newNode = cNode
                        Exit For

                    Else
                        Dim CC As TreeNode = FindFolder(cNode, sPath)
                        If CC Is Nothing Then
                        Else
                            newNode = CC
                            Exit For
                        End If

                    End If
                End If

            Next

        End If
        Return newNode
    End Function

    ''' <summary>
    ''' Toggles the shape library panel. The current ink selection is cleared first, and showing the
    ''' panel sets its width to 100 and starts InkShapeTimer; hiding only hides the panels and
    ''' splitter.
    ''' </summary>
    Private Sub mnuHideLibrary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHideLibrary.Click
        If Not MYfrmxml Is Nothing Then MYfrmxml.ClearInkSelection()
        If mnuHideLibrary.Checked = False Then
            mnuHideLibrary.Checked = True
            pnlInkShapes.Width = 100
            Panel5.Visible = True
            pnlInkShapes.Visible = True
            tvInspection.Visible = False
            VScrollShapes.Visible = True
            SplitterShapes.Visible = True
            ' BringToFront keeps the splitter above the panels it separates once they are made
            ' visible.
            SplitterShapes.BringToFront()
            InkShapeTimer.Enabled = True
        Else
            mnuHideLibrary.Checked = False
            Panel5.Visible = False
            SplitterShapes.Visible = False
            tvInspection.Visible = False
        End If
    End Sub

    Private Sub mnuAddShapeToLibrary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddShapeToLibrary.Click
        Dim sText As String = "s"
        MYfrmxml.SaveShape(sText)
    End Sub

    ''' <summary>
    ''' The menu caption goes to ABC.MenuPreClick, and when CustomMenuPreClick comes back True the
    ''' default toggle and the post-click notification are both skipped.
    ''' </summary>
    Private Sub mnuInkDialogs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInkDialogs.Click
        Dim CustomMenuPreClick As Boolean
        ABC.MenuPreClick(sender.Text, CustomMenuPreClick)  'extender to override
        If CustomMenuPreClick Then Exit Sub  'use this to exit sub if true
        mnuInkDialogs.Checked = Not mnuInkDialogs.Checked
        ABC.MenuPostClickEvent(sender.Text)
    End Sub

    ''' <summary>
    ''' Follows the same pre-click and post-click pattern as the ink dialogs item, and passes the
    ''' new checked state on to the open form's scroll options when a form exists.
    ''' </summary>
    Private Sub mnuCenterScroll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCenterScroll.Click
        Dim CustomMenuPreClick As Boolean
        ABC.MenuPreClick(sender.Text, CustomMenuPreClick)  'extender to override
        If CustomMenuPreClick Then Exit Sub  'use this to exit sub if true
        mnuCenterScroll.Checked = Not mnuCenterScroll.Checked
        If Not MYfrmxml Is Nothing Then MYfrmxml.SetScrollOptions(mnuCenterScroll.Checked)
        ABC.MenuPostClickEvent(sender.Text)
    End Sub
End Class
