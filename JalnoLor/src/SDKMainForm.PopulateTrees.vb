Option Compare Text

Imports System.Data.SqlClient
Imports System.IO
Imports System.Windows
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports JalnoLor.ClientAssembly

Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form


    Private Sub PopulateImageStructures()
        Dim dsTemp As New DataSet
        Dim dRow As DataRow
        Dim tempID As Integer
        Dim tempImage As Integer
        Dim i As Integer
        Dim iFind As Integer
        Dim sTemp As String

        ' The five lookup arrays are reset to a single element before the mode check, so in the
        ' modes that exit early each array still exists with only index 0. GetPages later indexes
        ' PageImage directly.
        ReDim FolderImage(0)
        ReDim BinderImage(0)
        ReDim PageImage(0)
        ReDim AttachmentImage(0)
        ReDim BlobImage(0)

        ' In these two modes no image lookups are loaded, so every array stays at one element
        ' holding zero.
        If AppMode = eAppMode.amSigPad Or AppMode = eAppMode.amPDFConversions Then Exit Sub

        'Folder Image
        dsTemp = DBLink.GetDataset("Select BinderTypeID, CaseImageIndex from BinderType order by BinderTypeID asc")
        ' Each row maps a binder type ID to an image index. The array is grown to fit the ID and
        ' indexed by the ID itself, so an ID with no row reads as zero. For IDs 1, 3 and 7,
        ' FolderImage ends with eight slots, and slots 0, 2, 4, 5 and 6 hold zero.
        For i = 0 To dsTemp.Tables(0).Rows.Count - 1

            dRow = dsTemp.Tables(0).Rows(i)
            ' The ID is read as text and anything from the first dot on is cut off. For "12.0",
            ' InStr returns 3 and Mid keeps "12". A dot in the first position is not cut, because
            ' iFind must be greater than 1.
            sTemp = dRow(0)
            iFind = InStr(sTemp, ".")
            If iFind > 1 Then
                sTemp = Mid(sTemp, 1, iFind - 1)
            End If
            tempID = sTemp 'Folders ID
            tempImage = dRow(1) 'Folder Image

            ' Rows come in ascending ID order, so the array grows only when a new highest ID
            ' appears. ReDim Preserve keeps the entries already written.
            If tempID > UBound(FolderImage) Then
                ReDim Preserve FolderImage(tempID)
            End If

            FolderImage(tempID) = tempImage

        Next

        'BinderImage
        dsTemp = DBLink.GetDataset("Select BinderTypeID, ImageIndex from BinderType order by BinderTypeID asc")
        ' This uses the same BinderType IDs as the folder pass but reads ImageIndex instead of
        ' CaseImageIndex, so the two arrays share indexes and differ only in the image stored.
        For i = 0 To dsTemp.Tables(0).Rows.Count - 1

            dRow = dsTemp.Tables(0).Rows(i)
            tempID = dRow(0) 'BinderTypeID
            tempImage = dRow(1) 'Binder Image

            If tempID > UBound(BinderImage) Then
                ReDim Preserve BinderImage(tempID)
            End If

            BinderImage(tempID) = tempImage

        Next

        'PageImage
        dsTemp = DBLink.GetDataset("Select PageTypeID, ImageIndex from PageType order by PageTypeID asc")
        ' PageImage is the table GetPages uses to turn a page's PageTypeID into its tree image. A
        ' page type missing from this query leaves a zero, or an out-of-range index if its ID is
        ' above the highest one loaded.
        For i = 0 To dsTemp.Tables(0).Rows.Count - 1

            dRow = dsTemp.Tables(0).Rows(i)
            tempID = dRow(0) 'PageTypeID
            tempImage = dRow(1) 'Page Image

            If tempID > UBound(PageImage) Then
                ReDim Preserve PageImage(tempID)
            End If

            PageImage(tempID) = tempImage

        Next

        'AttachmentImage
        dsTemp = DBLink.GetDataset("Select AttachmentTypeID, ImageIndex from AttachmentType order by AttachmentTypeID asc")
        ' AttachmentImage is filled the same way. BlobImage is only reset above.
        For i = 0 To dsTemp.Tables(0).Rows.Count - 1

            dRow = dsTemp.Tables(0).Rows(i)
            tempID = dRow(0) 'AttachmentTypeID
            tempImage = dRow(1) 'Attachment Image

            If tempID > UBound(AttachmentImage) Then
                ReDim Preserve AttachmentImage(tempID)
            End If

            AttachmentImage(tempID) = tempImage

        Next

    End Sub


    Public Sub PopulateTrees()

        ' The modes in this first Case build no trees at all. Every other mode rebuilds all four.
        Select Case AppMode
            Case eAppMode.amLite, eAppMode.amTestCenter, eAppMode.amSigPad, eAppMode.amPDFConversions
            Case Else
                ' Each population step has its own Try, so a failure in one tree is shown in a
                ' message box and the following trees are still built.
                Try
                    PopulatePageTree()
                Catch ex As Exception
                    MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Information, "Error Populating Page Tree")
                End Try

                Try
                    PopulateCaseTree()
                Catch ex As Exception
                    MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Information, "Error Populating Case Tree")
                End Try

                Try
                    PopulateFavoriteTree()
                Catch ex As Exception
                    MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Information, "Error Populating Favorite Tree")
                End Try

                Try
                    PopulateFavoriteTreeSearches()
                Catch ex As Exception
                    MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Information, "Error Populating Favorite Searches")
                End Try


        End Select
    End Sub

    Private Sub PopulatePageTree()
        Dim ds As DataSet
        Dim NodeInfo1 As NodeInfo
        Dim dRow As DataRow
        Dim i As Integer
        Dim sTemp As String
        Dim sTempSave As String
        Dim oThisNode As TreeNode
        Dim dbNode As TreeNode

        Try

            ds = New DataSet
            dbNode = New TreeNode
            NodeInfo1 = New NodeInfo

            ' The tree is cleared first, so calling this again replaces the nodes instead of
            ' adding duplicates.
            tvPages.Nodes.Clear()

            NodeInfo1.NodeType = NodeType.oReportLabel
            dbNode.Text = GetString("Template Library")
            dbNode.ImageIndex = 81
            dbNode.SelectedImageIndex = 81
            ' The root's Tag holds a NodeInfo like every other node in this tree, so handlers can
            ' read NodeType from any node's Tag.
            dbNode.Tag = NodeInfo1

            dbNode.ForeColor = Color.Blue
            tvPages.Nodes.Add(dbNode)

            'added so we can show template coverpages in the gprbinder add page functions
            sTemp = "Select Distinct BT.BinderName,BT.BinderTypeID,BT.ImageIndex,BT.CaseImageIndex, BT.sortorder " &
                    "from BinderType BT,  GroupBinderType GBT, GroupUsers GU " &
                    "where GU.UsersID = " & cGlobVal.UserID & " and GU.GroupsID = GBT.GroupsID  " &
                    "and GBT.BinderTypeID = BT.BinderTypeID and BT.ShowInReportTree = 1 and GBT.active = 1 and BT.active = 1 order by BT.sortorder asc"

            ' sTempSave holds a progress marker that the Catch handler appends to its message,
            ' showing which step was reached before the exception.
            sTempSave = "5257 " & sTemp
            ds = DBLink.GetDataset(sTemp)
            sTempSave = "5259 " & sTemp

            For i = 0 To ds.Tables(0).Rows.Count - 1
                sTempSave = "5263"
                oThisNode = New TreeNode
                NodeInfo1 = New NodeInfo
                NodeInfo1.NodeType = NodeType.oBlankBinder
                dRow = ds.Tables(0).Rows(i)
                ' Column order follows the SELECT: 0 is the name, 1 the binder type ID, 2 the tree
                ' image and 3 the case image. The case image is kept in NodeInfo for later use.
                oThisNode.Text = dRow(0)
                NodeInfo1.PK = dRow(1)
                NodeInfo1.CaseImageIndex = dRow(3)

                oThisNode.Tag = NodeInfo1

                oThisNode.ImageIndex = dRow(2)
                oThisNode.SelectedImageIndex = dRow(2)
                oThisNode.ForeColor = Color.Blue
                ' The blank binder nodes hang under the Template Library root created above, which
                ' dbNode still refers to at this point.
                dbNode.Nodes.Add(oThisNode)
                oThisNode = Nothing
                NodeInfo1 = Nothing
            Next
            sTempSave = "5280"

            '**********************
            'Users
            '**********************
            sTempSave = "5305 "

            ' The Users root is a second top-level node. Its children are active groups flagged
            ' for the report tree, in sort order, each tagged with its GroupsID.
            oThisNode = New TreeNode
            NodeInfo1.NodeType = NodeType.oLabel
            sTempSave = "5308"
            oThisNode.Text = GetString("Users")
            sTempSave = "5310"
            oThisNode.ImageIndex = 88
            oThisNode.SelectedImageIndex = 88
            sTempSave = "5313 "
            oThisNode.Tag = NodeInfo1
            oThisNode.ForeColor = Color.Blue
            tvPages.Nodes.Add(oThisNode)

            sTempSave = "5317 "
            ds = DBLink.GetDataset("Select GroupName, GroupsID from Groups where ShowInReportTree = 1 and Active = 1 order by sortorder asc")
            sTempSave = "5319"
            For i = 0 To ds.Tables(0).Rows.Count - 1
                sTempSave = "5323"
                dbNode = New TreeNode
                NodeInfo1 = New NodeInfo
                NodeInfo1.NodeType = NodeType.oGroup
                dRow = ds.Tables(0).Rows(i)
                dbNode.Text = dRow(0)
                NodeInfo1.PK = dRow(1)
                dbNode.Tag = NodeInfo1
                dbNode.ImageIndex = 88
                dbNode.SelectedImageIndex = 88
                dbNode.ForeColor = Color.Blue
                ' Group nodes are added under the Users root held in oThisNode, not to tvPages
                ' directly.
                oThisNode.Nodes.Add(dbNode)
                dbNode = Nothing
                NodeInfo1 = Nothing
            Next

        Catch ex As Exception
            MsgBox(ex.StackTrace & " - " & ex.Message & " Line # " & sTempSave, MsgBoxStyle.Information, "Error Populating Page Tree")
        End Try
    End Sub

    ''' <summary>
    ''' This fills FNode from the directory at sPath and recurses into each visible subfolder, so
    ''' the whole tree below sPath is built before this call returns.
    ''' </summary>
    Sub CreateFolder(ByVal sPath As String, ByVal FNode As TreeNode)
        Dim NodeArray() As String
        Dim PathArray() As String
        Dim FileArray() As String
        Dim DirArray() As String
        Dim i As Integer
        Dim j As Integer
        Dim Dir As DirectoryInfo
        Dim nextNode As TreeNode
        Dim sNodeText As String
        Dim mFileNode As TreeNode
        Dim ThisFile As FileInfo
        Dim s As String
        Dim x As Integer
        Dim y As Integer
        Dim retVal As String

        ' The node text is the last path segment. For a root such as "C:\" the split ends with an
        ' empty string, so the first segment, "C:", is used instead.
        DirArray = Split(sPath, "\")
        sNodeText = DirArray(UBound(DirArray))

        If Len(sNodeText) = 0 Then
            sNodeText = DirArray(0)
        End If

        FNode.Text = sNodeText
        FNode.Tag = sPath
        FNode.ImageIndex = 0 ' eFOLDER
        FNode.SelectedImageIndex = 9

        ' Subfolders are sorted, reversed and each inserted at index 0. The two reversals cancel,
        ' so children end up in ascending order. For "b", "a", "c" the loop sees "c", "b", "a" and
        ' the node ends as "a", "b", "c".
        NodeArray = Directory.GetDirectories(sPath)
        Array.Sort(NodeArray)
        Array.Reverse(NodeArray)
        y = UBound(NodeArray)
        For i = 0 To y

            Dir = New DirectoryInfo(NodeArray(i))
            ' Folders marked hidden or system are skipped, together with everything below them.
            If (Dir.Attributes And (FileAttributes.Hidden Or FileAttributes.System)) = 0 Then

                PathArray = Split(NodeArray(i), "\")
                sNodeText = PathArray(UBound(PathArray))
                nextNode = New TreeNode(sNodeText)

                ' The recursion fills nextNode's own subfolders before this level adds files, and
                ' it also sets nextNode's text and Tag from the path.
                CreateFolder(NodeArray(i), nextNode)
                nextNode.Tag = NodeArray(i)

                ' When Show All Files is unchecked and the Options menu is visible, only .ActInk
                ' files are listed. In every other case all files are listed. Files are listed
                ' only under subfolder nodes.
                If mnuShowAllFiles.Checked = True Then
                    FileArray = Directory.GetFiles(NodeArray(i))
                Else
                    If mnuOptions.Visible = True Then
                        FileArray = Directory.GetFiles(NodeArray(i), "*.ActInk")
                    Else
                        FileArray = Directory.GetFiles(NodeArray(i))
                    End If
                End If

                ' Files use the same sort, reverse and insert-at-0 pattern, so they appear in
                ' ascending name order. Because they are inserted at index 0 after the subfolders
                ' were added, they sit above the subfolder nodes.
                Array.Sort(FileArray)
                Array.Reverse(FileArray)
                x = UBound(FileArray)
                For j = 0 To x

                    PathArray = Split(FileArray(j), "\")
                    ThisFile = New FileInfo(FileArray(j))
                    sNodeText = ThisFile.Name
                    mFileNode = New TreeNode(sNodeText)
                    mFileNode.Tag = FileArray(j)

                    ' The extension is uppercased so the comparisons below match regardless of
                    ' case.
                    s = UCase(ThisFile.Extension)

                    If s = ".ACTFRM" Then
                        mFileNode.ImageIndex = 1
                    ElseIf s = ".ACTINK" Then
                        mFileNode.ImageIndex = 2
                        mFileNode.Text = Replace(sNodeText, ".ActInk", "")
                    ElseIf s = ".PDF" Then
                        mFileNode.ImageIndex = 3
                    ElseIf s = ".DOC" OrElse s = ".RTF" Then
                        mFileNode.ImageIndex = 4
                    ElseIf s = ".XLS" Then
                        mFileNode.ImageIndex = 5
                    ElseIf s = ".BMP" OrElse s = ".JPG" OrElse s = ".JPEG" OrElse s = ".TIF" OrElse s = ".GIF" OrElse s = ".TIFF" Then
                        mFileNode.ImageIndex = 6
                    ElseIf s = ".TXT" Then
                        mFileNode.ImageIndex = 7
                    ElseIf s = ".ACTTEMP" Then
                        ' .ActTemp files are skipped before the insert, so they never appear in
                        ' the tree.
                        Continue For
                    Else
                        mFileNode.ImageIndex = 8
                    End If
                    ' The selected image is set to match the file-type image, so a file node keeps
                    ' its icon when selected.
                    mFileNode.SelectedImageIndex = mFileNode.ImageIndex
                    nextNode.Nodes.Insert(0, mFileNode)

                Next
                FNode.Nodes.Insert(0, nextNode)

            Else
                retVal = NodeArray(i)
            End If
        Next

    End Sub

    ''' <summary>
    ''' This adds a top-level results node to the case tree whose NodeInfo carries the search SQL.
    ''' It runs no query itself.
    ''' </summary>
    Sub PopulateSearchTree(ByVal sText As String, ByVal sSQL As String)
        Dim dNode As New TreeNode
        Dim NodeInfo1 As New NodeInfo
        NodeInfo1.NodeType = NodeType.oSearchResultslabel
        NodeInfo1.PK = "0"
        NodeInfo1.sExtra = ""
        NodeInfo1.sSQL = sSQL

        dNode.Text = sText
        dNode.ImageIndex = 12
        dNode.SelectedImageIndex = 12
        dNode.ForeColor = Color.Blue
        dNode.Tag = NodeInfo1
        tvCases.Nodes.Add(dNode)
    End Sub

    Private Sub PopulateCaseTree()
        Dim sSQL As String
        Dim ds As DataSet
        Dim dRow As DataRow
        Dim i As Integer
        Dim iImage As Integer
        Dim NodeInfo1 As NodeInfo
        Dim dNode As TreeNode
        Dim sQueueName As String
        Dim bAutoOpen As Boolean
        Dim iCount As Integer
        Dim sTemp As String


        tvCases.Nodes.Clear()

        ' The first half of the UNION returns queues open to all groups. The second returns queues
        ' linked to any group the current user belongs to. UNION drops rows that appear in both
        ' halves, and the result is ordered by PriorityNumber.
        sSQL = "SELECT QB.QueueBuilderID, QB.QueueName, QB.ImageNumber, QB.SelectionSQL,  QB.AutoOpen,  QB.PriorityNumber, QB.RemoveSQL FROM QueueBuilder QB" &
               " Where QB.AllGroups = 1 Union " &
               " SELECT QB.QueueBuilderID, QB.QueueName, QB.ImageNumber, QB.SelectionSQL,  QB.AutoOpen, QB.PriorityNumber, QB.RemoveSQL FROM QueueBuilder QB, GroupQueue GQ, GroupUsers GU" &
               " Where  QB.QueueBuilderID = GQ.QueueID and GQ.GroupID = GU.GroupsID and GU.UsersID = " & cGlobVal.UserID &
               " Order by QB.PriorityNumber"

        ds = DBLink.GetDataset(sSQL)
        For i = 0 To ds.Tables(0).Rows.Count - 1
            dRow = ds.Tables(0).Rows(i)
            dNode = New TreeNode
            NodeInfo1 = New NodeInfo
            NodeInfo1.NodeType = NodeType.oLabel
            NodeInfo1.PK = dRow(0)
            ' Appending "" turns a DBNull RemoveSQL into an empty string, so sExtra is never
            ' DBNull.
            NodeInfo1.sExtra = dRow(6) & ""
            sQueueName = dRow(1)
            iImage = dRow(2)
            ' The queue's SelectionSQL is kept in the node's NodeInfo, as PopulateSearchTree does
            ' for search nodes.
            NodeInfo1.sSQL = dRow(3)
            bAutoOpen = dRow(4)
            dNode.Text = sQueueName
            dNode.ImageIndex = iImage
            dNode.SelectedImageIndex = iImage
            dNode.ForeColor = Color.Blue

            dNode.Tag = NodeInfo1


            tvCases.Nodes.Add(dNode)
            If bAutoOpen = True Then

            End If

            dNode = Nothing
            NodeInfo1 = Nothing
        Next

        ds = Nothing
        sTemp = vbNullString
        dRow = Nothing
        i = 0
        iImage = 0
        iCount = 0
        sQueueName = vbNullString
        sSQL = vbNullString
        bAutoOpen = Nothing

    End Sub

    ''' <summary>
    ''' The parent node's Tag must be a NodeInfo whose PK is a binder ID. Its FolderID is copied to
    ''' each page node, so pages keep a link to their folder.
    ''' </summary>
    Public Sub GetPages(ByVal xNode As TreeNode)
        Dim ds As DataTable
        Dim dRow As DataRow
        Dim sSQL As String
        Dim i As Integer
        Dim lngTemp As Integer
        Dim NodeInfo1 As NodeInfo
        Dim dNode As TreeNode
        Dim NodeInfo2 As NodeInfo

        NodeInfo2 = New NodeInfo


        ' This assignment replaces the NodeInfo created just above, so only the Tag's object is
        ' used.
        NodeInfo2 = xNode.Tag

        sSQL = "Select PageID, PageName, PageTypeID from Page " &
                " Where BinderID  = " & NodeInfo2.PK.ToString

        ds = DBLink.GetDataTable(sSQL)
        For i = 0 To ds.Rows.Count - 1
            dRow = ds.Rows(i)
            dNode = New TreeNode
            NodeInfo1 = New NodeInfo
            NodeInfo1.NodeType = NodeType.oPage
            NodeInfo1.PK = dRow(0) 'page ID
            NodeInfo1.IDType = dRow(2) 'page type id
            NodeInfo1.FolderID = NodeInfo2.FolderID
            dNode.Tag = NodeInfo1
            dNode.Text = dRow(1) 'Page Name
            lngTemp = dRow(2) 'Default Page Image
            ' The PageTypeID becomes an image through PageImage, which PopulateImageStructures
            ' must have loaded. For PageTypeID 4 the image is PageImage(4). An ID above the
            ' array's bound raises an exception.
            lngTemp = PageImage(lngTemp)
            dNode.ImageIndex = lngTemp
            dNode.SelectedImageIndex = lngTemp
            dNode.ForeColor = Color.Blue
            xNode.Nodes.Add(dNode)
        Next

        ' The parent is expanded after filling, so the new page nodes are visible at once.
        xNode.Expand()
    End Sub

    ''' <summary>
    ''' This only acts on blank binder nodes from the page tree. Any other node type returns without
    ''' changes. It lists the page types set up for that binder type.
    ''' </summary>
    Public Sub GetBlankPages(ByVal xNode As TreeNode)
        Dim ds As DataTable
        Dim dRow As DataRow
        Dim sSQL As String
        Dim i As Integer
        Dim lngTemp As Integer
        Dim NodeInfo1 As NodeInfo
        Dim dNode As TreeNode
        Dim lID As Single
        Dim iNodeType As Single


        NodeInfo1 = New NodeInfo


        NodeInfo1 = xNode.Tag
        ' PK is converted to Single before being written into the SQL text. A whole number such as
        ' 12 prints as "12".
        lID = CSng(NodeInfo1.PK)
        iNodeType = NodeInfo1.NodeType

        If iNodeType <> NodeType.oBlankBinder Then

            Exit Sub
        End If

        ' Only active links are read, ordered by the page type's SortOrder. AutoAddPageToBinder is
        ' copied into NodeInfo.AutoAddPage for each page.
        sSQL = "Select PT.PageTypeID, PT.PageName, PT.ImageIndex, BBP.AutoAddPageToBinder from PageType PT, BinderBlankPage BBP " &
                " Where BBP.PageID = PT.PageTypeID and BBP.BinderID  = " & lID.ToString & " and BBP.Active = 1 Order by PT.SortOrder ASC"


        ds = DBLink.GetDataTable(sSQL)
        For i = 0 To ds.Rows.Count - 1
            dRow = ds.Rows(i)
            dNode = New TreeNode
            NodeInfo1 = New NodeInfo
            NodeInfo1.NodeType = NodeType.oBlankPage
            ' For blank pages, PK and IDType both hold the PageTypeID, since there is no page
            ' record yet.
            NodeInfo1.PK = dRow(0)
            NodeInfo1.IDType = dRow(0) 'page type id

            NodeInfo1.AutoAddPage = dRow(3)

            dNode.Tag = NodeInfo1
            dNode.Text = dRow(1)
            ' The image comes straight from PageType.ImageIndex in the query, not from the
            ' PageImage array.
            lngTemp = dRow(2) 'Default Page Image

            dNode.ImageIndex = lngTemp
            dNode.SelectedImageIndex = lngTemp
            dNode.ForeColor = Color.Blue
            xNode.Nodes.Add(dNode)
        Next
    End Sub

    Public Sub GetCaseInvolvements(ByVal PNode As TreeNode, ByVal NewID As String)
        Dim sSQL As String

        ' FolderID is a field outside this method. Setting it here changes the folder that every
        ' query below, and any other code reading FolderID, refers to.
        FolderID = NewID

        'these are all case involvement types that are active in the MBI table.
        sSQL = "Select Distinct M.MBIID, M.FullName, M.Business_Phone from MBI M, FolderMBI FM where FM.FolderID  = " & FolderID.ToString &
            " and FM.MBIID = M.MBIID and FM.Active = 1 and M.Active = 1 "

        ' The six queries each add their rows under the same PNode with their own node type, in
        ' this order: businesses, names, locations, MPI, MVI, then personnel.
        FillNodeWithSQL(sSQL, PNode, NodeType.oMBI)


        'these are all case involvement types that are active in the MNI table.
        sSQL = "Select Distinct M.MNIID, M.FullName, M.SSN from MNI M, FolderMNI FM where FM.FolderID  = " & FolderID.ToString &
        " and FM.MNIID = M.MNIID and FM.Active = 1 and M.Active = 1 "

        FillNodeWithSQL(sSQL, PNode, NodeType.oMNI)

        'these are all case involvement types that are active in the MLI table.
        sSQL = "Select Distinct M.MLIID, M.FullName, M.City from MLI M, FolderMLI FM where FM.FolderID  = " & FolderID.ToString &
               " and FM.MLIID = M.MLIID and FM.Active = 1 and M.Active = 1  "

        FillNodeWithSQL(sSQL, PNode, NodeType.oMLI)


        'these are all case involvement types that are active in the MPI table.
        sSQL = "Select Distinct M.MPIID, M.FullName,'' from MPI M, FolderMPI FM where FM.FolderID  = " & FolderID.ToString &
               " and FM.MPIID = M.MPIID and FM.Active = 1 and M.Active = 1  "

        FillNodeWithSQL(sSQL, PNode, NodeType.oMPI)

        'these are all case involvement types that are active in the MVI table.
        sSQL = "Select Distinct M.MVIID, M.FullName,'' from MVI M, FolderMVI FM where FM.FolderID  = " & FolderID.ToString &
               " and FM.MVIID = M.MVIID and FM.Active = 1 and M.Active = 1  "

        FillNodeWithSQL(sSQL, PNode, NodeType.oMVI)

        'these are all uses that have been assigned to the case
        sSQL = "Select Distinct U.UsersID, U.FullName + isnull(' ' + U.BadgeNumber,''), AssignedCount, WorkingCount from Users U, FolderAssignment FA " &
            " where FA.FolderID  = " & FolderID.ToString & " and FA.Active = 1 and FA.UsersID = U.UsersID and U.Active = 1 " &
            " order by FA.AssignmentType Asc"

        ' This query returns a fourth column, so rows handed to FillNodeWithSQL may have three or
        ' four columns depending on the node type.
        FillNodeWithSQL(sSQL, PNode, NodeType.oPersonnel)

        sSQL = Nothing
        NewID = Nothing
    End Sub

End Class
