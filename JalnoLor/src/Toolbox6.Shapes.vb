Option Strict Off

''' <summary>
''' The toolbox's caption, line, shape and picture controls (see Toolbox6.Handlers.vb for the
''' selection).
''' </summary>
Partial Friend Class Toolbox6

#Region "Captions"
    ''' <summary>
    ''' The text is read once into s, so every selected caption gets the same string in this one
    ''' pass.
    ''' </summary>
    Private Sub txtCaption_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtCaption.TextChanged
        Dim s As String = txtCaption.Text
        ForSelected(KCaption, Sub(i) F.aText(i).sText = s)
    End Sub

    Private Sub txtCaption_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txtCaption.DoubleClick
        txtCaption.SelectAll()
    End Sub

    Private Sub CaptionPlace_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCaptionX.Click, btnCaptionY.Click, btnCaptW.Click, btnCaptH.Click
        ' Array.IndexOf gives the button's position in this list. The button array and the text
        ' box array must stay in the same order. For example, btnCaptW gives k = 2, which picks
        ' "W" and txtCaptionW.
        Dim k As Integer = Array.IndexOf(New Button() {btnCaptionX, btnCaptionY, btnCaptW, btnCaptH}, sender)
        SetPlace(KCaption, "XYWH"(k), New TextBox() {txtCaptionX, txtCaptionY, txtCaptionW, txtCaptionH}(k))
    End Sub

    Private Sub Orientation_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbTextHorizontal.CheckedChanged, rbTextTopToBottom.CheckedChanged, rbTextBottomToTop.CheckedChanged, rbTextRotateCustom.CheckedChanged, rbStacked.CheckedChanged, rbStretch.CheckedChanged, rbFitText.CheckedChanged
        ' CheckedChanged fires both on the button being unchecked and on the one being checked.
        ' Only the newly checked button goes on, so the selection is updated once per switch.
        If Not CType(sender, RadioButton).Checked Then Exit Sub
        Dim o As ClientAssembly.eOrientation = Orientations()(sender)
        ' The angle box can be edited only while custom rotation is chosen.
        txtCaptionAngle.Enabled = sender Is rbTextRotateCustom
        ForSelected(KCaption, Sub(i)
                                  F.aText(i).oOrientation = o
                                  ' This is written on every change, so choosing any other
                                  ' orientation clears VariableSpaces again.
                                  F.aText(i).VariableSpaces = o = ClientAssembly.eOrientation.oVariableSpaces
                              End Sub)
    End Sub

    Private Sub txtCaptionAngle_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtCaptionAngle.TextChanged
        ' The angle is clamped to 0..90. For example, 120 becomes 90 and -5 becomes 0.
        Dim n As Integer = Math.Max(0, Math.Min(90, ToIndex(txtCaptionAngle)))
        ForSelected(KCaption, Sub(i) F.aText(i).RotationAngle = n)
    End Sub

    Private Sub chkDoNotPrintText_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkDoNotPrintText.CheckedChanged
        ForSelected(KCaption, Sub(i) F.aText(i).DoNotPrint = chkDoNotPrintText.Checked)
    End Sub

    ''' <summary>The selected caption becomes a hyperlink field showing its text.</summary>
    Private Sub btnConvert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnConvert.Click
        If Not Has(KCaption) Then Exit Sub
        Dim t As ClientAssembly.tTextLabel = F.aText(SelIndex)
        ' The caption is flagged rather than removed, so aText keeps its length and SelIndex still
        ' points at the same slot.
        F.aText(SelIndex).bDeleted = True
        Dim i As Integer = NewSlot(F.aFillText)
        F.aFillText(i).rect = t.rect
        F.aFillText(i).oControlType = ClientAssembly.eControlType.oHyperlink
        F.aFillText(i).DefaultText = t.sText
        F.aFillText(i).sText = t.sText
        F.aFillText(i).Alias = NewAlias(i)
        F.aFillText(i).sNodeFont = t.sNodeFont
        ' CInt rounds half to even, so a size of 10.5 becomes 10 and 11.5 becomes 12.
        F.aFillText(i).iFontSize = CInt(t.iFontSize)
        Dim n As Integer = UBound(F.aFillText)
        ' These arrays are grown to the new upper bound of aFillText, so the new index i is valid
        ' in all of them. Preserve keeps the earlier entries.
        ReDim Preserve F.InkEdit_X(n) : ReDim Preserve F.InkEdit_Y(n) : ReDim Preserve F.InkEdit_X2(n) : ReDim Preserve F.InkEdit_Y2(n) : ReDim Preserve F.LastMultiline(n)
        Changed()
        ' Changed runs before the new field is selected, so the change is recorded while the old
        ' caption is still the selection.
        SelectElement(KField, i)
    End Sub

    ''' <summary>The selected captions become the first one, holding all their text.</summary>
    Private Sub btnJoinCaptions_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnJoinCaptions.Click
        ' Or evaluates both tests. Joining needs at least two selected captions.
        If Not Has(KCaption) Or Selected.Count < 2 Then Exit Sub
        ' The captions are put in reading order: top to bottom, and left to right among captions
        ' with the same Y. The first in that order keeps its slot.
        Dim order As List(Of Integer) = Selected.OrderBy(Function(i) F.aText(i).rect.Y).ThenBy(Function(i) F.aText(i).rect.X).ToList
        Dim first As Integer = order(0)
        Dim r As RectangleF = F.aText(first).rect
        For Each i As Integer In order.Skip(1)
            ' Texts are appended with single spaces in reading order. For example, "Name" above
            ' "Date" gives "Name Date".
            F.aText(first).sText &= " " & F.aText(i).sText
            ' The union grows to cover every caption. For example, (0,0,10,10) with (20,5,10,10)
            ' gives (0,0,30,15).
            r = RectangleF.Union(r, F.aText(i).rect)
            F.aText(i).bDeleted = True
        Next
        SetElementBounds(KCaption, first, r)
        Changed()
        SelectElement(KCaption, first)
    End Sub

    Private Sub AlignCaptions_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAlignCaptionsTops.Click, btnAlignCaptionsLefts.Click
        If Not Has(KCaption) Then Exit Sub
        ' The anchor is the first entry of Selected, not the topmost or leftmost caption.
        Dim first As RectangleF = F.aText(Selected(0)).rect
        ForSelected(KCaption, Sub(i)
                                  Dim r As RectangleF = F.aText(i).rect
                                  ' Only one coordinate moves, so each caption keeps its size.
                                  If sender Is btnAlignCaptionsTops Then r.Y = first.Y Else r.X = first.X
                                  SetElementBounds(KCaption, i, r)
                              End Sub)
    End Sub
