Option Compare Text
Imports System.IO

''' <summary>
''' The main menu's File, Edit, View, Tools, Options and Help commands that had no handler. Each
''' runs between the host's MenuPreClick (which may cancel it) and MenuPostClickEvent.
''' </summary>
Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>Runs job unless the host cancels the menu click, then tells the host it ran.</summary>
    Private Sub MenuCommand(ByVal sender As Object, ByVal job As Action)
        ' bCancel starts as False, so the command runs unless the host's MenuPreClick sets it.
        ' sender.Text is looked up at run time (late binding), so any sender with a Text member
        ' works, and the host sees the caption of the menu item that was clicked.
        Dim bCancel As Boolean
        ABC.MenuPreClick(sender.Text, bCancel)
        If bCancel Then Exit Sub
        ' If job raises an exception, control leaves here before MenuPostClickEvent, so the host
        ' is told only about commands that finished. An Exit Sub inside a job lambda leaves only
        ' the lambda, so MenuPostClickEvent is still called after an early return.
        job()
        ABC.MenuPostClickEvent(sender.Text)
    End Sub

    ''' <summary>Flips a check-mark item; returns the new state.</summary>
    Private Function ToggleItem(ByVal sender As Object) As Boolean
        ' Checked is read and written late-bound, so sender must be a check-capable item such as a
        ' MenuItem. For example, an unchecked item becomes checked and True is returned, which
        ' callers use as "now on".
        sender.Checked = Not sender.Checked
        Return sender.Checked
    End Function

    ''' <summary>A file name chosen in a save dialog, "" when cancelled.</summary>
    Private Function AskSaveFile(ByVal sFilter As String, ByVal sDefault As String) As String
        Dim dlg As New SaveFileDialog
        dlg.Filter = sFilter
        ' The suggested name fills the name box, for example "Order.xml" from DocumentName.
        ' Callers treat the "" returned on Cancel as "do nothing".
        dlg.FileName = sDefault
        If dlg.ShowDialog() = DialogResult.OK Then Return dlg.FileName
        Return ""
    End Function

    ''' <summary>A file name chosen in an open dialog, "" when cancelled.</summary>
    Private Function AskOpenFile(ByVal sFilter As String, ByVal sTitle As String) As String
        Dim dlg As New OpenFileDialog
        dlg.Filter = sFilter
        dlg.Title = sTitle
        ' Only DialogResult.OK yields a path; closing the dialog any other way gives "", which
        ' every caller tests before touching the file system.
        If dlg.ShowDialog() = DialogResult.OK Then Return dlg.FileName
        Return ""
    End Function

    ''' <summary>A folder chosen in the folder browser (starting at sStart), "" when cancelled.</summary>
    Private Function AskFolder(ByVal sStart As String) As String
        Dim dlg As New FolderBrowserDialog
        ' The starting folder is usually a stored setting, which is "" when nothing has been
        ' chosen yet; the browser then opens at its default location.
        dlg.SelectedPath = sStart
        If dlg.ShowDialog() = DialogResult.OK Then Return dlg.SelectedPath
        Return ""
    End Function

    ''' <summary>The current document's name without folder or extension ("Form" when unnamed).</summary>
    Private Function DocumentName() As String
        ' Appending "" turns a Nothing file name into "", so GetFileNameWithoutExtension always
        ' gets a string. For example, "C:\Docs\Order.ActInk" gives "Order".
        Dim s As String = Path.GetFileNameWithoutExtension(MYfrmxml.MyFileName & "")
        ' An unsaved document has no name, so default file names become "Form.xml", "Form.pdf" and
        ' so on.
        If s = "" Then s = "Form"
        Return s
    End Function

#Region "File"
    Private Sub mnuSaveTemplate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSaveTemplate.Click
        MenuCommand(sender, Sub() SaveTheForm(MYfrmxml))
    End Sub

    Private Sub mnuFileViewer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFileViewer.Click
        MenuCommand(sender, Sub()
                                ' The single viewer window in frmjpg is reused while it is open;
                                ' once the user has closed it, it is disposed and a new one is
                                ' created here.
                                If frmjpg Is Nothing OrElse frmjpg.IsDisposed Then frmjpg = New frmViewer
                                frmjpg.Show()
                                frmjpg.BringToFront()
                            End Sub)
    End Sub

    Private Sub mnuExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExport.Click
        MenuCommand(sender, Sub()
                                ' Every command that works on the current document returns early
                                ' when no document is open. Because this is Exit Sub inside the
                                ' lambda, MenuCommand still reports the click to the host.
                                If MYfrmxml Is Nothing Then Exit Sub
                                Dim sFile As String = AskSaveFile("XML Files|*.xml", DocumentName() & ".xml")
                                ' The document's XML from SaveXMLDataNode(False) is written as
                                ' text, replacing any existing file of that name.
                                If sFile <> "" Then File.WriteAllText(sFile, MYfrmxml.SaveXMLDataNode(False).OuterXml)
                            End Sub)
    End Sub

    Private Sub mnuImportData_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuImportData.Click
        MenuCommand(sender, Sub()
                                If MYfrmxml Is Nothing Then Exit Sub
                                Dim sFile As String = AskOpenFile("Documents|*.ActInk", "Import Data")
                                ' Only .ActInk documents are offered; the chosen file's data is
                                ' merged into the open form by ImportDataFromForm.
                                If sFile <> "" Then MYfrmxml.ImportDataFromForm(sFile, True)
                            End Sub)
    End Sub

    Private Sub mnuSaveFolder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSaveFolder.Click
        MenuCommand(sender, Sub()
                                Dim sFolder As String = FolderPath
                                ' A saved document zips its own folder instead of FolderPath. For
                                ' example, "C:\Docs\Jobs\A.ActInk" gives the folder "C:\Docs\Jobs"
                                ' and the default archive name "Jobs.zip".
                                If MYfrmxml IsNot Nothing AndAlso MYfrmxml.MyFileName <> "" Then sFolder = Path.GetDirectoryName(MYfrmxml.MyFileName)
                                Dim sFile As String = AskSaveFile("Zip Files|*.zip", Path.GetFileName(sFolder) & ".zip")
                                ' The zip is written only when a target was chosen; the whole
                                ' folder, not just the document, goes into it.
                                If sFile <> "" Then ZipFilesInTheDirectory(sFolder, sFile)
                            End Sub)
    End Sub

    Private Sub mnuCameraDirectory_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCameraDirectory.Click
        MenuCommand(sender, Sub()
                                ' The browser starts at the stored CameraPath, which is kept with
                                ' VB's GetSetting/SaveSetting under the application "JalnoLor",
                                ' section "Options". Cancel leaves the setting as it was.
                                Dim sDir As String = AskFolder(GetSetting("JalnoLor", "Options", "CameraPath", ""))
                                If sDir <> "" Then SaveSetting("JalnoLor", "Options", "CameraPath", sDir)
                            End Sub)
    End Sub

    ''' <summary>Copies the camera directory's pictures into My Photos.</summary>
    Private Sub mnuMergePhotos_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuMergePhotos.Click
        MenuCommand(sender, Sub()
                                Dim sCamera As String = GetSetting("JalnoLor", "Options", "CameraPath", "")
                                ' PhotoPath falls back to the "My Photos" folder under
                                ' GetMyDocumentsJalnoLorPath when the setting is missing.
                                Dim sPhotos As String = GetSetting("JalnoLor", "Options", "PhotoPath", GetMyDocumentsJalnoLorPath() & "\My Photos")
                                ' An unset CameraPath is "", for which Directory.Exists is False,
                                ' so the user is asked to pick the camera directory first.
                                If Directory.Exists(sCamera) Then CopyPictures(sCamera, sPhotos) Else MsgBox("Select the camera directory first.", MsgBoxStyle.Information, "Merge Photos")
                            End Sub)
    End Sub

    Private Sub mnuUploadFiles_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuUploadFiles.Click
        MenuCommand(sender, Sub()
                                Dim frmUp As New frmUpload
                                ' The upload window gets the folder in sPath, while the list shows
                                ' only bare file names from the top level of FolderPath;
                                ' subfolders are not listed.
                                frmUp.sPath = FolderPath
                                For Each sFile As String In Directory.GetFiles(FolderPath)
                                    frmUp.ListBox1.Items.Add(Path.GetFileName(sFile))
                                Next
                                ' ShowDialog is modal, so MenuCommand reports the click to the
                                ' host only after the upload window closes.
                                frmUp.ShowDialog()
                            End Sub)
    End Sub

    ''' <summary>Email Form (when it has no sub-items shown) mails the form itself.</summary>
    Private Sub mnuEmailAsForm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEmailAsForm.Click, mnuEmailForm.Click
        ' Both Email As Form and Email Form share this handler; the document is mailed under its
        ' name without an extension.
        MenuCommand(sender, Sub()
                                If MYfrmxml Is Nothing Then Exit Sub
                                SendEmail(DocumentName())
                            End Sub)
    End Sub

    Private Sub mnuEmailAsImage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEmailAsImage.Click
        ' EmailAs has no host hooks of its own; wrapping it in MenuCommand supplies MenuPreClick
        ' and MenuPostClickEvent.
        MenuCommand(sender, Sub() EmailAs(".jpg"))
    End Sub

    Private Sub mnuEmailPDF_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEmailPDF.Click
        MenuCommand(sender, Sub() EmailAs(".pdf"))
    End Sub

    ''' <summary>Writes the current form as an image (.jpg) or PDF (.pdf) and mails it through Outlook.</summary>
    Private Sub EmailAs(ByVal sExtension As String)
        If MYfrmxml Is Nothing Then Exit Sub
        ' The attachment is written to the JalnoLor folder in My Documents under the document's
        ' name, for example "Order.pdf" or "Order.jpg", replacing any earlier copy.
        Dim sFile As String = Path.Combine(GetMyDocumentsJalnoLorPath(), DocumentName() & sExtension)
        ' Because of Option Compare Text, ".PDF" also selects MakePDF; any other extension is
        ' written as a picture.
        If sExtension = ".pdf" Then MYfrmxml.MakePDF(sFile, 0, Nothing) Else SaveAsPicture(sFile)
        ' SaveAsPicture writes a form of several pages as one picture per page: Form(1).jpg, Form(2).jpg ...
        Dim aFiles() As String = {sFile}
        ' For a picture of a form with more than one page, each page has its own file. With Pages
        ' = 3, PagePictureFile is asked for pages 1, 2 and 3 and all three files are attached; a
        ' one-page form attaches sFile itself.
        If sExtension = ".jpg" AndAlso MYfrmxml.Pages > 1 Then aFiles = Enumerable.Range(1, MYfrmxml.Pages).Select(Function(i) PagePictureFile(sFile, "jpg", i)).ToArray()
        ' The document name and the list of written files go to SendFileThroughOutlook; the two
        ' empty strings are passed unchanged.
        SendFileThroughOutlook("", "", DocumentName(), aFiles)
    End Sub

    Private Sub mnuPDF_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPDF.Click
        MenuCommand(sender, Sub()
                                If MYfrmxml Is Nothing Then Exit Sub
                                Dim sFile As String = AskSaveFile("PDF Files|*.pdf", DocumentName() & ".pdf")
                                ' This is the same MakePDF call that EmailAs uses, but here the
                                ' user chooses the target path.
                                If sFile <> "" Then MYfrmxml.MakePDF(sFile, 0, Nothing)
                            End Sub)
    End Sub

    Private Sub mnuRecentFiles_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRecentFiles.Click
        ' Recent Files only opens its sub-menu (filled in its Popup).
    End Sub

    ''' <summary>Lists the five documents last written in My Folders as File1..File5.</summary>
    Private Sub mnuRecentFiles_Popup(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRecentFiles.Popup
        ' Popups use the host's MenuPrePopupSub and MenuPostPopupSub in the same way MenuCommand
        ' uses the click hooks. If x comes back True, the sub-menu keeps whatever items it showed
        ' last time.
        Dim x As Boolean
        ABC.MenuPrePopupSub(sender.Text, x)
        If x Then Exit Sub
        Dim aFiles As New List(Of FileInfo)
        ' All .ActInk files under FolderPath, subfolders included, are candidates. A missing
        ' FolderPath leaves the list empty, so all five items are hidden.
        If Directory.Exists(FolderPath) Then aFiles.AddRange(New DirectoryInfo(FolderPath).GetFiles("*.ActInk", SearchOption.AllDirectories))
        ' The comparison is b against a, so the sort runs from newest to oldest by LastWriteTime;
        ' the first five entries are the most recent.
        aFiles.Sort(Function(a, b) b.LastWriteTime.CompareTo(a.LastWriteTime))
        Dim aItems() As MenuItem = {mnuFile1, mnuFile2, mnuFile3, mnuFile4, mnuFile5}
        For i As Integer = 0 To 4
            ' The five fixed items are filled in order, and items without a file are hidden. For
            ' example, with 3 files mnuFile1-3 show full paths and mnuFile4-5 are hidden.
            aItems(i).Visible = i < aFiles.Count
            ' The item's Text holds the full path, which mnuFile_Recent_Click reads back to open
            ' the file.
            If i < aFiles.Count Then aItems(i).Text = aFiles(i).FullName
        Next
        ABC.MenuPostPopupSub(sender.Text)
    End Sub

    Private Sub mnuFile_Recent_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFile1.Click, mnuFile2.Click, mnuFile3.Click, mnuFile4.Click, mnuFile5.Click
        ' The caption is the path set in the popup. A file removed since the menu was filled is
        ' skipped silently, and the host is still told the click ran.
        MenuCommand(sender, Sub() If File.Exists(sender.Text) Then OpenFile(sender.Text))
    End Sub

    ''' <summary>
    ''' Locks (True) or unlocks the fields of the current page; with bAllPages the whole form is
    ''' locked or unlocked as well.
    ''' </summary>
    Private Sub LockPages(ByVal bLock As Boolean, ByVal bAllPages As Boolean)
        If MYfrmxml Is Nothing Then Exit Sub
        ' Every entry of aFillText gets the same LockedField value. UBound of an empty array is
        ' -1, so in that case the loop does nothing.
        For i As Integer = 0 To UBound(MYfrmxml.aFillText)
            MYfrmxml.aFillText(i).LockedField = bLock
        Next
        ' FormLocked changes only for the All Pages commands; the single-page commands leave it as
        ' it was.
        If bAllPages Then MYfrmxml.FormLocked = bLock
        ' SetupInkCollector and RefreshForm run after all flags are set, so both work with the new
        ' lock state.
        MYfrmxml.SetupInkCollector()
        MYfrmxml.RefreshForm()
    End Sub

    Private Sub mnuLockPage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuLockPage.Click
        MenuCommand(sender, Sub() LockPages(True, False))
    End Sub

    Private Sub mnuLockAllPages_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuLockAllPages.Click
        MenuCommand(sender, Sub() LockPages(True, True))
    End Sub

    ''' <summary>
    ''' The designer's Unlock Page item shares this handler and behaves exactly like File &gt;
    ''' Unlock Page.
    ''' </summary>
    Private Sub mnuUnlockPage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuUnlockPage.Click, mnuDesignerUnLockPage.Click
        MenuCommand(sender, Sub() LockPages(False, False))
    End Sub

    Private Sub mnuUnLockAllPages_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuUnLockAllPages.Click
        MenuCommand(sender, Sub() LockPages(False, True))
    End Sub

    ''' <summary>Saves a password-protected copy of the document (.zip, AES) beside it.</summary>
    Private Sub mnuEncrypt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEncrypt.Click
        MenuCommand(sender, Sub()
                                ' The archive is placed beside the document's file, so an unsaved
                                ' document with no file name is ignored.
                                If MYfrmxml Is Nothing OrElse MYfrmxml.MyFileName = "" Then Exit Sub
                                Dim sPassword As String = InputBox("Password for the encrypted copy:", "Encrypt Document")
                                ' InputBox returns "" both on Cancel and for an empty entry, and
                                ' either one stops the command.
                                If sPassword = "" Then Exit Sub
                                ' The form is saved first so that the archive holds the current
                                ' state, not the last saved one.
                                SaveTheForm(MYfrmxml)
                                Dim zipper As New nsoftware.IPWorksZip.Zip
                                ' ChangeExtension swaps only the extension, for example
                                ' "C:\Docs\Order.ActInk" becomes "C:\Docs\Order.zip".
                                zipper.ArchiveFile = Path.ChangeExtension(MYfrmxml.MyFileName, ".zip")
                                ' The entries are AES-128 encrypted with the password the user
                                ' typed, using the IPWorks Zip component.
                                zipper.EncryptionAlgorithm = nsoftware.IPWorksZip.ZipEncryptionAlgorithms.eaAES128
                                zipper.Password = sPassword
                                Try
                                    zipper.IncludeFiles(MYfrmxml.MyFileName)
                                    zipper.Compress()
                                Finally
                                    zipper.Dispose()
                                End Try
                            End Sub)
    End Sub

    Private Sub mnuCreateHTML_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCreateHTML.Click
        ' The existing HTML handler runs with the same sender and event args inside the host
        ' hooks.
        MenuCommand(sender, Sub() mnuHTML_Click(sender, e))
    End Sub

    Private Sub mnuCreateWebForm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCreateWebForm.Click
        ' The Create Web Form item forwards in the same way to the ASPX handler.
        MenuCommand(sender, Sub() mnuASPX_Click(sender, e))
    End Sub

    Private Sub MenuItem33_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem33.Click
        ' MenuItem33 forwards to the ink import handler with its own sender and event args.
        MenuCommand(sender, Sub() ImportInk_Click(sender, e))
    End Sub

    ''' <summary>
    ''' The handler is kept with no body, so clicking the separator neither runs a command nor calls
    ''' the host hooks.
    ''' </summary>
    Private Sub MenuItem35_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem35.Click
        ' A separator line of the File menu: nothing to run.
    End Sub

    Private Sub MenuItem36_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem36.Click
        ' MenuItem36 runs HideMenus inside the host hooks.
        MenuCommand(sender, Sub() HideMenus())
    End Sub
