Partial Friend Class Toolbox6
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()


        Me.components = New System.ComponentModel.Container
        Me.PanelFields = New System.Windows.Forms.Panel
        Me.GBTreeList = New System.Windows.Forms.GroupBox
        Me.chkNoRebuild = New System.Windows.Forms.CheckBox
        Me.chkAppendText = New System.Windows.Forms.CheckBox
        Me.txtTreeList = New System.Windows.Forms.TextBox
        Me.gbShortList = New System.Windows.Forms.GroupBox
        Me.txtShortList = New System.Windows.Forms.TextBox
        Me.GBDate = New System.Windows.Forms.GroupBox
        Me.txtDayOfWeek = New System.Windows.Forms.TextBox
        Me.Label104 = New System.Windows.Forms.Label
        Me.txtAge = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtValueIndex = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtBuddy = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.radPastDate = New System.Windows.Forms.RadioButton
        Me.radFutureDate = New System.Windows.Forms.RadioButton
        Me.chkDefaultToNow = New System.Windows.Forms.CheckBox
        Me.gbCheckBox = New System.Windows.Forms.GroupBox
        Me.chkCheck = New System.Windows.Forms.CheckBox
        Me.txtSaveValue = New System.Windows.Forms.TextBox
        Me.pnlRadioCheck = New System.Windows.Forms.Panel
        Me.Label99 = New System.Windows.Forms.Label
        Me.lblFormula = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.nudHeight = New System.Windows.Forms.NumericUpDown
        Me.nudWidth = New System.Windows.Forms.NumericUpDown
        Me.nudSpacing = New System.Windows.Forms.NumericUpDown
        Me.nudNumberToCreate = New System.Windows.Forms.NumericUpDown
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.lblSaveValue = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.mumericPermissions = New System.Windows.Forms.NumericUpDown
        Me.gbFormula = New System.Windows.Forms.GroupBox
        Me.DecimalPlaces = New System.Windows.Forms.NumericUpDown
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtMinimum = New System.Windows.Forms.TextBox
        Me.txtMaximum = New System.Windows.Forms.TextBox
        Me.txtFormula = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.GBButton = New System.Windows.Forms.GroupBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.btnPreview = New System.Windows.Forms.Button
        Me.cboImageAlign = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.cboCaptAlign = New System.Windows.Forms.ComboBox
        Me.btnImageBrowse = New System.Windows.Forms.Button
        Me.btnScript = New System.Windows.Forms.Button
        Me.rtbScript = New System.Windows.Forms.RichTextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtButtonCaption = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.gbText = New System.Windows.Forms.GroupBox
        Me.chkCoerce = New System.Windows.Forms.CheckBox
        Me.chkDisableShortcuts = New System.Windows.Forms.CheckBox
        Me.chkLearningAlphabetize = New System.Windows.Forms.CheckBox
        Me.txtLearningFilter = New System.Windows.Forms.TextBox
        Me.cboDictionary = New System.Windows.Forms.ComboBox
        Me.lblLearnFieldFilter = New System.Windows.Forms.Label
        Me.Label103 = New System.Windows.Forms.Label
        Me.cboFactoid = New System.Windows.Forms.ComboBox
        Me.btnInputScope = New System.Windows.Forms.Button
        Me.chkLearning = New System.Windows.Forms.CheckBox
        Me.lblFactoidDesc = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.gbHyperLink = New System.Windows.Forms.GroupBox
        Me.txtHyperCaption = New System.Windows.Forms.TextBox
        Me.txtHyperLink = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Button4 = New System.Windows.Forms.Button
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.gbMergeParagraph = New System.Windows.Forms.GroupBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.cboMergeFields = New System.Windows.Forms.ComboBox
        Me.txtMergeParagraph = New System.Windows.Forms.TextBox
        Me.GBTime = New System.Windows.Forms.GroupBox
        Me.chkNow = New System.Windows.Forms.CheckBox
        Me.rb12Hour = New System.Windows.Forms.RadioButton
        Me.rb24HourColon = New System.Windows.Forms.RadioButton
        Me.rb24Hour = New System.Windows.Forms.RadioButton
        Me.gbAutoFormat = New System.Windows.Forms.GroupBox
        Me.lblSpecialColor = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.txtSpecialText = New System.Windows.Forms.TextBox
        Me.chkColor = New System.Windows.Forms.CheckBox
        Me.chkBold = New System.Windows.Forms.CheckBox
        Me.gbFootNote = New System.Windows.Forms.GroupBox
        Me.rbCircle = New System.Windows.Forms.RadioButton
        Me.rbSquare = New System.Windows.Forms.RadioButton
        Me.rbDiamond = New System.Windows.Forms.RadioButton
        Me.rbDownTriangle = New System.Windows.Forms.RadioButton
        Me.rbUpTriangle = New System.Windows.Forms.RadioButton
        Me.rbX = New System.Windows.Forms.RadioButton
        Me.rbAsterisk = New System.Windows.Forms.RadioButton
        Me.rbMinus = New System.Windows.Forms.RadioButton
        Me.rbPlus = New System.Windows.Forms.RadioButton
        Me.rbLabel = New System.Windows.Forms.RadioButton
        Me.txtFootNote = New System.Windows.Forms.TextBox
        Me.chk3D = New System.Windows.Forms.CheckBox
        Me.lbl3D = New System.Windows.Forms.Label
        Me.gbPictureNumber = New System.Windows.Forms.GroupBox
        Me.Label121 = New System.Windows.Forms.Label
        Me.txtImageIndex = New System.Windows.Forms.TextBox
        Me.Label120 = New System.Windows.Forms.Label
        Me.txtCameraDirectory = New System.Windows.Forms.TextBox
        Me.cboControlType = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkEnableExport = New System.Windows.Forms.CheckBox
        Me.gbCircle = New System.Windows.Forms.GroupBox
        Me.txtCircleLabel = New System.Windows.Forms.TextBox
        Me.GBSignature = New System.Windows.Forms.GroupBox
        Me.chkYellowHighLight = New System.Windows.Forms.CheckBox
        Me.txtFieldsToLock = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.chkLockBinder = New System.Windows.Forms.CheckBox
        Me.chkLockPage = New System.Windows.Forms.CheckBox
        Me.chkCanUnlock = New System.Windows.Forms.CheckBox
        Me.chkAdminUnLock = New System.Windows.Forms.CheckBox
        Me.chkNoPrint = New System.Windows.Forms.CheckBox
        Me.lblftBackcolor = New System.Windows.Forms.Label
        Me.lblBackColor = New System.Windows.Forms.Label
        Me.lblForeColor = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.txtValidation = New System.Windows.Forms.TextBox
        Me.gbCopyData = New System.Windows.Forms.Panel
        Me.txtShortListDefault = New System.Windows.Forms.TextBox
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label108 = New System.Windows.Forms.Label
        Me.Label107 = New System.Windows.Forms.Label
        Me.txtCopyData = New System.Windows.Forms.TextBox
        Me.txtAddToAlias = New System.Windows.Forms.TextBox
        Me.txtAlias = New System.Windows.Forms.TextBox
        Me.chkWrapText = New System.Windows.Forms.CheckBox
        Me.chkLocked = New System.Windows.Forms.CheckBox
        Me.chkComb = New System.Windows.Forms.CheckBox
        Me.txtRadioGroup = New System.Windows.Forms.TextBox
        Me.lblRadioGroup = New System.Windows.Forms.Label
        Me.chkAutoRadio = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.gbUpDown = New System.Windows.Forms.GroupBox
        Me.rbDown = New System.Windows.Forms.RadioButton
        Me.rbVCenter = New System.Windows.Forms.RadioButton
        Me.rbUp = New System.Windows.Forms.RadioButton
        Me.gbLeftRight = New System.Windows.Forms.GroupBox
        Me.rbRight = New System.Windows.Forms.RadioButton
        Me.rbHCenter = New System.Windows.Forms.RadioButton
        Me.rbLeft = New System.Windows.Forms.RadioButton
        Me.cbFullBorder = New System.Windows.Forms.CheckBox
        Me.gbMasterIndex = New System.Windows.Forms.GroupBox
        Me.chkAutoFillPersonell = New System.Windows.Forms.CheckBox
        Me.txtPersonelID = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtMasterIndexDisplayCol = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtMasterTableNumber = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtmasterForms = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.gbInvisible = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtFormula2 = New System.Windows.Forms.TextBox
        Me.txtInvisibleDataValue = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label126 = New System.Windows.Forms.Label
        Me.txtDataX = New System.Windows.Forms.TextBox
        Me.txtDataH = New System.Windows.Forms.TextBox
        Me.txtDataW = New System.Windows.Forms.TextBox
        Me.txtDataY = New System.Windows.Forms.TextBox
        Me.lblY = New System.Windows.Forms.Label
        Me.lblX = New System.Windows.Forms.Label
        Me.lblH = New System.Windows.Forms.Label
        Me.lblW = New System.Windows.Forms.Label
        Me.btnDataH = New System.Windows.Forms.Button
        Me.btnDataW = New System.Windows.Forms.Button
        Me.btnDataY = New System.Windows.Forms.Button
        Me.btnDataX = New System.Windows.Forms.Button
        Me.chkAuto = New System.Windows.Forms.CheckBox
        Me.gbCreateFields = New System.Windows.Forms.GroupBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.gbAliasEditor = New System.Windows.Forms.GroupBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtTextLocation = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtReplace = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.btnReplace = New System.Windows.Forms.Button
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.GBCombo = New System.Windows.Forms.GroupBox
        Me.rbSpace = New System.Windows.Forms.RadioButton
        Me.rbComma = New System.Windows.Forms.RadioButton
        Me.rbCRLF = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.chkDisplayCode = New System.Windows.Forms.CheckBox
        Me.chkDisplayText = New System.Windows.Forms.CheckBox
        Me.chkMultiSelect = New System.Windows.Forms.CheckBox
        Me.txtText = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtCode2 = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtCode1 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.chkFormCode = New System.Windows.Forms.CheckBox
        Me.chkFormText = New System.Windows.Forms.CheckBox
        Me.cboPicklistStatic = New System.Windows.Forms.ComboBox
        Me.chkEnableOther = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.PanelLines = New System.Windows.Forms.Panel
        Me.gbShapes = New System.Windows.Forms.GroupBox
        Me.chkAutoFillToLines = New System.Windows.Forms.CheckBox
        Me.rbRoundRect = New System.Windows.Forms.RadioButton
        Me.btnMakeBorder = New System.Windows.Forms.Button
        Me.rbStar = New System.Windows.Forms.RadioButton
        Me.rbOval = New System.Windows.Forms.RadioButton
        Me.chkPolygon = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.rbPolyLine = New System.Windows.Forms.RadioButton
        Me.chkFillShape = New System.Windows.Forms.CheckBox
        Me.PanelHorizontalLines = New System.Windows.Forms.Panel
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtXCoordinateLeft = New System.Windows.Forms.TextBox
        Me.rbHLineCursorLeft = New System.Windows.Forms.RadioButton
        Me.rbHLineXLeft = New System.Windows.Forms.RadioButton
        Me.rbHLineSnapLeft = New System.Windows.Forms.RadioButton
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label106 = New System.Windows.Forms.Label
        Me.chkSnapToRightLine = New System.Windows.Forms.CheckBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtXCoordinateRight = New System.Windows.Forms.TextBox
        Me.rbHLineXRight = New System.Windows.Forms.RadioButton
        Me.rbHLineSnapRight = New System.Windows.Forms.RadioButton
        Me.gbLineLocation = New System.Windows.Forms.GroupBox
        Me.btnUpdateY2 = New System.Windows.Forms.Button
        Me.txtLineY2 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnHLineX2 = New System.Windows.Forms.Button
        Me.btnHLineY = New System.Windows.Forms.Button
        Me.Label80 = New System.Windows.Forms.Label
        Me.txtLineX = New System.Windows.Forms.TextBox
        Me.txtLineX2 = New System.Windows.Forms.TextBox
        Me.Label82 = New System.Windows.Forms.Label
        Me.txtLineY = New System.Windows.Forms.TextBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.btnHLineX = New System.Windows.Forms.Button
        Me.rbVLine = New System.Windows.Forms.RadioButton
        Me.rbDiagonalLine = New System.Windows.Forms.RadioButton
        Me.rbHLine = New System.Windows.Forms.RadioButton
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.lblColorSelecter = New System.Windows.Forms.Label
        Me.Label117 = New System.Windows.Forms.Label
        Me.txtLineWidth = New System.Windows.Forms.NumericUpDown
        Me.cboLineStyle = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.PanelVertLines = New System.Windows.Forms.Panel
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.Label145 = New System.Windows.Forms.Label
        Me.txtVLinesYCoordinateTop = New System.Windows.Forms.TextBox
        Me.rbVLinesCursor = New System.Windows.Forms.RadioButton
        Me.rbVLinesYCoordinateTop = New System.Windows.Forms.RadioButton
        Me.rbVLinesSnapTop = New System.Windows.Forms.RadioButton
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.Label118 = New System.Windows.Forms.Label
        Me.chkSnapToBottomLine = New System.Windows.Forms.CheckBox
        Me.Label149 = New System.Windows.Forms.Label
        Me.txtVLinesYCoordinateBottom = New System.Windows.Forms.TextBox
        Me.rbVLinesYCoordinateBottom = New System.Windows.Forms.RadioButton
        Me.rbVLinesSnapBottom = New System.Windows.Forms.RadioButton
        Me.gbFormatLines = New System.Windows.Forms.GroupBox
        Me.Label115 = New System.Windows.Forms.Label
        Me.txtLineSpace = New System.Windows.Forms.TextBox
        Me.Label114 = New System.Windows.Forms.Label
        Me.btnMakeLineSpacingEqual = New System.Windows.Forms.Button
        Me.rbSelectHorizontalLines = New System.Windows.Forms.RadioButton
        Me.rbSelectVerticalLines = New System.Windows.Forms.RadioButton
        Me.rbSelectAllLines = New System.Windows.Forms.RadioButton
        Me.gbRectLocation = New System.Windows.Forms.GroupBox
        Me.btnRectH = New System.Windows.Forms.Button
        Me.btnRectW = New System.Windows.Forms.Button
        Me.btnRectY = New System.Windows.Forms.Button
        Me.Label84 = New System.Windows.Forms.Label
        Me.txtRectH = New System.Windows.Forms.TextBox
        Me.txtRectX = New System.Windows.Forms.TextBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.txtRectW = New System.Windows.Forms.TextBox
        Me.Label86 = New System.Windows.Forms.Label
        Me.txtRectY = New System.Windows.Forms.TextBox
        Me.Label87 = New System.Windows.Forms.Label
        Me.btnRectX = New System.Windows.Forms.Button
        Me.chkDoNotPrintShape = New System.Windows.Forms.CheckBox
        Me.gbBarCode = New System.Windows.Forms.GroupBox
        Me.rbBarCodeViewCode = New System.Windows.Forms.RadioButton
        Me.rbBarCodeViewText = New System.Windows.Forms.RadioButton
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtBarCode = New System.Windows.Forms.TextBox
        Me.cboFont = New System.Windows.Forms.ComboBox
        Me.btnNewFont = New System.Windows.Forms.Button
        Me.gbButton2 = New System.Windows.Forms.GroupBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.zoomPercent = New System.Windows.Forms.NumericUpDown
        Me.chkRequired = New System.Windows.Forms.CheckBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.rbSelect = New System.Windows.Forms.RadioButton
        Me.rbCreate = New System.Windows.Forms.RadioButton
        Me.lblCursorLocation = New System.Windows.Forms.Label
        Me.lblControlName = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.PanelCaptions = New System.Windows.Forms.Panel
        Me.gbNewText = New System.Windows.Forms.GroupBox
        Me.txtCaptions = New System.Windows.Forms.TextBox
        Me.btnConvert = New System.Windows.Forms.Button
        Me.chkDoNotPrintText = New System.Windows.Forms.CheckBox
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.rbFitText = New System.Windows.Forms.RadioButton
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.rbStacked = New System.Windows.Forms.RadioButton
        Me.rbTextHorizontal = New System.Windows.Forms.RadioButton
        Me.rbTextTopToBottom = New System.Windows.Forms.RadioButton
        Me.rbTextRotateCustom = New System.Windows.Forms.RadioButton
        Me.txtCaptionAngle = New System.Windows.Forms.TextBox
        Me.rbTextBottomToTop = New System.Windows.Forms.RadioButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.rbStretch = New System.Windows.Forms.RadioButton
        Me.PanelEditText = New System.Windows.Forms.Panel
        Me.gbCaptionEdit = New System.Windows.Forms.GroupBox
        Me.chkJoinCaptions = New System.Windows.Forms.CheckBox
        Me.txtCaption = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.btnCaptH = New System.Windows.Forms.Button
        Me.Label122 = New System.Windows.Forms.Label
        Me.txtCaptionW = New System.Windows.Forms.TextBox
        Me.txtCaptionH = New System.Windows.Forms.TextBox
        Me.Label123 = New System.Windows.Forms.Label
        Me.btnCaptW = New System.Windows.Forms.Button
        Me.btnCaptionY = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtCaptionX = New System.Windows.Forms.TextBox
        Me.txtCaptionY = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.btnCaptionX = New System.Windows.Forms.Button
        Me.lblWhite = New System.Windows.Forms.Label
        Me.lblGray = New System.Windows.Forms.Label
        Me.lblCaptionBlack = New System.Windows.Forms.Label
        Me.lblCaptionColor = New System.Windows.Forms.Label
        Me.lblCustomColor3 = New System.Windows.Forms.Label
        Me.lblCustomColor2 = New System.Windows.Forms.Label
        Me.lblCustomColor1 = New System.Windows.Forms.Label
        Me.gbFormatCaptions = New System.Windows.Forms.GroupBox
        Me.btnJoinCaptions = New System.Windows.Forms.Button
        Me.btnAlignCaptionsLefts = New System.Windows.Forms.Button
        Me.btnAlignCaptionsTops = New System.Windows.Forms.Button
        Me.rbSelectedFont = New System.Windows.Forms.RadioButton
        Me.rbAutoSize = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.PanelPictures = New System.Windows.Forms.GroupBox
        Me.chkWebDraw = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnImageH = New System.Windows.Forms.Button
        Me.Label67 = New System.Windows.Forms.Label
        Me.txtImageW = New System.Windows.Forms.TextBox
        Me.txtImageH = New System.Windows.Forms.TextBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.btnImageW = New System.Windows.Forms.Button
        Me.btnImageY = New System.Windows.Forms.Button
        Me.Label74 = New System.Windows.Forms.Label
        Me.txtImageX = New System.Windows.Forms.TextBox
        Me.txtImageY = New System.Windows.Forms.TextBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.btnImageX = New System.Windows.Forms.Button
        Me.chkTiledBackground = New System.Windows.Forms.CheckBox
        Me.chkDoNotPrintImage = New System.Windows.Forms.CheckBox
        Me.txtAutoDirectory = New System.Windows.Forms.TextBox
        Me.rbAutoAddImageatRuntime = New System.Windows.Forms.RadioButton
        Me.btnSelectDirectory = New System.Windows.Forms.Button
        Me.rbImageCapture = New System.Windows.Forms.RadioButton
        Me.rbImageRuntime = New System.Windows.Forms.RadioButton
        Me.rbAddFromFile = New System.Windows.Forms.RadioButton
        Me.gbSelectAll = New System.Windows.Forms.GroupBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.chkSelectImages = New System.Windows.Forms.CheckBox
        Me.chkSelectRect = New System.Windows.Forms.CheckBox
        Me.chkSelectLines = New System.Windows.Forms.CheckBox
        Me.chkSelectCaptions = New System.Windows.Forms.CheckBox
        Me.chkSelectData = New System.Windows.Forms.CheckBox
        Me.gbAlias = New System.Windows.Forms.GroupBox
        Me.Label125 = New System.Windows.Forms.Label
        Me.btnEnd = New System.Windows.Forms.Button
        Me.btnEnd2 = New System.Windows.Forms.Button
        Me.chkend2 = New System.Windows.Forms.CheckBox
        Me.chkend = New System.Windows.Forms.CheckBox
        Me.chkright = New System.Windows.Forms.CheckBox
        Me.chkmiddle = New System.Windows.Forms.CheckBox
        Me.chkleft = New System.Windows.Forms.CheckBox
        Me.txtEnd2 = New System.Windows.Forms.TextBox
        Me.txtEnd = New System.Windows.Forms.TextBox
        Me.btnRight = New System.Windows.Forms.Button
        Me.btnMiddle = New System.Windows.Forms.Button
        Me.btnLeft = New System.Windows.Forms.Button
        Me.txtRight = New System.Windows.Forms.TextBox
        Me.txtMiddle = New System.Windows.Forms.TextBox
        Me.txtLeft = New System.Windows.Forms.TextBox
        Me.Label124 = New System.Windows.Forms.Label
        Me.btnAlias = New System.Windows.Forms.Button
        Me.lblColor = New System.Windows.Forms.Label
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.rbImages = New System.Windows.Forms.RadioButton
        Me.rbRect = New System.Windows.Forms.RadioButton
        Me.rbLines = New System.Windows.Forms.RadioButton
        Me.rbCaptions = New System.Windows.Forms.RadioButton
        Me.rbFilltexts = New System.Windows.Forms.RadioButton
        Me.rbAll = New System.Windows.Forms.RadioButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.rbFocus = New System.Windows.Forms.CheckBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Button2 = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.PanelFields.SuspendLayout()
        Me.GBTreeList.SuspendLayout()
        Me.gbShortList.SuspendLayout()
        Me.GBDate.SuspendLayout()
        Me.gbCheckBox.SuspendLayout()
        Me.pnlRadioCheck.SuspendLayout()
        CType(Me.nudHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSpacing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudNumberToCreate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mumericPermissions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbFormula.SuspendLayout()
        CType(Me.DecimalPlaces, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBButton.SuspendLayout()
        Me.gbText.SuspendLayout()
        Me.gbHyperLink.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.gbMergeParagraph.SuspendLayout()
        Me.GBTime.SuspendLayout()
        Me.gbAutoFormat.SuspendLayout()
        Me.gbFootNote.SuspendLayout()
        Me.gbPictureNumber.SuspendLayout()
        Me.gbCircle.SuspendLayout()
        Me.GBSignature.SuspendLayout()
        Me.gbCopyData.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbUpDown.SuspendLayout()
        Me.gbLeftRight.SuspendLayout()
        Me.gbMasterIndex.SuspendLayout()
        Me.gbInvisible.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.gbCreateFields.SuspendLayout()
        Me.gbAliasEditor.SuspendLayout()
        Me.GBCombo.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.PanelLines.SuspendLayout()
        Me.gbShapes.SuspendLayout()
        Me.PanelHorizontalLines.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.gbLineLocation.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.txtLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelVertLines.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.gbFormatLines.SuspendLayout()
        Me.gbRectLocation.SuspendLayout()
        Me.gbBarCode.SuspendLayout()
        Me.gbButton2.SuspendLayout()
        CType(Me.zoomPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.PanelCaptions.SuspendLayout()
        Me.gbNewText.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.PanelEditText.SuspendLayout()
        Me.gbCaptionEdit.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.gbFormatCaptions.SuspendLayout()
        Me.PanelPictures.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gbSelectAll.SuspendLayout()
        Me.gbAlias.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelFields
        '
        Me.PanelFields.Controls.Add(Me.GBTreeList)
        Me.PanelFields.Controls.Add(Me.gbShortList)
        Me.PanelFields.Controls.Add(Me.GBDate)
        Me.PanelFields.Controls.Add(Me.gbCheckBox)
        Me.PanelFields.Controls.Add(Me.Label88)
        Me.PanelFields.Controls.Add(Me.mumericPermissions)
        Me.PanelFields.Controls.Add(Me.gbFormula)
        Me.PanelFields.Controls.Add(Me.TextBox2)
        Me.PanelFields.Controls.Add(Me.GBButton)
        Me.PanelFields.Controls.Add(Me.TextBox1)
        Me.PanelFields.Controls.Add(Me.gbText)
        Me.PanelFields.Controls.Add(Me.Button5)
        Me.PanelFields.Controls.Add(Me.gbHyperLink)
        Me.PanelFields.Controls.Add(Me.Panel4)
        Me.PanelFields.Controls.Add(Me.Button3)
        Me.PanelFields.Controls.Add(Me.CheckBox3)
        Me.PanelFields.Controls.Add(Me.Label70)
        Me.PanelFields.Controls.Add(Me.txtName)
        Me.PanelFields.Controls.Add(Me.gbMergeParagraph)
        Me.PanelFields.Controls.Add(Me.GBTime)
        Me.PanelFields.Controls.Add(Me.gbAutoFormat)
        Me.PanelFields.Controls.Add(Me.gbFootNote)
        Me.PanelFields.Controls.Add(Me.chk3D)
        Me.PanelFields.Controls.Add(Me.lbl3D)
        Me.PanelFields.Controls.Add(Me.gbPictureNumber)
        Me.PanelFields.Controls.Add(Me.cboControlType)
        Me.PanelFields.Controls.Add(Me.Label1)
        Me.PanelFields.Controls.Add(Me.chkEnableExport)
        Me.PanelFields.Controls.Add(Me.gbCircle)
        Me.PanelFields.Controls.Add(Me.GBSignature)
        Me.PanelFields.Controls.Add(Me.chkNoPrint)
        Me.PanelFields.Controls.Add(Me.lblftBackcolor)
        Me.PanelFields.Controls.Add(Me.lblBackColor)
        Me.PanelFields.Controls.Add(Me.lblForeColor)
        Me.PanelFields.Controls.Add(Me.Label50)
        Me.PanelFields.Controls.Add(Me.txtValidation)
        Me.PanelFields.Controls.Add(Me.gbCopyData)
        Me.PanelFields.Controls.Add(Me.txtAddToAlias)
        Me.PanelFields.Controls.Add(Me.txtAlias)
        Me.PanelFields.Controls.Add(Me.chkWrapText)
        Me.PanelFields.Controls.Add(Me.chkLocked)
        Me.PanelFields.Controls.Add(Me.chkComb)
        Me.PanelFields.Controls.Add(Me.txtRadioGroup)
        Me.PanelFields.Controls.Add(Me.lblRadioGroup)
        Me.PanelFields.Controls.Add(Me.chkAutoRadio)
        Me.PanelFields.Controls.Add(Me.Label7)
        Me.PanelFields.Controls.Add(Me.gbUpDown)
        Me.PanelFields.Controls.Add(Me.gbLeftRight)
        Me.PanelFields.Controls.Add(Me.cbFullBorder)
        Me.PanelFields.Controls.Add(Me.gbMasterIndex)
        Me.PanelFields.Controls.Add(Me.gbInvisible)
        Me.PanelFields.Controls.Add(Me.Label46)
        Me.PanelFields.Controls.Add(Me.Panel2)
        Me.PanelFields.Controls.Add(Me.chkAuto)
        Me.PanelFields.Controls.Add(Me.gbCreateFields)
        Me.PanelFields.Controls.Add(Me.gbAliasEditor)
        Me.PanelFields.Controls.Add(Me.Label62)
        Me.PanelFields.Controls.Add(Me.Label10)
        Me.PanelFields.Controls.Add(Me.GBCombo)
        Me.PanelFields.Location = New System.Drawing.Point(67, 0)
        Me.PanelFields.Name = "PanelFields"
        Me.PanelFields.Size = New System.Drawing.Size(880, 450)
        Me.PanelFields.TabIndex = 171
        '
        'GBTreeList
        '
        Me.GBTreeList.Controls.Add(Me.chkNoRebuild)
        Me.GBTreeList.Controls.Add(Me.chkAppendText)
        Me.GBTreeList.Controls.Add(Me.txtTreeList)
        Me.GBTreeList.Location = New System.Drawing.Point(398, 168)
        Me.GBTreeList.Name = "GBTreeList"
        Me.GBTreeList.Size = New System.Drawing.Size(277, 116)
        Me.GBTreeList.TabIndex = 140
        Me.GBTreeList.TabStop = False
        Me.GBTreeList.Text = "TreeList"
        Me.GBTreeList.Visible = False
        '
        'chkNoRebuild
        '
        Me.chkNoRebuild.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoRebuild.Location = New System.Drawing.Point(143, 95)
        Me.chkNoRebuild.Name = "chkNoRebuild"
        Me.chkNoRebuild.Size = New System.Drawing.Size(129, 18)
        Me.chkNoRebuild.TabIndex = 205
        Me.chkNoRebuild.Text = "Reuse Data in Tree"
        '
        'chkAppendText
        '
        Me.chkAppendText.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAppendText.Location = New System.Drawing.Point(10, 95)
        Me.chkAppendText.Name = "chkAppendText"
        Me.chkAppendText.Size = New System.Drawing.Size(109, 18)
        Me.chkAppendText.TabIndex = 204
        Me.chkAppendText.Text = "Append Text "
        '
        'txtTreeList
        '
        Me.txtTreeList.AcceptsReturn = True
        Me.txtTreeList.AcceptsTab = True
        Me.txtTreeList.Location = New System.Drawing.Point(5, 15)
        Me.txtTreeList.Multiline = True
        Me.txtTreeList.Name = "txtTreeList"
        Me.txtTreeList.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtTreeList.Size = New System.Drawing.Size(264, 78)
        Me.txtTreeList.TabIndex = 0
        '
        'gbShortList
        '
        Me.gbShortList.Controls.Add(Me.txtShortList)
        Me.gbShortList.Location = New System.Drawing.Point(436, 179)
        Me.gbShortList.Name = "gbShortList"
        Me.gbShortList.Size = New System.Drawing.Size(277, 116)
        Me.gbShortList.TabIndex = 139
        Me.gbShortList.TabStop = False
        Me.gbShortList.Text = "ShortList"
        Me.gbShortList.Visible = False
        '
        'txtShortList
        '
        Me.txtShortList.Location = New System.Drawing.Point(5, 21)
        Me.txtShortList.Multiline = True
        Me.txtShortList.Name = "txtShortList"
        Me.txtShortList.Size = New System.Drawing.Size(264, 90)
        Me.txtShortList.TabIndex = 0
        '
        'GBDate
        '
        Me.GBDate.Controls.Add(Me.txtDayOfWeek)
        Me.GBDate.Controls.Add(Me.Label104)
        Me.GBDate.Controls.Add(Me.txtAge)
        Me.GBDate.Controls.Add(Me.Label9)
        Me.GBDate.Controls.Add(Me.txtValueIndex)
        Me.GBDate.Controls.Add(Me.Label21)
        Me.GBDate.Controls.Add(Me.txtBuddy)
        Me.GBDate.Controls.Add(Me.Label20)
        Me.GBDate.Controls.Add(Me.radPastDate)
        Me.GBDate.Controls.Add(Me.radFutureDate)
        Me.GBDate.Controls.Add(Me.chkDefaultToNow)
        Me.GBDate.Location = New System.Drawing.Point(594, 180)
        Me.GBDate.Name = "GBDate"
        Me.GBDate.Size = New System.Drawing.Size(261, 119)
        Me.GBDate.TabIndex = 93
        Me.GBDate.TabStop = False
        Me.GBDate.Text = "Date Details"
        '
        'txtDayOfWeek
        '
        Me.txtDayOfWeek.AcceptsReturn = True
        Me.txtDayOfWeek.Location = New System.Drawing.Point(162, 92)
        Me.txtDayOfWeek.Name = "txtDayOfWeek"
        Me.txtDayOfWeek.Size = New System.Drawing.Size(58, 20)
        Me.txtDayOfWeek.TabIndex = 13
        '
        'Label104
        '
        Me.Label104.Location = New System.Drawing.Point(4, 95)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(152, 18)
        Me.Label104.TabIndex = 12
        Me.Label104.Text = "Day of Week in Field #"
        '
        'txtAge
        '
        Me.txtAge.AcceptsReturn = True
        Me.txtAge.Location = New System.Drawing.Point(162, 69)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(58, 20)
        Me.txtAge.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(5, 73)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(157, 18)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Place Age in Field #"
        '
        'txtValueIndex
        '
        Me.txtValueIndex.AcceptsReturn = True
        Me.txtValueIndex.Location = New System.Drawing.Point(202, 151)
        Me.txtValueIndex.Name = "txtValueIndex"
        Me.txtValueIndex.Size = New System.Drawing.Size(57, 20)
        Me.txtValueIndex.TabIndex = 9
        Me.txtValueIndex.Visible = False
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(50, 157)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(106, 18)
        Me.Label21.TabIndex = 8
        Me.Label21.Text = "Value Index"
        Me.Label21.Visible = False
        '
        'txtBuddy
        '
        Me.txtBuddy.AcceptsReturn = True
        Me.txtBuddy.Location = New System.Drawing.Point(160, 152)
        Me.txtBuddy.Name = "txtBuddy"
        Me.txtBuddy.Size = New System.Drawing.Size(57, 20)
        Me.txtBuddy.TabIndex = 7
        Me.txtBuddy.Visible = False
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(8, 156)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(106, 18)
        Me.Label20.TabIndex = 6
        Me.Label20.Text = "Buddy Index"
        Me.Label20.Visible = False
        '
        'radPastDate
        '
        Me.radPastDate.Location = New System.Drawing.Point(6, 33)
        Me.radPastDate.Name = "radPastDate"
        Me.radPastDate.Size = New System.Drawing.Size(249, 19)
        Me.radPastDate.TabIndex = 5
        Me.radPastDate.Text = "Date entered must be in the past"
        '
        'radFutureDate
        '
        Me.radFutureDate.Location = New System.Drawing.Point(6, 16)
        Me.radFutureDate.Name = "radFutureDate"
        Me.radFutureDate.Size = New System.Drawing.Size(244, 19)
        Me.radFutureDate.TabIndex = 4
        Me.radFutureDate.Text = "Date entered must be in future"
        '
        'chkDefaultToNow
        '
        Me.chkDefaultToNow.Location = New System.Drawing.Point(6, 51)
        Me.chkDefaultToNow.Name = "chkDefaultToNow"
        Me.chkDefaultToNow.Size = New System.Drawing.Size(241, 18)
        Me.chkDefaultToNow.TabIndex = 1
        Me.chkDefaultToNow.Text = "Default to Current Date/Time"
        '
        'gbCheckBox
        '
        Me.gbCheckBox.Controls.Add(Me.chkCheck)
        Me.gbCheckBox.Controls.Add(Me.txtSaveValue)
        Me.gbCheckBox.Controls.Add(Me.pnlRadioCheck)
        Me.gbCheckBox.Controls.Add(Me.lblSaveValue)
        Me.gbCheckBox.Location = New System.Drawing.Point(179, 174)
        Me.gbCheckBox.Name = "gbCheckBox"
        Me.gbCheckBox.Size = New System.Drawing.Size(238, 119)
        Me.gbCheckBox.TabIndex = 166
        Me.gbCheckBox.TabStop = False
        Me.gbCheckBox.Text = "Bubble / Check Box / Radio Button"
        Me.gbCheckBox.Visible = False
        '
        'chkCheck
        '
        Me.chkCheck.AutoSize = True
        Me.chkCheck.Location = New System.Drawing.Point(163, 95)
        Me.chkCheck.Name = "chkCheck"
        Me.chkCheck.Size = New System.Drawing.Size(57, 17)
        Me.chkCheck.TabIndex = 12
        Me.chkCheck.Text = "Check"
        Me.chkCheck.UseVisualStyleBackColor = True
        '
        'txtSaveValue
        '
        Me.txtSaveValue.Location = New System.Drawing.Point(89, 92)
        Me.txtSaveValue.Name = "txtSaveValue"
        Me.txtSaveValue.Size = New System.Drawing.Size(68, 20)
        Me.txtSaveValue.TabIndex = 3
        '
        'pnlRadioCheck
        '
        Me.pnlRadioCheck.Controls.Add(Me.Label99)
        Me.pnlRadioCheck.Controls.Add(Me.lblFormula)
        Me.pnlRadioCheck.Controls.Add(Me.Label105)
        Me.pnlRadioCheck.Controls.Add(Me.nudHeight)
        Me.pnlRadioCheck.Controls.Add(Me.nudWidth)
        Me.pnlRadioCheck.Controls.Add(Me.nudSpacing)
        Me.pnlRadioCheck.Controls.Add(Me.nudNumberToCreate)
        Me.pnlRadioCheck.Controls.Add(Me.Label96)
        Me.pnlRadioCheck.Controls.Add(Me.Label97)
        Me.pnlRadioCheck.Location = New System.Drawing.Point(0, 14)
        Me.pnlRadioCheck.Name = "pnlRadioCheck"
        Me.pnlRadioCheck.Size = New System.Drawing.Size(232, 74)
        Me.pnlRadioCheck.TabIndex = 11
        '
        'Label99
        '
        Me.Label99.Location = New System.Drawing.Point(4, 6)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(157, 20)
        Me.Label99.TabIndex = 18
        Me.Label99.Text = "# of Fields to create "
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFormula
        '
        Me.lblFormula.Location = New System.Drawing.Point(10, 9)
        Me.lblFormula.Name = "lblFormula"
        Me.lblFormula.Size = New System.Drawing.Size(86, 9)
        Me.lblFormula.TabIndex = 20
        Me.lblFormula.Text = "Formula"
        '
        'Label105
        '
        Me.Label105.Location = New System.Drawing.Point(7, 28)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(161, 16)
        Me.Label105.TabIndex = 19
        Me.Label105.Text = "Spacing between Boxes"
        '
        'nudHeight
        '
        Me.nudHeight.Location = New System.Drawing.Point(172, 46)
        Me.nudHeight.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.nudHeight.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudHeight.Name = "nudHeight"
        Me.nudHeight.Size = New System.Drawing.Size(56, 20)
        Me.nudHeight.TabIndex = 17
        Me.nudHeight.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'nudWidth
        '
        Me.nudWidth.Location = New System.Drawing.Point(52, 46)
        Me.nudWidth.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.nudWidth.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudWidth.Name = "nudWidth"
        Me.nudWidth.Size = New System.Drawing.Size(56, 20)
        Me.nudWidth.TabIndex = 16
        Me.nudWidth.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'nudSpacing
        '
        Me.nudSpacing.Location = New System.Drawing.Point(172, 24)
        Me.nudSpacing.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudSpacing.Name = "nudSpacing"
        Me.nudSpacing.Size = New System.Drawing.Size(56, 20)
        Me.nudSpacing.TabIndex = 15
        Me.nudSpacing.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'nudNumberToCreate
        '
        Me.nudNumberToCreate.Location = New System.Drawing.Point(172, 2)
        Me.nudNumberToCreate.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudNumberToCreate.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudNumberToCreate.Name = "nudNumberToCreate"
        Me.nudNumberToCreate.Size = New System.Drawing.Size(56, 20)
        Me.nudNumberToCreate.TabIndex = 14
        Me.nudNumberToCreate.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label96
        '
        Me.Label96.Location = New System.Drawing.Point(120, 48)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(55, 20)
        Me.Label96.TabIndex = 1
        Me.Label96.Text = "Height"
        '
        'Label97
        '
        Me.Label97.Location = New System.Drawing.Point(8, 48)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(45, 20)
        Me.Label97.TabIndex = 3
        Me.Label97.Text = "Width"
        '
        'lblSaveValue
        '
        Me.lblSaveValue.Location = New System.Drawing.Point(10, 92)
        Me.lblSaveValue.Name = "lblSaveValue"
        Me.lblSaveValue.Size = New System.Drawing.Size(81, 16)
        Me.lblSaveValue.TabIndex = 2
        Me.lblSaveValue.Text = "Save Value"
        '
        'Label88
        '
        Me.Label88.Location = New System.Drawing.Point(79, 77)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(66, 16)
        Me.Label88.TabIndex = 175
        Me.Label88.Text = "Permissions"
        Me.Label88.Visible = False
        '
        'mumericPermissions
        '
        Me.mumericPermissions.Location = New System.Drawing.Point(82, 93)
        Me.mumericPermissions.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.mumericPermissions.Name = "mumericPermissions"
        Me.mumericPermissions.Size = New System.Drawing.Size(47, 20)
        Me.mumericPermissions.TabIndex = 179
        Me.mumericPermissions.Visible = False
        '
        'gbFormula
        '
        Me.gbFormula.Controls.Add(Me.DecimalPlaces)
        Me.gbFormula.Controls.Add(Me.Label81)
        Me.gbFormula.Controls.Add(Me.Label27)
        Me.gbFormula.Controls.Add(Me.Label26)
        Me.gbFormula.Controls.Add(Me.txtMinimum)
        Me.gbFormula.Controls.Add(Me.txtMaximum)
        Me.gbFormula.Controls.Add(Me.txtFormula)
        Me.gbFormula.Location = New System.Drawing.Point(534, 169)
        Me.gbFormula.Name = "gbFormula"
        Me.gbFormula.Size = New System.Drawing.Size(238, 116)
        Me.gbFormula.TabIndex = 89
        Me.gbFormula.TabStop = False
        Me.gbFormula.Text = "Numbers"
        '
        'DecimalPlaces
        '
        Me.DecimalPlaces.Location = New System.Drawing.Point(119, 80)
        Me.DecimalPlaces.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.DecimalPlaces.Name = "DecimalPlaces"
        Me.DecimalPlaces.Size = New System.Drawing.Size(65, 20)
        Me.DecimalPlaces.TabIndex = 11
        Me.DecimalPlaces.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label81
        '
        Me.Label81.Location = New System.Drawing.Point(15, 83)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(86, 18)
        Me.Label81.TabIndex = 10
        Me.Label81.Text = "Decimal Places"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(134, 28)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(87, 18)
        Me.Label27.TabIndex = 8
        Me.Label27.Text = "Maximum"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(10, 28)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(80, 18)
        Me.Label26.TabIndex = 7
        Me.Label26.Text = "Minimum"
        '
        'txtMinimum
        '
        Me.txtMinimum.Location = New System.Drawing.Point(10, 46)
        Me.txtMinimum.Name = "txtMinimum"
        Me.txtMinimum.Size = New System.Drawing.Size(79, 20)
        Me.txtMinimum.TabIndex = 6
        '
        'txtMaximum
        '
        Me.txtMaximum.Location = New System.Drawing.Point(134, 46)
        Me.txtMaximum.Name = "txtMaximum"
        Me.txtMaximum.Size = New System.Drawing.Size(87, 20)
        Me.txtMaximum.TabIndex = 5
        '
        'txtFormula
        '
        Me.txtFormula.Location = New System.Drawing.Point(191, 74)
        Me.txtFormula.Multiline = True
        Me.txtFormula.Name = "txtFormula"
        Me.txtFormula.Size = New System.Drawing.Size(39, 28)
        Me.txtFormula.TabIndex = 0
        Me.txtFormula.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(259, 7)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(28, 20)
        Me.TextBox2.TabIndex = 2
        Me.TextBox2.Text = "1"
        Me.TextBox2.Visible = False
        '
        'GBButton
        '
        Me.GBButton.Controls.Add(Me.Label55)
        Me.GBButton.Controls.Add(Me.btnPreview)
        Me.GBButton.Controls.Add(Me.cboImageAlign)
        Me.GBButton.Controls.Add(Me.Label16)
        Me.GBButton.Controls.Add(Me.Label58)
        Me.GBButton.Controls.Add(Me.cboCaptAlign)
        Me.GBButton.Controls.Add(Me.btnImageBrowse)
        Me.GBButton.Controls.Add(Me.btnScript)
        Me.GBButton.Controls.Add(Me.rtbScript)
        Me.GBButton.Controls.Add(Me.Label17)
        Me.GBButton.Controls.Add(Me.txtButtonCaption)
        Me.GBButton.Location = New System.Drawing.Point(288, 305)
        Me.GBButton.Name = "GBButton"
        Me.GBButton.Size = New System.Drawing.Size(241, 114)
        Me.GBButton.TabIndex = 120
        Me.GBButton.TabStop = False
        Me.GBButton.Text = "Button"
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(252, 18)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(58, 19)
        Me.Label55.TabIndex = 17
        Me.Label55.Text = "Preview"
        '
        'btnPreview
        '
        Me.btnPreview.Location = New System.Drawing.Point(251, 37)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(67, 46)
        Me.btnPreview.TabIndex = 16
        Me.btnPreview.Text = "Preview"
        '
        'cboImageAlign
        '
        Me.cboImageAlign.Items.AddRange(New Object() {"TopLeft", "MiddleLeft", "BottomLeft", "TopCenter", "MiddleCenter", "BottomCenter", "TopRight", "MiddleRight", "BottomRight"})
        Me.cboImageAlign.Location = New System.Drawing.Point(130, 37)
        Me.cboImageAlign.Name = "cboImageAlign"
        Me.cboImageAlign.Size = New System.Drawing.Size(100, 21)
        Me.cboImageAlign.TabIndex = 15
        Me.cboImageAlign.Text = "TopLeft"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(130, 18)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 19)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "Image Align."
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(130, 65)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(100, 18)
        Me.Label58.TabIndex = 13
        Me.Label58.Text = "Caption Align."
        '
        'cboCaptAlign
        '
        Me.cboCaptAlign.ItemHeight = 13
        Me.cboCaptAlign.Items.AddRange(New Object() {"TopLeft", "MiddleLeft", "BottomLeft", "TopCenter", "MiddleCenter", "BottomCenter", "TopRight", "MiddleRight", "BottomRight"})
        Me.cboCaptAlign.Location = New System.Drawing.Point(130, 83)
        Me.cboCaptAlign.Name = "cboCaptAlign"
        Me.cboCaptAlign.Size = New System.Drawing.Size(100, 21)
        Me.cboCaptAlign.TabIndex = 12
        Me.cboCaptAlign.Text = "TopLeft"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
#End Region
End Class
