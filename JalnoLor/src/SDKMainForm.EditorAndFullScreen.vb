' Keeps the ticket, inspection and page trees in step with the database and handles the main
' form's editor menus. Deletes are soft: each row's Active is set to 0 through DBLink.UpdateData,
' and the tree node is removed only when exactly one row is affected. New tickets and copied
' tickets each get a numeric key from DBLink.NextPK before every insert, and that key is reused in
' the linking rows and in the NodeInfo stored on the new node. Page creation depends on a template
' group in tvPages having children, and the open form MYfrmxml is read and changed by most
' handlers. Option Compare Text makes string comparisons, such as the FolderID match in
' CopyTicket, ignore case.
Option Compare Text

Imports System.Convert
Imports Microsoft.Ink
Imports System.Drawing.Drawing2D
Imports Intel.Healthcare
Imports System.Xml.XPath
Imports System.IO

Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Chooses the record type from ImageIndex: 0 Floor, 1 Region, 2 Point, and anything else a
    ''' CheckPoint. A failed update shows a message box and leaves both the row and the node in
    ''' place.
    ''' </summary>
    Public Sub DeleteNode(ByVal tNode As TreeNode)

        Dim tPR As ModStructures.tPictureRegion
        Dim sSQL As String
        Dim i As Integer
        Dim tN As TreeNode
        Dim tN2 As TreeNode
        Dim tRegN As TreeNode
        Dim iRetVal As Integer
        Dim tParent As TreeNode
        Dim sRegionID As String

        Select Case tNode.ImageIndex
            Case 0 'Floor
                ' Children are deleted depth first. Each successful recursive call removes its
                ' child from the tree, so FirstNode moves on to the next child.
                Do While tNode.GetNodeCount(False) > 0
                    tN = tNode.FirstNode
                    DeleteNode(tN)
                    ' If the child is still attached, its delete failed. Leaving here stops the
                    ' loop from retrying the same FirstNode forever and keeps this floor active.
                    If tN.Parent Is tNode Then Exit Sub
                Loop

                sSQL = "Update Floor set Active = 0 where FloorID = " & tNode.Tag
                i = DBLink.UpdateData(sSQL, False)
                ' Only a count of exactly 1 counts as success; 0 rows (no match) or more than one
                ' row leaves the node alone.
                If i = 1 Then
                    tvInspection.Nodes.Remove(tNode)
                Else
                    MsgBox("Error deleting " & tNode.Text, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Record not deleted")
                End If

            Case 1 'Region
                Do While tNode.GetNodeCount(False) > 0
                    tN = tNode.FirstNode
                    DeleteNode(tN)
                    If tN.Parent Is tNode Then Exit Sub
                Loop
                ' A region's Tag is a tPictureRegion structure, not a plain ID, so the key comes
                ' from its oRegionID field.
                tPR = tNode.Tag
                tParent = tNode.Parent

                sSQL = "Update Region set Active = 0 where RegionID = " & tPR.oRegionID
                iRetVal = DBLink.UpdateData(sSQL, False)
                If iRetVal = 1 Then
                    tParent.Nodes.Remove(tNode)
                Else
                    MsgBox("Error deleting " & tNode.Text, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Record not deleted")
                End If

            Case 2 'Point
                ' A point's children are checkpoints, deleted inline instead of by recursion. The
                ' first failure leaves the whole method, so checkpoints already deleted stay
                ' inactive while the point stays active.
                Do While tNode.GetNodeCount(False) > 0
                    tN2 = tNode.FirstNode
                    sSQL = "Update CheckPoints set Active = 0 where CheckPointsID = " & tN2.Tag
                    iRetVal = DBLink.UpdateData(sSQL, False)
                    If iRetVal = 1 Then
                        tNode.Nodes.Remove(tN2)
                    Else
                        ' The message names the point being deleted, not the checkpoint that
                        ' failed.
                        MsgBox("Error deleting " & tNode.Text, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Record not deleted")
                        Exit Sub
                    End If

                Loop

                tParent = tNode.Parent
                sSQL = "Update Point set Active = 0 where PointID = " & tNode.Tag
                iRetVal = DBLink.UpdateData(sSQL, False)
                If iRetVal = 1 Then
                    tParent.Nodes.Remove(tNode)
                Else
                    MsgBox("Error deleting " & tNode.Text, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Record not deleted")
                End If

            Case Else
                ' The node must have a parent, because tNode.Parent.Nodes is used to remove it.
                sSQL = "Update CheckPoints set Active = 0 where CheckPointsID = " & tNode.Tag
                iRetVal = DBLink.UpdateData(sSQL, False)
                If iRetVal = 1 Then
                    tNode.Parent.Nodes.Remove(tNode)
                Else
                    MsgBox("Error deleting " & tNode.Text, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Record not deleted")
                End If

        End Select


    End Sub

    Private Sub mnuCheckStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCheckStatus.Click
        RAHExpandTree()
    End Sub

    Public Sub RAHExpandTree()

    End Sub

    Private Sub mnuSaveKDTInspection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveKDTInspection.Click

    End Sub

    Private Sub mnuConfigureUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConfigureUsers.Click
    End Sub

    ''' <summary>
    ''' Uses the same menu pattern as the other guarded handlers. If ABC.MenuPreClick leaves
    ''' bolCancel True, both the action and the post-click call are skipped. sender.Text is
    ''' late-bound, which passes the menu caption.
    ''' </summary>
    Private Sub mnuMovePictures_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMovePictures.Click
        Dim bolCancel As Boolean

        ABC.MenuPreClick(sender.Text, bolCancel)
        If bolCancel = True Then
            Exit Sub
        End If

        ' The dialog is modal, so the post-click notification runs only after it closes.
        Dim FRM As New frmCopyPics
        FRM.ShowDialog()

        ABC.MenuPostClickEvent(sender.Text)
    End Sub


    Private Sub mnuHideDataInput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHideDataInput.Click
        Try
            ' The check mark flips before the form is touched, so it still changes when setting
            ' HideDataFields throws, for example when no form is open.
            mnuHideDataInput.Checked = Not (mnuHideDataInput.Checked)
            MYfrmxml.HideDataFields = mnuHideDataInput.Checked
        Catch ex As Exception

        End Try 'don't hide if error
    End Sub

    Public Sub MakeModelYear()
    End Sub

    Private Sub mnuMakeModel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMakeModel.Click

    End Sub


    ''' <summary>
    ''' Adds a new binder to the case that owns the open form and links it in the database. It then
    ''' creates pages from a template group and restores the form's CopyData fields into the page
    ''' whose type matches the form's PageTypeID.
    ''' </summary>
    Public Sub CopyTicket()
        'copy the fasttext notes into a new page

        Dim i As Integer
        Dim I2 As Integer
        Dim CurNode As TreeNode

        Dim tParent As TreeNode
        Dim sBtw As String
        Dim tNodeInfo As New ModStructures.NodeInfo

        Dim SQL As String
        Dim BinderID As String
        Dim FolderBinderID As String
        Dim FolderAssignmentID As String

        Dim UsersID As String
        Dim DT As DataTable
        Dim BinderTypeID As Single

        Dim NID As String
        Dim sName As String
        Dim sDate As String
        Dim sCode() As String
        Dim sPageText() As String
        Dim iValue As Integer
        Dim pK As String
        Dim FolderID As String
        Dim TempNode As TreeNode
        Dim StoreNode As TreeNode

        Dim bCreatePage As Boolean

        If MYfrmxml Is Nothing Then
            MsgBox("Select a ticket to copy!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "No Ticket selected")
            Exit Sub
        End If
        FolderID = MYfrmxml.FolderID


        TempNode = New TreeNode
        tParent = New TreeNode
        StoreNode = New TreeNode
        ' Only the direct children of the tvCases root are searched. The matched case must have at
        ' least one child, because the image of its first child is reused for the new binder node.
        For Each CurNode In tvCases.Nodes(0).Nodes
            tNodeInfo = CurNode.Tag
            If tNodeInfo.FolderID = FolderID Then
                tParent = CurNode

                StoreNode = tParent.FirstNode
                Exit For
            End If

        Next

        'insert "New" page into binder  same way I do it when I create 'New Ticket' 

        sDate = Format(Today, "MM/dd/yyyy")
        ' The same AutoNumberFolder(4) name becomes the BinderName in the database and the text of
        ' the tree node. Single quotes are doubled so it can sit inside a SQL string literal.
        sName = AutoNumberFolder(4)


        ' The key is taken before the insert so that the same BinderID can go into FolderBinder
        ' and into the node's PK.
        BinderID = DBLink.NextPK("Binder")
        SQL = "Insert into Binder(BinderID,Active,CreationDateTime,CreationUserID,BinderName,BinderTypeID,BinderDateTime) Values (" & BinderID & ",1,GetDate()," & cGlobVal.UserID & ",'" & Replace(sName, "'", "''") & "',34,'" & sDate & "')"
        DBLink.InsertData(SQL)

        FolderBinderID = DBLink.NextPK("FolderBinder")
        SQL = "Insert into FolderBinder(FolderBinderID,Active,CreationDateTime,CreationUserID,BinderID,FolderID) Values (" & FolderBinderID & ",1,GetDate()," & cGlobVal.UserID & "," & BinderID.ToString & "," & FolderID.ToString & ")"
        DBLink.InsertData(SQL)

        'If Binder is not assigned to me assign it to me 
        UsersID = cGlobVal.UserID
        ' Only an active, type-1 assignment for the current user counts. When one exists, nothing
        ' is inserted, so copying again does not duplicate the assignment.
        SQL = "Select UsersID from FolderAssignment where FolderID = " & FolderID.ToString & " And UsersID = " & UsersID & " And Active  = 1  And AssignmentType = 1"
        DT = New DataTable
        DT = DBLink.GetDataTable(SQL)

        If DT.Rows.Count > 0 Then
            'its already there 
        Else
            'insert into assignment table
            FolderAssignmentID = DBLink.NextPK("FolderAssignment")
            SQL = "Insert into FolderAssignment(FolderAssignmentID,Active,CreationDateTime,CreationUserID,UsersID,FolderID,AssignmentType) Values (" & FolderAssignmentID & ",1,GetDate()," & cGlobVal.UserID & "," & UsersID & "," & FolderID.ToString & ",1)"
            DBLink.InsertData(SQL)
        End If


        '-- add node to the children
        Dim tNewNode As TreeNode
        tNewNode = New TreeNode
        tNewNode.Text = sName
        tNewNode.ImageIndex = StoreNode.ImageIndex
        tNewNode.SelectedImageIndex = StoreNode.ImageIndex
        Dim tNode As ModStructures.NodeInfo
        tNode = New ModStructures.NodeInfo
        ' IDType 34 matches the BinderTypeID written in the Binder insert above.
        tNode.PK = BinderID
        tNode.NodeType = ClientAssembly.NodeType.oBinder
        tNode.FolderID = FolderID
        tNode.IDType = 34

        tNewNode.Tag = tNode
        tParent.Nodes.Add(tNewNode)


        bCreatePage = True
        ' Both arrays are sized to match aFillText, so their indexes line up. Entries without
        ' CopyData stay Nothing and later fail the Len check. For example, with three fields where
        ' only index 1 has CopyData, sPageText is {Nothing, text, Nothing}.
        iValue = UBound(MYfrmxml.aFillText)
        ReDim sPageText(iValue)
        ReDim sCode(iValue)
        For i = 0 To UBound(MYfrmxml.aFillText)
            If MYfrmxml.aFillText(i).CopyData Then
                sPageText(i) = MYfrmxml.aFillText(i).sText
                sCode(i) = MYfrmxml.aFillText(i).sCode
            End If
        Next


        Dim ParentNodeToCreatePage As New TreeNode



        ' Looks for the page-template group whose PK is 34. If none matches, the first group is
        ' used, or the empty node created above when there are no groups.
        Dim bGroupFound As Boolean = False
        For Each ParentNodeToCreatePage In tvPages.Nodes(0).Nodes
            Dim OutputNode As New ModStructures.NodeInfo

            Dim t As Object = ParentNodeToCreatePage.Tag
            Dim Node As ModStructures.NodeInfo = CType(t, ModStructures.NodeInfo)

            OutputNode = Node

            If OutputNode.PK = 34 Then
                bGroupFound = True
                Exit For
            End If
        Next

        If Not bGroupFound AndAlso tvPages.Nodes(0).Nodes.Count > 0 Then
            ParentNodeToCreatePage = tvPages.Nodes(0).Nodes(0)
        End If

        ' A group with no children is first passed to NodeSelected. The loop below then reads the
        ' group's children; if there are still none, no page is created and the new binder has no
        ' pages.
        If ParentNodeToCreatePage.GetNodeCount(False) = 0 Then
            NodeSelected(tvPages, ParentNodeToCreatePage)
        End If

        For i = 0 To ParentNodeToCreatePage.Nodes.Count - 1

            Dim TempNodeInfo As New ModStructures.NodeInfo

            Dim t As Object = ParentNodeToCreatePage.Nodes(i).Tag
            Dim Node As ModStructures.NodeInfo = CType(t, ModStructures.NodeInfo)

            TempNodeInfo = Node

            ' CreateBlankPage is called for each template up to and including the first one whose
            ' IDType equals PageTypeID. Earlier templates get False, and the loop stops after the
            ' match. For example, with IDTypes 5, 7 and 9 and PageTypeID 7, template 5 gets False,
            ' 7 gets True, and 9 is never passed.
            If TempNodeInfo.IDType = MYfrmxml.PageTypeID Then
                bCreatePage = True
            Else
                bCreatePage = False
            End If

            CreateBlankPage(tNewNode, ParentNodeToCreatePage.Nodes(i), bCreatePage)

            If bCreatePage Then
                For I2 = 0 To UBound(MYfrmxml.aFillText)
                    If MYfrmxml.aFillText(I2).CopyData Then
                        ' Only non-empty captured text is restored. sCode and sText are set before
                        ' SaveFastText, which gets False as its third argument.
                        If Len(sPageText(I2)) > 0 Then
                            MYfrmxml.aFillText(I2).sCode = sCode(I2)
                            MYfrmxml.aFillText(I2).sText = sPageText(I2)

                            MYfrmxml.SaveFastText(I2, sPageText(I2), False)
                        End If
                    End If
                Next

                Exit For
            End If

        Next


    End Sub

    ''' <summary>
    ''' Creates a folder, binder, folder-binder link and assignment for a new ticket. It adds case
    ''' and binder nodes under the tvCases root, then creates one page from the first template of
    ''' the first tvPages group.
    ''' </summary>
    Public Sub NewTicket()

        Dim tSelectNode As TreeNode
        Dim bCreatePage As Boolean

        Dim tParent As New TreeNode
        Dim tParent2 As New TreeNode
        Dim tChild As New TreeNode

        tParent = tvCases.Nodes(0)

        Dim sName As String
        Dim sDate As String

        Dim FormID As String
        Dim FolderID As String
        Dim BinderID As String
        Dim FolderBinderID As String
        Dim FolderAssignmentID As String
        Dim SQL As String
        Dim UsersID As String

        ' Collapses Panel4 to one pixel and keeps its old height in Tag. The height check stops an
        ' already collapsed panel from overwriting the stored height with 1.
        If Panel4.Height > 3 Then
            Panel4.Tag = Panel4.Height
            ToolBar1.Buttons(26).ImageIndex = 65
            Panel4.Height = 1
        End If

        sDate = Format(Today, "MM/dd/yyyy")
        sName = AutoNumberFolder(4)


        'insert into folder table 
        FolderID = DBLink.NextPK("Folder")
        ' FolderTypeID 34 is the same value used for BinderTypeID and IDType elsewhere in this
        ' file.
        SQL = "Insert into Folder(FolderID,Active,CreationDateTime,CreationUserID,FolderName,FolderTypeID) Values (" & FolderID & ",1,GetDate()," & cGlobVal.UserID & ",'" & Replace(sName, "'", "''") & "',34)"
        DBLink.InsertData(SQL)

        tParent2.Text = sName
        ' Fixed image indexes are used here: 73 for the case and 47 for the binder. CopyTicket
        ' instead copies the image of an existing child.
        tParent2.ImageIndex = 73
        tParent2.SelectedImageIndex = 73
        Dim tParentNode As ModStructures.NodeInfo
        tParentNode = New ModStructures.NodeInfo
        tParentNode.PK = FolderID
        tParentNode.NodeType = ClientAssembly.NodeType.oCase
        tParentNode.FolderID = FolderID
        tParent2.Tag = tParentNode
        tParent.Nodes.Add(tParent2)


        'create binder 

        BinderID = DBLink.NextPK("Binder")
        SQL = "Insert into Binder(BinderID,Active,CreationDateTime,CreationUserID,BinderName,BinderTypeID,BinderDateTime) Values (" & BinderID & ",1,GetDate()," & cGlobVal.UserID & ",'" & Replace(sName, "'", "''") & "',34,'" & sDate & "')"
        DBLink.InsertData(SQL)

        'insert binder into folderbinder
        FolderBinderID = DBLink.NextPK("FolderBinder")
        SQL = "Insert into FolderBinder(FolderBinderID,Active,CreationDateTime,CreationUserID,BinderID,FolderID) Values (" & FolderBinderID & ",1,GetDate()," & cGlobVal.UserID & "," & BinderID.ToString & "," & FolderID.ToString & ")"
        DBLink.InsertData(SQL)

        UsersID = cGlobVal.UserID

        'insert into assignment table
        FolderAssignmentID = DBLink.NextPK("FolderAssignment")
        ' Unlike CopyTicket, the assignment here is type 0 and is inserted without checking, since
        ' the folder was just created.
        SQL = "Insert into FolderAssignment(FolderAssignmentID,Active,CreationDateTime,CreationUserID,UsersID,FolderID,AssignmentType) Values (" & FolderAssignmentID & ",1,GetDate()," & cGlobVal.UserID & "," & UsersID & "," & FolderID.ToString & ",0)"
        DBLink.InsertData(SQL)

        tChild.Text = sName
        tChild.ImageIndex = 47
        tChild.SelectedImageIndex = 47

        Dim tNode As ModStructures.NodeInfo
        tNode = New ModStructures.NodeInfo
        tNode.PK = BinderID
        tNode.NodeType = ClientAssembly.NodeType.oBinder
        tNode.FolderID = FolderID
        tNode.IDType = 34
        tChild.Tag = tNode
        tParent2.Nodes.Add(tChild)


        bCreatePage = True


        Dim ParentNodeToCreatePage As New TreeNode
        ' There must be at least one group under the tvPages root; otherwise this index throws.
        ParentNodeToCreatePage = tvPages.Nodes(0).Nodes(0)


        If ParentNodeToCreatePage.GetNodeCount(False) = 0 Then
            NodeSelected(tvPages, ParentNodeToCreatePage)
        End If

        ' Exit For means only the first template child gets a page, always with bCreatePage True.
        For I = 0 To ParentNodeToCreatePage.Nodes.Count - 1

            Dim TempNodeInfo As New ModStructures.NodeInfo

            Dim t As Object = ParentNodeToCreatePage.Nodes(I).Tag
            Dim Node As ModStructures.NodeInfo = CType(t, ModStructures.NodeInfo)

            TempNodeInfo = Node

            bCreatePage = True

            CreateBlankPage(tChild, ParentNodeToCreatePage.Nodes(I), bCreatePage)

            Exit For
        Next



    End Sub

    Private Sub mnuEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditor.Click
        ' Switching to the editor hides the drawing toolbar and shows Splitter5.
        tbDrawing.Visible = False
        Splitter5.Visible = True

    End Sub

    Private Sub mnuShowEditPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowEditPanel.Click
        mnuShowEditPanel.Checked = Not (mnuShowEditPanel.Checked)
    End Sub


    ''' <summary>
    ''' Turning the option on uppercases every non-empty fill text in place and repaints. Turning it
    ''' off leaves the text as it is. The check mark flips before the form check, so it changes even
    ''' when no form is open.
    ''' </summary>
    Private Sub mnuUpperCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUpperCase.Click
        Dim bolCancel As Boolean

        ABC.MenuPreClick(sender.Text, bolCancel)
        If bolCancel = True Then
            Exit Sub
        End If

        Dim i As System.Int32
        mnuUpperCase.Checked = Not (mnuUpperCase.Checked)

        Try
            If mnuUpperCase.Checked Then
                If MYfrmxml Is Nothing Then Exit Sub
                For i = 0 To UBound(MYfrmxml.aFillText)
                    If Len(MYfrmxml.aFillText(i).sText) > 0 Then
                        MYfrmxml.aFillText(i).sText = UCase(MYfrmxml.aFillText(i).sText)
                    End If
                Next
                MYfrmxml.Panel1.Refresh()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Hover feedback for an InkEdit: silver text while the pointer is over it and black once it
    ''' leaves. The sender must be an InkEdit.
    ''' </summary>
    Private Sub InkMouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim MyInk As InkEdit
        MyInk = sender
        MyInk.ForeColor = Drawing.Color.Silver
    End Sub

    Private Sub InkMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim MyInk As InkEdit
        MyInk = sender
        MyInk.ForeColor = Drawing.Color.Black
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
    End Sub

    ''' <summary>
    ''' Runs only when a form is open and in FieldLinking ink mode. When mnuInkDialogs is checked, a
    ''' custom dialog is created once and reused; otherwise the standard dialog is used. Either way
    ''' the chosen path is read from DialogFileName, which the standard branch sets here and clears
    ''' on cancel.
    ''' </summary>
    Private Sub mnuAddExistingForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddExistingForm.Click
        Dim dlgOpen As Windows.Forms.OpenFileDialog
        Dim dRetVal As Windows.Forms.DialogResult
        Dim sFileName As String
        If MYfrmxml Is Nothing Then Exit Sub
        If MYfrmxml.InkMode <> ClientAssembly.Ink_Mode.FieldLinking Then Exit Sub
        If mnuInkDialogs.Checked Then
            If MyFileDialog Is Nothing Then
                MyFileDialog = New frmFileDialog
            End If

            MyFileDialog.DialogMode = frmFileDialog.eDialogMode.Open
            MyFileDialog.Filter = "Documents|*.ActInk|Templates|*.ActFrm"
            MyFileDialog.FilterIndex = 1
            MyFileDialog.Title = "Open Existing File"

            dRetVal = MyFileDialog.ShowDialog()
        Else
            dlgOpen = New Windows.Forms.OpenFileDialog
            With dlgOpen
                .Filter = "Documents|*.ActInk|Templates|*.ActFrm"
                .FilterIndex = 1
                .Title = "Open Existing File"

            End With
            dRetVal = dlgOpen.ShowDialog

            If dRetVal = Windows.Forms.DialogResult.OK Then
                DialogFileName = dlgOpen.FileName
            Else
                DialogFileName = ""
            End If
        End If
        If dRetVal = Windows.Forms.DialogResult.OK Then
            sFileName = DialogFileName

            ' Len is used as a Boolean, so any non-empty path passes. The file is added at the
            ' form's current PageNumber.
            If Len(sFileName) Then
                MYfrmxml.AddPageToForm(sFileName, MYfrmxml.PageNumber)
            End If
        End If
    End Sub

    Private Sub mnuFieldSchema_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFieldSchema.Click

        mnuFieldSchema.Checked = Not (mnuFieldSchema.Checked)
        ' Field schema view excludes the input-scope, alias-name and field-index views, so turning
        ' it on clears their check marks. Turning it off leaves those views unchanged.
        If mnuFieldSchema.Checked Then
            mnuViewInputScopes.Checked = False
            mnuAliasName.Checked = False
            mnuViewFieldIndex.Checked = False
        End If
        Try
            ' This repaints so the new view shows. The exception when no form is open is ignored.
            MYfrmxml.Panel1.Refresh()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnubackupdb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnubackupdb.Click
        Dim sSQL As String
        Dim sBackup As String

        ' The suffix is the day of the year, an underscore, then Mid from position 3 of the
        ' four-digit year, which keeps its last two digits. For example, day 45 gives "45_"
        ' followed by those two digits.
        sBackup = DateAndTime.DatePart(DateInterval.DayOfYear, Today) & "_"
        sBackup &= Mid(DateAndTime.DatePart(DateInterval.Year, Today), 3)


        Try


            ' Runs in master: registers a disk dump device named after the suffix, then backs the
            ' database up to it. Running twice on the same day reuses the device name, which makes
            ' sp_addumpdevice raise an error and lands in the Catch.
            sSQL = "USE Master; " &
             "EXEC sp_addumpdevice  'disk', 'JalnoLor_" & sBackup & "', " &
             "'C:\Program Files\Microsoft SQL Server\MSSQL.1\MSSQL\BACKUP\JalnoLor_" & sBackup & "';" &
             "BACKUP DATABASE JalnoLor TO JalnoLor_" & sBackup

            DBLink.UpdateData(sSQL, False)
            ' The success message depends only on no exception being thrown; the value UpdateData
            ' returns is not checked.
            MsgBox("Datatbase backed up to: ""C:\Program Files\Microsoft SQL Server\MSSQL.1\MSSQL\BACKUP\JalnoLor_" & sBackup & """", MsgBoxStyle.Information, "DB Backup")
        Catch ex As Exception
            MsgBox("error in backup")
        End Try


    End Sub

    ''' <summary>
    ''' Turns MYfrmxml into a borderless top-level window covering the primary screen's working
    ''' area. It clears MdiParent and sets WindowState to Normal so that the explicit size and
    ''' position below take effect. It then resets both scroll bars to 0 and applies them through
    ''' vScroll2 and hScroll2. DoEvents lets pending layout and paint messages run before Button1 is
    ''' disabled and the panel repaints.
    ''' </summary>
    Public Sub FullScreenExpand()
        Dim sc As Single

        Try


            MYfrmxml.MdiParent = Nothing
            sc = MYfrmxml.iDenominator
            MYfrmxml.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            MYfrmxml.WindowState = FormWindowState.Normal

            MYfrmxml.Width = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width
            MYfrmxml.Height = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height
            MYfrmxml.Top = 0
            MYfrmxml.Left = 0

            MYfrmxml.VScrollBar1.Value = 0
            MYfrmxml.HScrollBar1.Value = 0
            MYfrmxml.vScroll2()
            MYfrmxml.hScroll2()

            Application.DoEvents()
            MYfrmxml.Button1.Enabled = False
            MYfrmxml.Panel1.Refresh()

            Application.DoEvents()
        Catch ex As Exception
            MsgBox("error in full screen")
        End Try 'don't expand if error

    End Sub

    Private Sub mnuFullScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFullScreen.Click
        Dim bolCancel As Boolean

        ABC.MenuPreClick(sender.Text, bolCancel)
        If bolCancel = True Then
            Exit Sub
        End If

        FullScreenExpand()

        ABC.MenuPostClickEvent(sender.Text)
    End Sub


    ''' <summary>
    ''' The check mark flips first and is cleared again when no form is open. Checking it selects
    ''' every stroke and switches the overlay into Select mode.
    ''' </summary>
    Private Sub mnuSelectInk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectInk.Click
        mnuSelectInk.Checked = Not (mnuSelectInk.Checked)
        If MYfrmxml Is Nothing Then
            mnuSelectInk.Checked = False
            Exit Sub
        End If
        If mnuSelectInk.Checked Then
            Try

                MYfrmxml.Panel1.Selection = MYfrmxml.Panel1.Ink.Strokes
                MYfrmxml.Panel1.EditingMode = InkOverlayEditingMode.Select

            Catch ex As Exception
            End Try
        Else
            ' Unchecking copies all strokes into a temporary Ink at their own bounding box,
            ' empties the panel's ink, switches back to Ink mode, and adds the strokes back at the
            ' same rectangle, so the strokes keep their position.
            Dim tInk As Ink
            Dim r As Rectangle
            Try
                tInk = New Ink
                r = MYfrmxml.Panel1.Ink.GetBoundingBox(BoundingBoxMode.Default)
                tInk.AddStrokesAtRectangle(MYfrmxml.Panel1.Ink.Strokes, r)
                MYfrmxml.Panel1.Ink.DeleteStrokes()
                MYfrmxml.Panel1.EditingMode = InkOverlayEditingMode.Ink
                MYfrmxml.Panel1.Ink.AddStrokesAtRectangle(tInk.Strokes, r)
                MYfrmxml.Panel1.Refresh()
            Catch ex As Exception
            End Try
        End If
    End Sub

End Class
