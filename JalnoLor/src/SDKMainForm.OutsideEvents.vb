' Handles toolbar and menu commands of the main MDI form, most acting on the current form held in
' MYfrmxml. Commands cover saving, printing, undo/copy/paste, importing ink strokes from text or
' XML files into Panel1.Ink, saving pages as picture files, adding favourite categories and
' intercepting the window close. Several menu handlers bracket their work between
' ABC.MenuPreClick, which can veto it through bPreClickError, and ABC.MenuPostClickEvent. File
' pickers use frmFileDialog when mnuInkDialogs is checked and a standard dialog otherwise, with
' the chosen path read from DialogFileName. Closing is always cancelled: children are closed,
' settings saved and the form hidden.
Option Compare Text
Imports System.IO
Imports System.ServiceProcess
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Xml
Imports System.Windows.Forms
Imports System.Windows.Forms.Form
Imports JalnoLor.ModGlobals
Imports JalnoLor.ModStructures
Imports Microsoft.Office.Interop
Imports System.Runtime.Serialization.Formatters.Binary

Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form

#Region " Handlers "

    ''' <summary>
    ''' Dispatches on the clicked button's Tag string. Every action except Open needs a current form
    ''' in MYfrmxml and returns quietly without one.
    ''' </summary>
    Private Sub tbDesign_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbDesign.ButtonClick
        Select Case e.Button.Tag
            Case "New" ' New
            Case "Open" ' Open
                OpenFile("")
            Case "Save" ' Save
                If MYfrmxml Is Nothing Then Exit Sub
                SaveTheForm(frmxml)
            Case "Print" ' Print
                If MYfrmxml Is Nothing Then Exit Sub
                ' Prints straight away with PrintDocument2's current printer settings. Those are
                ' the settings mnuPrintBlue_Click stores after its dialog.
                PrintDocument2.Print()
            Case "Undo" ' Undo
                If MYfrmxml Is Nothing Then Exit Sub
                MYfrmxml.UndoStuff()
            Case "Copy" ' copy
                If MYfrmxml Is Nothing Then Exit Sub
                MYfrmxml.CopyStuff()
            Case "Paste" ' paste
                If MYfrmxml Is Nothing Then Exit Sub
                MYfrmxml.PasteStuff()
        End Select
    End Sub
    Private Sub mnuOpenTemplate2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenTemplate2.Click
        Dim bPreClickError As Boolean

        ' MenuPreClick gets the menu caption and can set bPreClickError to stop the command before
        ' anything runs.
        ABC.MenuPreClick(sender.Text, bPreClickError)
        If bPreClickError Then
            Exit Sub
        End If
        ' Errors from opening the template are swallowed, so MenuPostClickEvent below still runs
        ' for this caption.
        Try

            OpenTemplate("", "")
            FavoriteFormWindows(False, False, False, False)

        Catch ex As Exception
        End Try
        ABC.MenuPostClickEvent((sender.Text))
    End Sub