#End Region

#Region "Edit"
    ''' <summary>Undo, Copy, Paste, Delete and Select All work on an open form only.</summary>
    Private Sub mnuEdit_Popup(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEdit.Popup
        Dim x As Boolean
        ABC.MenuPrePopupSub(sender.Text, x)
        If x Then Exit Sub
        ' Every item of the Edit menu is enabled while a document is open and disabled when none
        ' is.
        For Each oItem As MenuItem In mnuEdit.MenuItems
            oItem.Enabled = MYfrmxml IsNot Nothing
        Next
        ABC.MenuPostPopupSub(sender.Text)
    End Sub
#End Region

#Region "View"
    Private Sub mnuShowGrid_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuShowGrid.Click
        MenuCommand(sender, Sub()
                                ' The new check state is copied to btnGrid so that the menu item
                                ' and the toolbar button agree.
                                ToggleItem(sender)
                                btnGrid.Pushed = mnuShowGrid.Checked
                                ' Panel1 is repainted so the change shows at once; with no
                                ' document open, only the check marks change.
                                If MYfrmxml IsNot Nothing Then MYfrmxml.Panel1.Refresh()
                            End Sub)
    End Sub

    Private Sub mnuShowRuler_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuShowRuler.Click
        MenuCommand(sender, Sub()
                                ToggleItem(sender)
                                ' Like Show Grid, the ruler toggle only repaints the page of the
                                ' current document.
                                If MYfrmxml IsNot Nothing Then MYfrmxml.Panel1.Refresh()
                            End Sub)
    End Sub

    Private Sub mnuHideScrollbars_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHideScrollbars.Click
        MenuCommand(sender, Sub()
                                ' bHide is the item's new check state; checked means hidden.
                                Dim bHide As Boolean = ToggleItem(sender)
                                For Each frm As Form In Me.MdiChildren
                                    ' Only MDI children of type xmlForm have these scroll bars, so
                                    ' other child windows are skipped. Windows opened later are
                                    ' not touched by this loop.
                                    If TypeOf frm Is xmlForm Then
                                        CType(frm, xmlForm).VScrollBar1.Visible = Not bHide
                                        CType(frm, xmlForm).HScrollBar1.Visible = Not bHide
                                    End If
                                Next
                            End Sub)
    End Sub

    Private Sub mnuHideToolbar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHideToolbar.Click
        MenuCommand(sender, Sub()
                                ToggleItem(sender)
                                ' The toolbar is hidden or shown by HideToolbar after the check
                                ' mark has been flipped.
                                HideToolbar()
                            End Sub)
    End Sub

    ''' <summary>Hides the work flow trees beside the form (the details of the folders and forms).</summary>
    Private Sub mnuHideDetails_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHideDetails.Click
        ' The new check state is inverted before it is passed. For example, checking Hide Details
        ' passes False as the first argument of FavoriteFormWindows, and unchecking passes True.
        MenuCommand(sender, Sub() FavoriteFormWindows(Not ToggleItem(sender), False, False))
    End Sub

    Private Sub mnuViewFieldIndex_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuViewFieldIndex.Click
        MenuCommand(sender, Sub()
                                ' Field index, alias name, field schema and input scope are
                                ' alternative views. Turning this one on clears the other three,
                                ' while turning it off leaves them as they are.
                                If ToggleItem(sender) Then
                                    mnuAliasName.Checked = False
                                    mnuFieldSchema.Checked = False
                                    mnuViewInputScopes.Checked = False
                                End If
                                If MYfrmxml IsNot Nothing Then MYfrmxml.Panel1.Refresh()
                            End Sub)
    End Sub

    ''' <summary>View > Tool Buttons: each item shows or hides its ToolBar1 button (by Tag).</summary>
    Private Sub mnuShowToolButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuShowAutoIncrementor.Click, mnuShowClearForm.Click, mnuShowColoredPens.Click, mnuShowCommonPhrases.Click, mnuShowConfidence.Click, mnuShowDesigner.Click, mnuShowEraser.Click, mnuShowFavoriteForm1.Click, mnuShowFavoriteTree.Click, mnuShowFormula.Click, mnuShowHighlighter.Click, mnuShowInkText.Click, mnuShowKeyboard.Click, mnuShowNight.Click, mnuShowPenEntry.Click, mnuShowPrint.Click, mnuShowSave.Click, mnuShowSaveClear.Click, mnuShowSearch.Click, mnuShowSend.Click, mnuShowTextInk.Click
        MenuCommand(sender, Sub()
                                Dim sTag As String = ""
                                ' Select Case True takes the first Case whose test is True; each
                                ' item matches exactly one Case. For example, mnuShowEraser gives
                                ' "Eraser".
                                Select Case True
                                    Case sender Is mnuShowAutoIncrementor : sTag = "AutoIncrement"
                                    Case sender Is mnuShowClearForm : sTag = "ClearForm"
                                    Case sender Is mnuShowColoredPens : sTag = "PenColor"
                                    Case sender Is mnuShowCommonPhrases : sTag = "Phrases"
                                    Case sender Is mnuShowConfidence : sTag = "Confidence"
                                    Case sender Is mnuShowDesigner : sTag = "FormDesigner"
                                    Case sender Is mnuShowEraser : sTag = "Eraser"
                                    Case sender Is mnuShowFavoriteForm1 : sTag = "FavoriteForm"
                                    Case sender Is mnuShowFavoriteTree : sTag = "Form Windows"
                                    Case sender Is mnuShowFormula : sTag = "Formula"
                                    Case sender Is mnuShowHighlighter : sTag = "HiLighter"
                                    Case sender Is mnuShowInkText : sTag = "InkToText"
                                    Case sender Is mnuShowKeyboard : sTag = "KeyBoard"
                                    Case sender Is mnuShowNight : sTag = "Night"
                                    Case sender Is mnuShowPenEntry : sTag = "InkMode"
                                    Case sender Is mnuShowPrint : sTag = "PrintPage"
                                    Case sender Is mnuShowSave : sTag = "Save"
                                    Case sender Is mnuShowSaveClear : sTag = "SaveClear"
                                    Case sender Is mnuShowSearch : sTag = "Search"
                                    Case sender Is mnuShowSend : sTag = "Send"
                                    Case sender Is mnuShowTextInk : sTag = "TextToInk"
                                End Select
                                For Each btn As ToolBarButton In ToolBar1.Buttons
                                    ' Tag is an Object compared late-bound; under Option Compare
                                    ' Text the match ignores letter case. If no button has the
                                    ' tag, nothing changes and the menu check stays as it was.
                                    If btn.Tag = sTag Then
                                        btn.Visible = Not btn.Visible
                                        ' The menu check follows the button's new visibility, not
                                        ' a flip of the menu item, so the two stay in step even if
                                        ' they had drifted apart.
                                        sender.Checked = btn.Visible
                                    End If
                                Next
                            End Sub)
    End Sub

    ''' <summary>Form #1..#4: shows or hides the favorite form button and its Choose Form item.</summary>
    Private Sub mnuViewForm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuViewForm1.Click, mnuViewForm2.Click, mnuViewForm3.Click, mnuViewForm4.Click
        MenuCommand(sender, Sub()
                                ' The position in the list gives the form number. For example,
                                ' mnuViewForm3 is at index 2, so n = 3.
                                Dim n As Integer = Array.IndexOf(New MenuItem() {mnuViewForm1, mnuViewForm2, mnuViewForm3, mnuViewForm4}, sender) + 1
                                Dim bShow As Boolean = ToggleItem(sender)
                                ' The button is found by its key in the Buttons collection, for
                                ' example "FavoriteForm3" for n = 3.
                                ToolBar1.Buttons.Item("FavoriteForm" & n).Visible = bShow
                                ' Choose is 1-based, so n = 3 picks mnuFF3; its Object result is
                                ' cast back to MenuItem.
                                CType(Choose(n, mnuFF1, mnuFF2, mnuFF3, mnuFF4), MenuItem).Visible = bShow
                            End Sub)
    End Sub
