' Declares the instance state of the main form: the Windows Forms controls, menus, toolbar
' buttons, timers, dialogs and ink surfaces it hosts, plus working data such as XML documents,
' images, string arrays, ink word lists and Outlook interop objects. Option Compare Text makes any
' string comparison written here (=, <>, Like, InStr) case-insensitive, using the current
' culture's text order, so "ABC" and "abc" compare equal. The controls are declared WithEvents, so
' a method of the class can bind to their events with a Handles clause, and assigning a new object
' to one of these fields moves those handlers to it. No field is initialized here: Booleans start
' False, numbers start at 0, and every object, array and string reference starts as Nothing until
' class code assigns it.
Option Compare Text

Imports System.Threading
Imports System.IO
Imports System.Net.Mail
Imports System.Xml
Imports System.Runtime.InteropServices
Imports JalnoLor.ModStructures


Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form

#Region "Declarations"

    ''' <summary>
    ''' These five values are unsigned 32-bit fields that start at 0. UInteger holds the full
    ''' unsigned range, so a value above Integer.MaxValue fits without a sign conversion or overflow
    ''' on assignment.
    ''' </summary>
    Public _Handler_WM_RAW_DATA As UInteger
    Public _Handler_WM_ISCP_FRAME As UInteger
    Public _Handler_WM_EFFICIENCY_DATA As UInteger
    Public _Handler_WM_MULTIFRAME_IN_PROGRESS As UInteger
    Public _Handler_WM_LOWLEVEL As UInteger


    ''' <summary>
    ''' Public fields are reachable from any assembly that holds a reference to the form. Friend
    ''' fields, such as the next one, are reachable only inside this assembly.
    ''' </summary>
    Public BarCodeIndex As Integer
    Friend AutoReco As Boolean
    ''' <summary>
    ''' Both the XmlDocument and the XmlElement below are Nothing until assigned, so any member that
    ''' reads them before they are set throws a NullReferenceException unless it first checks for
    ''' Nothing.
    ''' </summary>
    Public ioGlobalDoc As XmlDocument


    Public ioDataElem As XmlElement
    ''' <summary>
    ''' Private fields like this one are visible only to members of this class, so nothing outside
    ''' the class can change them.
    ''' </summary>
    Private Waiting As Boolean
    Private tvExpanding As Boolean

    ''' <summary>
    ''' A Date field defaults to Date.MinValue, so an elapsed time measured from it before it is set
    ''' yields a very large span rather than zero.
    ''' </summary>
    Private TimerStartTime As Date
    Friend GlobalImage As Image
    Friend LogoImage As Image
    Public FormsProcessed As Integer
    Public LastFormInBatch As Boolean
    Friend MyPatientFolder As String
    ''' <summary>
    ''' This array is Nothing until it is created or sized with ReDim. UBound, Length or For Each on
    ''' it before then throws, so code should check for Nothing before walking it. The same holds
    ''' for every array field below.
    ''' </summary>
    Friend ShortCuts() As tShortCut
    Private MagStripeText As String
    Private BarCodeText As String
    Friend DoNotPromptForSave As Boolean
    Friend FileSystemVisible As Boolean
    Private m_ValueArray() As String
    Private m_Script As String
    Public bEnableEvents As Boolean
    ''' <summary>
    ''' The two XmlDocument and two XmlElement fields are Private and start as Nothing. The two
    ''' Integer counters that follow are Public and start at 0.
    ''' </summary>
    Private errDoc As XmlDocument
    Private errRoot As XmlElement
    Private eventDoc As XmlDocument
    Private eventRoot As XmlElement
    Public iEventNumber As Integer
    Public iErrorMessageNumber As Integer
    ''' <summary>
    ''' Color is a structure whose default is Color.Empty, not black. Until these fields are
    ''' assigned, IsEmpty is True, and drawing with them gives no visible color.
    ''' </summary>
    Public ExpandBoxColor As Color
    Public AfterColonColor As Color
    Public PrintHasMorePages As Boolean
    ''' <summary>The household that the next page of a batch print takes (oSCH index).</summary>
    Private iBatchRecord As Integer
    Public LogitechXOffset As Integer
    Public LogitechYOffset As Integer
    Public iTitleText As Integer
    ''' <summary>
    ''' A Char array, like the String arrays near it, holds no elements until class code sizes or
    ''' assigns it.
    ''' </summary>
    Public sChar() As Char
    Public InvRequestID As String
    Public sPathBack() As String
    Private m_InkMode As Ink_Mode

    Public G() As String
    Public lastnode As TreeNode
    Private SuperBillFileName As String

