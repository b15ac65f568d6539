' Declares fields of a Windows Forms form class, split across partial files: three menu items and
' two toolbar buttons, all declared WithEvents.
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices.Marshal
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Drawing.Printing
Imports System.Threading
Imports System.Threading.Thread
Imports System.Configuration.ConfigurationSettings
Imports System.Net.Mail
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports Microsoft.Ink
Imports AInterfaces
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO.Directory
Imports System.IO.Path
Imports Microsoft.VisualBasic.FileIO
Imports System.Xml.Serialization

Partial Public Class SDKMainForm
    Inherits Form

    ''' <summary>
    ''' Public, so code outside the form can reach these menu items. WithEvents lets methods handle
    ''' their events with Handles clauses.
    ''' </summary>
    Public WithEvents mnuAddShapeToLibrary As MenuItem
    Public WithEvents mnuAddImageToLibrary As MenuItem
    Public WithEvents mnuInkDialogs As MenuItem

    ''' <summary>
    ''' Private, so only code in this class can reach these toolbar buttons.
    ''' </summary>
    Private WithEvents ToolBarButton5 As ToolBarButton
    Private WithEvents ToolBarButton13 As ToolBarButton
End Class
