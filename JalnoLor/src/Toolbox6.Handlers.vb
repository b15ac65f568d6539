Option Strict Off

''' <summary>
''' What the floating toolbox does: it edits the selected elements of the open document
''' (MyFormToDesign). The buttons at the left choose the kind of element (fields, captions, lines,
''' shapes, images, all) and the panel shown; a click on the page selects the element of that kind
''' under the pointer (Ctrl adds to the selection, a drag in Edit mode selects all inside it), a
''' drag in Create mode makes a new one. Each control writes its value into the matching field of
''' ClientAssembly.tFillText, tTextLabel, tLine, tRectangle or tImage; type settings that have no
''' field of their own share the field's general strings (sQuery list, sLookupForm target,
''' sFormula expression/format, DefaultText/DefaultCode default value).
''' </summary>
Partial Friend Class Toolbox6

    ''' <summary>
    ''' Kind codes; each value is also the index into KindButtons, the panel array in ShowPanel and
    ''' KindButtonsName, so the order must stay the same in all four. KAll has no element array, so
    ''' Count returns 0 for it.
    ''' </summary>
    Friend Const KField As Integer = 0, KCaption As Integer = 1, KLine As Integer = 2, KRect As Integer = 3, KImage As Integer = 4, KAll As Integer = 5
    ''' <summary>
    ''' The kind of element that every selection, hit test, paint mark and new element refers to.
    ''' </summary>
    Friend Kind As Integer = KField
    ''' <summary>
    ''' Indices into the element array of Kind, in the order they were picked. The last entry is the
    ''' element the controls show and edit (SelIndex), so re-picking an index moves it to the end.
    ''' </summary>
    Friend ReadOnly Selected As New List(Of Integer)
    ''' <summary>
    ''' True while controls are being filled from an element, so handlers that test it (as Has does)
    ''' do not write the filled values back.
    ''' </summary>
    Private m_Loading As Boolean
    ''' <summary>
    ''' The document whose page events are hooked; Attach keeps it so the same handlers can be
    ''' removed when another document is attached.
    ''' </summary>
    Private m_Hooked As xmlForm
    ''' <summary>
    ''' Page point of the last mouse-down, in page units; Page_MouseUp pairs it with the release
    ''' point to tell a drag from a click.
    ''' </summary>
    Private m_Down As PointF
    Private m_Cursor As PointF
    ''' <summary>
    ''' The single toolbox instance shared by every call to ShowToolbox.
    ''' </summary>
    Private Shared s_Box As Toolbox6
    Private Shared s_Bounds As Rectangle

#Region "Opening"
    ''' <summary>
    ''' Opens the toolbox (one for the session) beside frm's window and makes it edit frm.
    ''' </summary>
    Public Shared Function ShowToolbox(ByVal frm As xmlForm) As Toolbox6
        ' A closed form is disposed and cannot be shown again, so a new instance replaces it.
        If s_Box Is Nothing OrElse s_Box.IsDisposed Then s_Box = New Toolbox6
        s_Box.Attach(frm)
        If Not s_Box.Visible Then
            s_Box.StartPosition = FormStartPosition.Manual
            ' A stored position with a positive width wins; otherwise the box goes under the
            ' document's client area.
            If s_Bounds.Width > 0 Then
                s_Box.Location = s_Bounds.Location
            ElseIf frm IsNot Nothing Then
                ' Client area in screen coordinates. The box's left edge is aligned with it and
                ' its top with the document's bottom edge.
                Dim r As Rectangle = frm.RectangleToScreen(frm.ClientRectangle)
                Dim wa As Rectangle = Screen.FromControl(frm).WorkingArea
                ' Clamped into the screen's working area. For example, with a work area bottom of
                ' 1040, a box height of 300 and a document bottom at 900, the top becomes min(900,
                ' 740) = 740, so the whole box stays visible.
                s_Box.Location = New Point(Math.Max(wa.Left, Math.Min(r.Left, wa.Right - s_Box.Width)), Math.Max(wa.Top, Math.Min(r.Bottom, wa.Bottom - s_Box.Height)))
            End If
            s_Box.Show()
        End If
        ' Runs even when the box was already visible, so a repeated request brings it forward.
        s_Box.BringToFront()
        Return s_Box
    End Function

    Public Shared ReadOnly Property IsOpen() As Boolean
        Get
            Return s_Box IsNot Nothing AndAlso Not s_Box.IsDisposed AndAlso s_Box.Visible
        End Get
    End Property

    Public Shared Sub CloseToolbox()
        If s_Box IsNot Nothing AndAlso Not s_Box.IsDisposed Then s_Box.Close()
        ' Cleared so the next ShowToolbox builds a fresh instance.
        s_Box = Nothing
    End Sub

    ''' <summary>
    ''' Makes the toolbox edit frm: its page's mouse and paint events select, create and mark
    ''' elements.
    ''' </summary>
    Friend Sub Attach(ByVal frm As xmlForm)
        ' Unhooks the previous document first; without this it would keep sending clicks and
        ' paints here, and selection would act on two pages.
        If m_Hooked IsNot Nothing Then
            RemoveHandler m_Hooked.Panel1.MouseDown, AddressOf Page_MouseDown
            RemoveHandler m_Hooked.Panel1.MouseUp, AddressOf Page_MouseUp
            RemoveHandler m_Hooked.Panel1.MouseMove, AddressOf Page_MouseMove
            RemoveHandler m_Hooked.Panel1.Paint, AddressOf Page_Paint
            RemoveHandler m_Hooked.FormClosed, AddressOf Document_FormClosed
            ' Repaints the old page now that Page_Paint is unhooked, which removes its red
            ' selection marks.
            m_Hooked.RefreshForm()
        End If
        m_Hooked = frm
        ' MyFormToDesign is what F returns, and nearly every method reads it, so it must change
        ' together with m_Hooked.
        MyFormToDesign = frm
        ' Old indices refer to the previous document's arrays, so they are dropped.
        Selected.Clear()
        If frm IsNot Nothing Then
            AddHandler frm.Panel1.MouseDown, AddressOf Page_MouseDown
            AddHandler frm.Panel1.MouseUp, AddressOf Page_MouseUp
            AddHandler frm.Panel1.MouseMove, AddressOf Page_MouseMove
            AddHandler frm.Panel1.Paint, AddressOf Page_Paint
            AddHandler frm.FormClosed, AddressOf Document_FormClosed
        End If
        ' Filling the script box must not count as an edit; ScriptChanged is then reset for the
        ' same reason.
        m_Loading = True
        ' Concatenating with "" turns a Nothing script into an empty string.
        rtbScript.Text = If(frm Is Nothing, "", frm.FormScript & "")
        m_Loading = False
        ScriptChanged = False
        LoadElement()
    End Sub

    ''' <summary>The toolbox closes with the document it edits.</summary>
    Private Sub Document_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs)
        Close()
    End Sub

    Private ReadOnly Property F() As xmlForm
        Get
            ' Short name for the document being edited; Nothing when no document is attached, and
            ' most members assume it is not.
            Return MyFormToDesign
        End Get
    End Property
#End Region

#Region "Selection"
    ''' <summary>The element edited (the last one selected), -1 when none.</summary>
    Friend ReadOnly Property SelIndex() As Integer
        Get
            ' An empty selection gives -1, which every user of SelIndex treats as no element.
            If Selected.Count = 0 Then Return -1
            Return Selected(Selected.Count - 1)
        End Get
    End Property

    ''' <summary>
    ''' Number of elements (deleted ones included) in the array of kind k; 0 with no document or for
    ''' KAll.
    ''' </summary>
    Private Function Count(ByVal k As Integer) As Integer
        If F Is Nothing Then Return 0
        Select Case k
            Case KField : Return F.aFillText.Length
            Case KCaption : Return F.aText.Length
            Case KLine : Return F.aLine.Length
            Case KRect : Return F.aRect.Length
            Case KImage : Return F.aImage.Length
        End Select
        Return 0
    End Function

    ''' <summary>True when an element of kind k is selected and the controls are not being filled.</summary>
    Private Function Has(ByVal k As Integer) As Boolean
        ' Property handlers call this before writing, so a change is applied only to a valid
        ' element of the visible kind and never while LoadElement fills the controls.
        Return Not m_Loading AndAlso Kind = k AndAlso SelIndex >= 0 AndAlso SelIndex < Count(k)
    End Function

    ''' <summary>
    ''' Marks the document as modified and redraws it; needs F to be set.
    ''' </summary>
    Private Sub Changed()
        F.bDirty = True
        F.RefreshForm()
    End Sub

    ''' <summary>
    ''' i must be a valid index of kind k. An unknown kind counts as deleted, so loops over it
    ''' select nothing.
    ''' </summary>
    Private Function IsDeleted(ByVal k As Integer, ByVal i As Integer) As Boolean
        Select Case k
            Case KField : Return F.aFillText(i).bDeleted
            Case KCaption : Return F.aText(i).bDeleted
            Case KLine : Return F.aLine(i).bDeleted
            Case KRect : Return F.aRect(i).bDeleted
            Case KImage : Return F.aImage(i).bDeleted
        End Select
        ' Also reached for KAll.
        Return True
    End Function

    ''' <summary>Where element i of kind k lies on the page (page units).</summary>
    Friend Function ElementBounds(ByVal k As Integer, ByVal i As Integer) As RectangleF
        Select Case k
            Case KField : Return F.aFillText(i).rect
            Case KCaption : Return F.aText(i).rect
            Case KLine
                With F.aLine(i)
                    ' A line is turned into its enclosing box whatever its direction. For example,
                    ' (50,20)-(10,20) gives X 10, Y 20, width 40 and height 0.
                    Return RectangleF.FromLTRB(Math.Min(.x, .x2), Math.Min(.y, .y2), Math.Max(.x, .x2), Math.Max(.y, .y2))
                End With
            Case KRect
                With F.aRect(i)
                    Return New RectangleF(.x, .y, .w, .h)
                End With
            Case KImage : Return F.aImage(i).rect
        End Select
        Return RectangleF.Empty
    End Function

    ''' <summary>
    ''' Captions and images keep their rect and their x/y/w/h copies equal; rectangles have only
    ''' x/y/w/h and fields only rect.
    ''' </summary>
    Private Sub SetElementBounds(ByVal k As Integer, ByVal i As Integer, ByVal r As RectangleF)
        Select Case k
            Case KField : F.aFillText(i).rect = r
            Case KCaption
                F.aText(i).rect = r
                F.aText(i).x = r.X : F.aText(i).y = r.Y : F.aText(i).w = r.Width : F.aText(i).h = r.Height
            Case KRect
                F.aRect(i).x = r.X : F.aRect(i).y = r.Y : F.aRect(i).w = r.Width : F.aRect(i).h = r.Height
            Case KImage
                F.aImage(i).rect = r
                F.aImage(i).x = r.X : F.aImage(i).y = r.Y : F.aImage(i).w = r.Width : F.aImage(i).h = r.Height
        End Select
    End Sub

    ''' <summary>The topmost element of kind k at page point p, -1 when none.</summary>
    Friend Function ElementAt(ByVal k As Integer, ByVal p As PointF) As Integer
        ' Runs from the last index down, so where elements overlap the most recently added one
        ' wins.
        For i As Integer = Count(k) - 1 To 0 Step -1
            If IsDeleted(k, i) Then Continue For
            Dim r As RectangleF = ElementBounds(k, i)
            ' Lines and shapes get a 4-unit margin, which gives a flat line a hit area. A
            ' horizontal line at y=20 is hit from y=16 to 24.
            If k = KLine Or k = KRect Then r.Inflate(4, 4)
            If r.Contains(p) Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Selects element index of kind k (bAdd keeps the elements already selected) and shows its
    ''' settings.
    ''' </summary>
    Public Sub SelectElement(ByVal k As Integer, ByVal index As Integer, Optional ByVal bAdd As Boolean = False)
        ' Checks the button of kind k when the toolbox is on another kind or the button is not
        ' checked.
        If k <> Kind Or Not KindButtons(k).Checked Then KindButtons(k).Checked = True
        If Not bAdd Then Selected.Clear()
        ' Removing first and then adding puts index last, making it SelIndex without a duplicate
        ' entry.
        Selected.Remove(index)
        ' An index of -1, which is what ElementAt returns for a miss, adds nothing. A plain click
        ' on empty page clears the selection; a Ctrl-click there leaves it unchanged.
        If index >= 0 Then Selected.Add(index)
        LoadElement()
        If F IsNot Nothing Then F.RefreshForm()
    End Sub

    Private ReadOnly Property KindButtons() As RadioButton()
        Get
            ' Built in the order of the K constants, so KindButtons(k) is the button for kind k.
            Return New RadioButton() {rbFilltexts, rbCaptions, rbLines, rbRect, rbImages, rbAll}
        End Get
    End Property

    ''' <summary>Shows the panel of kind k and sizes the toolbox to what it shows.</summary>
    Private Sub ShowPanel(ByVal k As Integer)
        Kind = k
        ' Indices from the previous kind would point into the wrong array.
        Selected.Clear()
        ' Indexed by kind. PanelLines appears twice because lines (2) and shapes (3) share one
        ' panel; the rectangle-only groups are placed on it below.
        Dim panels() As Control = {PanelFields, PanelCaptions, PanelLines, PanelLines, PanelPictures, gbSelectAll}
        For Each p As Control In panels
            p.Visible = False
        Next
        ' Placed to the right of the column of kind buttons.
        panels(k).Location = New Point(70, 0)
        panels(k).Visible = True
        ' Only fields and captions have a font.
        cboFont.Visible = k = KField Or k = KCaption
        btnNewFont.Visible = cboFont.Visible
        cboFont.BringToFront()
        btnNewFont.BringToFront()
        gbLineLocation.Visible = k = KLine
        gbRectLocation.Visible = k = KRect
        gbShapes.Visible = k = KRect
        ' Line formatting is offered only in Edit mode.
        gbFormatLines.Visible = k = KLine And rbSelect.Checked
        ' The shape and location groups are moved into the shared panel's layout for shapes and
        ' moved elsewhere for the other kinds.
        If k = KRect Then gbShapes.Location = New Point(233, 0) Else gbShapes.Location = New Point(340, 146)
        If k = KRect Then gbRectLocation.Location = New Point(662, 2) Else gbRectLocation.Location = New Point(672, 170)
        ' Resizes before LoadElement fills the controls.
        FitHeight()
        LoadElement()
        If F IsNot Nothing Then F.RefreshForm()
    End Sub

    ''' <summary>Makes the toolbox tall enough for the visible controls of its panel.</summary>
    Private Sub FitHeight()
        ' The name label is the lowest the content can end when no panel is visible.
        Dim iBottom As Integer = lblControlName.Bottom
        ' Each shared panel is listed once here, unlike the array in ShowPanel.
        For Each p As Control In New Control() {PanelFields, PanelCaptions, PanelLines, PanelPictures, gbSelectAll}
            If Not p.Visible Then Continue For
            Dim pb As Integer = 0
            ' Each visible panel is cut to its lowest visible child. For example, a panel at top 0
            ' whose lowest visible child ends at 180 gets height 182, and the client height
            ' becomes max(label bottom, 180) + 6.
            For Each c As Control In p.Controls
                If c.Visible Then pb = Math.Max(pb, c.Bottom)
            Next
            p.Height = pb + 2
            iBottom = Math.Max(iBottom, p.Top + pb)
        Next
        ClientSize = New Size(ClientSize.Width, iBottom + 6)
        Dim wa As Rectangle = Screen.FromControl(Me).WorkingArea
        ' If growing pushed the window past the bottom of the working area, it is moved up but
        ' never above the top of the area.
        If Bottom > wa.Bottom Then Top = Math.Max(wa.Top, wa.Bottom - Height)
    End Sub

    ''' <summary>
    ''' The groups of settings that belong to a field of control type t (the rest are hidden).
    ''' </summary>
    Private Sub ShowTypeGroups(ByVal t As ClientAssembly.eControlType)
        ' Maps each settings group to the control types that use it; a type may appear in at most
        ' one list for this to show a single group.
        Dim groups As New Dictionary(Of Control, ClientAssembly.eControlType())
        groups(GBDate) = {ClientAssembly.eControlType.oDate, ClientAssembly.eControlType.oDateTime, ClientAssembly.eControlType.oAge, ClientAssembly.eControlType.oDatePicker}
        groups(GBTime) = {ClientAssembly.eControlType.oTime, ClientAssembly.eControlType.oTimeField}
        groups(GBSignature) = {ClientAssembly.eControlType.oSignature}
        groups(gbMasterIndex) = {ClientAssembly.eControlType.oCaseMNI, ClientAssembly.eControlType.oCaseMPI, ClientAssembly.eControlType.oCaseMLI, ClientAssembly.eControlType.oCaseMVI, ClientAssembly.eControlType.oCaseMBI, ClientAssembly.eControlType.oPersonnel}
        groups(gbHyperLink) = {ClientAssembly.eControlType.oHyperlink, ClientAssembly.eControlType.oRegionLink}
        groups(gbFormula) = {ClientAssembly.eControlType.oInteger, ClientAssembly.eControlType.oSingle, ClientAssembly.eControlType.oCurrency}
        groups(gbPictureNumber) = {ClientAssembly.eControlType.oPhotoNumber}
        groups(gbCircle) = {ClientAssembly.eControlType.oCircle, ClientAssembly.eControlType.oCircledText}
        groups(gbInvisible) = {ClientAssembly.eControlType.oInvisible}
        groups(GBTreeList) = {ClientAssembly.eControlType.oTreeList}
        groups(gbShortList) = {ClientAssembly.eControlType.oShortList}
        groups(gbMergeParagraph) = {ClientAssembly.eControlType.oMergeParagraph}
        groups(GBButton) = {ClientAssembly.eControlType.oButton}
        groups(gbCheckBox) = {ClientAssembly.eControlType.oCheck, ClientAssembly.eControlType.oRadio, ClientAssembly.eControlType.oBubble}
        groups(gbFootNote) = {ClientAssembly.eControlType.oFootNote}
        groups(gbBarCode) = {ClientAssembly.eControlType.oBarCode, ClientAssembly.eControlType.oBarCodeLabel}
        Dim bOther As Boolean = True
        For Each kv As KeyValuePair(Of Control, ClientAssembly.eControlType()) In groups
            ' For example, t = oDate shows only GBDate. A type found in no list leaves every group
            ' hidden.
            kv.Key.Visible = Array.IndexOf(kv.Value, t) >= 0
            ' bOther records whether any type-specific group matched.
            If kv.Key.Visible Then bOther = False
        Next
        ' The bar-code group is moved into the field panel and placed there whenever it is shown.
        If gbBarCode.Visible Then gbBarCode.Parent = PanelFields : gbBarCode.Location = New Point(13, 181)
        ' The general text settings and the Comb option apply only to types that have no group of
        ' their own.
        gbText.Visible = bOther
        chkComb.Enabled = bOther
        FitHeight()
    End Sub
#End Region

#Region "Showing the selected element"
    Private Shared Function Clamp(ByVal v As Decimal, ByVal n As NumericUpDown) As Decimal
        ' Keeps v inside the control's Minimum..Maximum range, because NumericUpDown.Value rejects
        ' any value outside it.
        Return Math.Max(n.Minimum, Math.Min(n.Maximum, v))
    End Function

    Private Shared Function NumText(ByVal v As Single) As String
        ' Invariant culture gives the same text on every locale; 12.5 is always "12.5", never
        ' "12,5".
        Return v.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Shared Function IndexText(ByVal v As Integer) As String
        ' A zero index or angle shows as an empty box; 3 shows as "3".
        If v = 0 Then Return ""
        Return CStr(v)
    End Function

    ''' <summary>Fills the controls from the selected element; the handlers write nothing meanwhile.</summary>
    Friend Sub LoadElement()
        ' The previous flag is restored in Finally rather than set to False, so a call made while
        ' another fill is running does not end that fill's protection early, and an Exit Sub or
        ' exception cannot leave it stuck on True.
        Dim bWas As Boolean = m_Loading
        m_Loading = True
        Try
            Dim i As Integer = SelIndex
            ' No document, no selection, or an index past the array (such as a stale one) empties
            ' the name label and leaves the other controls as they were.
            If F Is Nothing OrElse i < 0 OrElse i >= Count(Kind) Then
                lblControlName.Text = ""
                Exit Sub
            End If
            ' For example, "Field 3" for the fourth field.
            lblControlName.Text = KindButtonsName(Kind) & " " & i
            Select Case Kind
                Case KField : LoadField(F.aFillText(i), i)
                Case KCaption : LoadCaption(F.aText(i))
                Case KLine : LoadLine(F.aLine(i))
                Case KRect : LoadRect(F.aRect(i))
                Case KImage : LoadImage(F.aImage(i))
            End Select
        Finally
            m_Loading = bWas
        End Try
    End Sub

    Private Shared Function KindButtonsName(ByVal k As Integer) As String
        ' Indexed by kind; KAll has no name.
        Return New String() {"Field", "Caption", "Line", "Shape", "Image", ""}(k)
    End Function

    Private Sub LoadField(ByVal ft As ClientAssembly.tFillText, ByVal i As Integer)
        txtAlias.Text = ft.Alias & ""
        ' The add-to-alias box is cleared on every load, not read from the field.
        txtAddToAlias.Text = ""
        txtAddToAlias.Tag = ""
        txtName.Text = ft.sName & ""
        ' -1 first, so a type with no matching entry leaves the combo empty instead of showing the
        ' previous field's type.
        cboControlType.SelectedIndex = -1
        For k As Integer = 0 To cboControlType.Items.Count - 1
            ' Entries are matched by the number after "=" through TypeFromText, not by their text.
            If TypeFromText(cboControlType.Items(k).ToString) = ft.oControlType Then cboControlType.SelectedIndex = k : Exit For
        Next
        ShowTypeGroups(ft.oControlType)
        ' isComb is stored as a number; any nonzero value counts as checked.
        chkComb.Checked = ft.isComb <> 0
        chkWrapText.Checked = ft.WrapText
        chkLocked.Checked = ft.LockedField
        chkNoPrint.Checked = ft.DoNotPrint
        chkEnableExport.Checked = ft.ImportExport
        chkRequired.Checked = ft.Required
        txtRadioGroup.Text = ft.RadioGroup & ""
        mumericPermissions.Value = Clamp(ft.Permissions, mumericPermissions)
        txtShortListDefault.Text = ft.DefaultText & ""
        txtCopyData.Text = ""
        ' Shows the first other field that copies its value from field i (CopyData with
        ' ValueFromIndex = i), or stays empty.
        For k As Integer = 0 To UBound(F.aFillText)
            If k <> i AndAlso F.aFillText(k).CopyData AndAlso F.aFillText(k).ValueFromIndex = i Then txtCopyData.Text = CStr(k) : Exit For
        Next
        NumericUpDown1.Value = Clamp(ft.MaxLen, NumericUpDown1)
        txtValidation.Text = ft.sValidation & ""
        ' The Or with &HFF000000 makes the colour opaque whatever alpha was stored. Fields without
        ' a changed colour show white for back and black for fore.
        lblftBackcolor.BackColor = If(ft.BackColorChanged, Color.FromArgb(ft.BackColor Or &HFF000000), Color.White)
        lblForeColor.BackColor = If(ft.ForeColorChanged, Color.FromArgb(ft.ForeColor Or &HFF000000), Color.Black)
        chkColor.Checked = ft.ForeColorChanged
        CheckBox3.Checked = ft.Transparent
        chk3D.Checked = ft.ThreeD
        rbLeft.Checked = ft.hAlign = StringAlignment.Near
        rbHCenter.Checked = ft.hAlign = StringAlignment.Center
        rbRight.Checked = ft.hAlign = StringAlignment.Far
        rbUp.Checked = ft.vAlign = StringAlignment.Near
        rbVCenter.Checked = ft.vAlign = StringAlignment.Center
        rbDown.Checked = ft.vAlign = StringAlignment.Far
        txtDataX.Text = NumText(ft.rect.X) : txtDataY.Text = NumText(ft.rect.Y)
        txtDataW.Text = NumText(ft.rect.Width) : txtDataH.Text = NumText(ft.rect.Height)
        cboFont.Text = ft.sNodeFont & ""
        chkBold.Checked = (ft.iFontstyle And FontStyle.Bold) <> 0
        ' sQuery is shown in three controls because static pick lists, short lists and tree lists
        ' all keep their list there.
        cboPicklistStatic.Text = ft.sQuery & ""
        txtShortList.Text = ft.sQuery & ""
        txtTreeList.Text = ft.sQuery & ""
        txtCode1.Text = IndexText(ft.Code1Index) : txtCode2.Text = IndexText(ft.Code2Index) : txtText.Text = IndexText(ft.TextIndex)
        chkMultiSelect.Checked = ft.MultiSelect
        chkEnableOther.Checked = ft.EnableOtherText
        chkDisplayCode.Checked = ft.ViewCode : chkDisplayText.Checked = ft.ViewText
        chkFormCode.Checked = ft.FormCode : chkFormText.Checked = ft.FormText
        rbBarCodeViewCode.Checked = ft.ViewCode : rbBarCodeViewText.Checked = ft.ViewText
        radFutureDate.Checked = ft.MustBeFuture : radPastDate.Checked = ft.MustBePast
        ' A default text of exactly "Now" is what marks a date or time default to the current
        ' moment.
        chkDefaultToNow.Checked = ft.DefaultText = "Now" : chkNow.Checked = ft.DefaultText = "Now"
        ' The age box and the buddy box both show BuddyIndex.
        txtAge.Text = IndexText(ft.BuddyIndex) : txtBuddy.Text = IndexText(ft.BuddyIndex)
        txtDayOfWeek.Text = IndexText(ft.TextIndex)
        ' The time format is kept in sFormula; a value other than these three patterns leaves all
        ' three buttons clear.
        rb24Hour.Checked = ft.sFormula = "HHmm" : rb24HourColon.Checked = ft.sFormula = "HH:mm" : rb12Hour.Checked = ft.sFormula = "h:mm tt"
        chkLockPage.Checked = ft.SignatureLockPage : chkCanUnlock.Checked = ft.SignatureCanUnLock
        chkAdminUnLock.Checked = ft.SignatureAdminUnLock : chkLockBinder.Checked = ft.SignatureLockBinder
        ' Signatures keep their list of fields to lock in sFormula as well.
        txtFieldsToLock.Text = ft.sFormula & ""
        ' The highlight box is checked only when a back colour was set and its ARGB value equals
        ' that of yellow.
        chkYellowHighLight.Checked = ft.BackColorChanged AndAlso Color.FromArgb(ft.BackColor).ToArgb = Color.Yellow.ToArgb
        txtMasterTableNumber.Text = IndexText(ft.MasterTableIndex) : txtMasterIndexDisplayCol.Text = IndexText(ft.FieldIndex)
        ' sLookupForm holds the master forms here, the link target for hyperlinks and the
        ' directory for photo numbers.
        txtmasterForms.Text = ft.sLookupForm & "" : txtPersonelID.Text = IndexText(ft.RowIndex)
        txtHyperCaption.Text = ft.DefaultText & "" : txtHyperLink.Text = ft.sLookupForm & ""
        txtMinimum.Text = IndexText(ft.Minimum) : txtMaximum.Text = IndexText(ft.Maximum)
        ' sFormula also holds the numeric formula, so these two boxes and the time format buttons
        ' read the same string.
        txtFormula.Text = ft.sFormula & "" : txtFormula2.Text = ft.sFormula & ""
        txtCameraDirectory.Text = ft.sLookupForm & "" : txtImageIndex.Text = IndexText(ft.ValueFromIndex)
        txtCircleLabel.Text = ft.DefaultText & "" : txtInvisibleDataValue.Text = ft.DefaultText & ""
        txtMergeParagraph.Text = ft.DefaultText & "" : txtFootNote.Text = ft.DefaultText & ""
        txtButtonCaption.Text = ft.DefaultText & "" : txtBarCode.Text = IndexText(ft.ValueFromIndex)
        ' For check boxes a default text of "1" means checked; DefaultCode is the value saved.
        txtSaveValue.Text = ft.DefaultCode & "" : chkCheck.Checked = ft.DefaultText = "1"
        cboFactoid.Text = ft.Factoid & "" : cboDictionary.Text = ft.Factoid & ""
        chkDisableShortcuts.Checked = ft.DisableShortcuts : chkCoerce.Checked = ft.Coerce
    End Sub

    Private Sub LoadCaption(ByVal t As ClientAssembly.tTextLabel)
        txtCaption.Text = t.sText & ""
        txtCaptionX.Text = NumText(t.rect.X) : txtCaptionY.Text = NumText(t.rect.Y)
        txtCaptionW.Text = NumText(t.rect.Width) : txtCaptionH.Text = NumText(t.rect.Height)
        cboFont.Text = t.sNodeFont & ""
        lblCaptionColor.BackColor = Color.FromArgb(t.iColor Or &HFF000000)
        chkDoNotPrintText.Checked = t.DoNotPrint
        ' A zero angle shows as empty.
        txtCaptionAngle.Text = IndexText(t.RotationAngle)
        ' Exactly one orientation button ends up checked when the stored value is in the map;
        ' otherwise none is.
        For Each kv As KeyValuePair(Of RadioButton, ClientAssembly.eOrientation) In Orientations()
            kv.Key.Checked = t.oOrientation = kv.Value
        Next
    End Sub

    Private Sub LoadLine(ByVal l As ClientAssembly.tLine)
        txtLineX.Text = NumText(l.x) : txtLineY.Text = NumText(l.y)
        txtLineX2.Text = NumText(l.x2) : txtLineY2.Text = NumText(l.y2)
        ' A width below 1 shows as 1, then is kept inside the control's range.
        txtLineWidth.Value = Clamp(CDec(Math.Max(1, l.BDWidth)), txtLineWidth)
        ' A style past the end of the list shows as the last style.
        cboLineStyle.SelectedIndex = Math.Min(CInt(l.oStyle), cboLineStyle.Items.Count - 1)
        chkDoNotPrintShape.Checked = l.DoNotPrint
        lblColor.BackColor = Color.FromArgb(l.bdcolor Or &HFF000000)
    End Sub

    Private Sub LoadRect(ByVal r As ClientAssembly.tRectangle)
        txtRectX.Text = NumText(r.x) : txtRectY.Text = NumText(r.y)
        txtRectW.Text = NumText(r.w) : txtRectH.Text = NumText(r.h)
        ' Lines and shapes share the width control.
        txtLineWidth.Value = Clamp(CDec(Math.Max(1, r.BDWidth)), txtLineWidth)
        chkFillShape.Checked = r.Filled
        chkDoNotPrintShape.Checked = r.DoNotPrint
        For Each kv As KeyValuePair(Of RadioButton, ClientAssembly.eShape) In Shapes()
            kv.Key.Checked = r.Shape = kv.Value
        Next
        ' One colour swatch stands for both colours: the fill colour when the shape is filled, the
        ' border colour otherwise.
        lblColor.BackColor = Color.FromArgb(If(r.Filled, r.bgcolor, r.bdcolor) Or &HFF000000)
    End Sub

    Private Sub LoadImage(ByVal im As ClientAssembly.tImage)
        txtImageX.Text = NumText(im.rect.X) : txtImageY.Text = NumText(im.rect.Y)
        txtImageW.Text = NumText(im.rect.Width) : txtImageH.Text = NumText(im.rect.Height)
        chkTiledBackground.Checked = im.bTile
        chkDoNotPrintImage.Checked = im.DoNotPrint
        rbImageRuntime.Checked = im.Dynamic
        rbAutoAddImageatRuntime.Checked = im.bAutoAdd
        ' An image that is neither loaded at run time nor added automatically counts as added from
        ' a file.
        If Not im.Dynamic And Not im.bAutoAdd Then rbAddFromFile.Checked = True
        txtAutoDirectory.Text = im.AutoDirectory & ""
    End Sub

    ''' <summary>
    ''' A new map is built on each call; it pairs each orientation button with the value it stands
    ''' for, and LoadCaption reads it.
    ''' </summary>
    Private Function Orientations() As Dictionary(Of RadioButton, ClientAssembly.eOrientation)
        Dim d As New Dictionary(Of RadioButton, ClientAssembly.eOrientation)
        d(rbTextHorizontal) = ClientAssembly.eOrientation.oHorizontal
        d(rbTextTopToBottom) = ClientAssembly.eOrientation.oTopToBottom
        d(rbTextBottomToTop) = ClientAssembly.eOrientation.oBottomToTop
        d(rbTextRotateCustom) = ClientAssembly.eOrientation.oRotate
        d(rbStacked) = ClientAssembly.eOrientation.oStacked
        d(rbStretch) = ClientAssembly.eOrientation.oStretchToFit
        d(rbFitText) = ClientAssembly.eOrientation.oVariableSpaces
        Return d
    End Function

    ''' <summary>
    ''' Pairs each shape button with its shape; LoadRect reads it and AddElement takes the checked
    ''' one.
    ''' </summary>
    Private Function Shapes() As Dictionary(Of RadioButton, ClientAssembly.eShape)
        Dim d As New Dictionary(Of RadioButton, ClientAssembly.eShape)
        d(RadioButton2) = ClientAssembly.eShape.Rectangle
        d(rbRoundRect) = ClientAssembly.eShape.RoundRect
        d(chkPolygon) = ClientAssembly.eShape.Polygon
        d(rbOval) = ClientAssembly.eShape.Oval
        d(rbStar) = ClientAssembly.eShape.Star
        d(rbPolyLine) = ClientAssembly.eShape.PolyLine
        Return d
    End Function

    ''' <summary>The control type of a cboControlType entry ("Date = 8": the number after "=").</summary>
    Private Shared Function TypeFromText(ByVal s As String) As Integer
        ' Text without "=" gives -1.
        If InStr(s, "=") = 0 Then Return -1
        ' Val skips the space after "=", so "Date = 8" gives " 8" and then 8.
        Return CInt(Val(Mid(s, InStr(s, "=") + 1)))
    End Function
#End Region

#Region "Creating"
    ''' <summary>
    ''' Adds an element of kind k over page rectangle r with the toolbox's current settings and
    ''' selects it.
    ''' </summary>
    Friend Function AddElement(ByVal k As Integer, ByVal r As RectangleF) As Integer
        Dim i As Integer
        Select Case k
            Case KField
                ' NewSlot either reuses the placeholder at 0 or adds a slot at the end, and n is
                ' the new upper bound either way.
                i = NewSlot(F.aFillText)
                Dim n As Integer = UBound(F.aFillText)
                ' These per-field arrays grow with aFillText so that they share its indices.
                ReDim Preserve F.InkEdit_X(n) : ReDim Preserve F.InkEdit_Y(n) : ReDim Preserve F.InkEdit_X2(n) : ReDim Preserve F.InkEdit_Y2(n) : ReDim Preserve F.LastMultiline(n)
                With F.aFillText(i)
                    .rect = r
                    .Alias = NewAlias(i)
                    ' An entry without "=" gives -1, which becomes type 0.
                    .oControlType = CType(Math.Max(0, TypeFromText(cboControlType.Text)), ClientAssembly.eControlType)
                    .sNodeFont = cboFont.Text
                    .iFontSize = 10
                    .vAlign = StringAlignment.Center
                End With
            Case KCaption
                i = NewSlot(F.aText)
                ' txtCaptions works as a queue, one caption per line: the first line is used and
                ' the rest are written back for the next caption. "Name" and "Age" on two lines
                ' give a caption "Name" and leave "Age".
                Dim sLines() As String = Split(Replace(txtCaptions.Text, vbCr, ""), vbLf)
                ' An empty first line reuses the previous caption, or "Caption" when there was
                ' none.
                NextCaption = If(Len(sLines(0)) > 0, sLines(0), If(NextCaption, "Caption"))
                txtCaptions.Text = Join(sLines.Skip(1).ToArray, vbCrLf)
                With F.aText(i)
                    .sText = NextCaption
                    .sNodeFont = cboFont.Text
                    ' Auto size takes 60% of the drawn height with a minimum of 6: a 30-unit box
                    ' gives 18, a 5-unit box gives 6.
                    .iFontSize = If(rbAutoSize.Checked, Math.Max(6, CInt(r.Height * 0.6)), 10)
                    .iColor = lblCaptionColor.BackColor.ToArgb
                    .vAlign = StringAlignment.Center
                End With
                ' Done after the With block so rect and x/y/w/h are set together.
                SetElementBounds(KCaption, i, r)
            Case KLine
                i = NewSlot(F.aLine)
                ' The dragged box gives the line's two ends: top-left to bottom-right, a diagonal
                ' unless an option below flattens it.
                Dim x As Single = r.Left, y As Single = r.Top, x2 As Single = r.Right, y2 As Single = r.Bottom
                If rbHLine.Checked Then
                    ' A horizontal line keeps the top edge. A numeric value in a checked
                    ' coordinate box replaces the dragged end; a right click on the page fills the
                    ' right-hand box.
                    y2 = y
                    If rbHLineXLeft.Checked AndAlso IsNumeric(txtXCoordinateLeft.Text) Then x = CSng(Val(txtXCoordinateLeft.Text))
                    If rbHLineXRight.Checked AndAlso IsNumeric(txtXCoordinateRight.Text) Then x2 = CSng(Val(txtXCoordinateRight.Text))
                ElseIf rbVLine.Checked Then
                    ' A vertical line keeps the left edge; a numeric value in the top or bottom
                    ' box replaces that end the same way.
                    x2 = x
                    If rbVLinesYCoordinateTop.Checked AndAlso IsNumeric(txtVLinesYCoordinateTop.Text) Then y = CSng(Val(txtVLinesYCoordinateTop.Text))
                    If rbVLinesYCoordinateBottom.Checked AndAlso IsNumeric(txtVLinesYCoordinateBottom.Text) Then y2 = CSng(Val(txtVLinesYCoordinateBottom.Text))
                End If
                With F.aLine(i)
                    .x = x : .y = y : .x2 = x2 : .y2 = y2
                    .BDWidth = txtLineWidth.Value
                    .bdcolor = lblColor.BackColor.ToArgb
                    ' With no style chosen (-1) the style is 0.
                    .oStyle = CType(Math.Max(0, cboLineStyle.SelectedIndex), ClientAssembly.eLineStyle)
                End With
            Case KRect
                i = NewSlot(F.aRect)
                SetElementBounds(KRect, i, r)
                With F.aRect(i)
                    .BDWidth = txtLineWidth.Value
                    .bdcolor = lblColor.BackColor.ToArgb
                    ' New shapes get a white fill colour; the swatch colour goes to the border.
                    .bgcolor = Color.White.ToArgb
                    .Filled = chkFillShape.Checked
                    ' Takes the checked shape button; if none is checked, Shape keeps the value of
                    ' a new structure.
                    For Each kv As KeyValuePair(Of RadioButton, ClientAssembly.eShape) In Shapes()
                        If kv.Key.Checked Then .Shape = kv.Value
                    Next
                End With
            Case KImage
                Dim sFile As String = ""
                If rbAddFromFile.Checked Then
                    OpenFileDialog1.Filter = "Pictures|*.bmp;*.jpg;*.jpeg;*.gif;*.png;*.tif;*.tiff|All files|*.*"
                    ' Cancelling returns -1 before a slot is made, so nothing is added or marked
                    ' changed.
                    If OpenFileDialog1.ShowDialog(Me) <> DialogResult.OK Then Return -1
                    sFile = OpenFileDialog1.FileName
                End If
                i = NewSlot(F.aImage)
                SetElementBounds(KImage, i, r)
                With F.aImage(i)
                    .Dynamic = rbImageRuntime.Checked
                    .bAutoAdd = rbAutoAddImageatRuntime.Checked
                    .AutoDirectory = txtAutoDirectory.Text
                    .bStretch = True
                    ' Runtime and auto-add images get no picture here; only a file chosen above is
                    ' loaded.
                    If Len(sFile) > 0 Then .Image = Image.FromFile(sFile)
                End With
            Case Else
                Return -1
        End Select
        Changed()
        ' Makes the new element the only selection and loads its settings into the controls.
        SelectElement(k, i)
        Return i
    End Function

    ''' <summary>The index a new element takes: the empty placeholder of an empty page, else a new last one.</summary>
    Private Shared Function NewSlot(Of T As Structure)(ByRef a() As T) As Integer
        ' T is generic, so bDeleted is read through reflection; every element structure passed
        ' here must have a field of that name.
        Dim fi As Reflection.FieldInfo = GetType(T).GetField("bDeleted")
        ' A single deleted element is the placeholder of an empty array; it is overwritten with a
        ' blank element and index 0 is used.
        If a.Length = 1 AndAlso CBool(fi.GetValue(a(0))) Then
            a(0) = New T
            Return 0
        End If
        ' Otherwise the array grows by one: length 3 becomes length 4 and the new index is 3.
        ' ByRef lets the grown array replace the caller's.
        ReDim Preserve a(a.Length)
        Return UBound(a)
    End Function

    ''' <summary>
    ''' A new field's alias: the Advanced Alias Creation parts when they are filled (the parts
    ''' marked Auto Increment then go up by one), else "Field" and its number.
    ''' </summary>
    Private Function NewAlias(ByVal i As Integer) As String
        Dim parts() As TextBox = {txtLeft, txtMiddle, txtRight, txtEnd, txtEnd2}
        Dim inc() As CheckBox = {chkleft, chkmiddle, chkright, chkend, chkend2}
        ' The alias is built from the current texts before any part is incremented, so the
        ' increment applies to the next field.
        Dim s As String = String.Concat(parts.Select(Function(b) b.Text))
        ' Empty parts give "Field" and the index, for example "Field7".
        If Len(s) = 0 Then Return "Field" & i
        For k As Integer = 0 To parts.Length - 1
            ' For example, "Q" and "1" with the middle part marked make the alias "Q1" and leave
            ' "2" for the next one. Val reads "007" as 7, so it becomes "8".
            If inc(k).Checked AndAlso IsNumeric(parts(k).Text) Then parts(k).Text = CStr(CInt(Val(parts(k).Text)) + 1)
        Next
        Return s
    End Function
