#Region "Imports"
Imports Microsoft.Ink
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.Data.SqlClient
#End Region

Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Because these fields are declared WithEvents, any Handles clause on them follows the field.
    ''' Assigning a new instance moves those handlers to it, and assigning Nothing detaches them.
    ''' </summary>
    Public WithEvents mnuCreateWebForm As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' These fields are only declared here and none is constructed in this file, so each stays
    ''' Nothing until an instance is assigned; reading a property of one before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Public WithEvents MenuItem27 As System.Windows.Forms.MenuItem
    Public WithEvents mnuHideScrollbars As System.Windows.Forms.MenuItem
    Public WithEvents mnuHideToolbar As System.Windows.Forms.MenuItem
    Public WithEvents mnuShowRuler As System.Windows.Forms.MenuItem
    Public WithEvents mnuShowGrid As System.Windows.Forms.MenuItem
    Public WithEvents mnuRemovePageFromForm As System.Windows.Forms.MenuItem
    Public WithEvents mnuUseViewerToAddPages As System.Windows.Forms.MenuItem
    Public WithEvents mnuEmailForm As System.Windows.Forms.MenuItem
    Public WithEvents mnuViewRoom As System.Windows.Forms.MenuItem
    Public WithEvents mnuDetails As System.Windows.Forms.MenuItem
    Public WithEvents mnuHideDetails As System.Windows.Forms.MenuItem
    Public WithEvents mnuUploadDownload As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Numbered names such as MenuItem32 are ordinary identifiers, so renaming one means updating
    ''' every Handles clause and every reference that uses that name.
    ''' </summary>
    Public WithEvents MenuItem32 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Each language item from mnuSpanish through mnuKorean is its own field, so each can carry a
    ''' separate Handles clause; one handler shared by all of them must list every field in its
    ''' clause.
    ''' </summary>
    Public WithEvents mnuSpanish As System.Windows.Forms.MenuItem
    Public WithEvents mnuJapanese As System.Windows.Forms.MenuItem
    Public WithEvents mnuItalian As System.Windows.Forms.MenuItem
    Public WithEvents mnuEnglishUS As System.Windows.Forms.MenuItem
    Public WithEvents mnuEnglishUK As System.Windows.Forms.MenuItem
    Public WithEvents mnuGerman As System.Windows.Forms.MenuItem
    Public WithEvents mnuFrench As System.Windows.Forms.MenuItem
    Public WithEvents mnuChineseTraditional As System.Windows.Forms.MenuItem
    Public WithEvents mnuChineseSimplified As System.Windows.Forms.MenuItem
    Public WithEvents mnuKorean As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The email items and mnuCreateHTML follow the same rule: a field left unassigned has no menu
    ''' entry, and its Handles clause never fires.
    ''' </summary>
    Public WithEvents mnuEmailAsForm As System.Windows.Forms.MenuItem
    Public WithEvents mnuEmailAsImage As System.Windows.Forms.MenuItem
    Public WithEvents mnuEmailPDF As System.Windows.Forms.MenuItem
    Public WithEvents mnuCreateHTML As System.Windows.Forms.MenuItem
    Public WithEvents mnuManageSystemDictionary As System.Windows.Forms.MenuItem

    ''' <summary>
    ''' The blank line above and the Region markers around these fields only group them in the
    ''' editor and have no effect on compiled behavior.
    ''' </summary>
    Public WithEvents mnuRemoveDataLink As System.Windows.Forms.MenuItem
    Public WithEvents mnuScripting As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem31 As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem33 As System.Windows.Forms.MenuItem
    Public WithEvents mnuCyberPad As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem34 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' mnuA through mnuG are Public, so code outside this class can reassign them, which under
    ''' WithEvents also moves any handlers attached to them.
    ''' </summary>
    Public WithEvents mnuA As System.Windows.Forms.MenuItem
    Public WithEvents mnuB As System.Windows.Forms.MenuItem
    Public WithEvents mnuC As System.Windows.Forms.MenuItem
    Public WithEvents mnuD As System.Windows.Forms.MenuItem
    Public WithEvents mnuE As System.Windows.Forms.MenuItem
    Public WithEvents mnuF As System.Windows.Forms.MenuItem
    Public WithEvents mnuG As System.Windows.Forms.MenuItem

#End Region

End Class
