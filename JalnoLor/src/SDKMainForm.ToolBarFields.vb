' Declares the form's toolbar and its clear and print buttons as WithEvents fields, so handler
' methods in other parts of the partial SDKMainForm class can bind to their events through Handles
' clauses.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Math
Imports System.Net.Mail
Imports Microsoft.Win32
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Runtime.Remoting.Messaging
Imports System.Threading.Thread
Imports Microsoft.Office.Interop
Imports Microsoft.Ink
Imports System.Windows.Forms.DataGrid
Imports System.Drawing.Color

Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Public, unlike the buttons, so code outside the form can reach the toolbar; in Windows
    ''' Forms, button clicks arrive through the toolbar's ButtonClick event.
    ''' </summary>
    Public WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Private WithEvents tbClearForm As System.Windows.Forms.ToolBarButton
    Private WithEvents tbPrintForm As System.Windows.Forms.ToolBarButton

#End Region

End Class
