' Installer component that installation tools find through RunInstaller(True). Install only hands
' off to the base Installer, and the install hooks are empty. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text

Imports System
Imports System.Collections
Imports System.ComponentModel
Imports System.Configuration.Install
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Diagnostics
Imports System.ServiceProcess
Imports System.Windows.Forms


<RunInstaller(True)> Friend Class DBInstaller
    Inherits Installer

    Private components As System.ComponentModel.IContainer = Nothing
    Dim ConnectionString As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Frees the designer container only on explicit disposal, then always lets the base class
    ''' clean up.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

    Protected Overridable ReadOnly Property ServiceWaitTime() As Integer
        Get
            ' Fixed at 60 and overridable; nothing in this class reads it.
            Return 60
        End Get
    End Property

    Public Overrides Sub Install(ByVal stateSaver As System.Collections.IDictionary)

        MyBase.Install(stateSaver)

    End Sub

    Private Sub DBInstaller_AfterInstall(ByVal sender As Object, ByVal e As System.Configuration.Install.InstallEventArgs) Handles Me.AfterInstall


    End Sub

    Protected Sub ValidateService()

    End Sub

    Private Sub DBInstaller_BeforeInstall(ByVal sender As Object, ByVal e As System.Configuration.Install.InstallEventArgs) Handles Me.BeforeInstall


    End Sub

    ''' <summary>
    ''' Because this override does not call MyBase.OnAfterInstall, the AfterInstall event is not
    ''' raised, so DBInstaller_AfterInstall never runs.
    ''' </summary>
    Protected Overrides Sub OnAfterInstall(ByVal savedState As System.Collections.IDictionary)

    End Sub
End Class  'end of DBInstaller'
