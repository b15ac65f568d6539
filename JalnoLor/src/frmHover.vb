' A floating ink window turns handwriting into a list selection or a committed value, depending on
' ComboMode. In combo mode every stroke runs DoReco, which recognizes the ink and selects the
' first DropBox entry that starts with the text. On a miss it recognizes again against a word list
' built from entries that share the last matched prefix. Otherwise a hover timer, driven by mouse
' leave, enter and move, calls Reco after a pause; Reco hands the strokes and IDX to frmxml and
' hides the window. String comparisons here are case-insensitive under the text compare option.
Option Compare Text
Imports Microsoft.Office.Interop

Partial Class frmHover
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Passed unchanged to frmxml.DoReco when ink is committed outside combo mode.
    ''' </summary>
    Public IDX As Integer
    ''' <summary>
    ''' When True, each stroke is recognized at once into a DropBox selection and the hover timer is
    ''' left alone.
    ''' </summary>
    Public ComboMode As Boolean
    ''' <summary>
    ''' Form width converted to ink-space units by the Resize handler; the stroke handler compares
    ''' ink extents against it.
    ''' </summary>
    Public InkWidth As Long
    Public inkHeight As Long
    Dim ComboString As String
    ''' <summary>
    ''' Last recognized text that matched a DropBox entry; DoReco uses it as the prefix that narrows
    ''' the next recognition.
    ''' </summary>
    Dim LastString As String
    Dim recoResult As Microsoft.Ink.RecognitionResult
    Public DropBox As ListBox
    Public MyMDIForm As SDKMainForm

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Recognizes all current ink and selects the matching DropBox entry, or changes nothing when
    ''' nothing matches or recognition does not succeed.
    ''' </summary>
    Public Sub DoReco()
        Dim strokes As Microsoft.Ink.Strokes
        Dim status As Microsoft.Ink.RecognitionStatus
        Dim wordlength As Integer
        Dim lookat As Integer
        Dim FirstCharIndex, LastCharIndex As Integer
        Dim TopChar, lastchar As String
        Dim wordlist As Microsoft.Ink.WordList
        Dim Startat As Integer
        Dim StopAt As Integer
        Dim LoopCounter As Integer
        strokes = Me.InkPicture1.Ink.Strokes()
        If strokes.Count > 0 Then
            ' The context is detached from its strokes before the factoid and flags change, then
            ' reattached; EndInkInput marks the input as complete before Recognize runs.
            myRecoContext.Strokes = Nothing
            myRecoContext.RecognitionFlags = Nothing
            myRecoContext.Factoid = "(!IS_ONECHAR)+"
            myRecoContext.Strokes = strokes
            myRecoContext.EndInkInput()
            recoResult = myRecoContext.Recognize(status)
            ' An enum compared with Nothing is compared with its zero value, which this code takes
            ' as a successful recognition.
            If status = Nothing Then
                ComboString = Trim(recoResult.TopString)
                wordlength = Len(ComboString)
                ' Find the string
                FirstCharIndex = Me.DropBox.FindString(ComboString)
                'Smart Recognition
                If FirstCharIndex = -1 Then
                    ' Narrowing needs an earlier match; without LastString a miss leaves the
                    ' selection as it was.
                    If Len(LastString) > 0 Then
                        wordlist = New Microsoft.Ink.WordList
                        TopChar = ""
                        Startat = Me.DropBox.FindString(LastString)
                        ' The scan starts one entry before the first match of LastString, or at
                        ' the first entry when that is the match. Narrowing runs only when
                        ' LastString is found.
                        If Startat > 0 Then Startat = Startat - 1
                        lastchar = ""
                        ' Word-list entries are cut to the length of the text just recognized, so
                        ' they compete with prefixes of that length.
                        lookat = Len(ComboString)
                        If Startat >= 0 Then
                            '' check the rest of the string...
                            For LoopCounter = Startat To Me.DropBox.Items.Count - 1
                                If InStr(CStr(DropBox.Items.Item(LoopCounter)), LastString, CompareMethod.Text) = 1 Then

                                    lastchar = CStr(DropBox.Items.Item(LoopCounter))
                                    ' Only changes from the previous added word are kept, so
                                    ' repeats are dropped only when they sit next to each other.
                                    ' Example: LastString "ca", recognized text length 3, entries
                                    ' "cab", "cabin", "car" give the words "cab" and "car".
                                    If Not TopChar = Mid(lastchar, 1, lookat) Then
                                        TopChar = Mid(lastchar, 1, lookat)
                                        wordlist.Add(TopChar)
                                    End If
                                End If
                            Next
                            myRecoContext.Strokes = Nothing
                            myRecoContext.WordList = wordlist
                            myRecoContext.Factoid = Microsoft.Ink.Factoid.WordList
                            myRecoContext.RecognitionFlags = 2
                            myRecoContext.Strokes = strokes
                            myRecoContext.EndInkInput()
                            recoResult = myRecoContext.Recognize(status)
                            If status = Nothing Then
                                ComboString = Trim(recoResult.TopString)
                                ' loop through and remove weird ascii characters
                                For LoopCounter = 1 To Len(ComboString)
                                    If Asc(Mid(ComboString, LoopCounter, 1)) > 128 Then
                                        ComboString = Replace(ComboString, Mid(ComboString, LoopCounter, 1), " ")
                                    End If
                                Next LoopCounter

                                wordlength = Len(ComboString)
                                ' Find the Word
                                FirstCharIndex = Me.DropBox.FindString(ComboString)
                                ' When FindString misses, the entries from Startat on are scanned
                                ' for one that starts with the text, compared without case.
                                If FirstCharIndex = -1 Then
                                    For LoopCounter = Startat To Me.DropBox.Items.Count - 1
                                        If InStr(CStr(DropBox.Items.Item(LoopCounter)), ComboString, CompareMethod.Text) = 1 Then
                                            LastString = ComboString
                                            Me.DropBox.SelectedIndex = LoopCounter
                                            Exit For
                                        End If
                                    Next LoopCounter
                                Else
                                    LastString = ComboString
                                    DropBox.SelectedIndex = FirstCharIndex
                                End If
                            End If
                        End If
                    End If

                Else
                    LastString = ComboString
                    Me.DropBox.SelectedIndex = FirstCharIndex
                End If

            End If


        End If
    End Sub

    ''' <summary>
    ''' After each stroke the hover timer stops. Combo mode recognizes at once; otherwise the timer
    ''' restarts so a pause commits the ink.
    ''' </summary>
    Private Sub InkPicture1_Stroke(ByVal sender As Object, ByVal e As Microsoft.Ink.InkCollectorStrokeEventArgs) Handles InkPicture1.Stroke
        Dim r As System.Drawing.Rectangle
        Dim g As Graphics
        Dim p As Point
        Me.HoverTimer.Enabled = False

        ' may need to resize
        p = New Point
        ' Bounding box of all ink, in ink-space units, the same units as InkWidth.
        r = Me.InkPicture1.Ink.GetBoundingBox
        If Me.ComboMode Then
            DoReco()
        Else
            ' Ink past two thirds of the width makes the form taller: the bottom of the ink is
            ' converted to pixels and 50 is added.
            If r.X + r.Width > Me.InkWidth / 1.5 Then
                p.Y = r.Y + r.Height
                p.X = 0
                g = Me.InkPicture1.CreateGraphics
                Me.InkPicture1.Renderer.InkSpaceToPixel(g, p)
                Me.Height = p.Y + 50
            End If
            Me.HoverTimer.Interval = 500
            Me.HoverTimer.Enabled = True
        End If
        ' Ink past half the width grows the form by half again, but only if the new right edge
        ' still fits inside the primary screen's working area. Example: Left 100, Width 400,
        ' working width 1280 gives 700 < 1280, so Width becomes 600.
        If r.X + r.Width > Me.InkWidth / 2 Then
            Dim b As Rectangle
            Dim WorkingWidth As Integer

            b = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea
            WorkingWidth = b.Width
            If Me.Left + Me.Width + 30 < WorkingWidth Then
                If Me.Left + Me.Width * 1.5 < WorkingWidth Then
                    Me.Width = Me.Width * 1.5
                End If
            End If
        End If

    End Sub

    Private Sub frmHover_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave

    End Sub
    ''' <summary>
    ''' Commits ink outside the list flow. DeleteStrokes runs only after frmxml.DoReco returns, then
    ''' the calculation script runs and the window hides. Exceptions are swallowed.
    ''' </summary>
    Public Sub Reco()
        Try
            Me.HoverTimer.Enabled = False
            If Me.InkPicture1.Ink.Strokes.Count > 0 Then
                frmxml.DoReco(IDX, Me.InkPicture1.Ink.Strokes)
                Me.InkPicture1.Ink.DeleteStrokes()
                frmxml.RunCalculationScript()
            End If
            Me.Visible = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Keeps the form within the working area and refreshes InkWidth and inkHeight from the form's
    ''' pixel size.
    ''' </summary>
    Private Sub frmHover_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Dim g As Graphics
        Dim p As Point
        g = Me.InkPicture1.CreateGraphics
        p = New Point
        Dim WorkingWidth As Integer
        Dim b As Rectangle
        b = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea
        WorkingWidth = b.Width
        If Me.Left + Me.Width > WorkingWidth Then
            If Me.Visible Then
                ' Setting Width raises Resize again; the new right edge is 30 inside the working
                ' width, so that nested call does not shrink again.
                Me.Width = WorkingWidth - (Me.Left + 30)
                If Not ABC.MDIForm.mnuSameHeight.Checked Then
                    Me.Height = Me.Height + 50
                End If
            End If
        End If
        ' The form's size, not InkPicture1's, is converted from pixels to ink space.
        p.X = Me.Width
        p.Y = Me.Height
        Me.InkPicture1.Renderer.PixelToInkSpace(g, p)
        Me.InkWidth = p.X
        Me.inkHeight = p.Y

    End Sub

    Private Sub InkPicture1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles InkPicture1.MouseLeave
        If Not Me.ComboMode Then
            Me.HoverTimer.Interval = 500
            Me.HoverTimer.Enabled = True
        End If
    End Sub

    Private Sub InkPicture1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles InkPicture1.MouseEnter
        If Not Me.ComboMode Then
            Me.HoverTimer.Interval = 500
            Me.HoverTimer.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Movement over the ink restarts the countdown at 600 ms, but only when there is ink to
    ''' commit.
    ''' </summary>
    Private Sub InkPicture1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InkPicture1.MouseMove
        If Not Me.ComboMode Then

            Me.HoverTimer.Enabled = False ' If this event has been triggered , then mouse must be in transit between objects, and no longer in the other object
            Me.HoverTimer.Interval = 600
            If Me.InkPicture1.Ink.Strokes.Count > 0 Then
                Me.HoverTimer.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hiding the window stops the timer outside combo mode, so a hidden window does not
    ''' auto-commit.
    ''' </summary>
    Private Sub frmHover_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Not Me.Visible Then
            If Not Me.ComboMode Then
                Me.HoverTimer.Enabled = Me.Visible
            End If
        End If
    End Sub

    ''' <summary>
    ''' Auto-commit happens only while mnuAutoReco is checked; if it is not, the timer stays enabled
    ''' and ticks again.
    ''' </summary>
    Private Sub HoverTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles HoverTimer.Tick
        If Me.MyMDIForm.mnuAutoReco.Checked Then
            Me.HoverTimer.Enabled = False
            If Not Me.ComboMode Then
                Me.Reco()
            End If
        End If
    End Sub

    Private Sub frmHover_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.InkPicture1.CollectionMode = Microsoft.Ink.CollectionMode.InkAndGesture
        Me.InkPicture1.SetGestureStatus(Microsoft.Ink.ApplicationGesture.Scratchout, True)
        ' Pen size is in ink-space units.
        Me.InkPicture1.DefaultDrawingAttributes.Width = 30
        Me.InkPicture1.DefaultDrawingAttributes.Height = 30
    End Sub

    ''' <summary>
    ''' A scratchout deletes the gesture stroke and the ink it covers, using two hit-tests.
    ''' </summary>
    Private Sub InkPicture1_Gesture(ByVal sender As Object, ByVal e As Microsoft.Ink.InkCollectorGestureEventArgs) Handles InkPicture1.Gesture
        Dim Gesture As Microsoft.Ink.Gesture
        Gesture = CType(e.Gestures.GetValue(0), Microsoft.Ink.Gesture)
        ' Scratchout
        If Gesture.Id = 61441 Then
            Dim i As Rectangle
            Dim part As Microsoft.Ink.Strokes
            i = e.Strokes.Item(0).GetBoundingBox()
            Me.InkPicture1.Ink.DeleteStroke(e.Strokes.Item(0))
            ' The gesture box is moved 20 up and made 50 taller, reaching 30 below its old bottom,
            ' so ink just above or below the scratch is caught.
            i.Y = i.Y - 20
            i.Height = i.Height + 50
            part = Me.InkPicture1.Ink.HitTest(i, 0)
            If part.Count > 0 Then
                Dim newbox As Rectangle
                ' A second hit-test with the bounding box of the first hits removes whole
                ' neighbouring strokes that only partly crossed the scratch.
                newbox = part.GetBoundingBox
                part = Me.InkPicture1.Ink.HitTest(newbox, 0)
                If part.Count > 0 Then
                    Me.InkPicture1.Ink.DeleteStrokes((part))
                    Me.InkPicture1.Refresh()
                    Exit Sub
                End If
            End If
        End If
        Try

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Manual commit: in combo mode frmxml saves the fill text, otherwise recognition and the
    ''' calculation script run as in Reco. Either way the ink is cleared, this window and
    ''' frmxml.ListBox are hidden, and exceptions are swallowed.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Me.HoverTimer.Enabled = False
            If Me.InkPicture1.Ink.Strokes.Count > 0 Then
                If Me.ComboMode Then
                    frmxml.SaveFilltext(True, False, False)
                    frmxml.ListBox.Visible = False
                Else
                    frmxml.DoReco(IDX, Me.InkPicture1.Ink.Strokes)
                    frmxml.RunCalculationScript()
                End If
                Me.InkPicture1.Ink.DeleteStrokes()
            End If
            Me.Visible = False
            frmxml.ListBox.Visible = False
        Catch ex As Exception
        End Try
    End Sub
End Class
