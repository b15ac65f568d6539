Imports System.IO
Imports JalnoLor

''' <summary>
''' The document window (xmlForm) as the host drives it through ClientAssembly, under Xvfb.
''' </summary>
<Collection("JalnoLor windows")>
Public Class XmlFormTests
    Implements IDisposable

    ''' <summary>
    ''' Per-instance folder named with a fresh GUID; Template writes every .ActFrm here.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "xmlform-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly sdk As ClientAssembly

    ' Fields: 0 Name (text), 1 Agree (check box), 2 Qty (number), 3 Total (text), 4 Signer (required),
    ' 5 Colour (drop-down with the picklist Colours).
    Private Const Fields As String =
        "<label sText='Name' x='40' y='100' w='90' h='20'/>" &
        "<filltext Alias='Name' x='140' y='100' w='200' h='20' oControlType='oText_Plain'/>" &
        "<filltext Alias='Agree' x='140' y='130' w='16' h='16' oControlType='oCheck'/>" &
        "<filltext Alias='Qty' x='140' y='160' w='80' h='20' oControlType='oInteger'/>" &
        "<filltext Alias='Total' x='140' y='190' w='80' h='20'/>" &
        "<filltext Alias='Signer' x='140' y='220' w='200' h='20' Required='1' sValidation='Signer is missing'/>" &
        "<line x='40' y='250' x2='400' y2='250'/>" &
        "<filltext Alias='Colour' x='140' y='280' w='120' h='20' oControlType='oCombo' sQuery='Colours'/>"

    ''' <summary>
    ''' The index numbers in Fields count filltext elements only, not the label or the line.
    ''' LoadScript puts "ready" into field 3 (Total); a change to field 2 (Qty) writes twice its
    ''' integer value into Total, so 21 gives "42"; BatchProcess1 returns field 0 (Name).
    ''' ValidationScript is empty, so the "Signer is missing" refusal asserted later is the message
    ''' set on Signer in Fields.
    ''' </summary>
    Private Const Script As String =
        "using AInterfaces;" &
        "public class FormScript : IScript {" &
        " IHost h;" &
        " public void Initialize(IHost host) { h = host; }" &
        " public void LoadScript() { h.set_ES(3, ""ready""); }" &
        " public void ButtonScript() {}" &
        " public void ElementChangedScript(int i) { if (i == 2) h.set_ES(3, (h.get_I(2) * 2).ToString()); }" &
        " public void CalculationScript() {}" &
        " public void ValidationScript() {}" &
        " public void PageChangeScript(ref bool Cancel) {}" &
        " public void FormClosingScript(ref bool Cancel) {}" &
        " public void ElementClickedScript(int i) {}" &
        " public void ElementGotFocus(int i) {}" &
        " public void ElementLostFocus(int i) {}" &
        " public void MenuButtonClick(string s, ref bool Cancel) {}" &
        " public void MenuClick(string s, ref bool Cancel) {}" &
        " public string BatchProcess1() { return h.get_ES(0); }" &
        " public string BatchProcess2() { return """"; }" &
        " public string BatchProcess3() { return """"; }" &
        " public string BatchProcess4() { return """"; }" &
        " public string BatchProcess5() { return """"; }" &
        "}"

    ''' <summary>
    ''' No form is loaded here; each test loads its own template with LoadForm.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(dir)
        sdk = New ClientAssembly
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        sdk.CloseSDK()
    End Sub

    ''' <summary>
    ''' The script goes into a CDATA section so characters such as &lt; and &amp; in the C# text are
    ''' not read as XML markup; with iPages 2, pages P1 and P2 each get the same Fields. An existing
    ''' file with the same name is overwritten.
    ''' </summary>
    Private Function Template(ByVal sName As String, Optional ByVal sScript As String = "", Optional ByVal iPages As Integer = 1) As String
        Dim sXml As String = "<axml version='110'>"
        If sScript <> "" Then sXml &= "<script language='CSharp'><![CDATA[" & sScript & "]]></script>"
        For p As Integer = 1 To iPages
            sXml &= "<page name='P" & p & "'>" & Fields & "</page>"
        Next
        Dim sFile As String = Path.Combine(dir, sName & ".ActFrm")
        File.WriteAllText(sFile, sXml & "</axml>")
        Return sFile
    End Function

    <Fact>
    Public Sub FilledDocumentSavedAsReopensWithItsValues()
        sdk.LoadForm(Template("order"), "doc1")
        Dim changed As New List(Of String)
        ' Records alias=value for every change, so the test can check that SetElementValue raised
        ' the event.
        AddHandler sdk.ElementChanged, Sub(i, sAlias, sData) changed.Add(sAlias & "=" & sData)

        sdk.SetElementValue("Name", "Ann Lee")
        ' Fields are addressed by alias, by index (1 is Agree) and by an index looked up from an
        ' alias; "Yes" for the check box is expected to read back as Boolean True.
        sdk.SetElementValue(1, "Yes")
        sdk.SetElementValue(sdk.FindIndexFromAlias("Qty"), "7")
        Dim sDoc As String = Path.Combine(dir, "order 1.ActInk")
        sdk.SaveAs(sDoc)
        ' The form is closed so the saved document is reopened from disk under a new id.
        sdk.CloseForm("doc1")

        Assert.Contains("Name=Ann Lee", changed)
        sdk.LoadForm(sDoc, "doc2")
        Assert.Equal("doc2", sdk.FormID)
        Assert.Equal("Ann Lee", sdk.ES("Name"))
        Assert.IsType(Of Boolean)(sdk.E(1))
        Assert.True(sdk.E(1))
        Assert.Equal(7, sdk.I("Qty"))
    End Sub

    <Fact>
    Public Sub AddedPageKeepsItsOwnValues()
        Dim sTemplate As String = Template("pages")
        sdk.LoadForm(sTemplate, "doc")
        Dim shown As New List(Of Integer)
        AddHandler sdk.PageChange, Sub(n) shown.Add(n)

        ' Adds a second page built from the same template; its fields are separate from page 1's.
        sdk.AddPageToForm(sTemplate, 0)
        Assert.Equal(2, sdk.Pages)
        sdk.SetElementValue("Name", "first")
        ' ES reads the current page, so after switching, Name on the new page is still empty.
        sdk.PageNumber = 2
        Assert.Equal("", sdk.ES("Name"))
        sdk.SetElementValue("Name", "second")
        sdk.PageNumber = 1

        Assert.Equal("first", sdk.ES("Name"))
        ' EFromPage reads field 0 on page 2 without switching pages.
        Assert.Equal("second", sdk.PageForm.EFromPage(0, 2))
        ' PageChange fires once per switch with the new page number: 2, then 1.
        Assert.Equal({2, 1}, shown.ToArray)
    End Sub

    <Fact>
    Public Sub PdfAndImageOfEveryPageAreWritten()
        sdk.LoadForm(Template("export", "", 2), "doc")
        sdk.SetElementValue("Name", "Printed")
        Dim sPdf As String = Path.Combine(dir, "out.pdf")
        Dim sJpg As String = Path.Combine(dir, "out.jpg")

        sdk.MakePDF(sPdf)
        sdk.MakeImage(sJpg)

        Assert.Equal("%PDF", File.ReadAllText(sPdf).Substring(0, 4))
        ' The \b keeps "/Type /Pages" from matching, so the count equals the number of page
        ' objects, two for two pages.
        Assert.Equal(2, System.Text.RegularExpressions.Regex.Matches(File.ReadAllText(sPdf), "/Type\s*/Page\b").Count)
        ' MakeImage writes one file per page; page 2 is expected as out(2).jpg, 850 pixels wide.
        Using img As System.Drawing.Image = System.Drawing.Image.FromFile(Path.Combine(dir, "out(2).jpg"))
            Assert.Equal(850, img.Width)
        End Using
        ' Exporting must leave the form on page 1.
        Assert.Equal(1, sdk.PageNumber)
    End Sub

    <Fact>
    Public Sub FormScriptRunsThroughTheHost()
        sdk.LoadForm(Template("scripted", Script), "doc")

        ' LoadScript has already run during LoadForm.
        Assert.Equal("ready", sdk.ES("Total"))
        sdk.SetElementValue("Qty", "21")
        Assert.Equal("42", sdk.ES("Total"))
        sdk.SetElementValue("Name", "Bo")
        Assert.Equal("Bo", sdk.PageForm.RunBatchProcess1())
    End Sub

    ''' <summary>Save As through the main window's file dialog, answered with sFile.</summary>
    Private Sub SaveAsInTheDialog(ByVal sFile As String)
        ' The answer is armed before SaveAs() because the dialog blocks until it closes: the file
        ' name goes into the focused control, then Save is clicked.
        WhenADialogOpens(Sub(dlg)
                             dlg.ActiveControl.Text = sFile
                             dlg.Controls.OfType(Of System.Windows.Forms.Button).First(Function(b) b.Text = "Save").PerformClick()
                         End Sub)
        sdk.SaveAs()
    End Sub

    ''' <summary>Hands the modal window that the next step opens to answer.</summary>
    Friend Shared Sub WhenADialogOpens(ByVal answer As Action(Of System.Windows.Forms.Form))
        ' A WinForms Timer ticks on the UI thread, and a modal window's own message loop
        ' dispatches it, so the tick arrives while the dialog is up. It is stopped at the first
        ' tick, so it answers only once. Last picks the most recently opened modal form and throws
        ' if no modal form is open 300 ms after start.
        Dim t As New System.Windows.Forms.Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               answer(System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form).Last(Function(f) f.Modal))
                           End Sub
        t.Start()
    End Sub

    <Fact>
    Public Sub SaveAsOffersATemplateWithoutSeedsUnderItsOwnNameAsADocument()
        sdk.LoadForm(Template("seedless"), "doc")
        Dim sOffered As String = ""
        WhenADialogOpens(Sub(dlg)
                             sOffered = dlg.ActiveControl.Text
                             ' Setting DialogResult closes the modal window; the test only reads
                             ' the name it offered.
                             dlg.DialogResult = System.Windows.Forms.DialogResult.Cancel
                         End Sub)
        sdk.SaveAs()
        ' A template is offered under its own name with the document extension: seedless.ActFrm
        ' becomes seedless.ActInk.
        Assert.Equal("seedless.ActInk", Path.GetFileName(sOffered))
    End Sub

    <Fact>
    Public Sub ScriptedFormWithARequiredFieldEmptyIsNotSaved()
        sdk.LoadForm(Template("valid", Script), "doc")
        Dim sDoc As String = Path.Combine(dir, "valid 1.ActInk")

        SaveAsInTheDialog(sDoc)
        ' With Signer empty the save is refused: no file is written, Valid is 1 and the message
        ' names the field.
        Assert.False(File.Exists(sDoc))
        Assert.Equal(1, sdk.Valid)
        Assert.Contains("Signer is missing", sdk.ValidationMessage)

        sdk.SetElementValue("Signer", "Dr Who")
        SaveAsInTheDialog(sDoc)
        Assert.True(File.Exists(sDoc))
        Assert.Equal(0, sdk.Valid)
    End Sub

    <Fact>
    Public Sub FileSaveOfAScriptedFormWithARequiredFieldEmptyKeepsTheFile()
        sdk.MDIFormVisible = True
        sdk.LoadForm(Template("valid", Script), "doc")
        Dim sDoc As String = Path.Combine(dir, "valid 1.ActInk")
        sdk.SetElementValue("Signer", "Dr Who")
        SaveAsInTheDialog(sDoc)
        Dim sSaved As String = File.ReadAllText(sDoc)

        sdk.SetElementValue("Signer", "")
        ' After Save As, the menu save writes back to the same file; while Signer is empty the
        ' file must stay byte for byte as it was.
        sdk.MainForm.mnuSaveTemplate.PerformClick()
        Assert.Equal(sSaved, File.ReadAllText(sDoc))
        Assert.Equal(1, sdk.Valid)
        Assert.Contains("Signer is missing", sdk.ValidationMessage)

        sdk.SetElementValue("Signer", "Dr Jones")
        sdk.MainForm.mnuSaveTemplate.PerformClick()
        Assert.Contains("Dr Jones", File.ReadAllText(sDoc))
        Assert.Equal(0, sdk.Valid)
    End Sub

    ''' <summary>A saved scripted document whose required field is then emptied and another field typed in.</summary>
    Private Function RefusedDocument(ByVal sDoc As String) As String
        ' Returns the text of the last valid save, so callers can check that a refused save left
        ' the file untouched; the form is left with Signer empty and Name typed but not saved.
        sdk.MDIFormVisible = True
        sdk.LoadForm(Template("valid", Script), "doc")
        sdk.SetElementValue("Signer", "Dr Who")
        SaveAsInTheDialog(sDoc)
        sdk.SetElementValue("Signer", "")
        sdk.SetElementValue("Name", "typed")
        Return File.ReadAllText(sDoc)
    End Function

    ''' <summary>Closes the document and answers Yes to "Save the changes?".</summary>
    Private Shared Sub CloseAnsweringYes(ByVal doc As xmlForm)
        ' Replace removes the mnemonic ampersand, so a button captioned "&Yes" matches.
        WhenADialogOpens(Sub(box) box.Controls.OfType(Of System.Windows.Forms.Button).First(Function(b) b.Text.Replace("&", "") = "Yes").PerformClick())
        doc.Close()
    End Sub

    <Fact>
    Public Sub ClosingPromptYesKeepsARefusedDocumentOpenAndClosesAValidOne()
        Dim sDoc As String = Path.Combine(dir, "valid 1.ActInk")
        Dim sSaved As String = RefusedDocument(sDoc)
        Dim doc As xmlForm = sdk.MainForm.MYfrmxml

        ' Answering Yes with Signer empty is refused, so the form stays open and keeps the unsaved
        ' input.
        CloseAnsweringYes(doc)
        Assert.False(doc.IsDisposed)
        Assert.Equal("typed", sdk.ES("Name"))
        Assert.Equal(sSaved, File.ReadAllText(sDoc))

        sdk.SetElementValue("Signer", "Dr Jones")
        CloseAnsweringYes(doc)
        Assert.True(doc.IsDisposed)
        Assert.Contains("Dr Jones", File.ReadAllText(sDoc))
    End Sub

    <Fact>
    Public Sub SaveAndClearKeepsTheInputOfARefusedDocument()
        Dim sDoc As String = Path.Combine(dir, "valid 1.ActInk")
        Dim sSaved As String = RefusedDocument(sDoc)
        Dim tb As System.Windows.Forms.ToolBar = sdk.MainForm.ToolBar1
        ' Concatenating with "" turns a Nothing Tag into "", so buttons without a tag compare
        ' without error.
        Dim btn As System.Windows.Forms.ToolBarButton = tb.Buttons.Cast(Of System.Windows.Forms.ToolBarButton).First(Function(b) b.Tag & "" = "SaveClear")

        MainFormTests.ClickButton(tb, btn)
        Assert.Equal("typed", sdk.ES("Name"))
        Assert.Equal(sSaved, File.ReadAllText(sDoc))

        sdk.SetElementValue("Signer", "Dr Jones")
        MainFormTests.ClickButton(tb, btn)
        ' Once the save succeeds, the form is cleared, so Name reads empty.
        Assert.Equal("", sdk.ES("Name"))
        Assert.Contains("Dr Jones", File.ReadAllText(sDoc))
    End Sub

    <Fact>
    Public Sub InkOnThePageIsKeptInTheDocument()
        sdk.LoadForm(Template("ink"), "doc")
        ' One stroke through two points is put directly into the page's ink, then saved with the
        ' document and reloaded.
        Page().Ink.CreateStroke({New System.Drawing.Point(150, 105), New System.Drawing.Point(300, 110)})
        Dim sDoc As String = Path.Combine(dir, "ink.ActInk")
        sdk.SaveAs(sDoc)
        sdk.CloseForm("doc")

        sdk.LoadForm(sDoc, "doc2")

        Assert.Equal(1, Page().Ink.Strokes.Count)
    End Sub

    <Fact>
    Public Sub DataOfOneFormLoadsIntoAnother()
        sdk.LoadForm(Template("a"), "a")
        sdk.SetElementValue("Name", "Carried")
        ' The data of form a is loaded into form b, which has the same Fields, so the alias Name
        ' matches.
        Dim sData As String = sdk.GetDataString()
        sdk.LoadForm(Template("b"), "b")
        Assert.Equal("", sdk.ES("Name"))

        sdk.LoadData(sData)

        Assert.Equal("Carried", sdk.ES("Name"))
    End Sub

    <Fact>
    Public Sub DropDownFieldOffersItsPicklist()
        sdk.LoadForm(Template("pick"), "doc")
        Dim dt As New System.Data.DataTable
        dt.Columns.Add("t")
        dt.Columns.Add("c1")
        dt.Rows.Add("Red", "R")
        dt.Rows.Add("Blue", "B")

        sdk.CreatePicklist("Colours", dt)
        ' Giving Colour the focus is expected to show its drop-down, a ListBox named "ListBox"
        ' filled from the Colours picklist's rows.
        sdk.ESetFocus("Colour")

        Dim list As System.Windows.Forms.ListBox = sdk.PageForm.Controls.Find("ListBox", True)(0)
        Assert.Equal({"Red", "Blue"}, list.Items.Cast(Of Object).Select(Function(o) o.ToString).ToArray)
    End Sub

    Private Function Page() As Microsoft.Ink.InkPicture
        ' The page control is looked up again on each call, so after a reload it returns the new
        ' page; CType throws if Panel1 is not an InkPicture.
        Return CType(sdk.PageForm.Controls.Find("Panel1", True)(0), Microsoft.Ink.InkPicture)
    End Function

    <Fact>
    Public Sub LockedFieldKeepsItsValue()
        sdk.LoadForm(Template("locked"), "doc")
        sdk.SetElementValue("Name", "kept")

        sdk.ELocked("Name") = True
        ' Writing to a locked field is expected to leave its value unchanged.
        sdk.SetElementValue("Name", "changed")

        Assert.Equal("kept", sdk.ES("Name"))
    End Sub
End Class
