Option Strict Off
Option Explicit On

''' <summary>
''' The floating writing panel: what is written (or typed) in it is sent, on Insert, to the control
''' that had the focus before the panel.
''' </summary>
Friend Class frmInputPanel
    Inherits System.Windows.Forms.Form

    Protected txtWrite As New Microsoft.Ink.InkEdit
    Private WithEvents btnInsert As New Button

    Public Sub New()
        Me.Text = "Input Panel"
        Me.FormBorderStyle = FormBorderStyle.SizableToolWindow
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.ClientSize = New Size(480, 120)
        txtWrite.SetBounds(5, 5, 390, 110)
        txtWrite.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        btnInsert.SetBounds(400, 5, 75, 28)
        btnInsert.Text = "Insert"
        btnInsert.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Me.Controls.AddRange(New Control() {txtWrite, btnInsert})
    End Sub

    Private Sub btnInsert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInsert.Click
        Dim sText As String = txtWrite.Text
        txtWrite.Clear()
        Me.Hide()
        If Len(sText) > 0 Then SendKeys.SendWait(System.Text.RegularExpressions.Regex.Replace(sText, "[+^%~(){}\[\]]", "{$0}"))
    End Sub

    Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
        ' Closing by the user only hides the panel; it is reused.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
        MyBase.OnFormClosing(e)
    End Sub

End Class