#Region "Autocomplete"
    ''' <summary>
    ''' The trailing underscore joins the attribute to the declaration on the next line, so each
    ''' ComVisible(False) covers only its own field. It keeps that member hidden from COM clients
    ''' even when the class itself is exposed to COM.
    ''' </summary>
    <ComVisible(False)> _
    Friend oLastNameWordlist As Microsoft.Ink.WordList
    <ComVisible(False)> _
    Friend oFirstNameWordlist As Microsoft.Ink.WordList
    <ComVisible(False)> _
    Friend oStreetNameWordlist As Microsoft.Ink.WordList

    ''' <summary>
    ''' These three flags start False. Each carries the same ComVisible(False) attribute, joined
    ''' through the line continuation, as the word lists above.
    ''' </summary>
    <ComVisible(False)> _
    Friend bLastnameWordListLoaded As Boolean
    <ComVisible(False)> _
    Friend bFirstnameWordListLoaded As Boolean
    <ComVisible(False)> _
    Friend bStreetNameWordListLoaded As Boolean
#End Region

    ''' <summary>
    ''' The fRotateForm field is Nothing until an instance of frmRotate is created and assigned to
    ''' it.
    ''' </summary>
    Friend fRotateForm As frmRotate
    ''' <summary>
    ''' Variables used for Mobile attachments
    ''' </summary>
    ''' <remarks></remarks>
    Private bSavingAttachment As Boolean
    Private sCurrentAttachment As String
    Private sDragData As String
    Public DraggedNode As TreeNode
    Private bMouseDown As Boolean
    ''' <summary>
    ''' These Integer coordinates start at 0, alongside the Boolean mouse-button flag declared just
    ''' above.
    ''' </summary>
    Private xMouse As Integer
    Private yMouse As Integer
    ''' <summary>
    ''' This Color array is Nothing until sized, so indexing it before that throws.
    ''' </summary>
    Friend cColor() As Color
    Public MapHTML As String

    Friend allPicklists() As ModStructures.tPicklist
    ''' <summary>
    ''' Both fields hold COM objects through the Office interop assemblies, which must be installed
    ''' for these types to load. While a field still holds a reference, the underlying Outlook
    ''' object is not released. It is freed only after the field is cleared and the runtime wrapper
    ''' is collected, or when Marshal.ReleaseComObject is called.
    ''' </summary>
    Private oBatchOutlook As Microsoft.Office.Interop.Outlook.Application
    Private oBatchMailitem As Microsoft.Office.Interop.Outlook.MailItem

    Friend BottomRightToolButtonEnabled As Boolean

    Public UserName As String
    Public FolderID As String
    Public DBSaveMode As Boolean
    ''' <summary>
    ''' These Boolean fields, together with ForceClose below, start False.
    ''' </summary>
    Public DoNotClose As Boolean
    Public SDKDoNotClose As Boolean


    Public sCopy() As String
    Public AutoIncrementor As String
    Public CommonPhrase As String
    ''' <summary>
    ''' The frmPhrase field is Nothing until a frmPhrases instance is assigned to it.
    ''' </summary>
    Friend frmPhrase As frmPhrases

    Public ForceClose As Boolean

