Option Strict Off
Option Explicit On
Imports System.Drawing.Drawing2D

''' <summary>
''' The straightening bar: turns the page image of the current form (frmxml.Panel1) by up to ten
''' degrees either way so that a crooked scan lies straight. The image as it was when the bar
''' was first moved is kept and turned each time, so turning back restores it.
''' </summary>
Friend Class frmRotate
    Inherits System.Windows.Forms.Form

    Private WithEvents tbAngle As New TrackBar
    Private lblAngle As New Label
    Private imOriginal As Image
    Private oForm As xmlForm

    Public Sub New()
        Me.Text = "Straightening Bar"
        Me.FormBorderStyle = FormBorderStyle.SizableToolWindow
        Me.ShowInTaskbar = False
        Me.ClientSize = New Size(600, 50)
        tbAngle.Minimum = -100
        tbAngle.Maximum = 100
        tbAngle.TickFrequency = 10
        tbAngle.SetBounds(5, 5, 520, 40)
        tbAngle.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        lblAngle.SetBounds(530, 12, 65, 20)
        lblAngle.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        lblAngle.Text = "0.0°"
        Me.Controls.AddRange(New Control() {tbAngle, lblAngle})
    End Sub

    Private Sub tbAngle_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles tbAngle.Scroll
        If frmxml Is Nothing OrElse frmxml.Panel1.Image Is Nothing Then Exit Sub
        If Not oForm Is frmxml Then
            oForm = frmxml
            imOriginal = frmxml.Panel1.Image
        End If
        Dim sAngle As Single = tbAngle.Value / 10.0F
        lblAngle.Text = Format(sAngle, "0.0") & "°"
        Dim bmp As New Bitmap(imOriginal.Width, imOriginal.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            g.InterpolationMode = InterpolationMode.HighQualityBicubic
            g.TranslateTransform(imOriginal.Width / 2.0F, imOriginal.Height / 2.0F)
            g.RotateTransform(sAngle)
            g.TranslateTransform(-imOriginal.Width / 2.0F, -imOriginal.Height / 2.0F)
            g.DrawImage(imOriginal, 0, 0, imOriginal.Width, imOriginal.Height)
        End Using
        frmxml.Panel1.Image = bmp
        frmxml.bDirty = True
    End Sub

End Class
