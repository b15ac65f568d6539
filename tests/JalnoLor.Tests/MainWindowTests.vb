Imports System.IO
Imports System.Windows.Forms
Imports JalnoLor

''' <summary>
''' The SDK's main window as the host starts it (ClientAssembly), under Xvfb.
''' </summary>
<Collection("JalnoLor windows")>
Public Class MainWindowTests
    Implements IDisposable

    ''' <summary>
    ''' Each instance uses its own GUID-named folder, which Dispose deletes with its contents.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "mainwindow-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly sdk As New ClientAssembly

    <Fact>
    Public Sub ShownWithTheHostsFolderInItsTree()
        Directory.CreateDirectory(Path.Combine(dir, "Job 7"))
        File.WriteAllText(Path.Combine(dir, "Job 7", "Prestart.ActInk"), "<axml/>")
        ' The folder is set before the window is shown. DoEvents processes pending window messages
        ' before the tree is read.
        sdk.SetFolderDirectory(dir)
        sdk.MDIFormVisible = True
        Application.DoEvents()

        Assert.True(sdk.MainForm.Visible)
        Dim tvFolders As TreeView = sdk.MainForm.tvFolders
        Dim texts As New List(Of String)
        ' The first three levels of the tree are collected. The node for Prestart.ActInk is
        ' matched by its text without the extension.
        For Each n As TreeNode In tvFolders.Nodes
            texts.Add(n.Text)
            For Each c As TreeNode In n.Nodes
                texts.Add(c.Text)
                For Each d As TreeNode In c.Nodes
                    texts.Add(d.Text)
                Next
            Next
        Next
        Assert.Contains("Prestart", texts)
    End Sub

    <Fact>
    Public Sub ShownWithItsTemplatesWhenTheirFolderIsGone()
        Directory.CreateDirectory(dir)
        ' The template path names a folder that does not exist. The first template node's Tag must
        ' still name a folder that does.
        SaveSetting("JalnoLor", "Options", "TemplatePath", Path.Combine(dir, "gone"))
        sdk.SetFolderDirectory(dir)
        sdk.MDIFormVisible = True

        Assert.True(Directory.Exists(sdk.MainForm.tvTemplates.Nodes(0).Tag))
    End Sub

    <Fact>
    Public Sub GlobalValuesAreSavedOverACorruptSettingsFile()
        Directory.CreateDirectory(dir)
        Dim sFile As String = Path.Combine(dir, "ActIO.ActIO")
        ' The settings file is cut off mid-attribute, so it is not valid XML. Saving must still
        ' write a file that loads and carries SITE.
        File.WriteAllText(sFile, "<data SITE=")
        sdk.SetFolderDirectory(dir)
        sdk.ResetGlobalValues()
        sdk.GlobalValue("Site") = "North"
        sdk.SaveGlobalValues()

        Dim doc As New Xml.XmlDocument
        doc.Load(sFile)
        Assert.Equal("North", doc.DocumentElement.GetAttribute("SITE"))
    End Sub

    <Fact>
    Public Sub GlobalValueSetBeforeAnyLoadIsKept()
        Directory.CreateDirectory(dir)
        sdk.SetFolderDirectory(dir)
        ' No load of global values comes before this set, and the value must still read back.
        sdk.GlobalValue("Site") = "North"

        Assert.Equal("North", sdk.GlobalValue("Site"))
    End Sub

    <Fact>
    Public Sub ChangingTheFolderClosesEveryOpenDocument()
        Directory.CreateDirectory(dir)
        ' PatientPath points at the test folder. Two documents are opened, and after
        ' ChangeSubDirectory no MDI child may still be visible.
        SaveSetting("JalnoLor", "Options", "PatientPath", dir)
        sdk.MDIFormVisible = True
        For Each sName As String In {"note", "order"}
            Dim sTemplate As String = Path.Combine(dir, sName & ".ActFrm")
            File.WriteAllText(sTemplate, "<axml version='110'><page name='P1'><filltext Alias='Name' x='140' y='100' w='200' h='20'/></page></axml>")
            sdk.LoadForm(sTemplate, sName)
        Next

        sdk.MainForm.ChangeSubDirectory("Job 8")

        Assert.DoesNotContain(sdk.MainForm.MdiChildren, Function(f) f.Visible)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        sdk.CloseSDK()
        ' The recursive delete also removes files the SDK wrote into the folder.
        Directory.Delete(dir, True)
    End Sub

End Class
