Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Xml
Imports JalnoLor

''' <summary>
''' The form designer's toolbox (Toolbox6) on a template opened through ClientAssembly, under Xvfb:
''' elements are picked on the page and changed through the toolbox's own controls.
''' </summary>
<Collection("JalnoLor windows")>
Public Class Toolbox6Tests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own temp folder named with a fresh GUID, so the design.ActFrm
    ''' files written by different tests never share a path.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "toolbox6-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly sdk As ClientAssembly
    Private ReadOnly sFile As String
    Private tb As Toolbox6

    ''' <summary>
    ''' xUnit builds a new instance for every test, so each test starts from this template, a fresh
    ''' ClientAssembly and a newly shown toolbox; the picks in the tests rely on the coordinates
    ''' written here.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(dir)
        sFile = Path.Combine(dir, "design.ActFrm")
        ' Element order matters: Name is filltext 0 and Born (oDate) is filltext 1; the label
        ' spans 40–130 by 100–120, Name spans 140–340 by 100–120, and the line runs along y=250.
        File.WriteAllText(sFile, "<axml version='110'><page name='P1'>" &
            "<label sText='Name' x='40' y='100' w='90' h='20'/>" &
            "<filltext Alias='Name' x='140' y='100' w='200' h='20'/>" &
            "<filltext Alias='Born' x='140' y='130' w='100' h='20' oControlType='oDate'/>" &
            "<line x='40' y='250' x2='400' y2='250'/>" &
            "</page></axml>")
        sdk = New ClientAssembly
        sdk.LoadForm(sFile, "design")
        ' DoEvents lets pending window messages run before a test reads or sets the toolbox's
        ' controls.
        tb = Toolbox6.ShowToolbox(sdk.PageForm)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Tests in the collection run one after another, so the toolbox is closed here; otherwise it
    ''' would still be open when the next test calls ShowToolbox.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Toolbox6.CloseToolbox()
        sdk.CloseSDK()
    End Sub

    ''' <summary>
    ''' Calls Control's protected On&lt;event&gt; method by reflection: "Click" invokes OnClick(e),
    ''' so the control's handlers run as if the user had acted, with no real input. Only methods
    ''' declared on Control are found; for any other name GetMethod returns Nothing and the Invoke
    ''' call throws NullReferenceException.
    ''' </summary>
    Private Shared Sub Raise(ByVal c As Control, ByVal sEvent As String, ByVal e As EventArgs)
        GetType(Control).GetMethod("On" & sEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ''' <summary>
    ''' Goes through OnClick rather than PerformClick, so it also works on labels such as the colour
    ''' swatches.
    ''' </summary>
    Private Shared Sub ClickOn(ByVal c As Control)
        Raise(c, "Click", EventArgs.Empty)
    End Sub

    ''' <summary>A mouse press at page point (x, y) and its release at (x2, y2), on the page itself.</summary>
    Private Sub Drag(ByVal x As Single, ByVal y As Single, ByVal x2 As Single, ByVal y2 As Single)
        ' Searches every child of the page form for "Panel1" and takes the first match; indexing
        ' throws if there is none.
        Dim page As Control = sdk.PageForm.Controls.Find("Panel1", True)(0)
        ' Page points are multiplied by iDenominator to get pixel coordinates; for example, with
        ' 1.5 the point (150, 110) becomes (225, 165).
        Dim z As Single = sdk.PageForm.iDenominator
        ' Only a press and a release are raised, with no move in between: equal points act as a
        ' click that picks, and different points span a box in create mode.
        Raise(page, "MouseDown", New MouseEventArgs(MouseButtons.Left, 1, CInt(x * z), CInt(y * z), 0))
        Raise(page, "MouseUp", New MouseEventArgs(MouseButtons.Left, 1, CInt(x2 * z), CInt(y2 * z), 0))
    End Sub

    ''' <summary>
    ''' Saves over the template file itself, so the assertions read what SaveAs actually wrote
    ''' rather than the in-memory state.
    ''' </summary>
    Private Function SavedTemplate() As XmlElement
        sdk.SaveAs(sFile)
        Dim doc As New XmlDocument
        doc.Load(sFile)
        Return doc.SelectSingleNode("axml/page")
    End Function

    <Fact>
    Public Sub FieldPickedOnThePageIsChangedAndSavedWithTheTemplate()
        tb.rbSelect.Checked = True
        ' The point (150, 110) lies inside Name's box (140–340 by 100–120), so the pick gives
        ' SelIndex 0.
        Drag(150, 110, 150, 110)
        Assert.Equal(0, tb.SelIndex)
        Assert.Equal("Name", tb.txtAlias.Text)

        ' FindString returns the first item that starts with this text, or -1 if none does.
        tb.cboControlType.SelectedIndex = tb.cboControlType.FindString("Phone = 12")
        tb.chkRequired.Checked = True
        tb.txtDataX.Text = "300"
        ' The typed value takes effect only when its button is clicked.
        ClickOn(tb.btnDataX)
        tb.lblftBackcolor.BackColor = Color.Yellow
        ' The swatch's BackColor is set first because the click applies the swatch's colour; the
        ' saved BackColor is expected to be Yellow's ARGB as a decimal string.
        ClickOn(tb.lblftBackcolor)

        ' The in-memory field is checked first, then its saved form: the enum name "oPhone",
        ' Required as "1", and x as "300".
        Dim ft As ClientAssembly.tFillText = sdk.PageForm.aFillText(0)
        Assert.Equal(ClientAssembly.eControlType.oPhone, ft.oControlType)
        Assert.True(ft.Required)
        Assert.Equal(300.0F, ft.rect.X)
        Dim el As XmlElement = SavedTemplate().SelectSingleNode("filltext[@Alias='Name']")
        Assert.Equal("oPhone", el.GetAttribute("oControlType"))
        Assert.Equal("1", el.GetAttribute("Required"))
        Assert.Equal("300", el.GetAttribute("x"))
        Assert.Equal(Color.Yellow.ToArgb.ToString, el.GetAttribute("BackColor"))
    End Sub

    <Fact>
    Public Sub CaptionTextColourAndPlaceAreSaved()
        ' The element kind is chosen before switching to select; (60, 110) falls inside the
        ' label's box, 40–130 by 100–120.
        tb.rbCaptions.Checked = True
        tb.rbSelect.Checked = True
        Drag(60, 110, 60, 110)
        tb.txtCaption.Text = "Full name"
        ClickOn(tb.lblGray)
        tb.txtCaptionY.Text = "120"
        ClickOn(tb.btnCaptionY)

        Dim el As XmlElement = SavedTemplate().SelectSingleNode("label")
        Assert.Equal("Full name", el.GetAttribute("sText"))
        Assert.Equal(Color.Gray.ToArgb.ToString, el.GetAttribute("iColor"))
        Assert.Equal("120", el.GetAttribute("y"))
    End Sub

    <Fact>
    Public Sub LineWidthStyleAndEndAreSet()
        tb.rbLines.Checked = True
        tb.rbSelect.Checked = True
        ' y=251 is one unit below the line at y=250, so picking a line is expected to accept a
        ' point near it, not only on it.
        Drag(200, 251, 200, 251)
        tb.txtLineWidth.Value = 3
        ' Index 1 of the style list is expected to be Dash.
        tb.cboLineStyle.SelectedIndex = 1
        tb.txtLineY2.Text = "300"
        ClickOn(tb.btnUpdateY2)

        Dim l As ClientAssembly.tLine = sdk.PageForm.aLine(0)
        Assert.Equal(3.0F, l.BDWidth)
        Assert.Equal(ClientAssembly.eLineStyle.Dash, l.oStyle)
        Assert.Equal(300.0F, l.y2)
    End Sub

    <Fact>
    Public Sub DragInCreateModeMakesAFilledShape()
        tb.rbRect.Checked = True
        tb.rbCreate.Checked = True
        tb.chkFillShape.Checked = True
        ' The drag from (400, 400) to (500, 450) gives x 400 and width 500 − 400 = 100, as
        ' asserted.
        Drag(400, 400, 500, 450)

        ' The template has no rect, so the first rect in the saved page is the one just drawn.
        Dim el As XmlElement = SavedTemplate().SelectSingleNode("rect")
        Assert.Equal("400", el.GetAttribute("x"))
        Assert.Equal("100", el.GetAttribute("w"))
        Assert.Equal("1", el.GetAttribute("Filled"))
    End Sub

    <Fact>
    Public Sub RuntimePictureAreaIsMadeAndSized()
        tb.rbImages.Checked = True
        tb.rbCreate.Checked = True
        tb.rbImageRuntime.Checked = True
        Drag(500, 500, 600, 560)
        tb.txtImageW.Text = "150"
        ' The drag made the area 100 wide (500 to 600); the button sets it to 150.
        ClickOn(tb.btnImageW)

        Dim im As ClientAssembly.tImage = sdk.PageForm.aImage(0)
        Assert.True(im.Dynamic)
        Assert.Equal(150.0F, im.rect.Width)
    End Sub

    <Fact>
    Public Sub PastDateRuleSetInTheToolboxFailsAFutureDate()
        ' Index 1 is Born, the second filltext; its oDate type is what makes the date group box
        ' show.
        tb.SelectElement(Toolbox6.KField, 1)
        Assert.True(tb.GBDate.Visible)
        tb.radPastDate.Checked = True

        sdk.SetElementValue("Born", Today.AddDays(10).ToString("MM/dd/yyyy"))
        sdk.PageForm.RunValidationScript()
        ' A non-zero Valid means validation failed: a date ten days ahead breaks the past-date
        ' rule, and one ten days back passes.
        Assert.NotEqual(0, sdk.PageForm.Valid)
        sdk.SetElementValue("Born", Today.AddDays(-10).ToString("MM/dd/yyyy"))
        sdk.PageForm.RunValidationScript()
        Assert.Equal(0, sdk.PageForm.Valid)
    End Sub

    <Fact>
    Public Sub DesignerMenuOpensAndClosesTheToolbox()
        ' The constructor already opened the toolbox, so it is closed first; the menu item then
        ' toggles it open and shut.
        Toolbox6.CloseToolbox()
        Dim main As SDKMainForm = sdk.MainForm
        main.mnuPageBuilder2.PerformClick()
        Assert.True(Toolbox6.IsOpen)
        main.mnuPageBuilder2.PerformClick()
        Assert.False(Toolbox6.IsOpen)
    End Sub
End Class
