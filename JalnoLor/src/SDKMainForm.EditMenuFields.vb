Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These menu fields are Public, so code outside this assembly can reach them; renaming one or
    ''' narrowing its access breaks such references.
    ''' </summary>
    Public WithEvents mnuMakeModel As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Each WithEvents field starts as Nothing. Assigning a MenuItem to it attaches every method in
    ''' this class that names that field in a Handles clause, and reassigning it detaches those
    ''' handlers from the old item first, so replacing an item at runtime keeps its handlers.
    ''' </summary>
    Public WithEvents mnuEditPANEL As System.Windows.Forms.MenuItem
    Public WithEvents mnuEditor As System.Windows.Forms.MenuItem
    Public WithEvents mnuShowEditPanel As System.Windows.Forms.MenuItem
    Public WithEvents mnuUpperCase As System.Windows.Forms.MenuItem
    Public WithEvents mnuAddExistingForm As System.Windows.Forms.MenuItem
    Public WithEvents mnuFieldSchema As System.Windows.Forms.MenuItem
    Public WithEvents mnubackupdb As System.Windows.Forms.MenuItem
    Public WithEvents mnuFullScreen As System.Windows.Forms.MenuItem
    Public WithEvents mnuEditInk As System.Windows.Forms.MenuItem
    Public WithEvents mnuSelectInk As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Handles clauses for MenuItem12, MenuItem2 and MenuItem9 must use these exact names, since
    ''' nothing else ties a handler to its item.
    ''' </summary>
    Public WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Public WithEvents mnuFuchsia As System.Windows.Forms.MenuItem
    Public WithEvents mnuBlue As System.Windows.Forms.MenuItem
    Public WithEvents mnuGreen As System.Windows.Forms.MenuItem
    Public WithEvents mnuTrades As System.Windows.Forms.MenuItem
    Public WithEvents mnuAutoAlias As System.Windows.Forms.MenuItem
    Public WithEvents mnuAliasName As System.Windows.Forms.MenuItem
    Public WithEvents mnuChangeBackground As System.Windows.Forms.MenuItem
    Public WithEvents mnuSizeForm As System.Windows.Forms.MenuItem
    Public WithEvents mnuViewInputScopes As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' chkZoomLock and lblLockZoom are a CheckBox and a Label, not MenuItems, so they raise control
    ''' events such as CheckedChanged rather than menu events like Popup. A Handles clause written
    ''' for a menu-only event will not compile against them.
    ''' </summary>
    Public WithEvents chkZoomLock As System.Windows.Forms.CheckBox
    Public WithEvents lblLockZoom As System.Windows.Forms.Label
    Public WithEvents mnuSaveFolder As System.Windows.Forms.MenuItem
    Public WithEvents mnuUploadFiles As System.Windows.Forms.MenuItem
    Public WithEvents mnuViewConfidence As System.Windows.Forms.MenuItem
    Public WithEvents mnuDoNotCorrectionPanel As System.Windows.Forms.MenuItem
    Public WithEvents mnuGestureHelp As System.Windows.Forms.MenuItem
    Public WithEvents mnuAutoEraser As System.Windows.Forms.MenuItem
    Public WithEvents mnuCommonPhrases As System.Windows.Forms.MenuItem
    Public WithEvents mnuWindow As System.Windows.Forms.MenuItem
    Public WithEvents mnuPermanentBackground As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Setting any of these fields to Nothing detaches its Handles-clause handlers, so that item's
    ''' events stop reaching this form even if the item is still on a menu.
    ''' </summary>
    Public WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Public WithEvents mnuRemoveBackground As System.Windows.Forms.MenuItem
    Public WithEvents mnuHideBackground As System.Windows.Forms.MenuItem
    Public WithEvents mnuToggleEraser As System.Windows.Forms.MenuItem
    Public WithEvents mnuToggleAutoNumber As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Declaring the field does not display the item; it shows only once it has been added to a
    ''' menu's MenuItems collection.
    ''' </summary>
    Public WithEvents mnuAutoSizeForm As System.Windows.Forms.MenuItem
End Class
