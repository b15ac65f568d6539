Option Explicit On

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.ServiceProcess

Imports AInterfaces
Imports Intel.Healthcare

Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Outlook

Imports ExpTreeLib
Friend Class frmConfigure

    ''' <summary>
    ''' Stays Nothing unless assigned from outside this class.
    ''' </summary>
    Public xNode As TreeNode

    ''' <summary>
    ''' The controls stay Nothing until InitializeComponent runs, so any setup that touches them
    ''' must follow that call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

End Class
