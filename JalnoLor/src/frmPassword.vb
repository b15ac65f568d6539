' Nine check boxes act as a combination lock: each toggle recolors the box, rebuilds a bitmask
' and, on the matching combination, flags success and hides the form.
Option Compare Text
Option Explicit On 

Friend Class frmPassword
    Inherits System.Windows.Forms.Form

    Public CorrectPassword As Boolean

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles CheckBox1.CheckedChanged, CheckBox2.CheckedChanged, CheckBox3.CheckedChanged, CheckBox4.CheckedChanged, CheckBox5.CheckedChanged, CheckBox6.CheckedChanged, CheckBox7.CheckedChanged, CheckBox8.CheckedChanged, CheckBox9.CheckedChanged
        Dim dN As Integer = 0
        Dim chk As New CheckBox
        chk = DirectCast(sender, System.Windows.Forms.CheckBox)
        If chk.Checked Then
            chk.BackColor = Color.Navy
        Else
            chk.BackColor = Color.LightGray
        End If
        ' Each box adds a distinct power of two, so dN identifies exactly which boxes are checked.
        If CheckBox1.Checked Then dN += 1
        If CheckBox2.Checked Then dN += 2
        If CheckBox3.Checked Then dN += 4
        If CheckBox4.Checked Then dN += 8
        If CheckBox5.Checked Then dN += 16
        If CheckBox6.Checked Then dN += 32
        If CheckBox7.Checked Then dN += 64
        If CheckBox8.Checked Then dN += 128
        If CheckBox9.Checked Then dN += 256
        ' 277 = 1+4+16+256, which needs boxes 1, 3, 5 and 9 checked and all the others clear.
        If dN = 277 Then
            CorrectPassword = True
            ' The form is hidden rather than closed, so the caller can still read CorrectPassword.
            Me.Hide()
        End If
    End Sub

End Class
