Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports System.IO
Imports Microsoft.Office.Interop

''' <summary>
''' Main-window pieces the menus, the host and the trees call: saving the current form, toolbar and
''' zoom, settings, favorite forms, the favorite and search trees of the database modes.
''' </summary>
Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>The document window the main window works on.</summary>
    Public MYfrmxml As xmlForm
    ''' <summary>A second document window (the form data is copied from).</summary>
    Public OtherXMLForm As xmlForm
    ''' <summary>Save EVLADOR inspection (shown only where the inspection module is set up).</summary>
    Friend WithEvents mnuSaveEVLADORInspection As New MenuItem("Save Inspection")

    ''' <summary>
    ''' Saves the form under its own file name; a template (.ActFrm) or an unnamed form goes
    ''' through Save As so that the template is not overwritten.
    ''' </summary>
    Public Sub SaveTheForm(ByVal frm As xmlForm)
        If frm Is Nothing Then Exit Sub
        If Len(frm.MyFileName) = 0 OrElse LCase(Path.GetExtension(frm.MyFileName)) = ".actfrm" Then
            MYfrmxml = frm
            SaveAs()
        Else
            ' As in Save As, the form is written only when Valid is 0; a form with a script works it out first.
            If Len(frm.FormScript) > 0 Then frm.RunValidationScript()
            If frm.Valid <> 0 Then Exit Sub
            frm.SaveActInk(frm.MyFileName)
            frm.bDirty = False
        End If
    End Sub

    ''' <summary>Shows (True) or hides the top toolbar.</summary>
    Public Sub HideTopToolbar(ByVal bVisible As Boolean)
        ToolBar1.Visible = bVisible
    End Sub

    ''' <summary>The View menu's Hide Toolbar item: the toolbar shows while the item is unchecked.</summary>
    Public Sub HideToolbar()
        ToolBar1.Visible = Not mnuHideToolbar.Checked
    End Sub

    ''' <summary>Applies the zoom in cboZoom ("125%") to the current form (1 = 100%).</summary>
    Public Sub ZoomForm()
        If MYfrmxml Is Nothing Then Exit Sub
        Dim sZoom As String = Replace(cboZoom.Text, "%", "")
        If IsNumeric(sZoom) AndAlso Val(sZoom) > 0 Then MYfrmxml.Zoom(CSng(Val(sZoom) / 100), True)
    End Sub

    ''' <summary>Saves the window's options: zoom, hidden toolbar, window state.</summary>
    Public Sub SaveSettings()
        SaveSetting("JalnoLor", "Options", "Zoom", cboZoom.Text)
        SaveSetting("JalnoLor", "Options", "HideToolbar", CStr(mnuHideToolbar.Checked))
        If Me.WindowState <> FormWindowState.Minimized Then SaveSetting("JalnoLor", "Options", "WindowState", CStr(CInt(Me.WindowState)))
    End Sub

    ''' <summary>Reads back what SaveSettings saved.</summary>
    Public Sub GetSettings()
        cboZoom.Text = GetSetting("JalnoLor", "Options", "Zoom", cboZoom.Text)
        mnuHideToolbar.Checked = CBool(GetSetting("JalnoLor", "Options", "HideToolbar", "False"))
        HideToolbar()
        Me.WindowState = CType(CInt(GetSetting("JalnoLor", "Options", "WindowState", CStr(CInt(FormWindowState.Maximized)))), FormWindowState)
    End Sub

    ''' <summary>
    ''' Chooses the template of favorite form sNumber (setting FavoriteForms\Form&lt;n&gt;).
    ''' </summary>
    Public Sub SetFavoriteForm(ByVal sNumber As String)
        Dim dlg As New OpenFileDialog
        dlg.Filter = "Templates|*.ActFrm"
        dlg.Title = "Choose Form #" & sNumber
        dlg.InitialDirectory = GetSetting("JalnoLor", "Options", "TemplatePath", "")
        dlg.FileName = GetSetting("JalnoLor", "FavoriteForms", "Form" & sNumber, "")
        If dlg.ShowDialog() = DialogResult.OK Then
            SaveSetting("JalnoLor", "FavoriteForms", "Form" & sNumber, dlg.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Makes a PDF of the current form and mails it through Outlook (shown for editing unless
    ''' bSend is True).
    ''' </summary>
    Public Sub SendEmailAsPDFPackage(ByVal sTo As String, ByVal sBody As String, ByVal sSubject As String, ByVal sFileName As String, ByVal bSend As Boolean)
        If MYfrmxml Is Nothing Then Exit Sub
        Try
            If Len(sFileName) = 0 Then sFileName = Path.Combine(Path.GetTempPath(), Path.GetFileNameWithoutExtension(MYfrmxml.MyFileName & "") & ".pdf")
            If Path.GetFileNameWithoutExtension(sFileName) = "" Then sFileName = Path.Combine(Path.GetTempPath(), "Form.pdf")
            MYfrmxml.MakePDF(sFileName, 0, Nothing)
            Dim oApp As New Outlook.Application
            Dim mail As Outlook.MailItem = oApp.CreateItem(Outlook.OlItemType.olMailItem)
            mail.Attachments.Add(sFileName)
            mail.Subject = IIf(Len(sSubject) > 0, sSubject, Path.GetFileName(sFileName))
            mail.Body = sBody
            mail.To = sTo
            If bSend Then mail.Send() Else mail.Display()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Email Error")
        End Try
    End Sub

    ''' <summary>Opens the page PageID (by its page type) in a document window.</summary>
    Public Sub OpenPage(ByVal PageID As Single)
        Dim dt As DataTable = DBLink.GetDataTable("Select PageTypeID, PageName, BinderID from Page where Active = 1 and PageID = @PageID", New SqlParameter("@PageID", PageID))
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub
        Dim NI As New NodeInfo
        NI.NodeType = ClientAssembly.NodeType.oPage
        NI.PK = CStr(PageID)
        NI.IDType = CInt(dt.Rows(0).Item("PageTypeID"))
        Dim xNode As New TreeNode(dt.Rows(0).Item("PageName") & "")
        xNode.Tag = NI
        OpenPage(xNode)
    End Sub

#Region "Favorite and search trees (database modes)"
    Private Function UserParameter() As SqlParameter
        Return New SqlParameter("@UserID", cGlobVal.UserID & "")
    End Function

    ''' <summary>The user's favorite categories as nodes of tvFavorites (opened by FillFavorite).</summary>
    Public Sub PopulateFavoriteTree()
        tvFavorites.Nodes.Clear()
        Dim dt As DataTable = DBLink.GetDataTable("Select FavoritesID, FavoriteName from Favorites where Active = 1 and (UserID = @UserID or GlobalBit = 1) order by FavoriteName", UserParameter())
        If dt Is Nothing Then Exit Sub
        For Each dr As DataRow In dt.Rows
            Dim NI As New NodeInfo
            NI.NodeType = ClientAssembly.NodeType.oFavoriteLabel
            NI.PK = dr("FavoritesID") & ""
            Dim n As New TreeNode(dr("FavoriteName") & "")
            n.Tag = NI
            n.ForeColor = Color.Blue
            n.Nodes.Add("")
            tvFavorites.Nodes.Add(n)
        Next
    End Sub

    ''' <summary>The user's saved searches as nodes of tvFavorites; expanding one runs its SQL.</summary>
    Public Sub PopulateFavoriteTreeSearches()
        Dim dt As DataTable = DBLink.GetDataTable("Select FavoriteSearchID, FavoriteName, sSQL, IDType from FavoriteSearch where Active = 1 and (UserID = @UserID or GlobalBit = 1) order by FavoriteName", UserParameter())
        If dt Is Nothing Then Exit Sub
        For Each dr As DataRow In dt.Rows
            Dim NI As New NodeInfo
            NI.NodeType = ClientAssembly.NodeType.oCustomSearch
            NI.PK = dr("FavoriteSearchID") & ""
            NI.sSQL = dr("sSQL") & ""
            NI.IDType = Val(dr("IDType") & "")
            Dim n As New TreeNode(dr("FavoriteName") & "")
            n.Tag = NI
            n.ForeColor = Color.DarkGreen
            n.Nodes.Add("")
            tvFavorites.Nodes.Add(n)
        Next
    End Sub

    ''' <summary>Fills a favorite category node with its items.</summary>
    Public Sub FillFavorite(ByVal eNode As TreeNode)
        Dim NI As NodeInfo = eNode.Tag
        eNode.Nodes.Clear()
        Dim dt As DataTable = DBLink.GetDataTable("Select ItemID, ItemText, ItemType, IDType, FolderID from FavoriteItem where Active = 1 and FavoriteID = @FavoriteID", New SqlParameter("@FavoriteID", NI.PK))
        If dt Is Nothing Then Exit Sub
        For Each dr As DataRow In dt.Rows
            Dim ItemInfo As New NodeInfo
            ItemInfo.PK = dr("ItemID") & ""
            ItemInfo.NodeType = CType(Val(dr("ItemType") & ""), ClientAssembly.NodeType)
            ItemInfo.IDType = Val(dr("IDType") & "")
            ItemInfo.FolderID = dr("FolderID") & ""
            Dim n As New TreeNode(dr("ItemText") & "")
            n.Tag = ItemInfo
            eNode.Nodes.Add(n)
        Next
    End Sub

    ''' <summary>
    ''' Fills a master-index node (person, business, location, picture, vehicle) with the pages
    ''' related to it (PageRelation).
    ''' </summary>
    Public Sub GetChildNodes(ByVal eNode As TreeNode)
        Dim NI As NodeInfo = eNode.Tag
        eNode.Nodes.Clear()
        Dim dt As DataTable = DBLink.GetDataTable("Select P.PageID, P.PageName, P.PageTypeID from PageRelation R inner join Page P on P.PageID = R.ChildID where P.Active = 1 and R.Active = 1 and R.ParentID = @PageID", New SqlParameter("@PageID", NI.PK))
        If dt Is Nothing Then Exit Sub
        For Each dr As DataRow In dt.Rows
            Dim PageInfo As New NodeInfo
            PageInfo.NodeType = ClientAssembly.NodeType.oPage
            PageInfo.PK = dr("PageID") & ""
            PageInfo.IDType = Val(dr("PageTypeID") & "")
            PageInfo.FolderID = NI.FolderID
            Dim n As New TreeNode(dr("PageName") & "")
            n.Tag = PageInfo
            eNode.Nodes.Add(n)
        Next
    End Sub

    ''' <summary>
    ''' Fills the search fields of the current form from a saved search ("alias=value|alias=value").
    ''' </summary>
    Public Sub LoadSearchParameters(ByVal sParameters As String)
        If MYfrmxml Is Nothing Then Exit Sub
        For Each sPair As String In Split(sParameters & "", "|")
            Dim i As Integer = InStr(sPair, "=")
            If i > 1 Then MYfrmxml.AddDataByAliasName(Mid(sPair, 1, i - 1), Mid(sPair, i + 1))
        Next
    End Sub

    ''' <summary>
    ''' Adds a blank-page node for the page type of tParent under tNewNode; when bCreatePage is
    ''' True the current form is that page and the node stands for it.
    ''' </summary>
    Public Sub CreateBlankPage(ByVal tNewNode As TreeNode, ByVal tParent As TreeNode, ByVal bCreatePage As Boolean)
        Dim ParentInfo As NodeInfo = tParent.Tag
        Dim NI As New NodeInfo
        NI.NodeType = ClientAssembly.NodeType.oBlankPage
        NI.IDType = ParentInfo.IDType
        NI.FolderID = ParentInfo.FolderID
        NI.PK = "0"
        Dim n As New TreeNode(tParent.Text)
        n.Tag = NI
        tNewNode.Nodes.Add(n)
        If bCreatePage AndAlso Not MYfrmxml Is Nothing Then
            NI.PK = MYfrmxml.PageID & ""
            NI.NodeType = ClientAssembly.NodeType.oPage
            n.Tag = NI
        End If
    End Sub
#End Region

End Class
