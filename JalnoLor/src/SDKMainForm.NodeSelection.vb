' Handles what happens when a tree node is selected on the main MDI form: on a node's first
' selection it fills the node's children from database queries, then opens pages, attachments and
' master-index records in xmlForm MDI child windows. GetNewBlankForm supplies child forms by
' reusing inactive ones before creating new ones. OpenPage and GetMasterIndexForm first look for
' an open child showing the same page or page type, and otherwise build a form from the PageType
' XML template. MYfrmxml holds the current form: each path that opens a form sets it, and
' NodeSelected reads it to decide whether to reload that form or switch to another. Option Compare
' Text makes every string = and Select Case comparison here case-insensitive.
Option Compare Text
Imports Microsoft.Win32
Imports System.IO
Imports System.Drawing.Image
Imports System.Drawing.Imaging
Imports Microsoft.Ink
Imports Microsoft.Office.Interop
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports JalnoLor.ClientAssembly

Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form


#Region "Form Events"

    Private Sub mnuManageShortcuts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuManageShortcuts.Click

        ' Each click creates and shows a new, modeless shortcut window, so several can be open at
        ' once.
        Dim frmShortCuts As New frmNewShortCut
        frmShortCuts.Show()


    End Sub

    Private Sub mnuSelectTemplateDirectory_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSelectTemplateDirectory.Click

    End Sub



#End Region


#Region "Form Utility Procs"


    ''' <summary>
    ''' Returns Nothing when the trial has ended. Otherwise it returns an MDI child whose file name
    ''' matches sFilename, or the first inactive child, or a new xmlForm, checked in that order.
    ''' Every child is cast to xmlForm, so any other MDI child type would raise an
    ''' InvalidCastException.
    ''' </summary>
    Public Function GetNewBlankForm(Optional ByVal sFilename As String = "") As xmlForm
        Dim bLoadForm As Boolean
        If TrialEnd Then
            MsgBox("The Trial Period has ended.", MsgBoxStyle.Critical, "Cannot load form")
            Exit Function
        End If
        Dim bAvail As Boolean
        bLoadForm = True
        ' With no current form there is nothing to save, so the search for a reusable form starts
        ' directly.
        If MYfrmxml Is Nothing Then

        Else
            ' A visible current form is saved before a child is picked, because that form may be
            ' the inactive one handed back for reuse.
            If MYfrmxml.Visible = True Then
                bLoadForm = False
                ' We must be in editmode - not searchmode
                MYfrmxml.SaveDBData()
                If AppMode = DataAccessMode.IFPDAMode Or AppMode = DataAccessMode.Remote Then
                    MYfrmxml.SaveXMLData()
                End If
            End If
        End If
        Dim tmpForm As xmlForm
        Dim I As Integer
        bAvail = False
        If bLoadForm = True Then
        End If
        ' If we still have an mdichildform that has a filename that matches the one
        ' requested, then just return that one.
        If Len(sFilename) > 0 Then
            ' UBound of an empty MdiChildren array is -1, so neither loop runs when no child
            ' windows are open.
            For I = 0 To UBound(MdiChildren)
                tmpForm = MdiChildren(I)
                If sFilename = tmpForm.MyFileName Then
                    ' A matching form that is not active has its file names cleared so it behaves
                    ' as blank. An active match is returned unchanged.
                    If tmpForm.Active = False Then
                        tmpForm.MyFileName = ""
                        tmpForm.PageOneFileName = ""
                    End If
                    GetNewBlankForm = tmpForm
                    bAvail = True
                    ' Jumps past the search for inactive forms but still reaches the shared exit,
                    ' so MyMDIForm is set on this path too.
                    GoTo err_handler
                End If
            Next I
        End If
        For I = 0 To UBound(MdiChildren)
            tmpForm = MdiChildren(I)
            If tmpForm.Active = False Then
                GetNewBlankForm = tmpForm
                bAvail = True
                Exit For
            End If
        Next I

        If Not bAvail Then
            ' we cant find an available page so - make a new one
            GetNewBlankForm = New xmlForm

        End If
