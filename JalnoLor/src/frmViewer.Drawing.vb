' Draws shapes, footnote markers and barcodes for the form, and loads saved form data from an XML
' string into the form's arrays and ink objects. Shapes are built in two steps. A Make routine
' computes a polygon once and caches it in aRect(Index).pts, and the matching Draw routine fills
' or outlines that cached polygon on the Graphics it is given. LoadXMLData parses the XML and can
' copy its Data nodes into the pages of domDoc. It then walks the nodes with an XmlNodeReader,
' filling aFastStrokes, the named ink objects, aImage, aFootNote and aFillText. Most sizes and
' loaded positions are multiplied by iDenominator so they share one scale.
Option Compare Text
Option Strict Off
Option Explicit On
Imports System.Drawing.Printing
Imports System.IO
Imports System.Xml
Imports Microsoft.Ink


Partial Friend Class frmViewer
	Inherits System.Windows.Forms.Form

#Region "Member Variable Declarations"

#End Region
#Region "Drawing rectangles / ellipses / etc"
	''' <summary>
	''' Builds a ten-point star from a 45-unit design grid scaled to the element's width. The points
	''' are taken from fixed offsets on that grid.
	''' </summary>
	Public Sub MakeStar(ByVal Index As Integer)
		Dim sngScale As Single
		Dim penBlack As New Pen(Color.Black, 2)
		' The polygon is built only while pts is Nothing, so changing x, y or w later leaves the
		' star where it was until pts is cleared.
		If aRect(Index).pts Is Nothing Then
			Dim sngSize As Single
			Dim sngX As Single = aRect(Index).x
			Dim sngY As Single = aRect(Index).y
			sngSize = aRect(Index).w
			' Height is forced to equal width so the star fits a square box. For example, w = 90
			' gives a scale of 2, the top tip at (x+44, y) and both bottom tips at y+84.
			aRect(Index).h = sngSize
			sngScale = sngSize / 45
			Dim ptLeft As New PointF(0 * sngScale + sngX, 16 * sngScale + sngY)
			Dim ptInnerLowerLeft As PointF
			Dim ptInnerUpperLeft As New PointF(17 * sngScale + sngX, 16 * sngScale + sngY)
			Dim ptTop As New PointF(22 * sngScale + sngX, 0 * sngScale + sngY)
			Dim ptInnerUpperRight As New PointF(27 * sngScale + sngX, 16 * sngScale + sngY)
			Dim ptRight As New PointF(45 * sngScale + sngX, 16 * sngScale + sngY)
			Dim ptInnerLowerRight As New PointF(30 * sngScale + sngX, 26 * sngScale + sngY)
			Dim ptBottomRight As New PointF(36 * sngScale + sngX, 42 * sngScale + sngY)
			Dim ptInnerBottom As New PointF(22 * sngScale + sngX, 31 * sngScale + sngY)
			Dim ptBottomLeft As New PointF(8 * sngScale + sngX, 42 * sngScale + sngY)
			ptInnerLowerLeft = New PointF(14 * sngScale + sngX, 27 * sngScale + sngY)
			' The points alternate between inner corners and outer tips, starting at the inner
			' lower-left, so the polygon closes from the bottom-left tip back to pts(0).
			Dim pts(9) As PointF
			pts(0) = ptInnerLowerLeft
			pts(1) = ptLeft
			pts(2) = ptInnerUpperLeft
			pts(3) = ptTop
			pts(4) = ptInnerUpperRight
			pts(5) = ptRight
			pts(6) = ptInnerLowerRight
			pts(7) = ptBottomRight
			pts(8) = ptInnerBottom
			pts(9) = ptBottomLeft
			aRect(Index).pts = pts
		End If
	End Sub

	''' <summary>
	''' Expects MakeStar to have filled pts already. A filled element gets only a fill in bgcolor
	''' with no border; an unfilled one gets only an outline.
	''' </summary>
	Public Sub DrawStar(ByVal Index As Integer, ByVal g As Graphics)
		If aRect(Index).Filled Then
			Dim clrFill As New Color
			' bgcolor is read as a packed 32-bit ARGB value, so its alpha byte decides how opaque
			' the fill is.
			clrFill = Color.FromArgb(aRect(Index).bgcolor)
			Dim brFill As New SolidBrush(clrFill)
			g.FillPolygon(brFill, aRect(Index).pts)
			brFill.Dispose()
		Else
			Dim clrBorder As New Color
			' A zero bdcolor would give a fully transparent colour through Color.FromArgb, so zero
			' is drawn as black instead.
			If aRect(Index).bdcolor = 0 Then
				clrBorder = Color.Black
			Else
				clrBorder = Color.FromArgb(aRect(Index).bdcolor)
			End If
			Dim penBorder As New Pen(clrBorder, aRect(Index).BDWidth)
			g.DrawPolygon(penBorder, aRect(Index).pts)
			penBorder.Dispose()
		End If
	End Sub

	''' <summary>
	''' Approximates a rounded rectangle with 37 points set 10 degrees apart on four corner arcs.
	''' The straight edges come from the polygon joining the end of one arc to the start of the
	''' next.
	''' </summary>
	Public Sub MakeRoundRect(ByVal Index As Integer)
		If aRect(Index).pts Is Nothing Then
			Dim pts(36) As PointF
			Dim ptF As New PointF
			Dim ptCenter As New Point
			Dim sngRadius As Single
			sngRadius = 12 * iDenominator
			' The radius starts at 12*iDenominator and is capped at half the width and half the
			' height. For example, w = 20, h = 100 and iDenominator = 1 gives a radius of 10.
			If 2 * sngRadius > aRect(Index).w Then sngRadius = aRect(Index).w / 2
			If 2 * sngRadius > aRect(Index).h Then sngRadius = aRect(Index).h / 2
			Dim i As Integer
			Dim sngAngle As Single
			For i = 0 To 36
				'pick the corner that this part of the arc belongs to
				Select Case i
					' With y pointing down, angles 0 to 90 sweep the bottom-right corner (i 0 to
					' 9), 100 to 180 the bottom-left, 190 to 270 the top-left, and 280 to 360 the
					' top-right. The last point, at 360, lands in the same direction as i = 0.
					Case Is <= 9
						' ptCenter is an integer Point, so each corner centre is rounded by CInt
						' and an arc can sit up to half a unit off the exact position.
						ptCenter.X = CInt(aRect(Index).x + aRect(Index).w - sngRadius)
						ptCenter.Y = CInt(aRect(Index).y + aRect(Index).h - sngRadius)
					Case 10, 11, 12, 13, 14, 15, 16, 17, 18
						ptCenter.X = CInt(aRect(Index).x + sngRadius)
						ptCenter.Y = CInt(aRect(Index).y + aRect(Index).h - sngRadius)
					Case 19, 20, 21, 22, 23, 24, 25, 26, 27
						ptCenter.X = CInt(aRect(Index).x + sngRadius)
						ptCenter.Y = CInt(aRect(Index).y + sngRadius)
					Case Else
						ptCenter.X = CInt(aRect(Index).x + aRect(Index).w - sngRadius)
						ptCenter.Y = CInt(aRect(Index).y + sngRadius)
				End Select
				sngAngle = i * 10
				sngAngle = sngAngle * Math.PI / 180
				' For example, i = 0 gives the point (centre.X + radius, centre.Y), which is the
				' right end of the bottom-right arc.
				ptF.X = Math.Cos(sngAngle) * sngRadius + ptCenter.X
				ptF.Y = Math.Sin(sngAngle) * sngRadius + ptCenter.Y
				pts(i) = ptF
			Next
			aRect(Index).pts = pts
		End If
	End Sub

	''' <summary>
	''' Uses the same fill-or-outline rule as DrawStar, on the points cached by MakeRoundRect.
	''' </summary>
	Public Sub DrawRoundRect(ByVal Index As Integer, ByVal g As Graphics)
		If aRect(Index).Filled Then
			Dim clrFill As New Color
			clrFill = Color.FromArgb(aRect(Index).bgcolor)
			Dim brFill As New SolidBrush(clrFill)
			g.FillPolygon(brFill, aRect(Index).pts)
			brFill.Dispose()
		Else
			Dim clrBorder As New Color
			If aRect(Index).bdcolor = 0 Then
				clrBorder = Color.Black
			Else
				clrBorder = Color.FromArgb(aRect(Index).bdcolor)
			End If
			Dim penBorder As New Pen(clrBorder, aRect(Index).BDWidth)
			g.DrawPolygon(penBorder, aRect(Index).pts)
			penBorder.Dispose()
		End If
	End Sub

