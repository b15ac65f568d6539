' Provides an on-screen keypad that edits the text box MyFormFill.InputText. In normal mode it
' inserts, backspaces or deletes characters at that box's caret; for time fields it builds a
' four-digit time instead. SetButtons should run before the pad is used: it reads the field's
' control type, relabels and shows or hides the extra keys, and for time fields shows Panel1 with
' four one-digit boxes seeded from the clock. In time mode iHourMinute acts as a cursor over those
' boxes, and the whole time string is rewritten into InputText after every key. Closing normally
' only hides the form and saves the fill text.
Option Compare Text


Friend Class frmNumberPad


    ''' <summary>
    ''' Position of the time digit the next key fills, 1 to 4 (hour tens, hour units, minute tens,
    ''' minute units); the keypress logic treats 0 the same as 1.
    ''' </summary>
    Friend iHourMinute As Integer
    ''' <summary>
    ''' When set, time output is written as "HH:MM" without am/pm.
    ''' </summary>
    Private bColon As Boolean = False
    ''' <summary>
    ''' When set, hours are limited to 01 to 12 and "am" or "pm" is appended from the radio buttons.
    ''' </summary>
    Private b12Hour As Boolean = False
    Public Property TwelveHourClock() As Boolean
        Get
            Return b12Hour
        End Get
        Set(ByVal value As Boolean)
            ' The colon label is shown while either format flag is set and hidden only when both
            ' are cleared, so this setter and Colon24Clock each check the other flag before hiding
            ' it.
            b12Hour = value
            If value Then
                lblColon.Visible = True
            Else
                If Not bColon Then lblColon.Visible = False
            End If
        End Set
    End Property
    Public Property Colon24Clock() As Boolean
        Get
            Return bColon
        End Get
        Set(ByVal value As Boolean)
            bColon = value
            If bColon Then
                lblColon.Visible = True
            Else
                If Not b12Hour Then lblColon.Visible = False
            End If
        End Set
    End Property
    Public Property HourMinute() As Integer
        Get
            Return iHourMinute
        End Get
        Set(ByVal value As Integer)
            ' Every box is reset to lime before one is painted yellow, so only the active digit is
            ' highlighted; a value outside 1 to 4, such as 0, leaves all four lime but is still
            ' stored.
            TextBox1.ForeColor = Color.Lime
            TextBox2.ForeColor = Color.Lime
            TextBox3.ForeColor = Color.Lime
            TextBox4.ForeColor = Color.Lime
            Select Case value
                Case 1
                    TextBox1.ForeColor = Color.Yellow
                Case 2
                    TextBox2.ForeColor = Color.Yellow
                Case 3
                    TextBox3.ForeColor = Color.Yellow
                Case 4
                    TextBox4.ForeColor = Color.Yellow
            End Select
            iHourMinute = value
        End Set
    End Property


    Private Sub btn0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    btn0.Click, btn1.Click, btn10.Click, btn11.Click, btn12.Click, _
    btn13.Click, btn14.Click, btn15.Click, btn2.Click, _
    btn3.Click, btn4.Click, btn5.Click, btn6.Click, btn7.Click, btn8.Click, btn9.Click
        ' One handler serves all sixteen keys, and the key's own caption is the symbol it types,
        ' so relabelling in SetButtons changes what is typed.
        Dim btn As Button = CType(sender, Button)
        Dim strSymbol As String = btn.Text
        ' In the phone layout btn14 is labelled "(" and btn15 ")", and these two tests make btn14
        ' type ")" and btn15 type "(".
        If btn.Name = "btn15" And strSymbol = ")" Then
            strSymbol = "("
        ElseIf btn.Name = "btn14" And strSymbol = "(" Then
            strSymbol = ")"
        End If
        Dim iPos As Integer = MyFormFill.InputText.SelectionStart

        iPos = iPos + 1
        If iPos < 0 Then iPos = 0

        If Panel1.Visible Then
            ' Each branch accepts a digit only if it can begin a valid time at the current
            ' position and then advances the cursor; a rejected digit changes nothing and leaves
            ' the cursor in place.
            If b12Hour Then
                Select Case iHourMinute
                    Case 0, 1
                        Select Case strSymbol
                            ' In 12-hour mode the hour tens digit may only be 0 or 1. If the units
                            ' box then holds something above 2 it is reset to 0, so typing 1 over
                            ' a shown "15" gives "10" rather than an hour of 15.
                            Case "0", "1"
                                TextBox1.Text = strSymbol
                                HourMinute = 2
                                Select Case TextBox2.Text
                                    Case "0", "1", "2"
                                    Case Else
                                        TextBox2.Text = "0"
                                End Select
                            Case Else
                        End Select
                    Case 2
                        ' After a leading 1 the units digit is limited to 0 to 2 (hours 10 to 12);
                        ' after a leading 0 any key is taken.
                        If TextBox1.Text = "1" Then
                            Select Case strSymbol
                                Case "0", "1", "2"
                                    TextBox2.Text = strSymbol
                                    HourMinute = 3
                                Case Else
                            End Select
                        Else
                            TextBox2.Text = strSymbol
                            HourMinute = 3
                        End If
                    Case 3
                        Select Case strSymbol
                            ' The minute tens digit is limited to 0 to 5 in both clock modes.
                            Case "0", "1", "2", "3", "4", "5"
                                TextBox3.Text = strSymbol
                                HourMinute = 4
                            Case Else
                        End Select
                    Case 4
                        TextBox4.Text = strSymbol
                        ' The minute units digit takes any key and wraps the cursor back to the
                        ' first hour digit, so a fifth key starts overwriting the hour.
                        HourMinute = 1
                End Select
            Else
                Select Case iHourMinute
                    Case 0, 1
                        Select Case strSymbol
                            ' In 24-hour mode the hour tens digit may be 0 to 2. After typing 2, a
                            ' units digit above 3 is reset to 0: a shown "27" becomes "20".
                            Case "0", "1", "2"
                                TextBox1.Text = strSymbol
                                HourMinute = 2
                                Select Case TextBox2.Text
                                    Case "0", "1", "2", "3"
                                    Case Else
                                        TextBox2.Text = "0"
                                End Select
                            Case Else
                        End Select
                    Case 2
                        ' After a leading 2 the units digit is limited to 0 to 3 (hours 20 to 23).
                        If TextBox1.Text = "2" Then
                            Select Case strSymbol
                                Case "0", "1", "2", "3"
                                    TextBox2.Text = strSymbol
                                    HourMinute = 3
                                Case Else
                            End Select
                        Else
                            TextBox2.Text = strSymbol
                            HourMinute = 3
                        End If
                    Case 3
                        Select Case strSymbol
                            Case "0", "1", "2", "3", "4", "5"
                                TextBox3.Text = strSymbol
                                HourMinute = 4
                            Case Else
                        End Select
                    Case 4
                        TextBox4.Text = strSymbol
                        HourMinute = 1
                End Select
            End If
            ' The target text is rebuilt from all four boxes after every key. Here the 12-hour
            ' flag is tested before the colon flag, so with both set, typing 1, 1, 3, 0 with PM
            ' checked writes "11:30 pm".
            If b12Hour Then
                If rbAM.Checked Then
                    MyFormFill.InputText.Text = TextBox1.Text & TextBox2.Text & ":" & _
                                                TextBox3.Text & TextBox4.Text & " am"
                Else
                    MyFormFill.InputText.Text = TextBox1.Text & TextBox2.Text & ":" & _
                                                TextBox3.Text & TextBox4.Text & " pm"
                End If
            ElseIf bColon Then
                MyFormFill.InputText.Text = TextBox1.Text & TextBox2.Text & ":" & _
                                            TextBox3.Text & TextBox4.Text
            Else
                MyFormFill.InputText.Text = TextBox1.Text & TextBox2.Text & _
                                            TextBox3.Text & TextBox4.Text

            End If
        Else
            ' Outside time mode the symbol is inserted at the caret of InputText, replacing any
            ' selection.
            FillInputTextOnFrmXML(strSymbol)
        End If

    End Sub

    ''' <summary>
    ''' index is only used when FieldType is left at oText_Plain; then the type comes from
    ''' MyFormFill.aFillText(index). Passing oText_Plain explicitly therefore behaves like omitting
    ''' it.
    ''' </summary>
    Public Sub SetButtons(ByVal index As Integer, _
    Optional ByVal FieldType As ClientAssembly.eControlType = ClientAssembly.eControlType.oText_Plain)

        Dim ctlFType As New ClientAssembly.eControlType
        If FieldType = ClientAssembly.eControlType.oText_Plain Then
            ctlFType = MyFormFill.aFillText(index).oControlType
        Else
            ctlFType = FieldType
        End If

        ' The time panel and update button are hidden first, and only the time case shows them
        ' again, so switching from a time field to any other type removes them.
        Panel1.Visible = False
        btnUpdateTime.Visible = False
        Select Case ctlFType
            Case ClientAssembly.eControlType.oText_Numeric _
            , ClientAssembly.eControlType.oText_Float _
            , ClientAssembly.eControlType.oText_OD
                btn10.Text = "-"
                btn10.Visible = True
                btn11.Visible = False
                btn12.Visible = False
                btn13.Visible = False
                btn14.Visible = False
                btn15.Visible = False
                rbAM.Visible = False
                rbPM.Visible = False
            Case ClientAssembly.eControlType.oText_Bizarre _
            , ClientAssembly.eControlType.oText_Money
                btn10.Text = "."
                btn10.Visible = True
                btn11.Visible = False
                btn12.Visible = False
                btn13.Visible = False
                btn14.Visible = False
                btn15.Visible = False
                rbAM.Visible = False
                rbPM.Visible = False
            Case ClientAssembly.eControlType.oText_Phone
                btn10.Visible = False
                btn11.Visible = False
                btn12.Visible = False
                btn13.Text = "-"
                btn14.Text = "("
                btn15.Text = ")"
                btn13.Visible = True
                btn14.Visible = True
                btn15.Visible = True
                rbAM.Visible = False
                rbPM.Visible = False
            Case ClientAssembly.eControlType.oText_Plain _
            , ClientAssembly.eControlType.oText_Paragraph
                btn10.Visible = False
                btn11.Visible = False
                btn12.Visible = False
                btn13.Visible = False
                btn14.Visible = False
                btn15.Visible = False
                rbAM.Visible = False
                rbPM.Visible = False
            Case ClientAssembly.eControlType.oText_Time
                '##################################################
                'set controls for the clock setting
                '##################################################
                iHourMinute = 1
                TextBox1.ForeColor = Color.Yellow
                TextBox2.ForeColor = Color.Lime
                TextBox3.ForeColor = Color.Lime
                TextBox4.ForeColor = Color.Lime
                Dim strHourSetting As String
                Dim strMinuteSetting As String
                strHourSetting = CStr(Now.Hour)
                If b12Hour Then
                    ' strHourSetting is a string compared with a number, so it is converted
                    ' numerically. At 15:07 in 12-hour mode PM is checked and the hour becomes
                    ' "3", padded below to "03", giving boxes 0, 3, 0, 7. At 12 PM is checked and
                    ' the hour is kept. Hour 0 checks AM and shows "00".
                    If strHourSetting > 12 Then
                        rbPM.Checked = True
                        strHourSetting = CStr(strHourSetting - 12)
                    ElseIf strHourSetting = 12 Then
                        rbPM.Checked = True
                    Else
                        rbAM.Checked = True
                    End If
                    rbAM.Visible = True
                    rbPM.Visible = True
                Else
                    rbAM.Visible = False
                    rbPM.Visible = False
                End If
                strMinuteSetting = Now.Minute
                If Len(strHourSetting) = 1 Then strHourSetting = "0" & strHourSetting
                If Len(strMinuteSetting) = 1 Then strMinuteSetting = "0" & strMinuteSetting

                btn10.Visible = False
                btn11.Visible = False
                btn12.Visible = False
                btn13.Visible = False
                btn14.Visible = False
                btn15.Visible = False
                Panel1.Visible = True
                btnUpdateTime.Visible = True

                ' Mid is 1-based, so after padding each call takes one character: "03" puts 0 in
                ' the first box and 3 in the second.
                TextBox1.Text = Mid(strHourSetting, 1, 1)
                TextBox2.Text = Mid(strHourSetting, 2, 1)
                TextBox3.Text = Mid(strMinuteSetting, 1, 1)
                TextBox4.Text = Mid(strMinuteSetting, 2, 1)

                ' Only an empty target is seeded, and with plain HHMM digits regardless of the
                ' colon or 12-hour flags; existing text is kept until a digit key or the update
                ' button rewrites it.
                If Len(MyFormFill.InputText.Text) = 0 Then _
                MyFormFill.InputText.Text = strHourSetting & strMinuteSetting
                '##################################################
            Case Else
                ' Every other type gets a layout with all six extra keys relabelled as a decimal
                ' point and arithmetic symbols.
                btn10.Text = "."
                btn10.Visible = True
                btn11.Text = "="
                btn11.Visible = True
                btn12.Text = "-"
                btn12.Visible = True
                btn13.Text = "+"
                btn13.Visible = True
                btn14.Text = "*"
                btn14.Visible = True
                btn15.Text = "/"
                btn15.Visible = True
        End Select

    End Sub
    ''' <summary>
    ''' Replaces the current selection of InputText with NewChar, or inserts it at the caret when
    ''' nothing is selected, then places the caret just after it. Mid is 1-based, so Mid(s, 1, n) is
    ''' the first n characters. For "12345" with the caret at 2, inserting "9" gives "12" &amp; "9"
    ''' &amp; "345" = "129345", caret 3. With two characters selected from 2 it gives "12" &amp; "9"
    ''' &amp; "5" = "1295".
    ''' </summary>
    Public Sub FillInputTextOnFrmXML(ByVal NewChar As String)
        If MyFormFill Is Nothing Then Exit Sub
        Dim strIText As String = MyFormFill.InputText.Text
        Dim iSelStart As Integer = MyFormFill.InputText.SelectionStart
        Dim iSelLength As Integer = MyFormFill.InputText.SelectionLength

        Select Case iSelStart
            Case 0
                If iSelLength = 0 Then
                    MyFormFill.InputText.Text = NewChar & strIText
                Else
                    ' With the selection starting at 0, the first iSelLength characters are
                    ' dropped: "12345" with 2 selected and "9" gives "9345".
                    MyFormFill.InputText.Text = NewChar & Mid(strIText, iSelLength + 1)
                End If
            Case Else
                If iSelLength = 0 Then
                    MyFormFill.InputText.Text = Mid(strIText, 1, iSelStart) & NewChar & _
                                                Mid(strIText, iSelStart + 1)
                Else
                    MyFormFill.InputText.Text = Mid(strIText, 1, iSelStart) & NewChar & _
                                                Mid(strIText, iSelStart + iSelLength + 1)
                End If
        End Select

        MyFormFill.InputText.SelectionStart = iSelStart + 1

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'backspace key

        If MyFormFill Is Nothing Then Exit Sub
        Dim strIText As String = MyFormFill.InputText.Text
        Dim iSelStart As Integer = MyFormFill.InputText.SelectionStart
        Dim iSelLength As Integer = MyFormFill.InputText.SelectionLength
        ' Nothing is removed when the caret or selection starts at 0.
        Select Case iSelStart
            Case 0
            Case Else
                If iSelLength = 0 Then
                    ' With no selection the character before the caret goes: "12345" with the
                    ' caret at 3 gives "12" & "45" = "1245", and the caret ends at 2.
                    MyFormFill.InputText.Text = Mid(strIText, 1, iSelStart - 1) & _
                                                Mid(strIText, iSelStart + 1)
                Else
                    ' With a selection the selected text is removed instead, and the start is
                    ' bumped by one so the subtraction below leaves the caret at the selection
                    ' start: "12345" selecting 2 from 1 gives "145", caret 1.
                    MyFormFill.InputText.Text = Mid(strIText, 1, iSelStart) & _
                                                Mid(strIText, iSelStart + iSelLength + 1)
                    iSelStart = iSelStart + 1
                End If
        End Select
        ' At position 0 this would set SelectionStart to -1, which a TextBox rejects with an
        ' exception; the empty Catch swallows it.
        Try
            MyFormFill.InputText.SelectionStart = iSelStart - 1
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Commits the time boxes to the target text when they are visible, then closes. FormClosing
    ''' turns the close into a hide and a save.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'done key

        If TextBox1.Visible Then
            ' Unlike the keypress handler, the colon flag is tested before the 12-hour flag here.
            If bColon Then
                MyFormFill.InputText.Text = TextBox1.Text & TextBox2.Text & ":" & _
                                            TextBox3.Text & TextBox4.Text
            ElseIf TwelveHourClock Then
                If rbAM.Checked Then
                    MyFormFill.InputText.Text = TextBox1.Text & TextBox2.Text & ":" & _
                                                TextBox3.Text & TextBox4.Text & " am"
                Else
                    MyFormFill.InputText.Text = TextBox1.Text & TextBox2.Text & ":" & _
                                                TextBox3.Text & TextBox4.Text & " pm"
                End If
            Else
                MyFormFill.InputText.Text = TextBox1.Text & TextBox2.Text & _
                                            TextBox3.Text & TextBox4.Text

            End If
        End If

        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        'delete key

        If MyFormFill Is Nothing Then Exit Sub
        Dim strIText As String = MyFormFill.InputText.Text
        Dim iSelStart As Integer = MyFormFill.InputText.SelectionStart
        Dim iSelLength As Integer = MyFormFill.InputText.SelectionLength
        ' Nothing is removed when the caret is already at the end of the text.
        Select Case iSelStart
            Case Len(MyFormFill.InputText.Text)
            Case Else
                If iSelLength = 0 Then
                    ' With no selection the character after the caret goes: "12345" with the caret
                    ' at 2 gives "12" & Mid(s, 4) = "1245", and the caret stays at 2.
                    MyFormFill.InputText.Text = Mid(strIText, 1, iSelStart) & _
                                                Mid(strIText, iSelStart + 2)
                Else
                    MyFormFill.InputText.Text = Mid(strIText, 1, iSelStart) & _
                                                Mid(strIText, iSelStart + iSelLength + 1)
                End If
        End Select
        Try
            MyFormFill.InputText.SelectionStart = iSelStart
        Catch ex As Exception

        End Try
    End Sub
    Private Sub frmNumberPad_FormClosing(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' When the main form forces shutdown, the close goes ahead and no fill text is saved here.
        If frmxml.MyMDIForm.ForceClose Then
            Exit Sub
        End If
        ' Otherwise the close is cancelled and the form hidden, so the same instance can be shown
        ' again. Every Close call in this form therefore also saves through SaveFilltext.
        e.Cancel = True
        Me.Hide()

        MyFormFill.SaveFilltext(True, False, False)
    End Sub

    Private Sub TextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Click
        ' Clicking a digit box makes it the one the next key fills and moves the yellow highlight
        ' onto it.
        HourMinute = 1
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub TextBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.Click
        HourMinute = 2
    End Sub
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub
    Private Sub TextBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.Click
        HourMinute = 3
    End Sub
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

    End Sub
    Private Sub TextBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.Click
        HourMinute = 4
    End Sub
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub Panel1_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.VisibleChanged
        ' Keeps the update-time button shown exactly while the time panel is shown.
        btnUpdateTime.Visible = Panel1.Visible
    End Sub

    ''' <summary>
    ''' Loads the current time into the four boxes, writes it to the target text in the active
    ''' format, then closes, which hides the form and saves. It follows the same 12-hour conversion
    ''' as SetButtons but changes the radio buttons only in 12-hour mode.
    ''' </summary>
    Private Sub btnUpdateTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateTime.Click
        Dim strHourSetting As String = Now.Hour
        Dim strMinuteSetting As String = Now.Minute
        If TwelveHourClock Then
            If strHourSetting > 12 Then
                rbPM.Checked = True
                strHourSetting = CStr(strHourSetting - 12)
            ElseIf strHourSetting = 12 Then
                rbPM.Checked = True
            Else
                rbAM.Checked = True
            End If
        End If
        If Len(strHourSetting) = 1 Then strHourSetting = "0" & strHourSetting
        If Len(strMinuteSetting) = 1 Then strMinuteSetting = "0" & strMinuteSetting
        TextBox1.Text = Mid(strHourSetting, 1, 1)
        TextBox2.Text = Mid(strHourSetting, 2, 1)
        TextBox3.Text = Mid(strMinuteSetting, 1, 1)
        TextBox4.Text = Mid(strMinuteSetting, 2, 1)
        ' As in the done key, the colon flag takes priority over the 12-hour flag here.
        If bColon Then
            MyFormFill.InputText.Text = TextBox1.Text & TextBox2.Text & ":" & _
                                        TextBox3.Text & TextBox4.Text
        ElseIf TwelveHourClock Then
            If rbAM.Checked Then
                MyFormFill.InputText.Text = TextBox1.Text & TextBox2.Text & ":" & _
                                            TextBox3.Text & TextBox4.Text & " am"
            Else
                MyFormFill.InputText.Text = TextBox1.Text & TextBox2.Text & ":" & _
                                            TextBox3.Text & TextBox4.Text & " pm"
            End If
        Else
            MyFormFill.InputText.Text = TextBox1.Text & TextBox2.Text & _
                                        TextBox3.Text & TextBox4.Text

        End If
        Me.Close()
        If frmxml.InputText.Visible Then

        End If
    End Sub

    Private Sub frmNumberPad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim sWidth As String = Me.Width

    End Sub
End Class
