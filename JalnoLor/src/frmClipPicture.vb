' Lets the user place up to twelve numbered points on a picture and stores them in the Point table
' when the form closes. The checked radio button picks which slot of Pts a mouse click fills.
' Drawing is deferred: Paint and MouseUp only start PaintTimer, and its tick draws the markers
' over the picture. A slot at (0,0) counts as unset everywhere, so it is neither drawn nor saved.
Option Compare Text
Option Strict On

Friend Class frmClipPicture
    Inherits System.Windows.Forms.Form
    Public PointID As Integer           'Active radio button
    ''' <summary>
    ''' Only slots 1 to 12 are drawn and saved; slot 0 is also written by clicks made before any
    ''' radio button is checked.
    ''' </summary>
    Public Pts(12) As Point             'Point coordinates
    ''' <summary>
    ''' RegionID and InvestigationID key the Point rows that SavePoints looks up and inserts.
    ''' </summary>
    Public RegionID As Integer
    Public InvestigationID As Integer
    ''' <summary>
    ''' When True, mouse clicks leave Pts unchanged.
    ''' </summary>
    Public ViewOnly As Boolean
    ''' <summary>
    ''' The radio button's Text must be a numeral from 1 to 12, because CInt turns it straight into
    ''' the Pts index.
    ''' </summary>
    Private Sub rb12_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb1.CheckedChanged, rb11.CheckedChanged, rb10.CheckedChanged, rb9.CheckedChanged, rb8.CheckedChanged, rb7.CheckedChanged, rb6.CheckedChanged, rb5.CheckedChanged, rb4.CheckedChanged, rb3.CheckedChanged, rb2.CheckedChanged, rb12.CheckedChanged
        'Store which radio button is active
        Dim rb As RadioButton
        Dim StrPtID As String
        rb = CType(sender, RadioButton)
        StrPtID = rb.Text
        PointID = CInt(StrPtID)
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        'Store point that's clicked
        'if not view only

        If ViewOnly = False Then

            ' Refresh repaints the picture and wipes every drawn marker; the Paint handler then
            ' starts the timer, which redraws them with the moved point.
            If Pts(PointID).X > 0 Or Pts(PointID).Y > 0 Then
                PictureBox1.Refresh()                   'Erase old point picture
            End If

            Pts(PointID).X = e.X
            Pts(PointID).Y = e.Y
        End If

    End Sub
    ''' <summary>
    ''' Draws onto the control's surface rather than in a Paint handler, so markers last only until
    ''' the next repaint.
    ''' </summary>
    Public Sub PaintPoints()
        Dim graph As Graphics = PictureBox1.CreateGraphics
        Dim pen As Pen = New Pen(Color.Red, 2)
        Dim bkBrush As New SolidBrush(Color.White)
        Dim ptBrush As New SolidBrush(Color.Red)
        Dim SF As New StringFormat
        Dim TR As New RectangleF
        Dim TF As Font
        Dim iPointCount As Integer
        Dim FontSize As Single

        FontSize = 8
        TF = New Font("Arial", FontSize, FontStyle.Bold)
        SF.Alignment = StringAlignment.Center
        SF.LineAlignment = StringAlignment.Center

        For iPointCount = 1 To 12
            If Pts(iPointCount).X > 0 Or Pts(iPointCount).Y > 0 Then
                ' Centres a 20 by 20 box on the point, so a point at (50,30) gets a circle from
                ' (40,20) to (60,40), with its number centred inside.
                TR.X = Pts(iPointCount).X - 10
                TR.Y = Pts(iPointCount).Y - 10
                TR.Width = 20
                TR.Height = 20

                'Fill circle
                graph.FillEllipse(bkBrush, TR)
                'Outline circle
                graph.DrawEllipse(pen, TR)
                'Center text
                graph.DrawString(CStr(iPointCount), TF, ptBrush, TR, SF)
            End If
        Next

        ' Each GDI object created above is disposed here once drawing ends.
        TF.Dispose()
        SF.Dispose()
        ptBrush.Dispose()
        bkBrush.Dispose()
        pen.Dispose()
        graph.Dispose()

    End Sub

    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint

        ' The tick runs after this paint has finished, so the markers are drawn over the freshly
        ' painted picture.
        PaintTimer.Enabled = True   'Avoid loop by setting timer to tick
    End Sub

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        PaintTimer.Enabled = True   'Avoid loop by setting timer to tick
    End Sub

    Private Sub frmClipPicture_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub
    ''' <summary>
    ''' Resets slots 1 to 12 to the unset (0,0) value but does not redraw.
    ''' </summary>
    Public Sub ClearPoints()
        Dim iPoint As Integer
        Dim FP As Point      'Empty point

        For iPoint = 1 To 12
            FP = New Point()
            'Default value is 0,0
            FP.X = 0
            FP.Y = 0
            'Clear point
            Pts(iPoint) = FP
        Next
    End Sub

    Private Sub SavePoints()
        Dim iPointCount As Integer
        Dim iPointID As Integer
        Dim StrSQL As String
        Dim DT As DataTable
        Dim TN As TreeNode

        ' When rb1 is disabled nothing is saved.
        If rb1.Enabled = False Then Exit Sub
        'Save point data in Point table
        For iPointCount = 1 To 12
            ' Unset points are skipped, so a cleared point leaves any existing database row as it
            ' was.
            If Pts(iPointCount).X > 0 Or Pts(iPointCount).Y > 0 Then
                'Does point already exist in database?
                StrSQL = "Select PointID from Point where Active = 1 and PointNumber = " & iPointCount & " and InvestigationID = " & InvestigationID & " and RegionID = " & RegionID
                DT = New DataTable
                DT = DBLink.GetDataTable(StrSQL)
                ' Updates the existing active row for this point number, region and investigation,
                ' or inserts one under a key from NextPKInt.
                If DT.Rows.Count > 0 Then
                    iPointID = CInt(DT.Rows(0).Item(0))
                    StrSQL = "Update Point Set XCoordinate = " & Pts(iPointCount).X & ", YCoordinate = " & Pts(iPointCount).Y & " where PointID = " & iPointID
                    DBLink.UpdateData(StrSQL, False)
                Else
                    'Save point data in Point table
                    iPointID = DBLink.NextPKInt("Point")
                    StrSQL = "Insert into Point(PointID, Active, PointNumber, RegionID, InvestigationID, XCoordinate, YCoordinate) " & _
                    "Values (" & iPointID & "," & "1" & "," & iPointCount & "," & RegionID & "," & InvestigationID & "," & Pts(iPointCount).X & "," & Pts(iPointCount).Y & ")"
                    DBLink.InsertData(StrSQL)

                    TN = New TreeNode
                    TN.Text = "Point " & iPointCount
                    TN.ImageIndex = 2
                    TN.SelectedImageIndex = 2
                    TN.Tag = iPointID
                End If
            End If
        Next

    End Sub

    Private Sub PaintTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PaintTimer.Tick
        ' Disabling first makes each Paint or MouseUp cause one redraw.
        PaintTimer.Enabled = False
        PaintPoints()

    End Sub

    Private Sub frmClipPicture_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        'Save point data in db when closing form
        SavePoints()

    End Sub


End Class
