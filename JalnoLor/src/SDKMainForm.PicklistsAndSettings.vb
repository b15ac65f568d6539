' Builds parts of the main MDI form at run time and keeps its option settings, picklists and
' global values. Buttons made here send their clicks to NewControl_Click, which passes the
' button's Tag to ABC's pre- and post-click calls, and the menu handlers pass the menu text the
' same way. Settings go through GetSetting/SaveSetting or the local-machine helpers, and the
' password goes through Encrypt and Decrypt. Picklists live in the shared allPicklists array:
' CreateXMLPicklist rebuilds it from a file, and CreatePicklist and CreatePicklistWithQuery
' replace or append one entry by name. Option Compare Text makes every string = and <> in the file
' ignore case, including the control-name and form-name checks.
Option Compare Text
Imports System.EventArgs
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Data
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Windows.Forms
Imports System.Xml
Imports Microsoft.Office.Interop
Imports Microsoft.Win32
Imports Rebex.Net
Imports Rebex
Imports System.Timers
Imports System.Xml.XPath
Imports Microsoft.Ink
Imports nsoftware.IPWorksZip
Imports nsoftware

Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates a button at the given bounds and hosts it either in the named top-level control or
    ''' on the form itself. Its Tag carries sFieldname, which NewControl_Click later hands to ABC.
    ''' Anchor arrives as an Integer and is assigned straight to the AnchorStyles property. Errors
    ''' are swallowed, and the function returns Nothing because no value is ever assigned.
    ''' </summary>
    Friend Function AddButtonToMainForm(ByVal sCaption As String, ByVal sFieldname As String, ByVal iLeft As Integer, ByVal iTop As Integer, ByVal iWidth As Integer, ByVal iHeight As Integer, ByVal Anchor As Integer, ByVal ParentControlName As String)
        Try

            Dim cMenuButton As New System.Windows.Forms.Button
            cMenuButton.Text = sCaption
            cMenuButton.Tag = sFieldname
            cMenuButton.Width = iWidth
            cMenuButton.Top = iTop
            cMenuButton.Left = iLeft
            cMenuButton.Height = iHeight
            cMenuButton.Anchor = Anchor
            cMenuButton.Visible = True
            cMenuButton.BringToFront()
            ' Only direct children of the form are searched. When no child matches the name, or
            ' the name is empty, the loop ends and the button goes onto the form itself.
            If Len(ParentControlName) > 0 Then
                Dim CTRL As Control
                For Each CTRL In Me.Controls
                    If CTRL.Name = ParentControlName Then
                        CTRL.Controls.Add(cMenuButton)
                        ' The click handler is attached in both branches, so the button reaches
                        ' NewControl_Click wherever it is hosted.
                        AddHandler cMenuButton.Click, AddressOf Me.NewControl_Click
                        Exit Function
                    End If
                Next

            End If
            Me.Controls.Add(cMenuButton)
            AddHandler cMenuButton.Click, AddressOf Me.NewControl_Click
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Creates a panel at the given bounds. Its Name is set so that a later AddButtonToMainForm
    ''' call can use it as ParentControlName. Dock is an Integer assigned to the DockStyle property.
    ''' Errors are swallowed.
    ''' </summary>
    Friend Function AddPanelToMainForm(ByVal iLeft As Integer, ByVal iTop As Integer, ByVal iWidth As Integer, ByVal iHeight As Integer, ByVal Anchor As Integer, ByVal Dock As Integer, ByVal ControlName As String)
        Try

            Dim cMenuButton As New System.Windows.Forms.Panel
            cMenuButton.Width = iWidth
            cMenuButton.Top = iTop
            cMenuButton.Left = iLeft
            cMenuButton.Height = iHeight
            cMenuButton.Name = ControlName
            cMenuButton.Anchor = Anchor
            cMenuButton.Dock = Dock
            cMenuButton.Visible = True
            cMenuButton.BringToFront()
            Me.Controls.Add(cMenuButton)
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Shared click target for every button made by AddButtonToMainForm. The sender is cast to
    ''' Button, so only buttons may be routed here.
    ''' </summary>
    Friend Sub NewControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim cbtn As System.Windows.Forms.Button
        cbtn = CType(sender, System.Windows.Forms.Button)
        Dim bCancel As Boolean
        ' bCancel starts False. The post-click call runs only when it is still False after the
        ' pre-click call returns.
        ABC.ButtonPreClickEvent(cbtn.Tag, bCancel)
        If Not bCancel Then
            ABC.ButtonPostClickEvent(cbtn.Tag)
        End If
    End Sub

    Private Sub mnuUploadDownload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuUploadDownload.Click
        Dim bCancel As Boolean
        ' sender.Text is late-bound, and the visible menu caption serves as the identifier ABC
        ' receives. Nothing else happens on this menu apart from the pre/post pair.
        ABC.MenuPreClick(sender.Text, bCancel)
        If bCancel Then

        Else
            ABC.MenuPostClickEvent(sender.Text)

        End If
    End Sub

    Private Sub cboZoom_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboZoom.TextChanged
        ' Runs on every text change, so typing a zoom value calls ZoomForm once per keystroke.
        ZoomForm()
    End Sub

    Private Sub mnuConfigureOfficeEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuConfigureOfficeEmail.Click
        Dim oc As New mnuOfficeEmail
        ' Modal, so control returns here only after the dialog closes.
        oc.ShowDialog()
    End Sub
    Public Property EmailClient() As String
        Get
            ' Stored with the VB per-user settings functions. When nothing has been saved yet,
            ' "Outlook" is returned.
            Return GetSetting("JalnoLor", "Options", "EmailClient", "Outlook")
        End Get
        Set(ByVal Value As String)
            SaveSetting("JalnoLor", "Options", "EmailClient", Value)
        End Set
    End Property
    Public Property YahooPassword() As String
        Get
            Dim sPWD As String
            ' An empty stored value is returned as "" without calling Decrypt. Any other value is
            ' decrypted, so it must have been written through the setter, which stores only
            ' Encrypt output.
            sPWD = GetSetting("JalnoLor", "Options", "YahooPassword", "")
            If Len(sPWD) > 0 Then
                Return Decrypt(sPWD)
            Else
                Return ""
            End If

        End Get
        Set(ByVal Value As String)
            Dim sPWD As String
            sPWD = Encrypt(Value)
            SaveSetting("JalnoLor", "Options", "YahooPassword", sPWD)
        End Set
    End Property
    Public Property YahooUserName() As String
        Get
            Dim sPWD As String
            sPWD = GetSetting("JalnoLor", "Options", "YahooUserName", "")
            ' Surrounding spaces are stripped on read only; the setter stores the value as given.
            sPWD = Trim(sPWD)
            Return sPWD
        End Get
        Set(ByVal Value As String)
            SaveSetting("JalnoLor", "Options", "YahooUserName", Value)
        End Set
    End Property
    Public Property YahooDomain() As String
        Get
            Dim sPWD As String
            sPWD = GetSetting("JalnoLor", "Options", "YahooDomain", "")
            sPWD = Trim(sPWD)
            Return sPWD
        End Get
        Set(ByVal Value As String)
            SaveSetting("JalnoLor", "Options", "YahooDomain", Value)
        End Set
    End Property
    Public Property OfficeEmail() As String
        Get
            Dim sTMP As String
            Dim oc As mnuOfficeEmail
            ' An empty read opens the mnuOfficeEmail dialog once and reads the local machine
            ' settings again; when that dialog stored no value, "" is returned.
            Do While sTMP = ""
                ' Unlike the per-user values above, this one and SMTP go through the local-machine
                ' helpers.
                sTMP = GetLocalmachineRegistrySetting("JalnoLor", "Options", "OfficeEmail", "")
                If sTMP = "" Then
                    If oc IsNot Nothing Then Exit Do
                    oc = New mnuOfficeEmail
                    oc.ShowDialog()
                End If
            Loop
            Return sTMP
        End Get
        Set(ByVal Value As String)
            SaveLocalmachineRegistrySetting("JalnoLor", "Options", "OfficeEmail", Value)
        End Set
    End Property
    Public Property SMTP() As String
        Get
            Return GetLocalmachineRegistrySetting("JalnoLor", "Options", "SMTP", "")
        End Get
        Set(ByVal Value As String)
            SaveLocalmachineRegistrySetting("JalnoLor", "Options", "SMTP", Value)
        End Set
    End Property

    Private Sub mnuDutch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDutch.Click
        Dim bCancel As Boolean
        ABC.MenuPreClick(sender.Text, bCancel)
        If bCancel Then

        Else
            ' The setting is written before ChooseLanguage runs, and the post-click notification
            ' comes last. The Portugues handler below uses the same order.
            SaveSetting("JalnoLor", "Options", "Language", "Dutch")
            ChooseLanguage()
            ABC.MenuPostClickEvent(sender.Text)
        End If
    End Sub

    Private Sub mnuPortugues_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPortugues.Click
        Dim bCancel As Boolean
        ABC.MenuPreClick(sender.Text, bCancel)
        If bCancel Then

        Else
            SaveSetting("JalnoLor", "Options", "Language", "Portugues")
            ChooseLanguage()
            ABC.MenuPostClickEvent(sender.Text)
        End If
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        MYfrmxml.CopyFilltexts()
    End Sub

    Private Sub mnuShowKeyboardInEditPanel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShowKeyboardInEditPanel.Click
        mnuShowKeyboardInEditPanel.Checked = Not mnuShowKeyboardInEditPanel.Checked
    End Sub

    Private Sub mnuNumericFields_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNumericFields.Click
        ' Every MDI child whose Name compares equal to "xmlForm" is cast and refreshed, so open
        ' forms are redrawn right after the check state flips. mnuTextFields does the same.
        mnuNumericFields.Checked = Not mnuNumericFields.Checked
        Dim frm As xmlForm
        For Each frmm As Form In Me.MdiChildren
            If CType(frmm, xmlForm).Name = "xmlForm" Then
                frm = CType(frmm, xmlForm)
                frm.RefreshForm()
            End If
        Next
    End Sub

    Private Sub mnuTextFields_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTextFields.Click
        mnuTextFields.Checked = Not mnuTextFields.Checked
        Dim frm As xmlForm
        For Each frmm As Form In Me.MdiChildren
            If CType(frmm, xmlForm).Name = "xmlForm" Then
                frm = CType(frmm, xmlForm)
                frm.RefreshForm()
            End If
        Next
    End Sub


    Private Sub mnuEnableCyberpad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEnableCyberpad.Click
        mnuEnableCyberpad.Checked = Not mnuEnableCyberpad.Checked
    End Sub


    Private Sub tvTemplates_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvTemplates.AfterSelect

    End Sub

    Private Sub tvFolders_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvFolders.AfterSelect

    End Sub

    Private Sub chkPinFavorites_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPinFavorites.CheckedChanged
        If chkPinFavorites.Checked Then
            ' Checked shows image 0 and unchecked shows image 1. chkRecycleForm below uses images
            ' 2 and 3 in the same way.
            chkPinFavorites.ImageIndex = 0
        Else
            chkPinFavorites.ImageIndex = 1
        End If
    End Sub

    Private Sub chkRecycleForm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRecycleForm.CheckedChanged
        If chkRecycleForm.Checked Then
            chkRecycleForm.ImageIndex = 2
        Else
            chkRecycleForm.ImageIndex = 3
        End If
    End Sub

    ''' <summary>
    ''' Replaces the whole allPicklists array from an XML file. The file's root is "picklists", each
    ''' "pick" child carries a name attribute, and each "r" row carries c1, c2, c3 and t. Any
    ''' failure, such as a missing file or a missing root, shows a critical message box, and the
    ''' array may be left partly filled.
    ''' </summary>
    Public Sub CreateXMLPicklist(ByVal sFileName As String)
        Try
            Dim xmlNL As XmlNodeList
            Dim xmlElem As XmlElement
            Dim xmlElem2 As XmlElement
            Dim xmlNL2 As XmlNodeList
            Dim idx As Integer
            Dim idx2 As Integer
            Dim iUpper As Integer
            Dim iUpper2 As Integer
            Dim xmlDoc As XmlDocument
            Dim xmlNode As XmlNode
            xmlDoc = New XmlDocument
            xmlDoc.Load(sFileName)
            xmlNode = xmlDoc.SelectSingleNode("picklists")
            xmlNL = xmlNode.SelectNodes("pick")
            iUpper = xmlNL.Count - 1
            ' ReDim without Preserve drops every earlier picklist. With no "pick" elements the
            ' upper bound is -1, which gives an empty array.
            ReDim allPicklists(iUpper)
            For Each xmlElem In xmlNL
                allPicklists(idx).Name = xmlElem.GetAttribute("name")

                ' The arrays are sized from all child nodes, but only "r" elements are read into
                ' them, so any other children leave trailing Nothing slots.
                iUpper2 = xmlElem.ChildNodes.Count - 1

                ' Here Count holds the upper bound, not the row total. For example, three rows
                ' give Count = 2 and arrays indexed 0 to 2.
                allPicklists(idx).Count = iUpper2
                ReDim allPicklists(idx).Code1(iUpper2)
                ReDim allPicklists(idx).Code2(iUpper2)
                ReDim allPicklists(idx).Code3(iUpper2)
                ReDim allPicklists(idx).Displaytext(iUpper2)

                xmlNL2 = xmlElem.SelectNodes("r")
                idx2 = 0
                For Each xmlElem2 In xmlNL2
                    ' XmlElement.GetAttribute returns "" for a missing attribute, so absent codes
                    ' become empty strings.
                    allPicklists(idx).Code1(idx2) = xmlElem2.GetAttribute("c1") + ""
                    allPicklists(idx).Code2(idx2) = xmlElem2.GetAttribute("c2") + ""
                    allPicklists(idx).Code3(idx2) = xmlElem2.GetAttribute("c3") + ""
                    allPicklists(idx).Displaytext(idx2) = xmlElem2.GetAttribute("t") + ""
                    idx2 = idx2 + 1
                Next
                idx = idx + 1
            Next
        Catch exp As Exception
            MsgBox(exp.StackTrace + " - " + exp.Message, MsgBoxStyle.Critical, "Scripting - CreateXMLPicklist")
        End Try
    End Sub

    ''' <summary>
    ''' Loads a DataTable into the picklist named Pickname, overwriting an entry with the same name
    ''' (compared without case) or appending a new one. Column 0 becomes Displaytext and columns 1
    ''' to 3 become Code1 to Code3; further columns are ignored. Errors show a critical message box.
    ''' </summary>
    Public Sub CreatePicklist(ByVal Pickname As String, ByVal data As DataTable)
        Dim idx As Integer
        Dim iCnt As Integer
        Dim RowCount As Integer
        Dim ColCount As Integer
        Try
            If allPicklists Is Nothing Then
                ReDim allPicklists(0)
                idx = 0
            Else
                ' When no name matches, the loop finishes with idx = UBound + 1, and that is the
                ' signal to append.
                For idx = 0 To UBound(allPicklists)
                    If UCase(Pickname) = UCase(allPicklists(idx).Name) Then
                        Exit For
                    End If
                Next
                If idx > UBound(allPicklists) Then
                    iCnt = UBound(allPicklists) + 1
                    ' Preserve keeps the existing picklists while one slot is added at the end.
                    ReDim Preserve allPicklists(iCnt)
                    idx = iCnt
                End If
            End If

            RowCount = data.Rows.Count
            ColCount = data.Columns.Count
            ' The arrays get RowCount + 1 slots, while Count below is the row total. For example,
            ' 3 rows give Count = 3 and arrays indexed 0 to 3, with slot 3 left as Nothing.
            ReDim allPicklists(idx).Code1(RowCount)
            ReDim allPicklists(idx).Code2(RowCount)
            ReDim allPicklists(idx).Code3(RowCount)
            ReDim allPicklists(idx).Displaytext(RowCount)

            allPicklists(idx).Name = Pickname
            allPicklists(idx).Count = RowCount
            ' Turned into the last row index for the loops. Zero rows give -1, so no row is read
            ' and the entry holds one empty slot per array.
            RowCount = RowCount - 1

            ' The case is chosen by the highest column index. For example, a 2-column table gives
            ' 1, so only Displaytext and Code1 are filled and Code2/Code3 stay Nothing.
            Select Case ColCount - 1
                Case 0
                    For iCnt = 0 To RowCount
                        ' Concatenating with "" turns DBNull column values into empty strings.
                        allPicklists(idx).Displaytext(iCnt) = data.Rows(iCnt).Item(0) & ""
                    Next
                Case 1
                    For iCnt = 0 To RowCount
                        allPicklists(idx).Displaytext(iCnt) = data.Rows(iCnt).Item(0) & ""
                        allPicklists(idx).Code1(iCnt) = data.Rows(iCnt).Item(1) & ""
                    Next
                Case 2
                    For iCnt = 0 To RowCount
                        allPicklists(idx).Displaytext(iCnt) = data.Rows(iCnt).Item(0) & ""
                        allPicklists(idx).Code1(iCnt) = data.Rows(iCnt).Item(1) & ""
                        allPicklists(idx).Code2(iCnt) = data.Rows(iCnt).Item(2) & ""
                    Next
                Case Else
                    For iCnt = 0 To RowCount
                        allPicklists(idx).Displaytext(iCnt) = data.Rows(iCnt).Item(0) & ""
                        allPicklists(idx).Code1(iCnt) = data.Rows(iCnt).Item(1) & ""
                        allPicklists(idx).Code2(iCnt) = data.Rows(iCnt).Item(2) & ""
                        allPicklists(idx).Code3(iCnt) = data.Rows(iCnt).Item(3) & ""
                    Next
            End Select

        Catch exp As Exception
            MsgBox(exp.StackTrace + " - " + exp.Message, MsgBoxStyle.Critical, "Scripting - CreatePicklist")
        End Try
    End Sub

    ''' <summary>
    ''' Runs the query through GetDataTable, then applies the same name lookup, sizing and column
    ''' mapping as CreatePicklist. A change to either method has to be made in both. A failing query
    ''' lands in the catch and shows a message box.
    ''' </summary>
    Public Sub CreatePicklistWithQuery(ByVal Pickname As String, ByVal sSQL As String)
        Dim data As DataTable
        Dim idx As Integer
        Dim iCnt As Integer
        Dim RowCount As Integer
        Dim ColCount As Integer
        Try
            data = GetDataTable(sSQL)

            If allPicklists Is Nothing Then
                ReDim allPicklists(0)
                idx = 0
            Else
                For idx = 0 To UBound(allPicklists)
                    If UCase(Pickname) = UCase(allPicklists(idx).Name) Then
                        Exit For
                    End If
                Next
                If idx > UBound(allPicklists) Then

                    iCnt = UBound(allPicklists) + 1
                    ReDim Preserve allPicklists(iCnt)
                    idx = iCnt

                End If
            End If

            RowCount = data.Rows.Count
            ColCount = data.Columns.Count
            ReDim allPicklists(idx).Code1(RowCount)
            ReDim allPicklists(idx).Code2(RowCount)
            ReDim allPicklists(idx).Code3(RowCount)
            ReDim allPicklists(idx).Displaytext(RowCount)

            allPicklists(idx).Name = Pickname
            allPicklists(idx).Count = RowCount
            RowCount = RowCount - 1

            Select Case ColCount - 1
                Case 0
                    For iCnt = 0 To RowCount
                        allPicklists(idx).Displaytext(iCnt) = data.Rows(iCnt).Item(0) & ""
                    Next
                Case 1
                    For iCnt = 0 To RowCount
                        allPicklists(idx).Displaytext(iCnt) = data.Rows(iCnt).Item(0) & ""
                        allPicklists(idx).Code1(iCnt) = data.Rows(iCnt).Item(1) & ""
                    Next
                Case 2
                    For iCnt = 0 To RowCount
                        allPicklists(idx).Displaytext(iCnt) = data.Rows(iCnt).Item(0) & ""
                        allPicklists(idx).Code1(iCnt) = data.Rows(iCnt).Item(1) & ""
                        allPicklists(idx).Code2(iCnt) = data.Rows(iCnt).Item(2) & ""
                    Next
                Case Else
                    For iCnt = 0 To RowCount
                        allPicklists(idx).Displaytext(iCnt) = data.Rows(iCnt).Item(0) & ""
                        allPicklists(idx).Code1(iCnt) = data.Rows(iCnt).Item(1) & ""
                        allPicklists(idx).Code2(iCnt) = data.Rows(iCnt).Item(2) & ""
                        allPicklists(idx).Code3(iCnt) = data.Rows(iCnt).Item(3) & ""
                    Next
            End Select

        Catch exp As Exception
            MsgBox(exp.StackTrace + " - " + exp.Message, MsgBoxStyle.Critical, "Scripting - CreatePicklistWithQuery")
        End Try
    End Sub

    ''' <summary>
    ''' Default property, so the form can be indexed by a field name. Names are upper-cased before
    ''' use, which makes lookups case-insensitive as long as attributes are written through this
    ''' property.
    ''' </summary>
    Default Public Property GlobalValue(ByVal FieldName As String) As String
        Get
            Try
                FieldName = UCase(FieldName)
                ' The element is loaded lazily on the first read. If LoadGlobalValues still leaves
                ' it Nothing, every read returns "".
                If ioDataElem Is Nothing Then
                    LoadGlobalValues()
                    If ioDataElem Is Nothing Then
                        Return ""
                    Else
                        Return ioDataElem.GetAttribute(FieldName) + ""
                    End If
                Else
                    ' A missing attribute yields "". If an exception is swallowed here, the getter
                    ' returns Nothing instead.
                    If ioDataElem.HasAttribute(FieldName) Then
                        Return ioDataElem.GetAttribute(FieldName) + ""
                    Else
                        Return ""
                    End If
                End If
            Catch ex As Exception
            End Try

        End Get
        Set(ByVal Value As String)
            FieldName = UCase(FieldName)
            ' A set made before the element exists loads it first; when loading still yields no
            ' element, the value is not stored.
            If ioDataElem Is Nothing Then
                LoadGlobalValues()
                If Not ioDataElem Is Nothing Then ioDataElem.SetAttribute(FieldName, Value)
            Else
                ioDataElem.SetAttribute(FieldName, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Thin wrapper over the GlobalValue setter. Because no value is ever assigned, it always
    ''' returns 0.
    ''' </summary>
    Friend Function SetGlobalValue(ByVal FieldName As String, ByVal Value As String) As Integer
        GlobalValue(FieldName) = Value
    End Function
    ''' <summary>
    ''' Same store as SetGlobalValue; the two differ only in being a Sub instead of a Function.
    ''' </summary>
    Friend Sub UserChangedGlobalValue(ByVal FieldName As String, ByVal Value As String)
        GlobalValue(FieldName) = Value
    End Sub

    Private Sub mnuDeleteFileSystem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteFileSystem.Click
        Try
            ' The selected node's Tag is taken as the full path of the file on disk.
            Dim tn As TreeNode = tvTemplates.SelectedNode
            Dim dres As MsgBoxResult
            If tn Is Nothing Then
                MsgBox("Please select a file to delete.", MsgBoxStyle.Information, "Nothing Selected")
            Else
                dres = MsgBox("Are you sure you want to delete " + tn.Text + "?", MsgBoxStyle.YesNo, "Delete File?")
                If dres = MsgBoxResult.Yes Then
                    ' The file is deleted before the node is removed, so if the delete throws, the
                    ' node stays in the tree and the error is shown.
                    File.Delete(tn.Tag)
                    tvTemplates.Nodes.Remove(tvTemplates.SelectedNode)
                End If
            End If

        Catch exp As Exception
            MsgBox(exp.StackTrace + " - " + exp.Message)
        End Try
    End Sub

    Private Sub mnuConfigureform_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConfigureform.Click
    End Sub

    Private Sub chkHideTemplates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHideTemplates.Click

    End Sub

    Private Sub chkHideTemplates_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHideTemplates.CheckedChanged
        If chkHideTemplates.Checked Then
            ' Checked collapses Panel6 to 30 pixels; unchecked restores it to 280.
            Panel6.Height = 30
        Else
            Panel6.Height = 280
        End If
    End Sub

    Public Sub EndJalnoLor()
        Me.Close()
    End Sub


    ''' <summary>
    ''' In the folder of the running executable, puts each of three files in place from its ".Temp"
    ''' copy when the file itself is absent. An existing file is never overwritten, and a missing
    ''' .Temp copy is skipped without notice.
    ''' </summary>
    Friend Sub LoadActiveLearningFactoidsPicklistFiles()
        Dim sFilename As String
        Dim sNewFilename As String
        Dim sDir As String
        Try
            sDir = Application.ExecutablePath

            sDir = Path.GetDirectoryName(sDir)
            ' This first copy sits only in the outer Try, so a failure here skips the other two
            ' files. Failures in the later inner Try blocks do not stop the next file.
            sFilename = sDir + "\ActiveLearning.MDB"
            If File.Exists(sFilename) Then
            Else
                sNewFilename = sDir + "\ActiveLearning.Temp"
                If File.Exists(sNewFilename) Then
                    File.Copy(sNewFilename, sFilename)
                End If
            End If
            Try
                sFilename = sDir + "\Picklist.XML"
                If File.Exists(sFilename) Then
                Else
                    sNewFilename = sDir + "\Picklist.Temp"
                    If File.Exists(sNewFilename) Then
                        File.Copy(sNewFilename, sFilename)
                    End If
                End If
            Catch
            End Try
            Try
                sFilename = sDir + "\Factoids.XML"
                If File.Exists(sFilename) Then
                Else
                    sNewFilename = sDir + "\Factoids.Temp"
                    If File.Exists(sNewFilename) Then
                        File.Copy(sNewFilename, sFilename)
                    End If
                End If
            Catch
            End Try

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Fills the ShortCuts array from Shortcuts.XML next to the executable. The file's root is
    ''' "shortcuts" and its "sc" elements carry alias and text attributes.
    ''' </summary>
    Friend Sub LoadShortCuts()
        Try

            Dim xmlNL As XmlNodeList
            Dim xmlElem As XmlElement
            Dim iCnt As Integer
            Dim iUpper As Integer
            Dim sFilename As String
            Dim sDir As String
            Dim xmlDoc As XmlDocument
            Dim xmlNode As XmlNode
            xmlDoc = New XmlDocument
            sDir = Application.ExecutablePath
            sDir = Path.GetDirectoryName(sDir)
            sFilename = sDir + "\Shortcuts.XML"
            If File.Exists(sFilename) Then
                xmlDoc.Load(sFilename)
                xmlNode = xmlDoc.SelectSingleNode("shortcuts")
                xmlNL = xmlNode.SelectNodes("sc")
                iUpper = xmlNL.Count - 1
                ' ReDim without Preserve replaces any earlier list. A file with no "sc" elements
                ' gives an empty array (upper bound -1).
                ReDim ShortCuts(iUpper)
                For Each xmlElem In xmlNL
                    ShortCuts(iCnt).AliasText = xmlElem.GetAttribute("alias")
                    ShortCuts(iCnt).LongText = xmlElem.GetAttribute("text")
                    iCnt = iCnt + 1
                Next
            Else
                ' A missing file leaves one entry whose fields are Nothing rather than an empty
                ' array.
                ReDim ShortCuts(0)
            End If
        Catch exp As Exception
            ' Any read or parse error also resets the list to a single entry, discarding rows
            ' already filled.
            ReDim ShortCuts(0)
        End Try
    End Sub


End Class
