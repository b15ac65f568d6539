' Edits the individual points of strokes held in InkPicture1. NumericUpDown2 picks a stroke by
' index, and LoadStrokePoints lists its points as "x,y" text in lstCoordinates, so a list position
' is also the point index inside that stroke. Choosing an entry copies it into XXX and YYY.
' Editing those rewrites the entry, and SetPoint pushes the entry back into the stroke and draws a
' highlight dot over it. Other buttons scale the listed points, join two selected strokes end to
' end, save the ink to an XML file beside the executable, or pass the strokes to
' frmxml.ImportShape.
Option Compare Text
Imports System.Xml
Imports Microsoft.ink

Friend Class frmEditPoints
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Separate ink that holds only the highlight dot, so the marker never becomes one of
    ''' InkPicture1's strokes; SetPoint empties it before each new dot.
    ''' </summary>
    Dim RedInk As New Ink

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub lstCoordinates_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstCoordinates.SelectedIndexChanged
        Try
            Dim sItems As String
            Dim item() As String

            ' With no selection or a malformed entry this throws, and the empty Catch leaves the
            ' editors as they were.
            sItems = lstCoordinates.Items(lstCoordinates.SelectedIndex)
            item = Split(sItems, ",")

            XXX.Value = CInt(item(0))
            YYY.Text = CInt(item(1))

            ' Writes the unchanged entry back into the stroke and draws the dot to mark the
            ' selected point.
            SetPoint(True)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub YYY_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles YYY.ValueChanged
        Try
            ' Reacts only when the user changed this control; the assignments in
            ' lstCoordinates_SelectedIndexChanged happen while another control has focus and would
            ' otherwise save the new X paired with the old Y.
            If sender Is ActiveControl Then
                lstCoordinates.Items(lstCoordinates.SelectedIndex) = XXX.Value & "," & YYY.Value
                CreateStroke()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub XXX_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles XXX.ValueChanged
        Try
            ' Same focus guard as in YYY_ValueChanged.
            If sender Is ActiveControl Then
                lstCoordinates.Items(lstCoordinates.SelectedIndex) = XXX.Value & "," & YYY.Value
                CreateStroke()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Forwards to SetPoint; passing False writes the point without drawing the dot.
    ''' </summary>
    Public Sub CreateStroke(Optional ByVal CreateDot As Boolean = True)
        SetPoint(CreateDot)
    End Sub

    Public Sub SetPoint(Optional ByVal CreateDot As Boolean = True)
        Try

            If lstCoordinates.SelectedIndex = -1 Then
                Exit Sub
            End If
            Dim sItems As String
            Dim item() As String
            Dim pt As Integer
            ' The list position is used as the point index, which holds only while the list was
            ' filled by LoadStrokePoints for the stroke NumericUpDown2 names.
            pt = lstCoordinates.SelectedIndex
            Dim ptPoint As Point

            sItems = lstCoordinates.Items(pt)
            item = Split(sItems, ",")
            ptPoint.X = item(0)
            ptPoint.Y = item(1)

            ' Overwrites that one point in the chosen stroke; Refresh repaints before the dot is
            ' drawn, so the dot lands on top of the new image.
            InkPicture1.Ink.Strokes(NumericUpDown2.Value).SetPoint(pt, ptPoint)
            InkPicture1.Refresh()

            If CreateDot = True Then

                ' Two identical points make a zero-length stroke that renders as a round dot at
                ' the XXX/YYY position.
                Dim newPoint(1) As Point
                ptPoint.X = XXX.Value
                ptPoint.Y = YYY.Value

                newPoint(0) = ptPoint
                newPoint(1) = ptPoint


                RedInk.DeleteStrokes()
                Dim newStroke As Stroke = RedInk.CreateStroke(newPoint)
                ' Yellow on a red stroke, red otherwise, keeps the dot distinct from the stroke
                ' under it.
                If InkPicture1.Ink.Strokes(NumericUpDown2.Value).DrawingAttributes.Color.Equals(Color.Red) Then
                    newStroke.DrawingAttributes.Color = Color.Yellow
                Else
                    newStroke.DrawingAttributes.Color = Color.Red
                End If
                newStroke.DrawingAttributes.Width = 200
                newStroke.DrawingAttributes.Height = 200

                ' Drawn straight onto the control surface rather than added to any ink, so the
                ' next repaint erases it.
                Dim pic11 As Graphics = InkPicture1.CreateGraphics

                InkPicture1.Renderer.Draw(pic11, newStroke)
                pic11.Dispose()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim x As String

        x = InputBox("Name the Ink", "New Ink")
        ' Cancel or an empty name skips saving.
        If Len(x) > 0 Then

            ' Commits the selected point without drawing the dot, so the saved ink includes the
            ' latest edit.
            CreateStroke(False)
            If InkPicture1.Ink.Strokes.Count() > 0 Then

                Dim savedData As Byte() = InkPicture1.Ink.Save(PersistenceFormat.Base64InkSerializedFormat)

                ' Ink.Save already returns base64 text as bytes; this encodes those bytes a second
                ' time, so reading back takes two decodes.
                Dim base64Encoding As String = Convert.ToBase64String(savedData)


                Dim sPath, sFilename As String
                sPath = System.Windows.Forms.Application.ExecutablePath
                sPath = IO.Path.GetDirectoryName(sPath)
                sFilename = x & ".inkshape"
                ' The file is the typed name plus .inkshape in the executable's folder; an
                ' existing file of that name is overwritten.
                Dim xmlDoc As New XmlTextWriter(sPath & "\" & sFilename, Nothing)
                xmlDoc.Formatting = Formatting.Indented

                xmlDoc.WriteStartDocument()
                xmlDoc.WriteStartElement("inkshape")
                xmlDoc.WriteString(base64Encoding)
                xmlDoc.WriteEndElement()
                xmlDoc.WriteEndDocument()
                xmlDoc.Flush()
                xmlDoc.Close()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles typed values; no focus check is needed because only the focused control receives
    ''' keys.
    ''' </summary>
    Private Sub XXX_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles XXX.KeyUp
        If lstCoordinates.SelectedIndex = -1 Then
            Exit Sub
        End If

        lstCoordinates.Items(lstCoordinates.SelectedIndex) = XXX.Value & "," & YYY.Value
        CreateStroke()
    End Sub

    Private Sub YYY_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles YYY.KeyUp
        If lstCoordinates.SelectedIndex = -1 Then
            Exit Sub
        End If

        lstCoordinates.Items(lstCoordinates.SelectedIndex) = XXX.Value & "," & YYY.Value
        CreateStroke()

    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim x As Integer = lstCoordinates.Items.Count - 1
        Dim z As Integer
        Dim y, sItems As String
        Dim item() As String
        Dim newPoint As Point
        Dim newXpoint, newYpoint As Integer

        ' Scales each listed point by NumericUpDown1 percent, e.g. 150 turns "10,4" into "15,6";
        ' storing the Double product in an Integer rounds halves to even, so 150% of 3 gives 4.
        For z = 0 To x
            sItems = lstCoordinates.Items(z)
            item = Split(sItems, ",")
            newPoint.X = item(0)
            newPoint.Y = item(1)
            newXpoint = newPoint.X
            newYpoint = newPoint.Y
            newXpoint = newXpoint * (NumericUpDown1.Value / 100)
            newYpoint = newYpoint * (NumericUpDown1.Value / 100)
            newPoint.X = newXpoint
            newPoint.Y = newYpoint
            ' Only the list text changes here; the stroke receives just the selected point,
            ' through CreateStroke below.
            lstCoordinates.Items(z) = newPoint.X & "," & newPoint.Y
        Next

        Try
            ' With no selection the index is -1, the lookup throws and the Catch skips the redraw.
            y = lstCoordinates.Items(lstCoordinates.SelectedIndex)

            item = Split(y, ",")

            XXX.Value = CInt(item(0))
            YYY.Text = CInt(item(1))

            CreateStroke()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Replaces the list with the points of stroke i in their stored order, so list index equals
    ''' point index.
    ''' </summary>
    Public Sub LoadStrokePoints(ByVal i As Integer)
        Dim x As Integer
        Dim oldPoint() As Point
        Dim oldstroke As Stroke

        Try
            ' An i above the count leaves the list as it was; an exception from the lookup is
            ' absorbed before the list is cleared, with the same result.
            If InkPicture1.Ink.Strokes().Count() < i Then
                Exit Sub
            End If
            oldstroke = InkPicture1.Ink.Strokes(i)
            oldPoint = oldstroke.GetPoints

            lstCoordinates.Items.Clear()


            For x = 0 To UBound(oldPoint)
                lstCoordinates.Items.Add(oldPoint(x).X & "," & oldPoint(x).Y)
            Next x

        Catch ex As Exception

        End Try
    End Sub
    Private Sub frmEditPoints_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub NumericUpDown2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        LoadStrokePoints(NumericUpDown2.Value)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        frmxml.ImportShape(InkPicture1.Ink.Strokes)

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        JoinSelection()
    End Sub
    Private Sub JoinSelection()
        ' Joining needs exactly two selected strokes; any other case is reported and nothing
        ' changes.
        If InkPicture1.Selection Is Nothing Then
            MsgBox("Nothing is selected")
            Exit Sub
        End If
        If InkPicture1.Selection.Count <> 2 Then
            MsgBox("Exactly two strokes must be selected to join them!")
            Exit Sub
        End If
        Dim s1, s2 As Integer
        Dim stroke1, stroke2 As Point()
        Dim newStroke As Stroke
        Try
            stroke1 = InkPicture1.Selection(0).GetPoints
            ' s1 and s2 are upper bounds, one less than each point count.
            s1 = UBound(stroke1)
            stroke2 = InkPicture1.Selection(1).GetPoints
            s2 = UBound(stroke2)

        Catch
            ' Any failure reading the points abandons the join.
            Exit Sub
        End Try

        ' a, b, c and d are the start-start, start-end, end-start and end-end distances between
        ' stroke1 and stroke2; the smallest decides which ends meet.
        Dim a, b, c, d, ds As Single
        'Figure out which stroke is which
        a = Math.Sqrt((stroke1(0).X - stroke2(0).X) ^ 2 + (stroke1(0).Y - stroke2(0).Y) ^ 2)
        b = Math.Sqrt((stroke1(0).X - stroke2(s2).X) ^ 2 + (stroke1(0).Y - stroke2(s2).Y) ^ 2)
        c = Math.Sqrt((stroke1(s1).X - stroke2(0).X) ^ 2 + (stroke1(s1).Y - stroke2(0).Y) ^ 2)
        d = Math.Sqrt((stroke1(s1).X - stroke2(s2).X) ^ 2 + (stroke1(s1).Y - stroke2(s2).Y) ^ 2)
        'we've got A, B, C, D so far

        ds = a
        If b < ds Then ds = b
        If c < ds Then ds = c
        If d < ds Then ds = d
        Dim i, t As Integer
        ' Ties go to the first match in the order a, b, c, d. Each branch orients the arrays so
        ' stroke1 ends at the chosen endpoint and stroke2 starts at its partner; i begins at 0 by
        ' default in this first branch.
        If ds = a Then
            'start of stroke1 should be connected to start of stroke2
            Array.Reverse(stroke1)
            ' Grows stroke1 to hold both: with 3 and 4 points (s1=2, s2=3) the new upper bound is
            ' 6, and t runs 3 to 6 copying stroke2(0) to stroke2(3).
            ReDim Preserve stroke1(s1 + s2 + 1)
            For t = s1 + 1 To UBound(stroke1)
                stroke1(t) = stroke2(i)
                i = i + 1
            Next t
        ElseIf ds = b Then
            'flip stroke1 AND stroke2
            i = 0
            ' Reversing both puts stroke1's start last and stroke2's end first, so those nearest
            ' ends meet.
            Array.Reverse(stroke1)
            Array.Reverse(stroke2)
            ReDim Preserve stroke1(s1 + s2 + 1)
            For t = s1 + 1 To UBound(stroke1)
                stroke1(t) = stroke2(i)
                i = i + 1
            Next t

        ElseIf ds = c Then
            ' stroke1's end is nearest stroke2's start, so both arrays already run in the right
            ' direction.
            ReDim Preserve stroke1(s1 + s2 + 1)
            i = 0
            For t = s1 + 1 To UBound(stroke1)
                stroke1(t) = stroke2(i)
                i = i + 1
            Next t
        ElseIf ds = d Then
            i = 0
            ' Reversing stroke2 brings its end to the front, next to stroke1's end.
            Array.Reverse(stroke2)
            ReDim Preserve stroke1(s1 + s2 + 1)
            For t = s1 + 1 To UBound(stroke1)
                stroke1(t) = stroke2(i)
                i = i + 1
            Next t
        End If
        newStroke = InkPicture1.Ink.CreateStroke(stroke1)
        ' Color and width come from the first selected stroke and must be read before
        ' DeleteStrokes removes it.
        newStroke.DrawingAttributes.Color = InkPicture1.Selection(0).DrawingAttributes.Color
        newStroke.DrawingAttributes.Width = InkPicture1.Selection(0).DrawingAttributes.Width
        InkPicture1.Ink.DeleteStrokes(InkPicture1.Selection)
        InkPicture1.Selection.Clear()
        InkPicture1.Ink.Strokes.Add(newStroke)
        InkPicture1.Refresh()


    End Sub
End Class
