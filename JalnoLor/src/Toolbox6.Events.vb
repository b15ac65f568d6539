Option Strict Off

''' <summary>
''' The toolbox's controls: each writes its setting into the selected element(s) of the open
''' document (see Toolbox6.Handlers.vb for the selection).
''' </summary>
Partial Friend Class Toolbox6

#Region "The window"
    ''' <summary>
    ''' The font list is cleared before it is filled, so cboFont_Click can run this handler again
    ''' without listing every installed family twice.
    ''' </summary>
    Private Sub Toolbox6_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        cboFont.Items.Clear()
        For Each ff As FontFamily In FontFamily.Families
            cboFont.Items.Add(ff.Name)
        Next
        ' FactoidName may be Nothing, and AddRange would throw ArgumentNullException on a Nothing
        ' array, so the factoid list is filled only when names exist.
        If FactoidName IsNot Nothing Then cboFactoid.Items.AddRange(FactoidName)
        ' At load time F may still be Nothing, and then the static pick list stays empty; Button1
        ' reloads it later from whatever lists exist by then.
        LoadPicklistNames()
        ' Setting Parent takes chkRequired out of its former container and puts it on PanelFields
        ' at the fixed point (4, 157) in that panel's coordinates.
        chkRequired.Parent = PanelFields
        chkRequired.Location = New Point(4, 157)
        ' A width of 0 means the Move/Resize handler has not saved bounds yet. Only the saved size
        ' is restored, not the saved location.
        If s_Bounds.Width > 0 Then Size = s_Bounds.Size
        ' FindIndex returns -1 when no kind button is checked; Math.Max turns that into 0, so the
        ' first panel shows. For example, if the third button is checked, the index is 2 and panel
        ' 2 shows.
        ShowPanel(Math.Max(0, Array.FindIndex(KindButtons, Function(b) b.Checked)))
        ' CheckedChanged fires only on a change, so the handler is called directly once to set the
        ' edit/create groups to match the radio buttons at start.
        Select_CheckedChanged(rbSelect, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' A changed script is offered for keeping unless the toolbox is closed by the program.
    ''' </summary>
    Private Sub Toolbox6_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' All three tests are evaluated (Or, not OrElse), and each is a plain test that cannot
        ' throw. Any one of them skips the prompt: no script edits, a close requested by the
        ' program, or no form.
        If Not ScriptChanged Or CloseWithoutPrompting Or F Is Nothing Then Exit Sub
        ' Yes applies the script and lets the window close; No closes and drops the edits; Cancel
        ' sets e.Cancel, so the window stays open.
        Select Case MsgBox("Keep the changes made to the script?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "Form Designer Toolbox")
            Case MsgBoxResult.Yes : ApplyScript()
            Case MsgBoxResult.Cancel : e.Cancel = True
        End Select
    End Sub

    Private Sub Toolbox6_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Closed
        ' F is read into frm before Attach(Nothing) runs, so the menu updates below use the form F
        ' held when the window closed.
        Dim frm As xmlForm = F
        Attach(Nothing)
        If frm IsNot Nothing AndAlso frm.MyMDIForm IsNot Nothing Then
            frm.MyMDIForm.mnuViewToolBox.Checked = False
            frm.MyMDIForm.mnuPageBuilder2.Checked = False
        End If
        ' s_Box is cleared only if it still refers to this instance, so a newer toolbox already
        ' stored there is kept.
        If s_Box Is Me Then s_Box = Nothing
    End Sub

    ''' <summary>The toolbox opens again where it was left.</summary>
    Private Sub Toolbox6_Move(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Move, Me.Resize
        ' Bounds are saved only while the window is visible and in the Normal state. A minimised
        ' or maximised size therefore never becomes the size that Load restores.
        If Visible And WindowState = FormWindowState.Normal Then s_Bounds = Bounds
    End Sub

    Private Sub Toolbox6_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        ' The View menu's check mark follows the toolbox's visibility, but only when both F and
        ' its main window exist.
        If F IsNot Nothing AndAlso F.MyMDIForm IsNot Nothing Then F.MyMDIForm.mnuViewToolBox.Checked = Visible
        ' Showing the window reloads the selected element's settings into the controls, because
        ' they may have gone stale while it was hidden.
        If Visible Then LoadElement()
    End Sub

    ''' <summary>Folds the toolbox to its top strip and opens it again.</summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        ' Above 190 pixels the window folds to 160; otherwise FitHeight sizes it again. For
        ' example, 400 becomes 160, and a later click on a window of height 160 refits it.
        If ClientSize.Height > 190 Then ClientSize = New Size(ClientSize.Width, 160) Else FitHeight()
    End Sub

    Private Sub Kind_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbFilltexts.CheckedChanged, rbCaptions.CheckedChanged, rbLines.CheckedChanged, rbRect.CheckedChanged, rbImages.CheckedChanged, rbAll.CheckedChanged
        ' CheckedChanged fires for the button being unchecked too; only the checked one acts.
        ' Created skips the events raised while the controls are built, before the window exists.
        If CType(sender, RadioButton).Checked And Created Then ShowPanel(Array.IndexOf(KindButtons, sender))
    End Sub

    ''' <summary>Edit shows the edit boxes of the selected element; Create the options for new ones.</summary>
    Private Sub Select_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbSelect.CheckedChanged, rbCreate.CheckedChanged
        ' This runs twice per switch, once for the button being unchecked and once for the one
        ' being checked. Every setting depends only on rbSelect.Checked, so both runs give the
        ' same result.
        ToolMode = eToolMode.Design
        PanelEditText.Visible = rbSelect.Checked
        gbNewText.Visible = Not rbSelect.Checked
        gbFormatCaptions.Visible = rbSelect.Checked
        ' The line-format group is shown only in Select mode while the kind is KLine.
        gbFormatLines.Visible = rbSelect.Checked And Kind = KLine
        If Created Then FitHeight()
    End Sub

    Private Sub lblCursorLocation_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lblCursorLocation.TextChanged
        ' A text such as "x=12:y=34" loses "x=" and "y=", becomes "12:34", and is split at the
        ' colon into {"12","34"}.
        Dim s() As String = Split(Replace(Replace(lblCursorLocation.Text, "x=", ""), "y=", ""), ":")
        ' The cursor point is updated only when the text has exactly two parts. Val gives 0 for a
        ' part that does not start with a number, so "x=a:y=5" gives (0, 5).
        If UBound(s) = 1 Then m_Cursor = New PointF(CSng(Val(s(0))), CSng(Val(s(1))))
    End Sub

    ''' <summary>A click on the name of the selected element shows it on the page.</summary>
    Private Sub lblControlName_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblControlName.Click
        If F Is Nothing Then Exit Sub
        ' The form is activated before the focus call, so the focused field ends up in the window
        ' the user sees.
        F.Activate()
        ' Only fields take the focus, and only the element at SelIndex, even when several elements
        ' are selected.
        If Has(KField) Then F.ESetFocus(SelIndex)
    End Sub

    Private Sub lblControlName_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lblControlName.TextChanged
        Text = "Form Designer Toolbox" & If(Len(lblControlName.Text) > 0, " - " & lblControlName.Text, "")
    End Sub

    Private Sub zoomPercent_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles zoomPercent.ValueChanged
        ' The percentage is turned into a factor: for example, 150 becomes 1.5. A value of 0 is
        ' skipped so the page is never zoomed to nothing.
        If F IsNot Nothing And zoomPercent.Value > 0 Then F.Zoom(CSng(zoomPercent.Value / 100))
    End Sub
#End Region

#Region "Shared helpers"
    ''' <summary>Runs setter on every selected element of kind k, then redraws.</summary>
    Private Sub ForSelected(ByVal k As Integer, ByVal setter As Action(Of Integer))
        ' Has(k) decides whether kind k has a selection. When it is False, nothing is set and
        ' Changed is not called.
        If Not Has(k) Then Exit Sub
        ' The loop runs over an array copy of Selected, so the setter may change the selection
        ' without breaking the enumeration.
        For Each i As Integer In Selected.ToArray
            ' Indices at or beyond Count(k) are skipped, so a selection left over from a longer
            ' element list does not index past its end.
            If i < Count(k) Then setter(i)
        Next
        ' Changed runs once after all setters, not once per element. Callers that use several
        ' kinds therefore trigger it once per kind that has a selection.
        Changed()
    End Sub

    Private Sub SetField(ByVal setter As Action(Of Integer))
        ForSelected(KField, setter)
    End Sub

    Private Shared Function ToIndex(ByVal box As TextBox) As Integer
        ' Val reads only the leading number, so "12abc" gives 12, and an empty or non-numeric box
        ' gives 0, not a "none" value. CInt then rounds half to even: "3.5" gives 4 and "2.5"
        ' gives 2.
        Return CInt(Val(box.Text))
    End Function

    ''' <summary>Moves or sizes the selected elements of kind k: part is X, Y, W or H.</summary>
    Private Sub SetPlace(ByVal k As Integer, ByVal part As String, ByVal box As TextBox)
        ' Non-numeric text, such as a lone "-" while the user is typing, leaves the elements where
        ' they are.
        If Not IsNumeric(box.Text) Then Exit Sub
        Dim v As Single = CSng(Val(box.Text))
        ForSelected(k, Sub(i)
                           ' RectangleF is a structure, so r is a copy. The change takes effect
                           ' only through SetElementBounds on the next line.
                           Dim r As RectangleF = ElementBounds(k, i)
                           Select Case part
                               Case "X" : r.X = v
                               Case "Y" : r.Y = v
                               Case "W" : r.Width = v
                               Case "H" : r.Height = v
                           End Select
                           SetElementBounds(k, i, r)
                       End Sub)
        ' The caption areas are recomputed after the move or resize, because the loop above
        ' changes element bounds.
        F.FindCaptionAreas()
    End Sub

    ''' <summary>
    ''' ContentAlignment names read "Top/Middle/Bottom" followed by "Left/Center/Right". For
    ''' example, MiddleRight gives Center vertically and Far horizontally, and TopLeft gives Near on
    ''' both axes.
    ''' </summary>
    Private Function AlignOf(ByVal a As ContentAlignment, ByVal bVertical As Boolean) As StringAlignment
        Dim s As String = a.ToString
        If bVertical Then Return If(s.StartsWith("Top"), StringAlignment.Near, If(s.StartsWith("Bottom"), StringAlignment.Far, StringAlignment.Center))
        Return If(s.EndsWith("Left"), StringAlignment.Near, If(s.EndsWith("Right"), StringAlignment.Far, StringAlignment.Center))
    End Function

    Private Function PickColor(ByVal lbl As Label) As Boolean
        ' The dialog opens on the label's current colour. The Using block disposes it whether the
        ' user confirms or cancels.
        Using dlg As New ColorDialog
            dlg.Color = lbl.BackColor
            ' On Cancel the label keeps its colour and False tells the caller not to apply
            ' anything.
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Return False
            lbl.BackColor = dlg.Color
        End Using
        Return True
    End Function

    ''' <summary>
    ''' F's own pick lists come first, then the main window's. A name already listed is skipped, so
    ''' the first list holding it decides its place.
    ''' </summary>
    Private Sub LoadPicklistNames()
        cboPicklistStatic.Items.Clear()
        Dim lists As New List(Of ModStructures.tPicklist)
        If F IsNot Nothing AndAlso F.allPicklists IsNot Nothing Then lists.AddRange(F.allPicklists)
        If F IsNot Nothing AndAlso F.MyMDIForm IsNot Nothing AndAlso F.MyMDIForm.allPicklists IsNot Nothing Then lists.AddRange(F.MyMDIForm.allPicklists)
        For Each p As ModStructures.tPicklist In lists
            ' Items.Contains compares strings exactly, so names that differ only in case, such as
            ' "Clinic" and "clinic", are both listed. Lists with empty names are left out.
            If Len(p.Name) > 0 AndAlso Not cboPicklistStatic.Items.Contains(p.Name) Then cboPicklistStatic.Items.Add(p.Name)
        Next
    End Sub

    ''' <summary>
    ''' The order matters. The text is stored and the form marked dirty before ReloadScript, and
    ''' ScriptChanged is cleared last so the Closing handler does not prompt again for text already
    ''' applied.
    ''' </summary>
    Private Sub ApplyScript()
        F.FormScript = rtbScript.Text
        F.bDirty = True
        F.ReloadScript()
        ScriptChanged = False
    End Sub
#End Region

#Region "Colours"
    ''' <summary>
    ''' A colour swatch gives its colour to the selected line (shape: its fill when filled, else its
    ''' border), caption or field (text colour); a double click first picks the swatch's colour.
    ''' </summary>
    Private Sub Swatch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label32.Click, Label33.Click, Label34.Click, Label35.Click, Label36.Click, Label37.Click, Label39.Click, Label40.Click, Label41.Click, Label42.Click, Label43.Click, Label45.Click, Label47.Click, Label48.Click, Label5.Click, Label51.Click, Label53.Click, Label54.Click, Label57.Click, Label59.Click, Label60.Click, Label63.Click, Label65.Click, Label66.Click, Label69.Click, Label71.Click, Label72.Click, Label75.Click, Label77.Click, Label78.Click, Label79.Click, Label95.Click, lblCaptionBlack.Click, lblGray.Click, lblWhite.Click, lblCustomColor1.Click, lblCustomColor2.Click, lblCustomColor3.Click
        ' A single click goes to every kind at once. Each ForSelected below acts only if that kind
        ' has a selection, and each one that acts calls Changed.
        Dim c As Color = CType(sender, Label).BackColor
        ' ToArgb packs alpha, red, green and blue into one signed Integer. Opaque white, for
        ' example, becomes -1.
        Dim argb As Integer = c.ToArgb
        lblColor.BackColor = c
        If Kind = KCaption Then lblCaptionColor.BackColor = c
        ForSelected(KLine, Sub(i) F.aLine(i).bdcolor = argb)
        ForSelected(KRect, Sub(i)
                               ' A filled shape takes the colour as its fill and keeps its border;
                               ' an unfilled one takes it as its border.
                               If F.aRect(i).Filled Then F.aRect(i).bgcolor = argb Else F.aRect(i).bdcolor = argb
                           End Sub)
        ForSelected(KCaption, Sub(i) F.aText(i).iColor = argb)
        SetField(Sub(i)
                     F.aFillText(i).ForeColor = argb
                     ' The colour is stored together with the ForeColorChanged flag.
                     F.aFillText(i).ForeColorChanged = True
                 End Sub)
    End Sub

    Private Sub Swatch_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Label40.DoubleClick, Label43.DoubleClick, Label5.DoubleClick, lblCaptionBlack.DoubleClick, lblGray.DoubleClick, lblWhite.DoubleClick, lblCustomColor1.DoubleClick, lblCustomColor2.DoubleClick, lblCustomColor3.DoubleClick
        ' Option Strict Off lets the Object sender pass as a Label. The swatch keeps the newly
        ' picked colour, and then a normal click applies it.
        If PickColor(sender) Then Swatch_Click(sender, e)
    End Sub

    ''' <summary>The colour group shows the colour of the selected line or shape.</summary>
    Private Sub GroupBox9_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles GroupBox9.Enter
        LoadElement()
    End Sub

    Private Sub lblftBackcolor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblftBackcolor.Click
        ' The colour is read from the label's BackColor, which PickColor sets on a double click.
        Dim argb As Integer = lblftBackcolor.BackColor.ToArgb
        SetField(Sub(i)
                     F.aFillText(i).BackColor = argb
                     F.aFillText(i).BackColorChanged = True
                 End Sub)
    End Sub

    Private Sub lblftBackcolor_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lblftBackcolor.DoubleClick
        If PickColor(lblftBackcolor) Then lblftBackcolor_Click(sender, e)
    End Sub

    ''' <summary>A right click gives the field its default (no) background again.</summary>
    Private Sub lblftBackcolor_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblftBackcolor.MouseClick
        If e.Button <> MouseButtons.Right Then Exit Sub
        ' Only the flag is cleared. The stored BackColor value stays in the field, while the label
        ' shows white.
        lblftBackcolor.BackColor = Color.White
        SetField(Sub(i) F.aFillText(i).BackColorChanged = False)
    End Sub

    Private Sub lblForeColor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblForeColor.Click, lblSpecialColor.Click
        Dim argb As Integer = CType(sender, Label).BackColor.ToArgb
        ' The special-colour label shows its colour as text, so its ForeColor is used instead of
        ' its BackColor.
        If sender Is lblSpecialColor Then argb = lblSpecialColor.ForeColor.ToArgb
        SetField(Sub(i)
                     F.aFillText(i).ForeColor = argb
                     F.aFillText(i).ForeColorChanged = True
                 End Sub)
    End Sub

    Private Sub lblForeColor_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lblForeColor.DoubleClick
        If PickColor(lblForeColor) Then lblForeColor_Click(sender, e)
    End Sub

    Private Sub lblSpecialColor_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lblSpecialColor.DoubleClick
        Using dlg As New ColorDialog
            dlg.Color = lblSpecialColor.ForeColor
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            ' The new colour is set on the label before chkColor changes. chkColor's handler, if
            ' it fires, therefore already reads the new colour.
            lblSpecialColor.ForeColor = dlg.Color
        End Using
        ' If the box was unchecked, checking it raises chkColor_CheckedChanged, which writes the
        ' colour and the flag. The call on the next line then writes the same values again.
        chkColor.Checked = True
        lblForeColor_Click(lblSpecialColor, e)
    End Sub

    Private Sub chkColor_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkColor.CheckedChanged
        ' The colour is read once, before the loop, and each selected field gets that value.
        Dim argb As Integer = lblSpecialColor.ForeColor.ToArgb
        SetField(Sub(i)
                     ' Unchecking clears the flag but still writes the special colour into
                     ' ForeColor.
                     F.aFillText(i).ForeColorChanged = chkColor.Checked
                     F.aFillText(i).ForeColor = argb
                 End Sub)
    End Sub

    Private Sub chkYellowHighLight_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkYellowHighLight.CheckedChanged
        SetField(Sub(i)
                     ' As with chkColor, unchecking only clears the flag; the yellow value is
                     ' written either way.
                     F.aFillText(i).BackColorChanged = chkYellowHighLight.Checked
                     F.aFillText(i).BackColor = Color.Yellow.ToArgb
                 End Sub)
    End Sub
#End Region

#Region "Fonts"
    Private Sub cboFont_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cboFont.Click
        ' When the list is empty, the whole Load handler runs again, not only the font fill, so
        ' every step there is repeated.
        If cboFont.Items.Count = 0 Then Toolbox6_Load(Me, e)
    End Sub

    Private Sub cboFont_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboFont.SelectedIndexChanged
        Dim s As String = cboFont.Text
        ' Only the family name changes. Each field or caption keeps its own size and style.
        SetField(Sub(i) F.aFillText(i).sNodeFont = s)
        ForSelected(KCaption, Sub(i) F.aText(i).sNodeFont = s)
    End Sub

    Private Sub btnNewFont_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNewFont.Click
        Using dlg As New FontDialog
            ' The dialog is seeded at 10 points in the current family, so it opens on the face
            ' already in use.
            If Len(cboFont.Text) > 0 Then dlg.Font = New Font(cboFont.Text, 10)
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            Dim fnt As Font = dlg.Font
            SetField(Sub(i)
                         ' Fields store the size as a whole number and CInt rounds half to even,
                         ' so 10.5 points becomes 10 and 11.5 becomes 12. Captions on the next
                         ' statement keep the exact Single size.
                         F.aFillText(i).sNodeFont = fnt.Name : F.aFillText(i).iFontSize = CInt(fnt.SizeInPoints) : F.aFillText(i).iFontstyle = fnt.Style
                     End Sub)
            ForSelected(KCaption, Sub(i)
                                      F.aText(i).sNodeFont = fnt.Name : F.aText(i).iFontSize = fnt.SizeInPoints : F.aText(i).iFontstyle = fnt.Style
                                  End Sub)
            ' The controls are reloaded because the new font has changed several settings at once.
            LoadElement()
        End Using
    End Sub

    Private Sub chkBold_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkBold.CheckedChanged
        SetField(Sub(i)
                     ' The Bold bit is set with Or or cleared with And Not, so other styles
                     ' survive. For example, Bold|Italic (3) with Bold cleared gives 2, which is
                     ' Italic.
                     If chkBold.Checked Then F.aFillText(i).iFontstyle = F.aFillText(i).iFontstyle Or FontStyle.Bold Else F.aFillText(i).iFontstyle = F.aFillText(i).iFontstyle And Not FontStyle.Bold
                 End Sub)
    End Sub

    ''' <summary>The auto format's bold and colour apply once special text is given.</summary>
    Private Sub txtSpecialText_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSpecialText.TextChanged
        ' A box stays enabled while it is checked, so clearing the special text does not grey out
        ' an option that is already on.
        chkBold.Enabled = Len(txtSpecialText.Text) > 0 Or chkBold.Checked
        chkColor.Enabled = Len(txtSpecialText.Text) > 0 Or chkColor.Checked
    End Sub
#End Region

#Region "Fields"
    Private Sub txtAlias_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtAlias.TextChanged
        Dim s As String = txtAlias.Text
        ' In a single-line If, both statements after Then depend on the condition. Only the
        ' element at SelIndex is renamed, not every selected field, because aliases identify one
        ' field.
        If Has(KField) Then F.aFillText(SelIndex).Alias = s : Changed()
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtName.TextChanged
        Dim s As String = txtName.Text
        If Has(KField) Then F.aFillText(SelIndex).sName = s : Changed()
    End Sub

    ''' <summary>"Field": the field's alias from its caption (letters and digits only).</summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        If Not Has(KField) Then Exit Sub
        Dim s As String = F.CaptionText(SelIndex)
        ' Only letters and digits are kept, so "Date of Birth:" becomes "DateofBirth". Setting
        ' txtAlias.Text then stores it through txtAlias_TextChanged.
        txtAlias.Text = New String(s.Where(Function(ch) Char.IsLetterOrDigit(ch)).ToArray)
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
        MsgBox("The field name (alias) is how scripts and the host find a field. ""Field"" makes it from the field's caption; a double click on it lists the fields of the page; ""..."" opens the advanced alias creation.", MsgBoxStyle.Information, "Field name")
    End Sub

    Private Sub btnAlias_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAlias.Click
        gbAlias.Visible = Not gbAlias.Visible
        ' Every statement after Then runs only when the group is being shown: it is placed 20
        ' pixels in from the right edge, level with the control name.
        If gbAlias.Visible Then gbAlias.Location = New Point(Width - gbAlias.Width - 20, lblControlName.Top) : gbAlias.BringToFront() : FitHeight()
    End Sub

    ''' <summary>The alias parts of the advanced alias creation make the selected field's alias.</summary>
    Private Sub AliasPart_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtLeft.TextChanged, txtMiddle.TextChanged, txtRight.TextChanged, txtEnd.TextChanged, txtEnd2.TextChanged
        ' The five parts are joined in order: "pt", "Name", "", "1", "" gives "ptName1". Assigning
        ' txtAlias.Text stores the result on the selected field.
        If Has(KField) Then txtAlias.Text = txtLeft.Text & txtMiddle.Text & txtRight.Text & txtEnd.Text & txtEnd2.Text
    End Sub

    Private Sub AliasZero_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLeft.Click, btnMiddle.Click, btnRight.Click, btnEnd.Click, btnEnd2.Click
        Dim boxes() As TextBox = {txtLeft, txtMiddle, txtRight, txtEnd, txtEnd2}
        ' A button's position in its array matches its box. For example, btnEnd is index 3, so
        ' txtEnd becomes "0", which in turn rebuilds the alias.
        boxes(Array.IndexOf(New Button() {btnLeft, btnMiddle, btnRight, btnEnd, btnEnd2}, sender)).Text = "0"
    End Sub

    ''' <summary>
    ''' Text added to the end of the selected fields' aliases; typing replaces what it added before.
    ''' </summary>
    Private Sub txtAddToAlias_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtAddToAlias.TextChanged
        ' Tag holds the text appended last time, and "& """ turns an unset Tag into "". Tag is
        ' updated before the loop so the next keystroke knows what to strip.
        Dim sOld As String = txtAddToAlias.Tag & "", sNew As String = txtAddToAlias.Text
        txtAddToAlias.Tag = sNew
        SetField(Sub(i)
                     Dim s As String = F.aFillText(i).Alias & ""
                     ' The suffix appended last time is removed only if the alias still ends with
                     ' it. With alias "Name", typing "_1" gives "Name_1"; then "_12" strips "_1"
                     ' and gives "Name_12".
                     If Len(sOld) > 0 AndAlso s.EndsWith(sOld) Then s = Strings.Left(s, Len(s) - Len(sOld))
                     F.aFillText(i).Alias = s & sNew
                 End Sub)
        ' The box shows the field at SelIndex. Its TextChanged handler writes that same alias back
        ' unchanged.
        If Has(KField) Then txtAlias.Text = F.aFillText(SelIndex).Alias
    End Sub

    ''' <summary>A double click on the alias lists the page's fields to choose from.</summary>
    Private Sub txtAlias_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txtAlias.DoubleClick
        ' The list is filled before Panel4 is shown, so it opens on the current fields.
        Button4_Click(sender, e)
        Panel4.Visible = True
        Panel4.BringToFront()
        FitHeight()
    End Sub

    Private Sub txtAlias_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtAlias.EnabledChanged
        Button3.Enabled = txtAlias.Enabled
    End Sub

    ''' <summary>Fills the list of the page's fields ("index alias").</summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
        ListBox1.Items.Clear()
        If F Is Nothing Then Exit Sub
        ' Deleted fields are left out, but the numbers are array positions, so the list can skip
        ' numbers, such as "0 Name", "2 Phone".
        For i As Integer = 0 To UBound(F.aFillText)
            If Not F.aFillText(i).bDeleted Then ListBox1.Items.Add(i & " " & F.aFillText(i).Alias)
        Next
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox1.SelectedIndexChanged, ListBox1.Click
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        ' Val reads the leading index of "5 Phone" as 5. Click is handled as well, so clicking the
        ' item already selected selects that element again.
        SelectElement(KField, CInt(Val(ListBox1.SelectedItem.ToString)))
    End Sub

    Private Sub btnReplace_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReplace.Click
        If F Is Nothing Or Len(txtSearch.Text) = 0 Then Exit Sub
        For i As Integer = 0 To UBound(F.aFillText)
            ' Strings.Replace compares by binary value by default, so the search is
            ' case-sensitive. It rewrites every field, selected or not, including deleted ones.
            F.aFillText(i).Alias = Replace(F.aFillText(i).Alias & "", txtSearch.Text, txtReplace.Text)
        Next
        Changed()
        LoadElement()
    End Sub

    Private Sub cboControlType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboControlType.SelectedIndexChanged, cboControlType.TextChanged
        ' A negative type means the text names no known type. m_Loading stops the fill of the
        ' controls from writing back into the fields. TextChanged is handled too, so typed text
        ' that names a type also applies.
        Dim t As Integer = TypeFromText(cboControlType.Text)
        If t < 0 Or m_Loading Then Exit Sub
        SetField(Sub(i) F.aFillText(i).oControlType = CType(t, ClientAssembly.eControlType))
        ShowTypeGroups(CType(t, ClientAssembly.eControlType))
    End Sub

    ''' <summary>Auto Select: the control type follows the words of the field's caption.</summary>
    Private Sub chkAuto_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkAuto.CheckedChanged
        ' Or evaluates both tests. Unchecking, or having no field selected, leaves the type alone.
        If Not chkAuto.Checked Or Not Has(KField) Then Exit Sub
        Dim s As String = LCase(F.CaptionText(SelIndex))
        Dim t As ClientAssembly.eControlType = ClientAssembly.eControlType.oText_Plain
        ' The caption is searched for each key as a substring, and the first match in the
        ' dictionary's enumeration ends the search. For example, "Usage" or "Manager" contains
        ' "age" and gets oAge. With no match the type stays oText_Plain.
        For Each kv As KeyValuePair(Of String, ClientAssembly.eControlType) In New Dictionary(Of String, ClientAssembly.eControlType) From {{"date", ClientAssembly.eControlType.oDate}, {"time", ClientAssembly.eControlType.oTime}, {"phone", ClientAssembly.eControlType.oPhone}, {"zip", ClientAssembly.eControlType.oZip}, {"ssn", ClientAssembly.eControlType.oSSN}, {"signature", ClientAssembly.eControlType.oSignature}, {"age", ClientAssembly.eControlType.oAge}}
            If InStr(s, kv.Key) > 0 Then t = kv.Value : Exit For
        Next
        For k As Integer = 0 To cboControlType.Items.Count - 1
            ' Setting SelectedIndex raises cboControlType_SelectedIndexChanged, which writes the
            ' type. If several items map to t, the last one found is selected; if none does,
            ' nothing changes.
            If TypeFromText(cboControlType.Items(k).ToString) = t Then cboControlType.SelectedIndex = k
        Next
    End Sub

    Private Sub chkRequired_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkRequired.CheckedChanged
        SetField(Sub(i) F.aFillText(i).Required = chkRequired.Checked)
    End Sub

    Private Sub chkLocked_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkLocked.CheckedChanged
        SetField(Sub(i) F.aFillText(i).LockedField = chkLocked.Checked)
    End Sub

    Private Sub chkComb_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkComb.CheckedChanged
        ' The comb setting is stored as 1 or 0, not as a Boolean.
        SetField(Sub(i) F.aFillText(i).isComb = If(chkComb.Checked, 1, 0))
    End Sub

    Private Sub chkComb_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkComb.EnabledChanged
        ' Unchecking raises chkComb_CheckedChanged, so disabling the box also writes 0 to the
        ' selected fields.
        If Not chkComb.Enabled Then chkComb.Checked = False
    End Sub

    Private Sub chkWrapText_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkWrapText.CheckedChanged
        SetField(Sub(i) F.aFillText(i).WrapText = chkWrapText.Checked)
    End Sub

    Private Sub chkNoPrint_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkNoPrint.CheckedChanged
        SetField(Sub(i) F.aFillText(i).DoNotPrint = chkNoPrint.Checked)
    End Sub

    Private Sub chkEnableExport_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkEnableExport.CheckedChanged
        SetField(Sub(i) F.aFillText(i).ImportExport = chkEnableExport.Checked)
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox3.CheckedChanged
        SetField(Sub(i) F.aFillText(i).Transparent = CheckBox3.Checked)
    End Sub

    ''' <summary>A full border is the opposite of a transparent field.</summary>
    Private Sub cbFullBorder_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbFullBorder.CheckedChanged
        ' Setting CheckBox3 raises its handler, which stores Transparent. A full border therefore
        ' writes Transparent = False.
        CheckBox3.Checked = Not cbFullBorder.Checked
    End Sub

    Private Sub chk3D_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chk3D.CheckedChanged
        SetField(Sub(i) F.aFillText(i).ThreeD = chk3D.Checked)
    End Sub

    Private Sub mumericPermissions_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mumericPermissions.ValueChanged
        SetField(Sub(i) F.aFillText(i).Permissions = CInt(mumericPermissions.Value))
    End Sub

    Private Sub txtRadioGroup_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtRadioGroup.TextChanged
        SetField(Sub(i) F.aFillText(i).RadioGroup = txtRadioGroup.Text)
    End Sub

    Private Sub txtValidation_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtValidation.TextChanged
        SetField(Sub(i) F.aFillText(i).sValidation = txtValidation.Text)
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NumericUpDown1.ValueChanged
        SetField(Sub(i) F.aFillText(i).MaxLen = CInt(NumericUpDown1.Value))
    End Sub

    ''' <summary>Default value: DefaultText, which PrefillData puts into an empty field.</summary>
    Private Sub DefaultText_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtShortListDefault.TextChanged, txtHyperCaption.TextChanged, txtCircleLabel.TextChanged, txtInvisibleDataValue.TextChanged, txtMergeParagraph.TextChanged, txtFootNote.TextChanged, txtButtonCaption.TextChanged
        Dim s As String = CType(sender, TextBox).Text
        ' Seven boxes write the same DefaultText, as do the check and "Now" settings, so the last
        ' one edited wins.
        SetField(Sub(i) F.aFillText(i).DefaultText = s)
    End Sub

    ''' <summary>"Default Value": the field's present value becomes its default.</summary>
    Private Sub Label108_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label108.Click
        ' Whatever F.ES returns for the selected field goes into txtShortListDefault. That box's
        ' TextChanged handler stores it as DefaultText on every selected field.
        If Has(KField) Then txtShortListDefault.Text = F.ES(SelIndex)
    End Sub

    ''' <summary>"Copy data to" field N: field N takes this field's value (CopyData, ValueFromIndex).</summary>
    Private Sub txtCopyData_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtCopyData.TextChanged
        If Not Has(KField) Then Exit Sub
        ' Text that is not a number gives -1, which only removes existing links.
        Dim i As Integer = SelIndex, n As Integer = If(IsNumeric(txtCopyData.Text), ToIndex(txtCopyData), -1)
        For k As Integer = 0 To UBound(F.aFillText)
            ' Any field already copying from i is unlinked first, so at most one field copies from
            ' i afterwards. Typing "12" first links field 1, then unlinks it and links field 12.
            If k <> i AndAlso F.aFillText(k).CopyData AndAlso F.aFillText(k).ValueFromIndex = i Then F.aFillText(k).CopyData = False
        Next
        ' Indices out of range, and the field itself, are not linked.
        If n >= 0 AndAlso n <= UBound(F.aFillText) AndAlso n <> i Then
            F.aFillText(n).CopyData = True
            F.aFillText(n).ValueFromIndex = i
        End If
        Changed()
    End Sub

    ''' <summary>A double click proposes the next field.</summary>
    Private Sub txtCopyData_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txtCopyData.DoubleClick
        ' Setting the text raises txtCopyData_TextChanged, which links the next field at once.
        If Has(KField) Then txtCopyData.Text = CStr(SelIndex + 1)
    End Sub

    ''' <summary>Alignment of the field's text; a double click gives it to every field of the page.</summary>
    Private Sub HAlign_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbLeft.CheckedChanged, rbHCenter.CheckedChanged, rbRight.CheckedChanged
        ' CheckedChanged fires on unchecking too; only the button being checked applies.
        If Not CType(sender, RadioButton).Checked Then Exit Sub
        ' The button's position gives the StringAlignment value (Near 0, Center 1, Far 2), so
        ' rbRight gives Far.
        Dim a As StringAlignment = CType(Array.IndexOf(New RadioButton() {rbLeft, rbHCenter, rbRight}, sender), StringAlignment)
        SetField(Sub(i) F.aFillText(i).hAlign = a)
    End Sub

    Private Sub VAlign_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbUp.CheckedChanged, rbVCenter.CheckedChanged, rbDown.CheckedChanged
        If Not CType(sender, RadioButton).Checked Then Exit Sub
        Dim a As StringAlignment = CType(Array.IndexOf(New RadioButton() {rbUp, rbVCenter, rbDown}, sender), StringAlignment)
        SetField(Sub(i) F.aFillText(i).vAlign = a)
    End Sub

    Private Sub Align_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles rbLeft.DoubleClick, rbHCenter.DoubleClick, rbRight.DoubleClick, rbUp.DoubleClick, rbVCenter.DoubleClick, rbDown.DoubleClick
        If F Is Nothing Then Exit Sub
        ' The sender belongs to only one array, so the other index is -1 and that axis is left
        ' unchanged.
        Dim h As Integer = Array.IndexOf(New RadioButton() {rbLeft, rbHCenter, rbRight}, sender)
        Dim v As Integer = Array.IndexOf(New RadioButton() {rbUp, rbVCenter, rbDown}, sender)
        ' Every field takes the alignment, selected or not, including deleted ones.
        For i As Integer = 0 To UBound(F.aFillText)
            If h >= 0 Then F.aFillText(i).hAlign = CType(h, StringAlignment)
            If v >= 0 Then F.aFillText(i).vAlign = CType(v, StringAlignment)
        Next
        Changed()
    End Sub

    Private Sub DataPlace_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDataX.Click, btnDataY.Click, btnDataW.Click, btnDataH.Click
        Dim k As Integer = Array.IndexOf(New Button() {btnDataX, btnDataY, btnDataW, btnDataH}, sender)
        ' Indexing "XYWH" gives a Char, which is passed as part. For example, btnDataW has k = 2,
        ' which gives "W" together with txtDataW.
        SetPlace(KField, "XYWH"(k), New TextBox() {txtDataX, txtDataY, txtDataW, txtDataH}(k))
    End Sub
#End Region

#Region "Pick lists, dates, type settings"
    Private Sub cboPicklistStatic_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboPicklistStatic.SelectedIndexChanged, cboPicklistStatic.TextChanged
        Dim s As String = cboPicklistStatic.Text
        ' sQuery is also written by the short-list and tree-list boxes, so the last of them edited
        ' decides the field's list.
        SetField(Sub(i) F.aFillText(i).sQuery = s)
    End Sub

    ''' <summary>"...": the pick lists known now (the form's and the main window's).</summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        LoadPicklistNames()
        ' The list drops down only when it has names, so an empty combo does not open.
        cboPicklistStatic.DroppedDown = cboPicklistStatic.Items.Count > 0
    End Sub

    ''' <summary>A short list's or tree list's items (one a line) are its list.</summary>
    Private Sub ItemList_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtShortList.TextChanged, txtTreeList.TextChanged
        Dim s As String = CType(sender, TextBox).Text
        SetField(Sub(i) F.aFillText(i).sQuery = s)
    End Sub

    Private Sub PickIndex_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtCode1.TextChanged, txtCode2.TextChanged, txtText.TextChanged, txtDayOfWeek.TextChanged
        ' Option Strict Off lets the Object sender pass as a TextBox. An empty or non-numeric box
        ' stores index 0.
        Dim n As Integer = ToIndex(sender)
        SetField(Sub(i)
                     If sender Is txtCode1 Then F.aFillText(i).Code1Index = n
                     If sender Is txtCode2 Then F.aFillText(i).Code2Index = n
                     ' Both the text box and the day-of-week box write TextIndex.
                     If sender Is txtText Or sender Is txtDayOfWeek Then F.aFillText(i).TextIndex = n
                 End Sub)
    End Sub

    Private Sub chkMultiSelect_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkMultiSelect.CheckedChanged
        SetField(Sub(i) F.aFillText(i).MultiSelect = chkMultiSelect.Checked)
    End Sub

    ''' <summary>Choosing how chosen items are separated makes the list multi-select.</summary>
    Private Sub Separator_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbCRLF.CheckedChanged, rbComma.CheckedChanged, rbSpace.CheckedChanged
        ' The box is checked only for the button turning on, and only with a field selected.
        ' Checking it raises chkMultiSelect_CheckedChanged, which stores MultiSelect.
        If CType(sender, RadioButton).Checked And Has(KField) Then chkMultiSelect.Checked = True
    End Sub

    Private Sub chkEnableOther_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkEnableOther.CheckedChanged
        SetField(Sub(i) F.aFillText(i).EnableOtherText = chkEnableOther.Checked)
    End Sub

    Private Sub ShowCodeText_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkDisplayCode.CheckedChanged, chkDisplayText.CheckedChanged, chkFormCode.CheckedChanged, chkFormText.CheckedChanged, rbBarCodeViewCode.CheckedChanged, rbBarCodeViewText.CheckedChanged
        ' The Checked value is read late-bound from either a CheckBox or a RadioButton.
        Dim b As Boolean = sender.Checked
        SetField(Sub(i)
                     ' The code check box and the bar-code "code" radio button share ViewCode; the
                     ' text pair shares ViewText.
                     If sender Is chkDisplayCode Or sender Is rbBarCodeViewCode Then F.aFillText(i).ViewCode = b
                     If sender Is chkDisplayText Or sender Is rbBarCodeViewText Then F.aFillText(i).ViewText = b
                     If sender Is chkFormCode Then F.aFillText(i).FormCode = b
                     If sender Is chkFormText Then F.aFillText(i).FormText = b
                 End Sub)
    End Sub

    Private Sub DateRule_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radFutureDate.CheckedChanged, radPastDate.CheckedChanged
        SetField(Sub(i)
                     ' Both flags are rewritten from both radio buttons, so the two events of one
                     ' switch leave the same result.
                     F.aFillText(i).MustBeFuture = radFutureDate.Checked
                     F.aFillText(i).MustBePast = radPastDate.Checked
                 End Sub)
    End Sub

    ''' <summary>Default to now: the field's default value is "Now".</summary>
    Private Sub DefaultNow_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkDefaultToNow.CheckedChanged, chkNow.CheckedChanged
        Dim b As Boolean = CType(sender, CheckBox).Checked
        SetField(Sub(i)
                     ' Unchecking clears DefaultText only when it is exactly "Now", so a default
                     ' set elsewhere is kept.
                     If b Then F.aFillText(i).DefaultText = "Now" Else If F.aFillText(i).DefaultText = "Now" Then F.aFillText(i).DefaultText = ""
                 End Sub)
    End Sub

    Private Sub Buddy_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtAge.TextChanged, txtBuddy.TextChanged
        Dim n As Integer = ToIndex(sender)
        ' The age box and the buddy box both write BuddyIndex.
        SetField(Sub(i) F.aFillText(i).BuddyIndex = n)
    End Sub

    ''' <summary>The time format (sFormula): 2200, 22:00 or 10:00 pm.</summary>
    Private Sub TimeFormat_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rb24Hour.CheckedChanged, rb24HourColon.CheckedChanged, rb12Hour.CheckedChanged
        If Not CType(sender, RadioButton).Checked Then Exit Sub
        ' The button's position picks the .NET format string. The result is stored in sFormula,
        ' which the formula boxes also write.
        Dim s As String = New String() {"HHmm", "HH:mm", "h:mm tt"}(Array.IndexOf(New RadioButton() {rb24Hour, rb24HourColon, rb12Hour}, sender))
        SetField(Sub(i) F.aFillText(i).sFormula = s)
    End Sub

    Private Sub Signature_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkLockPage.CheckedChanged, chkCanUnlock.CheckedChanged, chkAdminUnLock.CheckedChanged, chkLockBinder.CheckedChanged
        ' Any one box rewrites all four lock flags from the current states of all four boxes.
        SetField(Sub(i)
                     F.aFillText(i).SignatureLockPage = chkLockPage.Checked
                     F.aFillText(i).SignatureCanUnLock = chkCanUnlock.Checked
                     F.aFillText(i).SignatureAdminUnLock = chkAdminUnLock.Checked
                     F.aFillText(i).SignatureLockBinder = chkLockBinder.Checked
                 End Sub)
    End Sub

    ''' <summary>An expression, format or field list of the type's own (sFormula).</summary>
    Private Sub Formula_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFieldsToLock.TextChanged, txtFormula.TextChanged, txtFormula2.TextChanged
        Dim s As String = CType(sender, TextBox).Text
        ' These three boxes and the time-format buttons share sFormula, so the last one edited
        ' wins.
        SetField(Sub(i) F.aFillText(i).sFormula = s)
    End Sub

    Private Sub Formula_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txtFormula.DoubleClick, txtFormula2.DoubleClick
        Dim box As TextBox = sender
        ' InputBox returns "" on Cancel. An empty answer therefore keeps the old text, and the box
        ' cannot be cleared through this dialog.
        Dim s As String = InputBox("Formula (E(n) is the value of field n)", "Formula", box.Text)
        If Len(s) > 0 Then box.Text = s
    End Sub

    ''' <summary>A form, file, link or folder the field opens or reads (sLookupForm).</summary>
    Private Sub Lookup_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtmasterForms.TextChanged, txtHyperLink.TextChanged, txtCameraDirectory.TextChanged
        Dim s As String = CType(sender, TextBox).Text
        ' sLookupForm is shared with the picture chosen by btnImageBrowse.
        SetField(Sub(i) F.aFillText(i).sLookupForm = s)
    End Sub

    Private Sub MasterIndex_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtMasterTableNumber.TextChanged, txtMasterIndexDisplayCol.TextChanged, txtPersonelID.TextChanged
        Dim n As Integer = ToIndex(sender)
        SetField(Sub(i)
                     If sender Is txtMasterTableNumber Then F.aFillText(i).MasterTableIndex = n
                     If sender Is txtMasterIndexDisplayCol Then F.aFillText(i).FieldIndex = n
                     If sender Is txtPersonelID Then F.aFillText(i).RowIndex = n
                 End Sub)
    End Sub

    ''' <summary>Auto fill personnel needs the personnel ID field.</summary>
    Private Sub chkAutoFillPersonell_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkAutoFillPersonell.CheckedChanged
        txtPersonelID.Enabled = chkAutoFillPersonell.Checked
        ' Clearing the box raises MasterIndex_TextChanged, and ToIndex("") stores RowIndex 0.
        If Not chkAutoFillPersonell.Checked Then txtPersonelID.Text = ""
    End Sub

    ''' <summary>The element whose value the field shows (photo number, bar code).</summary>
    Private Sub ValueIndex_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtImageIndex.TextChanged, txtBarCode.TextChanged
        Dim n As Integer = ToIndex(sender)
        ' ValueFromIndex is also set by the "Copy data to" link on its target field, so these
        ' boxes and that link write the same value.
        SetField(Sub(i) F.aFillText(i).ValueFromIndex = n)
    End Sub

    Private Sub MinMax_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtMinimum.TextChanged, txtMaximum.TextChanged
        Dim n As Integer = ToIndex(sender)
        SetField(Sub(i)
                     ' Any sender other than txtMinimum is treated as the maximum.
                     If sender Is txtMinimum Then F.aFillText(i).Minimum = n Else F.aFillText(i).Maximum = n
                 End Sub)
    End Sub

    ''' <summary>The limits are whole numbers when no decimal places are allowed.</summary>
    Private Sub DecimalPlaces_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DecimalPlaces.ValueChanged
        If DecimalPlaces.Value = 0 Then
            ' CInt rounds half to even, so "2.5" becomes "2" and "3.5" becomes "4". Setting the
            ' text stores the limit again through MinMax_TextChanged.
            If IsNumeric(txtMinimum.Text) Then txtMinimum.Text = CStr(CInt(Val(txtMinimum.Text)))
            If IsNumeric(txtMaximum.Text) Then txtMaximum.Text = CStr(CInt(Val(txtMaximum.Text)))
        End If
    End Sub

    Private Sub gbHyperLink_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles gbHyperLink.Enter
        ' The caption prefills the link text only when it is empty, so a text the user typed is
        ' kept.
        If Has(KField) AndAlso Len(txtHyperCaption.Text) = 0 Then txtHyperCaption.Text = F.CaptionText(SelIndex)
    End Sub

    Private Sub gbMergeParagraph_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles gbMergeParagraph.Enter
        cboMergeFields.Items.Clear()
        If F Is Nothing Then Exit Sub
        ' Deleted fields and fields without an alias are left out.
        For Each ft As ClientAssembly.tFillText In F.aFillText
            If Not ft.bDeleted AndAlso Len(ft.Alias) > 0 Then cboMergeFields.Items.Add(ft.Alias)
        Next
    End Sub

    ''' <summary>Puts the chosen field's name into the merged text, where the cursor is.</summary>
    Private Sub cboMergeFields_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboMergeFields.SelectedIndexChanged
        If cboMergeFields.SelectedIndex < 0 Then Exit Sub
        ' SelectedText replaces the selection, or inserts at the caret. Alias "Name" gives
        ' "[Name]", and TextChanged then stores the paragraph as DefaultText.
        txtMergeParagraph.SelectedText = "[" & cboMergeFields.Text & "]"
    End Sub

    Private Sub chkCheck_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkCheck.CheckedChanged
        ' "1" or "" goes into DefaultText, which the default-value boxes and "Now" share.
        SetField(Sub(i) F.aFillText(i).DefaultText = If(chkCheck.Checked, "1", ""))
    End Sub

    ''' <summary>The code kept when a box is checked; a foot note's symbol (DefaultCode).</summary>
    Private Sub txtSaveValue_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSaveValue.TextChanged
        SetField(Sub(i) F.aFillText(i).DefaultCode = txtSaveValue.Text)
    End Sub

    Private Sub FootNoteSymbol_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbLabel.CheckedChanged, rbCircle.CheckedChanged, rbPlus.CheckedChanged, rbAsterisk.CheckedChanged, rbDownTriangle.CheckedChanged, rbUpTriangle.CheckedChanged, rbMinus.CheckedChanged, rbX.CheckedChanged, rbDiamond.CheckedChanged, rbSquare.CheckedChanged
        Dim rb As RadioButton = sender
        If Not rb.Checked Then Exit Sub
        ' The symbol is the control's name without its first two characters, so rbDiamond stores
        ' "Diamond". It shares DefaultCode with txtSaveValue.
        Dim s As String = Mid(rb.Name, 3)
        SetField(Sub(i) F.aFillText(i).DefaultCode = s)
    End Sub

    ''' <summary>The recognition scope (Factoid): an input scope or a dictionary.</summary>
    Private Sub Factoid_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles cboFactoid.SelectedIndexChanged, cboFactoid.TextChanged, cboDictionary.SelectedIndexChanged, cboDictionary.TextChanged
        Dim cbo As ComboBox = sender
        Dim s As String = cbo.Text
        ' For a factoid chosen from the list, the code at the same index replaces the shown text.
        ' Typed text, or any dictionary choice, is stored as it reads.
        If sender Is cboFactoid AndAlso FactoidCode IsNot Nothing AndAlso cbo.SelectedIndex >= 0 AndAlso cbo.SelectedIndex <= UBound(FactoidCode) Then
            s = FactoidCode(cbo.SelectedIndex)
            ' FactoidDescription is read by the same index as the names and codes, and only within
            ' its own bounds.
            If FactoidDescription IsNot Nothing AndAlso cbo.SelectedIndex <= UBound(FactoidDescription) Then lblFactoidDesc.Text = FactoidDescription(cbo.SelectedIndex)
        End If
        ' Both combos write Factoid, so the one changed last decides it.
        SetField(Sub(i) F.aFillText(i).Factoid = s)
    End Sub

    Private Sub btnInputScope_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInputScope.Click
        lblFactoidDesc.Visible = Not lblFactoidDesc.Visible
    End Sub

    Private Sub chkDisableShortcuts_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkDisableShortcuts.CheckedChanged
        SetField(Sub(i) F.aFillText(i).DisableShortcuts = chkDisableShortcuts.Checked)
    End Sub

    Private Sub chkCoerce_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkCoerce.CheckedChanged
        SetField(Sub(i) F.aFillText(i).Coerce = chkCoerce.Checked)
    End Sub

    ''' <summary>A learning field offers the filter and the alphabetical order.</summary>
    Private Sub chkLearning_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkLearning.CheckedChanged, chkLearningAlphabetize.CheckedChanged, txtLearningFilter.TextChanged
        ' This writes nothing to the fields; the events of the alphabetise box and the filter only
        ' refresh the display here.
        chkLearningAlphabetize.Enabled = chkLearning.Checked
        txtLearningFilter.Visible = chkLearning.Checked
        lblLearnFieldFilter.Visible = chkLearning.Checked
    End Sub

    ''' <summary>Reusing the tree's data and appending text go with a tree list only.</summary>
    Private Sub TreeList_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkAppendText.CheckedChanged, chkNoRebuild.CheckedChanged
        ' Reusing the tree's data locks the item text. Nothing is written to the fields.
        txtTreeList.Enabled = Not chkNoRebuild.Checked
    End Sub

    Private Sub cboCaptAlign_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboCaptAlign.SelectedIndexChanged
        ' Enum.Parse throws ArgumentException for text that is not a ContentAlignment name.
        ' "BottomRight" gives Far on both axes.
        Dim a As ContentAlignment = [Enum].Parse(GetType(ContentAlignment), cboCaptAlign.Text)
        SetField(Sub(i)
                     F.aFillText(i).hAlign = AlignOf(a, False)
                     F.aFillText(i).vAlign = AlignOf(a, True)
                 End Sub)
    End Sub

    Private Sub cboImageAlign_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboImageAlign.SelectedIndexChanged
        ' This changes only the preview button; no field is written.
        btnPreview.ImageAlign = [Enum].Parse(GetType(ContentAlignment), cboImageAlign.Text)
    End Sub

    ''' <summary>The button's picture (sLookupForm).</summary>
    Private Sub btnImageBrowse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnImageBrowse.Click
        If Not Has(KField) Then Exit Sub
        OpenFileDialog1.Filter = "Pictures|*.bmp;*.jpg;*.jpeg;*.gif;*.png;*.ico|All files|*.*"
        If OpenFileDialog1.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        Dim s As String = OpenFileDialog1.FileName
        ' The path is stored in sLookupForm, which the lookup boxes also write.
        SetField(Sub(i) F.aFillText(i).sLookupForm = s)
        ' Image.FromFile keeps the file locked for as long as the preview image lives.
        btnPreview.Image = Image.FromFile(s)
    End Sub

    ''' <summary>Keeps the script shown here, then opens the main window's script editor.</summary>
    Private Sub btnScript_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnScript.Click
        If F Is Nothing Then Exit Sub
        ' Pending edits are applied first, so the editor opens on the text shown here.
        If ScriptChanged Then ApplyScript()
        ' PerformClick raises the menu item's Click, as if the user had chosen Scripting.
        If F.MyMDIForm IsNot Nothing Then F.MyMDIForm.mnuScripting.PerformClick()
    End Sub

    Private Sub rtbScript_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rtbScript.TextChanged
        ' m_Loading keeps the program's own fill of the box from counting as a user edit.
        If Not m_Loading Then ScriptChanged = True
    End Sub
#End Region

End Class
