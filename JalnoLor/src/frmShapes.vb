''' <summary>
''' Loads every active ink shape from the InkShape table and lays the shapes out as a grid of
''' selectable strokes in InkPicture1. Each row's ShapeXML is Base64 ink data that is decoded and
''' loaded into a new Ink object. Each shape is then shrunk to fit a 1500 by 1000 ink-space cell and
''' placed left to right, wrapping to a new row when the next cell would pass the picture's width in
''' ink units.
''' </summary>
Friend Class frmShapes
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmShapes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        Dim bImage() As Byte
        Dim bounds As Rectangle = New Rectangle

        Dim g As Graphics = Me.InkPicture1.CreateGraphics
        Dim pPoint As New Point(Me.InkPicture1.Left, Me.InkPicture1.Top)
        Dim pPoint2 As New Point(Me.InkPicture1.Width, Me.InkPicture1.Height)

        ' Converts the control's size into ink space, so the wrap test compares ink units with ink
        ' units.
        Me.InkPicture1.Renderer.PixelToInkSpace(g, pPoint)
        Me.InkPicture1.Renderer.PixelToInkSpace(g, pPoint2)
        g.Dispose()

        Dim sImage As String
        Dim sShapeName As String
        Dim sSQL As String = "Select ShapeXML, ShapeName From InkShape where Active = 1"

        Dim oInk As Microsoft.Ink.Ink


        dt = DBLink.GetDataTable(sSQL)
        Dim Xleft As Single = 0
        Dim Ytop As Single = 0

        For i As Integer = 0 To dt.Rows.Count - 1
            sImage = dt.Rows(i).Item(0)
            sShapeName = dt.Rows(i).Item(1)
            bImage = Convert.FromBase64String(sImage)
            oInk = New Microsoft.Ink.Ink
            oInk.Load(bImage)
            bounds = oInk.GetBoundingBox
            'make each shape the largest size that will fit
            Do While bounds.Width > 1500 Or bounds.Height > 1000
                bounds.Width = bounds.Width * 0.9
                bounds.Height = bounds.Height * 0.9
            Loop


            ' The row wraps when a full 1500-unit cell would extend past the picture's width, and
            ' the next row starts 1000 units lower.
            If Xleft + 1500 > pPoint2.X Then
                Ytop = Ytop + 1000

                Xleft = 0
            End If
            bounds.X = Xleft
            bounds.Y = Ytop
            Xleft = Xleft + 1500
            ' AddStrokesAtRectangle fits the shape's strokes into the cell rectangle.
            Me.InkPicture1.Ink.AddStrokesAtRectangle(oInk.Strokes, bounds)
            Me.InkPicture1.EditingMode = Microsoft.Ink.InkOverlayEditingMode.Select
        Next
    End Sub

End Class