#End Region
#Region "OutsideEvents"

    ''' <summary>
    ''' Imports ink strokes from a tab-separated text file into the current form's ink panel. The
    ''' panel is repainted once after all strokes are added.
    ''' </summary>
    Private Sub ImportInk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        'Open Dialog
        Dim result As DialogResult
        ' Only the standard dialog branch assigns DialogFileName here. The custom branch reads
        ' whatever DialogFileName holds after ShowDialog returns.
        If mnuInkDialogs.Checked Then
            If MyFileDialog Is Nothing Then MyFileDialog = New frmFileDialog
            MyFileDialog.DialogMode = frmFileDialog.eDialogMode.Open
            MyFileDialog.Filter = "Ink Strokes|*.txt"
            MyFileDialog.FilterIndex = 0
            MyFileDialog.Title = "Import Ink"
            result = MyFileDialog.ShowDialog()
        Else
            Dim dlg1 As New OpenFileDialog
            dlg1.Filter = "Ink Strokes|*.txt"
            dlg1.FilterIndex = 0
            dlg1.Title = "Import Ink"

            result = dlg1.ShowDialog()
            If result = Windows.Forms.DialogResult.OK Then
                DialogFileName = dlg1.FileName
            Else
                DialogFileName = ""
            End If
        End If

        ' A cancelled dialog ends the import before any file is opened.
        If result <> Windows.Forms.DialogResult.OK Then Exit Sub

        Dim rec As String = DialogFileName
        Dim t() As String
        Dim x As Integer
        Dim y As Integer
        Dim i As Integer
        Dim j As Integer
        Dim strokeCount As Integer
        Dim pointCount As Integer
        Dim pointArray() As Point

        If Len(rec) > 0 Then

            ' File layout: two header lines, then the stroke count, then one more header line.
            ' Each stroke has a point-count line, two ignored lines, and that many "x<TAB>y"
            ' lines.
            Dim reader As StreamReader = New StreamReader(rec)
            Dim Buffer As String
            Buffer = reader.ReadLine()
            Buffer = reader.ReadLine()
            Buffer = reader.ReadLine()
            strokeCount = CInt(Buffer)
            Buffer = reader.ReadLine()

            For x = 1 To strokeCount
                ' Each stroke gets a fresh point array sized from its count line. A point-count
                ' line of N gives indexes 0 to N-1.
                Buffer = reader.ReadLine()
                pointCount = CInt(Buffer)
                Buffer = reader.ReadLine()
                Buffer = reader.ReadLine()
                ReDim pointArray(pointCount - 1)
                For y = 1 To pointCount
                    Buffer = reader.ReadLine()
                    t = Split(Buffer, vbTab)
                    Dim mp1 As New Point
                    Dim X1, Y1 As Single
                    X1 = CSng(t(0))
                    Y1 = CSng(t(1))
                    ' Scales file coordinates into panel units. For example, x=1.5, y=2 gives
                    ' X=1.5*104-12=144 and Y=2*104-100=108.
                    mp1.X = (X1 * 104&) - 12&
                    mp1.Y = (Y1 * 104&) - 100&

                    pointArray(y - 1) = mp1
                Next y
                ' Each stroke is created as soon as its points are read. An exception partway
                ' leaves the earlier strokes on the panel.
                MYfrmxml.Panel1.Ink.CreateStroke(pointArray)

            Next x
            MYfrmxml.Panel1.Refresh()
        End If

    End Sub
    ''' <summary>
    ''' Builds a sorted, duplicate-free word list per initial letter A–Z from two fixed text files.
    ''' The list is written to a new file in the working directory.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        Dim CityBuffer As String
        Dim C2 As Integer
        Dim tWord() As String
        Dim Cde As Integer
        Dim CityFile As String
        Dim X As Integer
        Dim Misc As Integer
        Dim aryLetter(26) As BuildWordlist
        Dim aryPct(26) As Single
        Dim LetterCode As Integer
        ' Every letter's list starts with one empty slot, so each list always has an element at
        ' index 0 to compare against.
        For X = 1 To 26
            ReDim aryLetter(X).Word(0)
        Next X
        For C2 = 1 To 2
            If C2 = 1 Then
                CityFile = "C:\Documents and Settings\Administrator\My Documents\My Pictures\Cities.txt"
            Else
                CityFile = "C:\Documents and Settings\Administrator\My Documents\My Pictures\Cities2.txt"
            End If
            Dim reader As StreamReader = New StreamReader(CityFile)
            ReDim aryLetter(C2).Word(0)
            Do
                CityBuffer = reader.ReadLine()
                ' Parentheses are stripped. The first file is split on commas and the second on
                ' spaces.
                CityBuffer = Replace(CityBuffer, "(", "")
                CityBuffer = Replace(CityBuffer, ")", "")
                If C2 = 1 Then
                    tWord = Split(CityBuffer, ",")
                Else
                    tWord = Split(CityBuffer, " ")
                End If
                For X = 0 To UBound(tWord)
                    ' One-character tokens are ignored. Longer ones are bucketed by first letter:
                    ' 'b' (98) becomes 98-96=2, and a token starting with any other character is
                    ' skipped.
                    If Len(tWord(X)) > 1 Then
                        Cde = Asc(tWord(X).Substring(0, 1))
                        Select Case Cde
                            Case 65 To 90
                                Cde = Cde - 64
                            Case 97 To 122
                                Cde = Cde - 96
                            Case Else
                                GoTo Skip
                        End Select
                        LetterCode = Cde
                        If LetterCode >= 1 And LetterCode <= 26 Then
                            ' Insertion sort into the letter's list. Each word is compared against
                            ' existing entries, with insertion before the first larger entry,
                            ' skipping on an equal one, or appending after the last.
                            For Misc = 0 To UBound(aryLetter(LetterCode).Word)
                                Dim Cmp As Integer
                                Dim E1 As Integer
                                Dim T1 As Integer
                                ' The comparison is made on uppercase copies, so "Boston" and
                                ' "BOSTON" count as duplicates and the first spelling read is
                                ' kept. The stored word keeps its original case.
                                Cmp = System.String.Compare(UCase(tWord(X)), UCase(aryLetter(LetterCode).Word(Misc)))
                                Select Case Cmp
                                    Case Is < 0
                                        E1 = UBound(aryLetter(LetterCode).Word) + 1
                                        ReDim Preserve aryLetter(LetterCode).Word(E1)
                                        ' Shifts entries up one slot from the end down to Misc,
                                        ' then drops the new word into Misc. For example,
                                        ' inserting "chicago" into ["", BOSTON, DALLAS] stops at
                                        ' Misc=2 and gives ["", BOSTON, chicago, DALLAS].
                                        For T1 = E1 To Misc Step -1
                                            aryLetter(LetterCode).Word(T1) = aryLetter(LetterCode).Word(T1 - 1)
                                        Next T1
                                        aryLetter(LetterCode).Word(Misc) = tWord(X)
                                        GoTo Skip
                                    Case 0
                                        GoTo Skip
                                    Case Is > 0
                                        ' Index 0 holds the empty starting slot, which sorts below
                                        ' any word. So the first word of a letter always reaches
                                        ' this branch and is appended at index 1.
                                        If Misc = UBound(aryLetter(LetterCode).Word) Then
                                            Dim E2 As Integer
                                            E2 = UBound(aryLetter(LetterCode).Word) + 1
                                            ReDim Preserve aryLetter(LetterCode).Word(E2)
                                            aryLetter(LetterCode).Word(E2) = tWord(X)
                                            GoTo Skip
                                        End If
                                End Select
                            Next Misc
                        End If
                    End If
skip:
                Next X
            Loop Until (CityBuffer Is Nothing = True Or CityBuffer = "")
        Next C2
        Dim txtFilePath As String
        ' The output name comes from the current hour, minute and second, for example
        ' City14_5_9.txt. The path is relative, so it lands in the working directory.
        txtFilePath = "City" & Hour(Now).ToString & "_" & Minute(Now).ToString & "_" & Second(Now).ToString & ".txt"
        Dim writer As StreamWriter = New StreamWriter(txtFilePath)

        For X = 1 To 26
            For Misc = 0 To UBound(aryLetter(X).Word)
                Dim S2 As String
                S2 = aryLetter(X).Word(Misc)
                ' Blank entries, including each list's empty starting slot, are left out of the
                ' output.
                If Len(Trim(S2)) > 0 Then
                    writer.WriteLine(aryLetter(X).Word(Misc))
                    Cde = Cde + 1
                End If
            Next Misc
        Next X
        writer.Close()

    End Sub
    ''' <summary>
    ''' Imports pen strokes from an XML file shaped as Doc/Layers/Layer/Areas/Area/Strokes/Stroke.
    ''' Each Stroke holds X and Y elements with space-separated integer coordinates.
    ''' </summary>
    Private Sub mnuPenInk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPenInk.Click
        'New routine to create ink 
        'Open Dialog

        Dim result As DialogResult
        If mnuInkDialogs.Checked Then
            If MyFileDialog Is Nothing Then MyFileDialog = New frmFileDialog
            MyFileDialog.DialogMode = frmFileDialog.eDialogMode.Open
            MyFileDialog.Filter = "Pen Strokes|*.Pen"
            MyFileDialog.FilterIndex = 0
            MyFileDialog.Title = "Import Strokes"
            result = MyFileDialog.ShowDialog()
        Else
            Dim dlg1 As New OpenFileDialog
            dlg1.Filter = "Pen Strokes|*.Pen"
            dlg1.FilterIndex = 0
            dlg1.Title = "Import Strokes"

            result = dlg1.ShowDialog()
            If result = Windows.Forms.DialogResult.OK Then
                DialogFileName = dlg1.FileName
            Else
                DialogFileName = ""
            End If
        End If


        Dim FileName As String
        ' On cancel, FileName stays Nothing, Len gives 0, and the import is skipped.
        If result = Windows.Forms.DialogResult.OK Then
            FileName = DialogFileName
        End If

        Dim rec As String = FileName

        If Len(rec) > 0 Then
            Dim xmlDoc As XmlDocument = New XmlDocument()
            ' With no resolver set, external DTDs and entities referenced by the file are not
            ' fetched while loading.
            xmlDoc.XmlResolver = Nothing
            xmlDoc.Load(rec)

            Dim xmlDoc1 As XmlNode = xmlDoc.SelectSingleNode("Doc")

            Dim xmlLayers As XmlNode = xmlDoc1.SelectSingleNode("Layers")
            Dim xmlLayer As XmlNode = xmlLayers.SelectSingleNode("Layer")

            ' Within each layer, only the first Areas/Area/Strokes path is read.
            Do Until xmlLayer Is Nothing

                Dim xmlAreas As XmlNode = xmlLayer.SelectSingleNode("Areas")
                Dim xmlArea As XmlNode = xmlAreas.SelectSingleNode("Area")

                Dim xmlStrokes As XmlNode = xmlArea.SelectSingleNode("Strokes")
                Dim xmlStroke As XmlNode = xmlStrokes.SelectSingleNode("Stroke")


                ' A bad stroke throws and ends the remaining strokes of that layer only. This can
                ' be a missing X or Y element, a non-number, or a Y list shorter than the X list.
                ' The next layer is still read.
                Try
                    Do Until xmlStroke Is Nothing
                        Dim xmlX As XmlNode = xmlStroke.SelectSingleNode("X")
                        Dim xmlY As XmlNode = xmlStroke.SelectSingleNode("Y")


                        Dim strX As String = xmlX.InnerText
                        Dim strY As String = xmlY.InnerText
                        Dim strCoord() As String
                        Dim strCoordY() As String
                        strCoord = Split(strX, " ")
                        strCoordY = Split(strY, " ")
                        Dim NewPoint As New Point

                        Dim NewPointArray() As Point
                        Dim C As Integer
                        ReDim NewPointArray(UBound(strCoord))
                        For C = 0 To UBound(strCoord)
                            ' Pairs the nth X with the nth Y and scales them. For example, (0,0)
                            ' becomes X=(0+85)*31-350=2285 and Y=(0+87)*31=2697.
                            NewPoint.X = CInt((CInt(strCoord(C)) + 85&) * 31& - 350&)
                            NewPoint.Y = CInt((CInt(strCoordY(C)) + 87&) * 31&)
                            NewPointArray(C) = NewPoint
                        Next C
                        MYfrmxml.Panel1.Ink.CreateStroke(NewPointArray)
                        ' NextSibling moves to the next node whatever its name. Strokes and layers
                        ' are thus walked as consecutive siblings.
                        xmlStroke = xmlStroke.NextSibling
                    Loop
                Catch ex As Exception

                End Try

                xmlLayer = xmlLayer.NextSibling
            Loop
            MYfrmxml.Panel1.Refresh()
        End If

    End Sub
    ''' <summary>
    ''' Saves the current form as picture files. The extension comes from the chosen path or the
    ''' saved Picture/Extension setting, with "jpg" as the default.
    ''' </summary>
    Private Sub mnuTiff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTiff.Click
        'Save-not open
        Dim bPreClickError As Boolean
        ABC.MenuPreClick(sender.Text, bPreClickError)
        If bPreClickError Then
            Exit Sub
        End If
        Try
            Dim FileName As String
            Dim strExt As String
            Dim Result As DialogResult
            Dim myII As Integer
            If Len(MYfrmxml.FileNameSeed) > 0 Then
                FileName = MYfrmxml.FileNameSeed & " "
            End If
            If Len(MYfrmxml.FileNameSeedIndex) > 0 Then
                FileName = FileName & GetFileNameSeed(MYfrmxml.FileNameSeedIndex)
            End If
            FileName = Trim(FileName)
            If Len(strExt) < 3 Then
                strExt = "jpg"
            End If

            If Len(FileName) > 0 Then
                FileName = FileName & "." & strExt
            Else
                FileName = FileName & "Untitled." & strExt
            End If
            FileName = ""
            ' The last extension used is offered as the dialog's default extension.
            strExt = GetSetting("JalnoLor", "Picture", "Extension", "jpg")
            If mnuInkDialogs.Checked Then
                If MyFileDialog Is Nothing Then MyFileDialog = New frmFileDialog
                MyFileDialog.DialogMode = frmFileDialog.eDialogMode.Save
                MyFileDialog.Filter = "Picture Files|*.bmp;*.jpg;*.gif;*.tif"
                MyFileDialog.FilterIndex = 0
                MyFileDialog.DefaultExt = strExt
                MyFileDialog.Title = "Save as Picture"
                MyFileDialog.FileName = FileName
                MyFileDialog.OverWritePrompt = True
                Result = MyFileDialog.ShowDialog()
            Else

                Dim saveFileDialog As New SaveFileDialog
                saveFileDialog.Filter = "Picture Files|*.bmp;*.jpg;*.gif;*.tif"
                saveFileDialog.FilterIndex = 0
                saveFileDialog.DefaultExt = strExt
                saveFileDialog.Title = "Save as Picture"
                saveFileDialog.FileName = FileName
                saveFileDialog.OverwritePrompt = True
                Result = saveFileDialog.ShowDialog()
                If Result = Windows.Forms.DialogResult.OK Then
                    DialogFileName = saveFileDialog.FileName
                Else
                    DialogFileName = ""
                End If
            End If
            ' Stops on cancel or when no path came back, though MenuPostClickEvent still runs
            ' after the Try.
            If Result = Windows.Forms.DialogResult.Cancel Or Len(DialogFileName) = 0 Then
                Exit Try
            End If

            FileName = DialogFileName

            ' Uses the first dot in the path. Past position 3 its tail is taken as the extension,
            ' as in "C:\pics\a.bmp" giving "bmp". Otherwise the default extension is appended.
            myII = InStr(FileName, ".")
            If myII > 3 Then
                strExt = Mid(FileName, myII + 1)
            Else
                FileName = FileName & "." & strExt
            End If
            SaveAsPicture(FileName)

            ' Only extensions shorter than five characters are remembered for next time, so "tiff"
            ' is stored.
            If Len(strExt) < 5 Then
                SaveSetting("JalnoLor", "Picture", "Extension", strExt)
            End If

        Catch ex As Exception
        End Try
        ABC.MenuPostClickEvent((sender.Text))
    End Sub
    ' The picture of one page of a form of several pages, as SaveAsPicture names it: its number before the extension.
    Friend Shared Function PagePictureFile(ByVal sFilename As String, ByVal sExt As String, ByVal iPage As Integer) As String
        ' Inserts the page number before each occurrence of ".ext", matched without regard to
        ' case. For example, ("C:\f.JPG", "jpg", 2) gives "C:\f(2).jpg".
        Return Replace(sFilename, "." & sExt, "(" & iPage & ")." & sExt, , , CompareMethod.Text)
    End Function
    Friend Sub SaveAsPicture(ByVal sFilename As String)
        Try
            Dim sFile As String
            If MYfrmxml Is Nothing Then Exit Sub
            Dim myI As Integer, sExt As String
            Dim gr As Graphics, II As Integer
            ' The last dot counts as the extension separator only past position 3. For example,
            ' "C:\a.png" has its dot at 5 and gives "png". Otherwise the saved extension, or
            ' "jpg", is appended.
            myI = InStrRev(sFilename, ".")
            If myI > 3 Then
                sExt = Mid(sFilename, myI + 1)
            Else
                sExt = GetSetting("JalnoLor", "Picture", "Extension", "jpg")
                If Len(sExt) < 3 Then
                    sExt = "jpg"
                End If
                sFilename = sFilename & "." & sExt
            End If

            ' One Graphics from the panel is handed to LoadFromStructure together with each target
            ' file name.
            gr = MYfrmxml.Panel1.CreateGraphics
            ' A form with several pages is stepped through page by page. Three pages of "f.jpg"
            ' give f(1).jpg, f(2).jpg and f(3).jpg.
            If MYfrmxml.Pages > 1 Then
                Dim x As Integer
                x = MYfrmxml.PageNumber
                For II = 1 To MYfrmxml.Pages
                    MYfrmxml.PageNumber = II
                    sFile = PagePictureFile(sFilename, sExt, II)
                    MYfrmxml.LoadFromStructure(gr, sFile)
                Next II
                ' Returns the form to the page it showed before the loop.
                If MYfrmxml.PageNumber <> x Then
                    MYfrmxml.PageNumber = x
                End If
            Else
                MYfrmxml.LoadFromStructure(gr, sFilename)
            End If


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Prints the current form with bPrintBlue set on it, after the user confirms a printer.
    ''' </summary>
    Private Sub mnuPrintBlue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintBlue.Click
        Dim pdlg As New PrintDialog
        If MYfrmxml Is Nothing Then Exit Sub
        MYfrmxml.bPrintBlue = True
        pdlg.Document = PrintDocument2
        pdlg.PrinterSettings = PrintDocument2.PrinterSettings
        If (pdlg.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ' The chosen printer settings are kept on PrintDocument2, so later toolbar Print
            ' clicks reuse them.
            PrintDocument2.PrinterSettings = pdlg.PrinterSettings
            PrintDocument2.Print()
        End If

    End Sub
    ''' <summary>
    ''' Puts a bitmap from the clipboard into the current form's panel image. With no bitmap
    ''' present, nothing changes.
    ''' </summary>
    Private Sub mnuPasteHotspot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPasteHotspot.Click
        Dim i As IDataObject, image1 As Image = Nothing, s As String
        i = Clipboard.GetDataObject()
        ' Passing True to GetData allows the clipboard to convert compatible image formats to a
        ' bitmap.
        If i.GetDataPresent(DataFormats.Bitmap) Then
            image1 = CType(i.GetData(DataFormats.Bitmap, True), Image)
            MYfrmxml.Panel1.Image = image1
        End If
    End Sub
    ''' <summary>
    ''' Intercepts closing of the main form. It refuses while a visible form is locked for
    ''' signatures, closes visible MDI children, saves settings, then hides instead of closing.
    ''' </summary>
    Private Sub SDKMainForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If MYfrmxml IsNot Nothing Then
            If MYfrmxml.Visible Then

                ' A visible form in signature-lock mode blocks the close with a message.
                If MYfrmxml.InkMode = ClientAssembly.Ink_Mode.LockForSignature Then
                    MsgBox("Cannot close because the application is locked for signatures!", MsgBoxStyle.Critical, "Unlock first")
                    e.Cancel = True
                    Exit Sub
                End If

            End If
        End If

        ' DoNotClose cancels one close attempt and is reset, so the next attempt proceeds. It is
        ' checked before, during and after the child loop.
        If DoNotClose = True Then
            e.Cancel = True
            DoNotClose = False
            Exit Sub
        End If

        Dim X As Integer 'MDIChildren
        ' A snapshot of the children is taken, so closing one does not disturb the loop. The flag
        ' is checked before each child.
        Dim openChildren() As Form = Me.MdiChildren
        For X = 0 To UBound(openChildren)
            If DoNotClose = True Then
                e.Cancel = True
                DoNotClose = False
                Exit Sub
            End If

            Try

                ' Only visible children are asked to close. An error from one child is ignored so
                ' the rest are still tried.
                If openChildren(X).Visible Then openChildren(X).Close()
            Catch ex As Exception

            End Try

        Next

        If DoNotClose = True Then
            e.Cancel = True
            DoNotClose = False
            Exit Sub
        End If


        Try
            ' OKtoClose is set before Close on the shared dialog. When no dialog was ever created,
            ' the resulting exception is caught.
            MyFileDialog.OKtoClose = True
            MyFileDialog.Close()
        Catch ex As Exception

        End Try


        Try

            SaveSettings()

        Catch ex As Exception

        End Try
        Try

        Catch ex As Exception
        End Try
        Try

            ' Every path through this handler ends with the close cancelled. Here the form is
            ' hidden and ABC.MDIFormHiddenSub is told.
            e.Cancel = True
            Me.Hide()
            ABC.MDIFormHiddenSub()

        Catch ex As Exception

        End Try

    End Sub
#End Region 'ClickEvent Handlers
    Private Sub mnuBuildNameDict_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBuildNameDict.Click
        Exit Sub

    End Sub
    ''' <summary>
    ''' Adds a named favourite category as a new Favorites row and as a blue node in tvFavorites.
    ''' </summary>
    Private Sub mnuAddFavoriteCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddFavoriteCategory.Click
        Dim bPreClickError As Boolean
        ABC.MenuPreClick(sender.Text, bPreClickError)
        If bPreClickError Then
            Exit Sub
        End If
        Dim sInputBoxValue As String

        sInputBoxValue = InputBox("Enter the name of your new ""Favorite"" Category.", "New Favorite Category")

        ' Single quotes are removed because the name is placed inside a quoted SQL literal, so
        ' "Bob's" is stored as "Bobs". A cancelled or empty input adds nothing.
        sInputBoxValue = Replace(sInputBoxValue, "'", "")
        If Len(sInputBoxValue) > 0 Then
            Dim sPK As String
            Dim X As Integer
            Dim strSQL_Insert As String
            ' The key comes from NextPK. The row is stored active, with the current user as both
            ' creator and owner, and with the server's GetDate() time.
            sPK = DBLink.NextPK("Favorites")

            strSQL_Insert = "Insert into Favorites (FavoritesID, Active, CreationUserID,UserID,CreationDateTime,FavoriteName) Values (" & sPK & ",1," & cGlobVal.UserID & "," & cGlobVal.UserID & ",GetDate(),'" & sInputBoxValue & "')"
            X = DBLink.InsertData(strSQL_Insert)
            ' The tree node is added only when the insert reports at least one affected row.
            If X > 0 Then
                Dim myNewNode As New TreeNode
                Dim newNodeInfo As New NodeInfo

                newNodeInfo.NodeType = ClientAssembly.NodeType.oFavorite
                newNodeInfo.PK = sPK
                myNewNode.Text = sInputBoxValue
                myNewNode.ForeColor = Color.Blue
                ' The tag records node type oFavorite and the new key, which ties the node to its
                ' Favorites row.
                myNewNode.Tag = newNodeInfo

                tvFavorites.Nodes.Add(myNewNode)
            End If
        End If
        ABC.MenuPostClickEvent((sender.Text))
    End Sub
    Private Sub tvCases_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvCases.AfterSelect
    End Sub
    Private Sub mnuLocations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLocations.Click
        Exit Sub

    End Sub
    Private Sub tvInspection_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvInspection.AfterSelect
        If MYfrmxml Is Nothing Then
            Exit Sub
        End If

    End Sub
    Private Sub mnuSuperReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSuperReport.Click


    End Sub
    Public Sub MakeSuperReport(ByVal ProjectID As Integer, ByVal sDate As String, ByVal Spanish As Boolean, ByVal sTrade As String)
        Exit Sub
    End Sub
    Private Sub mnuTradeReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTradeReport.Click
        Exit Sub
    End Sub
    ''' <summary>
    ''' Pressing Delete on a selected inspection node asks for confirmation by name before
    ''' DeleteNode removes it.
    ''' </summary>
    Private Sub tvInspection_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvInspection.KeyDown
        If tvInspection.SelectedNode Is Nothing Then
            Exit Sub
        End If

        If e.KeyCode = Keys.Delete Then
            Dim result As MsgBoxResult
            result = MsgBox("Do you want to delete " & tvInspection.SelectedNode.Text & "?", MsgBoxStyle.YesNo, "Delete " & tvInspection.SelectedNode.Text & "?")
            If result = MsgBoxResult.Yes Then
                DeleteNode(tvInspection.SelectedNode)
            End If
        End If
    End Sub

End Class
