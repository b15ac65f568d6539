' Paints the fields of a loaded form onto Panel1 as empty input shapes, and handles the viewer's
' file list, zoom, ink overlay, scrolling and XML data export. Drawing reads the shared aFillText
' array and scales pen widths and glyph offsets by iDenominator. The zoom buttons step that same
' factor by 0.25 and then repaint Panel1. Choosing a row in ListView1 builds a path from
' CurrentPath and the row's first column and passes it to ReadXMLT. The Previous and Next buttons
' act only by moving that selection. Export walks the same selection and gathers each page's data
' table into one new XML document.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop
Imports Microsoft.Ink
Imports ExpTreeLib
Imports System.Xml

Partial Friend Class frmViewer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks aFillText from index 1 upward, so element 0 is never drawn, and skips deleted entries.
    ''' For each control type it draws the background, outline or glyph. The only text it draws is a
    ''' radio button's sCode, a label's DefaultText and barcodes built from a buddy field's text.
    ''' </summary>
    Private Sub DrawFillTextsNoText(ByVal g As System.Drawing.Graphics)
        ' Widths multiplied by iDenominator keep outlines in proportion when zoomed; pWhite stays
        ' one pixel at every zoom.
        Dim pp As New System.Drawing.Pen(Drawing.Color.Black, 1 * iDenominator)
        Dim pkSilver As New System.Drawing.Pen(Drawing.Color.Black, 2 * iDenominator)
        Dim pBlue As New System.Drawing.Pen(Drawing.Color.Blue, 1 * iDenominator)
        Dim pWhite As New System.Drawing.Pen(Drawing.Color.Black, 1)
        Dim pGray As New System.Drawing.Pen(Drawing.Color.LightGray, 2 * iDenominator)
        Dim pVbGray As New System.Drawing.Pen(Drawing.Color.DarkSlateGray, 2 * iDenominator)
        Dim BrushBox As New System.Drawing.SolidBrush(Drawing.Color.LightCyan)
        Dim BrushText As New System.Drawing.SolidBrush(Drawing.Color.Black)
        Dim BrushLightGray As New System.Drawing.SolidBrush(Drawing.Color.FromArgb(60, 60, 60, 60))
        Dim brushGray As New System.Drawing.SolidBrush(Drawing.Color.LightGray)
        Dim BrushYellow As New System.Drawing.SolidBrush(Drawing.Color.Yellow)
        Dim BrushDarkGray As New System.Drawing.SolidBrush(Drawing.Color.DarkGray)
        Dim BrushWhite As New System.Drawing.SolidBrush(Drawing.Color.White)
        ' While toolbar button 17 is pushed, the palette switches to SpringGreen strokes and text
        ' on DarkSlateGray and black fills. Every field below draws with these recoloured objects.
        If ABC.MDIForm.ToolBar1.Buttons(17).Pushed Then
            pp.Color = Drawing.Color.SpringGreen
            pkSilver.Color = Drawing.Color.SpringGreen
            pGray.Color = Drawing.Color.DarkSlateGray
            BrushText.Color = Drawing.Color.SpringGreen
            BrushLightGray.Color = Drawing.Color.DarkSlateGray
            brushGray.Color = Drawing.Color.DarkSlateGray
            BrushWhite.Color = Drawing.Color.Black
            pWhite.Color = Drawing.Color.SpringGreen
        End If
        ' sFormat is shared by all fields and is reset from each field's own alignment and wrap
        ' setting at the top of the loop. The comb branch overwrites its alignment to Center, so
        ' that reset must stay ahead of any use.
        Dim sFormat As System.Drawing.StringFormat

        sFormat = New System.Drawing.StringFormat

        Dim rect As New System.Drawing.RectangleF
        sFormat.Alignment = Drawing.StringAlignment.Near
        sFormat.LineAlignment = Drawing.StringAlignment.Far
        ' sf is used only for label captions, which are centred both ways and never wrap.
        Dim sf As New System.Drawing.StringFormat
        sf.Alignment = Drawing.StringAlignment.Center
        sf.LineAlignment = Drawing.StringAlignment.Center
        sf.FormatFlags = Drawing.StringFormatFlags.NoWrap
        Dim k As Integer

        For k = 1 To UBound(aFillText)
            If aFillText(k).bDeleted = False Then
                sFormat.Alignment = aFillText(k).hAlign
                sFormat.LineAlignment = aFillText(k).vAlign
                If aFillText(k).WrapText Then
                    ' Setting FitBlackBox alone clears NoWrap, so wrapping fields may break onto
                    ' several lines.
                    sFormat.FormatFlags = Drawing.StringFormatFlags.FitBlackBox
                Else
                    sFormat.FormatFlags = Drawing.StringFormatFlags.NoWrap
                End If
                Dim strText As String
                Select Case aFillText(k).oControlType
                    ' Page and char-dialog entries fall through empty cases and draw nothing.
                    Case ClientAssembly.eControlType.oPage
                    Case ClientAssembly.eControlType.oBarCodeLabel
                        ' The barcode's text comes from the buddy field at BuddyIndex. Any
                        ' failure, such as an index past the array end, is swallowed so that the
                        ' remaining fields still paint.
                        If aFillText(k).BuddyIndex > 0 Then
                            Try
                                strText = aFillText(aFillText(k).BuddyIndex).sText
                                DrawBarCode(k, strText, g)
                            Catch ex As Exception
                            End Try
                        End If
                    Case ClientAssembly.eControlType.oCheckBox
                        ' Unlocked check boxes get a gray fill; locked ones get only the outline,
                        ' so the fill marks which fields are editable.
                        If Not aFillText(k).LockedField Then g.FillRectangle(brushGray, aFillText(k).rect)
                        g.DrawRectangle(pp, aFillText(k).rect.X, aFillText(k).rect.Y, aFillText(k).rect.Width, aFillText(k).rect.Height)
                    Case ClientAssembly.eControlType.oRadioButton
                        If Not aFillText(k).LockedField Then g.FillEllipse(brushGray, aFillText(k).rect)
                        ' ssf is created and disposed for each radio button so that the field's
                        ' code is centred in its circle.
                        Dim ssf As New Drawing.StringFormat
                        ssf.Alignment = Drawing.StringAlignment.Center
                        ssf.LineAlignment = Drawing.StringAlignment.Center
                        g.DrawString(aFillText(k).sCode, mFont(aFillText(k).iFontIndex).fFont, BrushText, aFillText(k).rect, ssf)
                        ssf.Dispose()
                    Case ClientAssembly.eControlType.oCircleRadioButton
                        If Not aFillText(k).LockedField Then g.FillEllipse(brushGray, aFillText(k).rect)
                        g.DrawEllipse(pBlue, aFillText(k).rect.X, aFillText(k).rect.Y, aFillText(k).rect.Width, aFillText(k).rect.Height)
                    Case ClientAssembly.eControlType.oTextbox
                        If Not aFillText(k).LockedField Then g.FillRectangle(brushGray, aFillText(k).rect)
                        g.DrawRectangle(pp, aFillText(k).rect.X, aFillText(k).rect.Y, aFillText(k).rect.Width, aFillText(k).rect.Height)
                    Case ClientAssembly.eControlType.olabel
                        ' Labels get a flat fill, light top and left edges and dark bottom and
                        ' right edges for a raised look, then the centred DefaultText.
                        g.FillRectangle(brushGray, aFillText(k).rect)
                        g.DrawLine(pGray, aFillText(k).rect.X, aFillText(k).rect.Y, aFillText(k).rect.X + aFillText(k).rect.Width, aFillText(k).rect.Y)
                        g.DrawLine(pGray, aFillText(k).rect.X, aFillText(k).rect.Y, aFillText(k).rect.X, aFillText(k).rect.Y + aFillText(k).rect.Height)
                        g.DrawLine(pVbGray, aFillText(k).rect.X, aFillText(k).rect.Y + aFillText(k).rect.Height, aFillText(k).rect.X + aFillText(k).rect.Width, aFillText(k).rect.Y + aFillText(k).rect.Height)
                        g.DrawLine(pVbGray, aFillText(k).rect.X + aFillText(k).rect.Width, aFillText(k).rect.Y, aFillText(k).rect.X + aFillText(k).rect.Width, aFillText(k).rect.Y + aFillText(k).rect.Height)
                        g.DrawString(aFillText(k).DefaultText, mFont(aFillText(k).iFontIndex).fFont, BrushText, aFillText(k).rect, sf)
                    Case ClientAssembly.eControlType.oTextblock
                        If Not aFillText(k).LockedField Then
                            g.FillRectangle(BrushLightGray, aFillText(k).rect)
                        Else
                            g.FillRectangle(BrushWhite, aFillText(k).rect)
                        End If
                    Case ClientAssembly.eControlType.oHyperLink
                        If Not aFillText(k).LockedField Then
                            g.FillRectangle(BrushLightGray, aFillText(k).rect)
                        Else
                            g.FillRectangle(BrushWhite, aFillText(k).rect)
                        End If
                    Case ClientAssembly.eControlType.oSignature
                        ' A signature field turns yellow when ViewText is set and otherwise gets
                        ' the translucent fill used for editable areas.
                        If aFillText(k).ViewText Then
                            g.FillRectangle(BrushYellow, aFillText(k).rect)
                        Else
                            g.FillRectangle(BrushLightGray, aFillText(k).rect)
                        End If
                    Case ClientAssembly.eControlType.oCharDialog
                    ' Any other type is either a comb field (isComb > 0), drawn as one box per
                    ' comb element, or a plain field with a single fill and an optional arrow
                    ' glyph.
                    Case Else
                        If aFillText(k).isComb > 0 Then
                            Dim iNextLine As Integer, xstart, xEnd As Single
                            Dim xs As String
                            Dim ytop, ybot, yc, x1, x2 As Single
                            Dim TextWidth As Integer

                            xstart = aFillText(k).rect.X
                            xEnd = aFillText(k).rect.X + aFillText(k).rect.Width
                            ytop = aFillText(k).rect.Y
                            ybot = aFillText(k).rect.Y + aFillText(k).rect.Height
                            ' yc is the vertical midpoint; isComb 1 draws its inner dividers as
                            ' half-height ticks from the bottom up to it.
                            yc = ybot - aFillText(k).rect.Height / 2
                            Dim start, finish, iStep As Integer
                            iNextLine = 1
                            ' Integer combs fill from the right. The elements are walked from last
                            ' to first over the reversed text, so the final character's slice goes
                            ' to the rightmost box. Example: sText "123" becomes "321", and the
                            ' last element takes "3".
                            If aFillText(k).oControlType = ClientAssembly.eControlType.oInteger Then
                                start = UBound(aFillText(k).oCombElement)
                                finish = 0
                                iStep = -1
                                strText = StrReverse(aFillText(k).sText)
                            Else
                                start = 0
                                finish = UBound(aFillText(k).oCombElement)
                                iStep = 1
                                strText = aFillText(k).sText
                            End If
                            If aFillText(k).oControlType = ClientAssembly.eControlType.oDate Then
                                ' Over-long dates keep their first Len-4 characters plus the last
                                ' two, dropping the two characters before the final pair. Example:
                                ' "ABCDEFGHIJ" becomes "ABCDEFIJ".
                                If aFillText(k).MaxLen + 1 < Len(strText) Then
                                    strText = Mid(strText, 1, Len(strText) - 4) & strText.Substring(strText.Length - 2)
                                End If
                            End If
                            ' rect is reused for every element: Y and Height are fixed here, and X
                            ' and Width are set for each box. The height is two less than the
                            ' field's so the fill stops above the bottom line.
                            rect.Y = ytop
                            rect.Height = aFillText(k).rect.Height - 2
                            For j As Integer = start To finish Step iStep
                                ' xs is the element's slice of up to maxChar characters, starting
                                ' at the current read position iNextLine.
                                xs = Mid(strText, iNextLine, aFillText(k).oCombElement(j).maxChar)
                                ' Elements with no fixed text are input boxes and use up the
                                ' characters of their slice, at least one position each. Elements
                                ' carrying fixed text only draw a divider.
                                If (Len(aFillText(k).oCombElement(j).text) = 0) Then
                                    iNextLine = iNextLine + Math.Max(Len(xs), 1)
                                    TextWidth = aFillText(k).oCombElement(j).w
                                    x1 = aFillText(k).oCombElement(j).x
                                    x2 = x1 + aFillText(k).oCombElement(j).w
                                    ' The fill is inset two pixels on each side so that the
                                    ' divider lines drawn next stay visible.
                                    rect.X = x1 + 2
                                    rect.Width = TextWidth - 4
                                    If Not aFillText(k).LockedField Then
                                        g.FillRectangle(BrushLightGray, rect)
                                    Else
                                        g.FillRectangle(BrushWhite, rect)
                                    End If
                                    sFormat.Alignment = Drawing.StringAlignment.Center
                                    sFormat.LineAlignment = Drawing.StringAlignment.Center
                                    ' Left dividers: with isComb 2 every box gets a full-height
                                    ' line. With isComb 1 only the first box does and later boxes
                                    ' get a half tick. Other isComb values draw no vertical lines.
                                    If j = 0 Or aFillText(k).isComb = 2 Then
                                        If aFillText(k).isComb = 2 Or aFillText(k).isComb = 1 Then
                                            g.DrawLine(pp, x1, ybot, x1, ytop) 'top line
                                        End If
                                    ElseIf aFillText(k).isComb = 1 Then
                                        g.DrawLine(pp, x1, ybot, x1, yc) ' draw bottom at comb!
                                    End If
                                    ' Only the last element closes the right edge, with a
                                    ' full-height line, for isComb 1 or 2.
                                    If j = UBound(aFillText(k).oCombElement) And (aFillText(k).isComb = 2 Or aFillText(k).isComb = 1) Then
                                        g.DrawLine(pp, x2, ybot, x2, ytop) 'top line
                                    End If

                                    ' For isComb 1 and 2 the bottom line runs the full element
                                    ' width, so the boxes join. For other values it is inset two
                                    ' pixels, giving separate underlines.
                                    If aFillText(k).isComb = 1 Or aFillText(k).isComb = 2 Then  ' line at bottom
                                        g.DrawLine(pp, x1, ybot, x2, ybot)
                                    Else
                                        g.DrawLine(pp, x1 + 2, ybot, x2 - 2, ybot)
                                    End If
                                    ' line at top
                                    If aFillText(k).isComb = 2 Then g.DrawLine(pp, x1, ytop, x2, ytop)
                                Else
                                    ' A fixed-text element is only a separator position, so just
                                    ' its divider at x is drawn: a half tick for isComb 1 and a
                                    ' full line for 2.
                                    x1 = aFillText(k).oCombElement(j).x
                                    Select Case aFillText(k).isComb
                                        Case 1
                                            g.DrawLine(pp, x1, ybot, x1, yc) ' draw bottom at comb!
                                        Case 2
                                            g.DrawLine(pp, x1, ybot, x1, ytop) 'top line
                                    End Select
                                    ' A slice that is exactly a space, slash, dash or period is a
                                    ' separator the user typed. It consumes one position so the
                                    ' following boxes keep their characters aligned.
                                    If xs = " " Or xs = "/" Or xs = "-" Or xs = "." Then iNextLine = iNextLine + 1
                                End If
                            Next
                            ' Painting trims the stored text to the characters the boxes took, so extra
                            ' characters are lost from aFillText itself, not just from the view.
                            ' Dates are left whole. Example: five one-character boxes and a
                            ' seven-character sText leave the first five characters.
                            If Len(aFillText(k).sText) > 0 And Len(xs) < 2 Then
                                'if they entered anything then at least check size of control
                                If iNextLine - 1 < Len(aFillText(k).sText) Then
                                    ' iNextLine - 1 is the number of characters the boxes
                                    ' consumed, and the truncation happens only when that is less
                                    ' than the stored length.
                                    If aFillText(k).oControlType = ClientAssembly.eControlType.oDate Then
                                        ' just skip this
                                    Else
                                        aFillText(k).sText = Mid$(aFillText(k).sText, 1, iNextLine - 1)
                                    End If
                                End If
                            End If
                            If Not aFillText(k).LockedField Then
                                ' Unlocked combo comb fields get a drop-down arrow. With
                                ' iDenominator 1 and the rect's right edge R and bottom B, the
                                ' points are (R-7,B-4), (R-4,B-1) and (R-1,B-4), closed by
                                ' repeating the first point.
                                If aFillText(k).oControlType = ClientAssembly.eControlType.oCombo Then
                                    Dim pt As System.Drawing.PointF, iHeight As Integer
                                    Dim points(3) As System.Drawing.PointF
                                    pt = New PointF
                                    pt.X = aFillText(k).rect.X + aFillText(k).rect.Width - 7 * iDenominator
                                    pt.Y = aFillText(k).rect.Y + aFillText(k).rect.Height - 4 * iDenominator
                                    iHeight = 3 * iDenominator
                                    points(0) = pt
                                    pt.X = pt.X + iHeight
                                    pt.Y = pt.Y + iHeight
                                    points(1) = pt
                                    pt.X = pt.X + iHeight
                                    pt.Y = pt.Y - iHeight
                                    points(2) = pt
                                    points(3) = points(0)
                                    g.FillPolygon(BrushDarkGray, points)
                                    g.DrawPolygon(pWhite, points)
                                End If
                            End If
                        Else
                            If Not aFillText(k).LockedField Then
                                ' A plain unlocked field gets one translucent fill across its
                                ' whole rect, then a glyph chosen by type.
                                g.FillRectangle(BrushLightGray, aFillText(k).rect)
                                Select Case aFillText(k).oControlType
                                    ' These types get the same down-pointing arrow in the
                                    ' bottom-right corner as combo combs.
                                    Case ClientAssembly.eControlType.oDatePicker, ClientAssembly.eControlType.oPhoneNumber,
                                            ClientAssembly.eControlType.oSocialSecurity, ClientAssembly.eControlType.oUserDefined,
                                            ClientAssembly.eControlType.oTimeField, ClientAssembly.eControlType.oZipCode
                                        Dim points(3) As System.Drawing.PointF
                                        Dim pt As System.Drawing.PointF, iHeight As Integer
                                        pt = New PointF
                                        pt.X = aFillText(k).rect.X + aFillText(k).rect.Width - 7 * iDenominator
                                        pt.Y = aFillText(k).rect.Y + aFillText(k).rect.Height - 4 * iDenominator
                                        iHeight = 3 * iDenominator
                                        points(0) = pt
                                        pt.X = pt.X + iHeight
                                        pt.Y = pt.Y + iHeight
                                        points(1) = pt
                                        pt.X = pt.X + iHeight
                                        pt.Y = pt.Y - iHeight
                                        points(2) = pt
                                        points(3) = points(0)
                                        g.FillPolygon(BrushDarkGray, points)
                                        g.DrawPolygon(pWhite, points)
                                    ' These types get an up-pointing arrow in the top-right
                                    ' corner. With iDenominator 1 and top edge T, the points are
                                    ' (R-7,T+4), (R-4,T+1) and (R-1,T+4).
                                    Case ClientAssembly.eControlType.oNumSort, ClientAssembly.eControlType.oLineMultiChoice,
                                            ClientAssembly.eControlType.osingleMultiChoice, ClientAssembly.eControlType.oListBox, ClientAssembly.eControlType.oMultiSelect,
                                            ClientAssembly.eControlType.oTickBox, ClientAssembly.eControlType.oSStateBox
                                        Dim points(3) As System.Drawing.PointF
                                        Dim pt As System.Drawing.PointF, iHeight As Integer
                                        pt = New PointF
                                        pt.X = aFillText(k).rect.X + aFillText(k).rect.Width - 7 * iDenominator
                                        pt.Y = aFillText(k).rect.Y + 4 * iDenominator
                                        iHeight = 3 * iDenominator
                                        points(0) = pt
                                        pt.X = pt.X + iHeight
                                        pt.Y = pt.Y - iHeight
                                        points(1) = pt
                                        pt.X = pt.X + iHeight
                                        pt.Y = pt.Y + iHeight
                                        points(2) = pt
                                        points(3) = points(0)
                                        g.FillPolygon(BrushDarkGray, points)
                                        g.DrawPolygon(pWhite, points)
                                End Select
                            Else
                                ' Locked plain fields are filled with BrushWhite, or black in the
                                ' alternate palette, and get no glyph.
                                g.FillRectangle(BrushWhite, aFillText(k).rect)
                            End If
                            If Len(aFillText(k).sText) > 0 Then
                                Dim rc As New Drawing.RectangleF
                                rc = aFillText(k).rect
                                rc.Width = rc.Width + 1
                            End If
                        End If

                End Select

            End If
        Next
        ' The pens, brushes and formats made at the start are released once, after every field has
        ' been drawn.
        pp.Dispose()
        pkSilver.Dispose()
        pBlue.Dispose()
        pWhite.Dispose()
        pGray.Dispose()
        pVbGray.Dispose()
        BrushBox.Dispose()
        BrushText.Dispose()
        BrushLightGray.Dispose()
        brushGray.Dispose()
        BrushYellow.Dispose()
        BrushDarkGray.Dispose()
        BrushWhite.Dispose()
        sFormat.Dispose()
        sf.Dispose()
    End Sub
    ''' <summary>
    ''' The file is loaded from the first selected row's first column. When the selection has just
    ''' been cleared, SelectedItems(0) throws and the Catch skips loading. The wait cursor is
    ''' restored either way.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Cursor = Cursors.WaitCursor
        Try
            Dim fn As String = CurrentPath & "\" & ListView1.SelectedItems(0).SubItems(0).Text
            ReadXMLT(fn, False)
        Catch ex As Exception

        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub Panel1_Stroke(ByVal sender As Object, ByVal e As Microsoft.Ink.InkCollectorStrokeEventArgs) Handles Panel1.Stroke
    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        ' Each repaint of Panel1 hands its Graphics to LoadFromStructure with an empty string.
        LoadFromStructure(e.Graphics, "")
    End Sub

    Private Sub ExpTree1_StartUpDirectoryChanged(ByVal newVal As ExpTreeLib.ExpTree.StartDir) Handles ExpTree1.StartUpDirectoryChanged

    End Sub
    ''' <summary>
    ''' Clicking the same column twice in a row sorts it in reverse and resets Lastcol to -1, so a
    ''' third click sorts it forward again. Example: column 2 clicked three times sorts forward,
    ''' then reverse, then forward.
    ''' </summary>
    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        ' Determine whether the column is the same as the last column clicked.
        If Lastcol = e.Column Then
            ' Reverse the current sort direction for this column.
            ListView1.ListViewItemSorter = New ListViewItemReverseComparer(e.Column)
            Lastcol = -1
        Else
            ' Sort the items in the List view using the ColumnClick event handler.  
            ListView1.ListViewItemSorter = New ListViewItemComparer(e.Column)
            Lastcol = e.Column
        End If
        ListView1.Sort()
    End Sub

    ''' <summary>
    ''' Opens the file currently shown, FileName, in a new MDI child, but only if the name is
    ''' non-empty and the file exists. Here ReadXMLT gets a third argument True, unlike the
    ''' two-argument call used by the list selection.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFillOut.Click
        If Len(FileName) > 0 Then
            If System.IO.File.Exists(FileName) Then

                frmxml = ABC.MDIForm.GetNewBlankForm("")
                frmxml.MdiParent = ABC.MDIForm
                frmxml.SetUpForm()
                frmxml.ReadXMLT(FileName, False, True)
                frmxml.MyFileName = FileName
                frmxml.Text = GetShortFilename(FileName)
                frmxml.Show()

            End If
        End If
        ' Focus goes back to this viewer even after the new child form is shown.
        Focus()

    End Sub

    ''' <summary>
    ''' The guard tests iDenominator before adding 0.25, so from 1.75 one more click requests 2.0,
    ''' and from 2.0 nothing happens.
    ''' </summary>
    Private Sub btnZoomIn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomIn.Click
        Dim ap As Single
        If iDenominator < 2 Then
            ap = iDenominator + 0.25
            Zoom(ap, True)
            ' PictureLoaded is cleared before Refresh, so the repaint through Panel1_Paint runs
            ' with it false at the new zoom.
            PictureLoaded = False
            Panel1.Refresh()
        End If
    End Sub
    Private Sub btnZoomOut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomOut.Click
        Dim ap As Single
        ' Symmetric to zoom in: from 1.0 a click requests 0.75, and at 0.75 the guard stops
        ' further steps.
        If iDenominator > 0.75 Then
            ap = iDenominator - 0.25
            Zoom(ap, True)
            PictureLoaded = False
            Panel1.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' At the first item nothing changes, so the first item stays selected.
    ''' </summary>
    Private Sub btnPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        Try
            ' With nothing selected, SelectedItems(0) throws and the Catch makes the click do
            ' nothing.
            Dim i As Integer = ListView1.SelectedItems(0).Index
            If i = 0 Then Exit Sub
            ' The selection is cleared before the neighbour is selected, so only one row stays
            ' selected. Each change raises SelectedIndexChanged, and the second one loads the new
            ' file.
            ListView1.SelectedItems.Clear()
            i = i - 1
            ListView1.Items(i).Selected = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Try
            ' At the last row, Items(i + 1) throws after the selection was already cleared; the
            ' Catch swallows it and no row stays selected.
            Dim i As Integer = ListView1.SelectedItems(0).Index
            ListView1.SelectedItems.Clear()
            i = i + 1
            ListView1.Items(i).Selected = True
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' The timer fires once and disables itself. It draws each ink collection's strokes straight
    ''' onto Panel1, over whatever the last paint left, in the listed order, so FastInk ends up on
    ''' top.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim g As Drawing.Graphics
        g = Panel1.CreateGraphics
        Timer1.Enabled = False
        Try
            If SigInk.Strokes.Count > 0 Then Panel1.Renderer.Draw(g, SigInk.Strokes)
            If TaskInk.Strokes.Count > 0 Then Panel1.Renderer.Draw(g, TaskInk.Strokes)
            If DrawingInk.Strokes.Count > 0 Then Panel1.Renderer.Draw(g, DrawingInk.Strokes)
            If FYIInk.Strokes.Count > 0 Then Panel1.Renderer.Draw(g, FYIInk.Strokes)
            If HiLighter.Strokes.Count > 0 Then Panel1.Renderer.Draw(g, HiLighter.Strokes)
            If CorrectionInk.Strokes.Count > 0 Then Panel1.Renderer.Draw(g, CorrectionInk.Strokes)
            If FastInk.Strokes.Count > 0 Then Panel1.Renderer.Draw(g, FastInk.Strokes)
        Catch
        Finally
            ' The Graphics from CreateGraphics is disposed in Finally, so it is released even when
            ' a draw throws.
            g.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Asks for a save path, then builds one XML document under an axml root. For each selected
    ''' file it copies every page's d values into that page's table element and appends a copy of
    ''' the table.
    ''' </summary>
    Private Sub BtnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExport.Click
        Dim i As Integer
        Dim fn As String, sn As String
        Dim xe As XmlElement
        Dim dlgResult As System.Windows.Forms.DialogResult
        ' With the ink-dialog menu checked, the custom frmFileDialog is shown and reused across
        ' calls. Only the standard SaveFileDialog branch sets DialogFileName itself, and both
        ' branches read the path from DialogFileName below.
        If ABC.MDIForm.mnuInkDialogs.Checked = True Then
            If MyFileDialog Is Nothing Then MyFileDialog = New frmFileDialog
            MyFileDialog.DialogMode = frmFileDialog.eDialogMode.Save
            MyFileDialog.Filter = "XML Document|*.XML"
            MyFileDialog.FilterIndex = 0
            MyFileDialog.DefaultExt = "XML"
            MyFileDialog.OverWritePrompt = True
            dlgResult = MyFileDialog.ShowDialog()
        Else
            Dim dlg As New System.Windows.Forms.SaveFileDialog
            dlg.Filter = "XML Document|*.XML"
            dlg.FilterIndex = 0
            dlg.DefaultExt = "XML"
            dlg.OverwritePrompt = True
            dlgResult = dlg.ShowDialog
            If dlgResult = Windows.Forms.DialogResult.OK Then DialogFileName = dlg.FileName Else DialogFileName = ""
        End If
        ' A cancelled dialog exits before the wait cursor is set.
        If dlgResult = DialogResult.OK Then
        Else
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        sn = DialogFileName
        If Len(sn) = 0 Then
            Exit Sub
        End If

        Dim xd As XmlDocument
        xd = New XmlDocument
        Dim xeRoot As XmlElement
        Dim root As XmlNode

        ' The declaration is written with empty encoding and standalone arguments.
        xd.AppendChild(xd.CreateXmlDeclaration("1.0", "", ""))
        xeRoot = xd.CreateElement("axml")
        Dim pp As XmlNodeList
        For i = 0 To ListView1.SelectedItems.Count - 1
            fn = CurrentPath & "\" & ListView1.SelectedItems(i).SubItems(0).Text
            Dim xd1 As XmlDocument
            xd1 = New XmlDocument
            ' With no XmlResolver, Load does not fetch external DTDs or entities referenced by the
            ' file.
            xd1.XmlResolver = Nothing
            Try
                ' Files that fail to load are skipped, and so are files whose root is neither axml
                ' nor ofml.
                xd1.Load(fn)
            Catch ex As Exception
                Continue For
            End Try
            root = xd1.SelectSingleNode("axml")
            If root Is Nothing Then
                root = xd1.SelectSingleNode("ofml")
            End If
            If root Is Nothing Then Continue For
            pp = root.SelectNodes("page")

            Dim xe1 As XmlElement, xeTable As XmlElement, sTable As String
            xe1 = CType(pp(0), XmlElement)
            For Each xe1 In pp
                ' A copypage attribute is an index into this file's page list. The table name is
                ' taken from that page's xmltable, while the element is still looked up under the
                ' current page. Example: copypage "0" reuses the first page's table name. Without
                ' a name, "dataexport" is used.
                If xe1.HasAttribute("copypage") Then
                    Dim ii As Integer

                    ii = CInt(xe1.GetAttribute("copypage"))
                    Dim xe2 As XmlElement
                    xe2 = CType(pp(ii), XmlElement)
                    If xe2.HasAttribute("xmltable") Then
                        Try
                            sTable = xe2.GetAttribute("xmltable")
                        Catch ex As Exception
                            sTable = "dataexport"
                        End Try
                    Else
                        sTable = "dataexport"
                    End If
                Else
                    If xe1.HasAttribute("xmltable") Then
                        Try
                            sTable = xe1.GetAttribute("xmltable")
                        Catch ex As Exception
                            sTable = "dataexport"
                        End Try
                    Else
                        sTable = "dataexport"
                    End If
                End If
                ' Values are copied only when the page has both a Data element and the named
                ' table. A page that has the table but no Data still exports the table unchanged.
                Dim xDataStore As XmlElement = CType(xe1.SelectSingleNode("Data"), XmlElement)
                xeTable = CType(xe1.SelectSingleNode(sTable), XmlElement)
                If xDataStore Is Nothing Then
                    'must be new format
                ElseIf xeTable Is Nothing Then
                    ' or old format
                Else

                    Dim p1 As XmlNodeList
                    p1 = xDataStore.SelectNodes("d")

                    Dim p2 As XmlNode
                    For Each p2 In p1
                        Try
                            Dim s1 As String, v1 As String
                            ' Each d maps its alias attribute to a child of the table, looked up
                            ' as an XPath expression, and its v attribute to that child's text. A
                            ' d without alias throws and is skipped by the Catch. Unmatched
                            ' aliases are ignored.
                            s1 = p2.Attributes("alias").Value & ""
                            If Len(s1) > 0 Then
                                v1 = p2.Attributes("v").Value & ""
                                Dim xn3 As XmlNode
                                xn3 = xeTable.SelectSingleNode(s1)
                                If xn3 Is Nothing Then
                                Else
                                    xn3.InnerText = v1
                                End If
                            End If
                        Catch ex As Exception

                        End Try
                    Next
                End If
                Try
                    If xeTable Is Nothing Then
                    Else
                        ' ImportNode makes a deep copy owned by xd. Tables are appended in file
                        ' order, then page order, one for each page that has one.
                        xe = CType(xd.ImportNode(xeTable, True), XmlElement)
                        xeRoot.AppendChild(xe)
                    End If
                Catch ex As Exception

                End Try

            Next ' loop through pages

        Next ' loop through files
        ' The root is attached only after every file has been processed. Save then writes to sn,
        ' replacing any existing file the dialog already asked about.
        xd.AppendChild(xeRoot)

        xd.Save(sn)
        Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Panel1 moves up by the scroll value, keeping an 8-pixel top margin. Example: Value 100 puts
    ''' Top at -92.
    ''' </summary>
    Private Sub VScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
        Panel1.Top = (0 - VScrollBar1.Value) + 8
    End Sub

    ''' <summary>
    ''' Maximum starts as the panel's overflow past the scroll bar plus a 15-pixel margin at zoom 1,
    ''' and is clamped at 0. The changes and the final Maximum of three large changes derive from
    ''' it. Example: panel 1000, bar 400, iDenominator 1 gives 615, SmallChange 154, LargeChange 308
    ''' and Maximum 924. Any exception, such as an invalid property value, is swallowed.
    ''' </summary>
    Sub SetScrollBarMaximums()
        'Used in viewer
        Try
            VScrollBar1.Maximum = Panel1.Height - VScrollBar1.Height + 15 * iDenominator
            If VScrollBar1.Maximum < 0 Then
                VScrollBar1.Maximum = 0
                VScrollBar1.Minimum = 0
            End If
            ' Value goes back to 0 on every call, so each resize scrolls the bar back to the top.
            VScrollBar1.Value = 0
            VScrollBar1.Minimum = 0
            VScrollBar1.SmallChange = VScrollBar1.Maximum / 4
            VScrollBar1.LargeChange = VScrollBar1.Maximum / 2
            VScrollBar1.Maximum = VScrollBar1.LargeChange * 3
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frmViewer_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Each resize recomputes the scroll range from the current panel and bar heights.
        SetScrollBarMaximums()
    End Sub


    Private Sub frmViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' GetSetting returns an empty string when Dir1 was never saved, so the tree expands to
            ' a folder only when one is stored and still exists.
            Dim sDir As String = GetSetting("JalnoLor", "RecentDirs", "Dir1")
            If Len(sDir) > 0 Then
                If IO.Directory.Exists(sDir) Then
                    ExpTree1.ExpandANode(sDir)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmViewer_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

    End Sub
End Class
