Option Compare Text
Option Strict Off

Imports System.IO
Imports System.Xml
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Globalization

''' <summary>
''' The document window: one pen form (template *.ActFrm or filled document *.ActInk) shown as an
''' MDI child of SDKMainForm. The file is an "axml" (or "ofml") root with one "page" element per
''' page. A page holds its template elements (filltext, label, line, rect, image, dbtable), whose
''' attributes are the field names of the structures in ClientAssembly, and a "Data" element with
''' the filled values: d (id, c, v, alias), ink (name, base64 ink) and graphic (index, format,
''' base64 image). The current page is unpacked into aFillText, aText, aLine, aRect and aImage;
''' aFillText's position is the field index every by-index member uses. Form scripts (a "script"
''' element of the root, compiled by Scripting) see the form through AInterfaces.IHost.
''' </summary>
Partial Public Class xmlForm
    Implements AInterfaces.IHost

    ''' <summary>
    ''' Page units for a portrait page: 850 x 1100, with landscape swapping them in PageSize. At the
    ''' 100 units per inch WritePDF uses, this is 8.5 x 11 inches (612 x 792 points).
    ''' </summary>
    Private Const PageWidth As Single = 850
    Private Const PageHeight As Single = 1100

#Region "Document state"
    ''' <summary>
    ''' The whole document: every page's template elements and every page's Data element. Only the
    ''' current page's values are held in the arrays below, and they reach this tree only when
    ''' StorePageData runs.
    ''' </summary>
    Public domDoc As XmlDocument
    ''' <summary>
    ''' Indexed by field number, which is the element's position among the page's filltext elements
    ''' and the id written into Data "d" elements. An empty page still holds one deleted placeholder
    ''' at index 0, so loops from 0 to UBound always run at least once and must skip bDeleted
    ''' entries.
    ''' </summary>
    Public aFillText() As ClientAssembly.tFillText
    Public aText() As ClientAssembly.tTextLabel
    Public aLine() As ClientAssembly.tLine
    Public aRect() As ClientAssembly.tRectangle
    Public aImage() As ClientAssembly.tImage
    ''' <summary>
    ''' One cTable per dbtable element of the page, in document order; a field's TableIndex points
    ''' into this array. It is Nothing when the page has no dbtable, which makes GetDBData and
    ''' SaveDBData return at once.
    ''' </summary>
    Friend aTable() As cTable
    Friend allPicklists() As ModStructures.tPicklist
    ''' <summary>
    ''' Resized by LoadPage to one slot per field index (0 to UBound(aFillText)) each time a page is
    ''' loaded.
    ''' </summary>
    Public InkEdit_X() As Single
    Public InkEdit_Y() As Single
    Public InkEdit_X2() As Single
    Public InkEdit_Y2() As Single
    Public LastMultiline() As Integer

    ''' <summary>
    ''' Can be Nothing; every use in this class checks it first.
    ''' </summary>
    Public MyMDIForm As SDKMainForm
    Public MyFileName As String = ""
    Public PageOneFileName As String = ""
    Public TemplateFileName As String = ""
    Public MyCommand As String = ""
    Public FileNameSeed As String = ""
    Public FileNameSeedIndex As String = ""
    Public ID As String = ""
    ''' <summary>
    ''' Record key for the database modes. GetDBData and GetDBDataAlways do nothing unless Val(PKID)
    ''' &gt; 0, and btnNew resets it to "0". btnSaveReturn hands it to the calling form as the
    ''' field's code.
    ''' </summary>
    Public PKID As String = "0"
    Public PageID As String = "0"
    Public PageTypeID As String = "0"
    Public FolderID As String = "0"
    Public BinderID As String = "0"
    Public Active As Boolean
    ''' <summary>
    ''' Set by every edit path. ReadXMLT, a completed save, ClearTheForm and CloseTheForm clear it.
    ''' FormClosing reads it again after SaveTheForm to decide whether closing goes on.
    ''' </summary>
    Public bDirty As Boolean
    ''' <summary>
    ''' When True, ReadXMLT does not report FormOpenedSub to the host; the viewer's page reader sets
    ''' it.
    ''' </summary>
    Public OtherForm As Boolean
    Public FromFavorite As Boolean
    Public bPrintBlue As Boolean
    Public PictureLoaded As Boolean
    Public JustSearchedForData As Boolean
    Public NoNeedToProcessOtherPages As Boolean
    ''' <summary>
    ''' On by default: LoadPage fills empty CopyData fields of page 2 and later from the same field
    ''' index on the page before.
    ''' </summary>
    Public CopyFromLastPage As Boolean = True
    Public DoingReco As Boolean
    Public PrintingBottomHalf As Boolean
    Public HighestStrokeToShow As Integer
    Public iValidationLocked As Integer
    Public iTabIndex As Integer
    Public iVersion As Integer
    Public Landscape As Integer
    ''' <summary>
    ''' Zoom scale. At 1 the page is 850 x 1100 pixels, and at 1.25 it is 1062 x 1375, because CInt
    ''' rounds 1062.5 to the even number. Zoom ignores values of 0 or less.
    ''' </summary>
    Public iDenominator As Single = 1
    Public sFormula As String = ""
    Public imTempBackGround As Image
    Public TempBackGroundFileName As String = ""
    Public dllFileName As String = ""
    Public aspxForm As Form
    Public FormScript As String = ""
    ''' <summary>
    ''' Set by ReadXMLT from the script element's language attribute and passed to
    ''' Scripting.CompileScript.
    ''' </summary>
    Friend ScriptLanguage As Scripting.Languages = Scripting.Languages.VB
    Public DLLReferences() As String
    Public Approval As ClientAssembly.tApproval
    Public oCallingIndex As Integer
    Public oCallingForm As xmlForm
    Friend eIndexMode As IndexMode
    Public SigInk As New Microsoft.Ink.Ink

    ''' <summary>
    ''' 1-based current page; PageNode(m_PageNumber) is its element.
    ''' </summary>
    Private m_PageNumber As Integer = 1
    Private m_InkMode As ClientAssembly.Ink_Mode = ClientAssembly.Ink_Mode.KeyBoard
    Private m_KeyboardMode As Boolean = True
    Private m_HideDataFields As Boolean
    Private m_FormLocked As Boolean
    Private m_Valid As Integer
    Private m_ValidationMessage As String = ""
    ''' <summary>
    ''' Slots 0 to 100 (101 entries) for script variables. G grows the array on a larger index, and
    ''' ClearG resets it to 101 empty slots.
    ''' </summary>
    Private m_G(100) As String
    Private m_AccessTable As DataTable
    ''' <summary>
    ''' The form's own connection. When it is Nothing, GetDataTable, InsertData and UpdateData go to
    ''' DBLink instead, while NewRow, SelectRow, InsertRow and UpdateRow throw through Command.
    ''' </summary>
    Private m_Conn As Common.DbConnection
    ''' <summary>
    ''' The compiled form script; Nothing when the form has no script or compiling failed, and every
    ''' Run* member then does nothing.
    ''' </summary>
    Private m_Script As AInterfaces.IScript
    ''' <summary>
    ''' Index of the field being edited, or -1. SaveFilltext, PlaceEditors and PushUndo callers rely
    ''' on the -1 check before indexing aFillText.
    ''' </summary>
    Private m_CurrentIndex As Integer = -1
    ''' <summary>
    ''' For each field index, the aText index of its caption label, or -1 when none was found;
    ''' rebuilt by FindCaptionAreas.
    ''' </summary>
    Private m_Caption() As Integer
    ''' <summary>
    ''' Entries are "index|text". UndoStuff splits at the first "|" only, so the saved text may
    ''' itself contain "|".
    ''' </summary>
    Private m_Undo As New Stack(Of String)
    ''' <summary>
    ''' Last copied text, kept so PasteStuff still has something when the system clipboard cannot be
    ''' read.
    ''' </summary>
    Private m_Clipboard As String = ""
    ''' <summary>
    ''' Set after a page is printed so the next PrintPage call moves to the following page; the
    ''' PageNumber setter clears it.
    ''' </summary>
    Private m_PrintAdvance As Boolean
    Private m_CenterScroll As Boolean
    Private m_BackColor As Color = Color.White
    ''' <summary>
    ''' True while LoadPage fills the arrays, so SetFieldValue raises no host events or scripts for
    ''' values being loaded.
    ''' </summary>
    Private m_Loading As Boolean
#End Region

    ''' <summary>
    ''' Each element array starts with one deleted placeholder, so UBound is 0 and draw and search
    ''' loops skip it before any document is read.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ReDim aFillText(0) : aFillText(0).bDeleted = True
        ReDim aText(0) : aText(0).bDeleted = True
        ReDim aLine(0) : aLine(0).bDeleted = True
        ReDim aRect(0) : aRect(0).bDeleted = True
        ReDim aImage(0) : aImage(0).bDeleted = True
        ' Slot 0 of DLLReferences stays unused; ReadXMLT puts references at 1 and up.
        ReDim DLLReferences(0)
    End Sub

#Region "Opening"
    ''' <summary>
    ''' Readies a blank window for a new document and makes it the current form.
    ''' </summary>
    Public Sub SetUpForm()
        ' Resets the window for a new document. With domDoc Nothing, Pages returns 1 and
        ' Panel1_Paint draws nothing until ReadXMLT loads a document.
        Active = True
        bDirty = False
        m_PageNumber = 1
        m_Script = Nothing
        domDoc = Nothing
        iValidationLocked = 0
        NoNeedToProcessOtherPages = False
        InputText.Visible = False
        ListBox.Visible = False
        DownArrow.Visible = False
        ' frmxml is the module-wide current form; xmlForm_Activated sets it again whenever this
        ' window comes to the front.
        frmxml = Me
        If MyMDIForm IsNot Nothing Then MyMDIForm.MYfrmxml = Me
        ' Turns the page's ink on or off for the current m_InkMode before anything is drawn.
        SetupInkCollector()
        ' A new document opens at the main window's zoom ("125%").
        If MyMDIForm IsNot Nothing AndAlso Val(Replace(MyMDIForm.cboZoom.Text, "%", "")) > 0 Then iDenominator = CSng(Val(Replace(MyMDIForm.cboZoom.Text, "%", "")) / 100)
        ' RefreshScreen False sizes the panels and the ink renderer only; editors are not placed
        ' and FormZoomedSub is not raised. At "125%" iDenominator is 1.25.
        Zoom(iDenominator, False)
    End Sub

    ''' <summary>
    ''' Reads a template or document. sXML is a file name or the XML itself. With bTemplateOnly the
    ''' Data elements are dropped, so a document opens as its blank template. With bRunScripts the
    ''' form's script is compiled and its LoadScript run. Returns the file name read ("" for XML).
    ''' </summary>
    Public Function ReadXMLT(ByVal sXML As String, Optional ByVal bTemplateOnly As Boolean = False, Optional ByVal bRunScripts As Boolean = True) As String
        ' Stays "" when sXML is XML text, which is also what the function returns then.
        Dim sFile As String = ""
        Dim doc As New XmlDocument
        ' With no resolver, external DTDs and entities named in the file are not fetched while
        ' loading.
        doc.XmlResolver = Nothing
        ' Anything whose first non-blank character is "<" is read as XML text; everything else is
        ' a file path.
        If sXML.TrimStart().StartsWith("<") Then
            doc.LoadXml(sXML)
        Else
            sFile = sXML
            doc.Load(sFile)
            ' A name already set, for example by the caller before reading, is kept.
            If Len(MyFileName) = 0 Then MyFileName = sFile
            ' Option Compare Text makes InStr case-insensitive, so ".actfrm" also counts as a
            ' template; only the first template read is kept.
            If InStr(sFile, ".ActFrm") > 0 And Len(TemplateFileName) = 0 Then TemplateFileName = sFile
        End If
        Dim root As XmlElement = FormRoot(doc)
        ' Anything without an axml or ofml root is rejected before any state of this form is
        ' changed.
        If root Is Nothing Then Throw New InvalidDataException("Not a form: no axml root")
        If bTemplateOnly Then
            ' Every page's Data element is dropped, so all pages open empty even when sXML is a
            ' filled document.
            For Each nd As XmlNode In root.SelectNodes("page/Data")
                nd.ParentNode.RemoveChild(nd)
            Next
        End If
        ' domDoc is replaced only after the root check, so a rejected file leaves the previous
        ' document in place.
        domDoc = doc
        ' A missing attribute is "", and Val("") is 0, so version and landscape default to 0.
        iVersion = CInt(Val(root.GetAttribute("version")))
        Landscape = CInt(Val(root.GetAttribute("landscape")))
        ' Zoom runs again because a landscape document swaps PageSize and so the panel size.
        Zoom(iDenominator, False)
        FileNameSeed = root.GetAttribute("filenameseed")
        FileNameSeedIndex = root.GetAttribute("filenameseedindex")
        TempBackGroundFileName = root.GetAttribute("background")
        sFormula = root.GetAttribute("formula")
        ' An empty or missing id keeps the previous PageID, "0" for a new window.
        If root.HasAttribute("id") AndAlso Len(root.GetAttribute("id")) > 0 Then PageID = root.GetAttribute("id")
        If root.HasAttribute("pagetypeid") AndAlso Len(root.GetAttribute("pagetypeid")) > 0 Then PageTypeID = root.GetAttribute("pagetypeid")
        Dim ap As XmlElement = root.SelectSingleNode("approval")
        ' ReadFields returns a boxed structure; Option Strict Off converts it to tApproval here.
        If ap IsNot Nothing Then Approval = ReadFields(ap, GetType(ClientAssembly.tApproval))
        Dim sc As XmlElement = root.SelectSingleNode("script")
        FormScript = ""
        If sc IsNot Nothing Then
            FormScript = sc.InnerText
            ' With Option Compare Text, "csharp" or "c#" also select C#; any other value, or none,
            ' selects VB.
            If sc.GetAttribute("language") = "CSharp" Or sc.GetAttribute("language") = "C#" Then ScriptLanguage = Scripting.Languages.CSharp Else ScriptLanguage = Scripting.Languages.VB
        End If
        Dim refs As XmlNodeList = root.SelectNodes("dllref")
        ' ReDim to refs.Count gives Count + 1 slots, so two dllref elements fill DLLReferences(1)
        ' and (2) and slot 0 stays empty.
        ReDim DLLReferences(refs.Count)
        For r As Integer = 0 To refs.Count - 1
            DLLReferences(r + 1) = refs(r).InnerText
        Next
        ' Page 1 becomes current before LoadPage, so later StorePageData calls write back to page
        ' 1.
        m_PageNumber = 1
        LoadPage(1)
        ' The viewer's hidden reader sets OtherForm and so does not report its reads to the host.
        If Not OtherForm AndAlso ABC IsNot Nothing Then ABC.FormOpenedSub(sFile)
        ' A form without script text never compiles, so m_Script stays Nothing.
        If bRunScripts AndAlso Len(FormScript) > 0 Then
            LoadScript()
            If m_Script IsNot Nothing Then m_Script.LoadScript()
        End If
        ' Cleared after LoadScript, because the script's LoadScript may fill fields and mark the
        ' form dirty.
        bDirty = False
        RefreshForm()
        Return sFile
    End Function

    ''' <summary>
    ''' axml is tried before ofml; Nothing means the document is not a form.
    ''' </summary>
    Private Shared Function FormRoot(ByVal doc As XmlDocument) As XmlElement
        Dim root As XmlElement = doc.SelectSingleNode("axml")
        If root Is Nothing Then root = doc.SelectSingleNode("ofml")
        Return root
    End Function

    ''' <summary>
    ''' Nothing when no document is loaded; PageNode checks for that.
    ''' </summary>
    Private Function PageNodes() As XmlNodeList
        If domDoc Is Nothing Then Return Nothing
        Return FormRoot(domDoc).SelectNodes("page")
    End Function

    ''' <summary>
    ''' iPage is 1-based: PageNode(1) is nl(0). Out-of-range numbers and no document both give
    ''' Nothing.
    ''' </summary>
    Private Function PageNode(ByVal iPage As Integer) As XmlElement
        Dim nl As XmlNodeList = PageNodes()
        If nl Is Nothing OrElse iPage < 1 OrElse iPage > nl.Count Then Return Nothing
        Return nl(iPage - 1)
    End Function

    ''' <summary>
    ''' Unpacks page iPage's template elements and its Data into the element arrays.
    ''' </summary>
    Private Sub LoadPage(ByVal iPage As Integer)
        ' A page number outside 1..Pages leaves the arrays as they were.
        Dim pg As XmlElement = PageNode(iPage)
        If pg Is Nothing Then Exit Sub
        m_Loading = True
        ' A page copied from another (copypage) takes that page's template elements.
        Dim tpl As XmlElement = pg
        ' copypage is read as a 0-based position among the pages, so copypage="0" takes the first
        ' page's elements. The values still come from this page's own Data (pg) below.
        If pg.HasAttribute("copypage") Then tpl = PageNodes()(CInt(pg.GetAttribute("copypage")))
        ' ReadArray keeps document order, so array positions match the ids stored in Data.
        aFillText = ReadArray(Of ClientAssembly.tFillText)(tpl, "filltext")
        aText = ReadArray(Of ClientAssembly.tTextLabel)(tpl, "label")
        aLine = ReadArray(Of ClientAssembly.tLine)(tpl, "line")
        aRect = ReadArray(Of ClientAssembly.tRectangle)(tpl, "rect")
        aImage = ReadArray(Of ClientAssembly.tImage)(tpl, "image")
        ' image elements are in the same order as aImage, so k pairs each element with its entry.
        ' Embedded base64 content wins over FileName.
        Dim imgs As XmlNodeList = tpl.SelectNodes("image")
        For k As Integer = 0 To imgs.Count - 1
            Dim s As String = imgs(k).InnerText
            If Len(s) > 0 Then
                aImage(k).Image = ImageFromBase64(s)
            ElseIf Len(aImage(k).FileName) > 0 AndAlso File.Exists(aImage(k).FileName) Then
                aImage(k).Image = Image.FromFile(aImage(k).FileName)
            End If
        Next
        ' sOrigVal records the text from the template, before this page's Data is applied below.
        For k As Integer = 0 To UBound(aFillText)
            aFillText(k).sOrigVal = aFillText(k).sText
        Next
        ' Each dbtable becomes a cTable, and its position k is the TableIndex fields refer to.
        Dim nT As XmlNodeList = tpl.SelectNodes("dbtable")
        If nT.Count > 0 Then
            ReDim aTable(nT.Count - 1)
            For k As Integer = 0 To nT.Count - 1
                Dim e As XmlElement = nT(k)
                aTable(k) = New cTable
                aTable(k).Name = e.GetAttribute("name")
                aTable(k).TableIndex = k
                aTable(k).PKName = e.GetAttribute("pkname")
                aTable(k).Linkfield = e.GetAttribute("linkfield")
                ' A missing linktableindex is read as 0 by Val.
                aTable(k).LinkTableIndex = CInt(Val(e.GetAttribute("linktableindex")))
                ' Only the exact value "1" marks the table as always read from the database
                ' (GetDBDataAlways).
                aTable(k).bAlwaysFromDB = e.GetAttribute("always") = "1"
                aTable(k).MaxRows = 0
            Next
        Else
            ' No tables on this page: GetDBData and SaveDBData return at once.
            aTable = Nothing
        End If
        Dim n As Integer = UBound(aFillText)
        ' The ink edit arrays get one slot per field index, so they are rebuilt on every page
        ' change.
        ReDim InkEdit_X(n) : ReDim InkEdit_Y(n) : ReDim InkEdit_X2(n) : ReDim InkEdit_Y2(n) : ReDim LastMultiline(n)
        ' bgcolor is a signed ARGB integer, written by StorePageTemplate only when the colour is
        ' not white.
        If tpl.HasAttribute("bgcolor") Then m_BackColor = Color.FromArgb(CInt(tpl.GetAttribute("bgcolor"))) Else m_BackColor = Color.White
        Panel1.BackColor = m_BackColor
        ' Fresh Ink objects keep strokes of the page left from showing here; ApplyDataNode
        ' replaces them with this page's saved ink.
        Panel1.Ink = New Microsoft.Ink.Ink
        SigInk = New Microsoft.Ink.Ink
        Dim dn As XmlNode = pg.SelectSingleNode("Data")
        ' Data is applied after the template arrays are built, because its d and graphic entries
        ' index into them.
        If dn IsNot Nothing Then ApplyDataNode(dn)
        ' Empty fields marked CopyData take their value from the page before.
        If CopyFromLastPage AndAlso iPage > 1 Then
            ' EFromPage reads the previous page's Data element, which StorePageData wrote before
            ' the switch. For example, empty CopyData field 5 on page 3 takes d id="5" from page
            ' 2.
            For k As Integer = 0 To UBound(aFillText)
                If aFillText(k).CopyData AndAlso Len(aFillText(k).sText) = 0 Then aFillText(k).sText = EFromPage(k, iPage - 1)
            Next
        End If
        ' Captions are found again because labels and fields change with the page.
        FindCaptionAreas()
        ' A newly loaded page has no field being edited.
        m_CurrentIndex = -1
        m_Loading = False
    End Sub

    ''' <summary>
    ''' T is the structure type; one element per matching child, read through ReadFields.
    ''' </summary>
    Private Function ReadArray(Of T As Structure)(ByVal pg As XmlElement, ByVal sName As String) As T()
        Dim nl As XmlNodeList = pg.SelectNodes(sName)
        Dim a() As T
        If nl.Count = 0 Then
            ' An empty page keeps one deleted placeholder, so UBound is 0 as callers expect.
            ReDim a(0)
            ' The element is boxed first, because FieldInfo.SetValue on an unboxed structure would
            ' only change a copy; the changed box is then stored back into a(0).
            Dim o As ValueType = a(0)
            Dim fi As Reflection.FieldInfo = GetType(T).GetField("bDeleted")
            If fi IsNot Nothing Then fi.SetValue(o, True)
            a(0) = o
            Return a
        End If
        ReDim a(nl.Count - 1)
        For k As Integer = 0 To nl.Count - 1
            ' ReadFields returns Object; Option Strict Off unboxes it into T.
            a(k) = ReadFields(nl(k), GetType(T))
        Next
        Return a
    End Function

    ''' <summary>
    ''' Builds a structure from an element whose attributes carry its field names; a rect field is
    ''' read from the x, y, w and h attributes.
    ''' </summary>
    Private Shared Function ReadFields(ByVal el As XmlElement, ByVal t As Type) As Object
        ' Activator.CreateInstance gives a boxed default structure, so each SetValue below changes
        ' the same box that is returned.
        Dim o As ValueType = CType(Activator.CreateInstance(t), ValueType)
        ' Only public fields are set; attributes with no matching field are ignored.
        For Each fi As Reflection.FieldInfo In t.GetFields()
            Try
                ' Any RectangleF field is built from x, y, w and h, whatever the field is called;
                ' a missing attribute counts as 0 (Num).
                If fi.FieldType Is GetType(RectangleF) Then
                    fi.SetValue(o, New RectangleF(Num(el, "x"), Num(el, "y"), Num(el, "w"), Num(el, "h")))
                ElseIf el.HasAttribute(fi.Name) Then
                    Dim s As String = el.GetAttribute(fi.Name)
                    If fi.FieldType.IsEnum Then
                        ' ignoreCase True accepts any casing of the enum name, and a number string
                        ' is accepted as well.
                        fi.SetValue(o, [Enum].Parse(fi.FieldType, s, True))
                    ElseIf fi.FieldType Is GetType(Boolean) Then
                        ' Under Option Compare Text, "true" and "TRUE" also read as True; anything
                        ' else reads as False.
                        fi.SetValue(o, s = "1" Or s = "True")
                    ElseIf Not fi.FieldType.IsArray AndAlso Not fi.FieldType Is GetType(Image) Then
                        ' Invariant culture, so "1.5" reads the same on machines whose decimal
                        ' separator is a comma.
                        fi.SetValue(o, Convert.ChangeType(s, fi.FieldType, CultureInfo.InvariantCulture))
                    End If
                End If
            Catch ex As Exception
            End Try
        Next
        Return o
    End Function

    Private Shared Function Num(ByVal el As XmlElement, ByVal sName As String) As Single
        Dim s As String = el.GetAttribute(sName)
        ' An absent attribute counts as 0, so a missing w gives a zero-width rectangle.
        If Len(s) = 0 Then Return 0
        Return Single.Parse(s, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Writes a structure's fields as attributes, leaving out empty and default values.
    ''' </summary>
    Private Shared Sub WriteFields(ByVal el As XmlElement, ByVal o As Object)
        Dim t As Type = o.GetType
        ' For a structure with a rect field, the rect is written as x, y, w and h, and its own
        ' fields with those names are skipped so they do not overwrite the rect's attributes.
        Dim bRect As Boolean = t.GetField("rect") IsNot Nothing
        For Each fi As Reflection.FieldInfo In t.GetFields()
            Dim v As Object = fi.GetValue(o)
            ' Nothing values, arrays and images are never written; images are stored separately as
            ' inner text or in Data.
            If v Is Nothing OrElse fi.FieldType.IsArray OrElse TypeOf v Is Image Then Continue For
            If TypeOf v Is RectangleF Then
                Dim r As RectangleF = v
                el.SetAttribute("x", r.X.ToString(CultureInfo.InvariantCulture))
                el.SetAttribute("y", r.Y.ToString(CultureInfo.InvariantCulture))
                el.SetAttribute("w", r.Width.ToString(CultureInfo.InvariantCulture))
                el.SetAttribute("h", r.Height.ToString(CultureInfo.InvariantCulture))
                Continue For
            End If
            If bRect AndAlso (fi.Name = "x" Or fi.Name = "y" Or fi.Name = "w" Or fi.Name = "h") Then Continue For
            Dim s As String
            If TypeOf v Is Boolean Then
                ' False is omitted and True written as "1"; ReadFields reads a missing Boolean as
                ' its default, False, so the value survives a round trip.
                If Not CBool(v) Then Continue For
                s = "1"
            ElseIf fi.FieldType.IsEnum Then
                ' Enums are written by name, which Enum.Parse in ReadFields reads back.
                s = v.ToString
            Else
                s = Convert.ToString(v, CultureInfo.InvariantCulture)
                ' "0" and "" are omitted; on reading, the field keeps its default, so iFontSize 0
                ' or an empty alias round-trips without an attribute.
                If s = "0" Or Len(s) = 0 Then Continue For
            End If
            el.SetAttribute(fi.Name, s)
        Next
    End Sub

    ''' <summary>
    ''' The copy into a new Bitmap lets the stream close; an image from Image.FromStream needs its
    ''' stream for as long as it lives.
    ''' </summary>
    Private Shared Function ImageFromBase64(ByVal s As String) As Image
        Using ms As New MemoryStream(Convert.FromBase64String(s))
            Return New Bitmap(Image.FromStream(ms))
        End Using
    End Function

    Private Shared Function ImageToBase64(ByVal img As Image) As String
        Using ms As New MemoryStream
            ' Always PNG, matching the format="png" that BuildDataNode writes.
            img.Save(ms, Imaging.ImageFormat.Png)
            Return Convert.ToBase64String(ms.ToArray)
        End Using
    End Function

    ''' <summary>
    ''' Whichever document comes to the front becomes the current form for the module and the main
    ''' window, and the host is told its ID.
    ''' </summary>
    Private Sub xmlForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        frmxml = Me
        If MyMDIForm IsNot Nothing Then MyMDIForm.MYfrmxml = Me
        If ABC IsNot Nothing Then ABC.CurrentFormChangedSub(ID)
    End Sub
#End Region

#Region "Data in and out"
    ''' <summary>
    ''' Fills the current page from a Data element: d (field values), ink and graphic.
    ''' </summary>
    Private Sub ApplyDataNode(ByVal dn As XmlNode)
        ' The id attribute is the field index. A missing, non-numeric or out-of-range id raises
        ' inside the Try, and that element is skipped.
        For Each el As XmlElement In dn.SelectNodes("d")
            Try
                Dim i As Integer = CInt(el.GetAttribute("id"))
                aFillText(i).sCode = el.GetAttribute("c")
                aFillText(i).sText = el.GetAttribute("v")
            Catch ex As Exception
            End Try
        Next
        For Each el As XmlElement In dn.SelectNodes("ink")
            Try
                Dim ink As New Microsoft.Ink.Ink
                ink.Load(Convert.FromBase64String(el.InnerText))
                ' "signature" goes to SigInk; any other name, which BuildDataNode writes as
                ' "page", replaces the page ink, so with several such elements the last one wins.
                If el.GetAttribute("name") = "signature" Then SigInk = ink Else Panel1.Ink = ink
            Catch ex As Exception
            End Try
        Next
        For Each el As XmlElement In dn.SelectNodes("graphic")
            Try
                Dim i As Integer = CInt(el.GetAttribute("index"))
                If Len(el.InnerText) > 0 Then
                    ' Dynamic marks the picture as data: BuildDataNode saves it back, ClearTheForm
                    ' removes it, and StorePageTemplate does not embed it in the template.
                    aImage(i).Image = ImageFromBase64(el.InnerText)
                    aImage(i).Dynamic = True
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' The current page's values as a Data element. bAllPages gives an axml element holding one
    ''' Data element per page, the form LoadXMLData reads back.
    ''' </summary>
    Public Function SaveXMLDataNode(ByVal bAllPages As Boolean) As XmlNode
        Dim doc As New XmlDocument
        ' Current page only: the arrays are turned into a Data element of a new document, without
        ' touching domDoc.
        If Not bAllPages Then Return doc.AppendChild(BuildDataNode(doc))
        ' Stores the current page first, so its Data element in domDoc holds what is on screen.
        StorePageData()
        Dim root As XmlElement = doc.AppendChild(doc.CreateElement("axml"))
        For Each pg As XmlElement In PageNodes()
            Dim dn As XmlNode = pg.SelectSingleNode("Data")
            ' A page without Data gets an empty one, so positions in the result still line up with
            ' pages when LoadXMLData pairs them.
            If dn Is Nothing Then root.AppendChild(doc.CreateElement("Data")) Else root.AppendChild(doc.ImportNode(dn, True))
        Next
        Return root
    End Function

    Private Function BuildDataNode(ByVal doc As XmlDocument) As XmlElement
        Dim dn As XmlElement = doc.CreateElement("Data")
        For i As Integer = 0 To UBound(aFillText)
            ' Deleted fields are skipped.
            If aFillText(i).bDeleted Then Continue For
            ' Fields with neither text nor code write no d element. For example, a form with three
            ' fields where only field 2 is filled gives a single d with id="2".
            If Len(aFillText(i).sText) = 0 And Len(aFillText(i).sCode) = 0 Then Continue For
            Dim d As XmlElement = dn.AppendChild(doc.CreateElement("d"))
            ' The id is the array index, which LoadPage reproduces because ReadArray keeps element
            ' order.
            d.SetAttribute("id", i.ToString)
            ' & "" turns Nothing into "", so every d carries c, v and alias attributes.
            d.SetAttribute("c", aFillText(i).sCode & "")
            d.SetAttribute("v", aFillText(i).sText & "")
            d.SetAttribute("alias", aFillText(i).Alias & "")
        Next
        ' Named "page" so ApplyDataNode puts it back into Panel1.Ink; the signature ink is kept
        ' apart by its name.
        AddInk(doc, dn, "page", Panel1.Ink)
        AddInk(doc, dn, "signature", SigInk)
        For i As Integer = 0 To UBound(aImage)
            If aImage(i).Dynamic AndAlso aImage(i).Image IsNot Nothing Then
                Dim g As XmlElement = dn.AppendChild(doc.CreateElement("graphic"))
                g.SetAttribute("index", i.ToString)
                g.SetAttribute("format", "png")
                g.InnerText = ImageToBase64(aImage(i).Image)
            End If
        Next
        Return dn
    End Function

    Private Shared Sub AddInk(ByVal doc As XmlDocument, ByVal dn As XmlElement, ByVal sName As String, ByVal ink As Microsoft.Ink.Ink)
        ' Empty ink writes no element, so loading such a page keeps the fresh Ink that LoadPage
        ' created.
        If ink Is Nothing OrElse ink.Strokes.Count = 0 Then Exit Sub
        Dim el As XmlElement = dn.AppendChild(doc.CreateElement("ink"))
        el.SetAttribute("name", sName)
        el.InnerText = Convert.ToBase64String(ink.Save(Microsoft.Ink.PersistenceFormat.InkSerializedFormat))
    End Sub

    ''' <summary>
    ''' Puts the current page's values into its page element, replacing its old Data.
    ''' </summary>
    Private Sub StorePageData()
        ' Needed before any page change, removal or save: LoadPage overwrites the arrays, and
        ' values not written here would be lost.
        Dim pg As XmlElement = PageNode(m_PageNumber)
        If pg Is Nothing Then Exit Sub
        Dim old As XmlNode = pg.SelectSingleNode("Data")
        If old IsNot Nothing Then pg.RemoveChild(old)
        ' BuildDataNode creates the element in domDoc itself, so no import is needed.
        pg.AppendChild(BuildDataNode(domDoc))
    End Sub

    ''' <summary>
    ''' Loads values. sXML is a Data element (for the current page) or an axml element holding
    ''' Data elements, paired with the pages by position. Without ReloadDataNodes only the
    ''' current page's fields are filled and the stored pages are left alone.
    ''' </summary>
    Public Sub LoadXMLData(ByVal sXML As String, ByVal ReloadDataNodes As Boolean)
        Dim doc As New XmlDocument
        doc.XmlResolver = Nothing
        ' sXML is XML text here, not a file name.
        doc.LoadXml(sXML)
        Dim nl As XmlNodeList
        Dim root As XmlElement = FormRoot(doc)
        ' With a root, Data children of the root (the SaveXMLDataNode all-pages form) are used;
        ' without one, a top-level Data element is used.
        If root Is Nothing Then nl = doc.SelectNodes("Data") Else nl = root.SelectNodes("Data")
        ' Falls back to the Data elements inside the pages of a whole form document.
        If nl.Count = 0 AndAlso root IsNot Nothing Then nl = root.SelectNodes("page/Data")
        If nl.Count = 0 Then Exit Sub
        ' A single Data element, or any call without ReloadDataNodes, fills only the current
        ' page's arrays from the first element found.
        If root Is Nothing Or Not ReloadDataNodes Then
            ApplyDataNode(nl(0))
        Else
            Dim pages As XmlNodeList = PageNodes()
            ' Pairs by position up to the shorter list. Three pages and two Data elements replace
            ' the Data of pages 1 and 2, and page 3 keeps its own.
            For p As Integer = 0 To Math.Min(pages.Count, nl.Count) - 1
                Dim old As XmlNode = pages(p).SelectSingleNode("Data")
                If old IsNot Nothing Then pages(p).RemoveChild(old)
                pages(p).AppendChild(domDoc.ImportNode(nl(p), True))
            Next
            ' The current page is loaded again so its arrays show its new Data.
            LoadPage(m_PageNumber)
        End If
        ' Fields still empty after loading take their template defaults.
        PrefillData()
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Copies values from another document's Data (a node, or an *.ActInk file whose pages are
    ''' matched with this form's pages) into this form by alias; fields without alias go by index.
    ''' </summary>
    Public Sub CopyActInkDataToCurrentOpenForm(ByVal Source As Object, Optional ByVal bOverwrite As Boolean = True)
        Dim nodes As New List(Of XmlNode)
        If TypeOf Source Is XmlNode Then
            Dim nd As XmlNode = Source
            ' A node named Data is used as it is; any other node contributes every Data element
            ' below it.
            If nd.Name = "Data" Then nodes.Add(nd) Else nodes.AddRange(nd.SelectNodes("//Data").Cast(Of XmlNode))
        Else
            Dim doc As New XmlDocument
            doc.Load(CStr(Source))
            ' From a file, each page's Data element is collected, in page order.
            nodes.AddRange(doc.SelectNodes("//page/Data").Cast(Of XmlNode))
        End If
        If nodes.Count = 0 Then Exit Sub
        ' Only the first collected Data element is read, and its values go into the current page's
        ' fields.
        For Each d As XmlElement In nodes(0).SelectNodes("d")
            Dim sAlias As String = d.GetAttribute("alias")
            Dim sValue As String = d.GetAttribute("v")
            If Len(sAlias) > 0 Then
                For i As Integer = 0 To UBound(aFillText)
                    ' Alias comparison follows Option Compare Text and ignores case. Every field
                    ' with that alias is set; with bOverwrite False only empty fields are.
                    If aFillText(i).Alias = sAlias AndAlso (bOverwrite OrElse Len(aFillText(i).sText) = 0) Then
                        aFillText(i).sText = sValue
                        aFillText(i).sCode = d.GetAttribute("c")
                    End If
                Next
            Else
                ' Without an alias the d's id is the field index; a missing id is 0 by Val. This
                ' branch copies only the value, not the code.
                Dim i As Integer = CInt(Val(d.GetAttribute("id")))
                If i <= UBound(aFillText) AndAlso (bOverwrite OrElse Len(aFillText(i).sText) = 0) Then aFillText(i).sText = sValue
            End If
        Next
        ' Values are assigned directly, so locks, host events and scripts are bypassed; only the
        ' dirty flag and a repaint follow.
        bDirty = True
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Brings the values of another form file into this form (viewer's Import Data).
    ''' </summary>
    Public Sub ImportDataFromForm(ByVal sFileName As String, ByVal bOverwrite As Boolean)
        ' The viewer passes False, so imported values fill only fields that are still empty.
        CopyActInkDataToCurrentOpenForm(sFileName, bOverwrite)
    End Sub

    ''' <summary>
    ''' Writes the document (template and all pages' data). sFileName "" means MyFileName; with
    ''' neither nothing is written. Returns the document's XML.
    ''' </summary>
    Public Function SaveActInk(ByVal sFileName As String) As String
        ' No document: nothing is written and "" is returned.
        If domDoc Is Nothing Then Return ""
        ' Order matters: pending typing goes into aFillText, then the arrays go back into the
        ' page's template, then the values into its Data. domDoc then holds the whole document.
        SaveFilltext(False, False, False)
        StorePageTemplate()
        StorePageData()
        ' The attribute is present only for landscape documents.
        If Landscape = 1 Then FormRoot(domDoc).SetAttribute("landscape", "1") Else FormRoot(domDoc).RemoveAttribute("landscape")
        If Len(sFileName) = 0 Then sFileName = MyFileName
        ' Captured before saving, so the XML is returned even when there is no file name to write
        ' to.
        Dim sXML As String = domDoc.OuterXml
        If Len(sFileName) > 0 Then
            domDoc.Save(sFileName)
            ' PageOneFileName is updated only when the save happens while page 1 is current.
            If m_PageNumber = 1 Then PageOneFileName = sFileName
            bDirty = False
            If ABC IsNot Nothing Then
                ABC.FormSavedSub(sFileName)
            End If
        End If
        Return sXML
    End Function

    ''' <summary>
    ''' Keeps the XML copy of a document that has a file (IFPDA and remote modes).
    ''' </summary>
    Public Sub SaveXMLData()
        ' Templates are never rewritten here; Option Compare Text makes the ".ActFrm" test
        ' case-insensitive.
        If domDoc Is Nothing OrElse Len(MyFileName) = 0 OrElse InStr(MyFileName, ".ActFrm") > 0 Then Exit Sub
        SaveActInk(MyFileName)
    End Sub
#End Region

#Region "Pages"
    Public ReadOnly Property Pages() As Integer
        Get
            Dim nl As XmlNodeList = PageNodes()
            ' No document and a document with no pages both count as 1, so Pages is never below 1.
            If nl Is Nothing Then Return 1
            Return Math.Max(1, nl.Count)
        End Get
    End Property

    ''' <summary>
    ''' Moving to another page keeps the values of the page left, runs the script's
    ''' PageChangeScript (which may cancel) and raises PageChange.
    ''' </summary>
    Public Property PageNumber() As Integer
        Get
            Return m_PageNumber
        End Get
        Set(ByVal Value As Integer)
            ' A page change from a caller drops any pending print advance, so the next print call
            ' does not jump ahead.
            m_PrintAdvance = False
            GoToPage(Value)
        End Set
    End Property

    Private Sub GoToPage(ByVal Value As Integer)
        ' Out-of-range numbers, the current page and no document all return before any script
        ' runs.
        If Value < 1 Or Value > Pages Or Value = m_PageNumber Or domDoc Is Nothing Then Exit Sub
        Dim bCancel As Boolean
        ' A cancel leaves the page unchanged and the typing still in the input box.
        If m_Script IsNot Nothing Then m_Script.PageChangeScript(bCancel)
        If bCancel Then Exit Sub
        ' Typing is stored first, so SwitchPage's StorePageData includes it.
        SaveFilltext(False, False, False)
        SwitchPage(Value)
        ' The host hears of the change only after the new page is loaded.
        If ABC IsNot Nothing Then ABC.PageChangeSub(Value)
    End Sub

    ''' <summary>
    ''' Makes another page current without scripts or events (export and printing).
    ''' </summary>
    Private Sub SwitchPage(ByVal Value As Integer)
        ' No scripts and no host events, which is why export and printing use this instead of the
        ' PageNumber setter.
        If Value = m_PageNumber Or Value < 1 Or Value > Pages Then Exit Sub
        ' Store, then renumber, then load: in another order the old page's values would be written
        ' into the new page's element.
        StorePageData()
        m_PageNumber = Value
        LoadPage(Value)
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Inserts a page (a page node, or every page of a form file) at 1-based iPosition; 0 or less
    ''' appends it. The new page starts without data.
    ''' </summary>
    Public Sub AddPageToForm(ByVal Page As Object, ByVal iPosition As Integer)
        ' A string is a form file. Its pages are inserted one after another; position 2 with three
        ' pages gives new pages 2, 3 and 4.
        If TypeOf Page Is String Then
            Dim doc As New XmlDocument
            doc.Load(CStr(Page))
            For Each pn As XmlNode In FormRoot(doc).SelectNodes("page")
                AddPageToForm(pn, iPosition)
                If iPosition > 0 Then iPosition += 1
            Next
            Exit Sub
        End If
        If domDoc Is Nothing Then Exit Sub
        ' The current page's values are stored under the old page number, before the insertion
        ' below shifts positions.
        StorePageData()
        ' ImportNode makes a deep copy owned by domDoc, so the source node, even a page of this
        ' document, is left as it was.
        Dim newPage As XmlNode = domDoc.ImportNode(CType(Page, XmlNode), True)
        Dim dn As XmlNode = newPage.SelectSingleNode("Data")
        ' The copied page's values are dropped, so it starts empty.
        If dn IsNot Nothing Then newPage.RemoveChild(dn)
        Dim root As XmlElement = FormRoot(domDoc)
        Dim pages As XmlNodeList = root.SelectNodes("page")
        ' A position past the last page appends. With three pages, iPosition 2 goes before old
        ' page 2, and a current page 2 becomes page 3.
        If iPosition > 0 AndAlso iPosition <= pages.Count Then
            root.InsertBefore(newPage, pages(iPosition - 1))
            ' Keeps m_PageNumber on the same page element after pages ahead of it shift.
            If iPosition <= m_PageNumber Then m_PageNumber += 1
        Else
            root.AppendChild(newPage)
        End If
        bDirty = True
        If ABC IsNot Nothing Then ABC.PageAppendedSub(ID)
    End Sub

    ''' <summary>
    ''' Appends a blank copy of the current page. With bGoTo the new page is shown.
    ''' </summary>
    Public Sub AddPage(ByVal bGoTo As Boolean)
        Dim pg As XmlElement = PageNode(m_PageNumber)
        If pg Is Nothing Then Exit Sub
        ' -1 appends; the current page's template is copied and its values are dropped.
        AddPageToForm(pg, -1)
        ' Uses the PageNumber setter, so PageChangeScript and PageChangeSub run for the move.
        If bGoTo Then PageNumber = Pages
    End Sub

    ''' <summary>
    ''' The names of the pages ("name" attribute, else "Page n") into the main window's page list.
    ''' </summary>
    Public Sub LoadPageNames()
        If MyMDIForm Is Nothing Then Exit Sub
        Dim names As New List(Of String)
        Dim n As Integer = 1
        For Each pg As XmlElement In PageNodes()
            ' Unnamed pages are numbered by position: the third element is "Page 3" even when
            ' earlier pages have names.
            names.Add(If(Len(pg.GetAttribute("name")) > 0, pg.GetAttribute("name"), "Page " & n))
            n += 1
        Next
        MyMDIForm.cboPageNmber.Items.Clear()
        MyMDIForm.cboPageNmber.Items.AddRange(names.ToArray)
        ' The combo box is 0-based, so page 1 is item 0.
        If m_PageNumber <= names.Count Then MyMDIForm.cboPageNmber.SelectedIndex = m_PageNumber - 1
    End Sub
#End Region

#Region "Fields"
    ''' <summary>
    ''' Index of the first field with this alias (case-insensitive), else -1.
    ''' </summary>
    Public Function FindIndexFromAlias(ByVal sAlias As String) As Integer
        If aFillText Is Nothing Then Return -1
        For i As Integer = 0 To UBound(aFillText)
            ' Deleted fields and fields with an empty alias never match, so an empty sAlias always
            ' gives -1.
            If Not aFillText(i).bDeleted AndAlso Len(aFillText(i).Alias) > 0 AndAlso aFillText(i).Alias = sAlias Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Stores a value in field i as its control type wants it, then raises ElementChanged (host)
    ''' and runs the script's ElementChangedScript. Locked fields and a locked form keep their
    ''' value unless bForce.
    ''' </summary>
    Private Sub SetFieldValue(ByVal i As Integer, ByVal sValue As String, ByVal bEvents As Boolean, Optional ByVal bForce As Boolean = False)
        ' Locks are checked first, so a locked field changes neither its value nor the dirty flag.
        If Not bForce AndAlso (m_FormLocked Or aFillText(i).LockedField) Then Exit Sub
        If sValue Is Nothing Then sValue = ""
        Select Case aFillText(i).oControlType
            Case ClientAssembly.eControlType.oCheck
                ' Check boxes store "1" or "0": "Yes", "X" or "True" become "1". Other values pass
                ' through unchanged.
                If sValue = "True" Or sValue = "Yes" Or sValue = "X" Then sValue = "1"
                If sValue = "False" Or sValue = "No" Then sValue = "0"
            Case ClientAssembly.eControlType.oText_Caps
                sValue = UCase(sValue)
            Case ClientAssembly.eControlType.oText_Title
                ' ProperCase capitalises each word: "john smith" becomes "John Smith".
                sValue = StrConv(sValue, VbStrConv.ProperCase)
        End Select
        ' MaxLen 5 turns "abcdefg" into "abcde"; a MaxLen of 0 means no limit.
        If aFillText(i).MaxLen > 0 AndAlso Len(sValue) > aFillText(i).MaxLen Then sValue = Strings.Left(sValue, aFillText(i).MaxLen)
        ' Under Option Compare Text this comparison ignores case, so a change only in capitals
        ' counts as no change: nothing is stored, dirtied or raised.
        If aFillText(i).sText = sValue Then Exit Sub
        aFillText(i).sText = sValue
        aFillText(i).bDirty = True
        bDirty = True
        ' Events need bEvents and no page load in progress.
        If bEvents And Not m_Loading Then
            If ABC IsNot Nothing Then ABC.ElementChangedSub(i, aFillText(i).Alias & "", sValue)
            ' RunElementChangedScript also runs the script's CalculationScript.
            RunElementChangedScript(i)
        End If
    End Sub

    ''' <summary>
    ''' Sets every field with this alias (the host's SetElementValue by name).
    ''' </summary>
    Public Sub AddDataByAliasName(ByVal sValue As String, ByVal sAlias As String)
        For i As Integer = 0 To UBound(aFillText)
            ' Each match goes through SetFieldValue, so locks, events and scripts apply per field,
            ' followed by one repaint.
            If Not aFillText(i).bDeleted AndAlso aFillText(i).Alias = sAlias Then SetFieldValue(i, sValue, True)
        Next
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Fills the fields with this alias for batch printing: no events, no scripts, locks ignored.
    ''' </summary>
    Public Sub AddSchoolHouseData(ByVal sValue As String, ByVal sAlias As String)
        For i As Integer = 0 To UBound(aFillText)
            ' Direct assignment: deleted and locked fields are set too, and the form is not marked
            ' dirty.
            If aFillText(i).Alias = sAlias Then aFillText(i).sText = sValue & ""
        Next
    End Sub

    ''' <summary>
    ''' Field value: a check box reads as Boolean, number fields as Double, others as String.
    ''' </summary>
    Default Public Property E(ByVal i As Integer) As Object Implements AInterfaces.IHost.E
        Get
            Dim s As String = aFillText(i).sText & ""
            Select Case aFillText(i).oControlType
                Case ClientAssembly.eControlType.oCheck, ClientAssembly.eControlType.oRadio
                    ' Radio buttons read as Boolean like check boxes: True only for "1".
                    Return s = "1"
                Case ClientAssembly.eControlType.oInteger, ClientAssembly.eControlType.oSingle, ClientAssembly.eControlType.oCurrency
                    ' "$" and "," are removed before Val, so "$1,234.50" reads as 1234.5 and ""
                    ' reads as 0.
                    Return Val(Replace(Replace(s, "$", ""), ",", ""))
                Case Else
                    Return s
            End Select
        End Get
        Set(ByVal Value As Object)
            ' True and False become "1" and "0"; other values go through CStr and SetFieldValue's
            ' conversions.
            If TypeOf Value Is Boolean Then Value = If(CBool(Value), "1", "0")
            SetFieldValue(i, CStr(Value), True)
            RefreshForm()
        End Set
    End Property

    Public Property ES(ByVal i As Integer) As String Implements AInterfaces.IHost.ES
        Get
            ' & "" turns a Nothing text into "".
            Return aFillText(i).sText & ""
        End Get
        Set(ByVal Value As String)
            SetFieldValue(i, Value, True)
            RefreshForm()
        End Set
    End Property

    ''' <summary>
    ''' A field read from the page that is not showing (page is 1-based). Values of other pages live
    ''' in their Data elements; the current page is read from aFillText.
    ''' </summary>
    Public Property EFromPage(ByVal i As Integer, ByVal iPage As Integer) As String
        Get
            ' The current page is read from the arrays, because its Data element is brought up to
            ' date only by StorePageData.
            If iPage = m_PageNumber Then Return ES(i)
            Dim pg As XmlElement = PageNode(iPage)
            If pg Is Nothing Then Return ""
            ' Finds the d with that id in the page's Data; no page, no Data or no entry gives "".
            Dim d As XmlElement = pg.SelectSingleNode("Data/d[@id='" & i & "']")
            If d Is Nothing Then Return ""
            Return d.GetAttribute("v")
        End Get
        Set(ByVal Value As String)
            ' The current page is written through ES, so locks, conversions and events apply;
            ' other pages are written directly into their Data.
            If iPage = m_PageNumber Then
                ES(i) = Value
                Exit Property
            End If
            Dim pg As XmlElement = PageNode(iPage)
            If pg Is Nothing Then Exit Property
            Dim dn As XmlElement = pg.SelectSingleNode("Data")
            ' A page that has never held values gets a Data element here.
            If dn Is Nothing Then dn = pg.AppendChild(domDoc.CreateElement("Data"))
            Dim d As XmlElement = dn.SelectSingleNode("d[@id='" & i & "']")
            If d Is Nothing Then
                d = dn.AppendChild(domDoc.CreateElement("d"))
                d.SetAttribute("id", i.ToString)
                ' A new entry starts with an empty code.
                d.SetAttribute("c", "")
            End If
            d.SetAttribute("v", Value & "")
            ' Writing another page raises no events and runs no scripts; only the dirty flag is
            ' set.
            bDirty = True
        End Set
    End Property

    Public Property ECode(ByVal i As Integer) As String Implements AInterfaces.IHost.ECode
        Get
            Return aFillText(i).sCode & ""
        End Get
        Set(ByVal Value As String)
            ' The code is set directly, without locks or events.
            aFillText(i).sCode = Value
            bDirty = True
        End Set
    End Property

    Public Property I(ByVal index As Integer) As Integer Implements AInterfaces.IHost.I
        Get
            ' Val reads leading digits: "12abc" gives 12 and "" gives 0.
            Return CInt(Val(aFillText(index).sText & ""))
        End Get
        Set(ByVal Value As Integer)
            ES(index) = Value.ToString
        End Set
    End Property

    Public Property S(ByVal index As Integer) As Single Implements AInterfaces.IHost.S
        Get
            Return CSng(Val(aFillText(index).sText & ""))
        End Get
        Set(ByVal Value As Single)
            ' Invariant culture, so 1.5 is stored as "1.5" on every machine.
            ES(index) = Value.ToString(CultureInfo.InvariantCulture)
        End Set
    End Property

    ''' <summary>
    ''' Script variables (not fields); ClearG empties them.
    ''' </summary>
    Public Property G(ByVal i As Integer) As String Implements AInterfaces.IHost.G
        Get
            ' Reading past the end gives "" without growing the array.
            If i > UBound(m_G) Then Return ""
            Return m_G(i) & ""
        End Get
        Set(ByVal Value As String)
            ' Writing G(150) grows the array to slots 0..150, keeping earlier values.
            If i > UBound(m_G) Then ReDim Preserve m_G(i)
            m_G(i) = Value
        End Set
    End Property

    Public Sub ClearG() Implements AInterfaces.IHost.ClearG
        ReDim m_G(100)
    End Sub

    Public Property EBackColor(ByVal i As Integer) As Color Implements AInterfaces.IHost.EBackColor
        Get
            ' Transparent until a colour has been set; DrawPage fills a field's background only
            ' once it has one.
            If Not aFillText(i).BackColorChanged Then Return Color.Transparent
            Return Color.FromArgb(aFillText(i).BackColor)
        End Get
        Set(ByVal Value As Color)
            aFillText(i).BackColor = Value.ToArgb
            aFillText(i).BackColorChanged = True
            RefreshForm()
        End Set
    End Property

    Public Property EForeColor(ByVal i As Integer) As Color Implements AInterfaces.IHost.EForeColor
        Get
            ' Black until a colour has been set; DrawPage then falls back to blue or black from
            ' bPrintBlue.
            If Not aFillText(i).ForeColorChanged Then Return Color.Black
            Return Color.FromArgb(aFillText(i).ForeColor)
        End Get
        Set(ByVal Value As Color)
            aFillText(i).ForeColor = Value.ToArgb
            aFillText(i).ForeColorChanged = True
            RefreshForm()
        End Set
    End Property

    Public Property ERequired(ByVal i As Integer) As Boolean Implements AInterfaces.IHost.ERequired
        Get
            ' DrawPage frames a required empty field in red, and RunValidationScript counts it as
            ' a failure.
            Return aFillText(i).Required
        End Get
        Set(ByVal Value As Boolean)
            aFillText(i).Required = Value
            RefreshForm()
        End Set
    End Property

    Public Property ELocked(ByVal i As Integer) As Boolean Implements AInterfaces.IHost.ELocked
        Get
            ' A locked field refuses SetFieldValue unless bForce, which UndoStuff uses.
            Return aFillText(i).LockedField
        End Get
        Set(ByVal Value As Boolean)
            aFillText(i).LockedField = Value
        End Set
    End Property

    Public Sub LockElement(ByVal idx As Integer) Implements AInterfaces.IHost.LockElement
        aFillText(idx).LockedField = True
    End Sub

    ''' <summary>
    ''' The message RunValidationScript reports when field i fails its checks.
    ''' </summary>
    Public Property EValidationMessage(ByVal i As Integer) As String Implements AInterfaces.IHost.EValidationMessage
        Get
            Return aFillText(i).sValidation & ""
        End Get
        Set(ByVal Value As String)
            aFillText(i).sValidation = Value
        End Set
    End Property

    ''' <summary>
    ''' Name of the picklist a drop-down field offers.
    ''' </summary>
    Public Property PicklistName(ByVal i As Integer) As String Implements AInterfaces.IHost.PicklistName
        Get
            ' The field's sQuery holds the name ShowList and ListBox_Click look up in
            ' allPicklists.
            Return aFillText(i).sQuery & ""
        End Get
        Set(ByVal Value As String)
            aFillText(i).sQuery = Value
        End Set
    End Property

    ''' <summary>
    ''' Text of the caption of field i: the label FindCaptionAreas found for it.
    ''' </summary>
    Public Property CaptionText(ByVal i As Integer) As String Implements AInterfaces.IHost.CaptionText
        Get
            ' "" when the field has no caption label.
            If CaptionOf(i) < 0 Then Return ""
            Return aText(CaptionOf(i)).sText & ""
        End Get
        Set(ByVal Value As String)
            If CaptionOf(i) < 0 Then Exit Property
            aText(CaptionOf(i)).sText = Value
            RefreshForm()
        End Set
    End Property

    Public Property CaptionColor(ByVal i As Integer) As Color Implements AInterfaces.IHost.CaptionColor
        Get
            If CaptionOf(i) < 0 Then Return Color.Black
            ' Or &HFF000000 forces full alpha, so a colour stored as &H0000FF shows as opaque
            ' blue.
            Return Color.FromArgb(aText(CaptionOf(i)).iColor Or &HFF000000)
        End Get
        Set(ByVal Value As Color)
            If CaptionOf(i) < 0 Then Exit Property
            aText(CaptionOf(i)).iColor = Value.ToArgb
            RefreshForm()
        End Set
    End Property

    Private Function CaptionOf(ByVal i As Integer) As Integer
        ' Before FindCaptionAreas has run, or for an index beyond its array, there is no caption
        ' (-1).
        If m_Caption Is Nothing OrElse i > UBound(m_Caption) Then Return -1
        Return m_Caption(i)
    End Function

    ''' <summary>
    ''' Finds each field's caption: the nearest label ending left of the field on its line, else the
    ''' nearest label just above it.
    ''' </summary>
    Public Sub FindCaptionAreas()
        ' One entry per field index.
        ReDim m_Caption(UBound(aFillText))
        For i As Integer = 0 To UBound(aFillText)
            m_Caption(i) = -1
            Dim best As Single = Single.MaxValue
            Dim r As RectangleF = aFillText(i).rect
            For k As Integer = 0 To UBound(aText)
                If aText(k).bDeleted Then Continue For
                Dim l As RectangleF = aText(k).rect
                Dim d As Single
                ' A label to the left: its right edge is at most 2 units past the field's left
                ' edge, and the two overlap vertically. The distance is the gap between them.
                If l.Right <= r.Left + 2 AndAlso l.Bottom > r.Top AndAlso l.Top < r.Bottom Then
                    d = r.Left - l.Right
                ElseIf l.Bottom <= r.Top + 2 AndAlso l.Right > r.Left AndAlso l.Left < r.Right Then
                    ' A label above counts double, so it wins only when less than half as far
                    ' away. A left label 30 away loses to one 12 above (24) but beats one 20 above
                    ' (40).
                    d = (r.Top - l.Bottom) * 2
                Else
                    Continue For
                End If
                ' Strict less-than keeps the lower-indexed label on a tie.
                If d < best Then best = d : m_Caption(i) = k
            Next
        Next
    End Sub

    ''' <summary>
    ''' Gives every field without alias one made from its caption (letters and digits only).
    ''' </summary>
    Public Sub AliasFromCaption()
        ' Captions are found again first, so the aliases follow the current layout.
        FindCaptionAreas()
        For i As Integer = 0 To UBound(aFillText)
            If Len(aFillText(i).Alias) = 0 AndAlso CaptionOf(i) >= 0 Then
                ' Everything but letters, digits and underscores is dropped: "First Name:" becomes
                ' "FirstName". Fields that already have an alias keep it.
                aFillText(i).Alias = System.Text.RegularExpressions.Regex.Replace(aText(CaptionOf(i)).sText & "", "[^A-Za-z0-9_]", "")
            End If
        Next
        bDirty = True
    End Sub

    ''' <summary>
    ''' Puts today's date into every empty date field; returns how many were set.
    ''' </summary>
    Public Function SetTodaysDates(ByVal d As Date) As Integer
        Dim n As Integer
        For i As Integer = 0 To UBound(aFillText)
            ' Only empty, undeleted date fields are filled, so running it twice sets nothing the
            ' second time.
            If aFillText(i).oControlType = ClientAssembly.eControlType.oDate AndAlso Len(aFillText(i).sText) = 0 AndAlso Not aFillText(i).bDeleted Then
                ' Always MM/dd/yyyy with slashes, whatever the machine's culture.
                SetFieldValue(i, d.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture), True)
                n += 1
            End If
        Next
        RefreshForm()
        ' The count of fields that were empty and got the date, including any whose lock refused
        ' the value.
        Return n
    End Function

    ''' <summary>
    ''' Fills empty fields with their template defaults (DefaultText/DefaultCode).
    ''' </summary>
    Public Sub PrefillData()
        ' Direct assignment: no events, no dirty flag, locks ignored. Text and code default
        ' separately.
        For i As Integer = 0 To UBound(aFillText)
            If Len(aFillText(i).sText) = 0 AndAlso Len(aFillText(i).DefaultText) > 0 Then aFillText(i).sText = aFillText(i).DefaultText
            If Len(aFillText(i).sCode) = 0 AndAlso Len(aFillText(i).DefaultCode) > 0 Then aFillText(i).sCode = aFillText(i).DefaultCode
        Next
    End Sub

    ''' <summary>
    ''' Stores text for a field from the fast-entry page text.
    ''' </summary>
    Public Sub SaveFastText(ByVal i As Integer, ByVal sText As String, ByVal bAppend As Boolean)
        If i < 0 Or i > UBound(aFillText) Then Exit Sub
        ' Appending joins with a space: "12 Main" plus "St" gives "12 Main St".
        If bAppend AndAlso Len(aFillText(i).sText) > 0 Then sText = aFillText(i).sText & " " & sText
        SetFieldValue(i, sText, True)
    End Sub

    ''' <summary>
    ''' Copies each field's text into the fields that take their value from it (ValueFromIndex).
    ''' </summary>
    Public Sub CopyFilltexts()
        For i As Integer = 0 To UBound(aFillText)
            Dim k As Integer = aFillText(i).ValueFromIndex
            ' Fields are visited in index order, so when field 2 copies field 5 and field 5 copies
            ' field 7, field 2 gets field 5's value from before this pass.
            If aFillText(i).CopyData AndAlso k >= 0 AndAlso k <= UBound(aFillText) AndAlso k <> i Then SetFieldValue(i, aFillText(k).sText, True)
        Next
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Empties every field (and the page's ink). ReRunLoadScript runs the script's LoadScript again.
    ''' </summary>
    Public Sub ClearForm(Optional ByVal ReRunLoadScript As Boolean = False) Implements AInterfaces.IHost.ClearForm
        ClearTheForm(True, ReRunLoadScript)
    End Sub

    Public Sub ClearTheForm(ByVal bClearInk As Boolean, ByVal ReRunLoadScript As Boolean)
        ' Every field, including deleted and locked ones, loses its text and code.
        For i As Integer = 0 To UBound(aFillText)
            aFillText(i).sText = ""
            aFillText(i).sCode = ""
        Next
        For i As Integer = 0 To UBound(aImage)
            ' Only pictures that came from data are removed; template pictures stay.
            If aImage(i).Dynamic Then aImage(i).Image = Nothing
        Next
        If bClearInk Then
            Panel1.Ink = New Microsoft.Ink.Ink
            SigInk = New Microsoft.Ink.Ink
        End If
        iValidationLocked = 0
        ' Defaults come back after clearing.
        PrefillData()
        ' The script's LoadScript may fill fields again after the defaults.
        If ReRunLoadScript AndAlso m_Script IsNot Nothing Then m_Script.LoadScript()
        ' Cleared last, so a cleared form is not offered for saving.
        bDirty = False
        RefreshForm()
    End Sub

    Public Property FormLocked() As Boolean Implements AInterfaces.IHost.FormLocked
        Get
            Return m_FormLocked
        End Get
        Set(ByVal Value As Boolean)
            m_FormLocked = Value
            ' Locking hides the input box; SetFieldValue then refuses changes unless forced.
            If Value Then InputText.Visible = False
        End Set
    End Property

    Public Property HideDataFields() As Boolean
        Get
            Return m_HideDataFields
        End Get
        Set(ByVal Value As Boolean)
            m_HideDataFields = Value
            RefreshForm()
        End Set
    End Property
#End Region

#Region "Validation"
    Public Property Valid() As Integer Implements AInterfaces.IHost.Valid
        Get
            Return m_Valid
        End Get
        Set(ByVal Value As Integer)
            m_Valid = Value
        End Set
    End Property

    Public Property ValidationMessage() As String Implements AInterfaces.IHost.ValidationMessage
        Get
            Return m_ValidationMessage
        End Get
        Set(ByVal Value As String)
            m_ValidationMessage = Value
        End Set
    End Property

    ''' <summary>
    ''' Checks the fields (required, length, numeric range, past/future dates), then the script's
    ''' ValidationScript. Valid ends as the number of failures, ValidationMessage lists them.
    ''' </summary>
    Public Sub RunValidationScript()
        m_Valid = 0
        m_ValidationMessage = ""
        For i As Integer = 0 To UBound(aFillText)
            With aFillText(i)
                If .bDeleted Then Continue For
                Dim s As String = .sText & ""
                Dim bad As Boolean = False
                ' A required field fails when it is empty, or when it is a check box not set to
                ' "1".
                If .Required AndAlso (Len(s) = 0 Or (.oControlType = ClientAssembly.eControlType.oCheck And s <> "1")) Then bad = True
                If Len(s) > 0 Then
                    If .MaxLen > 0 AndAlso Len(s) > .MaxLen Then bad = True
                    ' Range checks need a non-zero Minimum or Maximum and numeric text. Maximum
                    ' counts only when above Minimum, so Minimum 1 and Maximum 0 checks only the
                    ' lower bound and "0" fails.
                    If (.Minimum <> 0 Or .Maximum <> 0) AndAlso IsNumeric(s) Then
                        If Val(s) < .Minimum Or (.Maximum > .Minimum AndAlso Val(s) > .Maximum) Then bad = True
                    End If
                    If (.MustBePast Or .MustBeFuture) AndAlso IsDate(s) Then
                        ' MustBePast compares with Now and MustBeFuture with Today, so today's
                        ' date passes both checks.
                        If .MustBePast AndAlso CDate(s) > Now Then bad = True
                        If .MustBeFuture AndAlso CDate(s) < Today Then bad = True
                    End If
                End If
                If bad Then
                    m_Valid += 1
                    ' Each failure adds a line: the field's own message, else "<alias> is not
                    ' valid", else "Field 3 is not valid".
                    m_ValidationMessage &= If(Len(.sValidation) > 0, .sValidation, If(Len(.Alias) > 0, .Alias, "Field " & i) & " is not valid") & vbCrLf
                End If
            End With
        Next
        ' The script runs after the built-in checks and can change Valid and ValidationMessage
        ' through IHost.
        If m_Script IsNot Nothing Then m_Script.ValidationScript()
    End Sub
#End Region

#Region "Scripts"
    ''' <summary>
    ''' Compiles the form's script against AInterfaces (Scripting) and starts its IScript with this
    ''' form as host. Compile errors go to the host's ScriptGeneratedEvent.
    ''' </summary>
    Private Sub LoadScript()
        ' Cleared first, so a failed compile leaves the form with no script.
        m_Script = Nothing
        ' frmxml points at this form while the script compiles and initialises, and is restored
        ' afterwards; with no previous form it stays on this one.
        Dim prev As xmlForm = frmxml
        frmxml = Me
        Try
            Dim sRef As String = GetType(AInterfaces.IHost).Assembly.Location
            ' The form's IHost assembly is the reference the script compiles against.
            Dim res As CodeDom.Compiler.CompilerResults = Scripting.CompileScript(FormScript, sRef, ScriptLanguage, FormScript.GetHashCode)
            If res.Errors.HasErrors Then
                Dim sErr As String = ""
                For Each er As CodeDom.Compiler.CompilerError In res.Errors
                    ' Only errors are reported, one per line as "line: text"; warnings are
                    ' skipped.
                    If Not er.IsWarning Then sErr &= er.Line & ": " & er.ErrorText & vbCrLf
                Next
                If ABC IsNot Nothing Then ABC.SDKScriptEvent(sErr)
            Else
                m_Script = Scripting.FindInterface(res.CompiledAssembly, "IScript")
                ' The script gets this form as its host before any of its event methods are
                ' called.
                If m_Script IsNot Nothing Then m_Script.Initialize(Me)
            End If
        Catch ex As Exception
            If ABC IsNot Nothing Then ABC.SDKScriptEvent(ex.Message)
        Finally
            If prev IsNot Nothing Then frmxml = prev
        End Try
    End Sub

    Public Sub RunElementChangedScript(ByVal Index As Integer)
        If m_Script IsNot Nothing Then m_Script.ElementChangedScript(Index)
        ' The calculation script follows every element change.
        RunCalculationScript()
    End Sub

    Public Sub RunCalculationScript()
        If m_Script IsNot Nothing Then m_Script.CalculationScript()
    End Sub

    Public Sub RunMenuScript(ByVal sMenu As String, ByRef Cancel As Boolean)
        ' Cancel is ByRef, so a menu script can stop the menu's own action.
        If m_Script IsNot Nothing Then m_Script.MenuClick(sMenu, Cancel)
    End Sub

    Public Function RunBatchProcess1() As String
        If m_Script Is Nothing Then Return ""
        ' & "" turns a Nothing result into "".
        Return m_Script.BatchProcess1() & ""
    End Function

    Public Function RunBatchProcess2() As String
        If m_Script Is Nothing Then Return ""
        Return m_Script.BatchProcess2() & ""
    End Function

    Public Function RunBatchProcess3() As String
        If m_Script Is Nothing Then Return ""
        Return m_Script.BatchProcess3() & ""
    End Function

    Public Function RunBatchProcess4() As String
        If m_Script Is Nothing Then Return ""
        Return m_Script.BatchProcess4() & ""
    End Function

    Public Function RunBatchProcess5() As String
        If m_Script Is Nothing Then Return ""
        Return m_Script.BatchProcess5() & ""
    End Function

    Public Sub ShowMessage(ByVal Message As String) Implements AInterfaces.IHost.ShowMessage
        If ABC IsNot Nothing Then ABC.SDKScriptEvent(Message)
        ' The host hears the message and the user sees it in a box, in that order.
        MsgBox(Message, MsgBoxStyle.Information, Me.Text)
    End Sub

    Public ReadOnly Property TheForm() As Object Implements AInterfaces.IHost.TheForm
        Get
            Return Me
        End Get
    End Property

    Public ReadOnly Property MainForm() As Object Implements AInterfaces.IHost.MainForm
        Get
            Return MyMDIForm
        End Get
    End Property

    ''' <summary>
    ''' Puts a picture file into image area index; it is kept with the document's data.
    ''' </summary>
    Public Sub SetImage(ByVal index As Integer, ByVal sFilename As String) Implements AInterfaces.IHost.SetImage
        ' The picture is copied so the file is released when the Using ends; an image from
        ' Image.FromFile keeps its file open.
        Using img As Image = Image.FromFile(sFilename)
            aImage(index).Image = New Bitmap(img)
        End Using
        ' Dynamic makes the picture part of the page's Data, so it is saved with the values.
        aImage(index).Dynamic = True
        aImage(index).FileName = sFilename
        bDirty = True
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Day name for 1 (Sunday) to 7 (Saturday).
    ''' </summary>
    Public Function GetDayOfWeek(ByVal iDay As Integer) As String Implements AInterfaces.IHost.GetDayOfWeek
        ' Numbers wrap into 1..7: 8 gives Sunday and 0 gives Saturday.
        Return WeekdayName(((iDay - 1) Mod 7 + 7) Mod 7 + 1, False, FirstDayOfWeek.Sunday)
    End Function

    Public Property KeyboardMode() As Boolean Implements AInterfaces.IHost.KeyboardMode
        Get
            Return m_KeyboardMode
        End Get
        Set(ByVal Value As Boolean)
            m_KeyboardMode = Value
            ' Leaving keyboard mode stores any typing and hides the input box.
            If Not Value Then SaveFilltext(True, False, False)
        End Set
    End Property

    Public Sub ESetFocus(ByVal Index As Integer) Implements AInterfaces.IHost.ESetFocus
        ' An index of 0 or more is not a click, so check boxes are not toggled and
        ' ElementClickedScript does not run.
        SelectABox(0, 0, Index, True)
    End Sub
#End Region

#Region "Database"
    Public Property AccessTable() As DataTable Implements AInterfaces.IHost.AccessTable
        Get
            Return m_AccessTable
        End Get
        Set(ByVal Value As DataTable)
            m_AccessTable = Value
        End Set
    End Property

    ''' <summary>
    ''' Opens the form's own SQL Server connection (scripts, approvals); the module connection is
    ''' opened too, for the main window's readers.
    ''' </summary>
    Public Sub ConnectToDatabase(ByVal sConn As String)
        ' Any earlier connection is closed first, so the form holds at most one.
        DisconnectFromDatabase()
        m_Conn = New SqlClient.SqlConnection(sConn)
        m_Conn.Open()
        ' The module-level connection is opened with the same string.
        ModStructures.ConnectToSQL(sConn)
    End Sub

    Public Sub ConnectToSQL(Optional ByVal sConn As String = "") Implements AInterfaces.IHost.ConnectToSQL
        ConnectToDatabase(sConn)
    End Sub

    Public Sub ConnectToAccess(ByVal sDBPath As String) Implements AInterfaces.IHost.ConnectToAccess
        DisconnectFromDatabase()
        ' Access files are opened through the Jet OLE DB provider.
        m_Conn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sDBPath)
        m_Conn.Open()
        ModStructures.ConnectToAccess(sDBPath)
    End Sub

    Public Sub DisconnectFromDatabase() Implements AInterfaces.IHost.DisconnectFromDatabase
        If m_Conn IsNot Nothing Then
            ' The module-level connection is closed only when the form had one of its own.
            m_Conn.Close()
            m_Conn = Nothing
            ModStructures.DisconnectFromDatabase()
        End If
    End Sub

    Private Function Command(ByVal sSQL As String, ByVal ParamArray values() As Object) As Common.DbCommand
        ' Parameterised queries need the form's own connection; without one this throws.
        If m_Conn Is Nothing Then Throw New InvalidOperationException("No database: call ConnectToSQL or ConnectToAccess first.")
        Dim cmd As Common.DbCommand = m_Conn.CreateCommand
        cmd.CommandText = sSQL
        For k As Integer = 0 To values.Length - 1
            Dim p As Common.DbParameter = cmd.CreateParameter
            ' Parameters are @p0, @p1, ... in the order of values; Nothing becomes DBNull.
            p.ParameterName = "@p" & k
            p.Value = If(values(k), DBNull.Value)
            cmd.Parameters.Add(p)
        Next
        Return cmd
    End Function

    Private Function Query(ByVal sSQL As String, ByVal ParamArray values() As Object) As DataTable
        Dim dt As New DataTable
        Using cmd As Common.DbCommand = Command(sSQL, values)
            Using rd As Common.DbDataReader = cmd.ExecuteReader
                dt.Load(rd)
            End Using
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' Rows of a query on the form's connection, else on the SDK database (DBLink).
    ''' </summary>
    Public Function GetDataTable(ByVal sSQL As String) As DataTable Implements AInterfaces.IHost.GetDataTable
        ' Without the form's connection, the query goes to the SDK database through DBLink.
        If m_Conn Is Nothing Then Return DBLink.GetDataTable(sSQL)
        Return Query(sSQL)
    End Function

    Public Function InsertData(ByVal sSQL As String) As Integer Implements AInterfaces.IHost.InsertData
        If m_Conn Is Nothing Then Return DBLink.InsertData(sSQL)
        Using cmd As Common.DbCommand = Command(sSQL)
            Return cmd.ExecuteNonQuery
        End Using
    End Function

    Public Function UpdateData(ByVal sSQL As String) As Integer Implements AInterfaces.IHost.UpdateData
        If m_Conn Is Nothing Then Return DBLink.UpdateData(sSQL, False)
        Using cmd As Common.DbCommand = Command(sSQL)
            Return cmd.ExecuteNonQuery
        End Using
    End Function

    Public Function GetLastPrimaryKeyValue(ByVal sPK As String, ByVal sTable As String) As Integer Implements AInterfaces.IHost.GetLastPrimaryKeyValue
        ' No rows or a NULL maximum (an empty table) give 0.
        Dim dt As DataTable = GetDataTable("Select Max(" & sPK & ") from " & sTable)
        If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)) Then Return 0
        Return CInt(dt.Rows(0)(0))
    End Function

    ''' <summary>
    ''' An empty row with the columns of table sTableName, for InsertRow.
    ''' </summary>
    Public Function NewRow(ByVal sTableName As String) As DataRow Implements AInterfaces.IHost.NewRow
        ' "where 1 = 0" returns no rows, only the columns, to shape the new row.
        Dim dt As DataTable = Query("Select * from " & sTableName & " where 1 = 0")
        dt.TableName = sTableName
        Return dt.NewRow
    End Function

    Public Function SelectRow(ByVal sTableName As String, ByVal sPKName As String, ByVal iPK As Integer) As DataRow Implements AInterfaces.IHost.SelectRow
        ' The key value travels as parameter @p0.
        Dim dt As DataTable = Query("Select * from " & sTableName & " where " & sPKName & " = @p0", iPK)
        dt.TableName = sTableName
        ' Setting PrimaryKey lets InsertRow leave the key out and UpdateRow find it.
        dt.PrimaryKey = New DataColumn() {dt.Columns(sPKName)}
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function

    ''' <summary>
    ''' Inserts the row into its table (DataTable.TableName), leaving out null and key columns.
    ''' </summary>
    Public Function InsertRow(ByVal rRow As DataRow) As Integer Implements AInterfaces.IHost.InsertRow
        Dim cols As New List(Of String), vals As New List(Of Object)
        For Each c As DataColumn In rRow.Table.Columns
            ' Nulls, auto-increment columns and key columns are left out. For a row of id (key),
            ' name "A" and note NULL, only name is inserted.
            If IsDBNull(rRow(c)) OrElse c.AutoIncrement OrElse Array.IndexOf(rRow.Table.PrimaryKey, c) >= 0 Then Continue For
            cols.Add(c.ColumnName)
            vals.Add(rRow(c))
        Next
        Dim ps As New List(Of String)
        For k As Integer = 0 To cols.Count - 1
            ps.Add("@p" & k)
        Next
        ' Parameter names line up with the columns: the first kept column is @p0.
        Using cmd As Common.DbCommand = Command("Insert into " & rRow.Table.TableName & " (" & String.Join(", ", cols) & ") Values (" & String.Join(", ", ps) & ")", vals.ToArray)
            Return cmd.ExecuteNonQuery
        End Using
    End Function

    ''' <summary>
    ''' Writes the row back by its primary key (the table's key, else its first column).
    ''' </summary>
    Public Function UpdateRow(ByVal rRow As DataRow) As Integer Implements AInterfaces.IHost.UpdateRow
        ' A table without a key uses its first column as the key.
        Dim pk As DataColumn = If(rRow.Table.PrimaryKey.Length > 0, rRow.Table.PrimaryKey(0), rRow.Table.Columns(0))
        Dim sets As New List(Of String), vals As New List(Of Object)
        For Each c As DataColumn In rRow.Table.Columns
            If c Is pk Then Continue For
            ' The parameter number is taken before the value is added. For columns id (key), a and
            ' b this gives "a = @p0, b = @p1 where id = @p2".
            sets.Add(c.ColumnName & " = @p" & vals.Count)
            vals.Add(rRow(c))
        Next
        vals.Add(rRow(pk))
        Using cmd As Common.DbCommand = Command("Update " & rRow.Table.TableName & " set " & String.Join(", ", sets) & " where " & pk.ColumnName & " = @p" & (vals.Count - 1), vals.ToArray)
            Return cmd.ExecuteNonQuery
        End Using
    End Function

    ''' <summary>
    ''' DB modes: reads the record PKID of each table the page's fields are bound to
    ''' (TableIndex/sName/RowIndex) into the fields.
    ''' </summary>
    Public Sub GetDBData()
        ' Needs both tables and a positive record key.
        If aTable Is Nothing Or Val(PKID) <= 0 Then Exit Sub
        For t As Integer = 0 To UBound(aTable)
            aTable(t).SelectSQL(DBLink, 0)
        Next
        ' Every bound field is filled from the tables just read.
        TablesToFields(False)
    End Sub

    ''' <summary>
    ''' As GetDBData, for the tables marked to be read whatever the page holds.
    ''' </summary>
    Public Sub GetDBDataAlways()
        If aTable Is Nothing Or Val(PKID) <= 0 Then Exit Sub
        For t As Integer = 0 To UBound(aTable)
            ' Only tables marked always="1" in the page are read again.
            If aTable(t).bAlwaysFromDB Then aTable(t).SelectSQL(DBLink, 0)
        Next
        TablesToFields(True)
    End Sub

    Private Sub TablesToFields(ByVal bAlwaysOnly As Boolean)
        For i As Integer = 0 To UBound(aFillText)
            With aFillText(i)
                ' A field is bound when it has an sName and a TableIndex within aTable.
                If Len(.sName) = 0 OrElse .TableIndex < 0 OrElse .TableIndex > UBound(aTable) Then Continue For
                If bAlwaysOnly AndAlso Not aTable(.TableIndex).bAlwaysFromDB Then Continue For
                ' Direct assignment: no events, locks ignored, and the form is not marked dirty.
                .sText = aTable(.TableIndex).GetData(.sName, .RowIndex) & ""
            End With
        Next
        RefreshForm()
    End Sub

    ''' <summary>
    ''' DB modes: puts the bound fields into their tables and saves them.
    ''' </summary>
    Public Sub SaveDBData()
        If aTable Is Nothing Then Exit Sub
        ' Typing is stored first, so the value in the input box also goes to the database.
        SaveFilltext(False, False, False)
        For i As Integer = 0 To UBound(aFillText)
            With aFillText(i)
                If Len(.sName) = 0 OrElse .TableIndex < 0 OrElse .TableIndex > UBound(aTable) Then Continue For
                aTable(.TableIndex).SetData(.sText & "", .sName, .RowIndex)
            End With
        Next
        For t As Integer = 0 To UBound(aTable)
            ' Every table is saved, including tables no field wrote to.
            aTable(t).SaveTable(DBLink)
        Next
    End Sub
#End Region

#Region "Picklists"
    Private Function PicklistSlot(ByVal sName As String) As Integer
        ' Finds or makes a picklist by name, compared without case under Option Compare Text.
        If allPicklists Is Nothing Then
            ReDim allPicklists(0)
            allPicklists(0).Name = sName
            Return 0
        End If
        For k As Integer = 0 To UBound(allPicklists)
            If allPicklists(k).Name = sName Then Return k
        Next
        ' A new name adds one slot at the end.
        ReDim Preserve allPicklists(UBound(allPicklists) + 1)
        allPicklists(UBound(allPicklists)).Name = sName
        Return UBound(allPicklists)
    End Function

    ''' <summary>
    ''' A form picklist from a table: column 0 is the text shown, columns 1 to 3 the codes.
    ''' </summary>
    Public Sub CreatePicklist(ByVal Pickname As String, ByVal data As DataTable) Implements AInterfaces.IHost.CreatePicklist
        Dim k As Integer = PicklistSlot(Pickname)
        Dim n As Integer = data.Rows.Count
        allPicklists(k).Count = n
        ' Arrays get n + 1 slots (0..n); Count (n) marks the used ones, so the last slot stays
        ' empty.
        ReDim allPicklists(k).Displaytext(n) : ReDim allPicklists(k).Code1(n) : ReDim allPicklists(k).Code2(n) : ReDim allPicklists(k).Code3(n)
        For r As Integer = 0 To n - 1
            Dim row As DataRow = data.Rows(r)
            allPicklists(k).Displaytext(r) = row(0) & ""
            ' Missing columns leave the codes Nothing.
            If data.Columns.Count > 1 Then allPicklists(k).Code1(r) = row(1) & ""
            If data.Columns.Count > 2 Then allPicklists(k).Code2(r) = row(2) & ""
            If data.Columns.Count > 3 Then allPicklists(k).Code3(r) = row(3) & ""
        Next
    End Sub

    Public Sub CreatePicklistWithQuery(ByVal Pickname As String, ByVal sSQL As String) Implements AInterfaces.IHost.CreatePicklistWithQuery
        CreatePicklist(Pickname, GetDataTable(sSQL))
    End Sub

    ''' <summary>
    ''' Picklists from a file of the Picklist.XML form: picklists/pick(name)/r(t, c1, c2, c3).
    ''' </summary>
    Public Sub CreateXMLPicklist(ByVal sFileName As String) Implements AInterfaces.IHost.CreateXMLPicklist
        Dim doc As New XmlDocument
        doc.Load(sFileName)
        For Each pick As XmlElement In doc.SelectNodes("picklists/pick")
            Dim dt As New DataTable
            ' Four text columns, so CreatePicklist fills display text and all three codes.
            dt.Columns.Add("t") : dt.Columns.Add("c1") : dt.Columns.Add("c2") : dt.Columns.Add("c3")
            For Each r As XmlElement In pick.SelectNodes("r")
                ' Missing attributes are "", giving empty codes.
                dt.Rows.Add(r.GetAttribute("t"), r.GetAttribute("c1"), r.GetAttribute("c2"), r.GetAttribute("c3"))
            Next
            CreatePicklist(pick.GetAttribute("name"), dt)
        Next
    End Sub

    Public Sub CreateQBItemsPicklist()
        QBMod.CreateQBItemsPicklist()
    End Sub

    ''' <summary>
    ''' Lookup only: -1 when no picklist has that name, and nothing is created.
    ''' </summary>
    Private Function PicklistItems(ByVal sName As String) As Integer
        If allPicklists IsNot Nothing Then
            For k As Integer = 0 To UBound(allPicklists)
                If allPicklists(k).Name = sName Then Return k
            Next
        End If
        Return -1
    End Function
#End Region

#Region "Drawing"
    Private ReadOnly Property PageSize() As SizeF
        Get
            ' Landscape swaps the sides: 1100 wide and 850 high.
            If Landscape = 1 Then Return New SizeF(PageHeight, PageWidth)
            Return New SizeF(PageWidth, PageHeight)
        End Get
    End Property

    Private Shared Function MakeFont(ByVal sName As String, ByVal fSize As Single, ByVal style As FontStyle) As Font
        ' A missing font name or size falls back to Arial 10 points.
        If Len(sName) = 0 Then sName = "Arial"
        If fSize <= 0 Then fSize = 10
        Return New Font(sName, fSize, style, GraphicsUnit.Point)
    End Function

    Private Shared Function MakeFormat(ByVal h As StringAlignment, ByVal v As StringAlignment) As StringFormat
        Dim sf As New StringFormat
        sf.Alignment = h
        sf.LineAlignment = v
        Return sf
    End Function

    ''' <summary>
    ''' Draws the current page in page units (850 x 1100 at scale 1). bScreen adds the field
    ''' frames shown while filling in; bInk draws the page's ink (the screen's InkPicture draws
    ''' its own).
    ''' </summary>
    Private Sub DrawPage(ByVal g As Graphics, ByVal bBackground As Boolean, ByVal bTemplate As Boolean, ByVal bText As Boolean, ByVal bInk As Boolean, ByVal bScreen As Boolean)
        g.SmoothingMode = SmoothingMode.AntiAlias
        g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        If bBackground Then
            g.Clear(m_BackColor)
            ' The background picture is stretched over the whole page size.
            If Panel1.Image IsNot Nothing Then g.DrawImage(Panel1.Image, New RectangleF(New PointF(0, 0), PageSize))
        End If
        If bTemplate Then
            For Each im As ClientAssembly.tImage In aImage
                ' DoNotPrint elements show on screen but are left out of printing and export.
                If im.bDeleted Or im.bHidden Or im.Image Is Nothing Or (im.DoNotPrint And Not bScreen) Then Continue For
                g.DrawImage(im.Image, im.rect)
            Next
            For Each r As ClientAssembly.tRectangle In aRect
                If r.bDeleted Or r.bHidden Or (r.DoNotPrint And Not bScreen) Then Continue For
                Dim rc As New RectangleF(r.x, r.y, r.w, r.h)
                ' Colours are forced opaque and borders are at least 1 unit wide.
                Using pen As New Pen(Color.FromArgb(r.bdcolor Or &HFF000000), Math.Max(1, r.BDWidth)), br As New SolidBrush(Color.FromArgb(r.bgcolor Or &HFF000000))
                    If r.Shape = ClientAssembly.eShape.Oval Then
                        If r.Filled Then g.FillEllipse(br, rc)
                        g.DrawEllipse(pen, rc)
                    Else
                        If r.Filled Then g.FillRectangle(br, rc)
                        g.DrawRectangle(pen, rc.X, rc.Y, rc.Width, rc.Height)
                    End If
                End Using
            Next
            For Each l As ClientAssembly.tLine In aLine
                If l.bDeleted Or l.bHidden Or (l.DoNotPrint And Not bScreen) Then Continue For
                Using pen As New Pen(Color.FromArgb(l.bdcolor Or &HFF000000), Math.Max(1, l.BDWidth))
                    ' Line styles other than Custom are cast to DashStyle by their number; Custom
                    ' keeps the pen's solid default.
                    If l.oStyle <> ClientAssembly.eLineStyle.Custom Then pen.DashStyle = CType(l.oStyle, DashStyle)
                    g.DrawLine(pen, l.x, l.y, l.x2, l.y2)
                End Using
            Next
            For Each t As ClientAssembly.tTextLabel In aText
                If t.bDeleted Or t.bHidden Or (t.DoNotPrint And Not bScreen) Then Continue For
                Using f As Font = MakeFont(t.sNodeFont, t.iFontSize, t.iFontstyle), br As New SolidBrush(Color.FromArgb(t.iColor Or &HFF000000))
                    g.DrawString(t.sText & "", f, br, t.rect, MakeFormat(t.hAlign, t.vAlign))
                End Using
            Next
        End If
        ' Fields are drawn even without the template, so data-only printing still shows their
        ' values.
        For i As Integer = 0 To UBound(aFillText)
            Dim ft As ClientAssembly.tFillText = aFillText(i)
            If ft.bDeleted Or ft.bHidden Or (ft.DoNotPrint And Not bScreen) Then Continue For
            ' The field background is filled only once a colour has been set (EBackColor).
            If ft.BackColorChanged Then
                Using br As New SolidBrush(Color.FromArgb(ft.BackColor))
                    g.FillRectangle(br, ft.rect)
                End Using
            End If
            If bScreen Then
                ' Required fields without text are framed red, others light steel blue.
                Dim c As Color = If(ft.Required AndAlso Len(ft.sText) = 0, Color.Red, Color.LightSteelBlue)
                Using pen As New Pen(c)
                    g.DrawRectangle(pen, ft.rect.X, ft.rect.Y, ft.rect.Width, ft.rect.Height)
                End Using
            End If
            ' With bText off, or fields hidden, backgrounds and frames are still drawn but no
            ' values.
            If Not bText Or m_HideDataFields Then Continue For
            ' The field's own colour wins; otherwise blue when bPrintBlue, else black.
            Dim fore As Color = If(ft.ForeColorChanged, Color.FromArgb(ft.ForeColor), If(bPrintBlue, Color.Blue, Color.Black))
            Using br As New SolidBrush(fore), pen As New Pen(fore, 2)
                Select Case ft.oControlType
                    Case ClientAssembly.eControlType.oCheck, ClientAssembly.eControlType.oRadio
                        ' A checked box or radio is drawn as an X inset 2 units from its frame.
                        If ft.sText = "1" Then
                            Dim r As RectangleF = ft.rect
                            r.Inflate(-2, -2)
                            g.DrawLine(pen, r.Left, r.Top, r.Right, r.Bottom)
                            g.DrawLine(pen, r.Left, r.Bottom, r.Right, r.Top)
                        End If
                    ' Signature, ink and invisible fields draw no text.
                    Case ClientAssembly.eControlType.oSignature, ClientAssembly.eControlType.PicInk, ClientAssembly.eControlType.oInvisible
                    Case Else
                        Using f As Font = MakeFont(ft.sNodeFont, ft.iFontSize, ft.iFontstyle)
                            Dim sf As StringFormat = MakeFormat(ft.hAlign, ft.vAlign)
                            ' Text stays on one line unless the field wraps or is multi-line.
                            If Not (ft.WrapText Or ft.oControlType = ClientAssembly.eControlType.oMultiLineText) Then sf.FormatFlags = StringFormatFlags.NoWrap
                            g.DrawString(ft.sText & "", f, br, ft.rect, sf)
                        End Using
                End Select
            End Using
        Next
        ' g is already in page units, so the ink is drawn unscaled.
        Dim rnd As New Microsoft.Ink.Renderer
        ' Page ink is drawn only when asked for; signature ink always is.
        If bInk AndAlso Panel1.Ink.Strokes.Count > 0 Then rnd.Draw(g, Panel1.Ink.Strokes)
        If SigInk.Strokes.Count > 0 Then rnd.Draw(g, SigInk.Strokes)
    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        ' Nothing is drawn before a document is loaded.
        If domDoc Is Nothing Then Exit Sub
        Dim st As Drawing2D.GraphicsState = e.Graphics.Save
        ' Scaled to the zoom so page units match the panel, and the state is restored for later
        ' painting.
        e.Graphics.ScaleTransform(iDenominator, iDenominator)
        ' Screen drawing: no background, page ink left to the panel, field frames on.
        DrawPage(e.Graphics, False, True, True, False, True)
        e.Graphics.Restore(st)
    End Sub

    ''' <summary>
    ''' The current page as a picture, fScale times the page units.
    ''' </summary>
    Private Function RenderPage(ByVal fScale As Single) As Bitmap
        Dim sz As SizeF = PageSize
        ' Scale 2 gives 1700 x 2200 pixels at 200 dpi, still 8.5 x 11 inches.
        Dim bmp As New Bitmap(CInt(sz.Width * fScale), CInt(sz.Height * fScale))
        bmp.SetResolution(100 * fScale, 100 * fScale)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.ScaleTransform(fScale, fScale)
            ' Full drawing with background and ink, and without the on-screen field frames.
            DrawPage(g, True, True, True, True, False)
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' Without a file name the page is drawn again on screen. With one, the current page is
    ''' written to it as a picture whose type follows the extension (jpg, png, bmp, gif, tif).
    ''' </summary>
    Public Sub LoadFromStructure(Optional ByVal g As Graphics = Nothing, Optional ByVal sFile As String = "")
        If Len(sFile) = 0 Then
            RefreshForm()
            Exit Sub
        End If
        Dim fmt As Imaging.ImageFormat
        ' The extension is compared in lower case; anything unlisted, such as ".jpg", is saved as
        ' JPEG.
        Select Case LCase(Path.GetExtension(sFile))
            Case ".png" : fmt = Imaging.ImageFormat.Png
            Case ".bmp" : fmt = Imaging.ImageFormat.Bmp
            Case ".gif" : fmt = Imaging.ImageFormat.Gif
            Case ".tif", ".tiff" : fmt = Imaging.ImageFormat.Tiff
            Case Else : fmt = Imaging.ImageFormat.Jpeg
        End Select
        ' Scale 1: 850 x 1100 pixels for a portrait page.
        Using bmp As Bitmap = RenderPage(1)
            bmp.Save(sFile, fmt)
        End Using
        ' The host is told only when a picture file was written.
        If ABC IsNot Nothing Then ABC.ImageFormSavedCall(sFile)
    End Sub

    Public Sub RefreshForm() Implements AInterfaces.IHost.RefreshForm
        Panel1.Invalidate()
    End Sub

    ''' <summary>
    ''' Shows the page at scale inewDenominator (1 = 850 x 1100 pixels).
    ''' </summary>
    Public Sub Zoom(ByVal inewDenominator As Single, Optional ByVal RefreshScreen As Boolean = True)
        ' A zero or negative scale leaves the zoom unchanged.
        If inewDenominator <= 0 Then Exit Sub
        iDenominator = inewDenominator
        Dim sz As SizeF = PageSize
        ' At 1.25, a portrait page gives a panel 1062 x 1375 (CInt rounds 1062.5 to even).
        Panel1.Size = New Size(CInt(sz.Width * iDenominator), CInt(sz.Height * iDenominator))
        ' Panel2 is 10 pixels larger each way, as a margin around the page.
        Panel2.Size = New Size(Panel1.Width + 10, Panel1.Height + 10)
        ' Ink is kept in page units; the picture shows and collects it at this scale.
        Panel1.Renderer = New Microsoft.Ink.Renderer
        Panel1.Renderer.Scale(iDenominator, iDenominator)
        ' Scroll ranges follow the new page size.
        SetScrollBarMaximums()
        ' ReadXMLT and SetUpForm pass False and skip moving editors and telling the host.
        If RefreshScreen Then
            PlaceEditors()
            RefreshForm()
            If ABC IsNot Nothing Then ABC.FormZoomedSub(iDenominator)
        End If
    End Sub

    ''' <summary>
    ''' The page's size in printer units (hundredths of an inch) at the current scale.
    ''' </summary>
    Public Function PrintableArea() As RectangleF
        Dim sz As SizeF = PageSize
        ' With the page at 100 units per inch, the size at scale 1 is also in hundredths of an
        ' inch: 850 x 1100.
        Return New RectangleF(0, 0, sz.Width * iDenominator, sz.Height * iDenominator)
    End Function

    ''' <summary>
    ''' Prints the current page into a print job. A page taller than the paper goes out in two
    ''' halves (PrintingBottomHalf). After a page the next is made current on the following call,
    ''' and HasMorePages says whether one remains. bDataOnly prints only the values (pre-printed
    ''' paper); bText, bShapes and bImages choose what is printed; bInk adds the page's ink.
    ''' </summary>
    Public Sub PrintFromStructure(ByVal e As PrintPageEventArgs, ByVal bDataOnly As Boolean, ByVal bText As Boolean, ByVal bShapes As Boolean, ByVal bImages As Boolean, ByVal bNoInk As Boolean, ByVal ParamArray bReserved() As Boolean)
        ' The next page is loaded at the start of the next PrintPage call, so the page just
        ' printed stays current until the job asks for more.
        If m_PrintAdvance Then
            m_PrintAdvance = False
            SwitchPage(m_PageNumber + 1)
        End If
        Dim g As Graphics = e.Graphics
        Dim st As Drawing2D.GraphicsState = g.Save
        Dim area As RectangleF = e.PageSettings.PrintableArea
        ' In landscape the printable area's sides are swapped to match the paper.
        If e.PageSettings.Landscape Then area = New RectangleF(area.Y, area.X, area.Height, area.Width)
        ' The printed height follows the zoom: at 1.25 a portrait page is 1375 hundredths of an
        ' inch, taller than a letter sheet's printable area, so it goes out in halves.
        Dim h As Single = PageSize.Height * iDenominator
        Dim bTwoHalves As Boolean = h > area.Height
        ' For the bottom half, the drawing is moved up by half the page.
        If PrintingBottomHalf Then g.TranslateTransform(0, -h / 2)
        ' Each half is clipped to its own half of the page, plus one unit, so the halves do not
        ' repeat.
        If bTwoHalves Then g.SetClip(New RectangleF(0, If(PrintingBottomHalf, h / 2, 0), area.Width, h / 2 + 1))
        g.ScaleTransform(iDenominator, iDenominator)
        ' Data-only printing leaves the template out so values land on pre-printed paper.
        If bDataOnly Then
            DrawPage(g, False, False, bText, Not bNoInk, False)
        Else
            ' Shapes or images bring in the whole template, labels and lines included; with
            ' neither, only fields are printed.
            If bShapes Or bImages Then DrawPage(g, False, True, bText, Not bNoInk, False) Else DrawPage(g, False, False, bText, Not bNoInk, False)
        End If
        g.Restore(st)
        ' After a top half, the same page is printed again as its bottom half.
        If bTwoHalves And Not PrintingBottomHalf Then
            PrintingBottomHalf = True
            e.HasMorePages = True
            Exit Sub
        End If
        PrintingBottomHalf = False
        ' More pages follow until the last page, and m_PrintAdvance moves to the next one on the
        ' next call.
        If m_PageNumber < Pages Then
            m_PrintAdvance = True
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub

    ''' <summary>
    ''' Writes the document as PDF: all pages (iPage 0) or page iPage. With a document given the
    ''' pages are added to it and nothing is saved.
    ''' </summary>
    Public Sub MakePDF(ByVal sFilename As String, Optional ByVal iPage As Integer = 0, Optional ByVal pdfDoc As PdfSharp.Pdf.PdfDocument = Nothing)
        WritePDF(sFilename, iPage, pdfDoc, Imaging.ImageFormat.Png)
    End Sub

    ''' <summary>
    ''' As MakePDF with the pages held as JPEG pictures (smaller files).
    ''' </summary>
    Public Sub MakePDFJPG(ByVal sFilename As String)
        WritePDF(sFilename, 0, Nothing, Imaging.ImageFormat.Jpeg)
    End Sub

    Private Sub WritePDF(ByVal sFilename As String, ByVal iPage As Integer, ByVal pdfDoc As PdfSharp.Pdf.PdfDocument, ByVal fmt As Imaging.ImageFormat)
        ' Adds to the given document, or makes a new one that is saved at the end.
        Dim pdf As PdfSharp.Pdf.PdfDocument = If(pdfDoc, New PdfSharp.Pdf.PdfDocument)
        ' The page shown before export, brought back afterwards.
        Dim cur As Integer = m_PageNumber
        Dim first As Integer = If(iPage > 0, iPage, 1)
        Dim last As Integer = If(iPage > 0, iPage, Pages)
        ' Typing is stored first, so SwitchPage's StorePageData keeps it.
        SaveFilltext(False, False, False)
        For p As Integer = first To last
            ' No scripts or events while pages are switched for export; for the current page this
            ' does nothing.
            SwitchPage(p)
            Dim pg As PdfSharp.Pdf.PdfPage = pdf.AddPage
            ' 100 page units are one inch, 72 points.
            pg.Width = PdfSharp.Drawing.XUnit.FromPoint(PageSize.Width * 0.72)
            ' 1100 units give 792 points and 850 give 612, a letter-size page.
            pg.Height = PdfSharp.Drawing.XUnit.FromPoint(PageSize.Height * 0.72)
            ' Rendered at twice the page units (200 dpi) so the picture stays sharp in the PDF.
            Using bmp As Bitmap = RenderPage(2), ms As New MemoryStream
                bmp.Save(ms, fmt)
                ms.Position = 0
                Using xg As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(pg), xi As PdfSharp.Drawing.XImage = PdfSharp.Drawing.XImage.FromStream(ms)
                    ' The picture fills the whole PDF page.
                    xg.DrawImage(xi, 0, 0, pg.Width.Point, pg.Height.Point)
                End Using
            End Using
        Next
        ' The page that was showing before the export is made current again.
        SwitchPage(cur)
        ' A caller's document is left for the caller to save.
        If pdfDoc Is Nothing Then pdf.Save(sFilename)
    End Sub
