Option Compare Text
Imports System.IO
Imports System.Xml
Imports System.Data.SqlClient
Imports Microsoft.Ink

''' <summary>
''' The main window's own events, its trees and their context menus (work queue, pages,
''' favorites, inspection, page builder), its file dialogs, timers and the ink shape library.
''' </summary>
Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>Where each library shape sits in InkShapes (the strokes inside a slot are one shape).</summary>
    Private ShapeSlots As New List(Of Rectangle)

#Region "The window"
    ''' <summary>
    ''' Runs each time the main window gains focus. TryCast yields Nothing when there is no active
    ''' MDI child or it is not an xmlForm, and in that case MYfrmxml keeps the form it held before
    ''' rather than being cleared.
    ''' </summary>
    Private Sub SDKMainForm_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        ' The active document becomes the current one; a document being closed (no longer Active) does not.
        Dim frm As xmlForm = TryCast(Me.ActiveMdiChild, xmlForm)
        If frm IsNot Nothing AndAlso frm.Active Then MYfrmxml = frm
    End Sub

    Private Sub SDKMainForm_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Deactivate
        ' A tree drag does not outlive the window losing focus.
        bMouseDown = False
    End Sub

    ''' <summary>
    ''' Closed fires after the window has gone, so settings are saved on every close and saving
    ''' cannot cancel the close.
    ''' </summary>
    Private Sub SDKMainForm_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Closed
        SaveSettings()
    End Sub

    ''' <summary>Ctrl+Page Up / Ctrl+Page Down turn the pages of the open form.</summary>
    Private Sub SDKMainForm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' With no open form the shortcuts are ignored and the key is left unhandled.
        If MYfrmxml Is Nothing Then Exit Sub
        ' The colon puts e.Handled inside the single-line If, so the key is marked handled only
        ' when the shortcut matched. PerformClick sends paging through the buttons' own Click
        ' handlers, so keyboard and mouse take the same path.
        If e.KeyCode = Keys.PageDown And e.Control Then btnNextPage.PerformClick() : e.Handled = True
        If e.KeyCode = Keys.PageUp And e.Control Then btnPreviousPage.PerformClick() : e.Handled = True
    End Sub

    ''' <summary>
    ''' Without an open form the button does nothing.
    ''' </summary>
    Private Sub btnAppendPage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAppendPage.Click
        If MYfrmxml Is Nothing Then Exit Sub
        ' The page names are reloaded only after AddPage returns, so the reload includes the page
        ' just added.
        MYfrmxml.AddPage(True)
        MYfrmxml.LoadPageNames()
    End Sub

    Private Sub chkPageLock_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkPageLock.CheckedChanged
        ' The box's new state is passed on for both checking and unchecking.
        LockPages(chkPageLock.Checked, False)
    End Sub

    ''' <summary>A text in a window; returns the text as the user left it.</summary>
    Private Function ShowText(ByVal sTitle As String, ByVal sText As String, ByVal bReadOnly As Boolean) As String
        ' A fresh window holding one docked TextBox is built on each call. The caller's text goes
        ' in, and whatever is in the box when the window closes comes back. With bReadOnly True
        ' that is sText unchanged.
        Dim frm As New Form
        Dim txt As New TextBox
        frm.Text = sTitle
        frm.Size = New Size(700, 500)
        txt.Multiline = True
        txt.ReadOnly = bReadOnly
        txt.ScrollBars = ScrollBars.Both
        txt.Dock = DockStyle.Fill
        ' A monospaced font keeps indented text such as raw XML lined up in columns.
        txt.Font = New Font(FontFamily.GenericMonospace, 9)
        txt.Text = sText
        frm.Controls.Add(txt)
        ' ShowDialog blocks until the window is closed. A modal form is hidden, not disposed, on
        ' closing, so txt.Text can still be read on the next line.
        frm.ShowDialog()
        Return txt.Text
    End Function
#End Region