#End Region

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' The context menus and menu items declared from here on are Friend, so code anywhere in this
    ''' assembly can reach them. Their Click and Popup events can be handled through Handles clauses
    ''' because the fields are WithEvents.
    ''' </summary>
    Friend WithEvents CMLinkedForms As System.Windows.Forms.ContextMenu
    Friend WithEvents CMShapeLibrary As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuAddGroupToLibrary As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHideLibrary As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCenterScroll As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so Tick handlers can touch
    ''' controls without Invoke. A timer does nothing until it is enabled or started, and a long
    ''' Tick handler blocks the form while it runs.
    ''' </summary>
    Friend WithEvents TimerOutlook As System.Windows.Forms.Timer
    Friend WithEvents TimerClosing As System.Windows.Forms.Timer
    Friend WithEvents mnuConfigureOfficeEmail As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDutch As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPortugues As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuShowKeyboardInEditPanel As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDataPopups As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNumericFields As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTextFields As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEnableCyberpad As System.Windows.Forms.MenuItem
    Friend WithEvents chkPinFavorites As System.Windows.Forms.CheckBox
    Friend WithEvents ImageListPins As System.Windows.Forms.ImageList
    Friend WithEvents chkRecycleForm As System.Windows.Forms.CheckBox
    Friend WithEvents chkHideTemplates As System.Windows.Forms.CheckBox
    Friend WithEvents mnuManageShortcuts As System.Windows.Forms.MenuItem
    Friend WithEvents mnuStopLearning As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFF1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFF2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFF3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFF4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLargeDropDownButtons As System.Windows.Forms.MenuItem
    Friend WithEvents mnuViewForm1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuViewForm2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuViewForm3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuViewForm4 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A ToolBarButton raises no click event of its own. Clicks arrive through the owning ToolBar's
    ''' ButtonClick event, whose arguments carry the button, so handlers compare e.Button with these
    ''' fields to tell the buttons apart.
    ''' </summary>
    Friend WithEvents tbText As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton11 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton12 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton14 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton15 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton16 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton17 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton18 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton19 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton20 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton21 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton22 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton23 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton24 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton25 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton26 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton27 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton28 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton29 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton30 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton31 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton32 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton33 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton34 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton35 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton36 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton37 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton38 As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents FavoriteForms As System.Windows.Forms.ToolBarButton
    Friend WithEvents Save As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbSaveClear As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbHilighter As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbSignature As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnInputPanel As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnFastEntry As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbKeyBoard As System.Windows.Forms.ToolBarButton
    Friend WithEvents Search As System.Windows.Forms.ToolBarButton
    Friend WithEvents FolderSearch As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbReturn As System.Windows.Forms.ToolBarButton
    Friend WithEvents Send As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnReturn As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnInkToText As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnTextToInk As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbNight As System.Windows.Forms.ToolBarButton
    Friend WithEvents Eraser As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbCorrection As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbPhrases As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbConfidence As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbBack As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbFlipPlan As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbFullScreen As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbAutoIncrement As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents FormDesigner As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbHide As System.Windows.Forms.ToolBarButton
    Friend WithEvents FavoriteForm As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbMacro As System.Windows.Forms.ToolBarButton
    Friend WithEvents LinkedForms As System.Windows.Forms.ToolBarButton
    Friend WithEvents FavoriteForm1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents FavoriteForm2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents FavoriteForm3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents FavoriteForm4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Billing As System.Windows.Forms.ToolBarButton
    Friend WithEvents CloseTheForm As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuViewCloseTheForm As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTabOrderAuto As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTabOrderManual As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLinkNameFieldName As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCreateWebFormParent As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHTML As System.Windows.Forms.MenuItem
    Friend WithEvents mnuASPX As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSalesForceSettings As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDisableAutoScroll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBatchProcessor As System.Windows.Forms.MenuItem
    Friend WithEvents BatchProcess As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuBatchProcessing As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' FavoritePath is a Public String that starts as Nothing. It sits among the control fields but
    ''' is not a control.
    ''' </summary>
    Public FavoritePath As String
    ''' <summary>
    ''' Components added to this container, such as timers and image lists, are disposed when the
    ''' container is disposed. A component left out of it must be disposed by other means.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
