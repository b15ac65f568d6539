Option Compare Text

Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Runtime.Serialization.Formatters.Binary
Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in this partial class attach through Handles clauses.
    ''' Assigning a new MenuItem to one of these fields moves those handlers from the old instance
    ''' to the new one.
    ''' </summary>
    Public WithEvents mnuH As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Each of these fields starts as Nothing. Until a MenuItem is assigned, a Handles clause bound
    ''' to the field never fires, and reading its properties throws a NullReferenceException.
    ''' </summary>
    Public WithEvents mnuI As System.Windows.Forms.MenuItem
    Public WithEvents mnuJ As System.Windows.Forms.MenuItem
    Public WithEvents mnuK As System.Windows.Forms.MenuItem
    Public WithEvents mnuL As System.Windows.Forms.MenuItem
    Public WithEvents mnuM As System.Windows.Forms.MenuItem
    Public WithEvents mnuN As System.Windows.Forms.MenuItem
    Public WithEvents mnuP As System.Windows.Forms.MenuItem
    Public WithEvents mnuQ As System.Windows.Forms.MenuItem
    Public WithEvents mnuR As System.Windows.Forms.MenuItem
    Public WithEvents mnuS As System.Windows.Forms.MenuItem
    Public WithEvents mnuT As System.Windows.Forms.MenuItem
    Public WithEvents mnuU As System.Windows.Forms.MenuItem
    Public WithEvents mnuV As System.Windows.Forms.MenuItem
    Public WithEvents mnuW As System.Windows.Forms.MenuItem
    Public WithEvents mnuX As System.Windows.Forms.MenuItem
    Public WithEvents mnuY As System.Windows.Forms.MenuItem
    Public WithEvents mnuZ As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Declaring a MenuItem field does not place it in any menu. The item appears only after it is
    ''' added to a parent's MenuItems collection.
    ''' </summary>
    Public WithEvents mnuCyberPadTools As System.Windows.Forms.MenuItem
    Public WithEvents mnuO As System.Windows.Forms.MenuItem
    Public WithEvents mnuPDF As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' mnuSaveAs and mnuSaveAsRoot are separate instances, so a handler attached to one never
    ''' receives Click events raised by the other.
    ''' </summary>
    Public WithEvents mnuSaveAs As System.Windows.Forms.MenuItem
    Public WithEvents mnuSaveAsRoot As System.Windows.Forms.MenuItem
    Public WithEvents mnuUserManual As System.Windows.Forms.MenuItem
    Public WithEvents mnuScriptingHelp As System.Windows.Forms.MenuItem
    Public WithEvents mnuDataBaseKey As System.Windows.Forms.MenuItem
    Public WithEvents mnuSetElementOrder As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The order of these declarations does not set menu order. An item's position comes from the
    ''' order it is added to its parent's MenuItems collection, or from its Index property.
    ''' </summary>
    Public WithEvents mnuToolButtons As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Being Public, these fields can be read or replaced by code outside the form, so renaming one
    ''' can break callers elsewhere.
    ''' </summary>
    Public WithEvents mnuShowSave As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' MenuItem.Checked defaults to False, so none of these items shows a check mark unless code
    ''' sets that property.
    ''' </summary>
    Public WithEvents mnuShowSaveClear As System.Windows.Forms.MenuItem
    Public WithEvents mnuShowClearForm As System.Windows.Forms.MenuItem
    Public WithEvents mnuShowHighlighter As System.Windows.Forms.MenuItem
    Public WithEvents mnuShowPenEntry As System.Windows.Forms.MenuItem
    Public WithEvents mnuShowKeyboard As System.Windows.Forms.MenuItem
    Public WithEvents mnuShowSearch As System.Windows.Forms.MenuItem
    Public WithEvents mnuShowPrint As System.Windows.Forms.MenuItem
    Public WithEvents mnuShowSend As System.Windows.Forms.MenuItem
    Public WithEvents mnuShowInkText As System.Windows.Forms.MenuItem
    Public WithEvents mnuShowTextInk As System.Windows.Forms.MenuItem
    Public WithEvents mnuShowNight As System.Windows.Forms.MenuItem
    Public WithEvents mnuShowEraser As System.Windows.Forms.MenuItem
    Public WithEvents mnuShowCommonPhrases As System.Windows.Forms.MenuItem
    Public WithEvents mnuShowConfidence As System.Windows.Forms.MenuItem
    Public WithEvents mnuShowAutoIncrementor As System.Windows.Forms.MenuItem
    Public WithEvents mnuShowDesigner As System.Windows.Forms.MenuItem
    Public WithEvents mnuShowColoredPens As System.Windows.Forms.MenuItem
    Public WithEvents mnuShowFavoriteForm1 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A Handles clause can only name a field declared WithEvents. Removing or renaming any field
    ''' here stops every Handles clause that names it from compiling.
    ''' </summary>
    Public WithEvents mnuShowFormula As System.Windows.Forms.MenuItem

#End Region

End Class
