' Declares the public menu item fields of the SDKMainForm form class. Each field is WithEvents, so
' any Handles clause naming it is bound to whichever MenuItem the field currently holds.
Option Explicit On 

Imports system
Imports System.Xml.XPath
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Threading
Imports Intel.Healthcare
Imports ExpTreeLib

Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These fields start as Nothing; reading one before a MenuItem is assigned throws a null
    ''' reference, and events raise no handlers until then.
    ''' </summary>
    Public WithEvents mnuAdd90 As System.Windows.Forms.MenuItem
    Public WithEvents mnuMinus90 As System.Windows.Forms.MenuItem
    Public WithEvents mnuAdd45 As System.Windows.Forms.MenuItem
    Public WithEvents mnuMinus45 As System.Windows.Forms.MenuItem
    Public WithEvents mnuAdd20 As System.Windows.Forms.MenuItem
    Public WithEvents mnuMinus20 As System.Windows.Forms.MenuItem
    Public WithEvents mnuAdd10 As System.Windows.Forms.MenuItem
    Public WithEvents mnuMinus10 As System.Windows.Forms.MenuItem
    Public WithEvents mnuAdd5 As System.Windows.Forms.MenuItem
    Public WithEvents mnuMinus5 As System.Windows.Forms.MenuItem
    Public WithEvents mnuAdd1 As System.Windows.Forms.MenuItem
    Public WithEvents mnuMinus1 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Because the fields are Public, other code may assign a different MenuItem, which detaches
    ''' Handles-bound handlers from the old item and attaches them to the new one.
    ''' </summary>
    Public WithEvents mnuHorzMirror As System.Windows.Forms.MenuItem
    Public WithEvents mnuVertMirror As System.Windows.Forms.MenuItem
    Public WithEvents mnuPageBuilder2 As System.Windows.Forms.MenuItem
    Public WithEvents mnuSaveTemplate As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Public WithEvents mnuTabOrder2 As System.Windows.Forms.MenuItem
    Public WithEvents mnuConfigureform As System.Windows.Forms.MenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Public WithEvents mnuAbout As System.Windows.Forms.MenuItem
End Class
