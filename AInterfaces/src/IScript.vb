' Declares the event handlers a script class supplies to a form, plus five batch functions
' returning strings. Only Initialize receives the IHost, so an implementation must keep that
' reference for the other handlers.
Imports System.Runtime.InteropServices

Public Interface IScript

    Sub Initialize(ByVal TheForm As IHost)

    Sub LoadScript()
    Sub ButtonScript()
    Sub ElementChangedScript(ByVal Index As Integer)
    Sub CalculationScript()
    Sub ValidationScript()
    ''' <summary>
    ''' Cancel is ByRef, so a value the handler assigns reaches the caller.
    ''' </summary>
    Sub PageChangeScript(Optional ByRef Cancel As Boolean = False)
    Sub FormClosingScript(Optional ByRef Cancel As Boolean = False)

    Sub ElementClickedScript(ByVal Index As Integer)
    Sub ElementGotFocus(ByVal Index As Integer)
    Sub ElementLostFocus(ByVal Index As Integer)
    Sub MenuButtonClick(ByVal sButton As String, Optional ByRef Cancel As Boolean = False)
    Sub MenuClick(ByVal sMenu As String, Optional ByRef Cancel As Boolean = False)


    Function BatchProcess1() As String
    Function BatchProcess2() As String
    Function BatchProcess3() As String
    Function BatchProcess4() As String
    Function BatchProcess5() As String
End Interface
