Option Compare Text

''' <summary>
''' Controls and layout are declared in the Designer part of this class.
''' </summary>
Friend Class frmRTF

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmRTF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
