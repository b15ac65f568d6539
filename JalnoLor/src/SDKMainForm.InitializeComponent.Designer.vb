Option Strict Off
Option Explicit On

Imports System.IO
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.Devices
Imports Microsoft.VisualBasic
Imports System.Collections
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.Diagnostics
Imports System.ServiceProcess
Imports Microsoft.Ink
Imports System.Threading
Imports System.ComponentModel
Imports System.Net.Mail
Imports System.Web
Imports System.Xml
Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim MenuItem41 As System.Windows.Forms.MenuItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SDKMainForm))
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Current Work Queue", 7, 7)
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Favorites", 116, 116)
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Pages", 0, 0)
        Me.mnuExpandBoxEnabled = New System.Windows.Forms.MenuItem
        Me.mnuExpandBoxColor = New System.Windows.Forms.MenuItem
        Me.mnuExpandBoxHeight = New System.Windows.Forms.MenuItem
        Me.mnuExpandBoxWidth = New System.Windows.Forms.MenuItem
        Me.mnuShowBorder = New System.Windows.Forms.MenuItem
        Me.mnuAlignTop = New System.Windows.Forms.MenuItem
        Me.mnuSemiTransparent = New System.Windows.Forms.MenuItem
        Me.mnuSameHeight = New System.Windows.Forms.MenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.btnDeleteColumn = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnNewColumn = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtColSuffix = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtColPrefix = New System.Windows.Forms.TextBox
        Me.btnNewTable = New System.Windows.Forms.Button
        Me.btnSelectNone = New System.Windows.Forms.Button
        Me.tvColumns = New System.Windows.Forms.TreeView
        Me.cmdAddTable = New System.Windows.Forms.Button
        Me.cmdAddAllColumns = New System.Windows.Forms.Button
        Me.chkAutoAdd = New System.Windows.Forms.CheckBox
        Me.cboTables = New System.Windows.Forms.ComboBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.rbFK = New System.Windows.Forms.RadioButton
        Me.Label14 = New System.Windows.Forms.Label
        Me.rbBoolean = New System.Windows.Forms.RadioButton
        Me.rbNumber = New System.Windows.Forms.RadioButton
        Me.rbString = New System.Windows.Forms.RadioButton
        Me.rbDate = New System.Windows.Forms.RadioButton
        Me.txtColLength = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.btnSelectAll = New System.Windows.Forms.Button
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument
        Me.cmSave = New System.Windows.Forms.ContextMenu
        Me.mnuAutoSave = New System.Windows.Forms.MenuItem
        Me.mnuManualSave = New System.Windows.Forms.MenuItem
        Me.CMInkMode = New System.Windows.Forms.ContextMenu
        Me.mnuFastEntry = New System.Windows.Forms.MenuItem
        Me.mnuInputPanel = New System.Windows.Forms.MenuItem
        Me.mnuOutsideBox = New System.Windows.Forms.MenuItem
        Me.mnuKeyboard = New System.Windows.Forms.MenuItem
        Me.cmSendOutLook = New System.Windows.Forms.ContextMenu
        Me.mnuSendAsActInk = New System.Windows.Forms.MenuItem
        Me.mnuSendAsImage = New System.Windows.Forms.MenuItem
        Me.mnuSendAsPDF = New System.Windows.Forms.MenuItem
        Me.mnuSendAllAaPDFPaskage = New System.Windows.Forms.MenuItem
        Me.cmRecognize = New System.Windows.Forms.ContextMenu
        Me.mnuAutoReco = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.mnuAppendNewInk = New System.Windows.Forms.MenuItem
        Me.cmTextToInk = New System.Windows.Forms.ContextMenu
        Me.mnuTextToInk = New System.Windows.Forms.MenuItem
        Me.mnuUnrecognizable = New System.Windows.Forms.MenuItem
        Me.CMAutoEraser = New System.Windows.Forms.ContextMenu
        Me.mnuToggleEraser = New System.Windows.Forms.MenuItem
        Me.PenColor = New System.Windows.Forms.ContextMenu
        Me.mnuRedPen = New System.Windows.Forms.MenuItem
        Me.mnuBluePen = New System.Windows.Forms.MenuItem
        Me.mnuCyanPen = New System.Windows.Forms.MenuItem
        Me.CMAutoNumber = New System.Windows.Forms.ContextMenu
        Me.mnuToggleAutoNumber = New System.Windows.Forms.MenuItem
        Me.CMLinkedForms = New System.Windows.Forms.ContextMenu
        Me.LargeIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.NewBinderOrPage = New System.Windows.Forms.ContextMenu
        Me.mnuAddBinder = New System.Windows.Forms.MenuItem
        Me.mnuAddPage = New System.Windows.Forms.MenuItem
        Me.AddPageMenu = New System.Windows.Forms.ContextMenu
        Me.mnuViewBlankPage = New System.Windows.Forms.MenuItem
        Me.mnu_AddTemplate = New System.Windows.Forms.MenuItem
        Me.mnuRawXML = New System.Windows.Forms.MenuItem
        Me.mnuAddAttachment = New System.Windows.Forms.MenuItem
        Me.mnuRemovePage = New System.Windows.Forms.MenuItem
        Me.mnuMoveNodeUp = New System.Windows.Forms.MenuItem
        Me.mnuMoveNodeDown = New System.Windows.Forms.MenuItem
        Me.mnuRefreshPageTree = New System.Windows.Forms.MenuItem
        Me.mnuRemoveBinder = New System.Windows.Forms.MenuItem
        Me.mnuConfigureBinder = New System.Windows.Forms.MenuItem
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.MainMenu = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuNewTemplate = New System.Windows.Forms.MenuItem
        Me.mnuOpenTemplate2 = New System.Windows.Forms.MenuItem
        Me.mnuOpenTemplate = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.mnuFileViewer = New System.Windows.Forms.MenuItem
        Me.MenuItem25 = New System.Windows.Forms.MenuItem
        Me.mnuExport = New System.Windows.Forms.MenuItem
        Me.mnuImportData = New System.Windows.Forms.MenuItem
        Me.MenuItem28 = New System.Windows.Forms.MenuItem
        Me.mnuAddFavoriteCategory = New System.Windows.Forms.MenuItem
        Me.mnuSaveFolder = New System.Windows.Forms.MenuItem
        Me.mnuCameraDirectory = New System.Windows.Forms.MenuItem
        Me.mnuMergePhotos = New System.Windows.Forms.MenuItem
        Me.mnuMovePictures = New System.Windows.Forms.MenuItem
        Me.mnuUploadFiles = New System.Windows.Forms.MenuItem
        Me.mnuUploadDownload = New System.Windows.Forms.MenuItem
        Me.mnuEmailForm = New System.Windows.Forms.MenuItem
        Me.mnuEmailAsForm = New System.Windows.Forms.MenuItem
        Me.mnuEmailAsImage = New System.Windows.Forms.MenuItem
        Me.mnuEmailPDF = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.mnuPrint = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.mnuSendEMail = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.mnuSaveTemplate = New System.Windows.Forms.MenuItem
        Me.mnuSaveAsRoot = New System.Windows.Forms.MenuItem
        Me.mnuSaveAs = New System.Windows.Forms.MenuItem
        Me.mnuTiff = New System.Windows.Forms.MenuItem
        Me.mnuPDF = New System.Windows.Forms.MenuItem
        Me.mnuRecentFiles = New System.Windows.Forms.MenuItem
        Me.mnuFile1 = New System.Windows.Forms.MenuItem
        Me.mnuFile2 = New System.Windows.Forms.MenuItem
        Me.mnuFile3 = New System.Windows.Forms.MenuItem
        Me.mnuFile4 = New System.Windows.Forms.MenuItem
        Me.mnuFile5 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.mnuPasswordProtect = New System.Windows.Forms.MenuItem
        Me.mnuLockAllPages = New System.Windows.Forms.MenuItem
        Me.mnuUnLockAllPages = New System.Windows.Forms.MenuItem
        Me.MenuItem38 = New System.Windows.Forms.MenuItem
        Me.mnuLockPage = New System.Windows.Forms.MenuItem
        Me.mnuUnlockPage = New System.Windows.Forms.MenuItem
        Me.MenuItem39 = New System.Windows.Forms.MenuItem
        Me.mnuEncrypt = New System.Windows.Forms.MenuItem
        Me.MenuItem35 = New System.Windows.Forms.MenuItem
        Me.mnuCreateWebFormParent = New System.Windows.Forms.MenuItem
        Me.mnuHTML = New System.Windows.Forms.MenuItem
        Me.mnuASPX = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.mnuEdit = New System.Windows.Forms.MenuItem
        Me.mnuUndo = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.mnuCopy = New System.Windows.Forms.MenuItem
        Me.mnuPaste = New System.Windows.Forms.MenuItem
        Me.mnuDelete = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.mnuView = New System.Windows.Forms.MenuItem
        Me.mnuViewToolBox = New System.Windows.Forms.MenuItem
        Me.mnuCheckStatus = New System.Windows.Forms.MenuItem
        Me.mnuNumberOfCheckPoints = New System.Windows.Forms.MenuItem
        Me.mnuEditPANEL = New System.Windows.Forms.MenuItem
        Me.mnuEditor = New System.Windows.Forms.MenuItem
        Me.mnuFullScreen = New System.Windows.Forms.MenuItem
        Me.mnuAliasName = New System.Windows.Forms.MenuItem
        Me.mnuFieldSchema = New System.Windows.Forms.MenuItem
        Me.mnuViewInputScopes = New System.Windows.Forms.MenuItem
        Me.mnuViewFieldIndex = New System.Windows.Forms.MenuItem
        Me.mnuShowRuler = New System.Windows.Forms.MenuItem
        Me.mnuShowGrid = New System.Windows.Forms.MenuItem
        Me.mnuHideScrollbars = New System.Windows.Forms.MenuItem
        Me.mnuHideToolbar = New System.Windows.Forms.MenuItem
        Me.mnuHideDetails = New System.Windows.Forms.MenuItem
        Me.mnuToolButtons = New System.Windows.Forms.MenuItem
        Me.mnuShowFavoriteTree = New System.Windows.Forms.MenuItem
        Me.mnuShowSave = New System.Windows.Forms.MenuItem
        Me.mnuShowSaveClear = New System.Windows.Forms.MenuItem
        Me.mnuShowClearForm = New System.Windows.Forms.MenuItem
        Me.mnuShowHighlighter = New System.Windows.Forms.MenuItem
        Me.mnuShowPenEntry = New System.Windows.Forms.MenuItem
        Me.mnuShowKeyboard = New System.Windows.Forms.MenuItem
        Me.mnuShowSearch = New System.Windows.Forms.MenuItem
        Me.mnuShowFolderSearch = New System.Windows.Forms.MenuItem
        Me.mnuShowPrint = New System.Windows.Forms.MenuItem
        Me.mnuShowSend = New System.Windows.Forms.MenuItem
        Me.mnuShowInkText = New System.Windows.Forms.MenuItem
        Me.mnuShowTextInk = New System.Windows.Forms.MenuItem
        Me.mnuShowNight = New System.Windows.Forms.MenuItem
        Me.mnuShowEraser = New System.Windows.Forms.MenuItem
        Me.mnuShowColoredPens = New System.Windows.Forms.MenuItem
        Me.mnuShowCommonPhrases = New System.Windows.Forms.MenuItem
        Me.mnuShowConfidence = New System.Windows.Forms.MenuItem
        Me.mnuShowAutoIncrementor = New System.Windows.Forms.MenuItem
        Me.mnuShowDesigner = New System.Windows.Forms.MenuItem
        Me.mnuShowFavoriteForm1 = New System.Windows.Forms.MenuItem
        Me.mnuShowFormula = New System.Windows.Forms.MenuItem
        Me.mnuViewForm1 = New System.Windows.Forms.MenuItem
        Me.mnuViewForm2 = New System.Windows.Forms.MenuItem
        Me.mnuViewForm3 = New System.Windows.Forms.MenuItem
        Me.mnuViewForm4 = New System.Windows.Forms.MenuItem
        Me.mnuBatchProcessing = New System.Windows.Forms.MenuItem
        Me.mnuViewCloseTheForm = New System.Windows.Forms.MenuItem
        Me.mnuShowTimer = New System.Windows.Forms.MenuItem
        Me.mnuTools = New System.Windows.Forms.MenuItem
        Me.mnuPageBuilder2 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuImportPicture = New System.Windows.Forms.MenuItem
        Me.mnuPermanentBackground = New System.Windows.Forms.MenuItem
        Me.mnuChangeBackground = New System.Windows.Forms.MenuItem
        Me.mnuFuchsia = New System.Windows.Forms.MenuItem
        Me.mnuMakeRed = New System.Windows.Forms.MenuItem
        Me.mnuBlue = New System.Windows.Forms.MenuItem
        Me.mnuGreen = New System.Windows.Forms.MenuItem
        Me.mnuHideBackground = New System.Windows.Forms.MenuItem
        Me.mnuRemoveBackground = New System.Windows.Forms.MenuItem
        Me.mnuStraighteningBar = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.mnuSizeForm = New System.Windows.Forms.MenuItem
        Me.mnu85_11 = New System.Windows.Forms.MenuItem
        Me.mnu85_14 = New System.Windows.Forms.MenuItem
        Me.mnu11_85 = New System.Windows.Forms.MenuItem
        Me.mnuAutoSizeForm = New System.Windows.Forms.MenuItem
        Me.mnuTabOrder2 = New System.Windows.Forms.MenuItem
        Me.mnuTabOrderAuto = New System.Windows.Forms.MenuItem
        Me.mnuTabOrderManual = New System.Windows.Forms.MenuItem
        Me.mnuSetElementOrder = New System.Windows.Forms.MenuItem
        Me.mnuAddExistingForm = New System.Windows.Forms.MenuItem
        Me.MenuItem26 = New System.Windows.Forms.MenuItem
        Me.mnuAutoAlias = New System.Windows.Forms.MenuItem
        Me.mnuCreateAliasFromDB = New System.Windows.Forms.MenuItem
        Me.mnuClearAliases = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mnuConfigureform = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuDataLinkBar = New System.Windows.Forms.MenuItem
        Me.mnuRemoveDataLink = New System.Windows.Forms.MenuItem
        Me.mnuMakeLines = New System.Windows.Forms.MenuItem
        Me.mnuCheckboxes = New System.Windows.Forms.MenuItem
        Me.mnuFindCaptionAreas = New System.Windows.Forms.MenuItem
        Me.mnuConfigureUsers = New System.Windows.Forms.MenuItem
        Me.mnuHideDataInput = New System.Windows.Forms.MenuItem
        Me.mnuMakeFieldsFromForm = New System.Windows.Forms.MenuItem
        Me.mnuFormulas = New System.Windows.Forms.MenuItem
        Me.mnuAliasLinker = New System.Windows.Forms.MenuItem
        Me.mnuRemovePageFromForm = New System.Windows.Forms.MenuItem
        Me.mnuUseViewerToAddPages = New System.Windows.Forms.MenuItem
        Me.MenuItem31 = New System.Windows.Forms.MenuItem
        Me.mnuScripting = New System.Windows.Forms.MenuItem
        Me.mnuDataValidationWizard = New System.Windows.Forms.MenuItem
        Me.MenuItem30 = New System.Windows.Forms.MenuItem
        Me.mnuDesignerPassword = New System.Windows.Forms.MenuItem
        Me.mnuDesignerLockPage = New System.Windows.Forms.MenuItem
        Me.mnuDesignerUnLockPage = New System.Windows.Forms.MenuItem
        Me.MenuItem37 = New System.Windows.Forms.MenuItem
        Me.mnuScriptLockPage = New System.Windows.Forms.MenuItem
        Me.mnuScriptUnLockPage = New System.Windows.Forms.MenuItem
        Me.MenuItem40 = New System.Windows.Forms.MenuItem
        Me.mnuLinkNameFieldName = New System.Windows.Forms.MenuItem
        Me.mnuOutlookSearch = New System.Windows.Forms.MenuItem
        Me.mnuWindow = New System.Windows.Forms.MenuItem
        Me.mnuOptions = New System.Windows.Forms.MenuItem
        Me.mnuBatchProcessor = New System.Windows.Forms.MenuItem
        Me.mnuAddFavorite = New System.Windows.Forms.MenuItem
        Me.mnuSelectFolderDirectory = New System.Windows.Forms.MenuItem
        Me.mnuSelectTemplateDirectory = New System.Windows.Forms.MenuItem
        Me.mnuSelectMyPhotos = New System.Windows.Forms.MenuItem
        Me.mnuConfigureOfficeEmail = New System.Windows.Forms.MenuItem
        Me.mnuSaveFastInk = New System.Windows.Forms.MenuItem
        Me.mnuShowEditPanel = New System.Windows.Forms.MenuItem
        Me.mnuUpperCase = New System.Windows.Forms.MenuItem
        Me.mnuViewConfidence = New System.Windows.Forms.MenuItem
        Me.mnuDoNotCorrectionPanel = New System.Windows.Forms.MenuItem
        Me.mnuAutoEraser = New System.Windows.Forms.MenuItem
        Me.mnuCommonPhrases = New System.Windows.Forms.MenuItem
        Me.mnuDataPopups = New System.Windows.Forms.MenuItem
        Me.mnuNumericFields = New System.Windows.Forms.MenuItem
        Me.mnuTextFields = New System.Windows.Forms.MenuItem
        Me.MenuItem32 = New System.Windows.Forms.MenuItem
        Me.mnuEnglishUS = New System.Windows.Forms.MenuItem
        Me.mnuEnglishUK = New System.Windows.Forms.MenuItem
        Me.mnuSpanish = New System.Windows.Forms.MenuItem
        Me.mnuGerman = New System.Windows.Forms.MenuItem
        Me.mnuDutch = New System.Windows.Forms.MenuItem
        Me.mnuFrench = New System.Windows.Forms.MenuItem
        Me.mnuItalian = New System.Windows.Forms.MenuItem
        Me.mnuPortugues = New System.Windows.Forms.MenuItem
        Me.mnuChineseTraditional = New System.Windows.Forms.MenuItem
        Me.mnuChineseSimplified = New System.Windows.Forms.MenuItem
        Me.mnuJapanese = New System.Windows.Forms.MenuItem
        Me.mnuKorean = New System.Windows.Forms.MenuItem
        Me.mnuManageSystemDictionary = New System.Windows.Forms.MenuItem
        Me.mnuDataBaseKey = New System.Windows.Forms.MenuItem
        Me.mnuChooseFavoriteForm = New System.Windows.Forms.MenuItem
        Me.mnuCyberPadTools = New System.Windows.Forms.MenuItem
        Me.mnuEnableCyberpad = New System.Windows.Forms.MenuItem
        Me.mnuSelectInk = New System.Windows.Forms.MenuItem
        Me.mnuCyberPad = New System.Windows.Forms.MenuItem
        Me.MenuItem34 = New System.Windows.Forms.MenuItem
        Me.mnuA = New System.Windows.Forms.MenuItem
        Me.mnuB = New System.Windows.Forms.MenuItem
        Me.mnuC = New System.Windows.Forms.MenuItem
        Me.mnuD = New System.Windows.Forms.MenuItem
        Me.mnuE = New System.Windows.Forms.MenuItem
        Me.mnuF = New System.Windows.Forms.MenuItem
        Me.mnuG = New System.Windows.Forms.MenuItem
        Me.mnuH = New System.Windows.Forms.MenuItem
        Me.mnuI = New System.Windows.Forms.MenuItem
        Me.mnuJ = New System.Windows.Forms.MenuItem
        Me.mnuK = New System.Windows.Forms.MenuItem
        Me.mnuL = New System.Windows.Forms.MenuItem
        Me.mnuM = New System.Windows.Forms.MenuItem
        Me.mnuN = New System.Windows.Forms.MenuItem
        Me.mnuO = New System.Windows.Forms.MenuItem
        Me.mnuP = New System.Windows.Forms.MenuItem
        Me.mnuQ = New System.Windows.Forms.MenuItem
        Me.mnuR = New System.Windows.Forms.MenuItem
        Me.mnuS = New System.Windows.Forms.MenuItem
        Me.mnuT = New System.Windows.Forms.MenuItem
        Me.mnuU = New System.Windows.Forms.MenuItem
        Me.mnuV = New System.Windows.Forms.MenuItem
        Me.mnuW = New System.Windows.Forms.MenuItem
        Me.mnuX = New System.Windows.Forms.MenuItem
        Me.mnuY = New System.Windows.Forms.MenuItem
        Me.mnuZ = New System.Windows.Forms.MenuItem
        Me.mnuShowAllFiles = New System.Windows.Forms.MenuItem
        Me.mnuCenterScroll = New System.Windows.Forms.MenuItem
        Me.mnuInkDialogs = New System.Windows.Forms.MenuItem
        Me.mnuShowKeyboardInEditPanel = New System.Windows.Forms.MenuItem
        Me.mnuManageShortcuts = New System.Windows.Forms.MenuItem
        Me.mnuStopLearning = New System.Windows.Forms.MenuItem
        Me.mnuLargeDropDownButtons = New System.Windows.Forms.MenuItem
        Me.mnuFF1 = New System.Windows.Forms.MenuItem
        Me.mnuFF2 = New System.Windows.Forms.MenuItem
        Me.mnuFF3 = New System.Windows.Forms.MenuItem
        Me.mnuFF4 = New System.Windows.Forms.MenuItem
        Me.mnuSalesForceSettings = New System.Windows.Forms.MenuItem
        Me.mnuDisableAutoScroll = New System.Windows.Forms.MenuItem
        Me.mnuDisableGestures = New System.Windows.Forms.MenuItem
        Me.mnuAddNewTemplateToOpenForm = New System.Windows.Forms.MenuItem
        Me.mnuResizeImages = New System.Windows.Forms.MenuItem
        Me.mnuIncludeSubdirectories = New System.Windows.Forms.MenuItem
        Me.mnuCreateListOfFolders = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mnuQuickStart = New System.Windows.Forms.MenuItem
        Me.mnuAbout = New System.Windows.Forms.MenuItem
        Me.mnuGestureHelp = New System.Windows.Forms.MenuItem
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.mnuUserManual = New System.Windows.Forms.MenuItem
        Me.mnuScriptingHelp = New System.Windows.Forms.MenuItem
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.PatientFolderWatcher = New System.IO.FileSystemWatcher
        Me.mnuCreateHTML = New System.Windows.Forms.MenuItem
        Me.mnuCreateWebForm = New System.Windows.Forms.MenuItem
        Me.mnuAddReportBinder = New System.Windows.Forms.MenuItem
        Me.mnuPrintBlue = New System.Windows.Forms.MenuItem
        Me.mnuSaveKDTInspection = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.mnuPenInk = New System.Windows.Forms.MenuItem
        Me.mnuPasteHotspot = New System.Windows.Forms.MenuItem
        Me.mnuBuildNameDict = New System.Windows.Forms.MenuItem
        Me.mnuMakeModel = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem27 = New System.Windows.Forms.MenuItem
        Me.MenuItem33 = New System.Windows.Forms.MenuItem
        Me.MenuItem36 = New System.Windows.Forms.MenuItem
        Me.mnuEditInk = New System.Windows.Forms.MenuItem
        Me.mnuInspectionCreation = New System.Windows.Forms.MenuItem
        Me.mnuInspectionRequest = New System.Windows.Forms.MenuItem
        Me.mnuLocations = New System.Windows.Forms.MenuItem
        Me.mnuInvestigation = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.mnubackupdb = New System.Windows.Forms.MenuItem
        Me.mnuDetails = New System.Windows.Forms.MenuItem
        Me.mnuReports = New System.Windows.Forms.MenuItem
        Me.mnuSuperReport = New System.Windows.Forms.MenuItem
        Me.mnuTradeReport = New System.Windows.Forms.MenuItem
        Me.mnuPrintChecklist = New System.Windows.Forms.MenuItem
        Me.cmFavorites = New System.Windows.Forms.ContextMenu
        Me.mnuRemoveFavorite = New System.Windows.Forms.MenuItem
        Me.mnuRenameFavorite = New System.Windows.Forms.MenuItem
        Me.tvCases = New System.Windows.Forms.TreeView
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.AddPageTemplate = New System.Windows.Forms.OpenFileDialog
        Me.contextmnuPageBuilder = New System.Windows.Forms.ContextMenu
        Me.mnuRemoveNode = New System.Windows.Forms.MenuItem
        Me.mnuConfigTable = New System.Windows.Forms.MenuItem
        Me.mnuLinkToPrimaryKey = New System.Windows.Forms.MenuItem
        Me.mnu1 = New System.Windows.Forms.MenuItem
        Me.mnu2 = New System.Windows.Forms.MenuItem
        Me.mnu3 = New System.Windows.Forms.MenuItem
        Me.mnu4 = New System.Windows.Forms.MenuItem
        Me.mnu5 = New System.Windows.Forms.MenuItem
        Me.mnu6 = New System.Windows.Forms.MenuItem
        Me.mnu7 = New System.Windows.Forms.MenuItem
        Me.mnu8 = New System.Windows.Forms.MenuItem
        Me.mnu9 = New System.Windows.Forms.MenuItem
        Me.mnu10 = New System.Windows.Forms.MenuItem
        Me.mnu11 = New System.Windows.Forms.MenuItem
        Me.mnu12 = New System.Windows.Forms.MenuItem
        Me.mnu13 = New System.Windows.Forms.MenuItem
        Me.mnu14 = New System.Windows.Forms.MenuItem
        Me.mnu15 = New System.Windows.Forms.MenuItem
        Me.mnu16 = New System.Windows.Forms.MenuItem
        Me.mnu17 = New System.Windows.Forms.MenuItem
        Me.mnu18 = New System.Windows.Forms.MenuItem
        Me.mnu19 = New System.Windows.Forms.MenuItem
        Me.mnu20 = New System.Windows.Forms.MenuItem
        Me.mnuManytoMany = New System.Windows.Forms.MenuItem
        Me.mmnu1 = New System.Windows.Forms.MenuItem
        Me.mmnu2 = New System.Windows.Forms.MenuItem
        Me.mmnu3 = New System.Windows.Forms.MenuItem
        Me.mmnu4 = New System.Windows.Forms.MenuItem
        Me.mmnu5 = New System.Windows.Forms.MenuItem
        Me.mmnu6 = New System.Windows.Forms.MenuItem
        Me.mmnu7 = New System.Windows.Forms.MenuItem
        Me.mmnu8 = New System.Windows.Forms.MenuItem
        Me.mmnu9 = New System.Windows.Forms.MenuItem
        Me.mmnu10 = New System.Windows.Forms.MenuItem
        Me.mmnu11 = New System.Windows.Forms.MenuItem
        Me.mmnu12 = New System.Windows.Forms.MenuItem
        Me.mmnu13 = New System.Windows.Forms.MenuItem
        Me.mmnu14 = New System.Windows.Forms.MenuItem
        Me.mmnu15 = New System.Windows.Forms.MenuItem
        Me.mmnu16 = New System.Windows.Forms.MenuItem
        Me.mmnu17 = New System.Windows.Forms.MenuItem
        Me.mmnu18 = New System.Windows.Forms.MenuItem
        Me.mmnu19 = New System.Windows.Forms.MenuItem
        Me.mmnu20 = New System.Windows.Forms.MenuItem
        Me.AddAttachmentTemplate = New System.Windows.Forms.OpenFileDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.Splitter3 = New System.Windows.Forms.Splitter
        Me.cboZoom = New System.Windows.Forms.ComboBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.tvFavorites = New System.Windows.Forms.TreeView
        Me.Splitter6 = New System.Windows.Forms.Splitter
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.tvPages = New System.Windows.Forms.TreeView
        Me.SplitterTop = New System.Windows.Forms.Splitter
        Me.OpenPictureDialog = New System.Windows.Forms.OpenFileDialog
        Me.CMCases = New System.Windows.Forms.ContextMenu
        Me.mnuRemoveFromQue = New System.Windows.Forms.MenuItem
        Me.mnuValidate = New System.Windows.Forms.MenuItem
        Me.mnuSendForApproval = New System.Windows.Forms.MenuItem
        Me.mnuPrintNode = New System.Windows.Forms.MenuItem
        Me.mnuRefreshCaseTree = New System.Windows.Forms.MenuItem
        Me.mnuViewXML = New System.Windows.Forms.MenuItem
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.tbDrawing = New System.Windows.Forms.ToolBar
        Me.btnShapes = New System.Windows.Forms.ToolBarButton
        Me.CMShapeLibrary = New System.Windows.Forms.ContextMenu
        Me.mnuAddShapeToLibrary = New System.Windows.Forms.MenuItem
        Me.mnuAddImageToLibrary = New System.Windows.Forms.MenuItem
        Me.mnuAddGroupToLibrary = New System.Windows.Forms.MenuItem
        Me.mnuHideLibrary = New System.Windows.Forms.MenuItem
        Me.btnSelect = New System.Windows.Forms.ToolBarButton
        Me.btnLarge = New System.Windows.Forms.ToolBarButton
        Me.cmPenThickness = New System.Windows.Forms.ContextMenu
        Me.mnuPoint10 = New System.Windows.Forms.MenuItem
        Me.mnuPoint20 = New System.Windows.Forms.MenuItem
        Me.mnuPoint30 = New System.Windows.Forms.MenuItem
        Me.mnuPoint40 = New System.Windows.Forms.MenuItem
        Me.mnuPoint50 = New System.Windows.Forms.MenuItem
        Me.mnuPointCustom = New System.Windows.Forms.MenuItem
        Me.btnFree = New System.Windows.Forms.ToolBarButton
        Me.btnStraight = New System.Windows.Forms.ToolBarButton
        Me.btnRectangles = New System.Windows.Forms.ToolBarButton
        Me.btnCircles = New System.Windows.Forms.ToolBarButton
        Me.btnArrow = New System.Windows.Forms.ToolBarButton
        Me.btnDotToDot = New System.Windows.Forms.ToolBarButton
        Me.btnColor1 = New System.Windows.Forms.ToolBarButton
        Me.btnColor2 = New System.Windows.Forms.ToolBarButton
        Me.btnColor3 = New System.Windows.Forms.ToolBarButton
        Me.btnColor4 = New System.Windows.Forms.ToolBarButton
        Me.btnColor5 = New System.Windows.Forms.ToolBarButton
        Me.btnColor6 = New System.Windows.Forms.ToolBarButton
        Me.btnColor7 = New System.Windows.Forms.ToolBarButton
        Me.btnColor8 = New System.Windows.Forms.ToolBarButton
        Me.btnColor9 = New System.Windows.Forms.ToolBarButton
        Me.btnColor10 = New System.Windows.Forms.ToolBarButton
        Me.btnColor11 = New System.Windows.Forms.ToolBarButton
        Me.btnColor12 = New System.Windows.Forms.ToolBarButton
        Me.btnColor13 = New System.Windows.Forms.ToolBarButton
        Me.btnColor14 = New System.Windows.Forms.ToolBarButton
        Me.btnColor15 = New System.Windows.Forms.ToolBarButton
        Me.btnSaveInk = New System.Windows.Forms.ToolBarButton
        Me.btnSmall = New System.Windows.Forms.ToolBarButton
        Me.btnJoinShapes = New System.Windows.Forms.ToolBarButton
        Me.btnRotate = New System.Windows.Forms.ToolBarButton
        Me.CMRotate = New System.Windows.Forms.ContextMenu
        Me.mnuAdd90 = New System.Windows.Forms.MenuItem
        Me.mnuMinus90 = New System.Windows.Forms.MenuItem
        Me.mnuAdd45 = New System.Windows.Forms.MenuItem
        Me.mnuMinus45 = New System.Windows.Forms.MenuItem
        Me.mnuAdd20 = New System.Windows.Forms.MenuItem
        Me.mnuMinus20 = New System.Windows.Forms.MenuItem
        Me.mnuAdd10 = New System.Windows.Forms.MenuItem
        Me.mnuMinus10 = New System.Windows.Forms.MenuItem
        Me.mnuAdd5 = New System.Windows.Forms.MenuItem
        Me.mnuMinus5 = New System.Windows.Forms.MenuItem
        Me.mnuAdd1 = New System.Windows.Forms.MenuItem
        Me.mnuMinus1 = New System.Windows.Forms.MenuItem
        Me.mnuHorzMirror = New System.Windows.Forms.MenuItem
        Me.mnuVertMirror = New System.Windows.Forms.MenuItem
        Me.btnGrid = New System.Windows.Forms.ToolBarButton
        Me.btnCut = New System.Windows.Forms.ToolBarButton
        Me.tbEraser = New System.Windows.Forms.ToolBarButton
        Me.tbText = New System.Windows.Forms.ToolBarButton
        Me.Splitter5 = New System.Windows.Forms.Splitter
        Me.SplitterShapes = New System.Windows.Forms.Splitter
        Me.InkShapeTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.pnlInkShapes = New System.Windows.Forms.Panel
        Me.InkShapes = New Microsoft.Ink.InkPicture
        Me.tvInspection = New System.Windows.Forms.TreeView
        Me.KDTImages = New System.Windows.Forms.ImageList(Me.components)
        Me.VScrollShapes = New System.Windows.Forms.VScrollBar
        Me.ExpandNodeTimer = New System.Windows.Forms.Timer(Me.components)
        Me.FrmXMLTimer = New System.Windows.Forms.Timer(Me.components)
        Me.InsertPictureTimer = New System.Windows.Forms.Timer(Me.components)
        Me.OpenCusorDialog = New System.Windows.Forms.OpenFileDialog
        Me.SaveTemplateDialog = New System.Windows.Forms.SaveFileDialog
        Me.tbDesign = New System.Windows.Forms.ToolBar
        Me.tbNew = New System.Windows.Forms.ToolBarButton
        Me.tbOpen = New System.Windows.Forms.ToolBarButton
        Me.tbSave = New System.Windows.Forms.ToolBarButton
        Me.tbPrint = New System.Windows.Forms.ToolBarButton
        Me.tbUndo = New System.Windows.Forms.ToolBarButton
        Me.tbCopy = New System.Windows.Forms.ToolBarButton
        Me.tbPaste = New System.Windows.Forms.ToolBarButton
        Me.smallIconsDesigner = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkRecycleForm = New System.Windows.Forms.CheckBox
        Me.ImageListPins = New System.Windows.Forms.ImageList(Me.components)
        Me.chkPinFavorites = New System.Windows.Forms.CheckBox
        Me.btnAppendPage = New System.Windows.Forms.Button
        Me.lblTimer = New System.Windows.Forms.Label
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.chkHideTemplates = New System.Windows.Forms.CheckBox
        Me.txtPageNumber = New System.Windows.Forms.TextBox
        Me.pnlPages = New System.Windows.Forms.Panel
        Me.cboPageNmber = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnNextPage = New System.Windows.Forms.Button
        Me.btnPreviousPage = New System.Windows.Forms.Button
        Me.chkPageLock = New System.Windows.Forms.CheckBox
        Me.chkZoomLock = New System.Windows.Forms.CheckBox
        Me.lblLockZoom = New System.Windows.Forms.Label
        Me.cmEditFloorRegion = New System.Windows.Forms.ContextMenu
        Me.mnuViewRoom = New System.Windows.Forms.MenuItem
        Me.mnuEditRoom = New System.Windows.Forms.MenuItem
        Me.mnuEditRoomName = New System.Windows.Forms.MenuItem
        Me.MenuItem29 = New System.Windows.Forms.MenuItem
        Me.mnuEditFloor = New System.Windows.Forms.MenuItem
        Me.mnuEditFloorName = New System.Windows.Forms.MenuItem
        Me.BarcodeTimer = New System.Windows.Forms.Timer(Me.components)
        Me.AttachmentTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.cmFavoriteForms = New System.Windows.Forms.ContextMenu
        Me.mnuAddFavoriteForm = New System.Windows.Forms.MenuItem
        Me.PanelFileSystem = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.lblCustomerDocuments = New System.Windows.Forms.Label
        Me.tvFolders = New System.Windows.Forms.TreeView
        Me.CMFileSystem2 = New System.Windows.Forms.ContextMenu
        Me.mnuRename2 = New System.Windows.Forms.MenuItem
        Me.mnuDelete2 = New System.Windows.Forms.MenuItem
        Me.mnuCopy2 = New System.Windows.Forms.MenuItem
        Me.mnuPaste2 = New System.Windows.Forms.MenuItem
        Me.mnuNewFolder2 = New System.Windows.Forms.MenuItem
        Me.mnuSetRootFolder2 = New System.Windows.Forms.MenuItem
        Me.mnuRefreshFolderTree = New System.Windows.Forms.MenuItem
        Me.MenuItem42 = New System.Windows.Forms.MenuItem
        Me.mnuExportDatatoCurrentForm = New System.Windows.Forms.MenuItem
        Me.mnuViewTrackingReport = New System.Windows.Forms.MenuItem
        Me.SmallIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.Splitter7 = New System.Windows.Forms.Splitter
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.lblTemplateLibrary = New System.Windows.Forms.Label
        Me.tvTemplates = New System.Windows.Forms.TreeView
        Me.CMFileSystem = New System.Windows.Forms.ContextMenu
        Me.mnuRenameFileSystem = New System.Windows.Forms.MenuItem
        Me.mnuDeleteFileSystem = New System.Windows.Forms.MenuItem
        Me.mnuCopyFileSystem = New System.Windows.Forms.MenuItem
        Me.mnuPasteFileSystem = New System.Windows.Forms.MenuItem
        Me.mnuNewFolderFileSystem = New System.Windows.Forms.MenuItem
        Me.mnuSetRootFolder = New System.Windows.Forms.MenuItem
        Me.mnuRefreshTemplateTree = New System.Windows.Forms.MenuItem
        Me.SplitterFileSystem = New System.Windows.Forms.Splitter
        Me.TimerOutlook = New System.Windows.Forms.Timer(Me.components)
        Me.TimerClosing = New System.Windows.Forms.Timer(Me.components)
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.FavoriteForms = New System.Windows.Forms.ToolBarButton
        Me.Save = New System.Windows.Forms.ToolBarButton
        Me.tbSaveClear = New System.Windows.Forms.ToolBarButton
        Me.tbClearForm = New System.Windows.Forms.ToolBarButton
        Me.tbHilighter = New System.Windows.Forms.ToolBarButton
        Me.tbSignature = New System.Windows.Forms.ToolBarButton
        Me.btnInputPanel = New System.Windows.Forms.ToolBarButton
        Me.btnFastEntry = New System.Windows.Forms.ToolBarButton
        Me.tbKeyBoard = New System.Windows.Forms.ToolBarButton
        Me.Search = New System.Windows.Forms.ToolBarButton
        Me.FolderSearch = New System.Windows.Forms.ToolBarButton
        Me.tbPrintForm = New System.Windows.Forms.ToolBarButton
        Me.tbReturn = New System.Windows.Forms.ToolBarButton
        Me.Send = New System.Windows.Forms.ToolBarButton
        Me.btnReturn = New System.Windows.Forms.ToolBarButton
        Me.btnInkToText = New System.Windows.Forms.ToolBarButton
        Me.btnTextToInk = New System.Windows.Forms.ToolBarButton
        Me.tbNight = New System.Windows.Forms.ToolBarButton
        Me.Eraser = New System.Windows.Forms.ToolBarButton
        Me.tbCorrection = New System.Windows.Forms.ToolBarButton
        Me.tbPhrases = New System.Windows.Forms.ToolBarButton
        Me.tbConfidence = New System.Windows.Forms.ToolBarButton
        Me.tbBack = New System.Windows.Forms.ToolBarButton
        Me.tbFlipPlan = New System.Windows.Forms.ToolBarButton
        Me.tbFullScreen = New System.Windows.Forms.ToolBarButton
        Me.tbAutoIncrement = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.FormDesigner = New System.Windows.Forms.ToolBarButton
        Me.tbHide = New System.Windows.Forms.ToolBarButton
        Me.FavoriteForm = New System.Windows.Forms.ToolBarButton
        Me.tbMacro = New System.Windows.Forms.ToolBarButton
        Me.LinkedForms = New System.Windows.Forms.ToolBarButton
        Me.FavoriteForm1 = New System.Windows.Forms.ToolBarButton
        Me.FavoriteForm2 = New System.Windows.Forms.ToolBarButton
        Me.FavoriteForm3 = New System.Windows.Forms.ToolBarButton
        Me.FavoriteForm4 = New System.Windows.Forms.ToolBarButton
        Me.Billing = New System.Windows.Forms.ToolBarButton
        Me.BatchProcess = New System.Windows.Forms.ToolBarButton
        Me.CloseTheForm = New System.Windows.Forms.ToolBarButton
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        MenuItem41 = New System.Windows.Forms.MenuItem
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.PatientFolderWatcher, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.pnlInkShapes.SuspendLayout()
        CType(Me.InkShapes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPages.SuspendLayout()
        Me.PanelFileSystem.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuItem41
        '
        MenuItem41.Index = 13
        MenuItem41.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExpandBoxEnabled, Me.mnuExpandBoxColor, Me.mnuExpandBoxHeight, Me.mnuExpandBoxWidth, Me.mnuShowBorder, Me.mnuAlignTop, Me.mnuSemiTransparent, Me.mnuSameHeight})
        MenuItem41.Text = "Expanded Writing Box"
        '
        'mnuExpandBoxEnabled
        '
        Me.mnuExpandBoxEnabled.Checked = True
        Me.mnuExpandBoxEnabled.Index = 0
        Me.mnuExpandBoxEnabled.Text = "Enabled"
        '
        'mnuExpandBoxColor
        '
        Me.mnuExpandBoxColor.Index = 1
        Me.mnuExpandBoxColor.Text = "Change Color"
        '
        'mnuExpandBoxHeight
        '
        Me.mnuExpandBoxHeight.Index = 2
        Me.mnuExpandBoxHeight.Text = "Height"
        Me.mnuExpandBoxHeight.Visible = False
        '
        'mnuExpandBoxWidth
        '
        Me.mnuExpandBoxWidth.Index = 3
        Me.mnuExpandBoxWidth.Text = "Width"
        Me.mnuExpandBoxWidth.Visible = False
        '
        'mnuShowBorder
        '
        Me.mnuShowBorder.Checked = True
        Me.mnuShowBorder.Index = 4
        Me.mnuShowBorder.Text = "Show Border"
        '
        'mnuAlignTop
        '
        Me.mnuAlignTop.Checked = True
        Me.mnuAlignTop.Index = 5
        Me.mnuAlignTop.Text = "Align with top of Field"
        '
        'mnuSemiTransparent
        '
        Me.mnuSemiTransparent.Checked = True
        Me.mnuSemiTransparent.Index = 6
        Me.mnuSemiTransparent.Text = "Semi Transparent"
        '
        'mnuSameHeight
        '
        Me.mnuSameHeight.Index = 7
        Me.mnuSameHeight.Text = "Same Height as Field"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TreeView1)
        Me.Panel1.Controls.Add(Me.Splitter1)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(658, 73)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(360, 571)
        Me.Panel1.TabIndex = 1
        '
        'TreeView1
        '
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView1.Location = New System.Drawing.Point(0, 320)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(360, 251)
        Me.TreeView1.TabIndex = 2
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 312)
        Me.Splitter1.MinExtra = 5
        Me.Splitter1.MinSize = 5
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(360, 8)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.GroupBox5)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(360, 312)
        Me.Panel2.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnDeleteColumn)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.btnNewColumn)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.txtColSuffix)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.txtColPrefix)
        Me.GroupBox5.Controls.Add(Me.btnNewTable)
        Me.GroupBox5.Controls.Add(Me.btnSelectNone)
        Me.GroupBox5.Controls.Add(Me.tvColumns)
        Me.GroupBox5.Controls.Add(Me.cmdAddTable)
        Me.GroupBox5.Controls.Add(Me.cmdAddAllColumns)
        Me.GroupBox5.Controls.Add(Me.chkAutoAdd)
        Me.GroupBox5.Controls.Add(Me.cboTables)
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.btnSelectAll)
        Me.GroupBox5.Location = New System.Drawing.Point(8, -1)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(344, 305)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        '
        'btnDeleteColumn
        '
        Me.btnDeleteColumn.Location = New System.Drawing.Point(112, 224)
        Me.btnDeleteColumn.Name = "btnDeleteColumn"
        Me.btnDeleteColumn.Size = New System.Drawing.Size(104, 23)
        Me.btnDeleteColumn.TabIndex = 20
        Me.btnDeleteColumn.Text = "Delete Column"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 16)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Table Columns"
        '
        'btnNewColumn
        '
        Me.btnNewColumn.Location = New System.Drawing.Point(8, 224)
        Me.btnNewColumn.Name = "btnNewColumn"
        Me.btnNewColumn.Size = New System.Drawing.Size(96, 24)
        Me.btnNewColumn.TabIndex = 18
        Me.btnNewColumn.Text = "New Column"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(232, 88)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(96, 16)
        Me.Label25.TabIndex = 17
        Me.Label25.Text = "Column Suffix"
        '
        'txtColSuffix
        '
        Me.txtColSuffix.Location = New System.Drawing.Point(232, 104)
        Me.txtColSuffix.Name = "txtColSuffix"
        Me.txtColSuffix.Size = New System.Drawing.Size(104, 20)
        Me.txtColSuffix.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(232, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 16)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Column Prefix"
        '
        'txtColPrefix
        '
        Me.txtColPrefix.Location = New System.Drawing.Point(232, 72)
        Me.txtColPrefix.Name = "txtColPrefix"
        Me.txtColPrefix.Size = New System.Drawing.Size(104, 20)
        Me.txtColPrefix.TabIndex = 13
        '
        'btnNewTable
        '
        Me.btnNewTable.Location = New System.Drawing.Point(152, 16)
        Me.btnNewTable.Name = "btnNewTable"
        Me.btnNewTable.Size = New System.Drawing.Size(48, 32)
        Me.btnNewTable.TabIndex = 12
        Me.btnNewTable.Text = "New Table"
        Me.ToolTip1.SetToolTip(Me.btnNewTable, "Create a new Database Table")
        '
        'btnSelectNone
        '
        Me.btnSelectNone.Location = New System.Drawing.Point(136, 48)
        Me.btnSelectNone.Name = "btnSelectNone"
        Me.btnSelectNone.Size = New System.Drawing.Size(80, 24)
        Me.btnSelectNone.TabIndex = 11
        Me.btnSelectNone.Text = "Clear Checks"
        '
        'tvColumns
        '
        Me.tvColumns.CheckBoxes = True
        Me.tvColumns.LabelEdit = True
        Me.tvColumns.Location = New System.Drawing.Point(8, 72)
        Me.tvColumns.Name = "tvColumns"
        Me.tvColumns.Size = New System.Drawing.Size(208, 144)
        Me.tvColumns.TabIndex = 7
        '
        'cmdAddTable
        '
        Me.cmdAddTable.Image = CType(resources.GetObject("cmdAddTable.Image"), System.Drawing.Image)
        Me.cmdAddTable.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdAddTable.Location = New System.Drawing.Point(8, 256)
        Me.cmdAddTable.Name = "cmdAddTable"
        Me.cmdAddTable.Size = New System.Drawing.Size(112, 40)
        Me.cmdAddTable.TabIndex = 6
        Me.cmdAddTable.Text = "Add Table to List"
        Me.cmdAddTable.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdAddAllColumns
        '
        Me.cmdAddAllColumns.Image = CType(resources.GetObject("cmdAddAllColumns.Image"), System.Drawing.Image)
        Me.cmdAddAllColumns.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdAddAllColumns.Location = New System.Drawing.Point(128, 256)
        Me.cmdAddAllColumns.Name = "cmdAddAllColumns"
        Me.cmdAddAllColumns.Size = New System.Drawing.Size(176, 40)
        Me.cmdAddAllColumns.TabIndex = 7
        Me.cmdAddAllColumns.Text = "Add Checked Columns to List"
        Me.cmdAddAllColumns.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkAutoAdd
        '
        Me.chkAutoAdd.Location = New System.Drawing.Point(208, 8)
        Me.chkAutoAdd.Name = "chkAutoAdd"
        Me.chkAutoAdd.Size = New System.Drawing.Size(128, 40)
        Me.chkAutoAdd.TabIndex = 9
        Me.chkAutoAdd.Text = "Add Fields on Form to Table Columns"
        '
        'cboTables
        '
        Me.cboTables.ItemHeight = 13
        Me.cboTables.Location = New System.Drawing.Point(8, 24)
        Me.cboTables.Name = "cboTables"
        Me.cboTables.Size = New System.Drawing.Size(136, 21)
        Me.cboTables.TabIndex = 7
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.rbFK)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.rbBoolean)
        Me.GroupBox6.Controls.Add(Me.rbNumber)
        Me.GroupBox6.Controls.Add(Me.rbString)
        Me.GroupBox6.Controls.Add(Me.rbDate)
        Me.GroupBox6.Controls.Add(Me.txtColLength)
        Me.GroupBox6.Location = New System.Drawing.Point(232, 128)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(104, 120)
        Me.GroupBox6.TabIndex = 6
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Data Type"
        '
        'rbFK
        '
        Me.rbFK.Location = New System.Drawing.Point(8, 64)
        Me.rbFK.Name = "rbFK"
        Me.rbFK.Size = New System.Drawing.Size(88, 16)
        Me.rbFK.TabIndex = 6
        Me.rbFK.Text = "Foreign Key"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 100)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 16)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "Length"
        '
        'rbBoolean
        '
        Me.rbBoolean.Location = New System.Drawing.Point(8, 16)
        Me.rbBoolean.Name = "rbBoolean"
        Me.rbBoolean.Size = New System.Drawing.Size(64, 16)
        Me.rbBoolean.TabIndex = 3
        Me.rbBoolean.Text = "Boolean"
        '
        'rbNumber
        '
        Me.rbNumber.Location = New System.Drawing.Point(8, 48)
        Me.rbNumber.Name = "rbNumber"
        Me.rbNumber.Size = New System.Drawing.Size(64, 16)
        Me.rbNumber.TabIndex = 1
        Me.rbNumber.Text = "Number"
        '
        'rbString
        '
        Me.rbString.Location = New System.Drawing.Point(8, 80)
        Me.rbString.Name = "rbString"
        Me.rbString.Size = New System.Drawing.Size(56, 16)
        Me.rbString.TabIndex = 0
        Me.rbString.Text = "String"
        '
        'rbDate
        '
        Me.rbDate.Location = New System.Drawing.Point(8, 32)
        Me.rbDate.Name = "rbDate"
        Me.rbDate.Size = New System.Drawing.Size(56, 16)
        Me.rbDate.TabIndex = 2
        Me.rbDate.Text = "Date"
        '
        'txtColLength
        '
        Me.txtColLength.Location = New System.Drawing.Point(56, 96)
        Me.txtColLength.Name = "txtColLength"
        Me.txtColLength.Size = New System.Drawing.Size(40, 20)
        Me.txtColLength.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(10, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(94, 16)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Database Table"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Location = New System.Drawing.Point(136, 48)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(48, 24)
        Me.btnSelectAll.TabIndex = 10
        Me.btnSelectAll.Text = "Select All"
        Me.btnSelectAll.Visible = False
        '
        'cmSave
        '
        Me.cmSave.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAutoSave, Me.mnuManualSave})
        '
        'mnuAutoSave
        '
        Me.mnuAutoSave.Checked = True
        Me.mnuAutoSave.Index = 0
        Me.mnuAutoSave.Text = "Auto Save"
        '
        'mnuManualSave
        '
        Me.mnuManualSave.Index = 1
        Me.mnuManualSave.Text = "Manual Save"
        '
        'CMInkMode
        '
        Me.CMInkMode.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFastEntry, Me.mnuInputPanel, Me.mnuOutsideBox, Me.mnuKeyboard})
        '
        'mnuFastEntry
        '
        Me.mnuFastEntry.Checked = True
        Me.mnuFastEntry.Index = 0
        Me.mnuFastEntry.ShowShortcut = False
        Me.mnuFastEntry.Text = "Pen Mode"
        '
        'mnuInputPanel
        '
        Me.mnuInputPanel.Index = 1
        Me.mnuInputPanel.Text = "Input Panel Mode"
        Me.mnuInputPanel.Visible = False
        '
        'mnuOutsideBox
        '
        Me.mnuOutsideBox.Index = 2
        Me.mnuOutsideBox.Text = "Freeform Mode"
        Me.mnuOutsideBox.Visible = False
        '
        'mnuKeyboard
        '
        Me.mnuKeyboard.Index = 3
        Me.mnuKeyboard.Text = "Keyboard Mode"
        '
        'cmSendOutLook
        '
        Me.cmSendOutLook.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSendAsActInk, Me.mnuSendAsImage, Me.mnuSendAsPDF, Me.mnuSendAllAaPDFPaskage})
        '
        'mnuSendAsActInk
        '
        Me.mnuSendAsActInk.Checked = True
        Me.mnuSendAsActInk.Index = 0
        Me.mnuSendAsActInk.Text = "Send as JalnoLor File"
        '
        'mnuSendAsImage
        '
        Me.mnuSendAsImage.Index = 1
        Me.mnuSendAsImage.Text = "Send as Image File"
        '
        'mnuSendAsPDF
        '
        Me.mnuSendAsPDF.Index = 2
        Me.mnuSendAsPDF.Text = "Send as PDF File"
        '
        'mnuSendAllAaPDFPaskage
        '
        Me.mnuSendAllAaPDFPaskage.Index = 3
        Me.mnuSendAllAaPDFPaskage.Text = "Send All Open Forms as PDFs"
        '
        'cmRecognize
        '
        Me.cmRecognize.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAutoReco, Me.MenuItem16, Me.mnuAppendNewInk})
        '
        'mnuAutoReco
        '
        Me.mnuAutoReco.Index = 0
        Me.mnuAutoReco.Text = "Auto Recognition"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 1
        Me.MenuItem16.Text = "-"
        '
        'mnuAppendNewInk
        '
        Me.mnuAppendNewInk.Index = 2
        Me.mnuAppendNewInk.Text = "Append New Converted Ink"
        '
        'cmTextToInk
        '
        Me.cmTextToInk.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTextToInk, Me.mnuUnrecognizable})
        '
        'mnuTextToInk
        '
        Me.mnuTextToInk.Checked = True
        Me.mnuTextToInk.DefaultItem = True
        Me.mnuTextToInk.Index = 0
        Me.mnuTextToInk.Text = "Text To Ink"
        '
        'mnuUnrecognizable
        '
        Me.mnuUnrecognizable.Index = 1
        Me.mnuUnrecognizable.Text = "Unregcognizable Ink"
        '
        'CMAutoEraser
        '
        Me.CMAutoEraser.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuToggleEraser})
        '
        'mnuToggleEraser
        '
        Me.mnuToggleEraser.Index = 0
        Me.mnuToggleEraser.Text = "Toggle ""Eraser"" after one stroke"
        '
        'PenColor
        '
        Me.PenColor.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRedPen, Me.mnuBluePen, Me.mnuCyanPen})
        '
        'mnuRedPen
        '
        Me.mnuRedPen.Checked = True
        Me.mnuRedPen.Index = 0
        Me.mnuRedPen.Text = "Red Brush"
        '
        'mnuBluePen
        '
        Me.mnuBluePen.Index = 1
        Me.mnuBluePen.Text = "Blue Brush"
        '
        'mnuCyanPen
        '
        Me.mnuCyanPen.Index = 2
        Me.mnuCyanPen.Text = "Light Blue Brush"
        '
        'CMAutoNumber
        '
        Me.CMAutoNumber.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuToggleAutoNumber})
        '
        'mnuToggleAutoNumber
        '
        Me.mnuToggleAutoNumber.Index = 0
        Me.mnuToggleAutoNumber.Text = "Toggle""Auto Number"" after one click"
        '
        'LargeIcons
        '
        Me.LargeIcons.ImageStream = CType(resources.GetObject("LargeIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.LargeIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.LargeIcons.Images.SetKeyName(0, "")
        Me.LargeIcons.Images.SetKeyName(1, "CyanBruch.ico")
        Me.LargeIcons.Images.SetKeyName(2, "")
        Me.LargeIcons.Images.SetKeyName(3, "")
        Me.LargeIcons.Images.SetKeyName(4, "BlueBruch.ico")
        Me.LargeIcons.Images.SetKeyName(5, "RedBruch.ico")
        Me.LargeIcons.Images.SetKeyName(6, "")
        Me.LargeIcons.Images.SetKeyName(7, "")
        Me.LargeIcons.Images.SetKeyName(8, "")
        Me.LargeIcons.Images.SetKeyName(9, "")
        Me.LargeIcons.Images.SetKeyName(10, "")
        Me.LargeIcons.Images.SetKeyName(11, "")
        Me.LargeIcons.Images.SetKeyName(12, "")
        Me.LargeIcons.Images.SetKeyName(13, "")
        Me.LargeIcons.Images.SetKeyName(14, "")
        Me.LargeIcons.Images.SetKeyName(15, "")
        Me.LargeIcons.Images.SetKeyName(16, "")
        Me.LargeIcons.Images.SetKeyName(17, "")
        Me.LargeIcons.Images.SetKeyName(18, "")
        Me.LargeIcons.Images.SetKeyName(19, "keyboard.ico")
        Me.LargeIcons.Images.SetKeyName(20, "")
        Me.LargeIcons.Images.SetKeyName(21, "")
        Me.LargeIcons.Images.SetKeyName(22, "")
        Me.LargeIcons.Images.SetKeyName(23, "")
        Me.LargeIcons.Images.SetKeyName(24, "")
        Me.LargeIcons.Images.SetKeyName(25, "")
        Me.LargeIcons.Images.SetKeyName(26, "")
        Me.LargeIcons.Images.SetKeyName(27, "")
        Me.LargeIcons.Images.SetKeyName(28, "")
        Me.LargeIcons.Images.SetKeyName(29, "")
        Me.LargeIcons.Images.SetKeyName(30, "")
        Me.LargeIcons.Images.SetKeyName(31, "")
        Me.LargeIcons.Images.SetKeyName(32, "")
        Me.LargeIcons.Images.SetKeyName(33, "")
        Me.LargeIcons.Images.SetKeyName(34, "")
        Me.LargeIcons.Images.SetKeyName(35, "")
        Me.LargeIcons.Images.SetKeyName(36, "bluepencil.ico")
        Me.LargeIcons.Images.SetKeyName(37, "")
        Me.LargeIcons.Images.SetKeyName(38, "")
        Me.LargeIcons.Images.SetKeyName(39, "")
        Me.LargeIcons.Images.SetKeyName(40, "")
        Me.LargeIcons.Images.SetKeyName(41, "")
        Me.LargeIcons.Images.SetKeyName(42, "")
        Me.LargeIcons.Images.SetKeyName(43, "")
        Me.LargeIcons.Images.SetKeyName(44, "")
        Me.LargeIcons.Images.SetKeyName(45, "")
        Me.LargeIcons.Images.SetKeyName(46, "")
        Me.LargeIcons.Images.SetKeyName(47, "")
        Me.LargeIcons.Images.SetKeyName(48, "")
        Me.LargeIcons.Images.SetKeyName(49, "")
        Me.LargeIcons.Images.SetKeyName(50, "")
        Me.LargeIcons.Images.SetKeyName(51, "")
        Me.LargeIcons.Images.SetKeyName(52, "")
        Me.LargeIcons.Images.SetKeyName(53, "")
        Me.LargeIcons.Images.SetKeyName(54, "")
        Me.LargeIcons.Images.SetKeyName(55, "")
        Me.LargeIcons.Images.SetKeyName(56, "BluePen3232.ICO")
        Me.LargeIcons.Images.SetKeyName(57, "")
        Me.LargeIcons.Images.SetKeyName(58, "")
        Me.LargeIcons.Images.SetKeyName(59, "")
        Me.LargeIcons.Images.SetKeyName(60, "")
        Me.LargeIcons.Images.SetKeyName(61, "")
        Me.LargeIcons.Images.SetKeyName(62, "")
        Me.LargeIcons.Images.SetKeyName(63, "")
        Me.LargeIcons.Images.SetKeyName(64, "")
        Me.LargeIcons.Images.SetKeyName(65, "")
        Me.LargeIcons.Images.SetKeyName(66, "")
        Me.LargeIcons.Images.SetKeyName(67, "")
        Me.LargeIcons.Images.SetKeyName(68, "")
        Me.LargeIcons.Images.SetKeyName(69, "")
        Me.LargeIcons.Images.SetKeyName(70, "")
        Me.LargeIcons.Images.SetKeyName(71, "")
        Me.LargeIcons.Images.SetKeyName(72, "")
        Me.LargeIcons.Images.SetKeyName(73, "")
        Me.LargeIcons.Images.SetKeyName(74, "")
        Me.LargeIcons.Images.SetKeyName(75, "")
        Me.LargeIcons.Images.SetKeyName(76, "")
        Me.LargeIcons.Images.SetKeyName(77, "")
        Me.LargeIcons.Images.SetKeyName(78, "")
        Me.LargeIcons.Images.SetKeyName(79, "")
        Me.LargeIcons.Images.SetKeyName(80, "")
        Me.LargeIcons.Images.SetKeyName(81, "")
        Me.LargeIcons.Images.SetKeyName(82, "")
        Me.LargeIcons.Images.SetKeyName(83, "")
        Me.LargeIcons.Images.SetKeyName(84, "")
        Me.LargeIcons.Images.SetKeyName(85, "")
        Me.LargeIcons.Images.SetKeyName(86, "")
        Me.LargeIcons.Images.SetKeyName(87, "")
        Me.LargeIcons.Images.SetKeyName(88, "")
        Me.LargeIcons.Images.SetKeyName(89, "")
        Me.LargeIcons.Images.SetKeyName(90, "")
        Me.LargeIcons.Images.SetKeyName(91, "")
        Me.LargeIcons.Images.SetKeyName(92, "")
        Me.LargeIcons.Images.SetKeyName(93, "")
        Me.LargeIcons.Images.SetKeyName(94, "")
        Me.LargeIcons.Images.SetKeyName(95, "")
        Me.LargeIcons.Images.SetKeyName(96, "")
        Me.LargeIcons.Images.SetKeyName(97, "")
        Me.LargeIcons.Images.SetKeyName(98, "LinkedForms.ico")
        Me.LargeIcons.Images.SetKeyName(99, "rainbow32.jpg")
        Me.LargeIcons.Images.SetKeyName(100, "FavoriteForm1.ico")
        Me.LargeIcons.Images.SetKeyName(101, "FavoriteForm2.ico")
        Me.LargeIcons.Images.SetKeyName(102, "FavoriteForm3.ico")
        Me.LargeIcons.Images.SetKeyName(103, "FavoriteForm4.ico")
        Me.LargeIcons.Images.SetKeyName(104, "DollarSign.ico")
        Me.LargeIcons.Images.SetKeyName(105, "A.ico")
        Me.LargeIcons.Images.SetKeyName(106, "idr_dll.ico")
        Me.LargeIcons.Images.SetKeyName(107, "037_Colorize.ico")
        Me.LargeIcons.Images.SetKeyName(108, "112_ArrowReturnLeft_Blue.ico")
        Me.LargeIcons.Images.SetKeyName(109, "112_ArrowReturnRight_Blue.ico")
        Me.LargeIcons.Images.SetKeyName(110, "112_RefreshArrow_Blue.ico")
        Me.LargeIcons.Images.SetKeyName(111, "126_Edit.ico")
        Me.LargeIcons.Images.SetKeyName(112, "autoList.ico")
        Me.LargeIcons.Images.SetKeyName(113, "copy.ico")
        Me.LargeIcons.Images.SetKeyName(114, "delete.ico")
        Me.LargeIcons.Images.SetKeyName(115, "docfind.ico")
        Me.LargeIcons.Images.SetKeyName(116, "005_Task.ico")
        Me.LargeIcons.Images.SetKeyName(117, "112_RightArrowShort_Blue.ico")
        Me.LargeIcons.Images.SetKeyName(118, "112_Tick_Blue.ico")
        Me.LargeIcons.Images.SetKeyName(119, "174_magnify_uncompressed.ico")
        Me.LargeIcons.Images.SetKeyName(120, "1381_cog.ico")
        Me.LargeIcons.Images.SetKeyName(121, "1446_envelope_stamp_clsd.ico")
        Me.LargeIcons.Images.SetKeyName(122, "Eraser.ico")
        Me.LargeIcons.Images.SetKeyName(123, "1460_PaintPaletteFINAL.ico")
        Me.LargeIcons.Images.SetKeyName(124, "1549_Paper_clip_blue.ico")
        Me.LargeIcons.Images.SetKeyName(125, "Favorite_FrontFacing.ico")
        Me.LargeIcons.Images.SetKeyName(126, "Favorites.ico")
        Me.LargeIcons.Images.SetKeyName(127, "noresults_uncompressed.ico")
        Me.LargeIcons.Images.SetKeyName(128, "printernew.ico")
        Me.LargeIcons.Images.SetKeyName(129, "Annotate_Default.ico")
        Me.LargeIcons.Images.SetKeyName(130, "Gear.ico")
        Me.LargeIcons.Images.SetKeyName(131, "New.ico")
        Me.LargeIcons.Images.SetKeyName(132, "112_ArrowCurveBlue_Right.ico")
        Me.LargeIcons.Images.SetKeyName(133, "112_LeftArrowLong_Blue.ico")
        Me.LargeIcons.Images.SetKeyName(134, "WispRefresh.ico")
        Me.LargeIcons.Images.SetKeyName(135, "112_ArrowCurveBlue_Right.ico")
        Me.LargeIcons.Images.SetKeyName(136, "112_LeftArrowShort_Blue.ico")
        Me.LargeIcons.Images.SetKeyName(137, "005_Task_32x32_72.png")
        Me.LargeIcons.Images.SetKeyName(138, "023_Tip_32x42_72.png")
        Me.LargeIcons.Images.SetKeyName(139, "1415_Paintbrush_256x256.png")
        Me.LargeIcons.Images.SetKeyName(140, "1462_Pencil_48x48.png")
        Me.LargeIcons.Images.SetKeyName(141, "1475_Text Balloon_48x48.png")
        Me.LargeIcons.Images.SetKeyName(142, "1683_Lightbulb_32x32.png")
        Me.LargeIcons.Images.SetKeyName(143, "batfile.png")
        Me.LargeIcons.Images.SetKeyName(144, "CameraAutoincrementor.ico")
        Me.LargeIcons.Images.SetKeyName(145, "delete.ico")
        Me.LargeIcons.Images.SetKeyName(146, "Favorites.png")
        Me.LargeIcons.Images.SetKeyName(147, "BatchProcessor_cog.ico")
        Me.LargeIcons.Images.SetKeyName(148, "Keyboard.png")
        Me.LargeIcons.Images.SetKeyName(149, "search.png")
        Me.LargeIcons.Images.SetKeyName(150, "RedBruch.ico")
        Me.LargeIcons.Images.SetKeyName(151, "ScrollandFeather2.ico")
        Me.LargeIcons.Images.SetKeyName(152, "yellowpencil.ico")
        Me.LargeIcons.Images.SetKeyName(153, "SavetoDisk.ico")
        Me.LargeIcons.Images.SetKeyName(154, "fonfile.ico")
        Me.LargeIcons.Images.SetKeyName(155, "fonfont.ico")
        Me.LargeIcons.Images.SetKeyName(156, "Favorite_FrontFacing3232.ico")
        Me.LargeIcons.Images.SetKeyName(157, "autoList.ico")
        Me.LargeIcons.Images.SetKeyName(158, "yellowpencil.ico")
        Me.LargeIcons.Images.SetKeyName(159, "BlueInkPen.ico")
        Me.LargeIcons.Images.SetKeyName(160, "bluepencil.ico")
        Me.LargeIcons.Images.SetKeyName(161, "ToolboxRed.ico")
        Me.LargeIcons.Images.SetKeyName(162, "searchbooks.ico")
        Me.LargeIcons.Images.SetKeyName(163, "Text.ico")
        Me.LargeIcons.Images.SetKeyName(164, "mail2.ico")
        Me.LargeIcons.Images.SetKeyName(165, "INKMode.ico")
        Me.LargeIcons.Images.SetKeyName(166, "search2.ico")
        '
        'NewBinderOrPage
        '
        Me.NewBinderOrPage.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAddBinder, Me.mnuAddPage})
        '
        'mnuAddBinder
        '
        Me.mnuAddBinder.Index = 0
        Me.mnuAddBinder.Text = "Add Binder to Current Work Queue"
        '
        'mnuAddPage
        '
        Me.mnuAddPage.Index = 1
        Me.mnuAddPage.Text = "Add Page to Highlighted Binder"
        '
        'AddPageMenu
        '
        Me.AddPageMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuViewBlankPage, Me.mnu_AddTemplate, Me.mnuRawXML, Me.mnuAddAttachment, Me.mnuRemovePage, Me.mnuMoveNodeUp, Me.mnuMoveNodeDown, Me.mnuRefreshPageTree, Me.mnuRemoveBinder, Me.mnuConfigureBinder})
        '
        'mnuViewBlankPage
        '
        Me.mnuViewBlankPage.Index = 0
        Me.mnuViewBlankPage.Text = "View Blank Form"
        Me.mnuViewBlankPage.Visible = False
        '
        'mnu_AddTemplate
        '
        Me.mnu_AddTemplate.Index = 1
        Me.mnu_AddTemplate.Text = "Add Page"
        '
        'mnuRawXML
        '
        Me.mnuRawXML.Index = 2
        Me.mnuRawXML.Text = "View Raw XML"
        Me.mnuRawXML.Visible = False
        '
        'mnuAddAttachment
        '
        Me.mnuAddAttachment.Index = 3
        Me.mnuAddAttachment.Text = "Add Attachment"
        Me.mnuAddAttachment.Visible = False
        '
        'mnuRemovePage
        '
        Me.mnuRemovePage.Index = 4
        Me.mnuRemovePage.Text = "Remove Page"
        '
        'mnuMoveNodeUp
        '
        Me.mnuMoveNodeUp.Index = 5
        Me.mnuMoveNodeUp.Text = "Move Node Up"
        Me.mnuMoveNodeUp.Visible = False
        '
        'mnuMoveNodeDown
        '
        Me.mnuMoveNodeDown.Index = 6
        Me.mnuMoveNodeDown.Text = "Move Node Down"
        Me.mnuMoveNodeDown.Visible = False
        '
        'mnuRefreshPageTree
        '
        Me.mnuRefreshPageTree.Index = 7
        Me.mnuRefreshPageTree.Text = "Refresh Tree"
        '
        'mnuRemoveBinder
        '
        Me.mnuRemoveBinder.Index = 8
        Me.mnuRemoveBinder.Text = "Remove Binder"
        '
        'mnuConfigureBinder
        '
        Me.mnuConfigureBinder.Index = 9
        Me.mnuConfigureBinder.Text = "Configure Binder"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        '
        'MainMenu
        '
        Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuEdit, Me.mnuView, Me.mnuTools, Me.mnuWindow, Me.mnuOptions, Me.mnuHelp, Me.MenuItem17})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNewTemplate, Me.mnuOpenTemplate2, Me.mnuOpenTemplate, Me.MenuItem13, Me.mnuFileViewer, Me.MenuItem25, Me.mnuExport, Me.mnuImportData, Me.MenuItem28, Me.mnuAddFavoriteCategory, Me.mnuSaveFolder, Me.mnuCameraDirectory, Me.mnuMergePhotos, Me.mnuMovePictures, Me.mnuUploadFiles, Me.mnuUploadDownload, Me.mnuEmailForm, Me.MenuItem7, Me.mnuPrint, Me.MenuItem11, Me.mnuSendEMail, Me.MenuItem5, Me.mnuSaveTemplate, Me.mnuSaveAsRoot, Me.mnuRecentFiles, Me.MenuItem10, Me.mnuPasswordProtect, Me.MenuItem35, Me.mnuCreateWebFormParent, Me.mnuExit})
        Me.mnuFile.Text = "&File"
        '
        'mnuNewTemplate
        '
        Me.mnuNewTemplate.Index = 0
        Me.mnuNewTemplate.Text = "New Template"
        '
        'mnuOpenTemplate2
        '
        Me.mnuOpenTemplate2.Index = 1
        Me.mnuOpenTemplate2.Text = "Open Existing Form Template"
        '
        'mnuOpenTemplate
        '
        Me.mnuOpenTemplate.Index = 2
        Me.mnuOpenTemplate.Text = "Open Existing Document"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 3
        Me.MenuItem13.Tag = "MenuItem13"
        Me.MenuItem13.Text = "-"
        '
        'mnuFileViewer
        '
        Me.mnuFileViewer.Index = 4
        Me.mnuFileViewer.Text = "Viewer"
        '
        'MenuItem25
        '
        Me.MenuItem25.Index = 5
        Me.MenuItem25.Tag = "MenuItem25"
        Me.MenuItem25.Text = "-"
        '
        'mnuExport
        '
        Me.mnuExport.Index = 6
        Me.mnuExport.Text = "Export to XML"
        '
        'mnuImportData
        '
        Me.mnuImportData.Index = 7
        Me.mnuImportData.Text = "Import Data"
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 8
        Me.MenuItem28.Tag = "MenuItem28"
        Me.MenuItem28.Text = "-"
        '
        'mnuAddFavoriteCategory
        '
        Me.mnuAddFavoriteCategory.Index = 9
        Me.mnuAddFavoriteCategory.Text = "Add Favorite Category"
        '
        'mnuSaveFolder
        '
        Me.mnuSaveFolder.Index = 10
        Me.mnuSaveFolder.Text = "Save Folder"
        '
        'mnuCameraDirectory
        '
        Me.mnuCameraDirectory.Index = 11
        Me.mnuCameraDirectory.Text = "Select Camera Directory"
        '
        'mnuMergePhotos
        '
        Me.mnuMergePhotos.Index = 12
        Me.mnuMergePhotos.Text = "Merge Photos"
        Me.mnuMergePhotos.Visible = False
        '
        'mnuMovePictures
        '
        Me.mnuMovePictures.Index = 13
        Me.mnuMovePictures.Text = "Move Pictures For Upload"
        '
        'mnuUploadFiles
        '
        Me.mnuUploadFiles.Index = 14
        Me.mnuUploadFiles.Text = "Upload Files"
        '
        'mnuUploadDownload
        '
        Me.mnuUploadDownload.Index = 15
        Me.mnuUploadDownload.Text = "Upload/DownLoad"
        '
        'mnuEmailForm
        '
        Me.mnuEmailForm.Index = 16
        Me.mnuEmailForm.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEmailAsForm, Me.mnuEmailAsImage, Me.mnuEmailPDF})
        Me.mnuEmailForm.Text = "Email Form"
        '
        'mnuEmailAsForm
        '
        Me.mnuEmailAsForm.Index = 0
        Me.mnuEmailAsForm.Text = "As JalnoLor Form"
        '
        'mnuEmailAsImage
        '
        Me.mnuEmailAsImage.Index = 1
        Me.mnuEmailAsImage.Text = "As Image"
        '
        'mnuEmailPDF
        '
        Me.mnuEmailPDF.Index = 2
        Me.mnuEmailPDF.Text = "As PDF file"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 17
        Me.MenuItem7.Tag = "MenuItem7"
        Me.MenuItem7.Text = "-"
        '
        'mnuPrint
        '
        Me.mnuPrint.Index = 18
        Me.mnuPrint.Text = "Print"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 19
        Me.MenuItem11.Tag = "MenuItem11"
        Me.MenuItem11.Text = "-"
        Me.MenuItem11.Visible = False
        '
        'mnuSendEMail
        '
        Me.mnuSendEMail.Index = 20
        Me.mnuSendEMail.Text = "Send as EMail"
        Me.mnuSendEMail.Visible = False
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 21
        Me.MenuItem5.Tag = "MenuItem5"
        Me.MenuItem5.Text = "-"
        '
        'mnuSaveTemplate
        '
        Me.mnuSaveTemplate.Index = 22
        Me.mnuSaveTemplate.Text = "Save"
        '
        'mnuSaveAsRoot
        '
        Me.mnuSaveAsRoot.Index = 23
        Me.mnuSaveAsRoot.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSaveAs, Me.mnuTiff, Me.mnuPDF})
        Me.mnuSaveAsRoot.Text = "Save as"
        '
        'mnuSaveAs
        '
        Me.mnuSaveAs.Index = 0
        Me.mnuSaveAs.Text = "Save As JalnoLor File"
        '
        'mnuTiff
        '
        Me.mnuTiff.Index = 1
        Me.mnuTiff.Text = "Save As Image File"
        '
        'mnuPDF
        '
        Me.mnuPDF.Index = 2
        Me.mnuPDF.Text = "Save As PDF File"
        '
        'mnuRecentFiles
        '
        Me.mnuRecentFiles.Index = 24
        Me.mnuRecentFiles.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile1, Me.mnuFile2, Me.mnuFile3, Me.mnuFile4, Me.mnuFile5})
        Me.mnuRecentFiles.Text = "Recent Files"
        '
        'mnuFile1
        '
        Me.mnuFile1.Index = 0
        Me.mnuFile1.Text = "File1"
        '
        'mnuFile2
        '
        Me.mnuFile2.Index = 1
        Me.mnuFile2.Text = "File2"
        '
        'mnuFile3
        '
        Me.mnuFile3.Index = 2
        Me.mnuFile3.Text = "File3"
        '
        'mnuFile4
        '
        Me.mnuFile4.Index = 3
        Me.mnuFile4.Text = "File4"
        '
        'mnuFile5
        '
        Me.mnuFile5.Index = 4
        Me.mnuFile5.Text = "File5"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 25
        Me.MenuItem10.Tag = "MenuItem10"
        Me.MenuItem10.Text = "-"
        '
        'mnuPasswordProtect
        '
        Me.mnuPasswordProtect.Index = 26
        Me.mnuPasswordProtect.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuLockAllPages, Me.mnuUnLockAllPages, Me.MenuItem38, Me.mnuLockPage, Me.mnuUnlockPage, Me.MenuItem39, Me.mnuEncrypt})
        Me.mnuPasswordProtect.Text = "Document Protection"
        '
        'mnuLockAllPages
        '
        Me.mnuLockAllPages.Index = 0
        Me.mnuLockAllPages.Text = "Lock All Pages"
        '
        'mnuUnLockAllPages
        '
        Me.mnuUnLockAllPages.Index = 1
        Me.mnuUnLockAllPages.Text = "Unlock All Pages"
        '
        'MenuItem38
        '
        Me.MenuItem38.Index = 2
        Me.MenuItem38.Text = "-"
        '
        'mnuLockPage
        '
        Me.mnuLockPage.Index = 3
        Me.mnuLockPage.Text = "Lock this Page"
        '
        'mnuUnlockPage
        '
        Me.mnuUnlockPage.Index = 4
        Me.mnuUnlockPage.Text = "Unlock this Page"
        '
        'MenuItem39
        '
        Me.MenuItem39.Index = 5
        Me.MenuItem39.Text = "-"
        Me.MenuItem39.Visible = False
        '
        'mnuEncrypt
        '
        Me.mnuEncrypt.Index = 6
        Me.mnuEncrypt.Text = "Encrypt Document"
        Me.mnuEncrypt.Visible = False
        '
        'MenuItem35
        '
        Me.MenuItem35.Index = 27
        Me.MenuItem35.Tag = "MenuItem35"
        Me.MenuItem35.Text = "-"
        '
        'mnuCreateWebFormParent
        '
        Me.mnuCreateWebFormParent.Index = 28
        Me.mnuCreateWebFormParent.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHTML, Me.mnuASPX})
        Me.mnuCreateWebFormParent.Text = "Create Web Form"
        '
        'mnuHTML
        '
        Me.mnuHTML.Index = 0
        Me.mnuHTML.Text = "HTML"
        '
        'mnuASPX
        '
        Me.mnuASPX.Index = 1
        Me.mnuASPX.Text = "ASPX"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 29
        Me.mnuExit.Text = "Exit"
        '
        'mnuEdit
        '
        Me.mnuEdit.Index = 1
        Me.mnuEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuUndo, Me.MenuItem15, Me.mnuCopy, Me.mnuPaste, Me.mnuDelete, Me.MenuItem8})
        Me.mnuEdit.Text = "&Edit"
        '
        'mnuUndo
        '
        Me.mnuUndo.Index = 0
        Me.mnuUndo.Text = "Undo"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 1
        Me.MenuItem15.Text = "-"
        '
        'mnuCopy
        '
        Me.mnuCopy.Index = 2
        Me.mnuCopy.Text = "Copy"
        '
        'mnuPaste
        '
        Me.mnuPaste.Index = 3
        Me.mnuPaste.Text = "Paste"
        '
        'mnuDelete
        '
        Me.mnuDelete.Index = 4
        Me.mnuDelete.Text = "Delete"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 5
        Me.MenuItem8.Text = "Select All"
        Me.MenuItem8.Visible = False
        '
        'mnuView
        '
        Me.mnuView.Index = 2
        Me.mnuView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuViewToolBox, Me.mnuCheckStatus, Me.mnuNumberOfCheckPoints, Me.mnuEditPANEL, Me.mnuEditor, Me.mnuFullScreen, Me.mnuAliasName, Me.mnuFieldSchema, Me.mnuViewInputScopes, Me.mnuViewFieldIndex, Me.mnuShowRuler, Me.mnuShowGrid, Me.mnuHideScrollbars, Me.mnuHideToolbar, Me.mnuHideDetails, Me.mnuToolButtons, Me.mnuShowTimer})
        Me.mnuView.Text = "&View"
        '
        'mnuViewToolBox
        '
        Me.mnuViewToolBox.Checked = True
        Me.mnuViewToolBox.Index = 0
        Me.mnuViewToolBox.Text = "Floating Tool Box"
        Me.mnuViewToolBox.Visible = False
        '
        'mnuCheckStatus
        '
        Me.mnuCheckStatus.Index = 1
        Me.mnuCheckStatus.Text = "Check Point Status"
        '
        'mnuNumberOfCheckPoints
        '
        Me.mnuNumberOfCheckPoints.Index = 2
        Me.mnuNumberOfCheckPoints.Text = "Number of Check Points"
        '
        'mnuEditPANEL
        '
        Me.mnuEditPANEL.Index = 3
        Me.mnuEditPANEL.Text = "Correction Panel"
        Me.mnuEditPANEL.Visible = False
        '
        'mnuEditor
        '
        Me.mnuEditor.Index = 4
        Me.mnuEditor.Text = "Editor"
        Me.mnuEditor.Visible = False
        '
        'mnuFullScreen
        '
        Me.mnuFullScreen.Index = 5
        Me.mnuFullScreen.Text = "Full Screen"
        '
        'mnuAliasName
        '
        Me.mnuAliasName.Index = 6
        Me.mnuAliasName.Text = "View Alias Names"
        '
        'mnuFieldSchema
        '
        Me.mnuFieldSchema.Index = 7
        Me.mnuFieldSchema.Text = "View Field Schema"
        '
        'mnuViewInputScopes
        '
        Me.mnuViewInputScopes.Index = 8
        Me.mnuViewInputScopes.Text = "View Input Scopes"
        '
        'mnuViewFieldIndex
        '
        Me.mnuViewFieldIndex.Index = 9
        Me.mnuViewFieldIndex.Text = "View Field Indexes"
        '
        'mnuShowRuler
        '
        Me.mnuShowRuler.Index = 10
        Me.mnuShowRuler.Text = "Show Ruler"
        '
        'mnuShowGrid
        '
        Me.mnuShowGrid.Index = 11
        Me.mnuShowGrid.Text = "Show Alignment Grid"
        '
        'mnuHideScrollbars
        '
        Me.mnuHideScrollbars.Index = 12
        Me.mnuHideScrollbars.Text = "Hide Scroll Bars"
        Me.mnuHideScrollbars.Visible = False
        '
        'mnuHideToolbar
        '
        Me.mnuHideToolbar.Index = 13
        Me.mnuHideToolbar.Text = "Hide Top Toolbar"
        '
        'mnuHideDetails
        '
        Me.mnuHideDetails.Index = 14
        Me.mnuHideDetails.Text = "Hide Details"
        Me.mnuHideDetails.Visible = False
        '
        'mnuToolButtons
        '
        Me.mnuToolButtons.Index = 15
        Me.mnuToolButtons.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuShowFavoriteTree, Me.mnuShowSave, Me.mnuShowSaveClear, Me.mnuShowClearForm, Me.mnuShowHighlighter, Me.mnuShowPenEntry, Me.mnuShowKeyboard, Me.mnuShowSearch, Me.mnuShowFolderSearch, Me.mnuShowPrint, Me.mnuShowSend, Me.mnuShowInkText, Me.mnuShowTextInk, Me.mnuShowNight, Me.mnuShowEraser, Me.mnuShowColoredPens, Me.mnuShowCommonPhrases, Me.mnuShowConfidence, Me.mnuShowAutoIncrementor, Me.mnuShowDesigner, Me.mnuShowFavoriteForm1, Me.mnuShowFormula, Me.mnuViewForm1, Me.mnuViewForm2, Me.mnuViewForm3, Me.mnuViewForm4, Me.mnuBatchProcessing, Me.mnuViewCloseTheForm})
        Me.mnuToolButtons.Text = "Tool Buttons"
        '
        'mnuShowFavoriteTree
        '
        Me.mnuShowFavoriteTree.Checked = True
        Me.mnuShowFavoriteTree.Index = 0
        Me.mnuShowFavoriteTree.Text = "Form Windows"
        '
        'mnuShowSave
        '
        Me.mnuShowSave.Checked = True
        Me.mnuShowSave.Index = 1
        Me.mnuShowSave.Text = "Save"
        '
        'mnuShowSaveClear
        '
        Me.mnuShowSaveClear.Checked = True
        Me.mnuShowSaveClear.Index = 2
        Me.mnuShowSaveClear.Text = "Save and Clear"
        '
        'mnuShowClearForm
        '
        Me.mnuShowClearForm.Checked = True
        Me.mnuShowClearForm.Index = 3
        Me.mnuShowClearForm.Text = "Clear Form"
        '
        'mnuShowHighlighter
        '
        Me.mnuShowHighlighter.Index = 4
        Me.mnuShowHighlighter.Text = "Highlighter"
        '
        'mnuShowPenEntry
        '
        Me.mnuShowPenEntry.Checked = True
        Me.mnuShowPenEntry.Index = 5
        Me.mnuShowPenEntry.Text = "Pen Entry Mode"
        '
        'mnuShowKeyboard
        '
        Me.mnuShowKeyboard.Checked = True
        Me.mnuShowKeyboard.Index = 6
        Me.mnuShowKeyboard.Text = "Keyboard Mode"
        '
        'mnuShowSearch
        '
        Me.mnuShowSearch.Checked = True
        Me.mnuShowSearch.Index = 7
        Me.mnuShowSearch.Text = "Search"
        '
        'mnuShowFolderSearch
        '
        Me.mnuShowFolderSearch.Checked = True
        Me.mnuShowFolderSearch.Index = 8
        Me.mnuShowFolderSearch.Text = "Folder Search"
        '
        'mnuShowPrint
        '
        Me.mnuShowPrint.Checked = True
        Me.mnuShowPrint.Index = 9
        Me.mnuShowPrint.Text = "Print"
        '
        'mnuShowSend
        '
        Me.mnuShowSend.Index = 10
        Me.mnuShowSend.Text = "Send"
        '
        'mnuShowInkText
        '
        Me.mnuShowInkText.Checked = True
        Me.mnuShowInkText.Index = 11
        Me.mnuShowInkText.Text = "Ink to Text"
        '
        'mnuShowTextInk
        '
        Me.mnuShowTextInk.Checked = True
        Me.mnuShowTextInk.Index = 12
        Me.mnuShowTextInk.Text = "Text to Ink"
        '
        'mnuShowNight
        '
        Me.mnuShowNight.Index = 13
        Me.mnuShowNight.Text = "Night Mode"
        '
        'mnuShowEraser
        '
        Me.mnuShowEraser.Checked = True
        Me.mnuShowEraser.Index = 14
        Me.mnuShowEraser.Text = "Eraser"
        '
        'mnuShowColoredPens
        '
        Me.mnuShowColoredPens.Checked = True
        Me.mnuShowColoredPens.Index = 15
        Me.mnuShowColoredPens.Text = "Colored Brushes"
        '
        'mnuShowCommonPhrases
        '
        Me.mnuShowCommonPhrases.Index = 16
        Me.mnuShowCommonPhrases.Text = "Common Phrases"
        '
        'mnuShowConfidence
        '
        Me.mnuShowConfidence.Index = 17
        Me.mnuShowConfidence.Text = "Confidence"
        '
        'mnuShowAutoIncrementor
        '
        Me.mnuShowAutoIncrementor.Index = 18
        Me.mnuShowAutoIncrementor.Text = "Auto Incrementor"
        '
        'mnuShowDesigner
        '
        Me.mnuShowDesigner.Checked = True
        Me.mnuShowDesigner.Index = 19
        Me.mnuShowDesigner.Text = "Designer Toolbox"
        '
        'mnuShowFavoriteForm1
        '
        Me.mnuShowFavoriteForm1.Index = 20
        Me.mnuShowFavoriteForm1.Text = "Favorite Form"
        '
        'mnuShowFormula
        '
        Me.mnuShowFormula.Index = 21
        Me.mnuShowFormula.Text = "Macro Button"
        '
        'mnuViewForm1
        '
        Me.mnuViewForm1.Index = 22
        Me.mnuViewForm1.Text = "Form #1"
        '
        'mnuViewForm2
        '
        Me.mnuViewForm2.Index = 23
        Me.mnuViewForm2.Text = "Form #2"
        '
        'mnuViewForm3
        '
        Me.mnuViewForm3.Index = 24
        Me.mnuViewForm3.Text = "Form #3"
        '
        'mnuViewForm4
        '
        Me.mnuViewForm4.Index = 25
        Me.mnuViewForm4.Text = "Form #4"
        '
        'mnuBatchProcessing
        '
        Me.mnuBatchProcessing.Checked = True
        Me.mnuBatchProcessing.Index = 26
        Me.mnuBatchProcessing.Text = "Batch Processing"
        '
        'mnuViewCloseTheForm
        '
        Me.mnuViewCloseTheForm.Checked = True
        Me.mnuViewCloseTheForm.Index = 27
        Me.mnuViewCloseTheForm.Text = "Close the working form"
        '
        'mnuShowTimer
        '
        Me.mnuShowTimer.Checked = True
        Me.mnuShowTimer.Index = 16
        Me.mnuShowTimer.Text = "Show Timer"
        '
        'mnuTools
        '
        Me.mnuTools.Index = 3
        Me.mnuTools.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPageBuilder2, Me.MenuItem2, Me.mnuImportPicture, Me.mnuPermanentBackground, Me.mnuChangeBackground, Me.mnuHideBackground, Me.mnuRemoveBackground, Me.mnuStraighteningBar, Me.MenuItem9, Me.mnuSizeForm, Me.mnuTabOrder2, Me.mnuSetElementOrder, Me.mnuAddExistingForm, Me.MenuItem26, Me.mnuAutoAlias, Me.mnuCreateAliasFromDB, Me.mnuClearAliases, Me.MenuItem4, Me.mnuConfigureform, Me.MenuItem3, Me.mnuDataLinkBar, Me.mnuRemoveDataLink, Me.mnuMakeLines, Me.mnuCheckboxes, Me.mnuFindCaptionAreas, Me.mnuConfigureUsers, Me.mnuHideDataInput, Me.mnuMakeFieldsFromForm, Me.mnuFormulas, Me.mnuAliasLinker, Me.mnuRemovePageFromForm, Me.mnuUseViewerToAddPages, Me.MenuItem31, Me.mnuScripting, Me.mnuDataValidationWizard, Me.MenuItem30, Me.mnuDesignerPassword, Me.MenuItem37, Me.MenuItem40, Me.mnuLinkNameFieldName, Me.mnuOutlookSearch})
        Me.mnuTools.Text = "&Tools"
        '
        'mnuPageBuilder2
        '
        Me.mnuPageBuilder2.Index = 0
        Me.mnuPageBuilder2.Text = "Form Designer Tool Box"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "-"
        '
        'mnuImportPicture
        '
        Me.mnuImportPicture.Index = 2
        Me.mnuImportPicture.Text = "Add Temporary Background Image"
        '
        'mnuPermanentBackground
        '
        Me.mnuPermanentBackground.Index = 3
        Me.mnuPermanentBackground.Text = "Add Permanent Background Image"
        '
        'mnuChangeBackground
        '
        Me.mnuChangeBackground.Index = 4
        Me.mnuChangeBackground.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFuchsia, Me.mnuMakeRed, Me.mnuBlue, Me.mnuGreen})
        Me.mnuChangeBackground.Text = "Change BackGround Color"
        '
        'mnuFuchsia
        '
        Me.mnuFuchsia.Index = 0
        Me.mnuFuchsia.Text = "Fuchsia"
        '
        'mnuMakeRed
        '
        Me.mnuMakeRed.Index = 1
        Me.mnuMakeRed.Text = "Red"
        '
        'mnuBlue
        '
        Me.mnuBlue.Index = 2
        Me.mnuBlue.Text = "Blue"
        '
        'mnuGreen
        '
        Me.mnuGreen.Index = 3
        Me.mnuGreen.Text = "Green"
        '
        'mnuHideBackground
        '
        Me.mnuHideBackground.Index = 5
        Me.mnuHideBackground.Text = "Hide Temporary Background"
        '
        'mnuRemoveBackground
        '
        Me.mnuRemoveBackground.Index = 6
        Me.mnuRemoveBackground.Text = "Remove Background"
        '
        'mnuStraighteningBar
        '
        Me.mnuStraighteningBar.Index = 7
        Me.mnuStraighteningBar.Text = "Straightening Bar"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 8
        Me.MenuItem9.Text = "-"
        '
        'mnuSizeForm
        '
        Me.mnuSizeForm.Index = 9
        Me.mnuSizeForm.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnu85_11, Me.mnu85_14, Me.mnu11_85, Me.mnuAutoSizeForm})
        Me.mnuSizeForm.Text = "Size Form"
        Me.mnuSizeForm.Visible = False
        '
        'mnu85_11
        '
        Me.mnu85_11.Index = 0
        Me.mnu85_11.Text = "8.5 x 11"
        '
        'mnu85_14
        '
        Me.mnu85_14.Index = 1
        Me.mnu85_14.Text = "8.5 x 14"
        '
        'mnu11_85
        '
        Me.mnu11_85.Index = 2
        Me.mnu11_85.Text = "11 x 8.5"
        '
        'mnuAutoSizeForm
        '
        Me.mnuAutoSizeForm.Index = 3
        Me.mnuAutoSizeForm.Text = "Click Lower Right Corner to Size"
        '
        'mnuTabOrder2
        '
        Me.mnuTabOrder2.Index = 10
        Me.mnuTabOrder2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTabOrderAuto, Me.mnuTabOrderManual})
        Me.mnuTabOrder2.Text = "Set Tab Order"
        '
        'mnuTabOrderAuto
        '
        Me.mnuTabOrderAuto.Index = 0
        Me.mnuTabOrderAuto.Text = "Auto Set"
        '
        'mnuTabOrderManual
        '
        Me.mnuTabOrderManual.Index = 1
        Me.mnuTabOrderManual.Text = "Manual Set"
        '
        'mnuSetElementOrder
        '
        Me.mnuSetElementOrder.Index = 11
        Me.mnuSetElementOrder.Text = "Set Element Order to Tab Order"
        '
        'mnuAddExistingForm
        '
        Me.mnuAddExistingForm.Index = 12
        Me.mnuAddExistingForm.Text = "Add Existing Form"
        '
        'MenuItem26
        '
        Me.MenuItem26.Index = 13
        Me.MenuItem26.Text = "-"
        '
        'mnuAutoAlias
        '
        Me.mnuAutoAlias.Index = 14
        Me.mnuAutoAlias.Text = "Create Alias from Captions"
        '
        'mnuCreateAliasFromDB
        '
        Me.mnuCreateAliasFromDB.Index = 15
        Me.mnuCreateAliasFromDB.Text = "Create Alias from Database Field Names"
        Me.mnuCreateAliasFromDB.Visible = False
        '
        'mnuClearAliases
        '
        Me.mnuClearAliases.Index = 16
        Me.mnuClearAliases.Text = "Clear All Aliases"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 17
        Me.MenuItem4.Text = "-"
        '
        'mnuConfigureform
        '
        Me.mnuConfigureform.Index = 18
        Me.mnuConfigureform.Text = "Configure Page"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 19
        Me.MenuItem3.Text = "-"
        '
        'mnuDataLinkBar
        '
        Me.mnuDataLinkBar.Index = 20
        Me.mnuDataLinkBar.Text = "Data Link Bar"
        '
        'mnuRemoveDataLink
        '
        Me.mnuRemoveDataLink.Index = 21
        Me.mnuRemoveDataLink.Text = "Remove Data Link From Selected Fields"
        Me.mnuRemoveDataLink.Visible = False
        '
        'mnuMakeLines
        '
        Me.mnuMakeLines.Index = 22
        Me.mnuMakeLines.Text = "Make Lines"
        Me.mnuMakeLines.Visible = False
        '
        'mnuCheckboxes
        '
        Me.mnuCheckboxes.Index = 23
        Me.mnuCheckboxes.Text = "Make Checkboxes"
        Me.mnuCheckboxes.Visible = False
        '
        'mnuFindCaptionAreas
        '
        Me.mnuFindCaptionAreas.Index = 24
        Me.mnuFindCaptionAreas.Text = "Find Caption Areas"
        Me.mnuFindCaptionAreas.Visible = False
        '
        'mnuConfigureUsers
        '
        Me.mnuConfigureUsers.Index = 25
        Me.mnuConfigureUsers.Text = "Configure Users"
        Me.mnuConfigureUsers.Visible = False
        '
        'mnuHideDataInput
        '
        Me.mnuHideDataInput.Index = 26
        Me.mnuHideDataInput.Text = "Hide Data Input Fields"
        '
        'mnuMakeFieldsFromForm
        '
        Me.mnuMakeFieldsFromForm.Index = 27
        Me.mnuMakeFieldsFromForm.Text = "Make Fields From Form"
        Me.mnuMakeFieldsFromForm.Visible = False
        '
        'mnuFormulas
        '
        Me.mnuFormulas.Index = 28
        Me.mnuFormulas.Text = "Simple Formula Builder"
        '
        'mnuAliasLinker
        '
        Me.mnuAliasLinker.Index = 29
        Me.mnuAliasLinker.Text = "Alias Linker"
        '
        'mnuRemovePageFromForm
        '
        Me.mnuRemovePageFromForm.Index = 30
        Me.mnuRemovePageFromForm.Text = "Remove Page"
        '
        'mnuUseViewerToAddPages
        '
        Me.mnuUseViewerToAddPages.Index = 31
        Me.mnuUseViewerToAddPages.Text = "Add Page"
        '
        'MenuItem31
        '
        Me.MenuItem31.Index = 32
        Me.MenuItem31.Text = "-"
        '
        'mnuScripting
        '
        Me.mnuScripting.Index = 33
        Me.mnuScripting.Text = "Script Editor"
        '
        'mnuDataValidationWizard
        '
        Me.mnuDataValidationWizard.Index = 34
        Me.mnuDataValidationWizard.Text = "Data Validation/Formula Wizard"
        Me.mnuDataValidationWizard.Visible = False
        '
        'MenuItem30
        '
        Me.MenuItem30.Index = 35
        Me.MenuItem30.Text = "-"
        '
        'mnuDesignerPassword
        '
        Me.mnuDesignerPassword.Index = 36
        Me.mnuDesignerPassword.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuDesignerLockPage, Me.mnuDesignerUnLockPage})
        Me.mnuDesignerPassword.Text = "Template Protection"
        '
        'mnuDesignerLockPage
        '
        Me.mnuDesignerLockPage.Index = 0
        Me.mnuDesignerLockPage.Text = "Lock this Page"
        '
        'mnuDesignerUnLockPage
        '
        Me.mnuDesignerUnLockPage.Index = 1
        Me.mnuDesignerUnLockPage.Text = "UnLock this Page"
        '
        'MenuItem37
        '
        Me.MenuItem37.Index = 37
        Me.MenuItem37.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuScriptLockPage, Me.mnuScriptUnLockPage})
        Me.MenuItem37.Text = "Script Password Protection"
        Me.MenuItem37.Visible = False
        '
        'mnuScriptLockPage
        '
        Me.mnuScriptLockPage.Index = 0
        Me.mnuScriptLockPage.Text = "Lock this Page ( Script Changes )"
        '
        'mnuScriptUnLockPage
        '
        Me.mnuScriptUnLockPage.Index = 1
        Me.mnuScriptUnLockPage.Text = "UnLock this Page ( Script Changes )"
        '
        'MenuItem40
        '
        Me.MenuItem40.Index = 38
        Me.MenuItem40.Text = "-"
        '
        'mnuLinkNameFieldName
        '
        Me.mnuLinkNameFieldName.Index = 39
        Me.mnuLinkNameFieldName.Text = "Make ""Link Name"" the same as ""Field Name"""
        '
        'mnuOutlookSearch
        '
        Me.mnuOutlookSearch.Index = 40
        Me.mnuOutlookSearch.Text = "Search Outlook Folder"
        Me.mnuOutlookSearch.Visible = False
        '
        'mnuWindow
        '
        Me.mnuWindow.Index = 4
        Me.mnuWindow.MdiList = True
        Me.mnuWindow.Text = "&Window"
        '
        'mnuOptions
        '
        Me.mnuOptions.Index = 5
        Me.mnuOptions.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuBatchProcessor, Me.mnuAddFavorite, Me.mnuSelectFolderDirectory, Me.mnuSelectTemplateDirectory, Me.mnuSelectMyPhotos, Me.mnuConfigureOfficeEmail, Me.mnuSaveFastInk, Me.mnuShowEditPanel, Me.mnuUpperCase, Me.mnuViewConfidence, Me.mnuDoNotCorrectionPanel, Me.mnuAutoEraser, Me.mnuCommonPhrases, MenuItem41, Me.mnuDataPopups, Me.MenuItem32, Me.mnuManageSystemDictionary, Me.mnuDataBaseKey, Me.mnuChooseFavoriteForm, Me.mnuCyberPadTools, Me.mnuShowAllFiles, Me.mnuCenterScroll, Me.mnuInkDialogs, Me.mnuShowKeyboardInEditPanel, Me.mnuManageShortcuts, Me.mnuStopLearning, Me.mnuLargeDropDownButtons, Me.mnuFF1, Me.mnuFF2, Me.mnuFF3, Me.mnuFF4, Me.mnuSalesForceSettings, Me.mnuDisableAutoScroll, Me.mnuDisableGestures, Me.mnuAddNewTemplateToOpenForm, Me.mnuResizeImages, Me.mnuIncludeSubdirectories, Me.mnuCreateListOfFolders})
        Me.mnuOptions.Text = "&Options"
        '
        'mnuBatchProcessor
        '
        Me.mnuBatchProcessor.Index = 0
        Me.mnuBatchProcessor.Text = "Batch Processor"
        '
        'mnuAddFavorite
        '
        Me.mnuAddFavorite.Index = 1
        Me.mnuAddFavorite.Text = "Add Favorite Category"
        Me.mnuAddFavorite.Visible = False
        '
        'mnuSelectFolderDirectory
        '
        Me.mnuSelectFolderDirectory.Index = 2
        Me.mnuSelectFolderDirectory.Text = "Select ""My Folders"" Directory"
        '
        'mnuSelectTemplateDirectory
        '
        Me.mnuSelectTemplateDirectory.Index = 3
        Me.mnuSelectTemplateDirectory.Text = "Select ""My Templates"" Directory"
        '
        'mnuSelectMyPhotos
        '
        Me.mnuSelectMyPhotos.Index = 4
        Me.mnuSelectMyPhotos.Text = "Select ""My Photos"" Directory"
        '
        'mnuConfigureOfficeEmail
        '
        Me.mnuConfigureOfficeEmail.Index = 5
        Me.mnuConfigureOfficeEmail.Text = "Configure Email"
        '
        'mnuSaveFastInk
        '
        Me.mnuSaveFastInk.Index = 6
        Me.mnuSaveFastInk.Text = "Save Recognized Ink"
        '
        'mnuShowEditPanel
        '
        Me.mnuShowEditPanel.Index = 7
        Me.mnuShowEditPanel.Text = "Show Edit Panel to Edit"
        Me.mnuShowEditPanel.Visible = False
        '
        'mnuUpperCase
        '
        Me.mnuUpperCase.Index = 8
        Me.mnuUpperCase.Text = "Use Upper Case"
        '
        'mnuViewConfidence
        '
        Me.mnuViewConfidence.Index = 9
        Me.mnuViewConfidence.Text = "Show Recognition Confidence"
        '
        'mnuDoNotCorrectionPanel
        '
        Me.mnuDoNotCorrectionPanel.Index = 10
        Me.mnuDoNotCorrectionPanel.Text = "Do Not Show Correction Panel"
        Me.mnuDoNotCorrectionPanel.Visible = False
        '
        'mnuAutoEraser
        '
        Me.mnuAutoEraser.Index = 11
        Me.mnuAutoEraser.Text = "Auto Eraser Switch"
        Me.mnuAutoEraser.Visible = False
        '
        'mnuCommonPhrases
        '
        Me.mnuCommonPhrases.Index = 12
        Me.mnuCommonPhrases.Text = "Common Phrases Box"
        Me.mnuCommonPhrases.Visible = False
        '
        'mnuDataPopups
        '
        Me.mnuDataPopups.Index = 14
        Me.mnuDataPopups.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNumericFields, Me.mnuTextFields})
        Me.mnuDataPopups.Text = "Data Entry Popups"
        '
        'mnuNumericFields
        '
        Me.mnuNumericFields.Index = 0
        Me.mnuNumericFields.Text = "Numeric Fields"
        '
        'mnuTextFields
        '
        Me.mnuTextFields.Index = 1
        Me.mnuTextFields.Text = "Text Fields"
        '
        'MenuItem32
        '
        Me.MenuItem32.Index = 15
        Me.MenuItem32.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEnglishUS, Me.mnuEnglishUK, Me.mnuSpanish, Me.mnuGerman, Me.mnuDutch, Me.mnuFrench, Me.mnuItalian, Me.mnuPortugues, Me.mnuChineseTraditional, Me.mnuChineseSimplified, Me.mnuJapanese, Me.mnuKorean})
        Me.MenuItem32.Text = "Recognition Language"
        '
        'mnuEnglishUS
        '
        Me.mnuEnglishUS.Enabled = False
        Me.mnuEnglishUS.Index = 0
        Me.mnuEnglishUS.Text = "English (US) Handwriting Recognizer"
        '
        'mnuEnglishUK
        '
        Me.mnuEnglishUK.Enabled = False
        Me.mnuEnglishUK.Index = 1
        Me.mnuEnglishUK.Text = "English (UK) Handwriting Recognizer"
        '
        'mnuSpanish
        '
        Me.mnuSpanish.Enabled = False
        Me.mnuSpanish.Index = 2
        Me.mnuSpanish.Text = "Reconocimiento de escritura a mano en español"
        '
        'mnuGerman
        '
        Me.mnuGerman.Enabled = False
        Me.mnuGerman.Index = 3
        Me.mnuGerman.Text = "Handschrifterkennung - Deutsch"
        '
        'mnuDutch
        '
        Me.mnuDutch.Enabled = False
        Me.mnuDutch.Index = 4
        Me.mnuDutch.Text = "Nederlandstalige handschriftherkenning"
        '
        'mnuFrench
        '
        Me.mnuFrench.Enabled = False
        Me.mnuFrench.Index = 5
        Me.mnuFrench.Text = "Reconnaissance d'écriture - Français"
        '
        'mnuItalian
        '
        Me.mnuItalian.Enabled = False
        Me.mnuItalian.Index = 6
        Me.mnuItalian.Text = "Riconoscimento grafia italiana"
        '
        'mnuPortugues
        '
        Me.mnuPortugues.Enabled = False
        Me.mnuPortugues.Index = 7
        Me.mnuPortugues.Text = "Reconhecedor de Manuscrito da Microsoft para Português (Brasil)"
        '
        'mnuChineseTraditional
        '
        Me.mnuChineseTraditional.Enabled = False
        Me.mnuChineseTraditional.Index = 8
        Me.mnuChineseTraditional.Text = "中文(简体)手写识别器"
        '
        'mnuChineseSimplified
        '
        Me.mnuChineseSimplified.Enabled = False
        Me.mnuChineseSimplified.Index = 9
        Me.mnuChineseSimplified.Text = "中文 (繁體) 手寫辨識器"
        '
        'mnuJapanese
        '
        Me.mnuJapanese.Enabled = False
        Me.mnuJapanese.Index = 10
        Me.mnuJapanese.Text = "日本語手書き認識エンジン"
        '
        'mnuKorean
        '
        Me.mnuKorean.Enabled = False
        Me.mnuKorean.Index = 11
        Me.mnuKorean.Text = "한글 필기 인식기"
        '
        'mnuManageSystemDictionary
        '
        Me.mnuManageSystemDictionary.Index = 16
        Me.mnuManageSystemDictionary.Text = "Manage System Dictionary"
        '
        'mnuDataBaseKey
        '
        Me.mnuDataBaseKey.Index = 17
        Me.mnuDataBaseKey.Text = "Change Database Key"
        '
        'mnuChooseFavoriteForm
        '
        Me.mnuChooseFavoriteForm.Index = 18
        Me.mnuChooseFavoriteForm.Text = "Choose Favorite Form"
        '
        'mnuCyberPadTools
        '
        Me.mnuCyberPadTools.Index = 19
        Me.mnuCyberPadTools.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEnableCyberpad, Me.mnuSelectInk, Me.mnuCyberPad, Me.MenuItem34})
        Me.mnuCyberPadTools.Text = "CyberPad Configuration"
        Me.mnuCyberPadTools.Visible = False
        '
        'mnuEnableCyberpad
        '
        Me.mnuEnableCyberpad.Index = 0
        Me.mnuEnableCyberpad.Text = "Enable Auto Import"
        '
        'mnuSelectInk
        '
        Me.mnuSelectInk.Index = 1
        Me.mnuSelectInk.Text = "Select && Reposition Ink"
        '
        'mnuCyberPad
        '
        Me.mnuCyberPad.Index = 2
        Me.mnuCyberPad.Text = "Set CyberPad Directory"
        '
        'MenuItem34
        '
        Me.MenuItem34.Index = 3
        Me.MenuItem34.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuA, Me.mnuB, Me.mnuC, Me.mnuD, Me.mnuE, Me.mnuF, Me.mnuG, Me.mnuH, Me.mnuI, Me.mnuJ, Me.mnuK, Me.mnuL, Me.mnuM, Me.mnuN, Me.mnuO, Me.mnuP, Me.mnuQ, Me.mnuR, Me.mnuS, Me.mnuT, Me.mnuU, Me.mnuV, Me.mnuW, Me.mnuX, Me.mnuY, Me.mnuZ})
        Me.MenuItem34.Text = "Choose Template Forms"
        '
        'mnuA
        '
        Me.mnuA.Index = 0
        Me.mnuA.Text = "Form for Directory A"
        '
        'mnuB
        '
        Me.mnuB.Index = 1
        Me.mnuB.Text = "Form for Directory B"
        '
        'mnuC
        '
        Me.mnuC.Index = 2
        Me.mnuC.Text = "Form for Directory C"
        '
        'mnuD
        '
        Me.mnuD.Index = 3
        Me.mnuD.Text = "Form for Directory D"
        '
        'mnuE
        '
        Me.mnuE.Index = 4
        Me.mnuE.Text = "Form for Directory E"
        '
        'mnuF
        '
        Me.mnuF.Index = 5
        Me.mnuF.Text = "Form for Directory F"
        '
        'mnuG
        '
        Me.mnuG.Index = 6
        Me.mnuG.Text = "Form for Directory G"
        '
        'mnuH
        '
        Me.mnuH.Index = 7
        Me.mnuH.Text = "Form for Directory H"
        '
        'mnuI
        '
        Me.mnuI.Index = 8
        Me.mnuI.Text = "Form for Directory I"
        '
        'mnuJ
        '
        Me.mnuJ.Index = 9
        Me.mnuJ.Text = "Form for Directory J"
        '
        'mnuK
        '
        Me.mnuK.Index = 10
        Me.mnuK.Text = "Form for Directory K"
        '
        'mnuL
        '
        Me.mnuL.Index = 11
        Me.mnuL.Text = "Form for Directory L"
        '
        'mnuM
        '
        Me.mnuM.Index = 12
        Me.mnuM.Text = "Form for Directory M"
        '
        'mnuN
        '
        Me.mnuN.Index = 13
        Me.mnuN.Text = "Form for Directory N"
        '
        'mnuO
        '
        Me.mnuO.Index = 14
        Me.mnuO.Text = "Form for Directory O"
        '
        'mnuP
        '
        Me.mnuP.Index = 15
        Me.mnuP.Text = "Form for Directory P"
        '
        'mnuQ
        '
        Me.mnuQ.Index = 16
        Me.mnuQ.Text = "Form for Directory Q"
        '
        'mnuR
        '
        Me.mnuR.Index = 17
        Me.mnuR.Text = "Form for Directory R"
        '
        'mnuS
        '
        Me.mnuS.Index = 18
        Me.mnuS.Text = "Form for Directory S"
        '
        'mnuT
        '
        Me.mnuT.Index = 19
        Me.mnuT.Text = "Form for Directory T"
        '
        'mnuU
        '
        Me.mnuU.Index = 20
        Me.mnuU.Text = "Form for Directory U"
        '
        'mnuV
        '
        Me.mnuV.Index = 21
        Me.mnuV.Text = "Form for Directory V"
        '
        'mnuW
        '
        Me.mnuW.Index = 22
        Me.mnuW.Text = "Form for Directory W"
        '
        'mnuX
        '
        Me.mnuX.Index = 23
        Me.mnuX.Text = "Form for Directory X"
        '
        'mnuY
        '
        Me.mnuY.Index = 24
        Me.mnuY.Text = "Form for Directory Y"
        '
        'mnuZ
        '
        Me.mnuZ.Index = 25
        Me.mnuZ.Text = "Form for Directory Z"
        '
        'mnuShowAllFiles
        '
        Me.mnuShowAllFiles.Index = 20
        Me.mnuShowAllFiles.Text = "Show all Files in Folder Tree"
        '
        'mnuCenterScroll
        '
        Me.mnuCenterScroll.Index = 21
        Me.mnuCenterScroll.Text = "Center Scroll Button"
        '
        'mnuInkDialogs
        '
        Me.mnuInkDialogs.Index = 22
        Me.mnuInkDialogs.Text = "Ink Enabled File Dialog Boxes"
        '
        'mnuShowKeyboardInEditPanel
        '
        Me.mnuShowKeyboardInEditPanel.Index = 23
        Me.mnuShowKeyboardInEditPanel.Text = "Always Show Keyboard in Edit Panel"
        '
        'mnuManageShortcuts
        '
        Me.mnuManageShortcuts.Index = 24
        Me.mnuManageShortcuts.Text = "Manage Active Shortcuts"
        '
        'mnuStopLearning
        '
        Me.mnuStopLearning.Index = 25
        Me.mnuStopLearning.Text = "Stop Adding to Learning Fields"
        '
        'mnuLargeDropDownButtons
        '
        Me.mnuLargeDropDownButtons.Index = 26
        Me.mnuLargeDropDownButtons.Text = "Large Drop Down Buttons"
        '
        'mnuFF1
        '
        Me.mnuFF1.Index = 27
        Me.mnuFF1.Text = "Choose Form #1"
        '
        'mnuFF2
        '
        Me.mnuFF2.Index = 28
        Me.mnuFF2.Text = "Choose Form #2"
        '
        'mnuFF3
        '
        Me.mnuFF3.Index = 29
        Me.mnuFF3.Text = "Choose Form #3"
        '
        'mnuFF4
        '
        Me.mnuFF4.Index = 30
        Me.mnuFF4.Text = "Choose Form #4"
        '
        'mnuSalesForceSettings
        '
        Me.mnuSalesForceSettings.Index = 31
        Me.mnuSalesForceSettings.Text = "Manage Sales Force Settings"
        '
        'mnuDisableAutoScroll
        '
        Me.mnuDisableAutoScroll.Index = 32
        Me.mnuDisableAutoScroll.Text = "Disable Auto Scroll"
        '
        'mnuDisableGestures
        '
        Me.mnuDisableGestures.Index = 33
        Me.mnuDisableGestures.Text = "Disable Gestures"
        '
        'mnuAddNewTemplateToOpenForm
        '
        Me.mnuAddNewTemplateToOpenForm.Index = 34
        Me.mnuAddNewTemplateToOpenForm.Text = "Add New Templates to Open Form"
        '
        'mnuResizeImages
        '
        Me.mnuResizeImages.Index = 35
        Me.mnuResizeImages.Text = "Resize Images to Save Storage Space"
        '
        'mnuIncludeSubdirectories
        '
        Me.mnuIncludeSubdirectories.Index = 36
        Me.mnuIncludeSubdirectories.Text = "Include Subdirectories in My Documents Refresh"
        '
        'mnuCreateListOfFolders
        '
        Me.mnuCreateListOfFolders.Index = 37
        Me.mnuCreateListOfFolders.Text = "Create List of Folders"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 6
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuQuickStart, Me.mnuAbout, Me.mnuGestureHelp, Me.MenuItem20, Me.mnuUserManual, Me.mnuScriptingHelp})
        Me.mnuHelp.Text = "&Help"
        '
        'mnuQuickStart
        '
        Me.mnuQuickStart.Index = 0
        Me.mnuQuickStart.Text = "Quick Start Tips"
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 1
        Me.mnuAbout.Text = "About JalnoLor Software"
        '
        'mnuGestureHelp
        '
        Me.mnuGestureHelp.Index = 2
        Me.mnuGestureHelp.Text = "Stroke and Gesture Help"
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 3
        Me.MenuItem20.Text = "Online Help"
        Me.MenuItem20.Visible = False
        '
        'mnuUserManual
        '
        Me.mnuUserManual.Index = 4
        Me.mnuUserManual.Text = "User Manual"
        '
        'mnuScriptingHelp
        '
        Me.mnuScriptingHelp.Index = 5
        Me.mnuScriptingHelp.Text = "Scripting Help"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 7
        Me.MenuItem17.Text = "                      View/Hide Toolbar              "
        '
        'PatientFolderWatcher
        '
        Me.PatientFolderWatcher.EnableRaisingEvents = True
        Me.PatientFolderWatcher.NotifyFilter = CType(((System.IO.NotifyFilters.FileName Or System.IO.NotifyFilters.LastWrite) _
                    Or System.IO.NotifyFilters.CreationTime), System.IO.NotifyFilters)
        Me.PatientFolderWatcher.SynchronizingObject = Me
        '
        'mnuCreateHTML
        '
        Me.mnuCreateHTML.Index = -1
        Me.mnuCreateHTML.Text = "Create HTML Page"
        '
        'mnuCreateWebForm
        '
        Me.mnuCreateWebForm.Index = -1
        Me.mnuCreateWebForm.Text = "Create ASPX Page"
        '
        'mnuAddReportBinder
        '
        Me.mnuAddReportBinder.Index = -1
        Me.mnuAddReportBinder.Text = "Add Report Binder"
        '
        'mnuPrintBlue
        '
        Me.mnuPrintBlue.Index = -1
        Me.mnuPrintBlue.Text = "Print Blue Copy for Logitech Pen"
        Me.mnuPrintBlue.Visible = False
        '
        'mnuSaveKDTInspection
        '
        Me.mnuSaveKDTInspection.Index = -1
        Me.mnuSaveKDTInspection.Text = "Save Complete Inspection"
        Me.mnuSaveKDTInspection.Visible = False
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = -1
        Me.MenuItem1.Text = "Import Ink"
        Me.MenuItem1.Visible = False
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = -1
        Me.MenuItem6.Text = "Build Dictionary"
        Me.MenuItem6.Visible = False
        '
        'mnuPenInk
        '
        Me.mnuPenInk.Index = -1
        Me.mnuPenInk.Text = "Import Pen Ink"
        Me.mnuPenInk.Visible = False
        '
        'mnuPasteHotspot
        '
        Me.mnuPasteHotspot.Index = -1
        Me.mnuPasteHotspot.Text = "Paste Hot Spot"
        Me.mnuPasteHotspot.Visible = False
        '
        'mnuBuildNameDict
        '
        Me.mnuBuildNameDict.Index = -1
        Me.mnuBuildNameDict.Text = "Build Name Dictionary"
        Me.mnuBuildNameDict.Visible = False
        '
        'mnuMakeModel
        '
        Me.mnuMakeModel.Index = -1
        Me.mnuMakeModel.Text = "Build Make Model"
        Me.mnuMakeModel.Visible = False
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = -1
        Me.MenuItem12.Text = "Build Picklist"
        Me.MenuItem12.Visible = False
        '
        'MenuItem27
        '
        Me.MenuItem27.Index = -1
        Me.MenuItem27.Text = "Build Report"
        Me.MenuItem27.Visible = False
        '
        'MenuItem33
        '
        Me.MenuItem33.Index = -1
        Me.MenuItem33.Text = "Import TOP Ink"
        Me.MenuItem33.Visible = False
        '
        'MenuItem36
        '
        Me.MenuItem36.Index = -1
        Me.MenuItem36.Text = "Hide menus"
        Me.MenuItem36.Visible = False
        '
        'mnuEditInk
        '
        Me.mnuEditInk.Index = -1
        Me.mnuEditInk.Text = "Edit Ink "
        Me.mnuEditInk.Visible = False
        '
        'mnuInspectionCreation
        '
        Me.mnuInspectionCreation.Index = -1
        Me.mnuInspectionCreation.Text = ""
        '
        'mnuInspectionRequest
        '
        Me.mnuInspectionRequest.Index = -1
        Me.mnuInspectionRequest.Text = ""
        '
        'mnuLocations
        '
        Me.mnuLocations.Index = -1
        Me.mnuLocations.Text = ""
        '
        'mnuInvestigation
        '
        Me.mnuInvestigation.Index = -1
        Me.mnuInvestigation.Text = ""
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = -1
        Me.MenuItem14.Text = ""
        '
        'mnubackupdb
        '
        Me.mnubackupdb.Index = -1
        Me.mnubackupdb.Text = "Backup Database"
        '
        'mnuDetails
        '
        Me.mnuDetails.Index = -1
        Me.mnuDetails.Text = "Check Point Details"
        '
        'mnuReports
        '
        Me.mnuReports.Index = -1
        Me.mnuReports.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSuperReport, Me.mnuTradeReport, Me.mnuPrintChecklist})
        Me.mnuReports.Text = "&Reports"
        '
        'mnuSuperReport
        '
        Me.mnuSuperReport.Index = 0
        Me.mnuSuperReport.Text = "Superintendent Report"
        '
        'mnuTradeReport
        '
        Me.mnuTradeReport.Index = 1
        Me.mnuTradeReport.Text = "Trade Reports"
        '
        'mnuPrintChecklist
        '
        Me.mnuPrintChecklist.Index = 2
        Me.mnuPrintChecklist.Text = "Print Check List Report"
        '
        'cmFavorites
        '
        Me.cmFavorites.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRemoveFavorite, Me.mnuRenameFavorite})
        '
        'mnuRemoveFavorite
        '
        Me.mnuRemoveFavorite.Index = 0
        Me.mnuRemoveFavorite.Text = "Remove from Favorites "
        '
        'mnuRenameFavorite
        '
        Me.mnuRenameFavorite.Index = 1
        Me.mnuRenameFavorite.Text = "Rename Favorite"
        '
        'tvCases
        '
        Me.tvCases.AllowDrop = True
        Me.tvCases.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tvCases.Dock = System.Windows.Forms.DockStyle.Left
        Me.tvCases.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvCases.FullRowSelect = True
        Me.tvCases.HideSelection = False
        Me.tvCases.ImageIndex = 0
        Me.tvCases.ImageList = Me.ImageList1
        Me.tvCases.ItemHeight = 20
        Me.tvCases.LabelEdit = True
        Me.tvCases.Location = New System.Drawing.Point(368, 0)
        Me.tvCases.Name = "tvCases"
        TreeNode1.ImageIndex = 7
        TreeNode1.Name = ""
        TreeNode1.SelectedImageIndex = 7
        TreeNode1.Text = "Current Work Queue"
        Me.tvCases.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1})
        Me.tvCases.SelectedImageIndex = 0
        Me.tvCases.Size = New System.Drawing.Size(380, 150)
        Me.tvCases.TabIndex = 3
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = """XFML Files|*.xfml"
        Me.OpenFileDialog1.Title = "Select the XFML File"
        '
        'AddPageTemplate
        '
        Me.AddPageTemplate.Filter = "Form Template|*.ActFrm|OMNIForm XFML File|*.xfml"
        Me.AddPageTemplate.ShowReadOnly = True
        Me.AddPageTemplate.Title = "Select the New Page"
        '
        'contextmnuPageBuilder
        '
        Me.contextmnuPageBuilder.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRemoveNode, Me.mnuConfigTable, Me.mnuLinkToPrimaryKey, Me.mnuManytoMany})
        '
        'mnuRemoveNode
        '
        Me.mnuRemoveNode.Index = 0
        Me.mnuRemoveNode.Text = "Remove"
        '
        'mnuConfigTable
        '
        Me.mnuConfigTable.Index = 1
        Me.mnuConfigTable.Text = "Configure"
        '
        'mnuLinkToPrimaryKey
        '
        Me.mnuLinkToPrimaryKey.Index = 2
        Me.mnuLinkToPrimaryKey.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnu1, Me.mnu2, Me.mnu3, Me.mnu4, Me.mnu5, Me.mnu6, Me.mnu7, Me.mnu8, Me.mnu9, Me.mnu10, Me.mnu11, Me.mnu12, Me.mnu13, Me.mnu14, Me.mnu15, Me.mnu16, Me.mnu17, Me.mnu18, Me.mnu19, Me.mnu20})
        Me.mnuLinkToPrimaryKey.Text = "One to Many Link"
        '
        'mnu1
        '
        Me.mnu1.Index = 0
        Me.mnu1.Text = "1"
        '
        'mnu2
        '
        Me.mnu2.Index = 1
        Me.mnu2.Text = "2"
        '
        'mnu3
        '
        Me.mnu3.Index = 2
        Me.mnu3.Text = "3"
        '
        'mnu4
        '
        Me.mnu4.Index = 3
        Me.mnu4.Text = "4"
        '
        'mnu5
        '
        Me.mnu5.Index = 4
        Me.mnu5.Text = "5"
        '
        'mnu6
        '
        Me.mnu6.Index = 5
        Me.mnu6.Text = "6"
        '
        'mnu7
        '
        Me.mnu7.Index = 6
        Me.mnu7.Text = "7"
        '
        'mnu8
        '
        Me.mnu8.Index = 7
        Me.mnu8.Text = "8"
        '
        'mnu9
        '
        Me.mnu9.Index = 8
        Me.mnu9.Text = "9"
        '
        'mnu10
        '
        Me.mnu10.Index = 9
        Me.mnu10.Text = "10"
        '
        'mnu11
        '
        Me.mnu11.Index = 10
        Me.mnu11.Text = "11"
        '
        'mnu12
        '
        Me.mnu12.Index = 11
        Me.mnu12.Text = "12"
        '
        'mnu13
        '
        Me.mnu13.Index = 12
        Me.mnu13.Text = "13"
        '
        'mnu14
        '
        Me.mnu14.Index = 13
        Me.mnu14.Text = "14"
        '
        'mnu15
        '
        Me.mnu15.Index = 14
        Me.mnu15.Text = "15"
        '
        'mnu16
        '
        Me.mnu16.Index = 15
        Me.mnu16.Text = "16"
        '
        'mnu17
        '
        Me.mnu17.Index = 16
        Me.mnu17.Text = "17"
        '
        'mnu18
        '
        Me.mnu18.Index = 17
        Me.mnu18.Text = "18"
        '
        'mnu19
        '
        Me.mnu19.Index = 18
        Me.mnu19.Text = "19"
        '
        'mnu20
        '
        Me.mnu20.Index = 19
        Me.mnu20.Text = "20"
        '
        'mnuManytoMany
        '
        Me.mnuManytoMany.Index = 3
        Me.mnuManytoMany.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mmnu1, Me.mmnu2, Me.mmnu3, Me.mmnu4, Me.mmnu5, Me.mmnu6, Me.mmnu7, Me.mmnu8, Me.mmnu9, Me.mmnu10, Me.mmnu11, Me.mmnu12, Me.mmnu13, Me.mmnu14, Me.mmnu15, Me.mmnu16, Me.mmnu17, Me.mmnu18, Me.mmnu19, Me.mmnu20})
        Me.mnuManytoMany.Text = "Many to Many Link"
        '
        'mmnu1
        '
        Me.mmnu1.Index = 0
        Me.mmnu1.Text = "1"
        '
        'mmnu2
        '
        Me.mmnu2.Index = 1
        Me.mmnu2.Text = "2"
        '
        'mmnu3
        '
        Me.mmnu3.Index = 2
        Me.mmnu3.Text = "3"
        '
        'mmnu4
        '
        Me.mmnu4.Index = 3
        Me.mmnu4.Text = "4"
        '
        'mmnu5
        '
        Me.mmnu5.Index = 4
        Me.mmnu5.Text = "5"
        '
        'mmnu6
        '
        Me.mmnu6.Index = 5
        Me.mmnu6.Text = "6"
        '
        'mmnu7
        '
        Me.mmnu7.Index = 6
        Me.mmnu7.Text = "7"
        '
        'mmnu8
        '
        Me.mmnu8.Index = 7
        Me.mmnu8.Text = "8"
        '
        'mmnu9
        '
        Me.mmnu9.Index = 8
        Me.mmnu9.Text = "9"
        '
        'mmnu10
        '
        Me.mmnu10.Index = 9
        Me.mmnu10.Text = "10"
        '
        'mmnu11
        '
        Me.mmnu11.Index = 10
        Me.mmnu11.Text = "11"
        '
        'mmnu12
        '
        Me.mmnu12.Index = 11
        Me.mmnu12.Text = "12"
        '
        'mmnu13
        '
        Me.mmnu13.Index = 12
        Me.mmnu13.Text = "13"
        '
        'mmnu14
        '
        Me.mmnu14.Index = 13
        Me.mmnu14.Text = "14"
        '
        'mmnu15
        '
        Me.mmnu15.Index = 14
        Me.mmnu15.Text = "15"
        '
        'mmnu16
        '
        Me.mmnu16.Index = 15
        Me.mmnu16.Text = "16"
        '
        'mmnu17
        '
        Me.mmnu17.Index = 16
        Me.mmnu17.Text = "17"
        '
        'mmnu18
        '
        Me.mmnu18.Index = 17
        Me.mmnu18.Text = "18"
        '
        'mmnu19
        '
        Me.mmnu19.Index = 18
        Me.mmnu19.Text = "19"
        '
        'mmnu20
        '
        Me.mmnu20.Index = 19
        Me.mmnu20.Text = "20"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument2
        '
        'Splitter3
        '
        Me.Splitter3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Splitter3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter3.Location = New System.Drawing.Point(650, 73)
        Me.Splitter3.MinExtra = 1
        Me.Splitter3.MinSize = 1
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(8, 571)
        Me.Splitter3.TabIndex = 2
        Me.Splitter3.TabStop = False
        '
        'cboZoom
        '
        Me.cboZoom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboZoom.Items.AddRange(New Object() {"50%", "60%", "78%", "87%", "100%", "112%", "125%", "150%", "175%", "200%", "225%", "250%", "300%", "400%", "500%"})
        Me.cboZoom.Location = New System.Drawing.Point(666, 6)
        Me.cboZoom.Name = "cboZoom"
        Me.cboZoom.Size = New System.Drawing.Size(56, 21)
        Me.cboZoom.TabIndex = 16
        Me.cboZoom.Text = "125%"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.tvFavorites)
        Me.Panel4.Controls.Add(Me.Splitter6)
        Me.Panel4.Controls.Add(Me.tvCases)
        Me.Panel4.Controls.Add(Me.Splitter4)
        Me.Panel4.Controls.Add(Me.tvPages)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 73)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(650, 150)
        Me.Panel4.TabIndex = 20
        Me.Panel4.Visible = False
        '
        'tvFavorites
        '
        Me.tvFavorites.AllowDrop = True
        Me.tvFavorites.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tvFavorites.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvFavorites.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvFavorites.ImageIndex = 0
        Me.tvFavorites.ImageList = Me.ImageList1
        Me.tvFavorites.Indent = 19
        Me.tvFavorites.ItemHeight = 16
        Me.tvFavorites.LabelEdit = True
        Me.tvFavorites.Location = New System.Drawing.Point(756, 0)
        Me.tvFavorites.Name = "tvFavorites"
        TreeNode2.ImageIndex = 116
        TreeNode2.Name = ""
        TreeNode2.SelectedImageIndex = 116
        TreeNode2.Text = "Favorites"
        Me.tvFavorites.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode2})
        Me.tvFavorites.SelectedImageIndex = 0
        Me.tvFavorites.Size = New System.Drawing.Size(0, 150)
        Me.tvFavorites.TabIndex = 7
        '
        'Splitter6
        '
        Me.Splitter6.Location = New System.Drawing.Point(748, 0)
        Me.Splitter6.MinExtra = 2
        Me.Splitter6.MinSize = 2
        Me.Splitter6.Name = "Splitter6"
        Me.Splitter6.Size = New System.Drawing.Size(8, 150)
        Me.Splitter6.TabIndex = 10
        Me.Splitter6.TabStop = False
        '
        'Splitter4
        '
        Me.Splitter4.Location = New System.Drawing.Point(360, 0)
        Me.Splitter4.MinExtra = 2
        Me.Splitter4.MinSize = 2
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(8, 150)
        Me.Splitter4.TabIndex = 8
        Me.Splitter4.TabStop = False
        '
        'tvPages
        '
        Me.tvPages.AllowDrop = True
        Me.tvPages.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tvPages.Dock = System.Windows.Forms.DockStyle.Left
        Me.tvPages.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvPages.ForeColor = System.Drawing.Color.Blue
        Me.tvPages.FullRowSelect = True
        Me.tvPages.HideSelection = False
        Me.tvPages.ImageIndex = 0
        Me.tvPages.ImageList = Me.ImageList1
        Me.tvPages.ItemHeight = 20
        Me.tvPages.LabelEdit = True
        Me.tvPages.Location = New System.Drawing.Point(0, 0)
        Me.tvPages.Name = "tvPages"
        TreeNode3.ImageIndex = 0
        TreeNode3.Name = ""
        TreeNode3.SelectedImageIndex = 0
        TreeNode3.Text = "Pages"
        Me.tvPages.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode3})
        Me.tvPages.SelectedImageIndex = 0
        Me.tvPages.Size = New System.Drawing.Size(360, 150)
        Me.tvPages.TabIndex = 1
        '
        'SplitterTop
        '
        Me.SplitterTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplitterTop.Location = New System.Drawing.Point(0, 223)
        Me.SplitterTop.MinExtra = 2
        Me.SplitterTop.MinSize = 2
        Me.SplitterTop.Name = "SplitterTop"
        Me.SplitterTop.Size = New System.Drawing.Size(650, 8)
        Me.SplitterTop.TabIndex = 21
        Me.SplitterTop.TabStop = False
        '
        'OpenPictureDialog
        '
        Me.OpenPictureDialog.Filter = "Picture Files|*.bmp;*.jpg;*.gif;*.tif"
        '
        'CMCases
        '
        Me.CMCases.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRemoveFromQue, Me.mnuValidate, Me.mnuSendForApproval, Me.mnuPrintNode, Me.mnuRefreshCaseTree, Me.mnuViewXML})
        '
        'mnuRemoveFromQue
        '
        Me.mnuRemoveFromQue.Index = 0
        Me.mnuRemoveFromQue.Text = "Remove From Queue"
        '
        'mnuValidate
        '
        Me.mnuValidate.Index = 1
        Me.mnuValidate.Text = "Validate"
        '
        'mnuSendForApproval
        '
        Me.mnuSendForApproval.Index = 2
        Me.mnuSendForApproval.Text = "Send for Approval"
        '
        'mnuPrintNode
        '
        Me.mnuPrintNode.Index = 3
        Me.mnuPrintNode.Text = "Print"
        '
        'mnuRefreshCaseTree
        '
        Me.mnuRefreshCaseTree.Index = 4
        Me.mnuRefreshCaseTree.Text = "Refresh Tree"
        '
        'mnuViewXML
        '
        Me.mnuViewXML.Index = 5
        Me.mnuViewXML.Text = "View XML"
        '
        'tbDrawing
        '
        Me.tbDrawing.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.btnShapes, Me.btnSelect, Me.btnLarge, Me.btnFree, Me.btnStraight, Me.btnRectangles, Me.btnCircles, Me.btnArrow, Me.btnDotToDot, Me.btnColor1, Me.btnColor2, Me.btnColor3, Me.btnColor4, Me.btnColor5, Me.btnColor6, Me.btnColor7, Me.btnColor8, Me.btnColor9, Me.btnColor10, Me.btnColor11, Me.btnColor12, Me.btnColor13, Me.btnColor14, Me.btnColor15, Me.btnSaveInk, Me.btnSmall, Me.btnJoinShapes, Me.btnRotate, Me.btnGrid, Me.btnCut, Me.tbEraser, Me.tbText})
        Me.tbDrawing.ButtonSize = New System.Drawing.Size(28, 28)
        Me.tbDrawing.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tbDrawing.DropDownArrows = True
        Me.tbDrawing.ImageList = Me.LargeIcons
        Me.tbDrawing.Location = New System.Drawing.Point(0, 644)
        Me.tbDrawing.Name = "tbDrawing"
        Me.tbDrawing.ShowToolTips = True
        Me.tbDrawing.Size = New System.Drawing.Size(1018, 66)
        Me.tbDrawing.TabIndex = 23
        Me.tbDrawing.Visible = False
        '
        'btnShapes
        '
        Me.btnShapes.DropDownMenu = Me.CMShapeLibrary
        Me.btnShapes.ImageIndex = 85
        Me.btnShapes.Name = "btnShapes"
        Me.btnShapes.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.btnShapes.Tag = "Shapes"
        Me.btnShapes.Text = "Shapes"
        Me.btnShapes.ToolTipText = "Shapes"
        '
        'CMShapeLibrary
        '
        Me.CMShapeLibrary.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAddShapeToLibrary, Me.mnuAddImageToLibrary, Me.mnuAddGroupToLibrary, Me.mnuHideLibrary})
        '
        'mnuAddShapeToLibrary
        '
        Me.mnuAddShapeToLibrary.Index = 0
        Me.mnuAddShapeToLibrary.Text = "Add Ink Shape To Library"
        '
        'mnuAddImageToLibrary
        '
        Me.mnuAddImageToLibrary.Index = 1
        Me.mnuAddImageToLibrary.Text = "Add Image to Library"
        Me.mnuAddImageToLibrary.Visible = False
        '
        'mnuAddGroupToLibrary
        '
        Me.mnuAddGroupToLibrary.Index = 2
        Me.mnuAddGroupToLibrary.Text = "Add Group to Library"
        Me.mnuAddGroupToLibrary.Visible = False
        '
        'mnuHideLibrary
        '
        Me.mnuHideLibrary.Index = 3
        Me.mnuHideLibrary.Text = "Show Shape/Image Library"
        '
        'btnSelect
        '
        Me.btnSelect.ImageIndex = 41
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnSelect.Tag = "Select"
        Me.btnSelect.Text = "Select"
        Me.btnSelect.ToolTipText = "Select"
        '
        'btnLarge
        '
        Me.btnLarge.DropDownMenu = Me.cmPenThickness
        Me.btnLarge.ImageIndex = 39
        Me.btnLarge.Name = "btnLarge"
        Me.btnLarge.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.btnLarge.Tag = "PenThickness"
        Me.btnLarge.Text = "Large"
        Me.btnLarge.ToolTipText = "Large"
        '
        'cmPenThickness
        '
        Me.cmPenThickness.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPoint10, Me.mnuPoint20, Me.mnuPoint30, Me.mnuPoint40, Me.mnuPoint50, Me.mnuPointCustom})
        '
        'mnuPoint10
        '
        Me.mnuPoint10.Index = 0
        Me.mnuPoint10.Text = "Extra Fine Point"
        '
        'mnuPoint20
        '
        Me.mnuPoint20.Index = 1
        Me.mnuPoint20.Text = "Fine Point"
        '
        'mnuPoint30
        '
        Me.mnuPoint30.Index = 2
        Me.mnuPoint30.Text = "Medium Point"
        '
        'mnuPoint40
        '
        Me.mnuPoint40.Index = 3
        Me.mnuPoint40.Text = "Thick Point"
        '
        'mnuPoint50
        '
        Me.mnuPoint50.Index = 4
        Me.mnuPoint50.Text = "Extra Thick Point"
        '
        'mnuPointCustom
        '
        Me.mnuPointCustom.Index = 5
        Me.mnuPointCustom.Text = "Custom Point"
        '
        'btnFree
        '
        Me.btnFree.ImageIndex = 42
        Me.btnFree.Name = "btnFree"
        Me.btnFree.Pushed = True
        Me.btnFree.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnFree.Tag = "Free Hand"
        Me.btnFree.Text = "Free Hand"
        Me.btnFree.ToolTipText = "Free Hand"
        '
        'btnStraight
        '
        Me.btnStraight.ImageIndex = 45
        Me.btnStraight.Name = "btnStraight"
        Me.btnStraight.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnStraight.Tag = "Straight"
        Me.btnStraight.Text = "Straight lines"
        Me.btnStraight.ToolTipText = "Straight lines"
        '
        'btnRectangles
        '
        Me.btnRectangles.ImageIndex = 44
        Me.btnRectangles.Name = "btnRectangles"
        Me.btnRectangles.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnRectangles.Tag = "Rectangles"
        Me.btnRectangles.Text = "Rectangles"
        Me.btnRectangles.ToolTipText = "Rectangles"
        '
        'btnCircles
        '
        Me.btnCircles.ImageIndex = 43
        Me.btnCircles.Name = "btnCircles"
        Me.btnCircles.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnCircles.Tag = "Circles"
        Me.btnCircles.Text = "Circles"
        Me.btnCircles.ToolTipText = "Circles"
        '
        'btnArrow
        '
        Me.btnArrow.ImageIndex = 86
        Me.btnArrow.Name = "btnArrow"
        Me.btnArrow.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnArrow.Tag = "Arrow"
        Me.btnArrow.Text = "Medium"
        Me.btnArrow.ToolTipText = "Medium"
        Me.btnArrow.Visible = False
        '
        'btnDotToDot
        '
        Me.btnDotToDot.ImageIndex = 46
        Me.btnDotToDot.Name = "btnDotToDot"
        Me.btnDotToDot.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnDotToDot.Tag = "DotToDot"
        Me.btnDotToDot.Text = "Dot To Dot"
        Me.btnDotToDot.ToolTipText = "Dot To Dot"
        '
        'btnColor1
        '
        Me.btnColor1.ImageIndex = 99
        Me.btnColor1.Name = "btnColor1"
        Me.btnColor1.Tag = "Colors"
        Me.btnColor1.Text = "Pen Color"
        Me.btnColor1.ToolTipText = "Pen Color"
        '
        'btnColor2
        '
        Me.btnColor2.ImageIndex = 22
        Me.btnColor2.Name = "btnColor2"
        Me.btnColor2.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnColor2.Tag = "Dark Red"
        Me.btnColor2.Text = "Dark Red"
        Me.btnColor2.ToolTipText = "Dark Red"
        Me.btnColor2.Visible = False
        '
        'btnColor3
        '
        Me.btnColor3.ImageIndex = 23
        Me.btnColor3.Name = "btnColor3"
        Me.btnColor3.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnColor3.Tag = "Dark Green"
        Me.btnColor3.Text = "Dark Green"
        Me.btnColor3.ToolTipText = "Dark Green"
        Me.btnColor3.Visible = False
        '
        'btnColor4
        '
        Me.btnColor4.ImageIndex = 24
        Me.btnColor4.Name = "btnColor4"
        Me.btnColor4.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnColor4.Tag = "Dark Yellow"
        Me.btnColor4.Text = "Dark Yellow"
        Me.btnColor4.ToolTipText = "Dark Yellow"
        Me.btnColor4.Visible = False
        '
        'btnColor5
        '
        Me.btnColor5.ImageIndex = 25
        Me.btnColor5.Name = "btnColor5"
        Me.btnColor5.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnColor5.Tag = "Dark Blue"
        Me.btnColor5.Text = "Dark Blue"
        Me.btnColor5.ToolTipText = "Dark Blue"
        Me.btnColor5.Visible = False
        '
        'btnColor6
        '
        Me.btnColor6.ImageIndex = 26
        Me.btnColor6.Name = "btnColor6"
        Me.btnColor6.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnColor6.Tag = "Dark Purple"
        Me.btnColor6.Text = "Dark Purple"
        Me.btnColor6.ToolTipText = "Dark Purple"
        Me.btnColor6.Visible = False
        '
        'btnColor7
        '
        Me.btnColor7.ImageIndex = 27
        Me.btnColor7.Name = "btnColor7"
        Me.btnColor7.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnColor7.Tag = "Dark Cyan"
        Me.btnColor7.Text = "Dark Cyan"
        Me.btnColor7.ToolTipText = "Dark Cyan"
        Me.btnColor7.Visible = False
        '
        'btnColor8
        '
        Me.btnColor8.ImageIndex = 28
        Me.btnColor8.Name = "btnColor8"
        Me.btnColor8.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnColor8.Tag = "Red"
        Me.btnColor8.Text = "Red"
        Me.btnColor8.ToolTipText = "Red"
        Me.btnColor8.Visible = False
        '
        'btnColor9
        '
        Me.btnColor9.ImageIndex = 29
        Me.btnColor9.Name = "btnColor9"
        Me.btnColor9.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnColor9.Tag = "Green"
        Me.btnColor9.Text = "Green"
        Me.btnColor9.ToolTipText = "Green"
        Me.btnColor9.Visible = False
        '
        'btnColor10
        '
        Me.btnColor10.ImageIndex = 30
        Me.btnColor10.Name = "btnColor10"
        Me.btnColor10.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnColor10.Tag = "Yellow"
        Me.btnColor10.Text = "Yellow"
        Me.btnColor10.ToolTipText = "Yellow"
        Me.btnColor10.Visible = False
        '
        'btnColor11
        '
        Me.btnColor11.ImageIndex = 31
        Me.btnColor11.Name = "btnColor11"
        Me.btnColor11.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnColor11.Tag = "Purple"
        Me.btnColor11.Text = "Purple"
        Me.btnColor11.ToolTipText = "Purple"
        Me.btnColor11.Visible = False
        '
        'btnColor12
        '
        Me.btnColor12.ImageIndex = 32
        Me.btnColor12.Name = "btnColor12"
        Me.btnColor12.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnColor12.Tag = "Cyan"
        Me.btnColor12.Text = "Cyan"
        Me.btnColor12.ToolTipText = "Cyan"
        Me.btnColor12.Visible = False
        '
        'btnColor13
        '
        Me.btnColor13.ImageIndex = 33
        Me.btnColor13.Name = "btnColor13"
        Me.btnColor13.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnColor13.Tag = "Blue"
        Me.btnColor13.Text = "Blue"
        Me.btnColor13.ToolTipText = "Blue"
        Me.btnColor13.Visible = False
        '
        'btnColor14
        '
        Me.btnColor14.ImageIndex = 34
        Me.btnColor14.Name = "btnColor14"
        Me.btnColor14.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnColor14.Tag = "Gray"
        Me.btnColor14.Text = "Gray"
        Me.btnColor14.ToolTipText = "Gray"
        Me.btnColor14.Visible = False
        '
        'btnColor15
        '
        Me.btnColor15.ImageIndex = 35
        Me.btnColor15.Name = "btnColor15"
        Me.btnColor15.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnColor15.Tag = "White"
        Me.btnColor15.Text = "White"
        Me.btnColor15.ToolTipText = "White"
        Me.btnColor15.Visible = False
        '
        'btnSaveInk
        '
        Me.btnSaveInk.ImageIndex = 11
        Me.btnSaveInk.Name = "btnSaveInk"
        Me.btnSaveInk.Tag = "SaveInk"
        Me.btnSaveInk.Text = "Save Ink"
        Me.btnSaveInk.ToolTipText = "Save Ink"
        Me.btnSaveInk.Visible = False
        '
        'btnSmall
        '
        Me.btnSmall.ImageIndex = 37
        Me.btnSmall.Name = "btnSmall"
        Me.btnSmall.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnSmall.Tag = "Small"
        Me.btnSmall.Text = "Small"
        Me.btnSmall.ToolTipText = "Small"
        Me.btnSmall.Visible = False
        '
        'btnJoinShapes
        '
        Me.btnJoinShapes.ImageIndex = 47
        Me.btnJoinShapes.Name = "btnJoinShapes"
        Me.btnJoinShapes.Tag = "Join"
        Me.btnJoinShapes.Text = "Join"
        Me.btnJoinShapes.ToolTipText = "Join"
        '
        'btnRotate
        '
        Me.btnRotate.DropDownMenu = Me.CMRotate
        Me.btnRotate.ImageIndex = 48
        Me.btnRotate.Name = "btnRotate"
        Me.btnRotate.Tag = "Rotate"
        Me.btnRotate.Text = "Rotate"
        Me.btnRotate.ToolTipText = "Rotate"
        Me.btnRotate.Visible = False
        '
        'CMRotate
        '
        Me.CMRotate.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAdd90, Me.mnuMinus90, Me.mnuAdd45, Me.mnuMinus45, Me.mnuAdd20, Me.mnuMinus20, Me.mnuAdd10, Me.mnuMinus10, Me.mnuAdd5, Me.mnuMinus5, Me.mnuAdd1, Me.mnuMinus1, Me.mnuHorzMirror, Me.mnuVertMirror})
        '
        'mnuAdd90
        '
        Me.mnuAdd90.Index = 0
        Me.mnuAdd90.Text = "+90"
        '
        'mnuMinus90
        '
        Me.mnuMinus90.Index = 1
        Me.mnuMinus90.Text = "-90"
        '
        'mnuAdd45
        '
        Me.mnuAdd45.Index = 2
        Me.mnuAdd45.Text = "+45"
        '
        'mnuMinus45
        '
        Me.mnuMinus45.Index = 3
        Me.mnuMinus45.Text = "-45"
        '
        'mnuAdd20
        '
        Me.mnuAdd20.Index = 4
        Me.mnuAdd20.Text = "+20"
        '
        'mnuMinus20
        '
        Me.mnuMinus20.Index = 5
        Me.mnuMinus20.Text = "-20"
        '
        'mnuAdd10
        '
        Me.mnuAdd10.Index = 6
        Me.mnuAdd10.Text = "+10"
        '
        'mnuMinus10
        '
        Me.mnuMinus10.Index = 7
        Me.mnuMinus10.Text = "-10"
        '
        'mnuAdd5
        '
        Me.mnuAdd5.Index = 8
        Me.mnuAdd5.Text = "+5"
        '
        'mnuMinus5
        '
        Me.mnuMinus5.Index = 9
        Me.mnuMinus5.Text = "-5"
        '
        'mnuAdd1
        '
        Me.mnuAdd1.Index = 10
        Me.mnuAdd1.Text = "+1"
        '
        'mnuMinus1
        '
        Me.mnuMinus1.Index = 11
        Me.mnuMinus1.Text = "-1"
        '
        'mnuHorzMirror
        '
        Me.mnuHorzMirror.Index = 12
        Me.mnuHorzMirror.Text = "Horizontal Mirror"
        '
        'mnuVertMirror
        '
        Me.mnuVertMirror.Index = 13
        Me.mnuVertMirror.Text = "Vertical Mirror"
        '
        'btnGrid
        '
        Me.btnGrid.ImageIndex = 49
        Me.btnGrid.Name = "btnGrid"
        Me.btnGrid.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnGrid.Tag = "Grid"
        Me.btnGrid.Text = "Grid"
        Me.btnGrid.ToolTipText = "Grid"
        Me.btnGrid.Visible = False
        '
        'btnCut
        '
        Me.btnCut.ImageIndex = 52
        Me.btnCut.Name = "btnCut"
        Me.btnCut.Tag = "Cut"
        Me.btnCut.Text = "Cut"
        Me.btnCut.ToolTipText = "Cut"
        '
        'tbEraser
        '
        Me.tbEraser.ImageIndex = 59
        Me.tbEraser.Name = "tbEraser"
        Me.tbEraser.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbEraser.Tag = "Eraser"
        Me.tbEraser.Text = "Eraser"
        Me.tbEraser.ToolTipText = "Eraser"
        '
        'tbText
        '
        Me.tbText.ImageIndex = 105
        Me.tbText.Name = "tbText"
        Me.tbText.Tag = "Text"
        Me.tbText.Text = "Text"
        '
        'Splitter5
        '
        Me.Splitter5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter5.Location = New System.Drawing.Point(0, 636)
        Me.Splitter5.Name = "Splitter5"
        Me.Splitter5.Size = New System.Drawing.Size(650, 8)
        Me.Splitter5.TabIndex = 33
        Me.Splitter5.TabStop = False
        Me.Splitter5.Visible = False
        '
        'SplitterShapes
        '
        Me.SplitterShapes.Location = New System.Drawing.Point(100, 231)
        Me.SplitterShapes.Name = "SplitterShapes"
        Me.SplitterShapes.Size = New System.Drawing.Size(8, 405)
        Me.SplitterShapes.TabIndex = 38
        Me.SplitterShapes.TabStop = False
        Me.SplitterShapes.Visible = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.pnlInkShapes)
        Me.Panel5.Controls.Add(Me.tvInspection)
        Me.Panel5.Controls.Add(Me.VScrollShapes)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 231)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(100, 405)
        Me.Panel5.TabIndex = 45
        Me.Panel5.Visible = False
        '
        'pnlInkShapes
        '
        Me.pnlInkShapes.Controls.Add(Me.InkShapes)
        Me.pnlInkShapes.Location = New System.Drawing.Point(0, 0)
        Me.pnlInkShapes.Name = "pnlInkShapes"
        Me.pnlInkShapes.Size = New System.Drawing.Size(64, 338)
        Me.pnlInkShapes.TabIndex = 44
        '
        'InkShapes
        '
        Me.InkShapes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InkShapes.Location = New System.Drawing.Point(0, 0)
        Me.InkShapes.MarginX = -2147483648
        Me.InkShapes.MarginY = -2147483648
        Me.InkShapes.Name = "InkShapes"
        Me.InkShapes.Size = New System.Drawing.Size(64, 338)
        Me.InkShapes.TabIndex = 0
        '
        'tvInspection
        '
        Me.tvInspection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvInspection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvInspection.FullRowSelect = True
        Me.tvInspection.HideSelection = False
        Me.tvInspection.ImageIndex = 0
        Me.tvInspection.ImageList = Me.KDTImages
        Me.tvInspection.ItemHeight = 18
        Me.tvInspection.Location = New System.Drawing.Point(0, 0)
        Me.tvInspection.Name = "tvInspection"
        Me.tvInspection.SelectedImageIndex = 0
        Me.tvInspection.Size = New System.Drawing.Size(84, 405)
        Me.tvInspection.TabIndex = 46
        '
        'KDTImages
        '
        Me.KDTImages.ImageStream = CType(resources.GetObject("KDTImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.KDTImages.TransparentColor = System.Drawing.Color.Transparent
        Me.KDTImages.Images.SetKeyName(0, "")
        Me.KDTImages.Images.SetKeyName(1, "")
        Me.KDTImages.Images.SetKeyName(2, "")
        Me.KDTImages.Images.SetKeyName(3, "")
        Me.KDTImages.Images.SetKeyName(4, "")
        '
        'VScrollShapes
        '
        Me.VScrollShapes.Dock = System.Windows.Forms.DockStyle.Right
        Me.VScrollShapes.LargeChange = 5
        Me.VScrollShapes.Location = New System.Drawing.Point(84, 0)
        Me.VScrollShapes.Name = "VScrollShapes"
        Me.VScrollShapes.Size = New System.Drawing.Size(16, 405)
        Me.VScrollShapes.TabIndex = 45
        '
        'ExpandNodeTimer
        '
        Me.ExpandNodeTimer.Interval = 200
        '
        'InsertPictureTimer
        '
        Me.InsertPictureTimer.Interval = 10000
        '
        'OpenCusorDialog
        '
        Me.OpenCusorDialog.Filter = """Cursor Files|*.cur"
        Me.OpenCusorDialog.Title = "Select the Cursor"
        '
        'SaveTemplateDialog
        '
        Me.SaveTemplateDialog.DefaultExt = "actt"
        Me.SaveTemplateDialog.Filter = "Templates|*.ActFrm|Documents|*.ActInk"
        Me.SaveTemplateDialog.Title = "Save As"
        '
        'tbDesign
        '
        Me.tbDesign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDesign.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbNew, Me.tbOpen, Me.tbSave, Me.tbPrint, Me.tbUndo, Me.tbCopy, Me.tbPaste})
        Me.tbDesign.ButtonSize = New System.Drawing.Size(16, 16)
        Me.tbDesign.DropDownArrows = True
        Me.tbDesign.ImageList = Me.smallIconsDesigner
        Me.tbDesign.Location = New System.Drawing.Point(0, 44)
        Me.tbDesign.Name = "tbDesign"
        Me.tbDesign.ShowToolTips = True
        Me.tbDesign.Size = New System.Drawing.Size(1018, 29)
        Me.tbDesign.TabIndex = 47
        '
        'tbNew
        '
        Me.tbNew.ImageIndex = 0
        Me.tbNew.Name = "tbNew"
        Me.tbNew.Tag = "New"
        Me.tbNew.Visible = False
        '
        'tbOpen
        '
        Me.tbOpen.ImageIndex = 1
        Me.tbOpen.Name = "tbOpen"
        Me.tbOpen.Tag = "Open"
        Me.tbOpen.Visible = False
        '
        'tbSave
        '
        Me.tbSave.ImageIndex = 2
        Me.tbSave.Name = "tbSave"
        Me.tbSave.Tag = "Save"
        '
        'tbPrint
        '
        Me.tbPrint.ImageIndex = 3
        Me.tbPrint.Name = "tbPrint"
        Me.tbPrint.Tag = "Print"
        Me.tbPrint.Visible = False
        '
        'tbUndo
        '
        Me.tbUndo.ImageIndex = 4
        Me.tbUndo.Name = "tbUndo"
        Me.tbUndo.Tag = "Undo"
        Me.tbUndo.Visible = False
        '
        'tbCopy
        '
        Me.tbCopy.ImageIndex = 5
        Me.tbCopy.Name = "tbCopy"
        Me.tbCopy.Tag = "Copy"
        Me.tbCopy.Visible = False
        '
        'tbPaste
        '
        Me.tbPaste.ImageIndex = 6
        Me.tbPaste.Name = "tbPaste"
        Me.tbPaste.Tag = "Paste"
        Me.tbPaste.Visible = False
        '
        'smallIconsDesigner
        '
        Me.smallIconsDesigner.ImageStream = CType(resources.GetObject("smallIconsDesigner.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.smallIconsDesigner.TransparentColor = System.Drawing.Color.Transparent
        Me.smallIconsDesigner.Images.SetKeyName(0, "")
        Me.smallIconsDesigner.Images.SetKeyName(1, "")
        Me.smallIconsDesigner.Images.SetKeyName(2, "")
        Me.smallIconsDesigner.Images.SetKeyName(3, "")
        Me.smallIconsDesigner.Images.SetKeyName(4, "")
        Me.smallIconsDesigner.Images.SetKeyName(5, "")
        Me.smallIconsDesigner.Images.SetKeyName(6, "")
        '
        'chkRecycleForm
        '
        Me.chkRecycleForm.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkRecycleForm.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRecycleForm.ImageIndex = 3
        Me.chkRecycleForm.ImageList = Me.ImageListPins
        Me.chkRecycleForm.Location = New System.Drawing.Point(169, 1)
        Me.chkRecycleForm.Name = "chkRecycleForm"
        Me.chkRecycleForm.Size = New System.Drawing.Size(25, 25)
        Me.chkRecycleForm.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.chkRecycleForm, "Open Forms in New Window")
        Me.chkRecycleForm.UseVisualStyleBackColor = True
        '
        'ImageListPins
        '
        Me.ImageListPins.ImageStream = CType(resources.GetObject("ImageListPins.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListPins.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListPins.Images.SetKeyName(0, "")
        Me.ImageListPins.Images.SetKeyName(1, "")
        Me.ImageListPins.Images.SetKeyName(2, "REFRESH.ICO")
        Me.ImageListPins.Images.SetKeyName(3, "")
        Me.ImageListPins.Images.SetKeyName(4, "")
        Me.ImageListPins.Images.SetKeyName(5, "")
        Me.ImageListPins.Images.SetKeyName(6, "GoToPreviousMessage.bmp")
        Me.ImageListPins.Images.SetKeyName(7, "ExpandSpaceHS.bmp")
        Me.ImageListPins.Images.SetKeyName(8, "ExpandSpaceHS.png")
        Me.ImageListPins.Images.SetKeyName(9, "GoToPreviousMessage.png")
        Me.ImageListPins.Images.SetKeyName(10, "Collapse_large.bmp")
        Me.ImageListPins.Images.SetKeyName(11, "Expand_large.bmp")
        Me.ImageListPins.Images.SetKeyName(12, "WispRefresh.ico")
        '
        'chkPinFavorites
        '
        Me.chkPinFavorites.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkPinFavorites.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkPinFavorites.ImageIndex = 1
        Me.chkPinFavorites.ImageList = Me.ImageListPins
        Me.chkPinFavorites.Location = New System.Drawing.Point(200, 1)
        Me.chkPinFavorites.Name = "chkPinFavorites"
        Me.chkPinFavorites.Size = New System.Drawing.Size(25, 25)
        Me.chkPinFavorites.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkPinFavorites, "Pin the Favorite Forms Window")
        Me.chkPinFavorites.UseVisualStyleBackColor = True
        '
        'btnAppendPage
        '
        Me.btnAppendPage.BackColor = System.Drawing.SystemColors.Control
        Me.btnAppendPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAppendPage.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAppendPage.ImageIndex = 94
        Me.btnAppendPage.ImageList = Me.LargeIcons
        Me.btnAppendPage.Location = New System.Drawing.Point(127, 1)
        Me.btnAppendPage.Name = "btnAppendPage"
        Me.btnAppendPage.Size = New System.Drawing.Size(38, 38)
        Me.btnAppendPage.TabIndex = 66
        Me.btnAppendPage.Tag = "Add New Page"
        Me.ToolTip1.SetToolTip(Me.btnAppendPage, "Add New Page")
        Me.btnAppendPage.UseVisualStyleBackColor = False
        '
        'lblTimer
        '
        Me.lblTimer.AutoSize = True
        Me.lblTimer.BackColor = System.Drawing.Color.Black
        Me.lblTimer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTimer.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimer.ForeColor = System.Drawing.Color.Yellow
        Me.lblTimer.Location = New System.Drawing.Point(167, 2)
        Me.lblTimer.Name = "lblTimer"
        Me.lblTimer.Size = New System.Drawing.Size(74, 31)
        Me.lblTimer.TabIndex = 67
        Me.lblTimer.Text = "00:00"
        Me.ToolTip1.SetToolTip(Me.lblTimer, "00:00")
        '
        'btnRefresh
        '
        Me.btnRefresh.ImageIndex = 12
        Me.btnRefresh.ImageList = Me.ImageListPins
        Me.btnRefresh.Location = New System.Drawing.Point(169, 0)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 23)
        Me.btnRefresh.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.btnRefresh, "Refresh Documents")
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'chkHideTemplates
        '
        Me.chkHideTemplates.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkHideTemplates.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkHideTemplates.ImageIndex = 8
        Me.chkHideTemplates.ImageList = Me.ImageListPins
        Me.chkHideTemplates.Location = New System.Drawing.Point(197, 0)
        Me.chkHideTemplates.Name = "chkHideTemplates"
        Me.chkHideTemplates.Size = New System.Drawing.Size(23, 23)
        Me.chkHideTemplates.TabIndex = 4
        Me.chkHideTemplates.UseVisualStyleBackColor = True
        '
        'txtPageNumber
        '
        Me.txtPageNumber.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPageNumber.Enabled = False
        Me.txtPageNumber.Location = New System.Drawing.Point(44, 22)
        Me.txtPageNumber.Name = "txtPageNumber"
        Me.txtPageNumber.Size = New System.Drawing.Size(24, 13)
        Me.txtPageNumber.TabIndex = 53
        Me.txtPageNumber.Text = "1"
        '
        'pnlPages
        '
        Me.pnlPages.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPages.BackColor = System.Drawing.SystemColors.Control
        Me.pnlPages.Controls.Add(Me.cboPageNmber)
        Me.pnlPages.Controls.Add(Me.Label1)
        Me.pnlPages.Controls.Add(Me.lblTimer)
        Me.pnlPages.Controls.Add(Me.btnAppendPage)
        Me.pnlPages.Controls.Add(Me.Label2)
        Me.pnlPages.Controls.Add(Me.txtPageNumber)
        Me.pnlPages.Controls.Add(Me.btnNextPage)
        Me.pnlPages.Controls.Add(Me.btnPreviousPage)
        Me.pnlPages.Controls.Add(Me.chkPageLock)
        Me.pnlPages.Location = New System.Drawing.Point(768, 2)
        Me.pnlPages.Name = "pnlPages"
        Me.pnlPages.Size = New System.Drawing.Size(244, 40)
        Me.pnlPages.TabIndex = 57
        '
        'cboPageNmber
        '
        Me.cboPageNmber.FormattingEnabled = True
        Me.cboPageNmber.Location = New System.Drawing.Point(40, 18)
        Me.cboPageNmber.Name = "cboPageNmber"
        Me.cboPageNmber.Size = New System.Drawing.Size(45, 21)
        Me.cboPageNmber.TabIndex = 70
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(44, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 14)
        Me.Label1.TabIndex = 69
        Me.Label1.Text = "Page"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label2.Location = New System.Drawing.Point(144, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 16)
        Me.Label2.TabIndex = 65
        Me.Label2.Text = "Lock"
        Me.Label2.Visible = False
        '
        'btnNextPage
        '
        Me.btnNextPage.Enabled = False
        Me.btnNextPage.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnNextPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNextPage.ImageIndex = 117
        Me.btnNextPage.ImageList = Me.LargeIcons
        Me.btnNextPage.Location = New System.Drawing.Point(86, 2)
        Me.btnNextPage.Name = "btnNextPage"
        Me.btnNextPage.Size = New System.Drawing.Size(38, 38)
        Me.btnNextPage.TabIndex = 56
        '
        'btnPreviousPage
        '
        Me.btnPreviousPage.Enabled = False
        Me.btnPreviousPage.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPreviousPage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviousPage.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPreviousPage.ImageIndex = 136
        Me.btnPreviousPage.ImageList = Me.LargeIcons
        Me.btnPreviousPage.Location = New System.Drawing.Point(0, 2)
        Me.btnPreviousPage.Name = "btnPreviousPage"
        Me.btnPreviousPage.Size = New System.Drawing.Size(38, 38)
        Me.btnPreviousPage.TabIndex = 55
        '
        'chkPageLock
        '
        Me.chkPageLock.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkPageLock.BackColor = System.Drawing.SystemColors.ControlLight
        Me.chkPageLock.Location = New System.Drawing.Point(236, 18)
        Me.chkPageLock.Name = "chkPageLock"
        Me.chkPageLock.Size = New System.Drawing.Size(16, 16)
        Me.chkPageLock.TabIndex = 64
        Me.chkPageLock.UseVisualStyleBackColor = False
        Me.chkPageLock.Visible = False
        '
        'chkZoomLock
        '
        Me.chkZoomLock.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkZoomLock.BackColor = System.Drawing.SystemColors.ControlLight
        Me.chkZoomLock.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkZoomLock.Location = New System.Drawing.Point(709, 26)
        Me.chkZoomLock.Name = "chkZoomLock"
        Me.chkZoomLock.Size = New System.Drawing.Size(14, 14)
        Me.chkZoomLock.TabIndex = 60
        Me.chkZoomLock.UseVisualStyleBackColor = False
        '
        'lblLockZoom
        '
        Me.lblLockZoom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLockZoom.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lblLockZoom.Location = New System.Drawing.Point(669, 26)
        Me.lblLockZoom.Name = "lblLockZoom"
        Me.lblLockZoom.Size = New System.Drawing.Size(40, 16)
        Me.lblLockZoom.TabIndex = 62
        Me.lblLockZoom.Text = "Lock"
        '
        'cmEditFloorRegion
        '
        Me.cmEditFloorRegion.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuViewRoom, Me.mnuEditRoom, Me.mnuEditRoomName, Me.MenuItem29, Me.mnuEditFloor, Me.mnuEditFloorName})
        '
        'mnuViewRoom
        '
        Me.mnuViewRoom.Index = 0
        Me.mnuViewRoom.Text = "View Room"
        '
        'mnuEditRoom
        '
        Me.mnuEditRoom.Index = 1
        Me.mnuEditRoom.Text = "Edit Room"
        '
        'mnuEditRoomName
        '
        Me.mnuEditRoomName.Index = 2
        Me.mnuEditRoomName.Text = "Edit Room Name"
        '
        'MenuItem29
        '
        Me.MenuItem29.Index = 3
        Me.MenuItem29.Text = "-"
        '
        'mnuEditFloor
        '
        Me.mnuEditFloor.Index = 4
        Me.mnuEditFloor.Text = "Edit Floor"
        '
        'mnuEditFloorName
        '
        Me.mnuEditFloorName.Index = 5
        Me.mnuEditFloorName.Text = "Edit Floor Name"
        '
        'BarcodeTimer
        '
        Me.BarcodeTimer.Enabled = True
        Me.BarcodeTimer.Interval = 200
        '
        'AttachmentTimer
        '
        Me.AttachmentTimer.Interval = 5000
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'cmFavoriteForms
        '
        Me.cmFavoriteForms.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAddFavoriteForm})
        '
        'mnuAddFavoriteForm
        '
        Me.mnuAddFavoriteForm.Index = 0
        Me.mnuAddFavoriteForm.Text = "Add a Favorite Form"
        '
        'PanelFileSystem
        '
        Me.PanelFileSystem.Controls.Add(Me.Panel7)
        Me.PanelFileSystem.Controls.Add(Me.Splitter7)
        Me.PanelFileSystem.Controls.Add(Me.Panel6)
        Me.PanelFileSystem.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelFileSystem.Location = New System.Drawing.Point(108, 231)
        Me.PanelFileSystem.Name = "PanelFileSystem"
        Me.PanelFileSystem.Size = New System.Drawing.Size(228, 405)
        Me.PanelFileSystem.TabIndex = 69
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.SystemColors.Control
        Me.Panel7.Controls.Add(Me.btnRefresh)
        Me.Panel7.Controls.Add(Me.chkHideTemplates)
        Me.Panel7.Controls.Add(Me.lblCustomerDocuments)
        Me.Panel7.Controls.Add(Me.tvFolders)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 295)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(228, 110)
        Me.Panel7.TabIndex = 2
        '
        'lblCustomerDocuments
        '
        Me.lblCustomerDocuments.Location = New System.Drawing.Point(8, 8)
        Me.lblCustomerDocuments.Name = "lblCustomerDocuments"
        Me.lblCustomerDocuments.Size = New System.Drawing.Size(78, 13)
        Me.lblCustomerDocuments.TabIndex = 1
        Me.lblCustomerDocuments.Text = "Documents"
        '
        'tvFolders
        '
        Me.tvFolders.AllowDrop = True
        Me.tvFolders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.tvFolders.ContextMenu = Me.CMFileSystem2
        Me.tvFolders.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvFolders.ImageIndex = 0
        Me.tvFolders.ImageList = Me.SmallIcons
        Me.tvFolders.Location = New System.Drawing.Point(0, 22)
        Me.tvFolders.Name = "tvFolders"
        Me.tvFolders.SelectedImageIndex = 0
        Me.tvFolders.Size = New System.Drawing.Size(228, 110)
        Me.tvFolders.TabIndex = 0
        '
        'CMFileSystem2
        '
        Me.CMFileSystem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRename2, Me.mnuDelete2, Me.mnuCopy2, Me.mnuPaste2, Me.mnuNewFolder2, Me.mnuSetRootFolder2, Me.mnuRefreshFolderTree, Me.MenuItem42, Me.mnuExportDatatoCurrentForm, Me.mnuViewTrackingReport})
        '
        'mnuRename2
        '
        Me.mnuRename2.Index = 0
        Me.mnuRename2.Text = "Rename"
        '
        'mnuDelete2
        '
        Me.mnuDelete2.Index = 1
        Me.mnuDelete2.Text = "Delete"
        '
        'mnuCopy2
        '
        Me.mnuCopy2.Index = 2
        Me.mnuCopy2.Text = "Copy"
        '
        'mnuPaste2
        '
        Me.mnuPaste2.Index = 3
        Me.mnuPaste2.Text = "Paste"
        '
        'mnuNewFolder2
        '
        Me.mnuNewFolder2.Index = 4
        Me.mnuNewFolder2.Text = "New Folder"
        '
        'mnuSetRootFolder2
        '
        Me.mnuSetRootFolder2.Index = 5
        Me.mnuSetRootFolder2.Text = "Set Root Folder"
        '
        'mnuRefreshFolderTree
        '
        Me.mnuRefreshFolderTree.Index = 6
        Me.mnuRefreshFolderTree.Text = "Refresh Tree"
        '
        'MenuItem42
        '
        Me.MenuItem42.Index = 7
        Me.MenuItem42.Text = "-"
        '
        'mnuExportDatatoCurrentForm
        '
        Me.mnuExportDatatoCurrentForm.Index = 8
        Me.mnuExportDatatoCurrentForm.Text = "Export Data to Current Open Form"
        '
        'mnuViewTrackingReport
        '
        Me.mnuViewTrackingReport.Index = 9
        Me.mnuViewTrackingReport.Text = "View Tracking Report"
        '
        'SmallIcons
        '
        Me.SmallIcons.ImageStream = CType(resources.GetObject("SmallIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.SmallIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.SmallIcons.Images.SetKeyName(0, "")
        Me.SmallIcons.Images.SetKeyName(1, "")
        Me.SmallIcons.Images.SetKeyName(2, "")
        Me.SmallIcons.Images.SetKeyName(3, "")
        Me.SmallIcons.Images.SetKeyName(4, "")
        Me.SmallIcons.Images.SetKeyName(5, "")
        Me.SmallIcons.Images.SetKeyName(6, "")
        Me.SmallIcons.Images.SetKeyName(7, "")
        Me.SmallIcons.Images.SetKeyName(8, "")
        Me.SmallIcons.Images.SetKeyName(9, "")
        '
        'Splitter7
        '
        Me.Splitter7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Splitter7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter7.Location = New System.Drawing.Point(0, 287)
        Me.Splitter7.Name = "Splitter7"
        Me.Splitter7.Size = New System.Drawing.Size(228, 8)
        Me.Splitter7.TabIndex = 1
        Me.Splitter7.TabStop = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel6.Controls.Add(Me.chkRecycleForm)
        Me.Panel6.Controls.Add(Me.chkPinFavorites)
        Me.Panel6.Controls.Add(Me.lblTemplateLibrary)
        Me.Panel6.Controls.Add(Me.tvTemplates)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(228, 287)
        Me.Panel6.TabIndex = 0
        '
        'lblTemplateLibrary
        '
        Me.lblTemplateLibrary.Location = New System.Drawing.Point(8, 8)
        Me.lblTemplateLibrary.Name = "lblTemplateLibrary"
        Me.lblTemplateLibrary.Size = New System.Drawing.Size(94, 13)
        Me.lblTemplateLibrary.TabIndex = 1
        Me.lblTemplateLibrary.Text = "Template Library"
        '
        'tvTemplates
        '
        Me.tvTemplates.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.tvTemplates.ContextMenu = Me.CMFileSystem
        Me.tvTemplates.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvTemplates.HideSelection = False
        Me.tvTemplates.ImageIndex = 0
        Me.tvTemplates.ImageList = Me.SmallIcons
        Me.tvTemplates.Location = New System.Drawing.Point(0, 24)
        Me.tvTemplates.Name = "tvTemplates"
        Me.tvTemplates.SelectedImageIndex = 0
        Me.tvTemplates.Size = New System.Drawing.Size(228, 263)
        Me.tvTemplates.TabIndex = 0
        '
        'CMFileSystem
        '
        Me.CMFileSystem.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRenameFileSystem, Me.mnuDeleteFileSystem, Me.mnuCopyFileSystem, Me.mnuPasteFileSystem, Me.mnuNewFolderFileSystem, Me.mnuSetRootFolder, Me.mnuRefreshTemplateTree})
        '
        'mnuRenameFileSystem
        '
        Me.mnuRenameFileSystem.Index = 0
        Me.mnuRenameFileSystem.Text = "Rename"
        '
        'mnuDeleteFileSystem
        '
        Me.mnuDeleteFileSystem.Index = 1
        Me.mnuDeleteFileSystem.Text = "Delete"
        '
        'mnuCopyFileSystem
        '
        Me.mnuCopyFileSystem.Index = 2
        Me.mnuCopyFileSystem.Text = "Copy"
        '
        'mnuPasteFileSystem
        '
        Me.mnuPasteFileSystem.Index = 3
        Me.mnuPasteFileSystem.Text = "Paste"
        '
        'mnuNewFolderFileSystem
        '
        Me.mnuNewFolderFileSystem.Index = 4
        Me.mnuNewFolderFileSystem.Text = "New Folder"
        '
        'mnuSetRootFolder
        '
        Me.mnuSetRootFolder.Index = 5
        Me.mnuSetRootFolder.Text = "Set Root Folder"
        '
        'mnuRefreshTemplateTree
        '
        Me.mnuRefreshTemplateTree.Index = 6
        Me.mnuRefreshTemplateTree.Text = "Refresh Tree"
        '
        'SplitterFileSystem
        '
        Me.SplitterFileSystem.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitterFileSystem.Location = New System.Drawing.Point(336, 231)
        Me.SplitterFileSystem.MinExtra = 120
        Me.SplitterFileSystem.MinSize = 120
        Me.SplitterFileSystem.Name = "SplitterFileSystem"
        Me.SplitterFileSystem.Size = New System.Drawing.Size(8, 405)
        Me.SplitterFileSystem.TabIndex = 70
        Me.SplitterFileSystem.TabStop = False
        '
        'TimerOutlook
        '
        Me.TimerOutlook.Interval = 10000
        '
        'TimerClosing
        '
        Me.TimerClosing.Interval = 1000
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.FavoriteForms, Me.Save, Me.tbSaveClear, Me.tbClearForm, Me.tbHilighter, Me.tbSignature, Me.btnInputPanel, Me.btnFastEntry, Me.tbKeyBoard, Me.Search, Me.FolderSearch, Me.tbPrintForm, Me.tbReturn, Me.Send, Me.btnReturn, Me.btnInkToText, Me.btnTextToInk, Me.tbNight, Me.Eraser, Me.tbCorrection, Me.tbPhrases, Me.tbConfidence, Me.tbBack, Me.tbFlipPlan, Me.tbFullScreen, Me.tbAutoIncrement, Me.ToolBarButton1, Me.FormDesigner, Me.tbHide, Me.FavoriteForm, Me.tbMacro, Me.LinkedForms, Me.FavoriteForm1, Me.FavoriteForm2, Me.FavoriteForm3, Me.FavoriteForm4, Me.Billing, Me.BatchProcess, Me.CloseTheForm})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(28, 28)
        Me.ToolBar1.CausesValidation = False
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.LargeIcons
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(1018, 44)
        Me.ToolBar1.TabIndex = 78
        Me.ToolBar1.Wrappable = False
        '
        'FavoriteForms
        '
        Me.FavoriteForms.ImageIndex = 156
        Me.FavoriteForms.Name = "FavoriteForms"
        Me.FavoriteForms.Tag = "Form Windows"
        Me.FavoriteForms.ToolTipText = "Favorite Form Trees"
        '
        'Save
        '
        Me.Save.DropDownMenu = Me.cmSave
        Me.Save.ImageIndex = 153
        Me.Save.Name = "Save"
        Me.Save.Tag = "Save"
        Me.Save.ToolTipText = "Save"
        Me.Save.Visible = False
        '
        'tbSaveClear
        '
        Me.tbSaveClear.ImageIndex = 90
        Me.tbSaveClear.Name = "tbSaveClear"
        Me.tbSaveClear.Tag = "SaveClear"
        Me.tbSaveClear.ToolTipText = "Save/Clear to Fill Out Same Form Again"
        '
        'tbClearForm
        '
        Me.tbClearForm.ImageIndex = 91
        Me.tbClearForm.Name = "tbClearForm"
        Me.tbClearForm.Tag = "ClearForm"
        Me.tbClearForm.ToolTipText = "Clear Form"
        '
        'tbHilighter
        '
        Me.tbHilighter.ImageIndex = 74
        Me.tbHilighter.Name = "tbHilighter"
        Me.tbHilighter.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbHilighter.Tag = "HiLighter"
        Me.tbHilighter.ToolTipText = "Hi Lighter"
        '
        'tbSignature
        '
        Me.tbSignature.ImageIndex = 75
        Me.tbSignature.Name = "tbSignature"
        Me.tbSignature.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbSignature.Tag = "Signature"
        Me.tbSignature.ToolTipText = "Signature"
        Me.tbSignature.Visible = False
        '
        'btnInputPanel
        '
        Me.btnInputPanel.ImageIndex = 57
        Me.btnInputPanel.Name = "btnInputPanel"
        Me.btnInputPanel.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnInputPanel.Tag = "EditTicket"
        Me.btnInputPanel.ToolTipText = "Edit Panel"
        Me.btnInputPanel.Visible = False
        '
        'btnFastEntry
        '
        Me.btnFastEntry.DropDownMenu = Me.CMInkMode
        Me.btnFastEntry.ImageIndex = 56
        Me.btnFastEntry.Name = "btnFastEntry"
        Me.btnFastEntry.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnFastEntry.Tag = "InkMode"
        Me.btnFastEntry.ToolTipText = "Pen Entry Mode"
        '
        'tbKeyBoard
        '
        Me.tbKeyBoard.ImageIndex = 19
        Me.tbKeyBoard.Name = "tbKeyBoard"
        Me.tbKeyBoard.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbKeyBoard.Tag = "KeyBoard"
        Me.tbKeyBoard.ToolTipText = "Key Board Mode"
        '
        'Search
        '
        Me.Search.ImageIndex = 166
        Me.Search.Name = "Search"
        Me.Search.Tag = "Search"
        Me.Search.ToolTipText = "Search"
        '
        'FolderSearch
        '
        Me.FolderSearch.ImageIndex = 12
        Me.FolderSearch.Name = "FolderSearch"
        Me.FolderSearch.Tag = "FolderSearch"
        Me.FolderSearch.ToolTipText = "Folder Search"
        '
        'tbPrintForm
        '
        Me.tbPrintForm.ImageIndex = 128
        Me.tbPrintForm.Name = "tbPrintForm"
        Me.tbPrintForm.Tag = "PrintPage"
        Me.tbPrintForm.ToolTipText = "Print"
        '
        'tbReturn
        '
        Me.tbReturn.ImageIndex = 132
        Me.tbReturn.Name = "tbReturn"
        Me.tbReturn.Tag = "Return"
        Me.tbReturn.ToolTipText = "Return"
        Me.tbReturn.Visible = False
        '
        'Send
        '
        Me.Send.DropDownMenu = Me.cmSendOutLook
        Me.Send.ImageIndex = 164
        Me.Send.Name = "Send"
        Me.Send.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.Send.Tag = "Send"
        Me.Send.ToolTipText = "Send"
        '
        'btnReturn
        '
        Me.btnReturn.ImageIndex = 54
        Me.btnReturn.Name = "btnReturn"
        Me.btnReturn.Tag = "Return"
        Me.btnReturn.ToolTipText = "Return"
        Me.btnReturn.Visible = False
        '
        'btnInkToText
        '
        Me.btnInkToText.DropDownMenu = Me.cmRecognize
        Me.btnInkToText.ImageIndex = 163
        Me.btnInkToText.Name = "btnInkToText"
        Me.btnInkToText.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.btnInkToText.Tag = "InkToText"
        Me.btnInkToText.ToolTipText = "Convert Ink to Text"
        '
        'btnTextToInk
        '
        Me.btnTextToInk.DropDownMenu = Me.cmTextToInk
        Me.btnTextToInk.ImageIndex = 165
        Me.btnTextToInk.Name = "btnTextToInk"
        Me.btnTextToInk.Tag = "TextToInk"
        Me.btnTextToInk.ToolTipText = "Text Back To Ink"
        '
        'tbNight
        '
        Me.tbNight.ImageIndex = 55
        Me.tbNight.Name = "tbNight"
        Me.tbNight.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbNight.Tag = "Night"
        Me.tbNight.ToolTipText = "Night Mode"
        Me.tbNight.Visible = False
        '
        'Eraser
        '
        Me.Eraser.DropDownMenu = Me.CMAutoEraser
        Me.Eraser.ImageIndex = 122
        Me.Eraser.Name = "Eraser"
        Me.Eraser.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.Eraser.Tag = "Eraser"
        Me.Eraser.ToolTipText = "Eraser"
        '
        'tbCorrection
        '
        Me.tbCorrection.DropDownMenu = Me.PenColor
        Me.tbCorrection.ImageIndex = 5
        Me.tbCorrection.Name = "tbCorrection"
        Me.tbCorrection.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.tbCorrection.Tag = "PenColor"
        Me.tbCorrection.ToolTipText = "Drawing Brushes"
        '
        'tbPhrases
        '
        Me.tbPhrases.ImageIndex = 151
        Me.tbPhrases.Name = "tbPhrases"
        Me.tbPhrases.Tag = "Phrases"
        Me.tbPhrases.ToolTipText = "Common Phrases"
        '
        'tbConfidence
        '
        Me.tbConfidence.ImageIndex = 118
        Me.tbConfidence.Name = "tbConfidence"
        Me.tbConfidence.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbConfidence.Tag = "Confidence"
        Me.tbConfidence.ToolTipText = "Recognition Confidence Indicator"
        Me.tbConfidence.Visible = False
        '
        'tbBack
        '
        Me.tbBack.ImageIndex = 132
        Me.tbBack.Name = "tbBack"
        Me.tbBack.Tag = "Back"
        Me.tbBack.ToolTipText = "Back"
        '
        'tbFlipPlan
        '
        Me.tbFlipPlan.ImageIndex = 81
        Me.tbFlipPlan.Name = "tbFlipPlan"
        Me.tbFlipPlan.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbFlipPlan.Tag = "FlipPlan"
        Me.tbFlipPlan.ToolTipText = "Flip Plan"
        Me.tbFlipPlan.Visible = False
        '
        'tbFullScreen
        '
        Me.tbFullScreen.ImageIndex = 82
        Me.tbFullScreen.Name = "tbFullScreen"
        Me.tbFullScreen.Tag = "FullScreen"
        Me.tbFullScreen.ToolTipText = "Full Screen"
        Me.tbFullScreen.Visible = False
        '
        'tbAutoIncrement
        '
        Me.tbAutoIncrement.DropDownMenu = Me.CMAutoNumber
        Me.tbAutoIncrement.ImageIndex = 144
        Me.tbAutoIncrement.Name = "tbAutoIncrement"
        Me.tbAutoIncrement.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.tbAutoIncrement.Tag = "AutoIncrement"
        Me.tbAutoIncrement.ToolTipText = "Auto Incrementor"
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Visible = False
        '
        'FormDesigner
        '
        Me.FormDesigner.ImageIndex = 161
        Me.FormDesigner.Name = "FormDesigner"
        Me.FormDesigner.Tag = "FormDesigner"
        Me.FormDesigner.ToolTipText = "Form Designer ToolBox"
        Me.FormDesigner.Visible = False
        '
        'tbHide
        '
        Me.tbHide.ImageIndex = 64
        Me.tbHide.Name = "tbHide"
        Me.tbHide.Tag = "HideTrees"
        Me.tbHide.ToolTipText = "Hide Work Flow Trees"
        Me.tbHide.Visible = False
        '
        'FavoriteForm
        '
        Me.FavoriteForm.ImageIndex = 92
        Me.FavoriteForm.Name = "FavoriteForm"
        Me.FavoriteForm.Tag = "FavoriteForm"
        Me.FavoriteForm.ToolTipText = "Favorite Form"
        '
        'tbMacro
        '
        Me.tbMacro.ImageIndex = 93
        Me.tbMacro.Name = "tbMacro"
        Me.tbMacro.Tag = "Formula"
        Me.tbMacro.ToolTipText = "Invoke the Macro Button Script Code"
        '
        'LinkedForms
        '
        Me.LinkedForms.DropDownMenu = Me.CMLinkedForms
        Me.LinkedForms.ImageIndex = 124
        Me.LinkedForms.Name = "LinkedForms"
        Me.LinkedForms.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.LinkedForms.Tag = "LinkedForms"
        Me.LinkedForms.ToolTipText = "Linked Forms"
        Me.LinkedForms.Visible = False
        '
        'FavoriteForm1
        '
        Me.FavoriteForm1.ImageIndex = 100
        Me.FavoriteForm1.Name = "FavoriteForm1"
        Me.FavoriteForm1.Tag = "FavoriteForm1"
        Me.FavoriteForm1.ToolTipText = "Favorite Form 1"
        '
        'FavoriteForm2
        '
        Me.FavoriteForm2.ImageIndex = 101
        Me.FavoriteForm2.Name = "FavoriteForm2"
        Me.FavoriteForm2.Tag = "FavoriteForm2"
        Me.FavoriteForm2.ToolTipText = "Favorite Form 2"
        '
        'FavoriteForm3
        '
        Me.FavoriteForm3.ImageIndex = 102
        Me.FavoriteForm3.Name = "FavoriteForm3"
        Me.FavoriteForm3.Tag = "FavoriteForm3"
        Me.FavoriteForm3.ToolTipText = "Favorite Form 3"
        '
        'FavoriteForm4
        '
        Me.FavoriteForm4.ImageIndex = 103
        Me.FavoriteForm4.Name = "FavoriteForm4"
        Me.FavoriteForm4.Tag = "FavoriteForm4"
        Me.FavoriteForm4.ToolTipText = "Favorite Form 4"
        '
        'Billing
        '
        Me.Billing.ImageIndex = 104
        Me.Billing.Name = "Billing"
        Me.Billing.Tag = "Billing"
        Me.Billing.ToolTipText = "Upload Claims/Export to QuickBooks"
        Me.Billing.Visible = False
        '
        'BatchProcess
        '
        Me.BatchProcess.ImageIndex = 147
        Me.BatchProcess.Name = "BatchProcess"
        Me.BatchProcess.Tag = "BatchProcess"
        Me.BatchProcess.ToolTipText = "Batch Processing"
        '
        'CloseTheForm
        '
        Me.CloseTheForm.ImageIndex = 145
        Me.CloseTheForm.Name = "CloseTheForm"
        Me.CloseTheForm.Tag = "CloseTheForm"
        Me.CloseTheForm.ToolTipText = "Close the working form"
        '
        'SDKMainForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(1018, 710)
        Me.Controls.Add(Me.SplitterFileSystem)
        Me.Controls.Add(Me.PanelFileSystem)
        Me.Controls.Add(Me.chkZoomLock)
        Me.Controls.Add(Me.cboZoom)
        Me.Controls.Add(Me.lblLockZoom)
        Me.Controls.Add(Me.pnlPages)
        Me.Controls.Add(Me.SplitterShapes)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Splitter5)
        Me.Controls.Add(Me.SplitterTop)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Splitter3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.tbDesign)
        Me.Controls.Add(Me.tbDrawing)
        Me.Controls.Add(Me.ToolBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.Menu = Me.MainMenu
        Me.Name = "SDKMainForm"
        Me.Text = "JalnoLor"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.PatientFolderWatcher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.pnlInkShapes.ResumeLayout(False)
        CType(Me.InkShapes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPages.ResumeLayout(False)
        Me.pnlPages.PerformLayout()
        Me.PanelFileSystem.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
