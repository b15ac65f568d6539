Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports JalnoLor
Imports Outlook = Microsoft.Office.Interop.Outlook

''' <summary>
''' The main window's menus and toolbars through its own handlers, with a document open, under Xvfb.
''' </summary>
<Collection("JalnoLor windows")>
Public Class MainFormTests
    Implements IDisposable

    ''' <summary>
    ''' Each instance writes its template and its saved document into its own GUID-named temporary
    ''' folder.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "mainform-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly sdk As ClientAssembly
    Private ReadOnly frm As SDKMainForm
    Private ReadOnly sDoc As String

    ''' <summary>
    ''' Every test starts with the main window shown and a one-page document open and saved. The
    ''' page has a text field Name and an integer field Qty, and the document is saved as order
    ''' 1.ActInk. Several tests check file names derived from that name, such as order 1.pdf and
    ''' order 1(1).jpg.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(dir)
        sdk = New ClientAssembly
        sdk.MDIFormVisible = True
        frm = sdk.MDIForm
        Dim sTemplate As String = Path.Combine(dir, "order.ActFrm")
        File.WriteAllText(sTemplate, "<axml version='110'><page name='P1'>" &
            "<filltext Alias='Name' x='140' y='100' w='200' h='20' oControlType='oText_Plain'/>" &
            "<filltext Alias='Qty' x='140' y='160' w='80' h='20' oControlType='oInteger'/></page></axml>")
        sdk.LoadForm(sTemplate, "doc")
        sDoc = Path.Combine(dir, "order 1.ActInk")
        sdk.SaveAs(sDoc)
    End Sub

    ''' <summary>
    ''' CloseSDK runs after every test, so each test gets a fresh ClientAssembly and main window.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        sdk.CloseSDK()
    End Sub

    ''' <summary>A toolbar button click as the toolbar raises it.</summary>
    Friend Shared Sub ClickButton(ByVal tb As ToolBar, ByVal btn As ToolBarButton)
        ' OnButtonClick is protected on ToolBar, so it is reached by reflection. Calling it raises
        ' ButtonClick with the given button, which runs the form's own handler as a click would.
        GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(tb, New Object() {New ToolBarButtonClickEventArgs(btn)})
    End Sub

    Private Shared Sub Popup(ByVal m As Menu)
        ' OnPopup is protected as well. Calling it raises Popup on the menu, so the handlers that
        ' set the Enabled state of its items run as if the menu had been opened.
        m.GetType().GetMethod("OnPopup", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m, New Object() {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub FileSaveWritesTheChangedDocument()
        ' The new value makes the document dirty. Saving through the menu must clear bDirty, and
        ' loading the saved file again under another name shows that the value reached the disk.
        sdk.SetElementValue("Name", "Saved by menu")
        frm.mnuSaveTemplate.PerformClick()

        Assert.False(frm.MYfrmxml.bDirty)
        sdk.LoadForm(sDoc, "doc2")
        Assert.Equal("Saved by menu", sdk.ES("Name"))
    End Sub

    <Fact>
    Public Sub HostCancelsAMenuCommand()
        ' The handler sets bCancel for every menu command, so the save is skipped. The document
        ' stays dirty and the file on disk never gets the new value.
        AddHandler sdk.MenuPreClicked, Sub(sText As String, ByRef bCancel As Boolean) bCancel = True
        sdk.SetElementValue("Name", "Not saved")
        frm.mnuSaveTemplate.PerformClick()

        Assert.True(frm.MYfrmxml.bDirty)
        Assert.DoesNotContain("Not saved", File.ReadAllText(sDoc))
    End Sub

    <Fact>
    Public Sub EditMenuWorksOnlyWithAFormOpen()
        ' Undo is enabled while a form is open. After CloseTheForm, MYfrmxml is Nothing and the
        ' same popup handler must disable both Undo and Paste.
        Popup(frm.mnuEdit)
        Assert.True(frm.mnuUndo.Enabled)
        frm.MYfrmxml.CloseTheForm()
        Assert.Null(frm.MYfrmxml)
        Popup(frm.mnuEdit)
        Assert.False(frm.mnuUndo.Enabled)
        Assert.False(frm.mnuPaste.Enabled)
    End Sub

    <Fact>
    Public Sub ViewToolButtonsShowAndHideTheirButton()
        ' The starting visibility is read rather than assumed, so the test holds whichever state
        ' the button starts in. The menu item must flip the button, and its check mark must follow
        ' the button.
        Dim btn As ToolBarButton = frm.ToolBar1.Buttons("Save")
        Dim bBefore As Boolean = btn.Visible
        frm.mnuShowSave.PerformClick()
        Assert.Equal(Not bBefore, btn.Visible)
        Assert.Equal(btn.Visible, frm.mnuShowSave.Checked)
    End Sub

    <Fact>
    Public Sub ToolsClearAllAliases()
        ' Qty is the template's second field, so its index is 1. After the aliases are cleared,
        ' the lookup finds nothing and answers -1.
        Assert.Equal(1, sdk.FindIndexFromAlias("Qty"))
        frm.mnuClearAliases.PerformClick()
        Assert.Equal(-1, sdk.FindIndexFromAlias("Qty"))
    End Sub

    <Fact>
    Public Sub ToolsRemovePageKeepsTheOtherPagesValues()
        ' Adding the same template again gives a second page with its own Name field. The value is
        ' set on page 2 and page 1 is made current before it is removed. The second page's value
        ' must survive on what is now the only page.
        sdk.AddPageToForm(Path.Combine(dir, "order.ActFrm"), 0)
        sdk.PageNumber = 2
        sdk.SetElementValue("Name", "second")
        sdk.PageNumber = 1
        frm.MYfrmxml.RemovePage(1)
        Assert.Equal(1, sdk.Pages)
        Assert.Equal("second", sdk.ES("Name"))
    End Sub

    <Fact>
    Public Sub OptionsRecognitionLanguageIsSaved()
        ' GetSetting and SaveSetting use the per-user settings store, which outlives the test. The
        ' old language is therefore saved first and written back in Finally.
        Dim sBefore As String = GetSetting("JalnoLor", "Options", "Language", "EnglishUS")
        Try
            frm.mnuEnglishUK.PerformClick()
            Assert.Equal("EnglishUK", GetSetting("JalnoLor", "Options", "Language", ""))
        Finally
            SaveSetting("JalnoLor", "Options", "Language", sBefore)
        End Try
    End Sub

    <Fact>
    Public Sub CommonPhrasesBoxKeepsAPhrasesFileItCannotRead()
        ' The phrases file is written beside the executable. Its XML is left unclosed so that it
        ' cannot be parsed. Opening and closing the box must leave the file exactly as written.
        Dim sFile As String = Path.GetDirectoryName(Application.ExecutablePath) & "\Phrases.XML"
        Dim sText As String = "<phrases version='150'><phrasegroup name='Greetings'><p name='Good morning'/>"
        File.WriteAllText(sFile, sText)
        Try
            frm.mnuCommonPhrases.PerformClick()
            frm.frmPhrase.Close()
            Assert.Equal(sText, File.ReadAllText(sFile))
        Finally
            ' The box is disposed and the file deleted even when an assert fails, so later tests
            ' start without them.
            frm.frmPhrase.Dispose()
            File.Delete(sFile)
        End Try
    End Sub

    <Fact>
    Public Sub HelpOnlineHelpOpensTheHelpWindow()
        frm.MenuItem20.PerformClick()
        ' The window is found by its type name among Application.OpenForms. Nothing there means
        ' the item opened no window.
        Dim help As Form = Application.OpenForms.OfType(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "frmHelp")
        Assert.NotNull(help)
        help.Close()
    End Sub

    <Fact>
    Public Sub BatchWindowReopenedWithNoRunScheduledStaysIdle()
        ' An empty NextScheduleTime means no run is scheduled. The batch window is opened, closed
        ' and opened again, and the second instance must have Timer1 off. The old value is
        ' restored in Finally.
        Dim sBefore As String = GetSetting("JalnoLor", "BatchProcess", "NextScheduleTime", "")
        SaveSetting("JalnoLor", "BatchProcess", "NextScheduleTime", "")
        Try
            sdk.RunBatch()
            ' Single also checks that RunBatch left exactly one batch window open.
            Application.OpenForms.OfType(Of frmBatchProcess).Single().Close()
            sdk.RunBatch()
            Dim batch As frmBatchProcess = Application.OpenForms.OfType(Of frmBatchProcess).Single()
            Assert.False(batch.Timer1.Enabled)
            batch.Close()
        Finally
            SaveSetting("JalnoLor", "BatchProcess", "NextScheduleTime", sBefore)
        End Try
    End Sub

    <Fact>
    Public Sub FolderSearchOpensAFolderInTheMasterFolderOnAFirstRun()
        ' An empty PatientPath makes this a first run. The chosen name must then resolve to a
        ' folder under My Master Folder in the JalnoLor documents path.
        Dim sBefore As String = GetSetting("JalnoLor", "Options", "PatientPath", "")
        SaveSetting("JalnoLor", "Options", "PatientPath", "")
        Try
            ClickButton(frm.ToolBar1, frm.FolderSearch)
            Dim search As frmFolderSearch = Application.OpenForms.OfType(Of frmFolderSearch).Single()
            ' Items.Add returns the index of the new entry, which becomes the selection the View
            ' button acts on.
            search.ListBox1.SelectedIndex = search.ListBox1.Items.Add("Ann Smith")
            search.btnViewChart.PerformClick()
            Assert.Equal(GetMyDocumentsJalnoLorPath() & "\My Master Folder\Ann Smith", frm.MyPatientFolder)
        Finally
            SaveSetting("JalnoLor", "Options", "PatientPath", sBefore)
        End Try
    End Sub

    <Fact>
    Public Sub SendButtonMailsTheDocumentToOutlook()
        ' The Outbox count is taken before the click so that exactly one new mail can be asserted.
        ' The last item is then taken as the mail just sent.
        Dim outbox As Outlook.MAPIFolder = New Outlook.Application().Session.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderOutbox)
        Dim iBefore As Integer = outbox.Items.Count
        Dim sMark As String = Guid.NewGuid.ToString("N")
        sdk.SetElementValue("Name", sMark)
        ClickButton(frm.ToolBar1, frm.Send)

        Assert.Equal(iBefore + 1, outbox.Items.Count)
        Dim mail As Outlook.MailItem = outbox.Items.Cast(Of Object).Last()
        ' The attachment's PathName is the temporary copy named after the document. That copy must
        ' already be gone when the click returns.
        Dim sTemp As String = mail.Attachments.Cast(Of Outlook.Attachment).Single().PathName
        Assert.EndsWith("order 1.ActInk", sTemp)
        Assert.False(File.Exists(sTemp))
        ' The mail written out to the Outbox folder carries the document itself.
        Dim sOutbox As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Outlook", "Outbox")
        ' Each .eml file is scanned for base64 bodies, which run up to the next dash because
        ' base64 text has none. One body, decoded as UTF-8, must contain the GUID just put into
        ' Name. Since that value was never saved, this shows the current state was mailed.
        Assert.Contains(Directory.GetFiles(sOutbox, "*.eml"), Function(f) Text.RegularExpressions.Regex.Matches(File.ReadAllText(f), "base64\r\n\r\n([^-]+)").Cast(Of Text.RegularExpressions.Match).Any(
            Function(m) Text.Encoding.UTF8.GetString(Convert.FromBase64String(m.Groups(1).Value)).Contains(sMark)))
    End Sub

    <Fact>
    Public Sub EmailAsPdfMailsThePdfOfTheDocument()
        Dim outbox As Outlook.MAPIFolder = New Outlook.Application().Session.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderOutbox)
        Dim iBefore As Integer = outbox.Items.Count
        ' One PDF attachment named after the document, order 1.pdf, is expected.
        frm.mnuEmailPDF.PerformClick()

        Assert.Equal(iBefore + 1, outbox.Items.Count)
        Dim mail As Outlook.MailItem = outbox.Items.Cast(Of Object).Last()
        Assert.EndsWith("order 1.pdf", mail.Attachments.Cast(Of Outlook.Attachment).Single().PathName)
    End Sub

    <Fact>
    Public Sub EmailAsImageMailsThePictureOfEveryPage()
        Dim outbox As Outlook.MAPIFolder = New Outlook.Application().Session.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderOutbox)
        Dim iBefore As Integer = outbox.Items.Count
        ' With one page a single picture, order 1.jpg, is attached. Once a second page is added,
        ' the pictures are numbered per page: order 1(1).jpg and order 1(2).jpg.
        frm.mnuEmailAsImage.PerformClick()
        Dim mail As Outlook.MailItem = outbox.Items.Cast(Of Object).Last()
        Assert.EndsWith("order 1.jpg", mail.Attachments.Cast(Of Outlook.Attachment).Single().PathName)

        sdk.AddPageToForm(Path.Combine(dir, "order.ActFrm"), 0)
        sdk.PageNumber = 2
        sdk.SetElementValue("Name", "second page")
        frm.mnuEmailAsImage.PerformClick()

        Assert.Equal(iBefore + 2, outbox.Items.Count)
        mail = outbox.Items.Cast(Of Object).Last()
        Dim aFiles() As String = mail.Attachments.Cast(Of Outlook.Attachment).Select(Function(a) a.PathName).ToArray()
        Assert.Equal({"order 1(1).jpg", "order 1(2).jpg"}, aFiles.Select(Function(f) Path.GetFileName(f)))
        ' The mail written out to the Outbox folder carries both page pictures as they were written.
        Dim sOutbox As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Outlook", "Outbox")
        ' Max picks the .eml path that sorts last, which the test takes as the newest mail. Its
        ' decoded base64 parts must equal the attached files byte for byte and in order. The two
        ' pictures must differ because page 2 holds other text.
        Dim parts = Text.RegularExpressions.Regex.Matches(File.ReadAllText(Directory.GetFiles(sOutbox, "*.eml").Max()), "base64\r\n\r\n([^-]+)")
        Assert.Equal(aFiles.Select(Function(f) File.ReadAllBytes(f)), parts.Cast(Of Text.RegularExpressions.Match).Select(Function(m) Convert.FromBase64String(m.Groups(1).Value)))
        Assert.NotEqual(File.ReadAllBytes(aFiles(0)), File.ReadAllBytes(aFiles(1)))
    End Sub

    <Fact>
    Public Sub EraserButtonSwitchesThePenToErasing()
        ' Pushed is set before each click, and the handler switches mode by that state: pushed
        ' gives Delete, released gives Ink.
        frm.Eraser.Pushed = True
        ClickButton(frm.ToolBar1, frm.Eraser)
        Assert.Equal(Microsoft.Ink.InkOverlayEditingMode.Delete, frm.MYfrmxml.Panel1.EditingMode)
        frm.Eraser.Pushed = False
        ClickButton(frm.ToolBar1, frm.Eraser)
        Assert.Equal(Microsoft.Ink.InkOverlayEditingMode.Ink, frm.MYfrmxml.Panel1.EditingMode)
    End Sub

    <Fact>
    Public Sub DrawingToolbarRectangleToolSquaresTheStroke()
        ' btnColor8 sets the pen colour to Red.
        ClickButton(frm.tbDrawing, frm.btnColor8)
        Assert.Equal(Drawing.Color.Red, frm.MYfrmxml.Panel1.DefaultDrawingAttributes.Color)

        ' DrawingStroke is private, so it is invoked by reflection with a stroke made directly on
        ' the Ink. With the rectangle tool, the stroke is replaced by a closed five-point outline
        ' of its bounding box that starts and ends at the top-left corner. For example, points
        ' (10,10), (40,12) and (38,30) give a box spanning roughly (10,10) to (40,30).
        ClickButton(frm.tbDrawing, frm.btnRectangles)
        Dim ink As Microsoft.Ink.Ink = frm.MYfrmxml.Panel1.Ink
        Dim st As Microsoft.Ink.Stroke = ink.CreateStroke({New Drawing.Point(10, 10), New Drawing.Point(40, 12), New Drawing.Point(38, 30)})
        GetType(SDKMainForm).GetMethod("DrawingStroke", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, New Object() {frm.MYfrmxml.Panel1, New Microsoft.Ink.InkCollectorStrokeEventArgs(st)})

        Dim r As Drawing.Rectangle = st.GetBoundingBox()
        Dim pts() As Drawing.Point = ink.Strokes(ink.Strokes.Count - 1).GetPoints()
        Assert.Equal({r.Location, New Drawing.Point(r.Right, r.Top), New Drawing.Point(r.Right, r.Bottom), New Drawing.Point(r.Left, r.Bottom), r.Location}, pts)
        ' The original stroke must be gone from the collection, leaving only the squared one.
        Assert.DoesNotContain(st, ink.Strokes.Cast(Of Microsoft.Ink.Stroke))
    End Sub

    <Fact>
    Public Sub RotateMenuTurnsTheInkAboutItsCentre()
        Dim ink As Microsoft.Ink.Ink = frm.MYfrmxml.Panel1.Ink
        ' This is a horizontal stroke 20 long, from (0,10) to (20,10). Turned 90 degrees about its
        ' centre, both ends must share one X and still lie 20 apart.
        ink.CreateStroke({New Drawing.Point(0, 10), New Drawing.Point(20, 10)})
        frm.mnuAdd90.PerformClick()
        Dim pts() As Drawing.Point = ink.Strokes(ink.Strokes.Count - 1).GetPoints()
        Assert.Equal(pts(0).X, pts(1).X)
        Assert.Equal(20, Math.Abs(pts(1).Y - pts(0).Y))
    End Sub

    <Fact>
    Public Sub SendEMailWithNoDocumentOpenDoesNothing()
        ' With no document open, the send command must return without opening one.
        frm.MYfrmxml.CloseTheForm()
        frm.mnuSendEMail.PerformClick()
        Assert.Null(frm.MYfrmxml)
    End Sub

    <Fact>
    Public Sub UploadRemembersThePasswordWithoutStoringItAsTyped()
        ' The typed password goes through an upload attempt. The message box that comes up is
        ' answered OK so the click returns instead of waiting on it.
        Dim up As New frmUpload
        up.Show()
        up.txtPassword.Text = "secret"
        ' No FTP site is entered, so the upload stops at its message, which is answered.
        XmlFormTests.WhenADialogOpens(Sub(box) box.DialogResult = DialogResult.OK)
        up.btnUpload.PerformClick()
        up.Close()

        ' The stored setting must not contain the typed text, yet a new window must show it again.
        ' The window therefore turns the stored value back into the typed password.
        Assert.DoesNotContain("secret", GetSetting("JalnoLor", "Upload", "Password", ""))
        Dim again As New frmUpload
        again.Show()
        Assert.Equal("secret", again.txtPassword.Text)
        again.Close()
    End Sub

    <Fact>
    Public Sub DeletingAPointWhoseCheckpointStaysStopsAfterOneMessage()
        ' The tree is built by hand. ImageIndex 2 and 3 are used for the point and its checkpoint,
        ' and each Tag carries a key.
        Dim point As TreeNode = frm.tvInspection.Nodes.Add("Floor 1").Nodes.Add("Room 1").Nodes.Add("Point 1")
        point.ImageIndex = 2
        point.Tag = "1"
        Dim checkpoint As TreeNode = point.Nodes.Add("Checkpoint 1")
        checkpoint.ImageIndex = 3
        checkpoint.Tag = "2"
        ' No database is connected, so no update reports a row.
        Assert.Equal(1, CountDialogs(Sub() frm.DeleteNode(point), Sub() point.Nodes.Clear()))
        Assert.Same(checkpoint, point.FirstNode)
        Assert.NotNull(point.Parent)
    End Sub

    ''' <summary>Runs run while each dialog that opens is closed unanswered; cut runs at the third, so that a
    ''' loop that keeps opening them fails instead of hanging. Gives the number of dialogs.</summary>
    Private Shared Function CountDialogs(ByVal run As Action, ByVal cut As Action) As Integer
        Dim iDialogs As Integer = 0
        ' A Windows Forms timer ticks on the UI thread, which keeps pumping messages while a modal
        ' dialog runs. The tick can therefore find and close the box while run is still blocked
        ' inside it.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               ' The last modal form open is taken as the dialog. Nothing means no
                               ' dialog is showing yet, so the tick waits for the next one.
                               Dim box As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
                               If box Is Nothing Then Exit Sub
                               iDialogs += 1
                               ' cut runs once, at the third dialog, before that dialog is closed.
                               If iDialogs = 3 Then cut()
                               box.DialogResult = DialogResult.Cancel
                           End Sub
        t.Start()
        run()
        ' Stopping the timer once run returns keeps it from closing dialogs that later code opens.
        t.Stop()
        Return iDialogs
    End Function

    <Fact>
    Public Sub DeletingAFloorWhosePointStaysStopsAfterOneMessage()
        ' The floor uses ImageIndex 0 with a Tag, the room uses 1 with no Tag, and the point uses
        ' 2 with Tag 3.
        Dim floor As TreeNode = frm.tvInspection.Nodes.Add("Floor 1")
        floor.ImageIndex = 0
        floor.Tag = "1"
        Dim region As TreeNode = floor.Nodes.Add("Room 1")
        region.ImageIndex = 1
        Dim point As TreeNode = region.Nodes.Add("Point 1")
        point.ImageIndex = 2
        point.Tag = "3"
        ' No database is connected, so the point's update reports no row.
        Assert.Equal(1, CountDialogs(Sub() frm.DeleteNode(floor), Sub()
                                                                       ' The room is emptied before the floor, so both
                                                                       ' levels a looping delete would walk are cut off.
                                                                       region.Nodes.Clear()
                                                                       floor.Nodes.Clear()
                                                                   End Sub))
        ' Both the point and the room must stay where they were.
        Assert.Same(point, region.FirstNode)
        Assert.Same(region, floor.FirstNode)
    End Sub

    <Fact>
    Public Sub RenamingAFolderMovesThePathsOfTheNodesInIt()
        ' The folder exists on disk so the rename can act on it. The dialog is answered by typing
        ' Case 2 into its focused control.
        Directory.CreateDirectory(dir & "\Case 1")
        Dim folder As TreeNode = frm.tvFolders.Nodes.Add("Case 1")
        folder.Tag = dir & "\Case 1"
        folder.ImageIndex = 0
        Dim doc As TreeNode = folder.Nodes.Add("note")
        doc.Tag = dir & "\Case 1\note.ActInk"
        frm.tvFolders.SelectedNode = folder
        XmlFormTests.WhenADialogOpens(Sub(box)
                                          box.ActiveControl.Text = "Case 2"
                                          box.DialogResult = DialogResult.OK
                                      End Sub)
        frm.mnuRename2.PerformClick()
        ' The child's Tag must be rewritten to the new folder path with the file name kept.
        Assert.Equal(dir & "\Case 2\note.ActInk", doc.Tag)
    End Sub

    <Fact>
    Public Sub OpeningAPageWhosePageTypeIsInactiveLeavesTheOpenDocumentAlone()
        ' This class does not connect DBLink for every test, so this test points it at the
        ' StandInDatabase server itself and restores it in Finally.
        Dim sOldConnection As String = DBLink.ConnectionString
        Dim bOldDoNotConnect As Boolean = DBLink.DoNotConnect
        StandInDatabase.Start()
        DBLink.ConnectionString = StandInDatabase.ConnectionString
        DBLink.DoNotConnect = False
        Try
            ' One key from NextPK("Page") is used as PageTypeID, PageID and IDType. Every open
            ' call below therefore refers to the same page, whose page type has Active 0.
            Dim dID As Double = DBLink.NextPK("Page")
            DBLink.InsertData("Insert into PageType (PageTypeID, Active, XMLString, PageName) Values (" & dID & ", 0, '<axml/>', 'Retired')")
            DBLink.InsertData("Insert into Page (PageID, Active, PageTypeID, PageName, BinderID, PageNumber) Values (" & dID & ", 1, " & dID & ", 'Visit', 3, 1)")
            Dim doc As xmlForm = frm.MYfrmxml
            Dim sPageID As String = doc.PageID
            ' The page is opened four ways: from a person node, by number, as a case page and as a
            ' binder page. None of them may replace the open form or change its PageID.
            frm.OpenPage(New TreeNode("Ann") With {.Tag = New NodeInfo With {.NodeType = ClientAssembly.NodeType.oPerson, .PK = dID, .IDType = dID}})
            frm.OpenPage(CSng(dID))
            OpenCasePage(dID, dID, "2")
            OpenBinderPage(dID, dID, "2", "3")
            Assert.Same(doc, frm.MYfrmxml)
            Assert.Equal(sPageID, doc.PageID)
        Finally
            DBLink.ConnectionString = sOldConnection
            DBLink.DoNotConnect = bOldDoNotConnect
        End Try
    End Sub

    <Fact>
    Public Sub OfficeEmailWithNoneStoredAndTheDialogClosedIsEmpty()
        Dim sEmail As String = Nothing
        Try
            ' The cut stores an address at the third dialog. A count of one shows that OfficeEmail
            ' asked once and, with the box cancelled, answered an empty string.
            Assert.Equal(1, CountDialogs(Sub() sEmail = frm.OfficeEmail, Sub() SaveLocalmachineRegistrySetting("JalnoLor", "Options", "OfficeEmail", "cut@example.com")))
            Assert.Equal("", sEmail)
        Finally
            ' The value is removed whether or not the cut wrote it. ?. skips the call when the key
            ' is missing, and False stops an error when the value is missing.
            Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\JalnoLor\Options", True)?.DeleteValue("OfficeEmail", False)
        End Try
    End Sub

    <Fact>
    Public Sub PicklistWithAnEmptyCodeIsBuiltWhole()
        ' Column t holds display texts and c1 holds codes; Red has a null code.
        Dim dt As New System.Data.DataTable
        dt.Columns.Add("t") : dt.Columns.Add("c1")
        dt.Rows.Add("Red", DBNull.Value)
        dt.Rows.Add("Blue", "B")
        ' Sub() Exit Sub is an empty cut. No dialog may open while the list is built, and both
        ' texts must come out in order.
        Assert.Equal(0, CountDialogs(Sub() frm.CreatePicklist("Shades", dt), Sub() Exit Sub))
        Assert.Equal({"Red", "Blue"}, frm.allPicklists.First(Function(p) p.Name = "Shades").Displaytext.Take(2))
    End Sub

End Class