#End Region
#Region "Selecting, Deleting, Moving"

#End Region
#Region "Footnotes"
	''' <summary>
	''' Draws each footnote that is not deleted as a white circle with a red border and red centred
	''' text. Slot 0 is skipped because LoadXMLData reserves it and appends notes from index 1.
	''' </summary>
	Private Sub DrawFootNotes(ByVal g As Graphics)
		Dim brText As SolidBrush
		Dim sfCenter As StringFormat
		Dim iFtIndex As Integer
		Dim i As Integer
		Dim penRed As New Pen(Color.Red, 2 * iDenominator)
		Dim rectNote As RectangleF
		Dim brWhite As New SolidBrush(Color.White)
		brText = New SolidBrush(Color.Red)
		sfCenter = New StringFormat
		sfCenter.Alignment = StringAlignment.Center
		sfCenter.LineAlignment = StringAlignment.Center
		rectNote = New RectangleF
		For i = 1 To UBound(aFootNote)
			If Not aFootNote(i).bDeleted Then
				' With iIndex = 0 the marker is a fixed 20*iDenominator circle showing the note's
				' own sText. Otherwise it takes the size of the linked aFillText rectangle and
				' shows that field's DefaultText.
				If aFootNote(i).iIndex = 0 Then
					rectNote.X = aFootNote(i).x
					rectNote.Y = aFootNote(i).y
					rectNote.Width = 20 * iDenominator
					rectNote.Height = 20 * iDenominator
					' The white fill goes down before the red outline so the marker covers
					' whatever lies under it.
					g.FillEllipse(brWhite, rectNote)
					g.DrawEllipse(penRed, rectNote)
					Dim fntNote As New Font("Arial", 8 * iDenominator, FontStyle.Bold)
					g.DrawString(aFootNote(i).sText, fntNote, brText, rectNote, sfCenter)
					fntNote.Dispose()
				Else
					iFtIndex = aFootNote(i).iIndex
					rectNote.X = aFootNote(i).x
					rectNote.Y = aFootNote(i).y
					rectNote.Width = aFillText(iFtIndex).rect.Width
					rectNote.Height = aFillText(iFtIndex).rect.Height
					g.FillEllipse(brWhite, rectNote)
					g.DrawEllipse(penRed, rectNote)
					' The font is a third of the linked field's font size, so a 12-point field
					' gives a 4-point label.
					Dim fntSmall As New Font(mFont(aFillText(iFtIndex).iFontIndex).FontName, mFont(aFillText(iFtIndex).iFontIndex).Size / 3, mFont(aFillText(iFtIndex).iFontIndex).Style)
					g.DrawString(aFillText(iFtIndex).DefaultText, fntSmall, brText, rectNote, sfCenter)
					fntSmall.Dispose()
				End If
			End If
		Next
		' The pen, brushes and format are shared by every note and released once after the loop;
		' the per-note fonts are released inside it.
		penRed.Dispose()
		brWhite.Dispose()
		brText.Dispose()
		sfCenter.Dispose()
	End Sub
