Option Strict Off
Option Explicit On

''' <summary>
''' The writing panel for small (UMPC) screens: the same panel, docked along the bottom of the
''' screen.
''' </summary>
Friend Class frmInputPanelUMPC
    Inherits frmInputPanel

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        Dim rScreen As Rectangle = Screen.PrimaryScreen.WorkingArea
        Me.StartPosition = FormStartPosition.Manual
        Me.SetBounds(rScreen.Left, rScreen.Bottom - Me.Height, rScreen.Width, Me.Height)
        MyBase.OnLoad(e)
    End Sub

End Class
