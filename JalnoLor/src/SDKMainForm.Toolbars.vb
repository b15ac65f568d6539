Option Compare Text
Imports System.IO
Imports Microsoft.Ink

''' <summary>
''' The top toolbar (ToolBar1), the drawing toolbar (tbDrawing) and the drop-down menus of their
''' buttons. Toolbar buttons are told apart by their Tag; the host hears ButtonPreClicked (which
''' may cancel) and ButtonPostClicked with it.
''' </summary>
Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>The shape the drawing toolbar turns each new stroke into ("Free Hand" keeps it).</summary>
    Private DrawingShape As String = "Free Hand"

    ''' <summary>
    ''' Routes clicks from the top toolbar, the drawing toolbar and their drop-down menus to actions
    ''' on the open form held in MYfrmxml, choosing the action by each button's Tag text. Every
    ''' toolbar click is wrapped by ABC.ButtonPreClickEvent, which can cancel it, and
    ''' ABC.ButtonPostClickEvent. Actions that touch the form go through FormButton or
    ''' DrawingButton, and those are reached only after MYfrmxml is checked. Pen changes funnel into
    ''' SetPen and entry-mode changes into SetEntryMode. A drawing tool stores its name in
    ''' DrawingShape and hooks DrawingStroke, which swaps each finished stroke for that shape.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Dim bCancel As Boolean
        ' Joining with "" turns a missing Tag into an empty string, which matches no named case
        ' and falls to Case Else.
        Dim sTag As String = e.Button.Tag & ""
        ' If the pre-click call leaves bCancel True, the click ends here and the post-click call
        ' below is skipped as well.
        ABC.ButtonPreClickEvent(sTag, bCancel)
        If bCancel Then Exit Sub
        Select Case sTag
            Case "Form Windows"
                ' The first argument is the opposite of the file-system panel's current
                ' visibility, so each click asks for the other state.
                FavoriteFormWindows(Not PanelFileSystem.Visible, False, False)
            Case "HideTrees"
                FavoriteFormWindows(False, False, False)
            Case "FolderSearch"
                Dim frm As New frmFolderSearch
                frm.myMDIForm = Me
                frm.Show()
            Case "Phrases"
                ShowPhrases(Not mnuCommonPhrases.Checked)
            Case "FavoriteForm", "FavoriteForm1", "FavoriteForm2", "FavoriteForm3", "FavoriteForm4"
                ' "FavoriteForm" is 12 characters, so Mid from 13 gives "" for the plain button
                ' and "1" to "4" for the others. "FavoriteForm3" reads the setting Form3. If no
                ' file exists at the stored path, including an empty setting, SetFavoriteForm is
                ' called with that same suffix.
                Dim sFile As String = GetSetting("JalnoLor", "FavoriteForms", "Form" & Mid(sTag, 13), "")
                If File.Exists(sFile) Then OpenTemplate(sFile, "") Else SetFavoriteForm(Mid(sTag, 13))
            Case "FormDesigner"
                mnuPageBuilder2_Click(mnuPageBuilder2, e)
            Case "Billing"
                LoadDataToQuickBooks()
            Case "BatchProcess"
                mnuBatchProcessor_Click(mnuBatchProcessor, e)
            Case "Back"
                GoBack()
            Case "FlipPlan"
                ' Pushed is the toggle button's state after the click, so the drawing toolbar is
                ' shown exactly while FlipPlan is down.
                tbDrawing.Visible = e.Button.Pushed
            Case "Confidence"
                mnuViewConfidence.Checked = e.Button.Pushed
                If MYfrmxml IsNot Nothing Then MYfrmxml.RefreshForm()
            Case Else
                ' With no form open these tags do nothing, but the post-click event below still
                ' fires.
                If MYfrmxml IsNot Nothing Then FormButton(sTag, e.Button)
        End Select
        ' Fires for every tag not cancelled above, whether or not any case matched it.
        ABC.ButtonPostClickEvent(sTag)
    End Sub

    ''' <summary>The ToolBar1 buttons that work on the open form.</summary>
    Private Sub FormButton(ByVal sTag As String, ByVal btn As ToolBarButton)
        ' Both callers check that MYfrmxml is set before calling, so the cases below use it
        ' without a null check.
        Select Case sTag
            Case "Save"
                SaveTheForm(MYfrmxml)
            Case "SaveClear"
                SaveTheForm(MYfrmxml)
                ' The form is cleared only if it is no longer marked dirty after the save, so a
                ' form still flagged dirty keeps its entries.
                If Not MYfrmxml.bDirty Then MYfrmxml.ClearForm(True)
            Case "ClearForm"
                MYfrmxml.ClearForm(True)
            Case "HiLighter"
                ' Pushed gives a yellow pen 8 wide with transparency 160 of 255; released goes
                ' back to black, width 2, opaque.
                SetPen(IIf(btn.Pushed, Color.Yellow, Color.Black), IIf(btn.Pushed, 8, 2), IIf(btn.Pushed, 160, 0))
                MYfrmxml.InkMode = IIf(btn.Pushed, ClientAssembly.Ink_Mode.HiLighter, ClientAssembly.Ink_Mode.FastEntry)
            Case "Signature"
                MYfrmxml.InkMode = IIf(btn.Pushed, ClientAssembly.Ink_Mode.Signature, ClientAssembly.Ink_Mode.FastEntry)
            Case "EditTicket"
                mnuShowEditPanel_Click(mnuShowEditPanel, EventArgs.Empty)
            Case "InkMode"
                ' InkMode and KeyBoard are opposite toggles: pushing InkMode gives FastEntry and
                ' releasing it gives KeyBoard, and KeyBoard works the other way round.
                SetEntryMode(IIf(btn.Pushed, ClientAssembly.Ink_Mode.FastEntry, ClientAssembly.Ink_Mode.KeyBoard))
            Case "KeyBoard"
                SetEntryMode(IIf(btn.Pushed, ClientAssembly.Ink_Mode.KeyBoard, ClientAssembly.Ink_Mode.FastEntry))
            Case "Search"
                ' With no table loaded, the FolderSearch button is fed back through
                ' ToolBar1_ButtonClick, so its own pre- and post-click events run as for a real
                ' click.
                If MYfrmxml.aTable Is Nothing Then ToolBar1_ButtonClick(ToolBar1, New ToolBarButtonClickEventArgs(FolderSearch)) Else SearchForData()
            Case "PrintPage"
                PrintForm()
            Case "Return"
                If MYfrmxml.oCallingForm IsNot Nothing Then MYfrmxml.btnSaveReturn.PerformClick()
            Case "Send"
                ' The first checked format wins. SendAs_Click keeps these items exclusive, and Act
                ' Ink has no branch of its own, so it takes the final Else.
                If mnuSendAsImage.Checked Then
                    EmailAs(".jpg")
                ElseIf mnuSendAsPDF.Checked Then
                    EmailAs(".pdf")
                ElseIf mnuSendAllAaPDFPaskage.Checked Then
                    SendEmailAsPDFPackage("", "", "", "", False)
                Else
                    SendEmail(DocumentName())
                End If
            Case "InkToText"
                InkToText()
            Case "TextToInk"
                MYfrmxml.InkMode = IIf(btn.Pushed, ClientAssembly.Ink_Mode.TextToInk, ClientAssembly.Ink_Mode.FastEntry)
            Case "Night"
                MYfrmxml.Panel1.BackColor = IIf(btn.Pushed, Color.DimGray, Color.White)
                MYfrmxml.Panel1.Refresh()
            Case "Eraser"
                MYfrmxml.Panel1.EditingMode = IIf(btn.Pushed, InkOverlayEditingMode.Delete, InkOverlayEditingMode.Ink)
            Case "PenColor"
                ' Resets the colour to black and transparency to 0 while keeping the current
                ' width.
                SetPen(Color.Black, MYfrmxml.Panel1.DefaultDrawingAttributes.Width, 0)
            Case "FullScreen"
                FullScreenExpand()
            Case "AutoIncrement"
                MYfrmxml.InkMode = IIf(btn.Pushed, ClientAssembly.Ink_Mode.AutoIncrement, ClientAssembly.Ink_Mode.FastEntry)
            Case "Formula"
                MYfrmxml.RunButtonScript()
            Case "CloseTheForm"
                MYfrmxml.Close()
        End Select
    End Sub

    ''' <summary>Pen or keyboard entry on the open form.</summary>
    Private Sub SetEntryMode(ByVal eMode As ClientAssembly.Ink_Mode)
        If MYfrmxml Is Nothing Then Exit Sub
        ' KeyboardMode is True only for the KeyBoard mode; every other mode turns it off.
        MYfrmxml.KeyboardMode = (eMode = ClientAssembly.Ink_Mode.KeyBoard)
        MYfrmxml.InkMode = eMode
        tbKeyBoard.Pushed = MYfrmxml.KeyboardMode
        ' For InputPanel, Recognize or Drawing, both tbKeyBoard and btnFastEntry end up released.
        btnFastEntry.Pushed = (eMode = ClientAssembly.Ink_Mode.FastEntry)
    End Sub

    ''' <summary>The pen the open form writes with (colour, width, transparency 0-255).</summary>
    Private Sub SetPen(ByVal c As Color, ByVal sWidth As Single, ByVal iTransparency As Integer)
        If MYfrmxml Is Nothing Then Exit Sub
        With MYfrmxml.Panel1.DefaultDrawingAttributes
            .Color = c
            .Width = sWidth
            ' Height is set equal to width so the pen tip keeps the same size in both directions.
            .Height = sWidth
            ' CByte throws for values outside 0 to 255; the callers in this class pass 0, 160 or
            ' an existing Transparency value.
            .Transparency = CByte(iTransparency)
        End With
    End Sub

    ''' <summary>Recognizes the ink written in each field into its text.</summary>
    Private Sub InkToText()
        For i As Integer = 0 To UBound(MYfrmxml.aFillText)
            ' HitTest with 50 collects strokes at least half inside the field's rectangle, so ink
            ' that mostly spills over from a neighbouring field is left out.
            Dim st As Strokes = MYfrmxml.Panel1.Ink.HitTest(Rectangle.Round(MYfrmxml.aFillText(i).rect), 50)
            ' Fields with no ink over them are skipped, so their existing text is not overwritten.
            If st.Count > 0 Then MYfrmxml.DoReco(i, st)
        Next
    End Sub

#Region "Drop-down menus of ToolBar1"
    Private Sub SaveMode_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAutoSave.Click, mnuManualSave.Click
        MenuCommand(sender, Sub()
                                ' Auto and manual save act as a radio pair; only auto's state is
                                ' saved, as the string "True" or "False".
                                mnuAutoSave.Checked = sender Is mnuAutoSave
                                mnuManualSave.Checked = sender Is mnuManualSave
                                SaveSetting("JalnoLor", "Options", "AutoSave", CStr(mnuAutoSave.Checked))
                            End Sub)
    End Sub

    Private Sub EntryMode_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFastEntry.Click, mnuInputPanel.Click, mnuKeyboard.Click, mnuOutsideBox.Click
        MenuCommand(sender, Sub()
                                For Each oItem As MenuItem In New MenuItem() {mnuFastEntry, mnuInputPanel, mnuKeyboard, mnuOutsideBox}
                                    oItem.Checked = oItem Is sender
                                Next
                                Select Case True
                                    Case sender Is mnuFastEntry : SetEntryMode(ClientAssembly.Ink_Mode.FastEntry)
                                    Case sender Is mnuInputPanel : SetEntryMode(ClientAssembly.Ink_Mode.InputPanel)
                                    Case sender Is mnuKeyboard : SetEntryMode(ClientAssembly.Ink_Mode.KeyBoard)
                                    ' The outside-box item selects the Recognize mode.
                                    Case sender Is mnuOutsideBox : SetEntryMode(ClientAssembly.Ink_Mode.Recognize)
                                End Select
                            End Sub)
    End Sub

    Private Sub PenColor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRedPen.Click, mnuBluePen.Click, mnuCyanPen.Click
        MenuCommand(sender, Sub()
                                Dim c As Color = IIf(sender Is mnuRedPen, Color.Red, IIf(sender Is mnuBluePen, Color.Blue, Color.DeepSkyBlue))
                                If MYfrmxml IsNot Nothing Then SetPen(c, MYfrmxml.Panel1.DefaultDrawingAttributes.Width, 0)
                            End Sub)
    End Sub

    Private Sub PenThickness_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPoint10.Click, mnuPoint20.Click, mnuPoint30.Click, mnuPoint40.Click, mnuPoint50.Click, mnuPointCustom.Click
        MenuCommand(sender, Sub()
                                If MYfrmxml Is Nothing Then Exit Sub
                                ' Points 10 to 50 map to widths 1 to 5; for example mnuPoint30 is
                                ' at index 2, giving 3. The custom item is not in the array, so
                                ' IndexOf gives -1 and the width becomes 0.
                                Dim sWidth As Single = Array.IndexOf(New MenuItem() {mnuPoint10, mnuPoint20, mnuPoint30, mnuPoint40, mnuPoint50}, sender) + 1
                                ' A cancelled or non-numeric entry gives Val 0, and 0 or a
                                ' negative width changes nothing below.
                                If sWidth = 0 Then sWidth = Val(InputBox("Pen width in pixels:", sender.Text, CStr(MYfrmxml.Panel1.DefaultDrawingAttributes.Width)))
                                If sWidth > 0 Then SetPen(MYfrmxml.Panel1.DefaultDrawingAttributes.Color, sWidth, MYfrmxml.Panel1.DefaultDrawingAttributes.Transparency)
                            End Sub)
    End Sub

    Private Sub Rotate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAdd1.Click, mnuAdd5.Click, mnuAdd10.Click, mnuAdd20.Click, mnuAdd45.Click, mnuAdd90.Click, mnuMinus1.Click, mnuMinus5.Click, mnuMinus10.Click, mnuMinus20.Click, mnuMinus45.Click, mnuMinus90.Click
        ' The angle is read from the item's text: with "+" removed, Val takes the leading number,
        ' so "+45" gives 45 and "-10" gives -10.
        MenuCommand(sender, Sub() RotateInk(Val(Replace(sender.Text, "+", ""))))
    End Sub

    Private Sub Mirror_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHorzMirror.Click, mnuVertMirror.Click
        MenuCommand(sender, Sub()
                                Dim r As Rectangle = InkToTransform().GetBoundingBox()
                                Dim bHorz As Boolean = sender Is mnuHorzMirror
                                ' Horizontal mirroring maps x to 2X+W-x, so with X=10 and W=20,
                                ' x=10 becomes 30 and x=30 becomes 10, and the bounds stay where
                                ' they were. Vertical mirroring does the same with Y and the
                                ' height.
                                TransformInk(New Drawing2D.Matrix(IIf(bHorz, -1, 1), 0, 0, IIf(bHorz, 1, -1), IIf(bHorz, 2 * r.X + r.Width, 0), IIf(bHorz, 0, 2 * r.Y + r.Height)))
                            End Sub)
    End Sub

    ''' <summary>The selected strokes of the open form, else all its strokes.</summary>
    Private Function InkToTransform() As Strokes
        If MYfrmxml Is Nothing Then Return New Strokes
        If MYfrmxml.Panel1.Selection.Count > 0 Then Return MYfrmxml.Panel1.Selection
        Return MYfrmxml.Panel1.Ink.Strokes
    End Function

    ''' <summary>Turns the ink by fAngle degrees about its centre.</summary>
    Private Sub RotateInk(ByVal fAngle As Single)
        Dim r As Rectangle = InkToTransform().GetBoundingBox()
        Dim m As New Drawing2D.Matrix
        ' The rotation centre is the middle of the same strokes' bounding box, so the ink turns in
        ' place rather than about the origin.
        m.RotateAt(fAngle, New PointF(r.X + r.Width / 2.0F, r.Y + r.Height / 2.0F))
        TransformInk(m)
    End Sub

    Private Sub TransformInk(ByVal m As Drawing2D.Matrix)
        ' InkToTransform is called again here; it returns the same strokes the caller measured, as
        ' long as the selection has not changed in between.
        For Each st As Stroke In InkToTransform()
            Dim pts() As Point = st.GetPoints()
            m.TransformPoints(pts)
            For i As Integer = 0 To pts.Length - 1
                ' Each transformed point is written back to its stroke one at a time.
                st.SetPoint(i, pts(i))
            Next
        Next
        ' Checked after the loop because, with no form, InkToTransform returned nothing to loop
        ' over.
        If MYfrmxml Is Nothing Then Exit Sub
        MYfrmxml.bDirty = True
        MYfrmxml.Panel1.Invalidate()
    End Sub

    Private Sub mnuAppendNewInk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAppendNewInk.Click
        MenuCommand(sender, Sub() ToggleItem(sender))
    End Sub

    Private Sub mnuTextToInk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuTextToInk.Click
        MenuCommand(sender, Sub() If MYfrmxml IsNot Nothing Then MYfrmxml.InkMode = ClientAssembly.Ink_Mode.TextToInk)
    End Sub

    ''' <summary>Marks the current field's ink as unrecognizable: its text is cleared, the ink stays.</summary>
    Private Sub mnuUnrecognizable_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuUnrecognizable.Click
        MenuCommand(sender, Sub()
                                ' A CurrentIndex below 0 means no field is current, so there is
                                ' nothing to mark.
                                If MYfrmxml Is Nothing OrElse MYfrmxml.CurrentIndex < 0 Then Exit Sub
                                MYfrmxml.aFillText(MYfrmxml.CurrentIndex).sText = ""
                                MYfrmxml.aFillText(MYfrmxml.CurrentIndex).HasInk = 1
                                MYfrmxml.RefreshForm()
                            End Sub)
    End Sub

    Private Sub mnuToggleAutoNumber_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuToggleAutoNumber.Click
        MenuCommand(sender, Sub() ToggleItem(sender))
    End Sub

    Private Sub mnuToggleEraser_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuToggleEraser.Click
        MenuCommand(sender, Sub() mnuAutoEraser.Checked = ToggleItem(sender))
    End Sub

    Private Sub cmSendOutLook_Popup(ByVal sender As Object, ByVal e As EventArgs) Handles cmSendOutLook.Popup
        Dim x As Boolean
        ' If the pre-popup call sets x, the items keep their previous Enabled states and the
        ' post-popup call is skipped.
        ABC.MenuPrePopupSub("Send", x)
        If x Then Exit Sub
        For Each oItem As MenuItem In cmSendOutLook.MenuItems
            oItem.Enabled = MYfrmxml IsNot Nothing
        Next
        ABC.MenuPostPopupSub("Send")
    End Sub

    ''' <summary>Send as ...: the format the Send button mails in; the form is sent in it now.</summary>
    Private Sub SendAs_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSendAsActInk.Click, mnuSendAsImage.Click, mnuSendAsPDF.Click
        MenuCommand(sender, Sub()
                                ' The package item belongs to the same exclusive group, so picking
                                ' one of these three unchecks it.
                                For Each oItem As MenuItem In New MenuItem() {mnuSendAsActInk, mnuSendAsImage, mnuSendAsPDF, mnuSendAllAaPDFPaskage}
                                    oItem.Checked = oItem Is sender
                                Next
                                ' The checks are set first, so the Send case picks up the format
                                ' just chosen and sends in it at once.
                                If MYfrmxml IsNot Nothing Then FormButton("Send", Send)
                            End Sub)
    End Sub
#End Region

#Region "Drawing toolbar"
    Private Sub tbDrawing_ButtonClick(ByVal sender As Object, ByVal e As ToolBarButtonClickEventArgs) Handles tbDrawing.ButtonClick
        Dim bCancel As Boolean
        Dim sTag As String = e.Button.Tag & ""
        ABC.ButtonPreClickEvent(sTag, bCancel)
        If bCancel Then Exit Sub
        ' Shapes and Grid work with no form open; every other tag needs MYfrmxml.
        If sTag = "Shapes" Then
            mnuHideLibrary_Click(mnuHideLibrary, e)
        ElseIf sTag = "Grid" Then
            mnuShowGrid.Checked = e.Button.Pushed
        ElseIf MYfrmxml IsNot Nothing Then
            DrawingButton(sTag, e.Button)
        End If
        ABC.ButtonPostClickEvent(sTag)
    End Sub

    Private Sub DrawingButton(ByVal sTag As String, ByVal btn As ToolBarButton)
        Dim pnl As InkPicture = MYfrmxml.Panel1
        Dim da As DrawingAttributes = pnl.DefaultDrawingAttributes
        Select Case sTag
            Case "Select", "Eraser", "Text", "Free Hand", "Straight", "Rectangles", "Circles", "Arrow", "DotToDot"
                For Each b As ToolBarButton In New ToolBarButton() {btnSelect, tbEraser, tbText, btnFree, btnStraight, btnRectangles, btnCircles, btnArrow, btnDotToDot}
                    b.Pushed = b Is btn
                Next
                ' Select gives selection mode, Eraser gives stroke deletion, and every other tool
                ' draws ink.
                pnl.EditingMode = IIf(sTag = "Select", InkOverlayEditingMode.Select, IIf(sTag = "Eraser", InkOverlayEditingMode.Delete, InkOverlayEditingMode.Ink))
                SetEntryMode(IIf(sTag = "Text", ClientAssembly.Ink_Mode.KeyBoard, ClientAssembly.Ink_Mode.Drawing))
                DrawingShape = sTag
                ' Removing before adding keeps exactly one DrawingStroke handler attached however
                ' often a tool is clicked. It stays attached for non-shape tools, where
                ' DrawingStroke exits without changing anything.
                RemoveHandler pnl.Stroke, AddressOf DrawingStroke
                AddHandler pnl.Stroke, AddressOf DrawingStroke
            Case "PenThickness", "Small"
                ' Small sets width 1 and PenThickness sets 5; colour and transparency are kept.
                SetPen(da.Color, IIf(sTag = "Small", 1, 5), da.Transparency)
            Case "Colors"
                Dim dlg As New ColorDialog
                dlg.Color = da.Color
                If dlg.ShowDialog() = DialogResult.OK Then SetPen(dlg.Color, da.Width, 0)
            Case "SaveInk"
                Dim sName As String = InputBox("Name of the shape:", "Save Ink")
                ' A cancelled InputBox returns an empty name, so nothing is saved.
                If sName <> "" Then MYfrmxml.SaveShape(sName)
            Case "Join"
                If pnl.Selection.Count < 2 Then Exit Sub
                Dim pts As New List(Of Point)
                For Each st As Stroke In pnl.Selection
                    ' Points are joined in selection order, so the new stroke runs straight from
                    ' the end of one stroke to the start of the next.
                    pts.AddRange(st.GetPoints())
                Next
                pnl.Ink.DeleteStrokes(pnl.Selection)
                pnl.Selection = New Strokes
                pnl.Selection.Add(pnl.Ink.CreateStroke(pts.ToArray()))
                MYfrmxml.bDirty = True
                pnl.Invalidate()
            Case "Rotate"
                RotateInk(90)
            Case "Cut"
                ' Deletes the selection outright; no copy of it is kept here.
                pnl.Ink.DeleteStrokes(pnl.Selection)
                pnl.Selection = New Strokes
                MYfrmxml.bDirty = True
                pnl.Invalidate()
            Case Else
                ' The colour buttons: their Tag is the colour's name.
                Dim c As Color = Color.FromName(Replace(sTag, " ", ""))
                ' Spaces are removed so a tag such as "Dark Blue" matches the known colour
                ' DarkBlue; these two tags have no named colour of their own and are mapped by
                ' hand.
                If sTag = "Dark Yellow" Then c = Color.Olive
                If sTag = "Dark Purple" Then c = Color.Indigo
                ' A tag that names no known colour gives a colour with IsKnownColor False, and the
                ' pen is left unchanged.
                If c.IsKnownColor Then SetPen(c, da.Width, 0)
        End Select
    End Sub

    ''' <summary>
    ''' A stroke drawn with a shape tool becomes that shape: a straight line from its first to its
    ''' last point, the rectangle or the ellipse of its bounds, or straight lines between its corners
    ''' (dot to dot).
    ''' </summary>
    Private Sub DrawingStroke(ByVal sender As Object, ByVal e As InkCollectorStrokeEventArgs)
        Dim pts() As Point = e.Stroke.GetPoints()
        ' A tap with fewer than two points is kept as drawn.
        If pts.Length < 2 Then Exit Sub
        Dim r As Rectangle = e.Stroke.GetBoundingBox()
        Dim aNew As New List(Of Point)
        Select Case DrawingShape
            Case "Straight", "Arrow"
                ' Arrow is treated like Straight here: the stroke becomes one segment from its
                ' first point to its last.
                aNew.AddRange(New Point() {pts(0), pts(pts.Length - 1)})
            Case "Rectangles"
                ' Five corners, with the first repeated at the end so the outline closes.
                aNew.AddRange(New Point() {r.Location, New Point(r.Right, r.Top), New Point(r.Right, r.Bottom), New Point(r.Left, r.Bottom), r.Location})
            Case "Circles"
                ' Angles 0 to 360 in steps of 10 give 37 points, the last equal to the first. For
                ' a box at 0,0 that is 100 wide and 50 high, 0 degrees gives (100,25) and 90 gives
                ' (50,50).
                For a As Integer = 0 To 360 Step 10
                    aNew.Add(New Point(r.X + r.Width / 2 + Math.Cos(a * Math.PI / 180) * r.Width / 2, r.Y + r.Height / 2 + Math.Sin(a * Math.PI / 180) * r.Height / 2))
                Next
            Case "DotToDot"
                ' The step keeps about eight points: 100 points give a step of 12, so indices 0,
                ' 12 and so on to 96, plus the last point. With fewer than 8 points the step is 1
                ' and every point is kept.
                For i As Integer = 0 To pts.Length - 1 Step Math.Max(1, pts.Length \ 8)
                    aNew.Add(pts(i))
                Next
                aNew.Add(pts(pts.Length - 1))
            Case Else
                ' Free Hand, Select, Text and Eraser leave the stroke as drawn.
                Exit Sub
        End Select
        Dim ink As Ink = CType(sender, InkPicture).Ink
        Dim st As Stroke = ink.CreateStroke(aNew.ToArray())
        ' The new stroke takes the drawn stroke's attributes, so the shape keeps its pen colour
        ' and width.
        st.DrawingAttributes = e.Stroke.DrawingAttributes
        ' The original is deleted only after its replacement exists.
        ink.DeleteStroke(e.Stroke)
        CType(sender, InkPicture).Invalidate()
    End Sub
#End Region

End Class