err_handler:
        ' Every path except the trial-ended exit sets this back-reference to the main form.
        GetNewBlankForm.MyMDIForm = Me
    End Function

    ''' <summary>
    ''' Opens the data-entry form for a master index. WhichForm is a code such as "MNI" or "MNI&gt;"
    ''' (the "&gt;" is stripped), which maps to the PageName "Person". Names that match no code pass
    ''' through unchanged as the PageName. An active child with the same PageTypeID is reused;
    ''' otherwise a new form is built from the template. A PKID above zero loads that record; the
    ''' default "0" leaves a new, empty record.
    ''' </summary>
    Public Sub GetMasterIndexForm(ByVal WhichForm As String, Optional ByVal PKID As String = "0", Optional ByVal iFillIndex As Integer = -1)
        Dim sSQL As String
        Dim ds As New DataSet
        WhichForm = Replace(WhichForm, ">", "")
        Select Case WhichForm
            Case "MNI"
                WhichForm = "Person"
            Case "MLI"
                WhichForm = "Address"
            Case "MBI"
                WhichForm = "Business"
            Case "OFF"
                WhichForm = "Offense"
            Case "ICD"
                WhichForm = "Disease"
            Case "MVI"
                WhichForm = "Vehicle"
            Case "MPI"
                WhichForm = "Property"
            Case "PPP"
                WhichForm = "Picture Page"
        End Select
        Dim PageTypeID As String
        ' Single quotes are doubled so a page name containing an apostrophe stays inside the SQL
        ' string literal.
        sSQL = "Select XMLString, PageTypeID from PageType where Active = 1 and PageName = '" & Replace(WhichForm, "'", "''") & "'"
        ds = DBLink.GetDataset(sSQL)
        If ds.Tables(0).Rows.Count > 0 Then
            ' Column 1 is PageTypeID and column 0 is the XML template, following the order of the
            ' Select list.
            PageTypeID = ds.Tables(0).Rows(0).Item(1)
            Dim frmTest As xmlForm
            For Each frmTest In Me.MdiChildren
                If frmTest.PageTypeID = PageTypeID And frmTest.Active Then
                    ' just show it
                    frmTest.Hide()
                    frmTest.WindowState = FormWindowState.Maximized
                    frmTest.BringToFront()
                    ' The return buttons stay visible when the reused form was opened earlier with
                    ' a calling index (oCallingIndex > 0), even if this call passes none. Calling
                    ' index, calling form and folder are overwritten only when a new iFillIndex is
                    ' given.
                    If Not MYfrmxml Is Nothing And (iFillIndex > -1 Or frmTest.oCallingIndex > 0) Then
                        frmTest.btnSaveReturn.Visible = True
                        frmTest.btnCancelReturn.Visible = True
                        frmTest.btnNew.Visible = True
                        If iFillIndex > -1 Then
                            frmTest.oCallingIndex = iFillIndex
                            frmTest.oCallingForm = frmxml
                            frmTest.FolderID = MYfrmxml.FolderID
                        End If
                    Else
                        frmTest.btnSaveReturn.Visible = False
                        frmTest.btnCancelReturn.Visible = False
                        frmTest.btnNew.Visible = False
                        frmTest.FolderID = 0
                    End If
                    MYfrmxml = frmTest
                    ' Exceptions from Show are swallowed so that the record below is still loaded
                    ' into the reused form.
                    Try
                        frmTest.Show()
                    Catch

                    End Try
                    ' PKID is a String, so VB converts it to a number for this test. "0" or a
                    ' negative value clears PKID to start a new record.
                    If PKID > 0 Then
                        frmTest.PKID = PKID
                        frmTest.GetDBData()
                    Else
                        frmTest.PKID = 0
                    End If
                    frmTest = Nothing
                    PageTypeID = Nothing

                    ' Returns after the reused form is set up, so no second form is built for the
                    ' same page type.
                    Exit Sub
                End If
            Next
            Dim xT As xmlForm
            ' No file name is passed, so the first inactive child is reused if one exists.
            xT = GetNewBlankForm()
            Dim xString As String
            xString = ds.Tables(0).Rows(0).Item(0)
            ' Unlike the reuse path, only a new iFillIndex enables the return buttons on a freshly
            ' built form.
            If Not MYfrmxml Is Nothing And iFillIndex > -1 Then
                xT.oCallingIndex = iFillIndex
                xT.oCallingForm = frmxml
                xT.FolderID = MYfrmxml.FolderID
                xT.btnSaveReturn.Visible = True
                xT.btnCancelReturn.Visible = True
                xT.btnNew.Visible = True
            Else
                xT.btnSaveReturn.Visible = False
                xT.btnCancelReturn.Visible = False
                xT.btnNew.Visible = False
                xT.FolderID = 0
            End If
            ' The new form becomes the current form before it is configured from the template XML
            ' and attached to this MDI parent.
            MYfrmxml = xT
            MYfrmxml.SetUpForm()

            MYfrmxml.PageTypeID = PageTypeID
            MYfrmxml.MdiParent = Me
            MYfrmxml.ReadXMLT(xString, False, True)
            ' The caption is the mapped page name, so "MNI" gives the caption "Person".
            MYfrmxml.Text = WhichForm
            If PKID > 0 Then
                MYfrmxml.PKID = PKID
                MYfrmxml.GetDBData()
            Else
                MYfrmxml.PKID = 0
            End If

            MYfrmxml.Show()

        Else
            ' Reached when no active PageType row has that PageName.
            MsgBox("Cannot find data entry form to add new " & WhichForm)
        End If
    End Sub

#End Region


#Region "NewNodeSelectedProcs"

    ''' <summary>
    ''' Handles a node chosen in one of the trees. On its first selection a node is filled with
    ''' children chosen by its NodeType, and only page nodes reopen on later selections. Case and
    ''' binder nodes then open their linked page, and master-index nodes route to the matching index
    ''' form.
    ''' </summary>
    Public Sub NodeSelected(ByVal tv As TreeView, ByVal eNode As TreeNode)
        If tv.Name = "tvCases" Then
            ' The root of tvCases never triggers a query, whether or not it has children.
            If eNode.Parent Is Nothing Then
                ' we are the root node and it is already filled so exit
                If eNode.GetNodeCount(False) = 0 Then
                    ' if the node is the special node because
                    ' another user is part of this case - don't do anything
                End If
                Exit Sub
            End If
        End If
        Dim NI As New NodeInfo
        NI = eNode.Tag
        Dim NT As NodeType
        NT = NI.NodeType
        ' GetNodeCount(False) counts direct children only. Zero means the node has not been
        ' filled, so each node is queried once. A node whose queries returned no rows is queried
        ' again every time it is selected.
        If eNode.GetNodeCount(False) = 0 Then
            Dim sSQL As String
            Select Case NT

                ' A personnel node lists the folders its user is assigned to (assignment types 0
                ' and 1), ordered by assignment type, as case nodes.
                Case nodetype.oPersonnel
                    sSQL = "Select F.FolderID, F.Foldername, F.FolderTypeID, FA.AssignmentType" & _
                                " from Folder F, FolderAssignment FA " & _
                                " where FA.FolderID = F.FolderID and FA.UsersID = " & NI.PK & " and " & _
                                "(FA.AssignmentType = 0 or FA.AssignmentType = 1) " & _
                                " and FA.Active = 1 and F.Active = 1 Order by FA.AssignmentType"
                    FillNodeWithSQL(sSQL, eNode, NodeType.oCase)

                Case nodetype.oUser
                    ' get the personnel attached to the selected user
                    sSQL = "Select U.UsersID, U.FullName + isnull(' ' + U.BadgeNumber,''), AssignedCount, WorkingCount" & _
                                " from Users U, GroupUsers GU where GU.GroupsID = " & NI.PK & " and U.UsersID = GU.UsersID and U.Active = 1 and GU.Active = 1 "
                    FillNodeWithSQL(sSQL, eNode, NodeType.oPersonnel)
                Case nodetype.oLabel
                    ' get the parent folder - because the label is inside a folder - and see if it has this tag
                    Dim pNode As New TreeNode
                    ' Walks up through the ancestors and selects the first one whose text equals
                    ' the label's text. If none matches, the label just falls through to be
                    ' expanded.
                    pNode = eNode
                    While Not pNode.Parent Is Nothing
                        pNode = pNode.Parent
                        If pNode.Text = eNode.Text Then
                            tv.SelectedNode = pNode
                            pNode = Nothing
                            Exit Sub
                        End If
                    End While


                ' Case nodes get their binders sorted by name, then the case's attachments, then
                ' its involvements.
                Case nodetype.oCase
                    ' Show all the binders in the case
                    sSQL = "Select B.BinderID, B.Fullname, B.BinderTypeID, B.PageTypeID, B.PageID" & _
                               " from Binder B, FolderBinder FB " & _
                               " where B.BinderID = FB.BinderID and B.Active = 1 and FB.Active = 1 and FB.FolderID  = " & NI.PK.ToString & " Order by B.FullName Asc"

                    FillNodeWithSQL(sSQL, eNode, NodeType.oBinder)

                    ' Concatenating NT inserts the enum's numeric value, so attachments are keyed
                    ' by the parent's node type plus the parent's PK. The binder, page and
                    ' attachment branches use the same pattern.
                    sSQL = "Select AttachmentID, AttachmentName, AttachmentTypeID, BlobID " & _
                                " from Attachment where ParentTypeID  = " & NT & _
                                " and Active = 1 and ParentPK  = " & NI.PK.ToString
                    FillNodeWithSQL(sSQL, eNode, NodeType.oAttachment)
                    Call GetCaseInvolvements(eNode, NI.FolderID)
                Case nodetype.oBlankPages
                    GetBlankPages(eNode)
                Case nodetype.oBinder
                    ' A binder lists its child binders, then only the first page (PageNumber = 1)
                    ' of each of its pages, then its attachments.
                    sSQL = "Select B.BinderID, B.Fullname, B.BinderTypeID" & _
                               " from Binder B, BinderBinder BB " & _
                               " where B.BinderID = BB.ChildBinderID and B.Active = 1 and BB.Active = 1 and BB.ParentBinderID  = " & NI.PK.ToString

                    FillNodeWithSQL(sSQL, eNode, NodeType.oBinder)

                    sSQL = "Select PageID, PageName, PageTypeID, InkType" & _
                               " from Page Where" & _
                               " BinderID  = " & NI.PK.ToString & " and Active = 1 and PageNumber = 1"

                    FillNodeWithSQL(sSQL, eNode, NodeType.oPage)
                    sSQL = "Select AttachmentID, AttachmentName, AttachmentTypeID, BlobID " & _
                                " from Attachment where ParentTypeID  = " & NT & _
                                " and Active = 1 and ParentPK  = " & NI.PK.ToString
                    FillNodeWithSQL(sSQL, eNode, NodeType.oAttachment)
                    If Not eNode.Parent Is Nothing Then
                        ' A binder under a "Search Results" node in tvPages also gets the folders
                        ' that contain it, added as case nodes.
                        If tv.Name = "tvPages" And InStr(eNode.Parent.Text, "Search Results", CompareMethod.Text) > 0 Then
                            If InStr(eNode.Parent.Text, "Search Results", CompareMethod.Text) > 0 Then
                                ' This is a temporary node - not saved in DB
                                sSQL = "Select Distinct F.FolderID, F.FolderName, F.FolderTypeID" & _
                                                " from Folder F, FolderBinder FB Where F.FolderID  = FB.FolderID" & _
                                                " and F.Active = 1 and FB.Active = 1 and FB.BinderID = " & NI.PK.ToString

                                FillNodeWithSQL(sSQL, eNode, NodeType.oCase)
                            End If
                        End If
                    End If
                Case nodetype.oPage
                    OpenPage(eNode)
                    ' Page attachments also read CommentsText, which the other attachment queries
                    ' leave out.
                    sSQL = "Select AttachmentID, AttachmentName, AttachmentTypeID, BlobID, CommentsText " & _
                                " from Attachment where ParentTypeID  = " & NT & _
                                " and Active = 1 and ParentPK  = " & NI.PK.ToString
                    FillNodeWithSQL(sSQL, eNode, NodeType.oAttachment)

                Case nodetype.oAttachment
                    ' First check if this is an external file ref
                    If tv.Name = "tvPages" Then
                    Else
                        ' A non-empty sExtra is the path of an external file, which the shell
                        ' opens with its associated program. A missing file only shows a message.
                        If Len(NI.sExtra) > 0 Then
                            If io.File.Exists(NI.sExtra) Then
                                Process.Start(NI.sExtra)
                            Else
                                MsgBox("The file " & NI.sExtra & " cannot be found!", MsgBoxStyle.Exclamation, "File not found")
                            End If
                        Else
                            ' if we click on an attachment under a page - get all the pages in that doc/attachment
                            sSQL = "Select AttachmentID, AttachmentName, AttachmentTypeID, BlobID " & _
                                        " from Attachment where ParentTypeID  = " & NT & _
                                        " and Active = 1 and ParentPK  = " & NI.PK.ToString
                            FillNodeWithSQL(sSQL, eNode, NodeType.oAttachment)
                            OpenPage(eNode)
                        End If
                    End If
                Case nodetype.oFavoriteLabel
                    FillFavorite(eNode)
                Case nodetype.oPictureLabel
                Case nodetype.oPicturePage
                Case nodetype.oLine
                Case nodetype.oFolder
                Case nodetype.oCustomSearch
                    ' Let's set it to run
                    FillNodeWithSQL(NI.sSQL, eNode, NI.IDType)
                Case NodeType.oBusiness, NodeType.oLocation, NodeType.oPerson, NodeType.oPicture, NodeType.oVehicle
                    GetChildNodes(eNode)

            End Select
            ' Expanding after the fill shows the new children straight away. A node with no
            ' children shows no change.
            If eNode.IsExpanded = False Then
                eNode.Expand()
            End If
        Else
            ' An already filled node reopens its form only if it is a page, and otherwise goes
            ' straight to the steps below.
            Select Case NT

                Case nodetype.oPage
                    OpenPage(eNode)
            End Select
        End If
        ' A case or binder node that carries a page ID or page type opens that page. The returned
        ' ID is stored back into the node's Tag so the next selection reopens the same page.
        ' Errors are swallowed so the index routing below still runs.
        Try
            Select Case NT
                Case nodetype.oCase
                    If NI.FBPageID > 0 Or NI.FPageTypeID > 0 Then
                        NI.FBPageID = OpenCasePage(NI.FBPageID, NI.FPageTypeID, NI.FolderID)
                        eNode.Tag = NI
                    End If
                Case nodetype.oBinder
                    If NI.FBPageID > 0 Or NI.BPageTypeID > 0 Then
                        NI.FBPageID = OpenBinderPage(NI.FBPageID, NI.BPageTypeID, NI.FolderID, NI.PK)
                        eNode.Tag = NI
                    End If
            End Select
        Catch ex As Exception
        End Try
        ' With no current form, a master-index node always opens its index form by code.
        If MYfrmxml Is Nothing Then
            Select Case NT
                Case nodetype.oBusiness
                    GetMasterIndexForm("MBI", NI.PK)
                Case nodetype.oPerson
                    GetMasterIndexForm("MNI", NI.PK)
                Case nodetype.oLocation
                    GetMasterIndexForm("MLI", NI.PK)
                Case nodetype.oPicture
                    GetMasterIndexForm("MPI", NI.PK)
                Case nodetype.oVehicle
                    GetMasterIndexForm("MVI", NI.PK)
                Case nodetype.oOffense
                    GetMasterIndexForm("OFF", NI.PK)
                Case nodetype.oIllnessInjury
                    GetMasterIndexForm("ICD", NI.PK)
            End Select
        Else
            Select Case NT
                Case nodetype.oPerson
                    ' When the current form is already in the matching index mode, it simply
                    ' reloads with the node's PK instead of opening another form.
                    If MYfrmxml.eIndexMode = IndexMode.MNI Then
                        MYfrmxml.PKID = NI.PK
                        MYfrmxml.GetDBData()
                    Else
                        GetMasterIndexForm("MNI", NI.PK)
                    End If
                Case nodetype.oBusiness
                    If MYfrmxml.eIndexMode = IndexMode.MBI Then
                        MYfrmxml.PKID = NI.PK
                        MYfrmxml.GetDBData()
                    Else
                        GetMasterIndexForm("MBI", NI.PK)
                    End If
                Case nodetype.oLocation
                    If MYfrmxml.eIndexMode = IndexMode.MLI Then
                        MYfrmxml.PKID = NI.PK
                        MYfrmxml.GetDBData()
                    Else
                        GetMasterIndexForm("MLI", NI.PK)
                    End If
                Case NodeType.oPicture
                    If MYfrmxml.eIndexMode = IndexMode.MPI Then
                        MYfrmxml.PKID = NI.PK
                        MYfrmxml.GetDBData()
                    Else
                        GetMasterIndexForm("MPI", NI.PK)
                    End If
                Case NodeType.oVehicle
                    If MYfrmxml.eIndexMode = IndexMode.MVI Then
                        MYfrmxml.PKID = NI.PK
                        MYfrmxml.GetDBData()
                    Else
                        GetMasterIndexForm("MVI", NI.PK)
                    End If
                Case NodeType.oOffense
                    If MYfrmxml.eIndexMode = IndexMode.Offense Then
                        MYfrmxml.PKID = NI.PK
                        MYfrmxml.GetDBData()
                    Else
                        GetMasterIndexForm("OFF", NI.PK)
                    End If
                Case NodeType.oIllnessInjury
                    If MYfrmxml.eIndexMode = IndexMode.ICD Then
                        MYfrmxml.PKID = NI.PK
                        MYfrmxml.GetDBData()
                    Else
                        ' "Disease" matches no code, so GetMasterIndexForm passes it through
                        ' unchanged and uses it as the PageName.
                        GetMasterIndexForm("Disease", NI.PK)
                    End If
                Case nodetype.oSavedSearch
                    ' A saved search runs only when the current form's page type equals the ID
                    ' stored in NI.BlobID. Its parameters come from sExtra, and LoadFromStructure
                    ' then runs the search.
                    If MYfrmxml.PageTypeID = NI.BlobID Then
                        ' Run the search
                        LoadSearchParameters(NI.sExtra)
                        MYfrmxml.LoadFromStructure(Nothing, "")
                    End If

            End Select
        End If
        NT = nodetype.oLabel
        NI = Nothing
        tv = Nothing
    End Sub

    ''' <summary>
    ''' Opens what a node refers to. Page and blank-page nodes open in a form built from the
    ''' template, attachments open for editing and may be stored as a new version, and person nodes
    ''' open their page. DoNotShow keeps the form hidden. NoData builds a page form without loading
    ''' or showing it.
    ''' </summary>
    Public Sub OpenPage(ByVal xNode As TreeNode, Optional ByVal DoNotShow As Boolean = False, Optional ByVal NoData As Boolean = False)
        Dim tmpForm As xmlForm
        Dim NI As New NodeInfo
        NI = xNode.Tag
        Select Case NI.NodeType
            Case nodetype.oPage, nodetype.oBlankPage
                ' The drawing toolbar and shape panels are hidden while a page form is in front.
                Panel5.Visible = False
                SplitterShapes.Visible = False
                tbDrawing.Visible = False
                If NI.NodeType = nodetype.oPage Then
                    ' Only an active child already holding this PageID is reused. Its ink
                    ' collector is set up again before it is shown.
                    For Each tmpForm In MdiChildren
                        If tmpForm.Active Then
                            If tmpForm.PageID = NI.PK Then
                                tmpForm.Hide()
                                tmpForm.WindowState = FormWindowState.Maximized
                                tmpForm.BringToFront()
                                MYfrmxml = tmpForm
                                MYfrmxml.SetupInkCollector()
                                ' Assigning InkMode its own value applies the current mode again
                                ' to the ink collector that was just set up.
                                MYfrmxml.InkMode = MYfrmxml.InkMode
                                If Not DoNotShow Then
                                    tmpForm.Show()
                                End If
                                Exit Sub
                            End If
                        End If
                    Next
                End If
                Dim rs As DataTable
                Dim sSQL As String
                ' For page nodes, IDType holds the PageTypeID whose XML template lays out the
                ' form.
                sSQL = "Select XMLString from PageType where Active = 1 and PageTypeID = " & NI.IDType.ToString
                rs = DBLink.GetDataTable(sSQL)
                If rs.Rows.Count > 0 Then
                    Dim xString As String = rs.Rows(0).Item(0)
                    ' GetNewBlankForm may save the form that was visible before it hands back a
                    ' child to reuse.
                    MYfrmxml = GetNewBlankForm
                    MYfrmxml.MdiParent = Me
                    MYfrmxml.SetUpForm()
                    MYfrmxml.FolderID = NI.FolderID

                    MYfrmxml.ReadXMLT(xString, False, True)
                    ' A blank page gets PageID 0, so it is not tied to any stored Page row.
                    If NI.NodeType = nodetype.oBlankPage Then
                        MYfrmxml.PageTypeID = NI.IDType
                        MYfrmxml.PageID = 0
                    Else
                        MYfrmxml.PageTypeID = NI.IDType
                        MYfrmxml.PageID = NI.PK
                    End If
                    xString = ""
                    MYfrmxml.Text = xNode.Text
                Else
                    Exit Sub
                End If
                If NI.NodeType = nodetype.oBlankPage Then
                    If Not DoNotShow Then
                        ' Show is tried a second time if it fails. A second failure is reported as
                        ' an out-of-memory error.
                        Try
                            MYfrmxml.Show()
                        Catch
                            Try
                                MYfrmxml.Show()
                            Catch
                                MsgBox("Out of memory error!", MsgBoxStyle.Critical)
                            End Try
                        End Try
                    End If
                Else
                    ' With NoData, the page form keeps only its template and is not shown here.
                    If Not NoData Then
                        sSQL = "Select XMLString, BinderID from Page where Active = 1 and PageID = " & NI.PK.ToString & " and PageNumber = 1"
                        rs = DBLink.GetDataTable(sSQL)
                        MYfrmxml.PageID = NI.PK
                        ' If no active first-page row exists, the form stays built but is never
                        ' shown.
                        If rs.Rows.Count > 0 Then
                            ' Appending "" turns a DBNull XMLString into an empty string, so Len
                            ' returns 0 instead of raising an error.
                            Dim xString As String = rs.Rows(0).Item(0) & ""
                            MYfrmxml.PageID = NI.PK
                            ' The BinderID column sets both PKID and BinderID.
                            MYfrmxml.PKID = rs.Rows(0).Item(1)
                            MYfrmxml.BinderID = rs.Rows(0).Item(1)
                            rs = Nothing
                            If Len(xString) > 0 Then
                                ' CopyFromLastPage is turned off so the saved page XML is loaded
                                ' as it is.
                                MYfrmxml.CopyFromLastPage = False
                                MYfrmxml.LoadXMLData(xString, True)
                                xString = ""
                            Else
                            End If
                            ' After the saved XML, the database values are read and prefill rules
                            ' applied, in that order, before the form is shown.
                            MYfrmxml.GetDBDataAlways()
                            MYfrmxml.GetDBData()
                            MYfrmxml.PrefillData()
                            If Not DoNotShow Then
                                MYfrmxml.Show()
                                MYfrmxml.Refresh()
                            End If
                            MYfrmxml.Text = xNode.Text
                        End If
                    End If
                End If
            Case nodetype.oAttachment
                Dim sBlobID As String
                Dim sSQL As String
                ' OpenAttachmentForEditing returns a blob ID. A different ID means the edited
                ' content was stored as a new blob.
                sBlobID = OpenAttachmentForEditing(NI.BlobID)
                If NI.BlobID <> sBlobID Then
                    NI.BlobID = sBlobID
                    xNode.Tag = NI
                    ' Decrementing Active retires the current row instead of deleting it, for
                    ' example 1 becomes 0, so queries filtered on Active = 1 skip it.
                    sSQL = "Update Attachment set Active = Active - 1 where AttachmentID  =  " & NI.PK
                    DBLink.UpdateData(sSQL, False)
                    Dim PNI As NodeInfo
                    ' The parent node's NodeInfo supplies ParentTypeID and ParentPK, so an
                    ' attachment node must have a parent.
                    PNI = xNode.Parent.Tag
                    ' The replacement row keeps the same AttachmentID, with Active 1, the current
                    ' user, server time, the node text (quotes doubled) as its name, and the new
                    ' blob.
                    sSQL = "Insert Into Attachment(AttachmentID,Active,CreationUserID,CreationDateTime,AttachmentName,AttachmentTypeID,ParentTypeID,ParentPK,BlobID) " & _
                        "Values (" & NI.PK & ",1," & cGlobVal.UserID & ",GetDate(),'" & _
                        Replace(xNode.Text, "'", "''") & "'," & NI.IDType & "," & _
                        PNI.NodeType & "," & PNI.PK & "," & NI.BlobID & ")"
                    DBLink.InsertData(sSQL)
                End If
            Case nodetype.oPerson
                ' Unlike the page path, any child with this PageID is reused, whether it is active
                ' or not.
                For Each tmpForm In MdiChildren
                    If tmpForm.PageID = NI.PK Then
                        tmpForm.Hide()
                        tmpForm.WindowState = FormWindowState.Maximized
                        tmpForm.BringToFront()
                        MYfrmxml = tmpForm
                        If Not DoNotShow Then
                            tmpForm.Show()
                        End If
                        Exit Sub
                    End If
                Next
                Dim rs As DataTable
                Dim sSQL As String
                sSQL = "Select XMLString from PageType where Active = 1 and PageTypeID = " & NI.IDType.ToString
                rs = DBLink.GetDataTable(sSQL)
                If rs.Rows.Count > 0 Then
                    Dim xString As String = rs.Rows(0).Item(0)
                    MYfrmxml = GetNewBlankForm
                    MYfrmxml.MdiParent = Me
                    MYfrmxml.PageTypeID = NI.IDType
                    MYfrmxml.FolderID = NI.FolderID

                    MYfrmxml.ReadXMLT(xString, False, True)
                    MYfrmxml.Text = xNode.Text
                Else
                    Exit Sub
                End If
                ' This query has no PageNumber filter, unlike the page path above.
                sSQL = "Select XMLString, BinderID from Page where Active = 1 and PageID = " & NI.PK.ToString
                rs = DBLink.GetDataTable(sSQL)
                MYfrmxml.PageID = NI.PK
                If rs.Rows.Count > 0 Then
                    Dim xString As String = rs.Rows(0).Item(0) & ""
                    MYfrmxml.PageID = NI.PK
                    MYfrmxml.PKID = rs.Rows(0).Item(1)
                    ' Either the saved XML or the database values are loaded here, never both.
                    If Len(xString) > 0 Then
                        MYfrmxml.LoadXMLData(xString, True)
                        xString = ""
                    Else
                        MYfrmxml.GetDBData()
                    End If
                    rs = Nothing
                    If Not DoNotShow Then
                        MYfrmxml.Show()
                    End If
                    MYfrmxml.Text = xNode.Text
                End If

        End Select

    End Sub

#End Region


End Class