#End Region

#Region "Tools"
    ''' <summary>The next click on the page sets its lower right corner.</summary>
    Private Sub mnuAutoSizeForm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAutoSizeForm.Click
        MenuCommand(sender, Sub()
                                If MYfrmxml Is Nothing Then Exit Sub
                                ' The check mark shows that the next mouse-down on the page will
                                ' set the size; SizeFormAtClick clears it.
                                mnuAutoSizeForm.Checked = True
                                RemoveHandler MYfrmxml.Panel1.MouseDown, AddressOf SizeFormAtClick
                                ' Removing before adding keeps a single handler even when the item
                                ' is clicked twice before the page is clicked.
                                AddHandler MYfrmxml.Panel1.MouseDown, AddressOf SizeFormAtClick
                            End Sub)
    End Sub

    Private Sub SizeFormAtClick(ByVal sender As Object, ByVal e As MouseEventArgs)
        ' The handler removes itself first, so only one click resizes the page, even when that
        ' click is rejected below.
        RemoveHandler CType(sender, Control).MouseDown, AddressOf SizeFormAtClick
        mnuAutoSizeForm.Checked = False
        ' Clicks within 10 pixels of the top or left edge are ignored, for example at X = 5, so a
        ' stray click cannot shrink the page to almost nothing.
        If MYfrmxml Is Nothing OrElse e.X < 10 OrElse e.Y < 10 Then Exit Sub
        MYfrmxml.Panel1.Size = New Size(e.X, e.Y)
        ' Panel2 is kept 10 pixels larger each way. For example, a click at (800, 600) gives
        ' Panel1 800x600 and Panel2 810x610; the scroll bar maximums are then recomputed for the
        ' new size.
        MYfrmxml.Panel2.Size = New Size(e.X + 10, e.Y + 10)
        MYfrmxml.SetScrollBarMaximums()
    End Sub

    Private Sub mnuClearAliases_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuClearAliases.Click
        MenuCommand(sender, Sub()
                                If MYfrmxml Is Nothing Then Exit Sub
                                For i As Integer = 0 To UBound(MYfrmxml.aFillText)
                                    ' Every field's alias becomes "". bDirty then marks the
                                    ' document as changed.
                                    MYfrmxml.aFillText(i).Alias = ""
                                Next
                                MYfrmxml.bDirty = True
                            End Sub)
    End Sub

    ''' <summary>Fields linked to a database column take the column's name as their alias.</summary>
    Private Sub mnuCreateAliasFromDB_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCreateAliasFromDB.Click
        MenuCommand(sender, Sub()
                                ' Without a table array there is nothing to take names from, so
                                ' the command stops.
                                If MYfrmxml Is Nothing OrElse MYfrmxml.aTable Is Nothing Then Exit Sub
                                For i As Integer = 0 To UBound(MYfrmxml.aFillText)
                                    ' ft is used only to read the indexes. The alias is written
                                    ' through MYfrmxml.aFillText(i) itself, so the change lands in
                                    ' the array whether tFillText is a structure or a class.
                                    Dim ft As ClientAssembly.tFillText = MYfrmxml.aFillText(i)
                                    ' Both indexes are bounds-checked, so unlinked fields (index
                                    ' -1, as set by Remove Data Link) and stale indexes are
                                    ' skipped. For example, TableIndex 1 and FieldIndex 4 take
                                    ' aTable(1).m_Fields(4).ColName.
                                    If ft.TableIndex >= 0 AndAlso ft.TableIndex <= UBound(MYfrmxml.aTable) AndAlso ft.FieldIndex >= 0 AndAlso ft.FieldIndex <= UBound(MYfrmxml.aTable(ft.TableIndex).m_Fields) Then
                                        MYfrmxml.aFillText(i).Alias = MYfrmxml.aTable(ft.TableIndex).m_Fields(ft.FieldIndex).ColName
                                    End If
                                Next
                                MYfrmxml.bDirty = True
                            End Sub)
    End Sub

    Private Sub mnuRemoveDataLink_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRemoveDataLink.Click
        MenuCommand(sender, Sub()
                                If MYfrmxml Is Nothing Then Exit Sub
                                For i As Integer = 0 To UBound(MYfrmxml.aFillText)
                                    ' -1 in both indexes is the unlinked state that the check in
                                    ' Create Alias From DB skips.
                                    MYfrmxml.aFillText(i).TableIndex = -1
                                    MYfrmxml.aFillText(i).FieldIndex = -1
                                    MYfrmxml.aFillText(i).bDBText = False
                                Next
                                MYfrmxml.bDirty = True
                            End Sub)
    End Sub

    ''' <summary>Hides the temporary background (kept in imTempBackGround) or shows it again.</summary>
    Private Sub mnuHideBackground_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHideBackground.Click
        MenuCommand(sender, Sub()
                                If MYfrmxml Is Nothing Then Exit Sub
                                ' The page image and imTempBackGround are swapped. For example, a
                                ' shown background with an empty temp slot becomes a blank page,
                                ' with the image held in imTempBackGround; the next click swaps it
                                ' back.
                                Dim img As Image = MYfrmxml.Panel1.Image
                                MYfrmxml.Panel1.Image = MYfrmxml.imTempBackGround
                                MYfrmxml.imTempBackGround = img
                                ' The check mark follows whether the page now has no image, not a
                                ' flip of the item. bDirty is left as it is, unlike Remove
                                ' Background.
                                mnuHideBackground.Checked = MYfrmxml.Panel1.Image Is Nothing
                            End Sub)
    End Sub

    Private Sub mnuRemoveBackground_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRemoveBackground.Click
        MenuCommand(sender, Sub()
                                If MYfrmxml Is Nothing Then Exit Sub
                                ' Both the shown image and the held one are cleared, so Hide
                                ' Background has nothing to bring back.
                                MYfrmxml.Panel1.Image = Nothing
                                MYfrmxml.imTempBackGround = Nothing
                                MYfrmxml.TempBackGroundFileName = ""
                                MYfrmxml.bDirty = True
                            End Sub)
    End Sub

    ''' <summary>Makes fields on the lines of the page (the line and caption finders).</summary>
    Private Sub mnuMakeFieldsFromForm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuMakeFieldsFromForm.Click
        MenuCommand(sender, Sub()
                                If MYfrmxml Is Nothing Then Exit Sub
                                ' FindCaptionAreas runs before AliasFromCaption; the document is
                                ' then marked changed.
                                MYfrmxml.FindCaptionAreas()
                                MYfrmxml.AliasFromCaption()
                                MYfrmxml.bDirty = True
                            End Sub)
    End Sub

    Private Sub mnuRemovePageFromForm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRemovePageFromForm.Click
        MenuCommand(sender, Sub()
                                ' A form of one page keeps it, so Remove Page does nothing unless
                                ' Pages is 2 or more. The question names the current page number.
                                If MYfrmxml Is Nothing OrElse MYfrmxml.Pages < 2 Then Exit Sub
                                ' Only a Yes answer removes the current page; any other answer
                                ' leaves the form unchanged.
                                If MsgBox("Remove page " & MYfrmxml.PageNumber & " from the form?", MsgBoxStyle.YesNo, "Remove Page") = MsgBoxResult.Yes Then MYfrmxml.RemovePage(MYfrmxml.PageNumber)
                            End Sub)
    End Sub

    ''' <summary>Add Page: a page from another template (AddPageTemplate.FileOk adds it).</summary>
    Private Sub mnuUseViewerToAddPages_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuUseViewerToAddPages.Click
        ' AddPageTemplate is only shown here; the page is added by its FileOk handler.
        MenuCommand(sender, Sub() If MYfrmxml IsNot Nothing Then AddPageTemplate.ShowDialog())
    End Sub

    ''' <summary>The form's script in an editor; the edited script is compiled and runs.</summary>
    Private Sub mnuScripting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuScripting.Click
        MenuCommand(sender, Sub()
                                If MYfrmxml Is Nothing Then Exit Sub
                                ' ShowText returns the edited text; the script is replaced and
                                ' reloaded only when the result differs from the current script.
                                Dim sScript As String = ShowText(sender.Text, MYfrmxml.FormScript, False)
                                If sScript <> MYfrmxml.FormScript Then
                                    MYfrmxml.FormScript = sScript
                                    MYfrmxml.ReloadScript()
                                    MYfrmxml.bDirty = True
                                End If
                            End Sub)
    End Sub

    ''' <summary>Numbers the fields in their tab order (the element order follows the tab order).</summary>
    Private Sub mnuSetElementOrder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSetElementOrder.Click
        MenuCommand(sender, Sub()
                                If MYfrmxml Is Nothing Then Exit Sub
                                ' The fields are sorted in place by ascending iTabIndex, for
                                ' example tab indexes 3, 1, 2 become 1, 2, 3. Array.Sort is not
                                ' stable, so fields with equal tab indexes may come out in any
                                ' order.
                                Array.Sort(MYfrmxml.aFillText, Function(a, b) a.iTabIndex.CompareTo(b.iTabIndex))
                                MYfrmxml.bDirty = True
                                MYfrmxml.RefreshForm()
                            End Sub)
    End Sub

    Private Sub mnuTabOrder2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuTabOrder2.Click
        ' mnuTabOrderManual is passed as the sender so that handler sees its own item, not Tab
        ' Order 2.
        MenuCommand(sender, Sub() mnuTabOrderManual_Click(mnuTabOrderManual, e))
    End Sub
#End Region

#Region "Options"
    Private Sub mnuOptions_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOptions.Click
        ' Options only opens its sub-menu.
    End Sub

    Private Sub mnuOptions_Popup(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOptions.Popup
        Dim x As Boolean
        ABC.MenuPrePopupSub(sender.Text, x)
        If x Then Exit Sub
        ' Choose Favorite Form is enabled only while the toolbar button keyed "FavoriteForm" is
        ' visible; this is checked each time the Options menu opens.
        mnuChooseFavoriteForm.Enabled = ToolBar1.Buttons.Item("FavoriteForm").Visible
        ABC.MenuPostPopupSub(sender.Text)
    End Sub

    ''' <summary>Options that are a check mark only (read where the option applies).</summary>
    Private Sub OptionSwitch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAutoEraser.Click, mnuDoNotCorrectionPanel.Click, mnuExpandBoxEnabled.Click, mnuSaveFastInk.Click, mnuStopLearning.Click, mnuViewConfidence.Click, mnuSameHeight.Click, mnuAlignTop.Click, mnuShowBorder.Click, mnuSemiTransparent.Click
        ' These items only flip their check mark; the code that applies each option reads its
        ' Checked state.
        MenuCommand(sender, Sub() ToggleItem(sender))
    End Sub

    Private Sub mnuLargeDropDownButtons_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuLargeDropDownButtons.Click
        ' IIf evaluates both sizes and returns an Object, which is converted to Size at run time:
        ' 48x48 when checked, 32x32 when not.
        MenuCommand(sender, Sub() ToolBar1.ButtonSize = IIf(ToggleItem(sender), New Size(48, 48), New Size(32, 32)))
    End Sub

    Private Sub mnuChooseFavoriteForm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuChooseFavoriteForm.Click
        ' SetFavoriteForm is called with "" as its argument.
        MenuCommand(sender, Sub() SetFavoriteForm(""))
    End Sub

    Private Sub mnuCommonPhrases_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCommonPhrases.Click
        MenuCommand(sender, Sub() ShowPhrases(ToggleItem(sender)))
    End Sub

    ''' <summary>Shows (and loads) or hides the common phrases box.</summary>
    Private Sub ShowPhrases(ByVal bShow As Boolean)
        ' A closed phrases window is disposed, so it is created again before use; otherwise the
        ' open one in frmPhrase is reused.
        If frmPhrase Is Nothing OrElse frmPhrase.IsDisposed Then frmPhrase = New frmPhrases
        If bShow Then
            ' The phrases are loaded each time the box is shown, not only when it is created.
            frmPhrase.LoadPhrases()
            frmPhrase.Show()
        Else
            frmPhrase.Hide()
        End If
        ' The check mark is set from bShow, so it stays right even when ShowPhrases is called
        ' without a menu click.
        mnuCommonPhrases.Checked = bShow
    End Sub

    ''' <summary>The database's connection string (the key the SDK connects with).</summary>
    Private Sub mnuDataBaseKey_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDataBaseKey.Click
        MenuCommand(sender, Sub()
                                ' The current connection string is offered for editing. Cancel or
                                ' an empty entry returns "", which keeps the old connection
                                ' string.
                                Dim s As String = InputBox("Database connection:", "Change Database Key", DBLink.ConnectionString)
                                If s <> "" Then DBLink.ConnectionString = s
                            End Sub)
    End Sub

    Private Sub mnuExpandBoxColor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExpandBoxColor.Click
        MenuCommand(sender, Sub()
                                Dim dlg As New ColorDialog
                                dlg.Color = ExpandBoxColor
                                ' ExpandBoxColor changes only on OK; the dialog opens showing the
                                ' current color.
                                If dlg.ShowDialog() = DialogResult.OK Then ExpandBoxColor = dlg.Color
                            End Sub)
    End Sub

    ''' <summary>The word list the recognizer is helped with (Dictionary.txt beside the program), edited in a window.</summary>
    Private Sub mnuManageSystemDictionary_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuManageSystemDictionary.Click
        MenuCommand(sender, Sub()
                                Dim sFile As String = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "Dictionary.txt")
                                Dim sWords As String = ""
                                ' A missing Dictionary.txt starts as an empty list, which the user
                                ' can fill in.
                                If File.Exists(sFile) Then sWords = File.ReadAllText(sFile)
                                ' Whatever ShowText returns is written back, even when nothing was
                                ' edited; the file is created beside the program if it did not
                                ' exist.
                                File.WriteAllText(sFile, ShowText(sender.Text, sWords, False))
                            End Sub)
    End Sub

    Private Sub Language_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEnglishUS.Click, mnuEnglishUK.Click, mnuFrench.Click, mnuGerman.Click, mnuItalian.Click, mnuSpanish.Click, mnuJapanese.Click, mnuKorean.Click, mnuChineseSimplified.Click, mnuChineseTraditional.Click
        MenuCommand(sender, Sub()
                                Dim aNames() As String = {"EnglishUS", "EnglishUK", "French", "German", "Italian", "Spanish", "Japanese", "Korean", "ChineseSimplified", "ChineseTraditional"}
                                Dim aItems() As MenuItem = {mnuEnglishUS, mnuEnglishUK, mnuFrench, mnuGerman, mnuItalian, mnuSpanish, mnuJapanese, mnuKorean, mnuChineseSimplified, mnuChineseTraditional}
                                ' The two arrays are parallel, so an item's position picks its
                                ' name. For example, mnuGerman is at index 3, so "German" is
                                ' stored as the Language setting.
                                SaveSetting("JalnoLor", "Options", "Language", aNames(Array.IndexOf(aItems, sender)))
                                ' The setting is saved before ChooseLanguage is called.
                                ChooseLanguage()
                            End Sub)
    End Sub

    Private Sub mnuCyberPad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCyberPad.Click
        MenuCommand(sender, Sub()
                                ' The CyberPad directory is stored in its own "CyberPad" section,
                                ' separate from the Options section.
                                Dim sDir As String = AskFolder(GetSetting("JalnoLor", "CyberPad", "Directory", ""))
                                If sDir <> "" Then SaveSetting("JalnoLor", "CyberPad", "Directory", sDir)
                            End Sub)
    End Sub

    Private Sub MenuItem34_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem34.Click
        ' Choose Template Forms only opens its sub-menu (Form for Directory A-Z).
    End Sub

    ''' <summary>Form for Directory A..Z: the template the CyberPad import uses for that directory.</summary>
    Private Sub CyberPadForm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuA.Click, mnuB.Click, mnuC.Click, mnuD.Click, mnuE.Click, mnuF.Click, mnuG.Click, mnuH.Click, mnuI.Click, mnuJ.Click, mnuK.Click, mnuL.Click, mnuM.Click, mnuN.Click, mnuO.Click, mnuP.Click, mnuQ.Click, mnuR.Click, mnuS.Click, mnuT.Click, mnuU.Click, mnuV.Click, mnuW.Click, mnuX.Click, mnuY.Click, mnuZ.Click
        MenuCommand(sender, Sub()
                                Dim aItems() As MenuItem = {mnuA, mnuB, mnuC, mnuD, mnuE, mnuF, mnuG, mnuH, mnuI, mnuJ, mnuK, mnuL, mnuM, mnuN, mnuO, mnuP, mnuQ, mnuR, mnuS, mnuT, mnuU, mnuV, mnuW, mnuX, mnuY, mnuZ}
                                ' The item's position 0..25 becomes a letter through its character
                                ' code: mnuA gives "A", and mnuC at index 2 gives "C".
                                Dim sLetter As String = Chr(65 + Array.IndexOf(aItems, sender))
                                Dim sFile As String = AskOpenFile("Templates|*.ActFrm", "Form for Directory " & sLetter)
                                ' The template path is stored under the key "Form" plus the
                                ' letter, for example "FormC", in the CyberPad section.
                                If sFile <> "" Then SaveSetting("JalnoLor", "CyberPad", "Form" & sLetter, sFile)
                            End Sub)
    End Sub
