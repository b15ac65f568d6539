Option Strict Off
Option Explicit On
Friend Class inkimport
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' InitializeComponent must run here so the designer controls exist before use.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
End Class
