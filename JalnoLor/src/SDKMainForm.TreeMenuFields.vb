' Declares the form's menu item fields and one zoom combo box as public WithEvents fields, so that
' form methods with a Handles clause bind to their events. Assigning a new control to one of these
' fields moves those handlers to the new control. Option Compare Text makes string comparisons in
' this file case-insensitive.
Option Compare Text

Imports System

Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Channels

Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form

    Public WithEvents mnu12 As System.Windows.Forms.MenuItem
    Public WithEvents mnu13 As System.Windows.Forms.MenuItem
    Public WithEvents mnu14 As System.Windows.Forms.MenuItem
    Public WithEvents mnu15 As System.Windows.Forms.MenuItem
    Public WithEvents mnuManytoMany As System.Windows.Forms.MenuItem
    Public WithEvents mnu_AddTemplate As System.Windows.Forms.MenuItem
    Public WithEvents mnuAddAttachment As System.Windows.Forms.MenuItem
    Public WithEvents mnuRemoveNode As System.Windows.Forms.MenuItem
    Public WithEvents mnuConfigTable As System.Windows.Forms.MenuItem
    Public WithEvents mnuLinkToPrimaryKey As System.Windows.Forms.MenuItem
    Public WithEvents mnuRawXML As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Declared with the short name MenuItem, which the System.Windows.Forms import resolves to the
    ''' same type as the other fields.
    ''' </summary>
    Public WithEvents mnuViewBlankPage As MenuItem
    Public WithEvents mnuRemovePage As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The only field here that is not a menu item; because it is WithEvents too, setting it to
    ''' Nothing detaches its handled events.
    ''' </summary>
    Public WithEvents cboZoom As System.Windows.Forms.ComboBox
    Public WithEvents mnuRemoveFromQue As System.Windows.Forms.MenuItem
    Public WithEvents mnuValidate As System.Windows.Forms.MenuItem
    Public WithEvents mnuSendForApproval As System.Windows.Forms.MenuItem
    Public WithEvents mnuPrintNode As System.Windows.Forms.MenuItem
    Public WithEvents mnuRefreshCaseTree As System.Windows.Forms.MenuItem
    Public WithEvents mnuRefreshPageTree As System.Windows.Forms.MenuItem
    Public WithEvents mnuMoveNodeUp As System.Windows.Forms.MenuItem
    Public WithEvents mnuMoveNodeDown As System.Windows.Forms.MenuItem
    Public WithEvents mnuRemoveFavorite As System.Windows.Forms.MenuItem
End Class