#End Region

#Region "The page"
    Private Function PagePoint(ByVal e As MouseEventArgs) As PointF
        ' Pixels are divided by the document's scale to get page units; with iDenominator 2, pixel
        ' 200 is page 100. Page_Paint multiplies back.
        Return New PointF(e.X / F.iDenominator, e.Y / F.iDenominator)
    End Function

    Private Sub Page_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        m_Down = PagePoint(e)
    End Sub

    ''' <summary>
    ''' A drag makes a new element (Create) or selects the elements inside it (Edit); a click
    ''' selects the element under the pointer, Ctrl adding it to the selection. A right click
    ''' gives the end coordinates of new lines.
    ''' </summary>
    Private Sub Page_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim p As PointF = PagePoint(e)
        If e.Button = MouseButtons.Right Then
            ' A right click never selects or creates; it only fills the right and bottom
            ' coordinate boxes that AddElement uses for lines.
            txtXCoordinateRight.Text = NumText(CInt(p.X))
            txtVLinesYCoordinateBottom.Text = NumText(CInt(p.Y))
            Exit Sub
        End If
        ' Called before any selection or creation on a left or middle release.
        F.SaveFilltext(True, False, False)
        ' The box is normalised, so a drag in any direction gives a non-negative width and height.
        Dim r As RectangleF = RectangleF.FromLTRB(Math.Min(m_Down.X, p.X), Math.Min(m_Down.Y, p.Y), Math.Max(m_Down.X, p.X), Math.Max(m_Down.Y, p.Y))
        ' A move of at least 6 units in width plus height counts as a drag; 2 by 3 is still a
        ' click.
        If r.Width + r.Height >= 6 Then
            If rbCreate.Checked Then
                AddElement(Kind, r)
            Else
                Selected.Clear()
                For i As Integer = 0 To Count(Kind) - 1
                    ' An Edit drag selects only elements that lie fully inside the box, in index
                    ' order, so the highest one is the one edited.
                    If Not IsDeleted(Kind, i) AndAlso r.Contains(ElementBounds(Kind, i)) Then Selected.Add(i)
                Next
                LoadElement()
                F.RefreshForm()
            End If
        Else
            ' Only Ctrl alone adds to the selection; Ctrl with Shift counts as a plain click.
            SelectElement(Kind, ElementAt(Kind, p), Control.ModifierKeys = Keys.Control)
        End If
    End Sub

    Private Sub Page_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim p As PointF = PagePoint(e)
        ' Shows the pointer in whole page units.
        lblCursorLocation.Text = "x=" & CInt(p.X) & ":y=" & CInt(p.Y)
    End Sub

    ''' <summary>Marks the selected elements on the page.</summary>
    Private Sub Page_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)
        If F Is Nothing Then Exit Sub
        Using pen As New Pen(Color.Red, 2)
            pen.DashStyle = Drawing2D.DashStyle.Dash
            For Each i As Integer In Selected
                ' Skips indices past the end of the array, for example after the elements changed.
                If i >= Count(Kind) Then Continue For
                Dim r As RectangleF = ElementBounds(Kind, i)
                ' The outline is drawn 2 units outside the element, so it does not cover the
                ' element's own border.
                r.Inflate(2, 2)
                ' Page units are scaled back to pixels to match the page drawing.
                e.Graphics.DrawRectangle(pen, r.X * F.iDenominator, r.Y * F.iDenominator, r.Width * F.iDenominator, r.Height * F.iDenominator)
            Next
        End Using
    End Sub
#End Region

End Class
