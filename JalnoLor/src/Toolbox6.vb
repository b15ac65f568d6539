' Declares the state of a Windows Forms window: a few public fields that any code in the assembly
' can read and set directly, then many controls held in WithEvents fields. Option Compare Text
' makes the =, <>, <, > and Like string comparisons in this file ignore case, and Option Explicit
' On requires every variable to be declared. The Excel interop namespace import brings in types
' whose names match several Windows Forms controls, which is why each control field spells out its
' full System.Windows.Forms type. The class is Partial and Friend, so it is visible only inside
' its own assembly.
Option Compare Text
Option Explicit On
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports Microsoft.Ink
Imports Word = Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Drawing.Drawing2D


Partial Friend Class Toolbox6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Plain public Boolean, False until assigned; because it is a field and not a property,
    ''' setting it runs no code and raises no event.
    ''' </summary>
    Public ScriptChanged As Boolean
    ''' <summary>
    ''' Also False until assigned, and like the other public fields it can be changed by any code in
    ''' the assembly without the form knowing.
    ''' </summary>
    Public bJustAdded As Boolean
    ''' <summary>
    ''' Single, so it holds fractional widths; it is 0 until something assigns it.
    ''' </summary>
    Public LineWidth As Single
    ''' <summary>
    ''' Typed by the eToolMode enum and starts at that enum's zero value, whether or not a named
    ''' member has that value.
    ''' </summary>
    Public ToolMode As eToolMode
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until a ReDim or an assignment; indexing it
    ''' or calling UBound on it before then throws.
    ''' </summary>
    Public FactoidName() As String
    ''' <summary>
    ''' Allocated on its own, like the name and description arrays; nothing in these declarations
    ''' ties the three lengths together.
    ''' </summary>
    Public FactoidCode() As String
    ''' <summary>
    ''' Nothing until assigned, like the two arrays above it.
    ''' </summary>
    Public FactoidDescription() As String
    ''' <summary>
    ''' Nothing until assigned; under Option Compare Text, any = comparison of it with another
    ''' string in this file ignores case.
    ''' </summary>
    Public NextCaption As String

    ''' <summary>
    ''' WithEvents lets Handles clauses attach handlers to the control in this field; assigning a
    ''' different control detaches the handlers from the old one and attaches them to the new one.
    ''' </summary>
    Friend WithEvents btnImageH As System.Windows.Forms.Button
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents txtImageW As System.Windows.Forms.TextBox
    Friend WithEvents txtImageH As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents btnImageW As System.Windows.Forms.Button
    Friend WithEvents btnImageY As System.Windows.Forms.Button
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents txtImageX As System.Windows.Forms.TextBox
    Friend WithEvents txtImageY As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents btnImageX As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label79 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckBox Checked is False by default, and its CheckedChanged event fires only when the value
    ''' actually changes.
    ''' </summary>
    Friend WithEvents chkWebDraw As System.Windows.Forms.CheckBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents chkMultiSelect As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Windows Forms makes RadioButtons mutually exclusive only among siblings in the same parent
    ''' container, so this grouping depends on where the three are placed.
    ''' </summary>
    Friend WithEvents rbSpace As System.Windows.Forms.RadioButton
    Friend WithEvents rbComma As System.Windows.Forms.RadioButton
    Friend WithEvents rbCRLF As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Inside this form the name DecimalPlaces means this field, so the control's own DecimalPlaces
    ''' property is reached as DecimalPlaces.DecimalPlaces.
    ''' </summary>
    Friend WithEvents DecimalPlaces As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    ''' <summary>
    ''' A NumericUpDown whose Value is a Decimal, kept between the control's Minimum and Maximum;
    ''' the name is used as it stands.
    ''' </summary>
    Friend WithEvents mumericPermissions As System.Windows.Forms.NumericUpDown
    Friend WithEvents GBTreeList As System.Windows.Forms.GroupBox
    Friend WithEvents txtTreeList As System.Windows.Forms.TextBox
    Friend WithEvents chkNoRebuild As System.Windows.Forms.CheckBox
    Friend WithEvents chkAppendText As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' False until assigned; it is a public field, so code outside the form can set it before
    ''' closing the window.
    ''' </summary>
    Public CloseWithoutPrompting As Boolean
    ''' <summary>
    ''' Designer container for components that need disposal; it is Private, so only this class can
    ''' add to it or dispose it, and it stays Nothing unless something creates it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PanelFields As System.Windows.Forms.Panel
    Friend WithEvents Label107 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox Text is always a string, so any numeric or list use of this value has to parse it.
    ''' </summary>
    Friend WithEvents txtCopyData As System.Windows.Forms.TextBox
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents txtShortListDefault As System.Windows.Forms.TextBox
    Friend WithEvents gbFootNote As System.Windows.Forms.GroupBox
    Friend WithEvents txtFootNote As System.Windows.Forms.TextBox
    Friend WithEvents gbInvisible As System.Windows.Forms.GroupBox
    Friend WithEvents txtFormula2 As System.Windows.Forms.TextBox
    Friend WithEvents txtInvisibleDataValue As System.Windows.Forms.TextBox
    Friend WithEvents GBSignature As System.Windows.Forms.GroupBox
    Friend WithEvents chkYellowHighLight As System.Windows.Forms.CheckBox
    Friend WithEvents txtFieldsToLock As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents chkLockBinder As System.Windows.Forms.CheckBox
    Friend WithEvents chkLockPage As System.Windows.Forms.CheckBox
    Friend WithEvents chkCanUnlock As System.Windows.Forms.CheckBox
    Friend WithEvents chkAdminUnLock As System.Windows.Forms.CheckBox
    Friend WithEvents gbCircle As System.Windows.Forms.GroupBox
    Friend WithEvents txtCircleLabel As System.Windows.Forms.TextBox
    Friend WithEvents GBDate As System.Windows.Forms.GroupBox
    Friend WithEvents txtDayOfWeek As System.Windows.Forms.TextBox
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents txtAge As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtRadioGroup As System.Windows.Forms.TextBox
    Friend WithEvents lblRadioGroup As System.Windows.Forms.Label
    ''' <summary>
    ''' A CheckBox; its state is independent of the RadioButtons in this class.
    ''' </summary>
    Friend WithEvents chkAutoRadio As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GBCombo As System.Windows.Forms.GroupBox
    Friend WithEvents txtText As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtCode2 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtCode1 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents chkFormCode As System.Windows.Forms.CheckBox
    Friend WithEvents chkFormText As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkDisplayCode As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisplayText As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' ComboBox holding the picklist choices; SelectedIndex is -1 when nothing is selected.
    ''' </summary>
    Friend WithEvents cboPicklistStatic As System.Windows.Forms.ComboBox
    Friend WithEvents chkEnableOther As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents gbUpDown As System.Windows.Forms.GroupBox
    Friend WithEvents rbDown As System.Windows.Forms.RadioButton
    Friend WithEvents rbVCenter As System.Windows.Forms.RadioButton
    Friend WithEvents rbUp As System.Windows.Forms.RadioButton
    Friend WithEvents gbLeftRight As System.Windows.Forms.GroupBox
    Friend WithEvents rbRight As System.Windows.Forms.RadioButton
    Friend WithEvents rbHCenter As System.Windows.Forms.RadioButton
    Friend WithEvents rbLeft As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' A CheckBox despite the cb prefix, which elsewhere in this class marks ComboBoxes named with
    ''' cbo.
    ''' </summary>
    Friend WithEvents cbFullBorder As System.Windows.Forms.CheckBox
    Friend WithEvents gbText As System.Windows.Forms.GroupBox
    Friend WithEvents btnInputScope As System.Windows.Forms.Button
    Friend WithEvents lblFactoidDesc As System.Windows.Forms.Label
    Friend WithEvents cboDictionary As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' ComboBox with lblFactoidDesc beside it; nothing in these declarations fills its item list
    ''' from the FactoidName array.
    ''' </summary>
    Friend WithEvents cboFactoid As System.Windows.Forms.ComboBox
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents gbCheckBox As System.Windows.Forms.GroupBox
    Friend WithEvents pnlRadioCheck As System.Windows.Forms.Panel
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown Value is a Decimal, and the control clamps typed input to its Minimum and
    ''' Maximum once the edit is validated.
    ''' </summary>
    Friend WithEvents nudHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSpacing As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' Another NumericUpDown; converting its Decimal Value with CInt rounds halves to the nearest
    ''' even integer, so 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Friend WithEvents nudNumberToCreate As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents txtSaveValue As System.Windows.Forms.TextBox
    Friend WithEvents lblSaveValue As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Same container rule as the other RadioButtons: exclusivity holds only among siblings under
    ''' one parent.
    ''' </summary>
    Friend WithEvents rbSelect As System.Windows.Forms.RadioButton
    Friend WithEvents rbCreate As System.Windows.Forms.RadioButton
    Friend WithEvents rbImages As System.Windows.Forms.RadioButton
    Friend WithEvents rbRect As System.Windows.Forms.RadioButton
    Friend WithEvents rbLines As System.Windows.Forms.RadioButton
    Friend WithEvents rbCaptions As System.Windows.Forms.RadioButton
    Friend WithEvents rbFilltexts As System.Windows.Forms.RadioButton
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents lblColorSelecter As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    ''' <summary>
    ''' A NumericUpDown despite the txt prefix, so its Value is a Decimal rather than text, while
    ''' the LineWidth field above is a Single.
    ''' </summary>
    Friend WithEvents txtLineWidth As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' ComboBox for a line style; SelectedIndex is -1 until an item is chosen.
    ''' </summary>
    Friend WithEvents cboLineStyle As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PanelVertLines As System.Windows.Forms.Panel
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents Label145 As System.Windows.Forms.Label
    ''' <summary>
    ''' Free-text coordinate box; blank or non-numeric text has to be handled wherever it is parsed.
    ''' </summary>
    Friend WithEvents txtVLinesYCoordinateTop As System.Windows.Forms.TextBox
    Friend WithEvents rbVLinesCursor As System.Windows.Forms.RadioButton
    Friend WithEvents rbVLinesYCoordinateTop As System.Windows.Forms.RadioButton
    Friend WithEvents rbVLinesSnapTop As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents Label118 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckBox separate from the bottom RadioButtons below it, so it can be checked whichever of
    ''' them is selected.
    ''' </summary>
    Friend WithEvents chkSnapToBottomLine As System.Windows.Forms.CheckBox
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents txtVLinesYCoordinateBottom As System.Windows.Forms.TextBox
    Friend WithEvents rbVLinesYCoordinateBottom As System.Windows.Forms.RadioButton
    Friend WithEvents rbVLinesSnapBottom As System.Windows.Forms.RadioButton
    Friend WithEvents gbFormatLines As System.Windows.Forms.GroupBox
    Friend WithEvents Label115 As System.Windows.Forms.Label
    ''' <summary>
    ''' Spacing value entered as text; it has to be parsed before any arithmetic.
    ''' </summary>
    Friend WithEvents txtLineSpace As System.Windows.Forms.TextBox
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents btnMakeLineSpacingEqual As System.Windows.Forms.Button
    ''' <summary>
    ''' These three selection RadioButtons exclude one another only if they share one parent
    ''' container.
    ''' </summary>
    Friend WithEvents rbSelectHorizontalLines As System.Windows.Forms.RadioButton
    Friend WithEvents rbSelectVerticalLines As System.Windows.Forms.RadioButton
    Friend WithEvents rbSelectAllLines As System.Windows.Forms.RadioButton
    Friend WithEvents gbRectLocation As System.Windows.Forms.GroupBox
    Friend WithEvents btnRectH As System.Windows.Forms.Button
    Friend WithEvents btnRectW As System.Windows.Forms.Button
    Friend WithEvents btnRectY As System.Windows.Forms.Button
    Friend WithEvents Label84 As System.Windows.Forms.Label
    ''' <summary>
    ''' Rectangle height as text; like the X, Y and W boxes, it holds a string that has to be parsed
    ''' before use.
    ''' </summary>
    Friend WithEvents txtRectH As System.Windows.Forms.TextBox
    Friend WithEvents txtRectX As System.Windows.Forms.TextBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents txtRectW As System.Windows.Forms.TextBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents txtRectY As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    ''' <summary>
    ''' Button paired with txtRectX, matching the X, Y, W and H button and text box pairs declared
    ''' for images and rectangles.
    ''' </summary>
    Friend WithEvents btnRectX As System.Windows.Forms.Button
End Class