#End Region

#Region "Filling in"
    ''' <summary>
    ''' x and y are page units; with overlapping fields, the lowest index wins.
    ''' </summary>
    Private Function FieldAt(ByVal x As Single, ByVal y As Single) As Integer
        For i As Integer = 0 To UBound(aFillText)
            If Not aFillText(i).bDeleted AndAlso Not aFillText(i).bHidden AndAlso aFillText(i).rect.Contains(x, y) Then Return i
        Next
        Return -1
    End Function

    Private Function ScreenRect(ByVal r As RectangleF) As Rectangle
        ' Page units to panel pixels: at 1.25, a field at x 100 starts at pixel 125.
        Return Rectangle.Round(New RectangleF(r.X * iDenominator, r.Y * iDenominator, r.Width * iDenominator, r.Height * iDenominator))
    End Function

    Private Sub Panel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseDown
        ' When the pen writes ink, a click selects nothing except in tab-order mode.
        If Panel1.InkEnabled And m_InkMode <> ClientAssembly.Ink_Mode.TabOrder Then Exit Sub
        SelectABox(e.X, e.Y, -1, True)
    End Sub

    ''' <summary>
    ''' Makes a field current: the one at screen point (x, y), or field index when index is 0 or
    ''' more. A click toggles a check box; a drop-down field shows its picklist; other fields
    ''' get the input box when keyboard entry is on. In TabOrder mode a click gives the field the
    ''' next tab index (iTabIndex).
    ''' </summary>
    Public Sub SelectABox(ByVal x As Single, ByVal y As Single, ByVal index As Integer, ByVal bFocus As Boolean)
        Dim bClick As Boolean = index < 0
        ' Panel pixels are divided by the zoom to get page units.
        If bClick Then index = FieldAt(x / iDenominator, y / iDenominator)
        ' The field being left is stored before another becomes current.
        SaveFilltext(True, False, False)
        If index < 0 Or index > UBound(aFillText) Then Exit Sub
        If m_InkMode = ClientAssembly.Ink_Mode.TabOrder Then
            ' In tab-order mode each click numbers the field and selects nothing.
            aFillText(index).iTabIndex = iTabIndex
            iTabIndex += 1
            bDirty = True
            RefreshForm()
            Exit Sub
        End If
        ' Current field is set before host events and scripts, so they see it through
        ' CurrentIndex.
        m_CurrentIndex = index
        If ABC IsNot Nothing Then ABC.ElementGotFocusSub(index, aFillText(index).Alias & "")
        If m_Script IsNot Nothing Then
            m_Script.ElementGotFocus(index)
            ' ElementClickedScript runs only for clicks, not for index selections.
            If bClick Then m_Script.ElementClickedScript(index)
        End If
        ' Focus events are still raised for locked fields, but they are not edited.
        If m_FormLocked Or aFillText(index).LockedField Then Exit Sub
        Select Case aFillText(index).oControlType
            Case ClientAssembly.eControlType.oCheck
                If bClick Then
                    ' The old value is pushed before the toggle so UndoStuff can bring it back.
                    PushUndo(index)
                    ' A click flips "1" and "0".
                    SetFieldValue(index, If(aFillText(index).sText = "1", "0", "1"), True)
                    RefreshForm()
                End If
            Case ClientAssembly.eControlType.oCombo, ClientAssembly.eControlType.oDataCombo, ClientAssembly.eControlType.oShortList
                ' The list's target field is kept in DownArrow.Tag for ListBox_Click and
                ' DownArrow_Click.
                DownArrow.Tag = index
                ShowList(index)
            ' Signature, ink and button fields get focus but no editor.
            Case ClientAssembly.eControlType.oSignature, ClientAssembly.eControlType.PicInk, ClientAssembly.eControlType.oButton
            Case Else
                If m_KeyboardMode Or m_InkMode = ClientAssembly.Ink_Mode.KeyBoard Then
                    ' The value before editing is saved for UndoStuff.
                    PushUndo(index)
                    InputText.Multiline = aFillText(index).oControlType = ClientAssembly.eControlType.oMultiLineText Or aFillText(index).WrapText
                    InputText.Text = aFillText(index).sText & ""
                    PlaceEditors()
                    InputText.Visible = True
                    If ABC IsNot Nothing Then ABC.InputTextVisibleHandler(True, index)
                    If bFocus Then InputText.Focus()
                End If
        End Select
    End Sub

    Private Sub PlaceEditors()
        ' With no current field, the editors stay where they were.
        If m_CurrentIndex < 0 Or m_CurrentIndex > UBound(aFillText) Then Exit Sub
        Dim r As Rectangle = ScreenRect(aFillText(m_CurrentIndex).rect)
        InputText.Bounds = r
        ' The list opens below the field, at least 150 pixels wide and 120 high.
        ListBox.SetBounds(r.X, r.Bottom, Math.Max(r.Width, 150), 120)
        DownArrow.Location = New Point(r.Right, r.Y)
    End Sub

    Private Sub ShowList(ByVal index As Integer)
        ListBox.Items.Clear()
        ' A field whose picklist name matches no picklist shows no list.
        Dim k As Integer = PicklistItems(PicklistName(index))
        If k < 0 Then Exit Sub
        For r As Integer = 0 To allPicklists(k).Count - 1
            ListBox.Items.Add(allPicklists(k).Displaytext(r))
        Next
        PlaceEditors()
        ListBox.Visible = True
        DownArrow.Visible = True
        ListBox.BringToFront()
        If ABC IsNot Nothing Then ABC.ListboxVisibleHandler(True, index)
    End Sub

    Private Sub ListBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox.Click
        Dim index As Integer = CInt(DownArrow.Tag)
        If ListBox.SelectedIndex < 0 Or index < 0 Then Exit Sub
        Dim k As Integer = PicklistItems(PicklistName(index))
        PushUndo(index)
        ' The code is set before the value, so ElementChanged already sees the new code.
        If k >= 0 Then aFillText(index).sCode = allPicklists(k).Code1(ListBox.SelectedIndex) & ""
        SetFieldValue(index, ListBox.SelectedItem.ToString, True)
        ListBox.Visible = False
        If ABC IsNot Nothing Then ABC.ListboxVisibleHandler(False, index)
        RefreshForm()
    End Sub

    Private Sub DownArrow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DownArrow.Click
        ' DownArrow toggles the list of the field kept in its Tag.
        If IsNumeric(DownArrow.Tag) AndAlso CInt(DownArrow.Tag) >= 0 Then
            If ListBox.Visible Then ListBox.Visible = False Else ShowList(CInt(DownArrow.Tag))
        End If
    End Sub

    Private Sub InputText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles InputText.TextChanged
        ' The host follows typing only while the input box is showing for a field.
        If m_CurrentIndex >= 0 And InputText.Visible And ABC IsNot Nothing Then ABC.InputTextChangedSub(m_CurrentIndex, aFillText(m_CurrentIndex).Alias & "", InputText.Text)
    End Sub

    Private Sub InputText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles InputText.KeyDown
        ' Tab, or Enter in a single-line box, stores the value; Shift moves backwards.
        If e.KeyCode = Keys.Tab Or (e.KeyCode = Keys.Enter And Not InputText.Multiline) Then
            e.SuppressKeyPress = True
            SaveFilltext(True, Not e.Shift, e.Shift)
        ElseIf e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            ' Escape hides the box without storing what was typed.
            InputText.Visible = False
            m_CurrentIndex = -1
        End If
    End Sub

    Private Sub InputText_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles InputText.Leave
        ' Leaving the box stores its text.
        SaveFilltext(True, False, False)
    End Sub

    ''' <summary>
    ''' Stores what was typed into the current field (raising ElementChanged and ElementLostFocus).
    ''' bHide hides the input box; bNext/bPrevious move on in tab order.
    ''' </summary>
    Public Sub SaveFilltext(ByVal bHide As Boolean, ByVal bNext As Boolean, ByVal bPrevious As Boolean)
        Dim index As Integer = m_CurrentIndex
        If index < 0 Or index > UBound(aFillText) Then Exit Sub
        ' The box's text is stored only while it is showing, so a later call after hiding does not
        ' overwrite the value.
        If InputText.Visible Then SetFieldValue(index, InputText.Text, True)
        If bHide Then
            If InputText.Visible And ABC IsNot Nothing Then ABC.InputTextVisibleHandler(False, index)
            InputText.Visible = False
            ListBox.Visible = False
            DownArrow.Visible = False
            ' After hiding, no field is current.
            m_CurrentIndex = -1
        End If
        ' Lost-focus events are raised even when the box stays open.
        If ABC IsNot Nothing Then ABC.ElementLostFocusSub(index, aFillText(index).Alias & "")
        If m_Script IsNot Nothing Then m_Script.ElementLostFocus(index)
        RefreshForm()
        If bNext Or bPrevious Then
            ' Moving on selects the next field through SelectABox, which stores and raises events
            ' again.
            Dim nxt As Integer = NextInTabOrder(index, bNext)
            If nxt >= 0 Then SelectABox(0, 0, nxt, True)
        End If
    End Sub

    Private Function NextInTabOrder(ByVal index As Integer, ByVal bForward As Boolean) As Integer
        ' An explicit next field wins when moving forward. Its value 0 means none, so field 0 is
        ' never an explicit target.
        If bForward AndAlso aFillText(index).iNextControlIndex > 0 AndAlso aFillText(index).iNextControlIndex <= UBound(aFillText) Then Return aFillText(index).iNextControlIndex
        Dim order As List(Of Integer) = TabOrder()
        Dim k As Integer = order.IndexOf(index) + If(bForward, 1, -1)
        ' No wrap-around: past the first or last field, nothing is selected.
        If k < 0 Or k >= order.Count Then Return -1
        Return order(k)
    End Function

    Private Function TabOrder() As List(Of Integer)
        Dim order As New List(Of Integer)
        For i As Integer = 0 To UBound(aFillText)
            If Not aFillText(i).bDeleted And Not aFillText(i).bHidden Then order.Add(i)
        Next
        ' Equal tab indexes keep index order.
        order.Sort(Function(a, b) If(aFillText(a).iTabIndex <> aFillText(b).iTabIndex, aFillText(a).iTabIndex.CompareTo(aFillText(b).iTabIndex), a.CompareTo(b)))
        Return order
    End Function

    ''' <summary>
    ''' Numbers the fields top to bottom, left to right (rows 10 units apart).
    ''' </summary>
    Public Sub AutoSetTabOrder()
        Dim order As New List(Of Integer)
        For i As Integer = 0 To UBound(aFillText)
            If Not aFillText(i).bDeleted Then order.Add(i)
        Next
        order.Sort(Function(a, b)
                       ' Rows are rect.Y / 10 rounded, so fields at y 96 and 104 are on the same
                       ' row and are ordered by x.
                       Dim ya As Integer = CInt(aFillText(a).rect.Y / 10), yb As Integer = CInt(aFillText(b).rect.Y / 10)
                       If ya <> yb Then Return ya.CompareTo(yb)
                       Return aFillText(a).rect.X.CompareTo(aFillText(b).rect.X)
                   End Function)
        For k As Integer = 0 To order.Count - 1
            aFillText(order(k)).iTabIndex = k + 1
            ' The last field gets 0, no explicit next field, so NextInTabOrder falls back to the
            ' sorted order there.
            aFillText(order(k)).iNextControlIndex = If(k < order.Count - 1, order(k + 1), 0)
        Next
        bDirty = True
    End Sub

    Private Sub PushUndo(ByVal index As Integer)
        m_Undo.Push(index & "|" & aFillText(index).sText)
    End Sub

    ''' <summary>
    ''' Gives back a field's value from before its last edit; returns how many undo steps remain.
    ''' </summary>
    Public Function UndoStuff() As Integer
        If m_Undo.Count = 0 Then Return 0
        ' Split into two parts at the first "|".
        Dim s() As String = m_Undo.Pop.Split(New Char() {"|"c}, 2)
        Dim index As Integer = CInt(s(0))
        ' bForce sets locked fields too, and the restored value raises events like any edit.
        If index <= UBound(aFillText) Then SetFieldValue(index, s(1), True, True)
        ' An open editor on the same field shows the restored value.
        If InputText.Visible And index = m_CurrentIndex Then InputText.Text = s(1)
        RefreshForm()
        Return m_Undo.Count
    End Function

    Public Sub CopyStuff()
        ' Selected text in the input box first, else the current field's whole value.
        If InputText.Visible AndAlso InputText.SelectionLength > 0 Then
            m_Clipboard = InputText.SelectedText
        ElseIf m_CurrentIndex >= 0 Then
            m_Clipboard = aFillText(m_CurrentIndex).sText & ""
        Else
            Exit Sub
        End If
        Try
            ' The system clipboard can refuse access; m_Clipboard still keeps the text.
            Clipboard.SetText(m_Clipboard)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub PasteStuff()
        Dim s As String = m_Clipboard
        Try
            ' System clipboard text wins over the kept copy when it can be read.
            If Clipboard.ContainsText Then s = Clipboard.GetText
        Catch ex As Exception
        End Try
        If InputText.Visible Then
            ' With the box open, the text replaces its selection; it is stored only when the box
            ' is saved.
            InputText.SelectedText = s
        ElseIf m_CurrentIndex >= 0 Then
            PushUndo(m_CurrentIndex)
            SetFieldValue(m_CurrentIndex, s, True)
            RefreshForm()
        End If
    End Sub

    ''' <summary>
    ''' A red banner over the form (scanner checks); HideWarning removes it.
    ''' </summary>
    Public Sub ShowWarning(ByVal sTitle As String, ByVal sMessage As String, ByVal c As Color)
        ' Title and message on two lines.
        lblWarning.Text = sTitle & vbCrLf & sMessage
        lblWarning.BackColor = c
        lblWarning.Visible = True
        lblWarning.BringToFront()
    End Sub

    Public Sub HideWarning()
        lblWarning.Visible = False
    End Sub

    Private Sub Buttons_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveReturn.VisibleChanged, btnCancelReturn.VisibleChanged, btnNew.VisibleChanged, Button1.VisibleChanged
        ' The button panel shows while any of its buttons does.
        pnlButtons.Visible = btnSaveReturn.Visible Or btnCancelReturn.Visible Or btnNew.Visible Or Button1.Visible
    End Sub

    ''' <summary>
    ''' Save and return: the record is saved and its key goes back into the calling form's field.
    ''' </summary>
    Private Sub btnSaveReturn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveReturn.Click
        ' The record is saved first, so PKID is the key handed back.
        SaveDBData()
        If oCallingForm IsNot Nothing AndAlso oCallingIndex >= 0 AndAlso oCallingIndex <= UBound(oCallingForm.aFillText) Then
            oCallingForm.aFillText(oCallingIndex).sCode = PKID
            ' Written through ES, so the calling form's locks and events apply.
            oCallingForm.ES(oCallingIndex) = Me.Text
        End If
        ReturnToCaller()
    End Sub

    Private Sub btnCancelReturn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelReturn.Click
        ReturnToCaller()
    End Sub

    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click
        PKID = "0"
        ClearTheForm(True, False)
    End Sub

    Private Sub ReturnToCaller()
        ' This window is hidden, not closed, so it can be shown again.
        Active = False
        Hide()
        If oCallingForm IsNot Nothing Then
            oCallingForm.Show()
            oCallingForm.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Closes the document without asking (batch processing).
    ''' </summary>
    Public Sub CloseTheForm()
        ' Dirty is cleared so FormClosing does not ask to save.
        bDirty = False
        Active = False
        Close()
    End Sub

    Private Sub xmlForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim bCancel As Boolean
        ' A script's cancel stops only closes started by the user.
        If m_Script IsNot Nothing Then m_Script.FormClosingScript(bCancel)
        If bCancel And e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Exit Sub
        End If
        ' Unsaved changes are offered for saving unless the host shuts down or asked not to.
        If bDirty AndAlso MyMDIForm IsNot Nothing AndAlso Not MyMDIForm.ForceClose AndAlso Not MyMDIForm.DoNotPromptForSave Then
            Select Case MsgBox("Save the changes to " & Me.Text & "?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "Close")
                Case MsgBoxResult.Yes
                    MyMDIForm.SaveTheForm(Me)
                    ' A refused or cancelled save leaves the document dirty: it stays open with its input.
                    If bDirty Then e.Cancel = True : Exit Sub
                Case MsgBoxResult.Cancel
                    e.Cancel = True
                    Exit Sub
            End Select
        End If
        Active = False
        ' The module's and the main window's current form are cleared only when they point at this
        ' form.
        If frmxml Is Me Then frmxml = Nothing
        If MyMDIForm IsNot Nothing AndAlso MyMDIForm.MYfrmxml Is Me Then MyMDIForm.MYfrmxml = Nothing
        If ABC IsNot Nothing Then ABC.FormClosedSub(MyFileName)
    End Sub
#End Region

#Region "Scrolling"
    Public Sub SetScrollBarMaximums()
        ' A scroll bar's value reaches only Maximum - LargeChange + 1, so LargeChange is added
        ' back. Panel2 1385 high, view 800 and LargeChange 10 give a Maximum of 595.
        VScrollBar1.Maximum = Math.Max(0, Panel2.Height - pnlView.ClientSize.Height + VScrollBar1.LargeChange)
        HScrollBar1.Maximum = Math.Max(0, Panel2.Width - pnlView.ClientSize.Width + HScrollBar1.LargeChange)
        VScrollBar1.Enabled = Panel2.Height > pnlView.ClientSize.Height
        HScrollBar1.Enabled = Panel2.Width > pnlView.ClientSize.Width
    End Sub

    Public Sub SetScrollOptions(ByVal bCenter As Boolean)
        m_CenterScroll = bCenter
        hScroll2()
        vScroll2()
    End Sub

    Public Sub vScroll2()
        If Panel2.Height <= pnlView.ClientSize.Height Then
            ' A page that fits is centred or put at the top; \ is integer division.
            Panel2.Top = If(m_CenterScroll, (pnlView.ClientSize.Height - Panel2.Height) \ 2, 0)
        Else
            ' The offset never passes the page's end, even if the bar's value does.
            Panel2.Top = -Math.Min(VScrollBar1.Value, Panel2.Height - pnlView.ClientSize.Height)
        End If
    End Sub

    Public Sub hScroll2()
        If Panel2.Width <= pnlView.ClientSize.Width Then
            Panel2.Left = If(m_CenterScroll, (pnlView.ClientSize.Width - Panel2.Width) \ 2, 0)
        Else
            Panel2.Left = -Math.Min(HScrollBar1.Value, Panel2.Width - pnlView.ClientSize.Width)
        End If
    End Sub

    Private Sub VScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
        vScroll2()
    End Sub

    Private Sub HScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll
        hScroll2()
    End Sub

    ''' <summary>
    ''' Lays the page out again after the main window moved or was resized.
    ''' </summary>
    Public Sub ResizeTransparent()
        SetScrollBarMaximums()
        vScroll2()
        hScroll2()
    End Sub

    Private Sub xmlForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ResizeTransparent()
    End Sub
#End Region

#Region "Ink"
    ''' <summary>
    ''' Field under the last stroke, or -1; RecoTimer_Tick recognises into it.
    ''' </summary>
    Private m_StrokeField As Integer = -1

    ''' <summary>
    ''' How the pen works on the page; keyboard mode turns the page's ink off.
    ''' </summary>
    Public Property InkMode() As ClientAssembly.Ink_Mode
        Get
            Return m_InkMode
        End Get
        Set(ByVal Value As ClientAssembly.Ink_Mode)
            m_InkMode = Value
            SetupInkCollector()
        End Set
    End Property

    Public Sub SetupInkCollector()
        Select Case m_InkMode
            ' These modes use the pen for selecting, not writing; other modes write unless the
            ' form is locked.
            Case ClientAssembly.Ink_Mode.KeyBoard, ClientAssembly.Ink_Mode.TabOrder, ClientAssembly.Ink_Mode.FieldLinking, ClientAssembly.Ink_Mode.LockForSignature
                Panel1.InkEnabled = False
            Case Else
                Panel1.InkEnabled = Not m_FormLocked
        End Select
    End Sub

    ''' <summary>
    ''' A stroke on the page: the document is changed, the host hears InkWritten, and the field
    ''' under the stroke is recognised when the pen rests (RecoTimer).
    ''' </summary>
    Private Sub Panel1_Stroke(ByVal sender As Object, ByVal e As Microsoft.Ink.InkCollectorStrokeEventArgs) Handles Panel1.Stroke
        bDirty = True
        If ABC IsNot Nothing Then ABC.InkWrittenSub()
        Dim bb As Rectangle = e.Stroke.GetBoundingBox
        ' The field under the centre of the stroke's bounding box.
        m_StrokeField = FieldAt(bb.X + bb.Width / 2.0F, bb.Y + bb.Height / 2.0F)
        If m_StrokeField >= 0 And m_InkMode = ClientAssembly.Ink_Mode.Recognize Then
            ' Restarting the timer delays recognition while strokes keep coming.
            RecoTimer.Stop()
            RecoTimer.Start()
        End If
    End Sub

    Private Sub RecoTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RecoTimer.Tick
        RecoTimer.Stop()
        If m_StrokeField < 0 Or m_StrokeField > UBound(aFillText) Then Exit Sub
        ' Strokes at least 50% inside the field's rectangle are recognised.
        DoReco(m_StrokeField, Panel1.Ink.HitTest(Rectangle.Round(aFillText(m_StrokeField).rect), 50))
    End Sub

    ''' <summary>
    ''' Puts the text recognised from strokes into field IDX and tells the host (InkRecognized).
    ''' </summary>
    Public Sub DoReco(ByVal IDX As Integer, ByVal strokes As Microsoft.Ink.Strokes)
        If IDX < 0 Or IDX > UBound(aFillText) Or strokes Is Nothing Then Exit Sub
        ' DoingReco stays True until recognition ends, even if it fails.
        DoingReco = True
        Try
            ' Strokes.ToString gives the recognised text.
            Dim s As String = strokes.ToString & ""
            If Len(s) > 0 Then
                PushUndo(IDX)
                SetFieldValue(IDX, s, True)
                ' HasInk marks the field as written by pen.
                aFillText(IDX).HasInk = 1
            End If
            ' The host is told even when nothing was recognised.
            If ABC IsNot Nothing Then ABC.InkRecognizedSub(IDX, aFillText(IDX).Alias & "", s)
        Finally
            DoingReco = False
        End Try
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Puts a library shape's strokes on the page, into the current field's box when one is
    ''' current, else at the top left.
    ''' </summary>
    Public Sub ImportShape(ByVal strokes As Microsoft.Ink.Strokes)
        ' Without a current field, the shape goes into a 100 x 100 box at (10, 10).
        Dim r As Rectangle = New Rectangle(10, 10, 100, 100)
        If m_CurrentIndex >= 0 Then r = Rectangle.Round(aFillText(m_CurrentIndex).rect)
        Panel1.Ink.AddStrokesAtRectangle(strokes, r)
        bDirty = True
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Keeps the page's ink as a library shape (sText.inkshape beside the program), in the form
    ''' the shape editor writes.
    ''' </summary>
    Public Sub SaveShape(ByVal sText As String)
        If Panel1.Ink.Strokes.Count = 0 Then Exit Sub
        ' The ink is saved as base64 text and then base64-encoded again for the element.
        Dim b() As Byte = Panel1.Ink.Save(Microsoft.Ink.PersistenceFormat.Base64InkSerializedFormat)
        Dim doc As New XmlDocument
        doc.AppendChild(doc.CreateElement("inkshape")).InnerText = Convert.ToBase64String(b)
        ' Written next to the program, as "<sText>.inkshape".
        doc.Save(Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), sText & ".inkshape"))
    End Sub

    ''' <summary>
    ''' Ends any selection on the page: the current field and its editors are let go.
    ''' </summary>
    Public Sub ClearInkSelection()
        SaveFilltext(True, False, False)
        RefreshForm()
    End Sub
#End Region

#Region "Form designer tools"
    ''' <summary>
    ''' Writes the element arrays back into the current page's template (designer changes and
    ''' the look scripts give fields are kept with the document). Values stay in Data.
    ''' </summary>
    Private Sub StorePageTemplate()
        Dim pg As XmlElement = PageNode(m_PageNumber)
        ' A page built on copypage has no template of its own and is left alone.
        If pg Is Nothing OrElse pg.HasAttribute("copypage") Then Exit Sub
        Dim imgs As XmlNodeList = pg.SelectNodes("image")
        ' The embedded pictures are read first, by position, because the elements are removed
        ' below.
        Dim sImg(imgs.Count - 1) As String
        For k As Integer = 0 To imgs.Count - 1
            sImg(k) = imgs(k).InnerText
        Next
        For Each sName As String In New String() {"filltext", "label", "line", "rect", "image"}
            ' Every template element is removed; Data and other children stay.
            For Each nd As XmlNode In pg.SelectNodes(sName)
                pg.RemoveChild(nd)
            Next
        Next
        Dim before As XmlNode = pg.SelectSingleNode("Data")
        ' New elements go before Data, so the template precedes the values.
        Dim add = Sub(sName As String, o As Object)
                      Dim el As XmlElement = domDoc.CreateElement(sName)
                      WriteFields(el, o)
                      If before Is Nothing Then pg.AppendChild(el) Else pg.InsertBefore(el, before)
                  End Sub
        For Each ft As ClientAssembly.tFillText In aFillText
            If ft.bDeleted Then Continue For
            ' ft is a copy of the array entry, so clearing values here writes a template without
            ' values and leaves aFillText as it was.
            ft.sText = Nothing : ft.sCode = Nothing : ft.sOrigVal = Nothing : ft.bDirty = False : ft.bSaved = False
            add("filltext", ft)
        Next
        For Each t As ClientAssembly.tTextLabel In aText
            If Not t.bDeleted Then add("label", t)
        Next
        For Each l As ClientAssembly.tLine In aLine
            If Not l.bDeleted Then add("line", l)
        Next
        For Each r As ClientAssembly.tRectangle In aRect
            If Not r.bDeleted Then add("rect", r)
        Next
        For k As Integer = 0 To UBound(aImage)
            If aImage(k).bDeleted Then Continue For
            add("image", aImage(k))
            ' The image element just added.
            Dim el As XmlElement = pg.SelectNodes("image")(pg.SelectNodes("image").Count - 1)
            ' Pictures from data are kept only in Data.
            If aImage(k).Dynamic Then Continue For
            ' The original embedded picture is reused by position; otherwise a picture not from a
            ' file is embedded as PNG.
            If k <= UBound(sImg) AndAlso Len(sImg(k)) > 0 Then
                el.InnerText = sImg(k)
            ElseIf aImage(k).Image IsNot Nothing AndAlso Len(aImage(k).FileName) = 0 Then
                el.InnerText = ImageToBase64(aImage(k).Image)
            End If
        Next
        ' White is the default and writes no attribute.
        If m_BackColor <> Color.White Then pg.SetAttribute("bgcolor", m_BackColor.ToArgb.ToString) Else pg.RemoveAttribute("bgcolor")
    End Sub

    Private Sub SetBackground(ByVal c As Color)
        ' The colour is saved into the template by StorePageTemplate.
        m_BackColor = c
        Panel1.BackColor = c
        bDirty = True
        RefreshForm()
    End Sub

    Public Sub MakeRed()
        SetBackground(Color.MistyRose)
    End Sub

    Public Sub MakeGreen()
        SetBackground(Color.Honeydew)
    End Sub

    Public Sub MakeBlue()
        SetBackground(Color.AliceBlue)
    End Sub

    Public Sub MakeFuchsia()
        SetBackground(Color.LavenderBlush)
    End Sub

    ''' <summary>
    ''' The picture lines are found in: the page's background picture, else the temporary one.
    ''' </summary>
    Private Function LineSource() As Bitmap
        ' The page's own picture, else the temporary one in memory, else its file.
        Dim img As Image = If(Panel1.Image, imTempBackGround)
        If img Is Nothing AndAlso Len(TempBackGroundFileName) > 0 AndAlso File.Exists(TempBackGroundFileName) Then img = Image.FromFile(TempBackGroundFileName)
        If img Is Nothing Then Return Nothing
        ' A copy, so the caller's Using disposes it and not the source.
        Return New Bitmap(img)
    End Function

    Private Sub AddLine(ByVal x As Single, ByVal y As Single, ByVal x2 As Single, ByVal y2 As Single)
        ' When the only entry is the deleted placeholder, the new line takes index 0.
        Dim n As Integer = UBound(aLine) + 1
        If n = 1 AndAlso aLine(0).bDeleted Then n = 0
        ReDim Preserve aLine(n)
        ' New lines are 1 unit wide.
        aLine(n) = New ClientAssembly.tLine With {.x = x, .y = y, .x2 = x2, .y2 = y2, .BDWidth = 1}
        bDirty = True
    End Sub

    ''' <summary>
    ''' Turns dark runs of at least iMinLength pixels in the background picture into lines
    ''' (MakeHorzLines rows, MakeVertLines columns).
    ''' </summary>
    Public Sub MakeHorzLines(ByVal iMinLength As Integer)
        FindLines(iMinLength, True)
    End Sub

    Public Sub MakeVertLines(ByVal iMinLength As Integer)
        FindLines(iMinLength, False)
    End Sub

    Private Sub FindLines(ByVal iMinLength As Integer, ByVal bHorz As Boolean)
        Using bmp As Bitmap = LineSource()
            If bmp Is Nothing Then Exit Sub
            ' Pixels to page units: a picture 1700 pixels wide gives fx 0.5.
            Dim fx As Single = PageSize.Width / bmp.Width, fy As Single = PageSize.Height / bmp.Height
            Dim outer As Integer = If(bHorz, bmp.Height, bmp.Width), inner As Integer = If(bHorz, bmp.Width, bmp.Height)
            For a As Integer = 0 To outer - 1
                Dim start As Integer = -1
                ' Running to inner inclusive closes a dark run that reaches the edge.
                For b As Integer = 0 To inner
                    Dim dark As Boolean = False
                    If b < inner Then
                        Dim c As Color = If(bHorz, bmp.GetPixel(b, a), bmp.GetPixel(a, b))
                        ' A pixel counts as dark when its brightness is below 0.5.
                        dark = c.GetBrightness < 0.5
                    End If
                    If dark And start < 0 Then start = b
                    If Not dark And start >= 0 Then
                        ' Length is in pixels, before scaling: with iMinLength 50, a run of 49
                        ' pixels is dropped.
                        If b - start >= iMinLength Then
                            If bHorz Then AddLine(start * fx, a * fy, b * fx, a * fy) Else AddLine(a * fx, start * fy, a * fx, b * fy)
                        End If
                        start = -1
                    End If
                Next
            Next
        End Using
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Merges lines found on neighbouring rows (or columns) that overlap into one line each.
    ''' </summary>
    Public Sub FixHorzLines()
        MergeLines(True)
    End Sub

    Public Sub FixVertLines()
        MergeLines(False)
    End Sub

    Private Sub MergeLines(ByVal bHorz As Boolean)
        For a As Integer = 0 To UBound(aLine)
            ' Only lines that are exactly horizontal (or vertical) are merged.
            If aLine(a).bDeleted OrElse (bHorz And aLine(a).y <> aLine(a).y2) OrElse (Not bHorz And aLine(a).x <> aLine(a).x2) Then Continue For
            For b As Integer = a + 1 To UBound(aLine)
                If aLine(b).bDeleted Then Continue For
                If bHorz Then
                    ' A line within 3 units across that touches or overlaps the other's span joins
                    ' it.
                    If aLine(b).y <> aLine(b).y2 OrElse Math.Abs(aLine(b).y - aLine(a).y) > 3 OrElse aLine(b).x > aLine(a).x2 OrElse aLine(b).x2 < aLine(a).x Then Continue For
                    aLine(a).x = Math.Min(aLine(a).x, aLine(b).x) : aLine(a).x2 = Math.Max(aLine(a).x2, aLine(b).x2)
                Else
                    If aLine(b).x <> aLine(b).x2 OrElse Math.Abs(aLine(b).x - aLine(a).x) > 3 OrElse aLine(b).y > aLine(a).y2 OrElse aLine(b).y2 < aLine(a).y Then Continue For
                    aLine(a).y = Math.Min(aLine(a).y, aLine(b).y) : aLine(a).y2 = Math.Max(aLine(a).y2, aLine(b).y2)
                End If
                ' The merged line is marked deleted; a grows, so later lines can still join it.
                aLine(b).bDeleted = True
            Next
        Next
        bDirty = True
        RefreshForm()
    End Sub

    ''' <summary>
    ''' Small square boxes on the page (rect elements 6 to 30 units, nearly square) become check
    ''' box fields.
    ''' </summary>
    Public Sub MakeCheckBoxes()
        For Each r As ClientAssembly.tRectangle In aRect
            ' Boxes 6 to 30 units wide, with width and height within 3 of each other.
            If r.bDeleted Or r.w < 6 Or r.w > 30 Or Math.Abs(r.w - r.h) > 3 Then Continue For
            Dim rc As New RectangleF(r.x, r.y, r.w, r.h)
            ' A box that already has a field at its centre is skipped.
            If FieldAt(rc.X + rc.Width / 2, rc.Y + rc.Height / 2) >= 0 Then Continue For
            Dim n As Integer = UBound(aFillText) + 1
            ' The placeholder is replaced when it is the only entry.
            If n = 1 AndAlso aFillText(0).bDeleted Then n = 0
            ReDim Preserve aFillText(n)
            ' Centred check box fields with no alias; AliasFromCaption can name them.
            aFillText(n) = New ClientAssembly.tFillText With {.rect = rc, .oControlType = ClientAssembly.eControlType.oCheck, .hAlign = StringAlignment.Center, .vAlign = StringAlignment.Center}
        Next
        ' New fields get captions straight away.
        FindCaptionAreas()
        bDirty = True
    End Sub

    ''' <summary>
    ''' Writes the page as an ASP.NET web form (sPageName with .aspx, beside the document): the
    ''' page picture as background and an input per field, posted to sURL; sEmail gets a mail
    ''' link, the options add a login panel, a download link, a view link, a grid link and
    ''' signature areas.
    ''' </summary>
    Public Sub CreateWebFormASP(ByVal sPageName As String, ByVal sTitle As String, ByVal bRequireLogin As Boolean, ByVal bDownload As Boolean, ByVal bViewPage As Boolean, ByVal bGridPage As Boolean, ByVal sEmail As String, ByVal sURL As String, ByVal sExtra As String, ByVal bSignatureClear As Boolean, ByVal bSignatureBackground As Boolean)
        ' Beside the document, or in the program's documents folder when there is none.
        Dim sDir As String = If(Len(MyFileName) > 0, Path.GetDirectoryName(MyFileName), GetMyDocumentsJalnoLorPath())
        Dim sBase As String = Path.GetFileNameWithoutExtension(sPageName)
        ' Values written into the page are HTML-encoded; Nothing becomes "".
        Dim enc As Func(Of String, String) = Function(x) System.Net.WebUtility.HtmlEncode(x & "")
        Using bmp As Bitmap = RenderPage(1)
            ' The page picture is rendered at scale 1, 850 x 1100 pixels.
            bmp.Save(Path.Combine(sDir, sBase & ".png"), Imaging.ImageFormat.Png)
        End Using
        Dim sb As New System.Text.StringBuilder
        sb.AppendLine("<%@ Page Language=""VB"" %>")
        sb.AppendLine("<html><head><title>" & enc(sTitle) & "</title></head><body>")
        sb.AppendLine("<form id=""form1"" runat=""server"" method=""post"" action=""" & enc(sURL) & """>")
        If bRequireLogin Then sb.AppendLine("<div>User <input name=""user"" /> Password <input name=""password"" type=""password"" /></div>")
        ' The page area matches the picture in pixels.
        sb.AppendLine("<div style=""position:relative;width:" & PageSize.Width & "px;height:" & PageSize.Height & "px;background-image:url('" & sBase & ".png')"">")
        For i As Integer = 0 To UBound(aFillText)
            Dim ft As ClientAssembly.tFillText = aFillText(i)
            If ft.bDeleted Or ft.bHidden Then Continue For
            ' Positions are written with invariant culture, so decimals always use ".".
            Dim sPos As String = String.Format(CultureInfo.InvariantCulture, "position:absolute;left:{0}px;top:{1}px;width:{2}px;height:{3}px", ft.rect.X, ft.rect.Y, ft.rect.Width, ft.rect.Height)
            ' A field without alias is named "f" plus its index, like "f3".
            Dim sName As String = If(Len(ft.Alias) > 0, ft.Alias, "f" & i)
            Select Case ft.oControlType
                Case ClientAssembly.eControlType.oCheck
                    ' A check box is checked only when the value is "1".
                    sb.AppendLine("<input type=""checkbox"" name=""" & enc(sName) & """ style=""" & sPos & """" & If(ft.sText = "1", " checked", "") & " />")
                Case ClientAssembly.eControlType.oSignature
                    ' Signature fields become canvases; the options add a white background and a
                    ' Clear button.
                    sb.AppendLine("<canvas id=""" & enc(sName) & """ style=""" & sPos & If(bSignatureBackground, ";background:white", "") & """></canvas>" & If(bSignatureClear, "<button type=""button"" onclick=""var c=document.getElementById('" & enc(sName) & "');c.getContext('2d').clearRect(0,0,c.width,c.height)"">Clear</button>", ""))
                Case ClientAssembly.eControlType.oMultiLineText
                    sb.AppendLine("<textarea name=""" & enc(sName) & """ style=""" & sPos & """>" & enc(ft.sText) & "</textarea>")
                Case Else
                    sb.AppendLine("<input name=""" & enc(sName) & """ value=""" & enc(ft.sText) & """ style=""" & sPos & """ />")
            End Select
        Next
        sb.AppendLine("</div><input type=""submit"" value=""Submit"" />")
        If bDownload Then sb.AppendLine("<a href=""" & enc(GetShortFilename(MyFileName)) & """>Download</a>")
        If bViewPage Then sb.AppendLine("<a href=""" & enc(sBase) & ".png"">View</a>")
        If bGridPage Then sb.AppendLine("<a href=""" & enc(sBase) & "_grid.aspx"">Grid</a>")
        If Len(sEmail) > 0 Then sb.AppendLine("<a href=""mailto:" & enc(sEmail) & """>" & enc(sEmail) & "</a>")
        ' sExtra is written as given, so it can carry its own markup.
        sb.AppendLine(sExtra & "</form></body></html>")
        ' The page is written as "<sPageName>.aspx".
        File.WriteAllText(Path.Combine(sDir, sBase & ".aspx"), sb.ToString)
        ' A window given in aspxForm shows what was created.
        If aspxForm IsNot Nothing Then aspxForm.Text = "Created " & sBase & ".aspx"
    End Sub
#End Region
End Class