#Region "Dialogs and timers"
    ''' <summary>
    ''' FileOk fires with the chosen path before the dialog closes. e.Cancel is never set, so the
    ''' dialog always closes. With no open form the chosen file is ignored.
    ''' </summary>
    Private Sub AddPageTemplate_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles AddPageTemplate.FileOk
        If MYfrmxml Is Nothing Then Exit Sub
        ' The page names are reloaded after the page is added so the list includes the new page.
        MYfrmxml.AddPageToForm(AddPageTemplate.FileName, 0)
        MYfrmxml.LoadPageNames()
    End Sub

    ''' <summary>The chosen file is copied into the Attachments folder and hung under the selected node.</summary>
    Private Sub AddAttachmentTemplate_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles AddAttachmentTemplate.FileOk
        ' The new node goes under the node selected in tvPages. Without a selection the chosen
        ' file is dropped and nothing is copied.
        Dim tParent As TreeNode = tvPages.SelectedNode
        If tParent Is Nothing Then Exit Sub
        ' CreateDirectory does nothing if the folder already exists, so this can run for every
        ' attachment.
        Dim sDir As String = Path.Combine(GetMyDocumentsJalnoLorPath(), "Attachments")
        Directory.CreateDirectory(sDir)
        ' Only the file name is kept. Two files with the same name from different folders map to
        ' the same path here.
        Dim sFile As String = Path.Combine(sDir, Path.GetFileName(AddAttachmentTemplate.FileName))
        ' Overwrite is True, so a later file with the same name replaces the earlier copy instead
        ' of failing.
        File.Copy(AddAttachmentTemplate.FileName, sFile, True)
        Dim n As New TreeNode(Path.GetFileName(sFile))
        ' The Tag holds the path of the copy in Attachments, not the file the user picked.
        n.Tag = sFile
        n.ForeColor = Color.Blue
        ' The node is added to the tree only. Nothing here writes it anywhere else.
        tParent.Nodes.Add(n)
        tParent.Expand()
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' The template goes to OpenTemplate with an empty second argument, the same call the
        ' template tree makes.
        OpenTemplate(OpenFileDialog1.FileName, "")
    End Sub

    ''' <summary>The picture becomes the form's temporary background (Tools > Hide/Remove Background).</summary>
    Private Sub OpenPictureDialog_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenPictureDialog.FileOk
        If MYfrmxml Is Nothing Then Exit Sub
        ' Image.FromFile keeps the file open for as long as the image lives. Copying it into a new
        ' Bitmap and disposing the loaded image frees the file, while the panel keeps its own
        ' copy.
        Using img As Image = Image.FromFile(OpenPictureDialog.FileName)
            MYfrmxml.Panel1.Image = New Bitmap(img)
        End Using
        ' The path is kept alongside the picture, and the form is marked as changed so the change
        ' is not lost unnoticed.
        MYfrmxml.TempBackGroundFileName = OpenPictureDialog.FileName
        MYfrmxml.bDirty = True
    End Sub

    ''' <summary>Stops once the attachment opened for editing is closed again, and shows the pages anew.</summary>
    Private Sub AttachmentTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles AttachmentTimer.Tick
        ' The timer polls. While bSavingAttachment is True each tick returns at once and the timer
        ' keeps running. The first tick that finds it False stops the timer and rebuilds the page
        ' tree once.
        If bSavingAttachment Then Exit Sub
        AttachmentTimer.Enabled = False
        PopulatePageTree()
    End Sub

    ''' <summary>Opens the folder under the mouse (while dragging over the folder tree).</summary>
    Private Sub ExpandNodeTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles ExpandNodeTimer.Tick
        ' The timer is stopped first, so each time it is armed it expands at most one node.
        ExpandNodeTimer.Enabled = False
        ' Control.MousePosition is in screen coordinates. PointToClient turns it into tree
        ' coordinates, so the node found is the one under the pointer when the tick fires.
        Dim n As TreeNode = tvFolders.GetNodeAt(tvFolders.PointToClient(Control.MousePosition))
        If n IsNot Nothing Then n.Expand()
    End Sub

    ''' <summary>Lets go of a document window that has been closed; the trees show again.</summary>
    Private Sub FrmXMLTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles FrmXMLTimer.Tick
        ' The timer polls for a closed document window. Once MYfrmxml is cleared the condition
        ' fails, so FavoriteFormWindows runs once per closed window and the Nothing checks
        ' elsewhere skip their work.
        If MYfrmxml IsNot Nothing AndAlso MYfrmxml.IsDisposed Then
            MYfrmxml = Nothing
            FavoriteFormWindows(True, False, False)
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        ' One-shot: the timer stops itself, so zoomPagePositioning runs once each time the timer
        ' is armed, after the event that armed it.
        Timer1.Enabled = False
        zoomPagePositioning()
    End Sub
#End Region

#Region "Ink shape library"
    ''' <summary>Lays the saved shapes (*.inkshape beside the program) out one under another.</summary>
    Private Sub InkShapeTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles InkShapeTimer.Tick
        ' One-shot, like the other timers. Each run rebuilds the library from the files.
        InkShapeTimer.Enabled = False
        ' A fresh Ink and an empty slot list on every load keep shapes from being doubled when the
        ' library is reloaded.
        InkShapes.Ink = New Ink
        ShapeSlots.Clear()
        ' The files are taken in whatever order GetFiles returns them, and that order sets each
        ' shape's slot.
        For Each sFile As String In Directory.GetFiles(Path.GetDirectoryName(Application.ExecutablePath), "*.inkshape")
            Dim doc As New XmlDocument
            doc.Load(sFile)
            Dim shape As New Ink
            ' The root element's text is Base64. The decoded bytes are loaded as a serialized Ink,
            ' and its strokes become one shape.
            shape.Load(Convert.FromBase64String(doc.DocumentElement.InnerText))
            ' Slot i starts at 4 + 64·i and is 56 high, leaving 8 between slots. Slot 0 spans
            ' 4–60, slot 1 spans 68–124 and slot 2 spans 132–188.
            Dim slot As New Rectangle(4, 4 + ShapeSlots.Count * 64, 56, 56)
            ' AddStrokesAtRectangle scales and moves the shape's strokes to fit the slot, so
            ' shapes of any size share one slot size.
            InkShapes.Ink.AddStrokesAtRectangle(shape.Strokes, slot)
            ShapeSlots.Add(slot)
        Next
        ' With three shapes the height is 8 + 3·64 = 200. It is never less than Panel5's height,
        ' so an empty library still fills the panel.
        pnlInkShapes.Height = Math.Max(Panel5.Height, 8 + ShapeSlots.Count * 64)
        ' Panel5's own size has not changed, so its Resize handler is called directly to recompute
        ' the scroll range for the new height.
        Panel5_Resize(Panel5, e)
        InkShapes.Invalidate()
    End Sub

    ''' <summary>A click on a library shape puts it on the open form.</summary>
    Private Sub InkShapes_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles InkShapes.MouseDown, pnlInkShapes.MouseDown
        If MYfrmxml Is Nothing Then Exit Sub
        For Each slot As Rectangle In ShapeSlots
            ' HitTest with 50 returns the strokes at least half inside the slot, which are the
            ' strokes placed there at load. The slots do not overlap, so one click matches at most
            ' one slot.
            If slot.Contains(e.Location) Then MYfrmxml.ImportShape(InkShapes.Ink.HitTest(slot, 50))
        Next
    End Sub

    ''' <summary>
    ''' Cancelling every stroke keeps the library's Ink holding only the loaded shapes, so
    ''' ShapeSlots stays accurate.
    ''' </summary>
    Private Sub InkShapes_Stroke(ByVal sender As Object, ByVal e As InkCollectorStrokeEventArgs) Handles InkShapes.Stroke
        ' The library is picked from, not written on.
        e.Cancel = True
    End Sub

    Private Sub VScrollShapes_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles VScrollShapes.Scroll
        ' The inner panel moves up by the scroll value. At 0 its top is aligned, and near Maximum
        ' its lower part comes into view.
        pnlInkShapes.Top = -e.NewValue
    End Sub

    Private Sub Panel5_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Panel5.Resize
        ' The range is the part of the inner panel that does not fit. For example, 200 against a
        ' 150 high Panel5 gives 50. If it fits, the range is 0 and the bar is disabled.
        VScrollShapes.Maximum = Math.Max(0, pnlInkShapes.Height - Panel5.Height)
        VScrollShapes.Enabled = VScrollShapes.Maximum > 0
    End Sub
#End Region

#Region "Folder and template trees"
    ''' <summary>A click on a document opens it.</summary>
    Private Sub tvFolders_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tvFolders.Click
        ' Click carries no position, so the node is found from the current mouse position.
        Dim n As TreeNode = tvFolders.GetNodeAt(tvFolders.PointToClient(Control.MousePosition))
        ' Nodes with image index 0 are never opened. Appending "" turns the Tag into a string,
        ' with Nothing becoming empty, which File.Exists reports as missing.
        If n IsNot Nothing AndAlso n.ImageIndex <> 0 AndAlso File.Exists(n.Tag & "") Then OpenFile(n.Tag)
    End Sub

    ''' <summary>A click on a template opens a new form from it.</summary>
    Private Sub tvTemplates_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tvTemplates.Click
        Dim n As TreeNode = tvTemplates.GetNodeAt(tvTemplates.PointToClient(Control.MousePosition))
        ' Unlike the folder tree, every template node whose Tag names an existing file opens.
        If n IsNot Nothing AndAlso File.Exists(n.Tag & "") Then OpenTemplate(n.Tag, "")
    End Sub

    ''' <summary>The node pressed becomes the selected one (its context menu works on it); a drag may start.</summary>
    Private Sub Tree_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles tvFolders.MouseDown, tvTemplates.MouseDown
        ' Both trees share this handler, and sender tells which tree was pressed.
        Dim tv As TreeView = sender
        Dim n As TreeNode = tv.GetNodeAt(e.X, e.Y)
        ' Selecting on any button means a right click leaves the context menu working on the node
        ' under the pointer.
        If n IsNot Nothing Then tv.SelectedNode = n
        ' Only a left press arms a drag. The press position is kept in the shared fields, and the
        ' Deactivate and MouseLeave handlers clear only bMouseDown.
        bMouseDown = (e.Button = MouseButtons.Left)
        xMouse = e.X
        yMouse = e.Y
    End Sub

    Private Sub Tree_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles tvFolders.MouseLeave, tvTemplates.MouseLeave
        ' Leaving the tree disarms any drag that was pending.
        bMouseDown = False
    End Sub
