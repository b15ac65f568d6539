' Draws a form's filled-in values and its highlight shapes onto a Graphics surface passed in by
' the caller. DrawFillTextsTextOnly walks the shared aFillText array and draws each live entry
' according to its control type. Fonts come from mFont, and stroke widths and height padding are
' scaled by iDenominator. The two DrawSingleRect overloads draw one entry of the shared aRect
' array. The offset overload paints in yellow and shifts by the given offsets, while the plain one
' uses the entry's stored border and fill colors. Parsed polygon points are cached in the entry's
' pts field and reused on later calls. Option Compare Text makes the "=" string comparisons below
' case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Microsoft.Ink
Imports JalnoLor.ClientAssembly
Imports Microsoft.VisualBasic.FileIO
Imports System.Drawing.Imaging
Imports Microsoft.Office.Interop

Partial Friend Class frmViewer
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Draws every fill-text entry from index 1 up; index 0 is never drawn. The method is not
    ''' read-only: comb fields can shorten aFillText(i).sText in place when the text has more
    ''' characters than the cells hold. Drawing objects are created once, shared by all entries, and
    ''' disposed at the end.
    ''' </summary>
    Private Sub DrawFillTextsTextOnly(ByVal g As System.Drawing.Graphics)
        'SPD-1226 (if no image is behind the form it prints/displays the fill text multiple times on a white background)
        Dim sPortion As String
        Dim pen, pen2, pen3 As System.Drawing.Pen
        Dim brush As System.Drawing.SolidBrush
        Dim strFormat As System.Drawing.StringFormat
        Dim RF As System.Drawing.RectangleF
        Dim strFormat2 As System.Drawing.StringFormat
        Dim redBrush As SolidBrush
        Dim grayBrush As SolidBrush
        Dim whiteBrush As SolidBrush
        Dim x, y, w, h As Single

        ' Stroke widths scale with iDenominator. pen2, the 2-unit pen, draws check marks, radio
        ' circles and circled-text outlines. pen3 gives hollow circles their blue outline.
        pen = New Pen(Color.Black, 1 * iDenominator) 'MM-602
        pen2 = New Pen(Color.Black, 2 * iDenominator) 'MM-602
        pen3 = New Pen(Color.Blue, 1 * iDenominator) 'MM-602
        ' Keeps Panel1.SetGestureStatus to at most one call per pass, however many low-confidence
        ' entries are drawn.
        Dim bGestureSet As Boolean = False
        brush = New SolidBrush(Color.Black)
        redBrush = New SolidBrush(Color.Red)
        grayBrush = New SolidBrush(Color.LightGray)
        Dim sText As String
        whiteBrush = New SolidBrush(Color.White)

        ' When this toolbar button is pushed, the palette is inverted: black ink becomes
        ' YellowGreen, white fills become black and light gray becomes dark slate gray. pen3 and
        ' redBrush keep their colors in both modes.
        Dim bInvert As Boolean = ABC.MDIForm.ToolBar1.Buttons(17).Pushed

        If bInvert Then
            pen.Color = Color.YellowGreen
            pen2.Color = Color.YellowGreen
            brush.Color = Color.YellowGreen
            grayBrush.Color = Color.DarkSlateGray
            whiteBrush.Color = Color.Black
        End If

        strFormat = New System.Drawing.StringFormat
        RF = New System.Drawing.RectangleF

        Try
        Catch ex As Exception
        End Try

        ' These defaults are only a starting point. strFormat is shared by every entry and is
        ' reassigned at the top of each iteration, which matters because comb cells force it to
        ' centered alignment.
        strFormat.Alignment = System.Drawing.StringAlignment.Near
        strFormat.LineAlignment = System.Drawing.StringAlignment.Far

        strFormat2 = New StringFormat
        strFormat2.Alignment = StringAlignment.Center
        strFormat2.LineAlignment = StringAlignment.Center
        strFormat2.FormatFlags = StringFormatFlags.NoWrap

        For i As Integer = 1 To UBound(aFillText)
            ' Entries that are deleted or have empty text are skipped entirely, so an unchecked
            ' box with empty text and a radio label with empty text draw nothing at all.
            If Not aFillText(i).bDeleted And Len(aFillText(i).sText) > 0 Then
                ' Each entry has its own Try, so an exception in one entry (for example a bad font
                ' index) stops only that entry and the loop moves on.
                Try

                    strFormat.Alignment = aFillText(i).hAlign
                    strFormat.LineAlignment() = aFillText(i).vAlign

                    ' FitBlackBox leaves wrapping enabled inside the layout rectangle. NoWrap
                    ' keeps the text on one line.
                    If aFillText(i).WrapText Then
                        strFormat.FormatFlags = StringFormatFlags.FitBlackBox
                    Else
                        strFormat.FormatFlags = StringFormatFlags.NoWrap
                    End If
                    Select Case aFillText(i).oControlType
                            ' The circle is filled white first so nothing underneath shows
                            ' through, then outlined. The text drawn is DefaultText, not sText,
                            ' centered in both directions.
                            Case eControlType.oCircledText
                                Dim circleFormat As New System.Drawing.StringFormat
                                circleFormat.Alignment = StringAlignment.Center
                                circleFormat.LineAlignment = StringAlignment.Center
                                g.FillEllipse(whiteBrush, aFillText(i).rect)
                                ' ViewText switches the text to blue. The outline keeps pen2's
                                ' color, so the inverted palette still applies to it.
                                If aFillText(i).ViewText Then
                                    Dim newPen As System.Drawing.Pen = New Pen(pen2.Color, 2 * iDenominator) 'MM-602
                                    Dim newBrush As New SolidBrush(Color.Blue)
                                    g.DrawEllipse(newPen, aFillText(i).rect)
                                    g.DrawString(aFillText(i).DefaultText, mFont(aFillText(i).iFontIndex).fFont, newBrush, aFillText(i).rect, circleFormat)
                                    newPen.Dispose() : newBrush.Dispose()
                                Else
                                    g.DrawEllipse(pen2, aFillText(i).rect)
                                    g.DrawString(aFillText(i).DefaultText, mFont(aFillText(i).iFontIndex).fFont, brush, aFillText(i).rect, circleFormat)
                                End If
                                circleFormat.Dispose()
                            Case eControlType.oBarCode
                                ' The barcode value is the text of the entry named by BuddyIndex.
                                ' A BuddyIndex of zero or less draws nothing, and any failure
                                ' inside DrawBarCode is ignored.
                                If aFillText(i).BuddyIndex > 0 Then
                                    Try
                                        Dim code As String
                                        code = aFillText(aFillText(i).BuddyIndex).sText
                                        Me.DrawBarCode(i, code, g)
                                    Catch ex As Exception
                                    End Try
                                End If
                            Case eControlType.oCheckBox
                                ' A box counts as checked when its text is "1" or when it matches
                                ' sCode ignoring case, e.g. sCode "Y" and sText "y". A checked box
                                ' is drawn as an X from corner to corner.
                                If aFillText(i).sText = "1" Or StrComp(aFillText(i).sText, aFillText(i).sCode, CompareMethod.Text) = 0 Then
                                    g.DrawLine(pen2, aFillText(i).rect.X, aFillText(i).rect.Y, aFillText(i).rect.X + aFillText(i).rect.Width, aFillText(i).rect.Y + aFillText(i).rect.Height)
                                    g.DrawLine(pen2, aFillText(i).rect.X, aFillText(i).rect.Y + aFillText(i).rect.Height, aFillText(i).rect.X + aFillText(i).rect.Width, aFillText(i).rect.Y)
                                End If
                            Case eControlType.oRadioButton
                                ' And binds tighter than Or, so this reads as text = "1" OR (text
                                ' matches sCode AND sCode is not empty). The sCode label below is
                                ' drawn whether or not the choice is circled.
                                If aFillText(i).sText = "1" Or StrComp(aFillText(i).sText, aFillText(i).sCode, CompareMethod.Text) = 0 And Len(aFillText(i).sCode) > 0 Then
                                    'SPD-1979 (moved radio button choice outside of condition)
                                    g.DrawEllipse(pen2, aFillText(i).rect.X, aFillText(i).rect.Y, aFillText(i).rect.Width, aFillText(i).rect.Height)
                                End If
                                Dim circleFormat2 As New System.Drawing.StringFormat
                                circleFormat2.Alignment = StringAlignment.Center
                                circleFormat2.LineAlignment = StringAlignment.Center
                                g.DrawString(aFillText(i).sCode, mFont(aFillText(i).iFontIndex).fFont, brush, aFillText(i).rect, circleFormat2)
                                circleFormat2.Dispose()
                            Case eControlType.oHollowCircle
                                ' Only the exact text "1" fills the circle with the ink brush;
                                ' anything else fills it gray. The blue outline is always drawn.
                                If aFillText(i).sText = "1" Then
                                    g.FillEllipse(brush, aFillText(i).rect)
                                Else
                                    g.FillEllipse(grayBrush, aFillText(i).rect)
                                End If
                                g.DrawEllipse(pen3, aFillText(i).rect.X, aFillText(i).rect.Y, aFillText(i).rect.Width, aFillText(i).rect.Height)
                            Case eControlType.oCheck ' New control for showing database test values MM-445
                                ' Unlike oCheckBox, only "1" draws the X here; sCode is not
                                ' consulted.
                                If aFillText(i).sText = "1" Then
                                    g.DrawLine(pen2, aFillText(i).rect.X, aFillText(i).rect.Y, aFillText(i).rect.X + aFillText(i).rect.Width, aFillText(i).rect.Y + aFillText(i).rect.Height)
                                    g.DrawLine(pen2, aFillText(i).rect.X, aFillText(i).rect.Y + aFillText(i).rect.Height, aFillText(i).rect.X + aFillText(i).rect.Width, aFillText(i).rect.Y)
                                End If
                            ' Image entries draw nothing in this method.
                            Case eControlType.oImage

                            Case eControlType.oText
                                If Len(aFillText(i).sText) > 0 Then
                                    ' RectangleF is a structure, so this assignment copies the
                                    ' field's rectangle and the padding below does not change
                                    ' aFillText. The layout box is widened by 5 and made taller by
                                    ' 2 * iDenominator.
                                    Dim modifiedrect As RectangleF
                                    modifiedrect = New RectangleF
                                    modifiedrect = aFillText(i).rect
                                    modifiedrect.Width = modifiedrect.Width + 5
                                    modifiedrect.Height = modifiedrect.Height + 2 * iDenominator 'MM-602
                                    ' Red is used only when the confidence view menu item is
                                    ' checked and Confidence is 2. The first such entry also
                                    ' enables the Check gesture on Panel1, and any error from that
                                    ' call is ignored.
                                    If ABC.MDIForm.mnuViewConfidence.Checked And aFillText(i).Confidence = 2 Then
                                        g.DrawString(aFillText(i).sText, mFont(aFillText(i).iFontIndex).fFont, redBrush, modifiedrect, strFormat)
                                        Try
                                            If Not bGestureSet Then
                                                Panel1.SetGestureStatus(ApplicationGesture.Check, True)
                                                bGestureSet = True
                                            End If
                                        Catch ex As Exception
                                        End Try
                                    Else
                                        g.DrawString(aFillText(i).sText, mFont(aFillText(i).iFontIndex).fFont, brush, modifiedrect, strFormat)
                                    End If
                                End If
                            ' Same as oText except that the width is not padded.
                            Case eControlType.oType13 'MM-437
                                If Len(aFillText(i).sText) > 0 Then
                                    Dim modifiedrect As RectangleF
                                    modifiedrect = New RectangleF
                                    modifiedrect = aFillText(i).rect
                                    modifiedrect.Height = modifiedrect.Height + 2 * iDenominator 'MM-602
                                    If ABC.MDIForm.mnuViewConfidence.Checked And aFillText(i).Confidence = 2 Then
                                        g.DrawString(aFillText(i).sText, mFont(aFillText(i).iFontIndex).fFont, redBrush, modifiedrect, strFormat)
                                        Try
                                            If Not bGestureSet Then
                                                Panel1.SetGestureStatus(ApplicationGesture.Check, True)
                                                bGestureSet = True
                                            End If
                                        Catch ex As Exception
                                        End Try
                                    Else
                                        g.DrawString(aFillText(i).sText, mFont(aFillText(i).iFontIndex).fFont, brush, modifiedrect, strFormat)
                                    End If
                                End If
                            Case eControlType.oHTMLImage
                        Case Else
                            ' A comb field spreads its text across the cells in oCombElement. Each
                            ' cell has x, w, maxChar and text. A cell with non-empty text is a
                            ' fixed cell, such as a printed separator, and receives no characters.
                            If aFillText(i).isComb > 0 Then
                                x = aFillText(i).rect.X
                                w = aFillText(i).rect.X + aFillText(i).rect.Width
                                y = aFillText(i).rect.Y
                                h = aFillText(i).rect.Y + aFillText(i).rect.Height
                                Dim z As Single = h - aFillText(i).rect.Height / 2
                                Dim p As Integer = 1
                                Dim start As Integer
                                Dim finish As Integer
                                Dim direct As Integer
                                ' Integer combs fill from the last cell back to the first using
                                ' reversed text, so digits right-align. For example, with five
                                ' one-character cells and "123", the reversed text is "321": cell
                                ' 4 gets "3", cell 3 gets "2", cell 2 gets "1", and cells 0 and 1
                                ' stay blank.
                                If aFillText(i).oControlType = eControlType.oInteger Then
                                    start = UBound(aFillText(i).oCombElement)
                                    finish = 0
                                    direct = -1
                                    sText = StrReverse(aFillText(i).sText)
                                Else
                                    start = 0
                                    finish = UBound(aFillText(i).oCombElement)
                                    direct = 1
                                    sText = aFillText(i).sText
                                End If
                                'SPD-2035
                                If aFillText(i).oControlType = eControlType.oDate Then
                                    ' Dates longer than MaxLen + 1 have their last four characters
                                    ' cut down to the final two. For example, with MaxLen 8,
                                    ' "ab/cd/efgh" (10 characters) becomes "ab/cd/gh".
                                    If aFillText(i).MaxLen + 1 < Len(sText) Then  'Append last 2 digits 'CW-26
                                        sText = Mid(sText, 1, Len(sText) - 4) & sText.Substring(sText.Length - 2) 'Append last 2 digits 'CW-26
                                    End If
                                End If

                                ' RF is reused for every cell. Only its vertical extent is set
                                ' here, to the field's top and its height minus 2.
                                RF.Y = y
                                RF.Height = aFillText(i).rect.Height - 2
                                For k As Integer = start To finish Step direct
                                    ' p moves past the characters each free cell takes, and by at
                                    ' least one per free cell.
                                    sPortion = Mid(sText, p, aFillText(i).oCombElement(k).maxChar)
                                    ' A free cell's box is inset 2 on each side, so a cell at x =
                                    ' 100 with w = 20 gets X = 102 and Width = 16, with text
                                    ' centered in both directions.
                                    If Len(aFillText(i).oCombElement(k).text) = 0 Then 'JIRA-83
                                        p = p + Math.Max(Len(sPortion), 1)
                                        Dim width As Integer = aFillText(i).oCombElement(k).w
                                        x = aFillText(i).oCombElement(k).x
                                        w = x + aFillText(i).oCombElement(k).w
                                        RF.X = x + 2
                                        RF.Width = width - 4
                                        ' This overwrites the shared strFormat's alignment. It is
                                        ' safe for the next entry only because alignment is
                                        ' reassigned at the top of each iteration.
                                        strFormat.Alignment = StringAlignment.Center
                                        strFormat.LineAlignment() = StringAlignment.Center
                                        If Len(sPortion) > 0 Then
                                            If ABC.MDIForm.mnuViewConfidence.Checked And aFillText(i).Confidence = 2 Then
                                                g.DrawString(sPortion, mFont(aFillText(i).iFontIndex).fFont, redBrush, RF, strFormat)
                                            Else
                                                g.DrawString(sPortion, mFont(aFillText(i).iFontIndex).fFont, brush, RF, strFormat)
                                            End If
                                        End If
                                    Else
                                        ' At a fixed cell, a separator the user typed at the
                                        ' current position is consumed, so it does not land in the
                                        ' next free cell. For example, in cells "__", "/", "__"
                                        ' holding "12/34" with a one-character fixed cell, p moves
                                        ' from 3 to 4.
                                        x = aFillText(i).oCombElement(k).x
                                        If sPortion = " " Or sPortion = "/" Or sPortion = "-" Or sPortion = "." Then
                                            p = p + 1
                                        End If
                                    End If
                                Next
                                ' If text is left over after the last cell (p - 1 < length) and
                                ' the final slice was shorter than 2 characters, the stored sText
                                ' is cut to the characters used. For example, three one-character
                                ' free cells holding "12345" end with p = 4, so sText becomes
                                ' "123".
                                If Len(aFillText(i).sText) > 0 And Len(sPortion) < 2 Then
                                    If p - 1 < Len(aFillText(i).sText) Then
                                        Select Case aFillText(i).oControlType
                                            ' Date text is left untouched here, even when it
                                            ' overflows the cells.
                                            Case eControlType.oDate 'fixed garbage date entry (doesn't truncate date when length of text doesn't equal allowed length)
                                            Case Else
                                                aFillText(i).sText = Mid(aFillText(i).sText, 1, p - 1)
                                        End Select
                                    End If
                                End If
                            Else
                                ' For a plain, non-comb field, the box is widened by 1 and made
                                ' taller by 2 * iDenominator before drawing.
                                If Len(aFillText(i).sText) > 0 Then
                                    Dim modifiedrect As RectangleF
                                    modifiedrect = New RectangleF
                                    modifiedrect = aFillText(i).rect
                                    modifiedrect.Width = modifiedrect.Width + 1
                                    modifiedrect.Height = modifiedrect.Height + 2 * iDenominator
                                    If aFillText(i).WrapText Then
                                        If ABC.MDIForm.mnuViewConfidence.Checked And aFillText(i).Confidence = 2 Then
                                            g.DrawString(aFillText(i).sText, mFont(aFillText(i).iFontIndex).fFont, redBrush, modifiedrect, strFormat)
                                            Try
                                                If Not bGestureSet Then
                                                    Panel1.SetGestureStatus(ApplicationGesture.Check, True)
                                                    bGestureSet = True
                                                End If
                                            Catch ex As Exception
                                            End Try
                                        Else
                                            g.DrawString(aFillText(i).sText, mFont(aFillText(i).iFontIndex).fFont, brush, modifiedrect, strFormat)
                                        End If
                                    Else
                                        ' Without wrapping, text wider than the box is drawn in a
                                        ' smaller font scaled by box width over measured width.
                                        ' For example, a 12-point font measuring 200 in a 150-wide
                                        ' box becomes 9 points. The box also gives back 1 *
                                        ' iDenominator of its height padding.
                                        Dim fntSize As New SizeF
                                        fntSize = g.MeasureString(aFillText(i).sText, mFont(aFillText(i).iFontIndex).fFont)

                                        If fntSize.Width > modifiedrect.Width Then
                                            Dim newFont As New System.Drawing.Font(mFont(aFillText(i).iFontIndex).fFont.Name, mFont(aFillText(i).iFontIndex).fFont.Size * (modifiedrect.Width / fntSize.Width), mFont(aFillText(i).iFontIndex).fFont.Style)
                                            modifiedrect.Height = modifiedrect.Height - 1 * iDenominator 'MM-602
                                            If ABC.MDIForm.mnuViewConfidence.Checked And aFillText(i).Confidence = 2 Then
                                                g.DrawString(aFillText(i).sText, newFont, redBrush, modifiedrect, strFormat)
                                                Try
                                                    If Not bGestureSet Then
                                                        Panel1.SetGestureStatus(ApplicationGesture.Check, True)
                                                        bGestureSet = True
                                                    End If
                                                Catch ex As Exception
                                                End Try
                                            Else
                                                g.DrawString(aFillText(i).sText, newFont, brush, modifiedrect, strFormat)
                                            End If
                                            ' The scaled font is created for each entry and
                                            ' disposed right after use; the mFont font is shared
                                            ' and is not disposed here.
                                            newFont.Dispose()
                                        Else
                                            If ABC.MDIForm.mnuViewConfidence.Checked And aFillText(i).Confidence = 2 Then
                                                g.DrawString(aFillText(i).sText, mFont(aFillText(i).iFontIndex).fFont, redBrush, modifiedrect, strFormat)
                                                Try
                                                    If Not bGestureSet Then
                                                        Panel1.SetGestureStatus(ApplicationGesture.Check, True)
                                                        bGestureSet = True
                                                    End If
                                                Catch ex As Exception
                                                End Try
                                            Else
                                                g.DrawString(aFillText(i).sText, mFont(aFillText(i).iFontIndex).fFont, brush, modifiedrect, strFormat)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                    End Select
                Catch ex As Exception
                    i = i
                End Try
            End If
        Next
        ' Releases every drawing object created at the top of the method. The per-case pens,
        ' brushes and formats were already disposed inside their own cases.
        pen.Dispose() : pen2.Dispose() : pen3.Dispose() : brush.Dispose() : redBrush.Dispose() : grayBrush.Dispose() : whiteBrush.Dispose() : strFormat.Dispose() : strFormat2.Dispose()
    End Sub
    ''' <summary>
    ''' Draws aRect(iIndex) moved by xOffset and yOffset and, for ellipses and rectangles, shrunk by
    ''' wDiff and hDiff. The stored colors are ignored and everything is drawn in yellow. Polygon
    ''' and star points are moved but not resized.
    ''' </summary>
    Public Sub DrawSingleRect(ByVal g As System.Drawing.Graphics, ByVal iIndex As Integer, ByVal xOffset As Single, ByVal yOffset As Single, ByVal wDiff As Single, ByVal hDiff As Single)

        'SPD-1076 (printing of rectangles dropped for highlight YELLOW)
        Dim aRectF As New RectangleF
        aRectF.X = aRect(iIndex).x - xOffset
        aRectF.Y = aRect(iIndex).y - yOffset
        aRectF.Width = aRect(iIndex).w - wDiff
        aRectF.Height = aRect(iIndex).h - hDiff

        'SPD-2081
        Dim BDColor As Color
        Dim BGColor As Color

        BDColor = New Color
        BGColor = New Color

        ' Both border and fill are yellow in this overload, whatever bdcolor and bgcolor hold.
        BDColor = System.Drawing.Color.Yellow
        BGColor = System.Drawing.Color.Yellow


        Select Case aRect(iIndex).Shape
            Case eShape.Ellipse
                If aRect(iIndex).Filled Then
                    Dim brush As New System.Drawing.SolidBrush(BGColor)
                    g.FillEllipse(brush, aRectF.X, aRectF.Y, aRectF.Width, aRectF.Height)
                    brush.Dispose()
                Else
                    Dim pen As New System.Drawing.Pen(BDColor, aRect(iIndex).BDWidth)
                    g.DrawEllipse(pen, aRectF.X, aRectF.Y, aRectF.Width, aRectF.Height)
                    pen.Dispose()
                End If
            Case eShape.Polyline, eShape.Polygon
                If Len(aRect(iIndex).sPolyPoints) > 0 Then
                    If aRect(iIndex).pts Is Nothing Then
                        Dim sArr() As String
                        ' sPolyPoints holds comma-separated x,y pairs. They are parsed once and
                        ' cached in pts, so later calls reuse pts even if sPolyPoints changes.
                        sArr = Split(aRect(iIndex).sPolyPoints, ",")
                        Dim iCount As Integer
                        Dim points() As PointF
                        Dim j As Integer
                        ' Sizing: six values (three pairs) give UBound 5, iCount 4, and points(2),
                        ' which is three points. Eight values give points(3), which is four
                        ' points.
                        iCount = UBound(sArr) - 1
                        ReDim points(iCount / 2)
                        j = 0
                        For i As Integer = 0 To UBound(sArr) - 1 Step 2
                            points(j).X = CSng(sArr(i))
                            points(j).Y = CSng(sArr(i + 1))
                            j = j + 1
                            ' Stops once every slot of points is filled, so a trailing unpaired
                            ' value is never read.
                            If j > UBound(points) Then Exit For
                        Next
                        aRect(iIndex).pts = points
                    End If

                    Dim newpoints() As PointF
                    ' The offsets are applied to a clone, so the cached pts keep their unshifted
                    ' coordinates for later calls with other offsets.
                    newpoints = aRect(iIndex).pts.Clone
                    For J As Integer = 0 To UBound(aRect(iIndex).pts)
                        newpoints(J).X = aRect(iIndex).pts(J).X - xOffset
                        newpoints(J).Y = aRect(iIndex).pts(J).Y - yOffset
                    Next
                    If aRect(iIndex).Shape = eShape.Polygon Then
                        If aRect(iIndex).Filled Then
                            Dim brush As New System.Drawing.SolidBrush(BGColor)
                            g.FillPolygon(brush, newpoints)
                            brush.Dispose()
                        Else
                            Dim pen As New System.Drawing.Pen(BDColor, aRect(iIndex).BDWidth)
                            g.DrawPolygon(pen, newpoints)
                            pen.Dispose()
                        End If
                    Else
                        Dim pen As New System.Drawing.Pen(BDColor, aRect(iIndex).BDWidth)
                        g.DrawLines(pen, newpoints)
                        pen.Dispose()
                    End If
                End If

            Case eShape.Star
                ' MakeStar runs only when pts is missing. After that, the cached star points are
                ' reused and only moved.
                If aRect(iIndex).pts Is Nothing Then MakeStar(iIndex)
                Dim newpoints() As PointF
                newpoints = aRect(iIndex).pts.Clone
                For J As Integer = 0 To UBound(aRect(iIndex).pts)
                    newpoints(J).X = aRect(iIndex).pts(J).X - xOffset
                    newpoints(J).Y = aRect(iIndex).pts(J).Y - yOffset
                Next
                If aRect(iIndex).Filled = True Then
                    ' Create solid brush.
                    Dim brush As New System.Drawing.SolidBrush(Color.Yellow)
                    g.FillPolygon(brush, newpoints)
                    brush.Dispose()
                Else
                    ' Create pen.
                    Dim pen As New System.Drawing.Pen(Color.Yellow, aRect(iIndex).BDWidth)
                    ' Draw polygon to screen.  
                    g.DrawPolygon(pen, newpoints)
                    pen.Dispose()
                End If
            Case eShape.Roundrect
                ' MakeRoundRect likewise runs only when pts is missing; the rounded outline is
                ' drawn as a polygon.
                If aRect(iIndex).pts Is Nothing Then MakeRoundRect(iIndex)
                Dim newpoints() As PointF
                newpoints = aRect(iIndex).pts.Clone
                For J As Integer = 0 To UBound(aRect(iIndex).pts)
                    newpoints(J).X = aRect(iIndex).pts(J).X - xOffset
                    newpoints(J).Y = aRect(iIndex).pts(J).Y - yOffset
                Next
                If aRect(iIndex).Filled = True Then
                    ' Create solid brush.
                    Dim brush As New System.Drawing.SolidBrush(Color.Yellow)
                    g.FillPolygon(brush, newpoints)
                    brush.Dispose()
                Else
                    ' Create pen.
                    Dim pen As New System.Drawing.Pen(Color.Yellow, aRect(iIndex).BDWidth)
                    ' Draw polygon to screen.  
                    g.DrawPolygon(pen, newpoints)
                    pen.Dispose()
                End If
            Case Else
                If aRect(iIndex).Filled Then
                    Dim brush As New System.Drawing.SolidBrush(BGColor)
                    g.FillRectangle(brush, aRectF.X, aRectF.Y, aRectF.Width, aRectF.Height)
                    brush.Dispose()
                Else
                    Dim pen As New System.Drawing.Pen(BDColor, aRect(iIndex).BDWidth) ' MM-676
                    g.DrawRectangle(pen, aRectF.X, aRectF.Y, aRectF.Width, aRectF.Height)
                    pen.Dispose()
                End If
        End Select


    End Sub
    ''' <summary>
    ''' Draws aRect(iIndex) at its stored position in its own colors. Unlike the offset overload, it
    ''' rebuilds star and rounded-rectangle points on every call.
    ''' </summary>
    Public Sub DrawSingleRect(ByVal g As System.Drawing.Graphics, ByVal iIndex As Integer)

        'SPD-1076 (printing of rectangles dropped for highlight YELLOW)
        Dim aRectF As New RectangleF
        aRectF.X = aRect(iIndex).x
        aRectF.Y = aRect(iIndex).y
        aRectF.Width = aRect(iIndex).w
        aRectF.Height = aRect(iIndex).h


        'SPD-2081
        Dim BDColor As Color
        Dim BGColor As Color

        BDColor = New Color
        BGColor = New Color


        ' A bdcolor of 0 falls back to black.
        If aRect(iIndex).bdcolor = 0 Then
            BDColor = Color.Black
        Else
            BDColor = Color.FromArgb(aRect(iIndex).bdcolor)
        End If

        ' bgcolor is read as a packed ARGB value with alpha in its high byte, so a bgcolor of 0
        ' gives a fully transparent fill.
        BGColor = Color.FromArgb(aRect(iIndex).bgcolor)


        Select Case aRect(iIndex).Shape
            Case eShape.Ellipse
                If aRect(iIndex).Filled Then
                    Dim brush As New System.Drawing.SolidBrush(BGColor)
                    g.FillEllipse(brush, aRectF.X, aRectF.Y, aRectF.Width, aRectF.Height)
                    brush.Dispose()
                Else
                    Dim pen As New System.Drawing.Pen(BDColor, aRect(iIndex).BDWidth)
                    g.DrawEllipse(pen, aRectF.X, aRectF.Y, aRectF.Width, aRectF.Height)
                    pen.Dispose()
                End If
            Case eShape.Polyline, eShape.Polygon
                If Len(aRect(iIndex).sPolyPoints) > 0 Then
                    If aRect(iIndex).pts Is Nothing Then
                        Dim sArr() As String
                        sArr = Split(aRect(iIndex).sPolyPoints, ",")
                        Dim iCount As Integer
                        Dim points() As PointF
                        Dim j As Integer
                        iCount = UBound(sArr) - 1
                        ReDim points(iCount / 2)
                        j = 0
                        For i As Integer = 0 To UBound(sArr) - 1 Step 2
                            points(j).X = CSng(sArr(i))
                            points(j).Y = CSng(sArr(i + 1))
                            j = j + 1
                            If j > UBound(points) Then Exit For
                        Next
                        aRect(iIndex).pts = points
                    End If

                    Dim newpoints() As PointF
                    newpoints = aRect(iIndex).pts.Clone
                    For J As Integer = 0 To UBound(aRect(iIndex).pts)
                        newpoints(J).X = aRect(iIndex).pts(J).X
                        newpoints(J).Y = aRect(iIndex).pts(J).Y
                    Next
                    If aRect(iIndex).Shape = eShape.Polygon Then
                        ' The polygon is chosen by point count. One point draws nothing, two
                        ' points draw a single line in the border color, and three or more draw a
                        ' filled or outlined polygon.
                        Select Case UBound(newpoints)
                            Case 0
                            Case 1
                                Dim pen As New System.Drawing.Pen(BDColor, aRect(iIndex).BDWidth)
                                g.DrawLine(pen, newpoints(0).X, newpoints(0).Y, newpoints(1).X, newpoints(1).Y)
                                pen.Dispose()
                            Case Else
                                If aRect(iIndex).Filled Then
                                    Dim brush As New System.Drawing.SolidBrush(BGColor)
                                    g.FillPolygon(brush, newpoints)
                                    brush.Dispose()
                                Else
                                    Dim pen As New System.Drawing.Pen(BDColor, aRect(iIndex).BDWidth)
                                    g.DrawPolygon(pen, newpoints)
                                    pen.Dispose()
                                End If
                        End Select
                    Else
                        Dim pen As New System.Drawing.Pen(BDColor, aRect(iIndex).BDWidth)
                        g.DrawLines(pen, newpoints)
                        pen.Dispose()
                    End If
                End If

            Case eShape.Star
                ' Star points are regenerated on each call, then drawn by DrawStar.
                MakeStar(iIndex)
                Me.DrawStar(iIndex, g)

            Case eShape.Roundrect
                ' Rounded-rectangle points are regenerated on each call, then drawn by
                ' DrawRoundRect.
                MakeRoundRect(iIndex)
                Me.DrawRoundRect(iIndex, g)

            Case Else

                If aRect(iIndex).Filled Then
                    Dim brush As New System.Drawing.SolidBrush(BGColor)
                    g.FillRectangle(brush, aRectF.X, aRectF.Y, aRectF.Width, aRectF.Height)
                    brush.Dispose()
                Else
                    Dim pen As New System.Drawing.Pen(BDColor, aRect(iIndex).BDWidth)
                    g.DrawRectangle(pen, aRectF.X, aRectF.Y, aRectF.Width, aRectF.Height)
                    pen.Dispose()
                End If

        End Select
    End Sub

End Class