#End Region
#Region "Loading and Saving Data"
	Public Sub LoadXMLData(ByVal sXML As String, ByVal ReloadDataNodes As Boolean)
		Dim xNodeReader As XmlNodeReader = Nothing
		Dim domData As New XmlDocument
		' With no resolver, the parser does not fetch external resources the XML refers to.
		domData.XmlResolver = Nothing
		Try
			' If the text is not well-formed XML, the method returns before any state is touched.
			domData.LoadXml(sXML)
		Catch ex As Exception
			Exit Sub
		End Try
		Dim xnl As XmlNodeList
		Dim xn As XmlNode
		Dim xnRoot As XmlNode
		Dim xnPageData As XmlNode
		Dim xnlPages As XmlNodeList
		Dim iPage As Integer
		If ReloadDataNodes Then
			Try
				' The case-insensitive text search decides whether the Data nodes sit under an
				' axml or ofml root or at document level.
				If InStr(sXML, "<axml>", CompareMethod.Text) > 0 Then
					xn = domData.SelectSingleNode("axml")
					If xn Is Nothing Then xn = domData.SelectSingleNode("ofml")
					xnl = xn.SelectNodes("Data")
				Else
					xnl = domData.SelectNodes("Data")
				End If
				' m_PageNumber is one-based, so page 1 reads xnl(0). If anything in this selection
				' throws, the outer Catch reads the whole document instead.
				xNodeReader = New XmlNodeReader(xnl(m_PageNumber - 1))
				Try
					'copy the data nodes into the matching pages of the form document
					xnRoot = domDoc.SelectSingleNode("axml")
					If xnRoot Is Nothing Then xnRoot = domDoc.SelectSingleNode("ofml")
					xnlPages = xnRoot.SelectNodes("page")
					For iPage = 0 To xnlPages.Count - 1
						Try
							xnPageData = xnlPages(iPage).SelectSingleNode("Data")
							If Not xnPageData Is Nothing Then xnlPages(iPage).RemoveChild(xnPageData)
							' Pages and Data nodes are matched by position, so page n receives
							' Data node n. ImportNode is needed because a node owned by domData
							' cannot be appended to domDoc directly.
							xnPageData = domDoc.ImportNode(xnl(iPage), True)
							xnlPages(iPage).AppendChild(xnPageData)
						Catch ex As Exception

						End Try
					Next
				Catch ex As Exception

				End Try
			Catch ex As Exception
				'unknown why the above selectnodes statement will
				'generate an exception so it dumps you into here
				xNodeReader = New XmlNodeReader(domData)
			End Try 'try-catch if no data node in SXML
		Else
			'if just get form elements xnodereader = domdoc
			xNodeReader = New XmlNodeReader(domData)
		End If


		' Each pass reads one node and dispatches on its name alone, so the element types handled
		' below share one loop.
		With xNodeReader
			Do While Not .ReadState = ReadState.EndOfFile
				.Read()
				If .Name = "fastink" Then
					' Slot 0 is a placeholder; each fastink element is appended at UBound + 1.
					If aFastStrokes Is Nothing Then ReDim aFastStrokes(0)
					Dim sFTI As String
					sFTI = .GetAttribute("ftindex")
					' A missing or non-numeric ftindex skips the element entirely.
					If IsNumeric(sFTI) Then
						Dim uFS As Integer
						uFS = UBound(aFastStrokes) + 1
						ReDim Preserve aFastStrokes(uFS)
						aFastStrokes(uFS).FillTextIndex = CInt(sFTI)
						Dim sStrokes As String
						sStrokes = .ReadString()
						Dim barStrokes() As Byte = Convert.FromBase64String(sStrokes)
						Dim inkStrokes As New Ink
						inkStrokes.Load(barStrokes)
						aFastStrokes(uFS).FastInk = inkStrokes.Clone
						Dim daAll As New Microsoft.Ink.DrawingAttributes(Color.Black)
						' After loading, every stroke in the stored clone is redrawn in black,
						' whatever colour it was saved in.
						aFastStrokes(uFS).FastInk.Strokes.ModifyDrawingAttributes(daAll)
					End If
				End If
				' The name attribute picks which ink object receives the strokes. Unknown names go
				' to Panel1, which is ink-enabled first.
				If .Name = "ink" Then
					Dim sName As String
					Dim sInk As String
					sName = .GetAttribute("name")
					sInk = .ReadString  'now get ink strokes from element
					' The text is decoded before the name is checked, so malformed base64 raises a
					' FormatException out of this method.
					Dim barArray() As Byte = Convert.FromBase64String(sInk)
					Select Case sName
						Case "signature"
							Dim inkSig As New Ink
							inkSig.Load(barArray)
							SigInk = inkSig
						Case "task"
							Dim inkTask As New Ink
							inkTask.Load(barArray)
							TaskInk = inkTask
						Case "drawing"
							Dim inkDrawing As New Ink
							inkDrawing.Load(barArray)
							DrawingInk = inkDrawing
						Case "fyi"
							Dim inkFYI As New Ink
							inkFYI.Load(barArray)
							FYIInk = inkFYI
						Case "hilighter"
							Dim inkHiLighter As New Ink
							inkHiLighter.Load(barArray)
							HiLighter = inkHiLighter
						Case "corrections"
							Dim inkCorrections As New Ink
							inkCorrections.Load(barArray)
							CorrectionInk = inkCorrections
						Case "fast"
							Dim inkFast As New Ink
							inkFast.Load(barArray)
							FastInk = inkFast
						Case Else
							Try
								Me.Panel1.InkEnabled = True
								Dim inkNew As New Ink
								inkNew.Load(barArray)
								Me.Panel1.Ink = inkNew
							Catch ex As Exception
								Dim numW As Integer
								numW = 9
							End Try
					End Select
					barArray = Nothing
					sName = Nothing
					sInk = Nothing
				End If
				If .Name = "graphic" Then
					Dim sIndex As Integer
					Dim sFormat As String
					Dim sImage As String
					' The index attribute selects the aImage slot. The decoded image is cloned
					' into that slot, and the clone is kept while the original is disposed.
					sIndex = CInt(.GetAttribute("index"))
					sFormat = .GetAttribute("format")
					sImage = .ReadString
					If Len(sImage) > 0 Then
						Dim barArray() As Byte = Convert.FromBase64String(sImage)
						Dim mstream As New IO.MemoryStream(barArray)
						Dim img As Image = Image.FromStream(mstream)
						Try
							aImage(sIndex).Image = img.Clone
							img.Dispose()
						Catch ex As Exception

						End Try
						aImage(sIndex).Dynamic = False
					End If
				End If
				' Converted coordinates are scaled, so x = 10 with iDenominator = 2 is stored as
				' 20. The slot is appended before any conversion, so a failed conversion leaves a
				' default-valued note behind.
				If .Name = "ftnote" Then
					Try
						If aFootNote Is Nothing Then ReDim aFootNote(0)
						Dim uFn As Integer
						uFn = UBound(aFootNote) + 1
						ReDim Preserve aFootNote(uFn)
						aFootNote(uFn).x = CSng(.GetAttribute("x"))
						aFootNote(uFn).x *= iDenominator
						aFootNote(uFn).y = CSng(.GetAttribute("y"))
						aFootNote(uFn).y *= iDenominator
						aFootNote(uFn).iIndex =  _
							CInt(.GetAttribute("index"))
					Catch ex As Exception

					End Try
				End If
				If .Name = "d" Then
					Dim sCode As String
					Dim sValue As String
					Dim iTxtBoxIndex As Integer
					Try
						' GetAttribute returns Nothing for a missing attribute; appending an empty
						' string turns that into an empty string.
						sCode = .GetAttribute("c") & ""  'hold on to ink specific code here!!
						sValue = .GetAttribute("v") & ""    'get the attribute value

						' The id attribute picks the aFillText entry that receives the code and
						' value.
						iTxtBoxIndex = CInt(.GetAttribute("id"))

						aFillText(iTxtBoxIndex).sCode = sCode
						aFillText(iTxtBoxIndex).sText = sValue

						'ok we have the data now lets check the control type
						'and do the data load if appropriate types
						Select Case aFillText(iTxtBoxIndex).oControlType
							Case ClientAssembly.eControlType.oDate

							Case ClientAssembly.eControlType.oPersonnel, ClientAssembly.eControlType.oCaseMNI

						End Select
					Catch ex As Exception

					End Try
				End If
				If .Name = "axml" Then
					Dim p_id As String
					Dim p_pagetypeid As String
					Try
						p_id = .GetAttribute("id")
					Catch ex As Exception
						p_id = "0"
					End Try
					Try
						p_pagetypeid = .GetAttribute("pagetypeid")
					Catch ex As Exception
						p_pagetypeid = "0"
					End Try
				End If
				' Reads forward to the next node named table, so nodes inside a table are not
				' handled by the outer dispatch. A non-numeric tid or maxrows throws.
				If .Name = "table" Then
					Dim iTableID As Integer
					Dim iMaxRows As Integer
					Dim i As Integer
					iTableID = CInt(.GetAttribute("tid"))
					iMaxRows = CInt(.GetAttribute("maxrows"))
					i = 0
					Do While .ReadState <> ReadState.EndOfFile
						.Read()
						If .Name = "table" Then Exit Do
					Loop
				End If
			Loop
		End With
		' These run only after the whole document has been read, so they see the loaded aFillText
		' data.
		GetInkEditText()
		PrefillData()
	End Sub

	Sub PrefillData()

	End Sub