#End Region

#Region "Work queue, pages and favorites (database modes)"
    ''' <summary>Runs an UPDATE with the one parameter @ID.</summary>
    Private Sub RunUpdate(ByVal sSQL As String, ByVal sID As String)
        ' The ID is bound as a parameter instead of being joined into the SQL. The returned table
        ' is discarded.
        DBLink.GetDataTable(sSQL, New SqlParameter("@ID", sID))
    End Sub

    Private Sub NewBinderOrPage_Popup(ByVal sender As Object, ByVal e As EventArgs) Handles NewBinderOrPage.Popup
        Dim x As Boolean
        ' If x is True after this call, the menu is left as it is and MenuPostPopupSub is not
        ' called.
        ABC.MenuPrePopupSub("NewBinderOrPage", x)
        If x Then Exit Sub
        ' Add Page is enabled only for a selected node that has a parent, so never for a root node
        ' or with no selection.
        mnuAddPage.Enabled = tvCases.SelectedNode IsNot Nothing AndAlso tvCases.SelectedNode.Parent IsNot Nothing
        ABC.MenuPostPopupSub("NewBinderOrPage")
    End Sub

    Private Sub mnuAddBinder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAddBinder.Click, mnuAddReportBinder.Click
        MenuCommand(sender, Sub()
                                ' An empty case tree has no first node to hang the binder under.
                                If tvCases.GetNodeCount(False) = 0 Then Exit Sub
                                ' The node's text is the menu item's text with "Add " removed, so
                                ' an item reading "Add X" makes a node "X". The binder always goes
                                ' under the first root node, whatever is selected.
                                Dim n As New TreeNode(Replace(sender.Text, "Add ", ""))
                                CreateBlankBinder(tvCases.Nodes(0), n)
                            End Sub)
    End Sub

    Private Sub mnuAddPage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAddPage.Click
        MenuCommand(sender, Sub()
                                Dim n As TreeNode = tvCases.SelectedNode
                                ' The selected node is passed as both arguments. Nodes whose Tag
                                ' is not a NodeInfo are skipped.
                                If n IsNot Nothing AndAlso TypeOf n.Tag Is NodeInfo Then CreateBlankPage(n, n, False)
                            End Sub)
    End Sub

    Private Sub mnuAddAttachment_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAddAttachment.Click
        ' Showing the dialog is all this does. The copy is made in AddAttachmentTemplate_FileOk.
        MenuCommand(sender, Sub() AddAttachmentTemplate.ShowDialog())
    End Sub

    Private Sub mnu_AddTemplate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnu_AddTemplate.Click
        ' Without an open form the dialog never opens. The FileOk handler checks again.
        MenuCommand(sender, Sub() If MYfrmxml IsNot Nothing Then AddPageTemplate.ShowDialog())
    End Sub

    Private Sub mnuConfigureBinder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuConfigureBinder.Click
        ' Forwards to mnuConfigureform_Click, which receives this item as sender.
        MenuCommand(sender, Sub() mnuConfigureform_Click(sender, e))
    End Sub

    Private Sub MoveNode_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuMoveNodeUp.Click, mnuMoveNodeDown.Click
        MenuCommand(sender, Sub()
                                Dim n As TreeNode = tvPages.SelectedNode
                                If n Is Nothing Then Exit Sub
                                Dim nodes As TreeNodeCollection = IIf(n.Parent Is Nothing, tvPages.Nodes, n.Parent.Nodes)
                                ' Up moves one place toward index 0 and Down one place away. On a
                                ' first node moved up, i is -1; on a last node moved down, i
                                ' equals Count. Both leave at the next check.
                                Dim i As Integer = n.Index + IIf(sender Is mnuMoveNodeUp, -1, 1)
                                If i < 0 Or i >= nodes.Count Then Exit Sub
                                ' The node is removed before it is inserted. With three siblings,
                                ' moving index 1 down gives i = 2, and after removal Insert(2)
                                ' appends it last, at index 2.
                                n.Remove()
                                nodes.Insert(i, n)
                                ' Re-selecting the moved node raises AfterSelect when the
                                ' selection had shifted, which runs NodeSelected again.
                                tvPages.SelectedNode = n
                            End Sub)
    End Sub

    Private Sub mnuRawXML_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRawXML.Click
        ' The XML is shown read-only, so the returned text is ignored.
        MenuCommand(sender, Sub() If MYfrmxml IsNot Nothing AndAlso MYfrmxml.domDoc IsNot Nothing Then ShowText(sender.Text, MYfrmxml.domDoc.OuterXml, True))
    End Sub

    Private Sub mnuRefreshPageTree_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRefreshPageTree.Click
        MenuCommand(sender, Sub() PopulatePageTree())
    End Sub

    Private Sub mnuRefreshCaseTree_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRefreshCaseTree.Click
        MenuCommand(sender, Sub() PopulateCaseTree())
    End Sub

    ''' <summary>Remove Binder / Remove Page: the record is made inactive and its node goes.</summary>
    Private Sub RemoveBinderOrPage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRemoveBinder.Click, mnuRemovePage.Click
        MenuCommand(sender, Sub()
                                Dim n As TreeNode = tvPages.SelectedNode
                                If n Is Nothing OrElse Not TypeOf n.Tag Is NodeInfo Then Exit Sub
                                ' Only Yes goes on. The menu item's text is the box's title.
                                If MsgBox("Remove " & n.Text & "?", MsgBoxStyle.YesNo, sender.Text) <> MsgBoxResult.Yes Then Exit Sub
                                Dim NI As NodeInfo = n.Tag
                                ' The table is chosen by which menu item was clicked, not by what
                                ' the node holds. The row is marked inactive, not deleted.
                                If sender Is mnuRemoveBinder Then RunUpdate("Update Binder set Active = 0 where BinderID = @ID", NI.PK) Else RunUpdate("Update Page set Active = 0 where PageID = @ID", NI.PK)
                                ' The node and its children leave the tree only after the update
                                ' has run without throwing.
                                n.Remove()
                            End Sub)
    End Sub

    Private Sub mnuViewBlankPage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuViewBlankPage.Click
        MenuCommand(sender, Sub()
                                Dim n As TreeNode = tvPages.SelectedNode
                                ' Lets the current node be shown again. Setting SelectedNode to
                                ' the node already selected does not raise AfterSelect.
                                If n IsNot Nothing Then NodeSelected(tvPages, n)
                            End Sub)
    End Sub

    Private Sub tvPages_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles tvPages.AfterSelect
        ' Fires for every selection change, including ones made in code such as MoveNode_Click's.
        NodeSelected(tvPages, e.Node)
    End Sub

    Private Sub mnuPrintNode_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPrintNode.Click
        MenuCommand(sender, Sub()
                                If tvCases.SelectedNode Is Nothing Then Exit Sub
                                ' The node is shown first, then printed, so PrintForm acts after
                                ' the node's selection has been loaded.
                                NodeSelected(tvCases, tvCases.SelectedNode)
                                PrintForm()
                            End Sub)
    End Sub

    Private Sub mnuRemoveFromQue_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRemoveFromQue.Click
        ' Removes the node from the tree only, with no update of any table. Root nodes cannot be
        ' removed.
        MenuCommand(sender, Sub() If tvCases.SelectedNode IsNot Nothing AndAlso tvCases.SelectedNode.Parent IsNot Nothing Then tvCases.SelectedNode.Remove())
    End Sub

    Private Sub tvFavorites_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles tvFavorites.DoubleClick
        ' The click before a double-click has already selected the node, so SelectedNode is the
        ' one under the pointer.
        If tvFavorites.SelectedNode IsNot Nothing Then NodeSelected(tvFavorites, tvFavorites.SelectedNode)
    End Sub

    Private Sub mnuRemoveFavorite_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRemoveFavorite.Click
        MenuCommand(sender, Sub()
                                Dim n As TreeNode = tvFavorites.SelectedNode
                                If n Is Nothing OrElse Not TypeOf n.Tag Is NodeInfo Then Exit Sub
                                Dim NI As NodeInfo = n.Tag
                                ' Depth chooses the table: a root node is a Favorites row, and any
                                ' node with a parent is a FavoriteItem row.
                                If n.Parent Is Nothing Then RunUpdate("Update Favorites set Active = 0 where FavoritesID = @ID", NI.PK) Else RunUpdate("Update FavoriteItem set Active = 0 where ItemID = @ID", NI.PK)
                                n.Remove()
                            End Sub)
    End Sub

    Private Sub mnuRenameFavorite_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRenameFavorite.Click
        MenuCommand(sender, Sub()
                                Dim n As TreeNode = tvFavorites.SelectedNode
                                ' Only root nodes, the favorites themselves, can be renamed.
                                If n Is Nothing OrElse n.Parent IsNot Nothing OrElse Not TypeOf n.Tag Is NodeInfo Then Exit Sub
                                Dim sName As String = InputBox("New name of the favorite:", sender.Text, n.Text)
                                ' InputBox returns "" when cancelled, so cancelling and clearing
                                ' the name both leave things unchanged.
                                If sName = "" Then Exit Sub
                                DBLink.GetDataTable("Update Favorites set FavoriteName = @Name where FavoritesID = @ID", New SqlParameter("@Name", sName), New SqlParameter("@ID", CType(n.Tag, NodeInfo).PK))
                                ' The tree is renamed only after the update has run.
                                n.Text = sName
                            End Sub)
    End Sub
