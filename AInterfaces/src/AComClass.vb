Imports System.Runtime.InteropServices

<ComVisible(False)> _
Public Class AComClass
    ''' <summary>
    ''' These are Const, so their values are compiled into any assembly that reads them.
    ''' </summary>
    Public Const ClassId As String = "3FC796B3-DDDA-4441-91FD-744D5311E99C"
    Public Const InterfaceId As String = "75C53E51-A332-42BC-A464-408784D3D25E"
    Public Const EventsId As String = "FEC2C12A-56DF-47FF-A537-A962164AC96C"

    ' empty methode just so intellisense knows the class name
    Public Sub Dummy()
    End Sub
End Class