#End Region

    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A PrintDocument raises PrintPage once for each page. A handler that sets e.HasMorePages to
    ''' True asks for another PrintPage call, and leaving it False ends the print job after the
    ''' current page.
    ''' </summary>
    Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    ''' <summary>
    ''' A Splitter resizes the control docked just before it in z-order. Changing the docking order
    ''' of the panels and trees therefore changes which control each splitter drags.
    ''' </summary>
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter3 As System.Windows.Forms.Splitter
    Friend WithEvents tvCases As System.Windows.Forms.TreeView

    Friend WithEvents chkAutoAdd As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents tvColumns As System.Windows.Forms.TreeView
    ''' <summary>
    ''' Radio buttons uncheck each other automatically only when they share the same parent
    ''' container, so these four and rbFK below form one exclusive group only if they sit in the
    ''' same container.
    ''' </summary>
    Friend WithEvents rbBoolean As System.Windows.Forms.RadioButton
    Friend WithEvents rbNumber As System.Windows.Forms.RadioButton
    Friend WithEvents rbString As System.Windows.Forms.RadioButton
    Friend WithEvents rbDate As System.Windows.Forms.RadioButton
    Friend WithEvents btnNewTable As System.Windows.Forms.Button
    ''' <summary>
    ''' A TextBox Text property returns an empty string rather than Nothing. Numeric input read from
    ''' these boxes still needs parsing that can fail on non-digit text.
    ''' </summary>
    Friend WithEvents txtColLength As System.Windows.Forms.TextBox
    Friend WithEvents txtColPrefix As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnSelectAll As System.Windows.Forms.Button
    Friend WithEvents btnSelectNone As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter6 As System.Windows.Forms.Splitter
    Friend WithEvents SplitterTop As System.Windows.Forms.Splitter

    Friend WithEvents LargeIcons As System.Windows.Forms.ImageList
    Friend WithEvents OpenPictureDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents rbFK As System.Windows.Forms.RadioButton
    Friend WithEvents CMCases As System.Windows.Forms.ContextMenu

    ''' <summary>
    ''' Both dialogs change their Font or Color properties only when ShowDialog returns
    ''' DialogResult.OK, so code should test that result before reading them.
    ''' </summary>
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog

    Friend WithEvents cmFavorites As System.Windows.Forms.ContextMenu
    ''' <summary>
    ''' This ToolBar raises ButtonClick for the drawing buttons declared after it, as described for
    ''' the other toolbar buttons above.
    ''' </summary>
    Friend WithEvents tbDrawing As System.Windows.Forms.ToolBar

    Friend WithEvents btnSmall As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnLarge As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnSelect As System.Windows.Forms.ToolBarButton

    ''' <summary>
    ''' There are fifteen color buttons, btnColor1 through btnColor15. Each one, like every toolbar
    ''' button, reports its clicks only through its owning toolbar.
    ''' </summary>
    Friend WithEvents btnColor1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnColor2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnColor3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnColor4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnColor5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnColor6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnColor7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnColor8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnColor9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnColor10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnColor11 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnColor12 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnColor13 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnColor14 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnColor15 As System.Windows.Forms.ToolBarButton

    Friend WithEvents btnStraight As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnRectangles As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnFree As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnCircles As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnDotToDot As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnSaveInk As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnShapes As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnJoinShapes As System.Windows.Forms.ToolBarButton
    Friend WithEvents CMRotate As System.Windows.Forms.ContextMenu
    Friend WithEvents btnRotate As System.Windows.Forms.ToolBarButton

    Friend WithEvents btnGrid As System.Windows.Forms.ToolBarButton
    Friend WithEvents Splitter5 As System.Windows.Forms.Splitter
    Friend WithEvents SplitterShapes As System.Windows.Forms.Splitter
    ''' <summary>
    ''' InkShapeTimer and ExpandNodeTimer, declared below, follow the same Tick rules as the other
    ''' Windows Forms timers: they fire on the UI thread only while enabled.
    ''' </summary>
    Friend WithEvents InkShapeTimer As System.Windows.Forms.Timer
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents pnlInkShapes As System.Windows.Forms.Panel
    ''' <summary>
    ''' Dragging a VScrollBar reaches at most Maximum minus LargeChange plus 1, not Maximum itself.
    ''' A range computed for scrolling must add LargeChange minus 1 if the last item is to be
    ''' reachable.
    ''' </summary>
    Friend WithEvents VScrollShapes As System.Windows.Forms.VScrollBar
    Friend WithEvents btnCut As System.Windows.Forms.ToolBarButton
    Friend WithEvents ExpandNodeTimer As System.Windows.Forms.Timer

    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtColSuffix As System.Windows.Forms.TextBox
    Friend WithEvents FrmXMLTimer As System.Windows.Forms.Timer

    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents pnlPages As System.Windows.Forms.Panel
    Friend WithEvents txtPageNumber As System.Windows.Forms.TextBox
    Friend WithEvents btnPreviousPage As System.Windows.Forms.Button
    Friend WithEvents btnNextPage As System.Windows.Forms.Button
    Friend WithEvents tvFavorites As System.Windows.Forms.TreeView
    Friend WithEvents tbEraser As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkPageLock As System.Windows.Forms.CheckBox
    Friend WithEvents CMAutoEraser As System.Windows.Forms.ContextMenu
    Friend WithEvents CMAutoNumber As System.Windows.Forms.ContextMenu
    Friend WithEvents cmPenThickness As System.Windows.Forms.ContextMenu
    Friend WithEvents btnNewColumn As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents AttachmentTimer As System.Windows.Forms.Timer

    Friend WithEvents btnDeleteColumn As System.Windows.Forms.Button
    ''' <summary>
    ''' InkPicture is a picture control from the Microsoft.Ink library that collects pen strokes.
    ''' Declaring it WithEvents lets class methods handle its stroke events with Handles clauses.
    ''' </summary>
    Friend WithEvents InkShapes As Microsoft.Ink.InkPicture

    ''' <summary>
    ''' Timer1 behaves like the other Windows Forms timers and raises Tick only while it is enabled.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' The menu items from here to the end raise Click when chosen. Because they are WithEvents, a
    ''' Handles clause can bind each one, or several in one clause, to a class method.
    ''' </summary>
    Friend WithEvents mnuDelete2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCopy2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPaste2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewFolder2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSetRootFolder2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSetRootFolder As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRefreshTemplateTree As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRefreshFolderTree As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' These two labels show text only. By default a Label takes no focus and raises no input
    ''' events that the form relies on.
    ''' </summary>
    Friend WithEvents lblTemplateLibrary As System.Windows.Forms.Label
    Friend WithEvents lblCustomerDocuments As System.Windows.Forms.Label
    Friend WithEvents mnuExportDatatoCurrentForm As System.Windows.Forms.MenuItem
    Friend WithEvents mnuViewTrackingReport As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem42 As System.Windows.Forms.MenuItem

End Class
