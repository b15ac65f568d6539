''' <summary>
''' Collects a signature in a separate ink area and pastes it, scaled, into a rectangle on frmxml's
''' signature ink. The caller sets SigRect, a pixel rectangle on frmxml.Panel1, and ThisControl, an
''' index into frmxml.aFillText, before showing the form. The ink collector lives from Load until
''' FormClosed. On Done the drawn strokes are fitted into the target box with their aspect ratio
''' kept, any earlier strokes in that box are removed, and the field is marked "Signed" before its
''' change script runs.
''' </summary>
Friend Class frmSignature
    Inherits System.Windows.Forms.Form
    Public SigTop As Single
    Public SigLeft As Single
    Public SigWidth As Single
    Public SigHeight As Single
    Public SigRect As Rectangle
    Private myInkCollector As Microsoft.Ink.InkCollector
    Public NextControl As Integer
    Public ThisControl As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InkRecognition_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        myInkCollector = New Microsoft.Ink.InkCollector(Me.gbInkArea.Handle)
        myInkCollector.Enabled = True
    End Sub

    Private Sub frmSignature_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If myInkCollector IsNot Nothing Then
            myInkCollector.Enabled = False
            myInkCollector.Dispose()
            myInkCollector = Nothing
        End If
    End Sub

    Private Sub btnRecognize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmdDone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDone.Click
        Dim iRect As Rectangle

        Dim g As Graphics = frmxml.Panel1.CreateGraphics
        Dim point As New Point(SigRect.X, SigRect.Y)
        Dim point2 As New Point(SigRect.X + SigRect.Width, SigRect.Y + SigRect.Height)
        iRect = myInkCollector.Ink.Strokes.GetBoundingBox()

        ' An empty ink area has zero height, so Done does nothing and the form stays open.
        If iRect.Height = 0 Then
            g.Dispose()
            Exit Sub
        End If
        Dim point3 As New Point(Me.gbInkArea.Left, Me.gbInkArea.Top)
        Dim point4 As New Point(Me.gbInkArea.Left + Me.gbInkArea.Width, Me.gbInkArea.Top + Me.gbInkArea.Height)
        Dim fRatio As Single
        fRatio = SigRect.Width / Me.gbInkArea.Width


        ' Converts the ink area's pixel bounds into ink space, so fWidth is the area's width in
        ' ink units.
        Me.myInkCollector.Renderer.PixelToInkSpace(g, point3)
        Me.myInkCollector.Renderer.PixelToInkSpace(g, point4)

        Dim fWidth As Single

        fWidth = point4.X - point3.X
        ' width and height of selection area
        Me.myInkCollector.Renderer.PixelToInkSpace(g, point)
        SigRect.X = point.X
        SigRect.Y = point.Y
        Me.myInkCollector.Renderer.PixelToInkSpace(g, point2)
        g.Dispose()
        SigRect.Height = point2.Y - point.Y
        SigRect.Width = point2.X - point.X
        ' The widest the signature may be: the target width scaled by the share of the ink area
        ' the strokes cover; strokes that cover half the area may use at most half of SigRect's
        ' width.
        Dim fMaxwidth As Single = SigRect.Width * (iRect.Width / fWidth)
        If iRect.Height = 0 Then
            Exit Sub
        End If
        ' The width follows the strokes' aspect ratio at the full target height; strokes 4000 by
        ' 1000 in a box 800 high give a width of 3200.
        SigRect.Width = (iRect.Width / iRect.Height) * SigRect.Height
        If SigRect.Width > fMaxwidth Then

            ' The height drops 10 units at a time and the width is recomputed until it is within
            ' fMaxwidth; with ratio 4 and a limit of 3000 this stops at height 750 and width 3000.
            Do While SigRect.Width > fMaxwidth
                SigRect.Height = SigRect.Height - 10
                SigRect.Width = (iRect.Width / iRect.Height) * SigRect.Height
            Loop
        End If


        ' When frmxml.iDenominator is not 1, position and size are divided by it before SigInk is
        ' touched; a value of 2 halves every value.
        If frmxml.iDenominator <> 1 Then
            SigRect.X = SigRect.X / frmxml.iDenominator
            SigRect.Y = SigRect.Y / frmxml.iDenominator
            SigRect.Width = SigRect.Width / frmxml.iDenominator
            SigRect.Height = SigRect.Height / frmxml.iDenominator
        End If
        'see if anything is already in the rectangle, if so delete it
        Try
            ' Strokes that lie at least 90 percent inside the rectangle count as an earlier
            ' signature and are deleted; errors are ignored.
            Dim sigstrokes As Microsoft.Ink.Strokes = frmxml.SigInk.HitTest(SigRect, 90)
            If sigstrokes.Count > 0 Then
                frmxml.SigInk.DeleteStrokes(sigstrokes)
            End If
        Catch ex As Exception

        End Try


        frmxml.SigInk.AddStrokesAtRectangle(Me.myInkCollector.Ink.Strokes, SigRect)


        frmxml.aFillText(ThisControl).sText = "Signed"
        frmxml.RunElementChangedScript(ThisControl)
        ' The steps after Close only use frmxml, not myInkCollector, which FormClosed disposes.
        Me.Close()
        ' A field with SignatureLockPage sets iValidationLocked to 1 and leaves focus where it is;
        ' otherwise focus goes back to the keyboard input box if it is shown.
        If frmxml.aFillText(ThisControl).SignatureLockPage Then
            frmxml.iValidationLocked = 1
        Else
            Try
                If frmxml.InkMode = ClientAssembly.Ink_Mode.KeyBoard Then

                    If frmxml.InputText.Visible Then
                        frmxml.InputText.Focus()
                    End If
                End If
            Catch ex As Exception

            End Try
        End If
        frmxml.Panel1.Refresh()
    End Sub

    Private Sub gbInkArea_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles gbInkArea.Resize
        ' Keeps the form 25 pixels wider than the ink area.
        Me.Width = Me.gbInkArea.Width + 25
    End Sub
End Class