#End Region

#Region "Inspection tree"
    ''' <summary>A right click selects the floor or room node and offers its menu.</summary>
    Private Sub tvInspection_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles tvInspection.MouseDown
        Dim n As TreeNode = tvInspection.GetNodeAt(e.X, e.Y)
        If n Is Nothing Then Exit Sub
        tvInspection.SelectedNode = n
        ' Any button selects the node, but only the right button shows the menu. A click on empty
        ' space does neither.
        If e.Button = MouseButtons.Right Then cmEditFloorRegion.Show(tvInspection, e.Location)
    End Sub

    ''' <summary>Edit Floor / Edit Room draw on the plan with the drawing toolbar; View Room hides it.</summary>
    Private Sub FloorRegion_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEditFloor.Click, mnuEditRoom.Click, mnuViewRoom.Click
        ' Edit Floor and Edit Room show the drawing toolbar and View Room hides it. That is the
        ' only effect here.
        MenuCommand(sender, Sub() tbDrawing.Visible = sender IsNot mnuViewRoom)
    End Sub

    Private Sub mnuDetails_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDetails.Click
        ' FullPath joins the texts from the root down with the tree's PathSeparator. With the
        ' default backslash that gives "Floor 1\Room 2".
        MenuCommand(sender, Sub() If tvInspection.SelectedNode IsNot Nothing Then MsgBox(tvInspection.SelectedNode.FullPath, MsgBoxStyle.Information, sender.Text))
    End Sub

    Private Sub mnuPrintChecklist_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPrintChecklist.Click
        ' Unlike mnuPrintNode, nothing is selected or shown before printing.
        MenuCommand(sender, Sub() PrintForm())
    End Sub
