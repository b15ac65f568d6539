Option Compare Text

''' <summary>
''' Joins the designer's partial class, which declares and lays out every control.
''' </summary>
Friend Class frmFTPUpload

#Region "identify form change"
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

End Class
