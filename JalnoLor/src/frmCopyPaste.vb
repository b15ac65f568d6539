Option Compare Text
''' <summary>
''' Selecting text with the mouse puts it on the clipboard. Once the window loses focus with Auto
''' Paste checked, a timer types that selection into whichever window is then active.
''' </summary>
Public Class frmCopyPaste

    Private Sub TextBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1.MouseUp
        If Len(TextBox1.SelectedText) > 0 Then

            Dim data As New DataObject()
            Dim strData() As String = {TextBox1.SelectedText}
            data.SetData(DataFormats.UnicodeText, False, strData(0))
            data.SetData(DataFormats.Text, False, TextBox1.SelectedText)
            Clipboard.SetDataObject(data)
        End If
    End Sub

    ''' <summary>
    ''' Deactivate, Leave and LostFocus arm the same timer. If no option is checked, the previous
    ''' interval stays, which is 100 ms on a new Timer.
    ''' </summary>
    Private Sub frmCopyPaste_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        If chkAutoPaste.Checked = True Then
            If RadioButton1.Checked Then
                Timer1.Interval = 400
            End If
            If RadioButton2.Checked Then
                Timer1.Interval = 1000
            End If
            If RadioButton3.Checked Then
                Timer1.Interval = 2000
            End If
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub frmCopyPaste_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        If chkAutoPaste.Checked = True Then
            If RadioButton1.Checked Then
                Timer1.Interval = 400
            End If
            If RadioButton2.Checked Then
                Timer1.Interval = 1000
            End If
            If RadioButton3.Checked Then
                Timer1.Interval = 2000
            End If
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub frmCopyPaste_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus
        If chkAutoPaste.Checked = True Then
            If RadioButton1.Checked Then
                Timer1.Interval = 400
            End If
            If RadioButton2.Checked Then
                Timer1.Interval = 1000
            End If
            If RadioButton3.Checked Then
                Timer1.Interval = 2000
            End If
            Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Keys go to whichever window has focus when the tick fires, so the interval is the user's
    ''' time to reach the target.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If chkAutoPaste.Checked = True Then
            ' Switching off first makes one focus loss type the text once.
            Timer1.Enabled = False
            'Braces keep SendKeys from reading these characters as key codes
            SendKeys.Send(System.Text.RegularExpressions.Regex.Replace(TextBox1.SelectedText, "[+^%~(){}\[\]]", "{$0}"))
        End If
    End Sub
End Class
