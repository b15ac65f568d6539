' Starts the form in Data tool mode with CloseWithoutPrompting off before building its controls,
' and frees designer components before base disposal.
Partial Friend Class Toolbox6
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        ToolMode = eToolMode.Data
        CloseWithoutPrompting = False
        Try
            ' Any exception here is swallowed, leaving MyFormToDesign unassigned but letting
            ' construction finish.
            MyFormToDesign = frmxml
        Catch ex As Exception

        End Try
        InitializeComponent()

    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
