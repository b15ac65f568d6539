' Draws the viewer's text labels onto a Graphics surface and rescales every stored page element
' when the zoom changes. DrawLabels walks aText and builds a transform for each label from MyDPI,
' the label's orientation and its measured width. It then draws the label with a brush chosen from
' the label's colour string and a toolbar toggle. Zoom turns the requested zoom into a ratio
' against the current iDenominator and resizes Panel1 and its renderer. Once the viewer is loaded,
' it also multiplies fonts and the geometry of images, footnotes, fill text, labels, lines and
' rectangles by that ratio, then stores the new zoom. Option Compare Text makes the colour Select
' Case matches ignore case, so "FFFFFF" is treated like "ffffff".
Option Compare Text

Imports System.Drawing.Drawing2D
Imports JalnoLor.ClientAssembly

Partial Friend Class frmViewer
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws each non-deleted label from index 1 upward, so index 0 of aText is never drawn. Each
    ''' label runs inside its own Try, so any exception abandons only that label and the loop
    ''' carries on with the next.
    ''' </summary>
    Private Sub DrawLabels(ByVal g As Graphics)

        Dim labelFormat As New StringFormat
        Dim oMatrix As New Matrix
        Dim penBlack As New SolidBrush(Color.Black)
        Dim brushWhite As New SolidBrush(Color.White)
        Dim brushGray As New SolidBrush(Color.LightGray)

        ' When toolbar button 17 is pushed, the three stock brushes are recoloured but keep their
        ' variable names. Labels with a custom hex colour ignore this switch.
        If ABC.MDIForm.ToolBar1.Buttons(17).Pushed Then
            penBlack.Color = Color.SpringGreen
            brushWhite.Color = Color.DarkGreen
            brushGray.Color = Color.DarkGray
        End If

        labelFormat.Alignment = StringAlignment.Near
        labelFormat.LineAlignment = StringAlignment.Far
        labelFormat.FormatFlags = StringFormatFlags.NoClip
        labelFormat.FormatFlags = StringFormatFlags.FitBlackBox

        Dim i As Integer
        Dim j As Integer
        Dim iX As Single
        Dim iY As Single
        Dim fHoriz As Single

        ' A horizontal squeeze or stretch factor applied to every label; any MyDPI other than
        ' exactly 96 takes the second value.
        If MyDPI = 96 Then
            fHoriz = 1.0416
        Else
            fHoriz = 0.833333
        End If

        For i = 1 To UBound(aText)
            Try
                If aText(i).bDeleted = True Then
                    'do nothing
                Else
                    labelFormat.Alignment = aText(i).hAlign
                    labelFormat.LineAlignment = aText(i).vAlign
                    labelFormat.FormatFlags = StringFormatFlags.FitBlackBox
                    ' The transform is reset, X is scaled by fHoriz, then the result is translated
                    ' by rect.X/fHoriz − rect.X. Because TranslateTransform prepends, a point is
                    ' shifted first and then scaled, so the label's left edge lands back on
                    ' rect.X. With fHoriz 1.0416 and X 100, iX ≈ −3.994 and 1.0416 × 96.006 ≈ 100.
                    ' The Y offset of 1 moves every label down one unit.
                    g.ResetTransform()
                    g.ScaleTransform(fHoriz, 1)
                    iX = aText(i).rect.X / fHoriz
                    iX -= aText(i).rect.X
                    g.TranslateTransform(iX, 1)
                    Select Case aText(i).oOrientation

                        Case eOrientation.Horizontal
                            Dim oStringSize As New SizeF()
                            Dim oSpot As New PointF()
                            Dim oLayoutArea As New SizeF()
                            Dim strFormat As StringFormat
                            Dim strLine As String
                            Dim iScale As Single
                            Dim iHeight As Single

                            ' Measuring from a point rather than a layout box gives the width of
                            ' the unwrapped line.
                            oSpot.X = aText(i).rect.X
                            oSpot.Y = aText(i).rect.Y
                            oLayoutArea.Width = aText(i).rect.Width
                            oLayoutArea.Height = aText(i).rect.Height

                            strFormat = New StringFormat
                            strFormat.Trimming = StringTrimming.None
                            strFormat.FormatFlags = 0

                            strLine = Trim(aText(i).sText) & ""

                            oStringSize = g.MeasureString(strLine, mFont(aText(i).iFontIndex).fFont, oSpot, strFormat)
                            strFormat.Dispose()
                            ' iScale makes the measured width, after the fHoriz scale, equal
                            ' rect.Width. With rect.Width 200, a measured width of 100 and fHoriz
                            ' 1.0416, iScale ≈ 1.92, so the text fills the box whatever the font's
                            ' natural width.
                            iScale = aText(i).rect.Width / (oStringSize.Width * fHoriz)
                            g.ScaleTransform(iScale, 1)
                            ' Uses the same pinning as the outer translate: shifting by X/iScale −
                            ' X before the iScale stretch keeps rect.X fixed, so the text grows
                            ' rightward from its left edge. iHeight holds this horizontal offset.
                            ' The case then falls through to the shared drawing below.
                            iHeight = aText(i).rect.X - (aText(i).rect.X * iScale)
                            iHeight = iHeight / iScale
                            g.TranslateTransform(iHeight, 1)

                        ' Draws the label as a column of single characters, each centred
                        ' horizontally in rect and laid from the top, with the fHoriz transform
                        ' still applied. Continue For at the end skips the shared drawing, so
                        ' these labels are drawn only once.
                        Case eOrientation.CounterClockwise
                            Dim strFormat As StringFormat
                            Dim LabelText As String

                            strFormat = New StringFormat
                            strFormat.Alignment = StringAlignment.Center
                            strFormat.LineAlignment = StringAlignment.Near

                            strFormat.FormatFlags = StringFormatFlags.FitBlackBox
                            Dim oStringSize As SizeF
                            Dim vtSpot As Single
                            Dim rect As RectangleF

                            ' The four branches differ only in the brush. Each advances rect.Y by
                            ' 90% of the character's measured height, so a glyph 20 units high
                            ' moves the next one down 18, packing the column tighter than the
                            ' font's line height.
                            Select Case aText(i).sFontColor
                                Case "ffffff"
                                    vtSpot = aText(i).rect.Y
                                    rect = aText(i).rect
                                    For j = 0 To Len(aText(i).sText) - 1
                                        g.DrawString(aText(i).sText(j), mFont(aText(i).iFontIndex).fFont, brushWhite, rect, strFormat)
                                        oStringSize = g.MeasureString(aText(i).sText(j), mFont(aText(i).iFontIndex).fFont)
                                        rect.Y = rect.Y + (oStringSize.Height * 0.9)
                                    Next

                                Case "969696"
                                    vtSpot = aText(i).rect.Y
                                    rect = aText(i).rect
                                    For j = 0 To Len(aText(i).sText) - 1
                                        g.DrawString(aText(i).sText(j), mFont(aText(i).iFontIndex).fFont, brushGray, rect, strFormat)
                                        oStringSize = g.MeasureString(aText(i).sText(j), mFont(aText(i).iFontIndex).fFont)
                                        rect.Y = rect.Y + (oStringSize.Height * 0.9)
                                    Next

                                Case "0", ""
                                    vtSpot = aText(i).rect.Y
                                    rect = aText(i).rect
                                    For j = 0 To Len(aText(i).sText) - 1
                                        g.DrawString(aText(i).sText(j), mFont(aText(i).iFontIndex).fFont, penBlack, rect, strFormat)
                                        oStringSize = g.MeasureString(aText(i).sText(j), mFont(aText(i).iFontIndex).fFont)
                                        rect.Y = rect.Y + (oStringSize.Height * 0.9)
                                    Next

                                Case Else
                                    ' The colour is read as hex, like the stock values, and drawn
                                    ' fully opaque. A parse failure here has no inner Try, so
                                    ' the outer Try drops the rest of the label after any
                                    ' characters already drawn.
                                    Dim brushLabel As New SolidBrush(Color.FromArgb(255, Color.FromArgb(Convert.ToInt32(aText(i).sFontColor, 16))))
                                    vtSpot = aText(i).rect.Y
                                    rect = aText(i).rect
                                    For j = 0 To Len(aText(i).sText) - 1
                                        g.DrawString(aText(i).sText(j), mFont(aText(i).iFontIndex).fFont, brushLabel, rect, strFormat)
                                        oStringSize = g.MeasureString(aText(i).sText(j), mFont(aText(i).iFontIndex).fFont)
                                        rect.Y = rect.Y + (oStringSize.Height * 0.9)
                                    Next
                                    brushLabel.Dispose()
                            End Select
                            strFormat.Dispose()
                            Continue For

                        ' Rotates by −90 and adds the offset that
                        ' MathFunct.FindTranslationFromRotation writes into iX2 and iY2. Assigning
                        ' g.Transform replaces the fHoriz scale set above, so these labels are not
                        ' squeezed.
                        Case eOrientation.CounterClockwiseHorizontal
                            oMatrix.Reset()
                            oMatrix.Rotate(-90, MatrixOrder.Append)
                            Dim iX2 As Single
                            Dim iY2 As Single
                            Call MathFunct.FindTranslationFromRotation(-90,
                                                            aText(i).rect.X,
                                                            aText(i).rect.Y,
                                                            iX2,
                                                            iY2)
                            oMatrix.Translate(iX2, -iY2)
                            g.Transform = oMatrix
                            ' Stores the rotated footprint: the top moves up by the box's width,
                            ' and width and height swap. For rect (50, 300, 120, 20) this gives x
                            ' 50, y 180, w 20, h 120. Zoom scales these fields along with rect.
                            aText(i).x = aText(i).rect.X
                            aText(i).y = aText(i).rect.Y - aText(i).rect.Width
                            aText(i).w = aText(i).rect.Height
                            aText(i).h = aText(i).rect.Width


                        Case eOrientation.Vertical
                            ' Only the flag changes here. The flags are reset at the start of each
                            ' label, so the vertical direction does not carry into the next one.
                            labelFormat.FormatFlags = StringFormatFlags.DirectionVertical

                        Case eOrientation.Upside_down
                            ' The angle comes from RotationAngle, not a fixed half turn. As in the
                            ' −90 case, assigning g.Transform drops the fHoriz scale.
                            oMatrix.Reset()
                            oMatrix.Rotate(-aText(i).RotationAngle, MatrixOrder.Append)
                            Dim iX2 As Single
                            Dim iY2 As Single
                            Call MathFunct.FindTranslationFromRotation(-aText(i).RotationAngle,
                                                            aText(i).rect.X,
                                                            aText(i).rect.Y,
                                                            iX2,
                                                            iY2)
                            oMatrix.Translate(iX2, -iY2)
                            g.Transform = oMatrix
                            iX2 = 0
                            iY2 = 0

                    End Select

                    ' Shared drawing for every orientation except CounterClockwise; blank or
                    ' whitespace-only text draws nothing. Text is placed at the point rect.X,
                    ' rect.Y, and the label's hAlign and vAlign, copied into labelFormat, decide
                    ' which side of that point it sits on.
                    If Len(Trim(aText(i).sText)) = 0 Then
                    Else

                        Select Case aText(i).sFontColor
                            Case "ffffff"
                                g.DrawString(aText(i).sText, mFont(aText(i).iFontIndex).fFont, brushWhite, aText(i).rect.X, aText(i).rect.Y, labelFormat)

                            Case "969696"
                                g.DrawString(aText(i).sText, mFont(aText(i).iFontIndex).fFont, brushGray, aText(i).rect.X, aText(i).rect.Y, labelFormat)

                            Case "0", ""
                                g.DrawString(aText(i).sText, mFont(aText(i).iFontIndex).fFont, penBlack, aText(i).rect.X, aText(i).rect.Y, labelFormat)

                            ' A custom colour that fails to parse here falls back to the stock
                            ' black brush (recoloured in the toolbar mode) instead of dropping the
                            ' label. If that second draw also fails, the failure is ignored.
                            Case Else
                                Try
                                    ' Convert.ToInt32("ff0000", 16) gives &H00FF0000, whose alpha
                                    ' byte is 0, so without the outer FromArgb(255, …) the text
                                    ' would be invisible.
                                    Dim brushLabel As New SolidBrush(Color.FromArgb(255, Color.FromArgb(Convert.ToInt32(aText(i).sFontColor, 16))))
                                    g.DrawString(aText(i).sText, mFont(aText(i).iFontIndex).fFont, brushLabel, aText(i).rect.X, aText(i).rect.Y, labelFormat)
                                    brushLabel.Dispose()

                                Catch ex As Exception
                                    Try
                                        g.DrawString(aText(i).sText, mFont(aText(i).iFontIndex).fFont, penBlack, aText(i).rect.X, aText(i).rect.Y, labelFormat)
                                    Catch ex2 As Exception
                                    End Try
                                End Try
                        End Select
                    End If
                End If

            Catch ex As Exception
            End Try

        Next

        ' Leaves g with the identity transform, so later drawing on it is not rotated or scaled by
        ' the last label.
        g.ResetTransform()

        labelFormat.Dispose()
        oMatrix.Dispose()
        penBlack.Dispose()
        brushWhite.Dispose()
        brushGray.Dispose()
        labelFormat = Nothing
        i = Nothing
        oMatrix = Nothing
    End Sub

    ''' <summary>
    ''' inewDenominator is the new absolute zoom. During the call, iDenominator temporarily holds
    ''' the ratio new/old, which is the factor applied to everything. Going from 1 to 1.5 multiplies
    ''' by 1.5, and going from 1.5 to 0.75 multiplies by 0.5, so successive calls compound.
    ''' </summary>
    Public Sub Zoom(ByVal inewDenominator As Single, Optional RefreshScreen As Boolean = True)

        ' At the same zoom only the scroll bar limits are recomputed, and nothing is rescaled.
        If inewDenominator = iDenominator Then
            SetScrollBarMaximums()
            Exit Sub
        End If

        Dim i As Integer
        Dim j As Integer
        Dim iDenominatorOld As Single
        Dim vtNewFontSize As Single

        iDenominatorOld = iDenominator
        iDenominator = (inewDenominator / iDenominator)

        ' Panel1 and its renderer are resized before the checks below, so they follow the new zoom
        ' even when the element arrays are left alone. A renderer failure is ignored.
        Panel1.Width = (Panel1.Width * iDenominator)
        Panel1.Height = (Panel1.Height * iDenominator)
        SetScrollBarMaximums()
        Try
            Panel1.Renderer.Scale(iDenominator, iDenominator)
        Catch ex As Exception
        End Try

        If iDenominator = 1 Then Exit Sub
        ' Before loading completes, only the stored zoom is updated; fonts and element arrays keep
        ' their current sizes.
        If bLoaded = False Then
            iDenominator = inewDenominator
            Exit Sub
        End If

        ' Each font is rebuilt in points at the scaled size. The old Font is disposed only after
        ' its replacement is assigned, and a failure skips that font.
        For i = 1 To UBound(mFont)
            Try
                vtNewFontSize = mFont(i).Size * iDenominator
                mFont(i).Size = vtNewFontSize
                Dim fOld As Font = mFont(i).fFont
                mFont(i).fFont = New Font(mFont(i).FontName, vtNewFontSize, mFont(i).Style, GraphicsUnit.Point)
                If fOld IsNot Nothing Then fOld.Dispose()
            Catch ex As Exception
            End Try
        Next

        ' Images are scaled from index 0, while every other array here starts at 1.
        For i = 0 To UBound(aImage)
            aImage(i).rect.X = aImage(i).rect.X * iDenominator
            aImage(i).rect.Y = aImage(i).rect.Y * iDenominator
            aImage(i).rect.Width = aImage(i).rect.Width * iDenominator
            aImage(i).rect.Height = aImage(i).rect.Height * iDenominator
        Next i

        For i = 1 To UBound(aFootNote)
            aFootNote(i).x = aFootNote(i).x * iDenominator
            aFootNote(i).y = aFootNote(i).y * iDenominator
            aFootNote(i).w = aFootNote(i).w * iDenominator
            aFootNote(i).h = aFootNote(i).h * iDenominator
        Next

        For i = 1 To UBound(aFillText)
            aFillText(i).rect.X = aFillText(i).rect.X * iDenominator
            aFillText(i).rect.Y = aFillText(i).rect.Y * iDenominator
            aFillText(i).rect.Width = aFillText(i).rect.Width * iDenominator
            aFillText(i).rect.Height = aFillText(i).rect.Height * iDenominator
            aFillText(i).iFontSize = aFillText(i).iFontSize * iDenominator

            ' Comb cells are scaled only horizontally, through their x and w.
            If aFillText(i).isComb > 0 Then
                For j = 0 To UBound(aFillText(i).oCombElement)
                    aFillText(i).oCombElement(j).x = aFillText(i).oCombElement(j).x * iDenominator
                    aFillText(i).oCombElement(j).w = aFillText(i).oCombElement(j).w * iDenominator
                Next
            End If
        Next

        ' Both rect and the x/y/w/h footprint are scaled, so a rotated label's footprint stays in
        ' step until DrawLabels rewrites it.
        For i = 1 To UBound(aText)

            aText(i).rect.X = aText(i).rect.X * iDenominator
            aText(i).rect.Y = aText(i).rect.Y * iDenominator
            aText(i).rect.Width = aText(i).rect.Width * iDenominator
            aText(i).rect.Height = aText(i).rect.Height * iDenominator
            aText(i).x = aText(i).x * iDenominator
            aText(i).y = aText(i).y * iDenominator
            aText(i).w = aText(i).w * iDenominator
            aText(i).h = aText(i).h * iDenominator
            aText(i).iFontSize = aText(i).iFontSize * iDenominator
        Next i


        For i = 1 To UBound(aLine)
            aLine(i).x = aLine(i).x * iDenominator
            aLine(i).y = aLine(i).y * iDenominator
            aLine(i).x2 = aLine(i).x2 * iDenominator
            aLine(i).y2 = aLine(i).y2 * iDenominator
            aLine(i).BDWidth = aLine(i).BDWidth * iDenominator
        Next

        For i = 1 To UBound(aRect)
            aRect(i).x = aRect(i).x * iDenominator
            aRect(i).y = aRect(i).y * iDenominator
            aRect(i).w = aRect(i).w * iDenominator
            aRect(i).h = aRect(i).h * iDenominator
            aRect(i).BDWidth = aRect(i).BDWidth * iDenominator

            ' Star and RoundRect point arrays are dropped so they are rebuilt below from
            ' sPolyPoints, when that string is non-empty.
            If aRect(i).Shape = eShape.Star Or aRect(i).Shape = eShape.RoundRect Then
                aRect(i).pts = Nothing
            End If


            If Len(aRect(i).sPolyPoints) > 0 Then

                ' Parses "x,y,x,y" pairs into pts. For "10,20,30,40", UBound is 3 and count is 2,
                ' so pts gets two slots and the loop reads indexes 0 and 2. The Exit For stops the
                ' loop once every slot is filled.
                If aRect(i).pts Is Nothing Then

                    Dim sarr() As String
                    sarr = Split(aRect(i).sPolyPoints, ",")

                    Dim count As Integer
                    count = UBound(sarr) - 1
                    Dim pts(count / 2) As PointF
                    Dim pointcount As Integer
                    pointcount = 0
                    For iCoord As Integer = 0 To UBound(sarr) - 1 Step 2

                        pts(pointcount).X = CSng(sarr(iCoord))
                        pts(pointcount).Y = CSng(sarr(iCoord + 1))
                        pointcount = pointcount + 1
                        If pointcount > UBound(pts) Then Exit For
                    Next
                    aRect(i).pts = pts
                End If

                ' Points are scaled in place and sPolyPoints is rebuilt from the scaled values, so
                ' the string and the array agree after each zoom. With ratio 2, "10,20,30,40"
                ' becomes "20,40,60,80".
                If Not aRect(i).pts Is Nothing Then

                    Dim sPolyPoints As String = ""
                    For iPoint As Integer = 0 To UBound(aRect(i).pts)
                        aRect(i).pts(iPoint).X = aRect(i).pts(iPoint).X * iDenominator
                        aRect(i).pts(iPoint).Y = aRect(i).pts(iPoint).Y * iDenominator
                        If Len(sPolyPoints) > 0 Then sPolyPoints = sPolyPoints & ","
                        sPolyPoints = sPolyPoints & aRect(i).pts(iPoint).X & "," & aRect(i).pts(iPoint).Y
                    Next
                    aRect(i).sPolyPoints = sPolyPoints

                End If
            End If
        Next

        ' iDenominator goes back to holding the absolute zoom, ready for the next call's ratio.
        iDenominator = inewDenominator
        ' With RefreshScreen true, PictureLoaded is cleared; with false it is left as it was.
        If RefreshScreen = True Then
            PictureLoaded = False
        Else
        End If
        i = Nothing
        j = Nothing
        vtNewFontSize = Nothing
    End Sub

End Class
