' Windows form that builds its controls on construction; text comparisons ignore case.
Option Compare Text

Partial Friend Class frmInspect
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

End Class
