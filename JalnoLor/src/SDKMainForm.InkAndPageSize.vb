' Extends the main MDI window with handlers that feed picture files from watched folders into the
' current document form, keep the toolbar in step with the ink mode, switch form recognition on
' and off, add favorite lists, set page sizes, place the zoom controls on resize, and open
' document files. Many handlers act on MYfrmxml, the current document form. Opening goes through
' GetNewBlankForm, which can hand back a form that already holds the file. Only a fresh form is
' attached, set up and then filled by ReadXMLT, in that order. A second form, OtherXMLForm, is
' loaded the same way but is shown only on request.
Option Compare Text

Imports System.IO
Imports System.Resources
Imports System.Reflection
Imports System.Runtime.InteropServices

Imports Intel.Healthcare
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Xml.XPath

Imports System.Data.SqlClient
Imports System.Threading
Imports System.Math


Imports Microsoft.Ink
Imports Microsoft.Win32
Imports JalnoLor.ClientAssembly


Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Outlook
Imports Microsoft.Office.Interop.Word

Imports System.ServiceProcess
Imports System.Configuration.Install

Imports System.IO.Path
Imports System.Data.OleDb
Imports ExpTreeLib
Imports Microsoft.Win32.Registry

Partial Public Class SDKMainForm
    Inherits Form


    ''' <summary>
    ''' Fills empty auto-add picture slots of the current form from their watch folders. Each slot
    ''' takes at most one file per pass. The file is archived before use and deleted after it has
    ''' been placed.
    ''' </summary>
    Private Sub InsertPictureTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles InsertPictureTimer.Tick
        InsertPictureTimer.Enabled = False
        ' The loop runs once unless a picture is placed. In that case Continue Do rescans all
        ' slots from the start; the slot just filled now has an Image and is skipped, so the next
        ' empty slot is served.
        Do While (1)
            ' Re-enabled at the top of each pass so the timer keeps ticking whichever exit the
            ' loop takes.
            InsertPictureTimer.Enabled = True
            If MYfrmxml Is Nothing Then Exit Do
            If Not MYfrmxml.Visible Then Exit Do
            ' No pictures are added while the form is in field-linking or tab-order mode.
            If MYfrmxml.InkMode = ClientAssembly.Ink_Mode.FieldLinking Then Exit Do
            If MYfrmxml.InkMode = ClientAssembly.Ink_Mode.TabOrder Then Exit Do
            Try
                Dim iCount As Integer
                For iCount = 0 To UBound(MYfrmxml.aImage)
                    If MYfrmxml.aImage(iCount).Dynamic And MYfrmxml.aImage(iCount).bAutoAdd Then
                        If MYfrmxml.aImage(iCount).Image Is Nothing Then
                            Dim MyFileSpec As String
                            If Directory.Exists(MYfrmxml.aImage(iCount).AutoDirectory) Then
                                ' Dir returns the first match or an empty string. JPEG files are
                                ' tried first, then TIFF, then GIF, so a JPEG always wins when
                                ' several kinds are waiting.
                                MyFileSpec = Dir(MYfrmxml.aImage(iCount).AutoDirectory & "\" & "*.jpg", FileAttribute.Normal)
                                If Len(MyFileSpec) = 0 Then
                                    MyFileSpec = Dir(MYfrmxml.aImage(iCount).AutoDirectory & "\" & "*.tif", FileAttribute.Normal)
                                End If
                                If Len(MyFileSpec) = 0 Then
                                    MyFileSpec = Dir(MYfrmxml.aImage(iCount).AutoDirectory & "\" & "*.gif", FileAttribute.Normal)
                                End If
                            Else
                                MyFileSpec = ""
                            End If
                            If Len(MyFileSpec) > 0 Then
                                Dim sFileName As String
                                sFileName = MYfrmxml.aImage(iCount).AutoDirectory & "\" & MyFileSpec
                                If File.Exists(sFileName) Then
                                    Try
                                        Dim SaveDirectory As String
                                        Dim RotJtoPaint As System.Drawing.Image
                                        SaveDirectory = MYfrmxml.aImage(iCount).AutoDirectory & "\Archive"
                                        If Not Directory.Exists(SaveDirectory) Then
                                            Directory.CreateDirectory(SaveDirectory)
                                        End If
                                        File.Copy(sFileName, SaveDirectory & "\" & MyFileSpec, True)
                                        ' The picture is loaded from the archive copy, not from
                                        ' the source, because Image.FromFile keeps its file open;
                                        ' this leaves the source free for Kill below.
                                        RotJtoPaint = System.Drawing.Image.FromFile(SaveDirectory & "\" & MyFileSpec)
                                        ' A slot taller than it is wide gets the picture turned 90
                                        ' degrees.
                                        If MYfrmxml.aImage(iCount).rect.Height > MYfrmxml.aImage(iCount).rect.Width Then
                                            RotJtoPaint.RotateFlip(RotateFlipType.Rotate90FlipNone)
                                        End If
                                        Dim iSWidth As Integer
                                        Dim iSHeight As Integer
                                        Dim iFactor As Integer
                                        iSWidth = RotJtoPaint.Width
                                        iSHeight = RotJtoPaint.Height
                                        If iSWidth > MYfrmxml.aImage(iCount).rect.Width Then
                                            ' The scale factor is a whole number rounded by CInt,
                                            ' so shrinking happens in whole steps. A 2000-pixel
                                            ' picture in a 600-wide slot gives 3.33, factor 3,
                                            ' width 666. A 1500-pixel picture gives 2.5, which
                                            ' CInt rounds to even, so the factor is 2 and the
                                            ' width is 750, still wider than the slot.
                                            iFactor = CInt(iSWidth / MYfrmxml.aImage(iCount).rect.Width)
                                            iSWidth = iSWidth / iFactor
                                            iSHeight = iSHeight / iFactor
                                            Dim myBitmap As Bitmap
                                            myBitmap = New Bitmap(RotJtoPaint, iSWidth, iSHeight)
                                            ' The clone is kept so that the intermediate bitmap
                                            ' can be disposed at once.
                                            MYfrmxml.aImage(iCount).Image = myBitmap.Clone()
                                            myBitmap.Dispose()
                                        Else
                                            MYfrmxml.aImage(iCount).Image = RotJtoPaint.Clone()
                                        End If
                                        ' Clearing PictureLoaded before LoadFromStructure makes
                                        ' the form rebuild its picture content from the slot data.
                                        MYfrmxml.PictureLoaded = False
                                        MYfrmxml.LoadFromStructure()

                                        RotJtoPaint.Dispose()
                                        RotJtoPaint = Nothing
                                        ' The source is removed only after the picture was loaded,
                                        ' so a failed load leaves the file in the folder for the
                                        ' next tick.
                                        Kill(sFileName)
                                    Catch
                                        ' Any failure while archiving, loading or scaling ends the
                                        ' whole pass, not just this slot.
                                        Exit Do
                                    End Try
                                    Continue Do
                                End If
                            End If
                        End If
                    End If
                Next
            Catch

            End Try
            Exit Do
        Loop
    End Sub


    ''' <summary>
    ''' Setting the mode first clears the pushed state of the mode buttons, then pushes the one
    ''' button that stands for the new mode. Several modes share a button, and DropDown pushes none.
    ''' </summary>
    Public Property InkMode() As Ink_Mode
        Get
            Return m_InkMode
        End Get
        Set(ByVal Value As Ink_Mode)
            ' The buttons are only cleared while the toolbar is visible, but the pushing below
            ' runs either way.
            If ToolBar1.Visible Then
                ToolBar1.Buttons(2).Pushed = False
                ToolBar1.Buttons(19).Pushed = False
                ToolBar1.Buttons(4).Pushed = False
                ToolBar1.Buttons(5).Pushed = False
                ToolBar1.Buttons(6).Pushed = False
                ToolBar1.Buttons(7).Pushed = False
                ToolBar1.Buttons(8).Pushed = False
                ToolBar1.Buttons(17).Pushed = False
                ToolBar1.Buttons(18).Pushed = False
            End If
            m_InkMode = Value
            Select Case m_InkMode
                Case Ink_Mode.FreeText

                    ToolBar1.Buttons(18).Pushed = True
                Case Ink_Mode.NoInk
                    ToolBar1.Buttons(7).Pushed = True
                Case Ink_Mode.Erase
                    ' Erase falls back to button 7 when its own button 8 is hidden.
                    If ToolBar1.Buttons(8).Visible Then
                        ToolBar1.Buttons(8).Pushed = True
                    Else
                        ToolBar1.Buttons(7).Pushed = True
                    End If

                Case Ink_Mode.Highlighter
                    ToolBar1.Buttons(7).Pushed = True
                Case Ink_Mode.Cursor
                    ToolBar1.Buttons(19).Pushed = True

                Case Ink_Mode.Pointer
                    ToolBar1.Buttons(19).Pushed = True

                Case Ink_Mode.A1000
                    ToolBar1.Buttons(4).Pushed = True


                Case Ink_Mode.Type
                    ToolBar1.Buttons(19).Pushed = True

                Case Ink_Mode.InputTable, Ink_Mode.ClinicalNotes

                    ToolBar1.Buttons(5).Pushed = True

                Case Ink_Mode.DropDown
                Case Ink_Mode.Pen
                    ToolBar1.Buttons(7).Pushed = True

            End Select

        End Set
    End Property


    Private Sub mnuImportPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImportPicture.Click
    End Sub

    ''' <summary>
    ''' Starts or stops the recognition timer, at a one-second interval, on each MDI child whose
    ''' Active flag is set. It then brings the menu check mark into line with the new value.
    ''' </summary>
    Friend Property AutoRecognition() As Boolean
        Get
            Return AutoReco
        End Get
        Set(ByVal Value As Boolean)
            AutoReco = Value
            ' put code to start/stop form recognition
            If Not MYfrmxml Is Nothing Then
                Dim frm As xmlForm
                ' Any exception ends the loop and is ignored, so later children keep their
                ' previous timer state.
                Try
                    If AutoReco Then
                        For Each frm In Me.MdiChildren
                            If frm.Active = True Then
                                frm.RecoTimer.Interval = 1000
                                frm.RecoTimer.Enabled = True
                                frm.RecoTimer.Start()
                            End If
                        Next
                    Else
                        For Each frm In Me.MdiChildren
                            If frm.Active = True Then
                                frm.RecoTimer.Enabled = False
                            End If
                        Next
                    End If
                Catch ex As Exception


                End Try
            End If
            Try
                ' Setting Checked does not raise Click, so this cannot re-enter mnuAutoReco_Click.
                If mnuAutoReco.Checked <> AutoReco Then
                    mnuAutoReco.Checked = AutoReco
                End If
            Catch ex As Exception
            End Try

        End Set
    End Property

    ''' <summary>
    ''' Toggles the check mark and lets the property update the active children. It then also starts
    ''' or stops the current form's timer directly, whether or not that form is flagged active.
    ''' </summary>
    Private Sub mnuAutoReco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAutoReco.Click
        mnuAutoReco.Checked = Not mnuAutoReco.Checked
        AutoRecognition = mnuAutoReco.Checked
        ' put code to start/stop form recognition
        If MYfrmxml Is Nothing Then Exit Sub
        Try
            If mnuAutoReco.Checked Then
                MYfrmxml.RecoTimer.Interval = 1000
                MYfrmxml.RecoTimer.Enabled = True
                MYfrmxml.RecoTimer.Start()
            Else
                MYfrmxml.RecoTimer.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Hands the chosen cursor file to DBLink.SaveCursor when the dialog returned a name.
    ''' </summary>
    Private Sub OpenCusorDialog_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenCusorDialog.FileOk
        If Len(OpenCusorDialog.FileName) > 0 Then
            Dim i As Single = DBLink.SaveCursor(OpenCusorDialog.FileName)
        End If
    End Sub

    ''' <summary>
    ''' ABC.MenuPreClick may take over the click by setting bFound, in which case nothing else runs.
    ''' Otherwise MenuPostClickEvent is called at the end, also when no name was entered.
    ''' </summary>
    Private Sub mnuAddFavorite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddFavorite.Click
        Dim bFound As Boolean
        ABC.MenuPreClick(sender.Text, bFound)
        If bFound Then Exit Sub

        Dim FavoritesID As String
        Dim s As String
        s = InputBox("Enter the name of your new ""Favorite"" list.", "New Favorite List")
        ' Single quotes are removed because the name is placed between quotes in the SQL text. A
        ' cancelled or empty InputBox gives an empty string, and nothing is inserted.
        s = Replace(s, "'", "")
        If Len(s) > 0 Then
            ' The new key comes from DBLink.NextPK, and the node is added only when InsertData
            ' reports at least one row.
            FavoritesID = DBLink.NextPK("Favorites")
            Dim sSQL As String
            sSQL = "Insert into Favorites (FavoritesID, Active, CreationUserID,UserID,CreationDateTime,FavoriteName) Values (" & FavoritesID & ",1," & cGlobVal.UserID & "," & cGlobVal.UserID & ",GetDate(),'" & s & "')"
            Dim i As Integer = DBLink.InsertData(sSQL)
            If i > 0 Then
                Dim n As New TreeNode
                Dim NodeVar As NodeInfo = Nothing
                NodeVar.NodeType = NodeType.oFavorite
                NodeVar.PK = FavoritesID
                n.Text = s
                n.ForeColor = Color.Blue
                ' The tag carries the node type and key that identify this list in the favorites
                ' tree.
                n.Tag = NodeVar
                tvFavorites.Nodes.Add(n)
            End If
        End If
        ABC.MenuPostClickEvent(sender.Text)
    End Sub

    Private Sub mnuMakeLines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMakeLines.Click
        ' Lines are created in both directions before either direction is fixed, then the panel is
        ' repainted to show them.
        MYfrmxml.MakeHorzLines(40)
        MYfrmxml.MakeVertLines(30)
        MYfrmxml.FixHorzLines()
        MYfrmxml.FixVertLines()
        MYfrmxml.Panel1.Refresh()
    End Sub

    Private Sub mnuCheckboxes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCheckboxes.Click
        MYfrmxml.MakeCheckBoxes()
        MYfrmxml.Panel1.Refresh()
    End Sub

    Private Sub mnuFindCaptionAreas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFindCaptionAreas.Click
        MYfrmxml.FindCaptionAreas()
        MYfrmxml.Panel1.Refresh()
    End Sub

    Private Sub mnuMakeRed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMakeRed.Click
        MYfrmxml.MakeRed()
    End Sub

    ''' <summary>
    ''' Sets the page panel to width 850 and height 1100, each multiplied by iDenominator, with the
    ''' outer Panel2 kept 10 units larger each way. With iDenominator 2 that gives 1700 by 2200
    ''' inside 1720 by 2220.
    ''' </summary>
    Private Sub mnu85_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu85_11.Click
        If Not MYfrmxml Is Nothing Then
            MYfrmxml.Panel1.Width = 850 * MYfrmxml.iDenominator
            MYfrmxml.Panel1.Height = 1100 * MYfrmxml.iDenominator
            MYfrmxml.Panel2.Width = 860 * MYfrmxml.iDenominator
            MYfrmxml.Panel2.Height = 1110 * MYfrmxml.iDenominator
            ' Landscape is 0 for the two portrait sizes and 1 for the wide one below.
            MYfrmxml.Landscape = 0
        End If
    End Sub

    ''' <summary>
    ''' Same as the handler above, with a height of 1400 and 1410 for Panel2.
    ''' </summary>
    Private Sub mnu85_14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu85_14.Click
        If Not MYfrmxml Is Nothing Then
            MYfrmxml.Panel1.Width = 850 * MYfrmxml.iDenominator
            MYfrmxml.Panel1.Height = 1400 * MYfrmxml.iDenominator
            MYfrmxml.Panel2.Width = 860 * MYfrmxml.iDenominator
            MYfrmxml.Panel2.Height = 1410 * MYfrmxml.iDenominator
            MYfrmxml.Landscape = 0
        End If
    End Sub

    ''' <summary>
    ''' Swaps the width and height of the first size and marks the page as landscape.
    ''' </summary>
    Private Sub mnu11_85_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu11_85.Click
        If Not MYfrmxml Is Nothing Then
            MYfrmxml.Panel1.Width = 1100 * MYfrmxml.iDenominator
            MYfrmxml.Panel1.Height = 850 * MYfrmxml.iDenominator
            MYfrmxml.Panel2.Width = 1110 * MYfrmxml.iDenominator
            MYfrmxml.Panel2.Height = 860 * MYfrmxml.iDenominator
            MYfrmxml.Landscape = 1
        End If
    End Sub

    ''' <summary>
    ''' When AppMode is above 2, the current form's transparent layer is resized along with the
    ''' window; the same call also runs on Move.
    ''' </summary>
    Private Sub SDKMainForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        If AppMode > 2 Then
            If Not MYfrmxml Is Nothing Then
                MYfrmxml.ResizeTransparent()
            End If
        End If

        'Improve page zoom percentage positioning
        zoomPagePositioning()

        ' Any open input popup and the form's input box are hidden rather than moved. Errors, such
        ' as a missing current form, are ignored.
        Try
            If frmInput.Visible Then
                frmInput.Visible = False
                If MYfrmxml.InputText.Visible Then
                    MYfrmxml.InputText.Visible = False
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    'Improve page zoom percentage positioning
    Public Sub zoomPagePositioning()
        ' Right-aligns the pages panel 20 pixels in from the form's right edge and places the zoom
        ' label to its left by the combo box width plus 5. The check box goes just after the
        ' label, and the combo box shares the label's left edge. With form width 1000, panel width
        ' 200 and combo width 100, the panel sits at 780 and the label and combo box at 675.
        Try
            ' Layout is left alone in field-linking and tab-order modes.
            If InkMode = Ink_Mode.FieldLinking Or InkMode = Ink_Mode.TabOrder Then
                Exit Sub
            End If
            pnlPages.Left = Me.Width - (pnlPages.Width + 20)
            lblLockZoom.Left = pnlPages.Left - (cboZoom.Width + 5)
            chkZoomLock.Left = lblLockZoom.Left + lblLockZoom.Width
            cboZoom.Left = lblLockZoom.Left
        Catch ex As Exception

        End Try
    End Sub


    Private Sub SDKMainForm_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        If AppMode > 2 Then
            If MYfrmxml Is Nothing Then Exit Sub
            MYfrmxml.ResizeTransparent()
        End If
    End Sub
    ''' <summary>
    ''' Exit is refused while any MDI child is visible; with no children, UBound gives -1 and the
    ''' loop is skipped. A refusal returns before MenuPostClickEvent, but a swallowed exception
    ''' still reaches it.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Dim bFound As Boolean
        ABC.MenuPreClick(mnuExit.Text, bFound)
        If bFound Then Exit Sub
        Try
            For i As Integer = 0 To UBound(MdiChildren)
                If MdiChildren(i).Visible Then
                    MsgBox("Please close all open forms before exiting!", MsgBoxStyle.Critical, "Open Forms")
                    Exit Sub
                End If
            Next
            ABC.MDIFormHiddenSub()
        Catch

        End Try
        ABC.MenuPostClickEvent(mnuExit.Text)

    End Sub

    ''' <summary>
    ''' With no name given, asks the user for a document or template file. It then either brings
    ''' forward a form that already holds the file or attaches, sets up and fills a new MDI child.
    ''' Any error is shown with its stack trace.
    ''' </summary>
    Public Sub OpenFile(Optional ByVal sFileName As String = "")
        Try
            'Improve page zoom percentage positioning
            zoomPagePositioning()

            If Len(sFileName) = 0 Then


                Dim result As DialogResult
                Dim startup As String = ModStructures.GetMyDocumentsJalnoLorPath
                ' The last used folder is read from the application's saved settings and written
                ' back after a successful choice.
                startup = GetSetting("JalnoLor", "Docs", "directory", startup)
                ' The check mark picks between the application's own file dialog and the standard
                ' one. After OK, the path is taken from DialogFileName, which the standard branch
                ' fills here.
                If mnuInkDialogs.Checked Then
                    If MyFileDialog Is Nothing Then MyFileDialog = New frmFileDialog
                    MyFileDialog.DialogMode = frmFileDialog.eDialogMode.Open
                    MyFileDialog.Filter = "Documents|*.ActInk|Templates|*.ActFrm"
                    MyFileDialog.FilterIndex = 0
                    MyFileDialog.Title = "Open Existing File"

                    result = MyFileDialog.ShowDialog()
                Else
                    Dim OpenFileDialog1 As New OpenFileDialog
                    OpenFileDialog1.Filter = "Documents|*.ActInk|Templates|*.ActFrm"
                    OpenFileDialog1.FilterIndex = 0
                    OpenFileDialog1.Title = "Open Existing File"
                    result = OpenFileDialog1.ShowDialog()
                    If result = Windows.Forms.DialogResult.OK Then
                        DialogFileName = OpenFileDialog1.FileName
                    Else
                        DialogFileName = ""
                    End If
                End If
                Try
                    If result = Windows.Forms.DialogResult.OK Then
                        sFileName = DialogFileName
                        startup = System.IO.Path.GetDirectoryName(sFileName)
                        SaveSetting("JalnoLor", "Docs", "directory", startup)
                    End If
                Catch ex As Exception
                End Try
            End If

            If Len(sFileName) > 0 Then
                If File.Exists(sFileName) Then
                    MYfrmxml = GetNewBlankForm(sFileName)
                    ' GetNewBlankForm may return a form already showing this file; that form is
                    ' just activated and shown, without reloading.
                    If MYfrmxml.MyFileName = sFileName Then
                        MYfrmxml.Active = True
                        MYfrmxml.Show()
                        MYfrmxml.BringToFront()
                        Exit Sub
                    End If
                    Try
                        ' If attaching fails, the main window is made an MDI container and the
                        ' attach is tried once more; a second failure is ignored.
                        MYfrmxml.MdiParent = Me
                    Catch ex As Exception
                        Try
                            Me.IsMdiContainer = True
                            MYfrmxml.MdiParent = Me
                        Catch ex3 As Exception

                        End Try
                    End Try
                    ' The form is set up before its name is stored and before ReadXMLT loads the
                    ' file into it.
                    MYfrmxml.SetUpForm()
                    MYfrmxml.MyFileName = sFileName

                    sFileName = MYfrmxml.ReadXMLT(sFileName, , True)
                    ' The title is built from the name stored before reading, not from the value
                    ' ReadXMLT returns.
                    MYfrmxml.Text = GetShortFilename(MYfrmxml.MyFileName)
                    MYfrmxml.Show()
                    WaitMilliSeconds(100)
                    MYfrmxml.Refresh()
                    MYfrmxml.DownArrow.Tag = -1
                Else
                    MsgBox("File " & sFileName & " does not exist!", MsgBoxStyle.Exclamation, "Open File")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Exclamation, "Open File Error")

        End Try

    End Sub


    Public Sub CloseOtherXMLForm()
        Try
            ' The reference stays set after closing, and a failing Close is ignored.
            If Not OtherXMLForm Is Nothing Then
                OtherXMLForm.Close()
            End If
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Loads a file into the secondary form, flagged with OtherForm, without touching MYfrmxml. It
    ''' is shown and brought forward only when Showit is True; otherwise it stays loaded but hidden.
    ''' </summary>
    Public Sub OpenOtherXMLFormFile(ByVal sFileName As String, Optional ByVal Showit As Boolean = False)
        Try
            If Len(sFileName) > 0 Then
                If File.Exists(sFileName) Then

                    OtherXMLForm = GetNewBlankForm(sFileName)
                    OtherXMLForm.OtherForm = True
                    If OtherXMLForm.MyFileName = sFileName Then
                        OtherXMLForm.Active = True
                        If Showit Then
                            OtherXMLForm.Show()
                            OtherXMLForm.BringToFront()
                        End If

                        Exit Sub
                    End If
                    ' Unlike OpenFile, there is no retry here; a failure to attach falls to the
                    ' outer handler and is reported.
                    OtherXMLForm.MdiParent = Me
                    OtherXMLForm.SetUpForm()

                    OtherXMLForm.MyFileName = sFileName
                    sFileName = OtherXMLForm.ReadXMLT(sFileName, , False)

                    ' Here the name returned by ReadXMLT replaces the stored name and also sets
                    ' the title.
                    OtherXMLForm.MyFileName = sFileName
                    OtherXMLForm.Text = GetShortFilename(sFileName)
                    If Showit Then
                        OtherXMLForm.Show()
                        OtherXMLForm.DownArrow.Tag = -1
                    End If
                Else
                    MsgBox("File " & sFileName & " does not exist!", MsgBoxStyle.Exclamation, "OpenOtherXMLFormFile Error")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Exclamation, "OpenOtherXMLFormFile Error")
        End Try
    End Sub
End Class
