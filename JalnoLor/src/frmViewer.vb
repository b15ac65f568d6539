' Holds the state of a viewer form: the loaded XML document and file name, separate Ink
' collections, page counters, zoom values, lock and dirty flags, and arrays of layout items,
' together with its designer controls. The constructor calls InitializeComponent before anything
' else, and Dispose releases the components container before handing off to the base form. With
' Option Compare Text, string comparisons made with = and Like in this file ignore case.
Option Compare Text

Imports System.Xml

Partial Friend Class frmViewer
    Inherits System.Windows.Forms.Form

    Public Lastcol As Integer = -1
    Public FileName As String
    Private CurrentPath As String
    ''' <summary>
    ''' Each Ink field below is created together with the form, so strokes of different kinds sit in
    ''' separate collections and none of them starts as Nothing.
    ''' </summary>
    Public FastInk As New Microsoft.Ink.Ink
    Public domDoc As XmlDocument
    Public bLoaded As Boolean
    Public DefaultZoomLevel As Single
    ''' <summary>
    ''' Arrays declared without a size stay Nothing until they are given bounds with ReDim, so
    ''' calling UBound on one before that throws instead of returning an empty range.
    ''' </summary>
    Public aFastStrokes() As tFastStrokes
    Public SigInk As New Microsoft.Ink.Ink
    Public HiLighter As New Microsoft.Ink.Ink
    Public CorrectionInk As New Microsoft.Ink.Ink
    Public TaskInk As New Microsoft.Ink.Ink
    Public DrawingInk As New Microsoft.Ink.Ink
    Public FYIInk As New Microsoft.Ink.Ink
    ''' <summary>
    ''' Pages and m_PageNumber both start at 1, so page numbering is one-based and a new form counts
    ''' as having one page.
    ''' </summary>
    Public Pages As Integer = 1
    Public m_PageNumber As Integer = 1
    Public TrialForm As Boolean
    Public imTempBackGround As Image
    Public TempBackGroundFileName As String
    ''' <summary>
    ''' Starting at 1 rather than 0 means that dividing by iDenominator before any other value is
    ''' assigned leaves the dividend unchanged, for example 40 / 1 = 40.
    ''' </summary>
    Public iDenominator As Single = 1
    Public PictureLoaded As Boolean
    ''' <summary>
    ''' Like aFastStrokes, these layout arrays hold Nothing until they are sized.
    ''' </summary>
    Public mFont() As tFont
    Public aMasterBox() As tMasterBox
    Public aImage() As ClientAssembly.tImage
    Public aText() As ClientAssembly.tTextLabel
    Public aFillText() As ClientAssembly.tFillText
    Public aFootNote() As tFootNote
    Public aLine() As ClientAssembly.tLine
    Public aRect() As ClientAssembly.tRectangle
    Public Landscape As Integer = 0
    Public bFormLocked As Boolean
    Public bDirty As Boolean
    Private bRepaint As Boolean
    Private bPainting As Boolean
    Public DLLReferences() As String

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ExpTree1 As ExpTreeLib.ExpTree
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Modified As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents pnlBottom As Panel
    Friend WithEvents pnlRight As Panel
    Friend WithEvents pnlLeft As Panel
    Friend WithEvents Panel1 As Microsoft.Ink.InkPicture
    Friend WithEvents btnPrevious As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnZoomIn As System.Windows.Forms.Button
    Friend WithEvents btnZoomOut As System.Windows.Forms.Button
    Friend WithEvents BtnExport As System.Windows.Forms.Button
    Friend WithEvents btnFillOut As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents btnImportData As System.Windows.Forms.Button
    Friend WithEvents btnUpload As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlPages As System.Windows.Forms.Panel
    Friend WithEvents txtPageNumber As System.Windows.Forms.TextBox
    Friend WithEvents btnNextPage As System.Windows.Forms.Button
    Friend WithEvents btnPreviousPage As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnAddPage As System.Windows.Forms.Button
    Friend WithEvents btnOutlook As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents txtFilter As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True, meaning Dispose was called
        ' directly and not from the finalizer.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call comes last and runs whether or not disposing is True, so the form's own
        ' resources are always passed to Form.Dispose.
        MyBase.Dispose(disposing)
    End Sub
End Class
