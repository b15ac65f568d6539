Option Compare Text

Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form

    Public WithEvents mnuPoint10 As System.Windows.Forms.MenuItem
    Public WithEvents mnuPoint20 As System.Windows.Forms.MenuItem
    Public WithEvents mnuPoint30 As System.Windows.Forms.MenuItem
    Public WithEvents mnuPoint40 As System.Windows.Forms.MenuItem
    Public WithEvents mnuPoint50 As System.Windows.Forms.MenuItem
    Public WithEvents mnuPointCustom As System.Windows.Forms.MenuItem
    Friend WithEvents btnArrow As System.Windows.Forms.ToolBarButton
    Public WithEvents mnuAppendNewInk As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Public WithEvents mnuRecentFiles As System.Windows.Forms.MenuItem
    Public WithEvents mnuFile1 As System.Windows.Forms.MenuItem
    Public WithEvents mnuFile2 As System.Windows.Forms.MenuItem
    Public WithEvents mnuFile3 As System.Windows.Forms.MenuItem
    Public WithEvents mnuFile4 As System.Windows.Forms.MenuItem
    Public WithEvents mnuFile5 As System.Windows.Forms.MenuItem
    Public WithEvents mnuCreateAliasFromDB As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem26 As System.Windows.Forms.MenuItem
    Public WithEvents mnuQuickStart As System.Windows.Forms.MenuItem
    Public WithEvents mnuClearAliases As System.Windows.Forms.MenuItem
    Public WithEvents mnuMakeFieldsFromForm As System.Windows.Forms.MenuItem
    Public WithEvents mnuAddReportBinder As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem25 As System.Windows.Forms.MenuItem
    Public WithEvents mnuRemoveBinder As System.Windows.Forms.MenuItem
    Friend WithEvents cmEditFloorRegion As System.Windows.Forms.ContextMenu
    Public WithEvents mnuEditRoom As System.Windows.Forms.MenuItem
    Public WithEvents mnuEditFloor As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem29 As System.Windows.Forms.MenuItem
    Public WithEvents mnuPrintChecklist As System.Windows.Forms.MenuItem
    Public WithEvents mnuConfigureBinder As System.Windows.Forms.MenuItem
    Public WithEvents mnuCameraDirectory As System.Windows.Forms.MenuItem
    Public WithEvents mnuInspectionCreation As System.Windows.Forms.MenuItem
    Public WithEvents mnuInspectionRequest As System.Windows.Forms.MenuItem
    Public WithEvents mnuEditFloorName As System.Windows.Forms.MenuItem
    Public WithEvents mnuEditRoomName As System.Windows.Forms.MenuItem
    Public WithEvents mnuFileViewer As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem28 As System.Windows.Forms.MenuItem
    Public WithEvents mnuImportData As System.Windows.Forms.MenuItem
    Public WithEvents mnuExport As System.Windows.Forms.MenuItem
    Friend WithEvents BarcodeTimer As System.Windows.Forms.Timer
    Public WithEvents mnuViewFieldIndex As System.Windows.Forms.MenuItem
    Public WithEvents mnuFormulas As System.Windows.Forms.MenuItem
    Public WithEvents mnuAliasLinker As System.Windows.Forms.MenuItem
    Public WithEvents mnuExpandBoxColor As System.Windows.Forms.MenuItem
    Public WithEvents mnuExpandBoxEnabled As System.Windows.Forms.MenuItem
    Public WithEvents mnuExpandBoxHeight As System.Windows.Forms.MenuItem
    Public WithEvents mnuExpandBoxWidth As System.Windows.Forms.MenuItem
    Public WithEvents mnuShowBorder As System.Windows.Forms.MenuItem
    Public WithEvents mnuAlignTop As System.Windows.Forms.MenuItem
    Public WithEvents mnuSemiTransparent As System.Windows.Forms.MenuItem
    Public WithEvents mnuSameHeight As System.Windows.Forms.MenuItem
End Class