#End Region

#Region "Lines and shapes"
    Private Sub LinePoint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHLineX.Click, btnHLineY.Click, btnHLineX2.Click, btnUpdateY2.Click
        Dim k As Integer = Array.IndexOf(New Button() {btnHLineX, btnHLineY, btnHLineX2, btnUpdateY2}, sender)
        Dim box As TextBox = New TextBox() {txtLineX, txtLineY, txtLineX2, txtLineY2}(k)
        ' Text that is not numeric leaves every selected line as it was.
        If Not IsNumeric(box.Text) Then Exit Sub
        Dim v As Single = CSng(Val(box.Text))
        ForSelected(KLine, Sub(i)
                               ' Only the chosen endpoint coordinate changes. Setting y alone on a
                               ' horizontal line whose y2 differs makes it slanted.
                               Select Case k
                                   Case 0 : F.aLine(i).x = v
                                   Case 1 : F.aLine(i).y = v
                                   Case 2 : F.aLine(i).x2 = v
                                   Case 3 : F.aLine(i).y2 = v
                               End Select
                           End Sub)
    End Sub

    Private Sub RectPlace_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRectX.Click, btnRectY.Click, btnRectW.Click, btnRectH.Click
        Dim k As Integer = Array.IndexOf(New Button() {btnRectX, btnRectY, btnRectW, btnRectH}, sender)
        SetPlace(KRect, "XYWH"(k), New TextBox() {txtRectX, txtRectY, txtRectW, txtRectH}(k))
    End Sub

    ''' <summary>A click on a coordinate's letter takes the pointer's last place on the page.</summary>
    Private Sub Coordinate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label80.Click, Label82.Click, Label83.Click, Label84.Click, Label85.Click, Label86.Click, Label87.Click
        ' The labels are listed out of numeric order so that each label's position matches its
        ' text box in boxes. For example, Label83 fills txtLineY and Label87 fills txtRectY.
        Dim labels() As Label = {Label80, Label83, Label82, Label84, Label87, Label86, Label85}
        Dim boxes() As TextBox = {txtLineX, txtLineY, txtLineX2, txtRectX, txtRectY, txtRectW, txtRectH}
        Dim k As Integer = Array.IndexOf(labels, sender)
        Select Case k
            ' CInt rounds the pointer position to a whole number before NumText formats it.
            Case 0, 2, 3 : boxes(k).Text = NumText(CInt(m_Cursor.X))
            Case 1, 4 : boxes(k).Text = NumText(CInt(m_Cursor.Y))
            ' Width is the distance from the rectangle's X. For example, a pointer X of 250 with
            ' txtRectX "100" gives 150.
            Case 5 : boxes(k).Text = NumText(CInt(m_Cursor.X - Val(txtRectX.Text)))
            Case 6 : boxes(k).Text = NumText(CInt(m_Cursor.Y - Val(txtRectY.Text)))
        End Select
    End Sub

    Private Sub txtLineWidth_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtLineWidth.ValueChanged
        ' The width is kept in LineWidth as well as applied to both the selected lines and the
        ' selected rectangles.
        LineWidth = txtLineWidth.Value
        ForSelected(KLine, Sub(i) F.aLine(i).BDWidth = LineWidth)
        ForSelected(KRect, Sub(i) F.aRect(i).BDWidth = LineWidth)
    End Sub

    Private Sub cboLineStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboLineStyle.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is chosen.
        If cboLineStyle.SelectedIndex < 0 Then Exit Sub
        ' The cast relies on the list items being in the same order as the eLineStyle values.
        Dim st As ClientAssembly.eLineStyle = CType(cboLineStyle.SelectedIndex, ClientAssembly.eLineStyle)
        ForSelected(KLine, Sub(i) F.aLine(i).oStyle = st)
    End Sub

    Private Sub chkDoNotPrintShape_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkDoNotPrintShape.CheckedChanged
        ForSelected(KLine, Sub(i) F.aLine(i).DoNotPrint = chkDoNotPrintShape.Checked)
        ForSelected(KRect, Sub(i) F.aRect(i).DoNotPrint = chkDoNotPrintShape.Checked)
    End Sub

    ''' <summary>The kind of line a drag creates, with its placing options.</summary>
    Private Sub LineKind_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbHLine.CheckedChanged, rbVLine.CheckedChanged, rbDiagonalLine.CheckedChanged
        ' When diagonal is chosen, both panels are hidden.
        PanelHorizontalLines.Visible = rbHLine.Checked
        PanelVertLines.Visible = rbVLine.Checked
    End Sub

    Private Sub LineCoordinate_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbHLineXLeft.CheckedChanged, rbHLineXRight.CheckedChanged, rbVLinesYCoordinateTop.CheckedChanged, rbVLinesYCoordinateBottom.CheckedChanged
        ' Each coordinate box is editable only while its own radio button is checked.
        txtXCoordinateLeft.Enabled = rbHLineXLeft.Checked
        txtXCoordinateRight.Enabled = rbHLineXRight.Checked
        txtVLinesYCoordinateTop.Enabled = rbVLinesYCoordinateTop.Checked
        txtVLinesYCoordinateBottom.Enabled = rbVLinesYCoordinateBottom.Checked
    End Sub

    Private Sub txtLineSpace_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtLineSpace.TextChanged
        ' Spacing is allowed only for a gap that is numeric and above zero.
        btnMakeLineSpacingEqual.Enabled = IsNumeric(txtLineSpace.Text) AndAlso Val(txtLineSpace.Text) > 0
    End Sub

    ''' <summary>
    ''' Spaces the selected lines (all, vertical or horizontal ones) txtLineSpace apart, from the
    ''' first of them.
    ''' </summary>
    Private Sub btnMakeLineSpacingEqual_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMakeLineSpacingEqual.Click
        If Not Has(KLine) Or Not IsNumeric(txtLineSpace.Text) Then Exit Sub
        Dim gap As Single = CSng(Val(txtLineSpace.Text))
        ' With "horizontal" checked, only lines with y = y2 are kept. With "vertical" checked,
        ' only lines with x = x2 are kept. With "all" checked, nothing is filtered out.
        Dim lines As List(Of Integer) = Selected.Where(Function(i) Not (rbSelectHorizontalLines.Checked And F.aLine(i).y <> F.aLine(i).y2) And Not (rbSelectVerticalLines.Checked And F.aLine(i).x <> F.aLine(i).x2)).ToList
        Dim bVert As Boolean = rbSelectVerticalLines.Checked
        ' Vertical lines are sorted by x. Every other choice sorts by y, so "all" is spaced
        ' vertically.
        lines = lines.OrderBy(Function(i) If(bVert, F.aLine(i).x, F.aLine(i).y)).ToList
        ' The first line, with the lowest coordinate, stays put. Line k moves to first + k * gap.
        For k As Integer = 1 To lines.Count - 1
            Dim i As Integer = lines(k)
            If bVert Then
                Dim d As Single = F.aLine(lines(0)).x + k * gap - F.aLine(i).x
                F.aLine(i).x += d : F.aLine(i).x2 += d
            Else
                ' For example, with the first line at y 100 and a gap of 20, the line at index 2
                ' sitting at y 137 gets d = 3. Both ends shift by 3, so the line keeps its length
                ' and slope.
                Dim d As Single = F.aLine(lines(0)).y + k * gap - F.aLine(i).y
                F.aLine(i).y += d : F.aLine(i).y2 += d
            End If
        Next
        Changed()
        ' LoadElement runs after the move so the boxes show the new coordinates.
        LoadElement()
    End Sub

    Private Sub Shape_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton2.CheckedChanged, rbRoundRect.CheckedChanged, chkPolygon.CheckedChanged, rbPolyLine.CheckedChanged
        ' As with orientation, only the button being checked applies its shape.
        If Not CType(sender, RadioButton).Checked Then Exit Sub
        Dim sh As ClientAssembly.eShape = Shapes()(sender)
        ForSelected(KRect, Sub(i) F.aRect(i).Shape = sh)
    End Sub

    Private Sub chkFillShape_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkFillShape.CheckedChanged
        ForSelected(KRect, Sub(i) F.aRect(i).Filled = chkFillShape.Checked)
    End Sub

    ''' <summary>A border rectangle of the size given under Location and Size.</summary>
    Private Sub btnMakeBorder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMakeBorder.Click
        If F Is Nothing Then Exit Sub
        Dim bFill As Boolean = chkFillShape.Checked
        ' The fill box is cleared only while AddElement runs, then restored to the user's earlier
        ' choice.
        chkFillShape.Checked = False
        ' Val gives 0 for empty or non-numeric boxes, so missing entries become 0.
        AddElement(KRect, New RectangleF(CSng(Val(txtRectX.Text)), CSng(Val(txtRectY.Text)), CSng(Val(txtRectW.Text)), CSng(Val(txtRectH.Text))))
        chkFillShape.Checked = bFill
    End Sub
#End Region

#Region "Pictures"
    Private Sub ImagePlace_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnImageX.Click, btnImageY.Click, btnImageW.Click, btnImageH.Click
        ' Same index matching as the caption buttons: the button order must follow the X, Y, W, H
        ' text boxes.
        Dim k As Integer = Array.IndexOf(New Button() {btnImageX, btnImageY, btnImageW, btnImageH}, sender)
        SetPlace(KImage, "XYWH"(k), New TextBox() {txtImageX, txtImageY, txtImageW, txtImageH}(k))
    End Sub

    Private Sub chkTiledBackground_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkTiledBackground.CheckedChanged
        ForSelected(KImage, Sub(i) F.aImage(i).bTile = chkTiledBackground.Checked)
    End Sub

    Private Sub chkDoNotPrintImage_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkDoNotPrintImage.CheckedChanged
        ForSelected(KImage, Sub(i) F.aImage(i).DoNotPrint = chkDoNotPrintImage.Checked)
    End Sub

    ''' <summary>A picture drawn for the web form keeps its place but is not a tiled background.</summary>
    Private Sub chkWebDraw_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkWebDraw.CheckedChanged
        ' Turning web drawing on also unchecks tiling, which fires its handler and clears bTile on
        ' the selected images.
        If chkWebDraw.Checked Then chkTiledBackground.Checked = False
        chkTiledBackground.Enabled = Not chkWebDraw.Checked
    End Sub

    Private Sub ImageAtRuntime_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbAutoAddImageatRuntime.CheckedChanged, rbImageRuntime.CheckedChanged
        ' The directory controls are usable only for the auto-add choice.
        btnSelectDirectory.Enabled = rbAutoAddImageatRuntime.Checked
        txtAutoDirectory.Enabled = rbAutoAddImageatRuntime.Checked
        ForSelected(KImage, Sub(i)
                                ' Both flags come from the radio states, and each selected image
                                ' gets both flags in the same pass.
                                F.aImage(i).bAutoAdd = rbAutoAddImageatRuntime.Checked
                                F.aImage(i).Dynamic = rbImageRuntime.Checked
                            End Sub)
    End Sub

    Private Sub ImageAtRuntime_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbAutoAddImageatRuntime.EnabledChanged, rbImageRuntime.EnabledChanged
        ' A radio button that becomes disabled is also unchecked. That fires CheckedChanged, which
        ' rewrites both flags on the selected images.
        If Not CType(sender, RadioButton).Enabled Then CType(sender, RadioButton).Checked = False
    End Sub

    Private Sub btnSelectDirectory_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSelectDirectory.Click
        Using dlg As New FolderBrowserDialog
            ' The dialog opens at the folder already typed.
            dlg.SelectedPath = txtAutoDirectory.Text
            ' Cancel leaves the text alone. On OK, the new path raises TextChanged, which passes
            ' it to the selected images.
            If dlg.ShowDialog(Me) = DialogResult.OK Then txtAutoDirectory.Text = dlg.SelectedPath
        End Using
    End Sub

    Private Sub txtAutoDirectory_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtAutoDirectory.TextChanged
        ' Every selected image gets the same directory string, read once here.
        Dim s As String = txtAutoDirectory.Text
        ForSelected(KImage, Sub(i) F.aImage(i).AutoDirectory = s)
    End Sub
#End Region

End Class