#End Region
#Region "New Printing"
	''' <summary>
	''' Draws s as bars spanning the height of aFillText(i).rect, starting at its left edge. An
	''' empty s draws nothing, and characters missing from the table are skipped.
	''' </summary>
	Public Sub DrawBarCode(ByVal i As Integer, ByVal s As String, ByVal g As Graphics)
		Dim iChar As Integer
		Dim iBar As Integer
		Dim penNarrow As New Pen(Color.Black, 1 * iDenominator)
		Dim sPattern As String
		Dim penWide As New Pen(Color.Black, 3 * iDenominator)
		Dim sngX As Single
		Dim sngTop As Single
		Dim sngBottom As Single
		If Len(s) = 0 Then

		Else
			sngX = aFillText(i).rect.X
			sngTop = aFillText(i).rect.Y
			sngBottom = aFillText(i).rect.Y + aFillText(i).rect.Height
			' The asterisks add start and stop characters, and upper-casing lets lower-case
			' letters match the table.
			s = "*" & s & "*"
			s = UCase(s)
			For iChar = 0 To Len(s) - 1
				'Code 39 pattern of narrow and wide elements
				Select Case s.Chars(iChar)
					Case "0"c
						sPattern = "nnnwwnwnn"
					Case "1"c
						sPattern = "wnnwnnnnw"
					Case "2"c
						sPattern = "nnwwnnnnw"
					Case "3"c
						sPattern = "wnwwnnnnn"
					Case "4"c
						sPattern = "nnnwwnnnw"
					Case "5"c
						sPattern = "wnnwwnnnn"
					Case "6"c
						sPattern = "nnwwwnnnn"
					Case "7"c
						sPattern = "nnnwnnwnw"
					Case "8"c
						sPattern = "wnnwnnwnn"
					Case "9"c
						sPattern = "nnwwnnwnn"
					Case "A"c
						sPattern = "wnnnnwnnw"
					Case "B"c
						sPattern = "nnwnnwnnw"
					Case "C"c
						sPattern = "wnwnnwnnn"
					Case "D"c
						sPattern = "nnnnwwnnw"
					Case "E"c
						sPattern = "wnnnwwnnn"
					Case "F"c
						sPattern = "nnwnwwnnn"
					Case "G"c
						sPattern = "nnnnnwwnw"
					Case "H"c
						sPattern = "wnnnnwwnn"
					Case "I"c
						sPattern = "nnwnnwwnn"
					Case "J"c
						sPattern = "nnnnwwwnn"
					Case "K"c
						sPattern = "wnnnnnnww"
					Case "L"c
						sPattern = "nnwnnnnww"
					Case "M"c
						sPattern = "wnwnnnnwn"
					Case "N"c
						sPattern = "nnnnwnnww"
					Case "O"c
						sPattern = "wnnnwnnwn"
					Case "P"c
						sPattern = "nnwnwnnwn"
					Case "Q"c
						sPattern = "nnnnnnwww"
					Case "R"c
						sPattern = "wnnnnnwwn"
					Case "S"c
						sPattern = "nnwnnnwwn"
					Case "T"c
						sPattern = "nnnnwnwwn"
					Case "U"c
						sPattern = "wwnnnnnnw"
					Case "V"c
						sPattern = "nwwnnnnnw"
					Case "W"c
						sPattern = "wwwnnnnnn"
					Case "X"c
						sPattern = "nwnnwnnnw"
					Case "Y"c
						sPattern = "wwnnwnnnn"
					Case "Z"c
						sPattern = "nwwnwnnnn"
					Case "-"c
						sPattern = "nwnnnnwnw"
					Case "."c
						sPattern = "wwnnnnwnn"
					Case " "c
						sPattern = "nwwnnnwnn"
					Case "*"c
						sPattern = "nwnnwnwnn"
					Case "$"c
						sPattern = "nwnwnwnnn"
					Case "/"c
						sPattern = "nwnwnnnwn"
					Case "+"c
						sPattern = "nwnnnwnwn"
					Case "%"c
						sPattern = "nnnwnwnwn"
					Case Else
						Continue For
				End Select
				' Pattern positions 1, 3, 5 and 7 are bars and 2, 4, 6 and 8 are gaps. Bars are
				' centred by advancing half their width before and after the line: 1.1 in total
				' for narrow and 3.1 for wide, while gaps are 1 or 3, all times iDenominator.
				For iBar = 1 To 7 Step 2
					If Mid(sPattern, iBar, 1) = "n" Then
						sngX = sngX + 0.55 * iDenominator
						g.DrawLine(penNarrow, sngX, sngTop, sngX, sngBottom)
						sngX = sngX + 0.55 * iDenominator
					Else
						sngX = sngX + 1.55 * iDenominator
						g.DrawLine(penWide, sngX, sngTop, sngX, sngBottom)
						sngX = sngX + 1.55 * iDenominator
					End If
					If Mid(sPattern, iBar + 1, 1) = "n" Then
						sngX += 1 * iDenominator
					Else
						sngX += 3 * iDenominator
					End If
				Next
				' The ninth element is the last bar, and its trailing advance also leaves the gap
				' before the next character. For "*" at iDenominator = 1 the loop advances 14.4
				' and this bar 2.54, so the character is 16.94 wide.
				If Mid(sPattern, 9, 1) = "n" Then
					sngX = sngX + 0.55 * iDenominator
					g.DrawLine(penNarrow, sngX, sngTop, sngX, sngBottom)
					sngX = sngX + 1.99 * iDenominator
				Else
					sngX = sngX + 1.55 * iDenominator
					g.DrawLine(penWide, sngX, sngTop, sngX, sngBottom)
					sngX = sngX + 2.99 * iDenominator
				End If
			Next
		End If
		penNarrow.Dispose()
		penWide.Dispose()
	End Sub
#End Region
	''' <summary>
	''' Visits every aFillText entry from index 0, unlike the footnote loop, and picks out
	''' multi-line text entries by oControlType to read their inkIndex.
	''' </summary>
	Public Sub GetInkEditText()
		Dim i As Integer
		Dim iInkIndex As Integer
		For i = 0 To UBound(aFillText)
			If aFillText(i).oControlType = ClientAssembly.eControlType.oMultiLineText Then
				iInkIndex = aFillText(i).inkIndex
			End If
		Next
	End Sub
End Class