#End Region

#Region "Help"
    Private Sub MenuItem20_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem20.Click
        ' A new, non-modal help window is opened on every click.
        MenuCommand(sender, Sub() Call New frmHelp().Show())
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAbout.Click
        ' The version shown is that of the assembly containing SDKMainForm, with the clicked
        ' item's caption as the box title.
        MenuCommand(sender, Sub() MsgBox("JalnoLor SDK " & GetType(SDKMainForm).Assembly.GetName().Version.ToString(), MsgBoxStyle.Information, sender.Text))
    End Sub

    Private Sub mnuGestureHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuGestureHelp.Click
        MenuCommand(sender, Sub() MsgBox("Scratch out written ink to erase it." & vbCrLf & "A check mark in a check box ticks it.", MsgBoxStyle.Information, sender.Text))
    End Sub

    Private Sub mnuQuickStart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuQuickStart.Click
        ' The tips window is modal, so the host hook runs after it closes.
        MenuCommand(sender, Sub() Call New frmTips().ShowDialog())
    End Sub

    ''' <summary>What a form script can call: the members of AInterfaces.IHost.</summary>
    Private Sub mnuScriptingHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuScriptingHelp.Click
        MenuCommand(sender, Sub()
                                Dim aNames As New List(Of String)
                                ' GetMembers lists the interface's public members. Overloads share
                                ' a name and are listed once; accessor methods of properties (get_
                                ' and set_ names) are members too and appear in the list.
                                For Each m As Reflection.MemberInfo In GetType(AInterfaces.IHost).GetMembers()
                                    If Not aNames.Contains(m.Name) Then aNames.Add(m.Name)
                                Next
                                ' The names are shown in the order GetMembers returned them,
                                ' joined with ", ".
                                MsgBox("A form script implements AInterfaces.IScript and calls the form through IHost:" & vbCrLf & Join(aNames.ToArray(), ", "), MsgBoxStyle.Information, sender.Text)
                            End Sub)
    End Sub

    Private Sub mnuUserManual_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuUserManual.Click
        MenuCommand(sender, Sub()
                                Dim sFile As String = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "JalnoLor Form Filler User Manual.doc")
                                ' Process.Start opens the manual with the program associated with
                                ' .doc files; a missing file gives a message naming the expected
                                ' path.
                                If File.Exists(sFile) Then Process.Start(sFile) Else MsgBox("The user manual is not installed: " & sFile, MsgBoxStyle.Information, sender.Text)
                            End Sub)
    End Sub
#End Region

End Class
