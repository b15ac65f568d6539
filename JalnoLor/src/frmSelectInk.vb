''' <summary>
''' Lets the user hide later strokes on frmxml.Panel1 with a trackbar that runs up to the current
''' stroke count. A value below the maximum becomes frmxml.HighestStrokeToShow, and closing the form
''' resets it to 0.
''' </summary>
Friend Class frmSelectInk
    Private Sub frmSelectInk_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        frmxml.HighestStrokeToShow = 0
        frmxml.MyMDIForm.mnuSelectInk.Checked = False
    End Sub

    Private Sub frmSelectInk_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iMax As Integer = frmxml.Panel1.Ink.Strokes.Count
        Me.TrackBar1.Maximum = iMax
        Me.TrackBar1.Value = iMax
    End Sub
    Private Sub TrackBar1_Scroll(ByVal sender As Object, _
        ByVal e As System.EventArgs) _
        Handles TrackBar1.Scroll

        If Me.TrackBar1.Value < Me.TrackBar1.Maximum Then

            frmxml.HighestStrokeToShow = Me.TrackBar1.Value



        Else
            ' At the maximum the value 0 is set, not the count, which is the same value closing
            ' the form sets.
            frmxml.HighestStrokeToShow = 0
        End If


    End Sub
End Class
