Imports System.IO
Imports System.Threading
Imports System.Windows.Forms
Imports JalnoLor

''' <summary>
''' File > Viewer through the main window's handler, on the folder of a saved document, under Xvfb.
''' </summary>
<Collection("JalnoLor windows")>
Public Class ViewerTests
    Implements IDisposable

    ''' <summary>
    ''' Per-instance folder named with a fresh GUID; Dispose deletes it with everything in it.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "viewer-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly sdk As New ClientAssembly
    ''' <summary>
    ''' Read once, when the instance is built: the tests overwrite the Dir1 recent-folder setting so
    ''' the viewer lists their folder, and Dispose writes this value back. The default "" is used if
    ''' the setting is missing.
    ''' </summary>
    Private ReadOnly sRecentDir As String = GetSetting("JalnoLor", "RecentDirs", "Dir1", "")

    <Fact>
    Public Sub ViewerShowsTheSavedDocumentsPages()
        Directory.CreateDirectory(dir)
        Dim sTemplate As String = Path.Combine(dir, "order.ActFrm")
        File.WriteAllText(sTemplate, "<axml version='110'>" &
            "<page name='P1'><filltext Alias='Name' x='140' y='100' w='200' h='20' oControlType='oText_Plain'/></page>" &
            "<page name='P2'><filltext Alias='Note' x='40' y='60' w='300' h='40'/></page></axml>")
        ' The viewer is reached through the main window's menu, so the main window is made visible
        ' before the form is loaded.
        sdk.MDIFormVisible = True
        sdk.LoadForm(sTemplate, "doc")
        sdk.SetElementValue("Name", "Ann Lee")
        ' This file name is the item text looked up in the viewer's list below.
        sdk.SaveAs(Path.Combine(dir, "order 1.ActInk"))
        SaveSetting("JalnoLor", "RecentDirs", "Dir1", dir)

        ' Exceptions thrown in handlers on the UI thread go to Application.ThreadException while a
        ' handler is attached, so they are collected here and asserted empty instead of showing an
        ' error dialog.
        Dim errors As New List(Of Exception)
        Dim onError As ThreadExceptionEventHandler = Sub(s, e) errors.Add(e.Exception)
        AddHandler Application.ThreadException, onError
        Try
            sdk.MainForm.mnuFileViewer.PerformClick()
            ' The menu handler is expected to leave the opened viewer in frmjpg.
            Dim viewer As frmViewer = frmjpg
            viewer.Refresh()
            Application.DoEvents()

            ' Single throws if no item, or more than one, has this text, so the folder listing
            ' must show the saved document exactly once.
            Dim doc As ListViewItem = viewer.ListView1.Items.Cast(Of ListViewItem).Single(Function(it) it.Text = "order 1.ActInk")
            doc.Selected = True
            Assert.Equal(2, viewer.Pages)
            Assert.Equal("Name", viewer.aFillText(1).Alias)
            Assert.Equal("Ann Lee", viewer.aFillText(1).sText)
            ' A second repaint after the document is selected draws its pages, so any painting
            ' error reaches the error list before the check.
            viewer.Refresh()
            Application.DoEvents()

            Assert.Empty(errors)
            Assert.NotNull(sdk.MainForm.MYfrmxml)
        Finally
            ' Removed in Finally so later tests don't add to this list through a handler left
            ' attached.
            RemoveHandler Application.ThreadException, onError
        End Try
    End Sub

    <Fact>
    Public Sub FilterFindsADocumentByAWordAndAQuotedPhrase()
        Directory.CreateDirectory(dir)
        Dim sTemplate As String = Path.Combine(dir, "order.ActFrm")
        File.WriteAllText(sTemplate, "<axml version='110'>" &
            "<page name='P1'><filltext Alias='Name' x='140' y='100' w='200' h='20' oControlType='oText_Plain'/></page></axml>")
        sdk.MDIFormVisible = True
        sdk.LoadForm(sTemplate, "doc")
        sdk.SetElementValue("Name", "Ann Lee Smith")
        sdk.SaveAs(Path.Combine(dir, "order 1.ActInk"))
        SaveSetting("JalnoLor", "RecentDirs", "Dir1", dir)

        sdk.MainForm.mnuFileViewer.PerformClick()
        Dim viewer As frmViewer = frmjpg
        ' The doubled quotes make the filter Name "Lee Smith": one plain word and one quoted
        ' phrase, both found in the single document ("Ann Lee Smith").
        viewer.txtFilter.Text = "Name ""Lee Smith"""
        viewer.btnFilter.PerformClick()

        ' The list must then contain exactly that one item, compared element by element.
        Assert.Equal({"order 1.ActInk"}, viewer.ListView1.Items.Cast(Of ListViewItem).Select(Function(it) it.Text))
    End Sub

    <Fact>
    Public Sub ZoomingInTwiceBeforeADocumentIsShownZoomsToOneAndAHalf()
        Directory.CreateDirectory(dir)
        sdk.MDIFormVisible = True
        sdk.MainForm.mnuFileViewer.PerformClick()
        Dim viewer As frmViewer = frmjpg

        ' No document is selected, so zooming works on the empty viewer.
        viewer.btnZoomIn.PerformClick()
        viewer.btnZoomIn.PerformClick()

        Assert.Equal(1.5F, viewer.iDenominator)
    End Sub

    <Fact>
    Public Sub ExportSkipsAFileThatIsNoFormAndSavesTheRest()
        Directory.CreateDirectory(dir)
        ' One well-formed XML file that is not a form and one cut-off XML file, both with the
        ' document extension so the viewer lists them.
        File.WriteAllText(Path.Combine(dir, "notes.ActInk"), "<notes/>")
        File.WriteAllText(Path.Combine(dir, "broken.ActInk"), "<axml")
        SaveSetting("JalnoLor", "RecentDirs", "Dir1", dir)
        sdk.MDIFormVisible = True
        sdk.MainForm.mnuFileViewer.PerformClick()
        Dim viewer As frmViewer = frmjpg
        For Each it As ListViewItem In viewer.ListView1.Items
            it.Selected = True
        Next
        Dim sOut As String = Path.Combine(dir, "export.XML")
        ' The export's save dialog is modal, so the answer is armed before the click; the timer
        ' fires inside the dialog's message loop.
        XmlFormTests.WhenADialogOpens(Sub(dlg)
                                          dlg.ActiveControl.Text = sOut
                                          dlg.Controls.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
                                      End Sub)
        viewer.BtnExport.PerformClick()

        Assert.True(File.Exists(sOut))
        ' The wait cursor is expected to be reset even though the export skipped files.
        Assert.Equal(Cursors.Default, viewer.Cursor)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' frmjpg is only set by tests that opened the viewer, hence the Nothing check.
        If frmjpg IsNot Nothing Then frmjpg.Close()
        SaveSetting("JalnoLor", "RecentDirs", "Dir1", sRecentDir)
        sdk.CloseSDK()
        Directory.Delete(dir, True)
    End Sub

End Class