#End Region

#Region "Page builder (tables of the form's data)"
    Private Sub TreeView1_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles TreeView1.DoubleClick
        ' A double-click goes through the same path as the menu item, MenuCommand wrapper
        ' included.
        mnuConfigTable.PerformClick()
    End Sub

    Private Sub TreeView1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles TreeView1.MouseMove
        Dim n As TreeNode = TreeView1.GetNodeAt(e.X, e.Y)
        Dim sTip As String = ""
        If n IsNot Nothing Then sTip = n.Text
        ' The tip is set only when the text changes, so moving within one node does not keep
        ' resetting it. Over empty space the text is empty and no tip shows.
        If ToolTip1.GetToolTip(TreeView1) <> sTip Then ToolTip1.SetToolTip(TreeView1, sTip)
    End Sub

    ''' <summary>The table node selected in the page builder (a column's table when a column is).</summary>
    Private Function SelectedTableNode() As TreeNode
        Dim n As TreeNode = TreeView1.SelectedNode
        ' One step up turns a column node, or a link node added by TableLink_Click, into its table
        ' node.
        If n IsNot Nothing AndAlso n.Parent IsNot Nothing Then n = n.Parent
        ' Returns Nothing when there is no selection or the node reached does not hold a cTable.
        If n IsNot Nothing AndAlso TypeOf n.Tag Is cTable Then Return n
        Return Nothing
    End Function

    Private Sub mnuConfigTable_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuConfigTable.Click
        MenuCommand(sender, Sub()
                                Dim n As TreeNode = SelectedTableNode()
                                If n Is Nothing Then Exit Sub
                                Dim tbl As cTable = n.Tag
                                ' The current MaxRows is offered as the default.
                                Dim s As String = InputBox("Rows of " & n.Text & " on the page:", sender.Text, CStr(tbl.MaxRows))
                                ' Cancel, text, zero and negatives all leave MaxRows unchanged. A
                                ' decimal such as "2.5" passes IsNumeric, and CInt rounds it to
                                ' even, giving 2.
                                If IsNumeric(s) AndAlso CInt(s) > 0 Then tbl.MaxRows = CInt(s)
                            End Sub)
    End Sub

    ''' <summary>One to Many / Many to Many Link to the table named by the item: the selected table is linked to it.</summary>
    Private Sub TableLink_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnu1.Click, mmnu1.Click
        MenuCommand(sender, Sub()
                                Dim n As TreeNode = SelectedTableNode()
                                If n Is Nothing Then Exit Sub
                                Dim tbl As cTable = n.Tag
                                ' Only root nodes are searched, and a table is matched by the menu
                                ' item's text. A table never links to itself.
                                For Each t As TreeNode In TreeView1.Nodes
                                    If t.Text = sender.Text AndAlso TypeOf t.Tag Is cTable AndAlso t IsNot n Then
                                        Dim bMany As Boolean = sender Is mmnu1
                                        If bMany Then
                                            ' The key name is used on both sides: linking to a
                                            ' table whose PKName is CustomerID sets Linkfield2 and
                                            ' LinkFK2 to CustomerID.
                                            tbl.LinkTable2 = t.Text : tbl.Linkfield2 = CType(t.Tag, cTable).PKName : tbl.LinkFK2 = tbl.Linkfield2 : tbl.LinkTableIndex2 = t.Index
                                        Else
                                            ' The index stored is the target's position when the
                                            ' link is made.
                                            tbl.LinkTable = t.Text : tbl.Linkfield = CType(t.Tag, cTable).PKName : tbl.LinkFK = tbl.Linkfield : tbl.LinkTableIndex = t.Index
                                        End If
                                        ' Gives, for example, "One to Many Link to
                                        ' Customer.CustomerID(2)". If several root nodes share the
                                        ' name, each is linked in turn, the last one's values
                                        ' remain, and each adds a node.
                                        n.Nodes.Add(New TreeNode(IIf(bMany, "Many to Many", "One to Many") & " Link to " & t.Text & "." & CType(t.Tag, cTable).PKName & "(" & t.Index & ")"))
                                        n.Expand()
                                    End If
                                Next
                            End Sub)
    End Sub

    ''' <summary>Removes the selected table or column from the page builder; a column goes back to the column list.</summary>
    Private Sub mnuRemoveNode_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRemoveNode.Click
        MenuCommand(sender, Sub() RemoveBuilderNode())
    End Sub

    Private Sub btnDeleteColumn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDeleteColumn.Click
        ' The button removes only child nodes, so a table can go only through the menu.
        If TreeView1.SelectedNode IsNot Nothing AndAlso TreeView1.SelectedNode.Parent IsNot Nothing Then RemoveBuilderNode()
    End Sub

    Private Sub RemoveBuilderNode()
        Dim n As TreeNode = TreeView1.SelectedNode
        If n Is Nothing Then Exit Sub
        ' A child whose Tag is a String equal to its text goes back to tvColumns. Link nodes have
        ' no Tag and are just removed. Removing a table takes its columns with it without
        ' returning them.
        If n.Parent IsNot Nothing AndAlso TypeOf n.Tag Is String AndAlso n.Text = n.Tag Then
            Dim c As New TreeNode(n.Text)
            ' Marked as btnNewColumn marks a column, checked and blue.
            c.Checked = True
            c.ForeColor = Color.Blue
            tvColumns.Nodes.Add(c)
        End If
        n.Remove()
    End Sub

    ''' <summary>A column typed in by name joins the column list (Add All Columns adds it to the table).</summary>
    Private Sub btnNewColumn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNewColumn.Click
        ' Spaces are stripped, so "Due Date" becomes DueDate. Cancel gives "" and stops.
        Dim sName As String = Replace(InputBox("Name of the new column:", "New Column"), " ", "")
        If sName = "" Then Exit Sub
        Dim c As New TreeNode(sName)
        c.Checked = True
        c.ForeColor = Color.Blue
        tvColumns.Nodes.Add(c)
    End Sub

    ''' <summary>Creates a table with the key and bookkeeping columns the page builder expects.</summary>
    Private Sub btnNewTable_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNewTable.Click
        ' Spaces and "]" are removed because the name goes inside square brackets, where a "]"
        ' would end the identifier. "Site Visit" gives [SiteVisit] with key [SiteVisitID].
        Dim sName As String = Replace(Replace(InputBox("Name of the new table:", "New Table"), " ", ""), "]", "")
        If sName = "" Then Exit Sub
        ' The key is a plain int with no identity, so rows must supply it. A result of 0 leaves
        ' the table list unchanged.
        If DBLink.InsertData("CREATE TABLE [" & sName & "] ([" & sName & "ID] int NOT NULL PRIMARY KEY, Active bit NULL, CreationUserID int NULL, CreationDateTime datetime NULL, BinderID int NULL)") = 0 Then Exit Sub
        cboTables.Items.Add(sName)
        cboTables.SelectedItem = sName
    End Sub

    Private Sub btnSelectAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSelectAll.Click, btnSelectNone.Click
        For Each c As TreeNode In tvColumns.Nodes
            ' One handler serves both buttons: Select All checks every column and Select None
            ' clears them.
            c.Checked = sender Is btnSelectAll
        Next
    End Sub

    ''' <summary>The data types matter only when the columns are added to the table itself.</summary>
    Private Sub chkAutoAdd_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkAutoAdd.CheckedChanged
        ' The type choices are enabled in step with the check box.
        For Each c As Control In New Control() {rbString, rbNumber, rbDate, rbBoolean, rbFK}
            c.Enabled = chkAutoAdd.Checked
        Next
        ' Called so the length box also follows the new check box state.
        DataType_CheckedChanged(sender, e)
    End Sub

    ''' <summary>Only a string column has a length.</summary>
    Private Sub DataType_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbString.CheckedChanged, rbNumber.CheckedChanged, rbDate.CheckedChanged, rbBoolean.CheckedChanged, rbFK.CheckedChanged
        ' Both conditions must hold. With auto-add on and Number chosen, the length box is
        ' disabled.
        txtColLength.Enabled = chkAutoAdd.Checked And rbString.Checked
    End Sub
#End Region

End Class
