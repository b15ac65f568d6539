' Implements the main form's file and edit menu commands: opening a template or document into a
' new MDI child held in MYfrmxml, saving it under a name derived from the template and seed
' values, printing it (optionally once per database row), e-mailing it, and showing or hiding
' menus and tool panels. Opening assigns a new child to MYfrmxml, and the other commands here all
' act on whatever MYfrmxml currently refers to. Most menu handlers wrap their work between
' ABC.MenuPreClick, which can cancel it, and ABC.MenuPostClickEvent. SaveAs and mnuSendEMail_Click
' repeat the same rules for turning a template name into a document name. After either dialog
' kind, the chosen path is read from ModGlobals.DialogFileName.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Drawing.Imaging
Imports nsoftware.IPWorksZip
Imports System.Drawing
Imports System.Drawing.Drawing2D
Partial Public Class SDKMainForm
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens sFilename into a new MDI child stored in MYfrmxml, or opens a file picked in a dialog
    ''' when sFilename is empty, and returns True once that child is shown. A bare name with no
    ''' backslash that is not found is retried under the configured template folder. A missing path,
    ''' a cancelled dialog or an exception before the child is shown returns False. sCommand is
    ''' stored on the child unchanged.
    ''' </summary>
    Public Function OpenTemplate(Optional ByVal sFilename As String = "", Optional ByVal sCommand As String = "") As Boolean
        Try
            zoomPagePositioning()
            OpenTemplate = False

            Dim sPath As String
            Dim result As DialogResult

            ' The dialog appears only when no name was passed. When mnuInkDialogs is checked, the
            ' application's own frmFileDialog is used, created once and then reused; otherwise the
            ' standard OpenFileDialog is used.
            If Len(sFilename) = 0 Then
                If mnuInkDialogs.Checked Then
                    If MyFileDialog Is Nothing Then
                        MyFileDialog = New frmFileDialog
                    End If
                    MyFileDialog.DialogMode = frmFileDialog.eDialogMode.Open
                    ' The custom dialog lists Documents first and the standard one lists Templates
                    ' first; the third entry accepts both extensions.
                    MyFileDialog.Filter = "Documents|*.ActInk|Templates|*.ActFrm|Forms|*.ActInk;*.ActFrm"
                    MyFileDialog.FilterIndex = 1
                    MyFileDialog.Title = "Open Existing File"
                    result = MyFileDialog.ShowDialog()
                Else
                    Dim dlg As New OpenFileDialog
                    dlg.Filter = "Templates|*.ActFrm|Documents|*.ActInk|Forms|*.ActInk;*.ActFrm"
                    dlg.FilterIndex = 0
                    dlg.Title = "Open Existing File"
                    result = dlg.ShowDialog
                    If result = DialogResult.OK Then
                        ModGlobals.DialogFileName = dlg.FileName
                    Else
                        ModGlobals.DialogFileName = ""
                    End If

                End If

                ' On Cancel sFilename stays empty, so the loop below never runs and the result
                ' stays False.
                If result = DialogResult.OK Then
                    sFilename = ModGlobals.DialogFileName
                End If
            End If
            ' Each pass either opens an existing file and leaves, or, for a bare name, rewrites
            ' sFilename to a full path under the template folder and passes again. Example:
            ' "Invoice.ActFrm" with TemplatePath "C:\Forms" is first tried relative to the current
            ' directory, then as "C:\Forms\Invoice.ActFrm". A name containing a backslash that
            ' does not exist ends the loop at once.
            Do While Len(sFilename) > 0
                If File.Exists(sFilename) Then
                    sPath = Path.GetDirectoryName(sFilename)
                    ' The folder of each opened file is kept in the JalnoLor/Templates "directory"
                    ' setting.
                    SaveSetting("JalnoLor", "Templates", "directory", sPath)
                    ' The new child replaces whatever MYfrmxml referred to, so every later command
                    ' in this class acts on this window. Its parent, setup and file names are all
                    ' set before ReadXMLT loads the file.
                    MYfrmxml = GetNewBlankForm("")
                    MYfrmxml.MdiParent = Me
                    MYfrmxml.SetUpForm()
                    MYfrmxml.MyFileName = sFilename
                    MYfrmxml.MyCommand = sCommand
                    MYfrmxml.MyFileName = sFilename
                    MYfrmxml.TemplateFileName = sFilename
                    ' ReadXMLT's return value replaces sFilename, but the loop is left right after
                    ' this branch, so the value is not used to open anything further.
                    sFilename = MYfrmxml.ReadXMLT(sFilename, False, True)
                    MYfrmxml.Text = ModStructures.GetShortFilename(MYfrmxml.MyFileName)
                    MYfrmxml.Show()
                    WaitMilliSeconds(100)
                    MYfrmxml.Refresh()
                    MYfrmxml.WindowState = FormWindowState.Maximized
                    ' True is set before the background step, so an exception inside the inner Try
                    ' below still reports the file as opened.
                    OpenTemplate = True
                    Try

                        ' A background image is offered only for a form with iVersion 109 whose
                        ' text, fill-text, line and rectangle arrays each have upper bound 0, and
                        ' whose TempBackGroundFileName names an existing file.
                        If MYfrmxml.iVersion = 109 Then
                            If UBound(MYfrmxml.aFillText) = 0 And UBound(MYfrmxml.aText) = 0 And UBound(MYfrmxml.aLine) = 0 And UBound(MYfrmxml.aRect) = 0 Then
                                If Len(MYfrmxml.TempBackGroundFileName) > 0 Then
                                    If File.Exists(MYfrmxml.TempBackGroundFileName) Then
                                        Dim intMsg As Microsoft.VisualBasic.MsgBoxResult = (MsgBox("The converted form was based on an image file.  Would you like to bring the image in as a temporary background to build the form?", MsgBoxStyle.YesNo, "Temporary background?"))
                                        If intMsg = MsgBoxResult.Yes Then
                                ' Accepting switches on page-builder mode before the image is
                                ' placed.
                                mnuPageBuilder2.Checked = True
                                SetUppageBuilder()
                                Dim gImg As Graphics

                                ' The True argument makes Image.FromFile apply any color
                                ' management embedded in the image file.
                                Dim b As Image = Image.FromFile(MYfrmxml.TempBackGroundFileName, True)
                                Dim bmpTemp As New Bitmap(MYfrmxml.Panel1.Width, MYfrmxml.Panel1.Height)
                                gImg = Graphics.FromImage(bmpTemp)
                                ' Only widths are compared. An image narrower than the panel is
                                ' drawn at its own size at the top-left; any other image is scaled
                                ' to the panel's size. Example: a 600x900 image on an 800x1000
                                ' panel stays 600x900, leaving blank space to the right and below,
                                ' while a 1200x1600 image is scaled to 800x1000.
                                If MYfrmxml.Panel1.Width > b.Width Then
                                    gImg.DrawImage(b, 0, 0, b.Width, b.Height)
                                Else


                                    gImg.DrawImage(b, 0, 0, MYfrmxml.Panel1.Width, MYfrmxml.Panel1.Height)
                                End If
                                ' Disposing b releases the image file, which Image.FromFile keeps
                                ' open. bmpTemp stays alive as the panel's image, and StretchImage
                                ' then fits it to the panel.
                                gImg.Dispose()
                                b.Dispose()

                                MYfrmxml.Panel1.Image = bmpTemp
                                MYfrmxml.Panel1.SizeMode = PictureBoxSizeMode.StretchImage
                                        End If

                                    End If
                            End If
                End If
            End If
                    Catch ex As Exception

                    End Try


                    Exit Do
                ElseIf InStr(sFilename, "\") = 0 Then
                    ' Maybe this is in the My Templates folder.
                    Dim sID As String = GetMyDocumentsJalnoLorPath()
                    ' A stored TemplatePath is used as it stands; only an empty setting is
                    ' replaced with the default.
                    Dim strTemplatePath As String = GetSetting("JalnoLor", "Options", "TemplatePath", "")    'path of default template location
                    ' When no template folder has been configured, "My Templates" under the user's
                    ' JalnoLor documents path is stored as the setting. The folder is created if
                    ' missing.
                    If Len(strTemplatePath) = 0 Then
                        strTemplatePath = sID & "\My Templates"
                        SaveSetting("JalnoLor", "Options", "TemplatePath", strTemplatePath)
                        Try
                            If Directory.Exists(strTemplatePath) = False Then
                                System.IO.Directory.CreateDirectory(strTemplatePath)
                            End If
                        Catch ex As Exception
                            MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Exclamation, "My Template Error")
                        End Try
                    End If
                    ' If the joined path exists, the loop passes again and opens it through the
                    ' first branch; otherwise the method returns False.
                    Dim sNewFile As String = strTemplatePath & "\" & sFilename

                    If File.Exists(sNewFile) Then
                        sFilename = sNewFile
                    Else
                        Exit Do
                    End If
                Else
                    Exit Do
                End If
            Loop
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Open menu command. It calls OpenFile with no name, then FavoriteFormWindows with every flag
    ''' False. Exceptions from either call are ignored, and the post-click event is raised whether
    ''' or not they succeed.
    ''' </summary>
    Private Sub mnuOpenTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenTemplate.Click
        zoomPagePositioning()

        Dim bCancel As Boolean

        ' --------------------------------------------------------------------------------------
        ' - Let the ABC program fire an event BEFORE we process the user's click.
        ' -
        ' - If the ABC program sets bCancel to True in the event, we won't process that code.
        ' --------------------------------------------------------------------------------------
        ABC.MenuPreClick(sender.Text, bCancel)

        If bCancel Then Exit Sub

        Try
            OpenFile("")
            FavoriteFormWindows(False, False, False, False)
        Catch ex As Exception
        End Try

        '---------------------------------
        ' Raise event after processing
        '---------------------------------
        ABC.MenuPostClickEvent(sender.Text)

    End Sub

    ''' <summary>
    ''' Save As menu command. The post-click event follows SaveAs even when the user cancels the
    ''' dialog.
    ''' </summary>
    Private Sub mnuSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveAs.Click
        Dim bCancel As Boolean

        ' --------------------------------------------------------------------------------------
        ' - Let the ABC program fire an event BEFORE we process the user's click.
        ' -
        ' - If the ABC program sets bCancel to True in the event, we won't process that code.
        ' --------------------------------------------------------------------------------------
        ABC.MenuPreClick(sender.Text, bCancel)

        If bCancel Then Exit Sub

        SaveAs()

        '---------------------------------
        ' Raise event after processing
        '---------------------------------
        ABC.MenuPostClickEvent(sender.Text)

    End Sub
    ''' <summary>
    ''' Sets Visible to False on each top-level item of MainMenu; submenu items are not changed.
    ''' </summary>
    Public Sub HideMenus()
        For Each oMenu As MenuItem In MainMenu.MenuItems
            oMenu.Visible = False
        Next
    End Sub
    ''' <summary>
    ''' Hides the first menu item whose text matches MenuText, ignoring case. Each top-level menu is
    ''' checked, then its direct submenu items, before moving to the next top-level menu; deeper
    ''' levels are not searched. The text must equal MenuItem.Text apart from case, including any
    ''' "&amp;" accelerator marker. When nothing matches, every menu is left unchanged.
    ''' </summary>
    Public Sub HideMenu(ByVal MenuText As String)
        Try
            MenuText = UCase(MenuText)
            For Each oMenu As MenuItem In MainMenu.MenuItems
                If UCase(oMenu.Text) = MenuText Then
                    oMenu.Visible = False
                    Exit Sub
                Else
                    For Each sMenu As MenuItem In oMenu.MenuItems
                        If UCase(sMenu.Text) = MenuText Then
                            sMenu.Visible = False
                            Exit Sub
                        End If
                    Next
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Asks for a file name for the open form and, for a document, saves it through SaveActInk.
    ''' Forms in FieldLinking or TabOrder mode are offered an .ActFrm template name. Other forms get
    ''' an .ActInk document name worked out below. With no open form nothing happens.
    ''' </summary>
    Public Sub SaveAs()
        If Not MYfrmxml Is Nothing Then
            Dim result As DialogResult
            Dim lindex As Integer
            Dim dlg As New SaveFileDialog
            Dim sFileName As String
            ' In the two layout modes the suggested name swaps "ActInk" for "ActFrm", e.g.
            ' "C:\Jobs\Order.ActInk" becomes "C:\Jobs\Order.ActFrm".
            If MYfrmxml.InkMode = ClientAssembly.Ink_Mode.FieldLinking Or MYfrmxml.InkMode = ClientAssembly.Ink_Mode.TabOrder Then
                If mnuInkDialogs.Checked Then
                    If MyFileDialog Is Nothing Then
                        MyFileDialog = New frmFileDialog
                    End If
                    MyFileDialog.Filter = "Template|*.ActFrm"
                    MyFileDialog.FilterIndex = 0
                    MyFileDialog.DefaultExt = "ActFrm"
                    ' Appending "" turns a Nothing MyFileName into an empty string before Replace
                    ' runs.
                    sFileName = MYfrmxml.MyFileName & ""
                    sFileName = Replace(sFileName, "ActInk", "ActFrm")

                Else
                    dlg.Filter = "Template|*.ActFrm"
                    dlg.FilterIndex = 0
                    dlg.DefaultExt = "ActFrm"
                    sFileName = MYfrmxml.MyFileName & ""
                    sFileName = Replace(sFileName, "ActInk", "ActFrm")
                End If

            Else
                ' If reading MyFileName throws, the window caption is used as the starting name.
                Try
                    sFileName = MYfrmxml.MyFileName & ""
                Catch ex As Exception
                    sFileName = MYfrmxml.Text & ""
                End Try
                ' A form still named after its template needs a new document name, while a form
                ' already named as a document keeps its own name. Under Option Compare Text this
                ' InStr ignores case, so "Job.actfrm" also counts as a template.
                ' mnuSendEMail_Click repeats these same rules, so the two must be changed
                ' together.
                If InStr(MYfrmxml.MyFileName, ".ActFrm") > 0 Then
                    Dim sSaveAsFileName As String = MYfrmxml.MyFileName
                    sSaveAsFileName = Replace(sSaveAsFileName, ".ActFrm", ".ActInk")
                    ' Page 1 builds the name from GetFileNameSeed and FileNameSeed. Example: seed
                    ' "Smith" with GetFileNameSeed giving "1024" yields "Smith 1024.ActInk"; when
                    ' GetFileNameSeed adds nothing, the result is "Smith.ActInk". When both add
                    ' nothing, the template name is reused with its extension swapped, e.g.
                    ' "C:\T\Invoice.ActFrm" becomes "C:\T\Invoice.ActInk". An exception keeps
                    ' whatever sFileName held at that point.
                    If MYfrmxml.PageNumber = 1 Then
                        Try
                            sFileName = GetFileNameSeed(MYfrmxml.FileNameSeedIndex) & ".ActInk"
                            If sFileName = ".ActInk" Then
                                If Len(MYfrmxml.FileNameSeed) > 0 Then
                                    sFileName = MYfrmxml.FileNameSeed & sFileName
                                End If
                            Else
                                If Len(MYfrmxml.FileNameSeed) > 0 Then
                                    sFileName = MYfrmxml.FileNameSeed & " " & sFileName
                                End If
                            End If
                            If sFileName = ".ActInk" Then
                                sFileName = sSaveAsFileName
                            End If
                        Catch ex As Exception
                        End Try
                    Else
                        ' Later pages reuse PageOneFileName. When it is empty or just ".ActInk",
                        ' the swapped template name is used instead, and ".ActInk" is appended
                        ' when the name lacks it.
                        sFileName = MYfrmxml.PageOneFileName
                        If sFileName = ".ActInk" Or sFileName = "" Then
                            sFileName = sSaveAsFileName
                        End If
                        If InStr(sFileName, ".ActInk") = 0 Then
                            sFileName = sFileName & ".ActInk"
                        End If
                    End If
                Else
                    sFileName = MYfrmxml.MyFileName
                End If
                If mnuInkDialogs.Checked Then
                    If MyFileDialog Is Nothing Then
                        MyFileDialog = New frmFileDialog
                    End If
                    MyFileDialog.Filter = "Document|*.ActInk"
                    MyFileDialog.FilterIndex = 0
                    MyFileDialog.DefaultExt = "ActInk"
                Else
                    dlg.Filter = "Document|*.ActInk"
                    dlg.FilterIndex = 0
                    dlg.DefaultExt = "ActInk"
                End If
            End If
            '
            ' Prepare save dialog
            '
            If mnuInkDialogs.Checked Then
                MyFileDialog.DialogMode = frmFileDialog.eDialogMode.Save
                MyFileDialog.FileName = sFileName
                MyFileDialog.OverWritePrompt = True
            Else
                dlg.FileName = sFileName
                dlg.OverwritePrompt = True
            End If

            '
            ' Process result
            '
            If mnuInkDialogs.Checked Then
                ' The custom dialog is shown owned by this form. For the standard dialog, the
                ' chosen name is copied into ModGlobals.DialogFileName, or cleared on cancel,
                ' because the code after reads that variable for both dialog kinds.
                result = MyFileDialog.ShowDialog(Me)
            Else
                result = dlg.ShowDialog
                If result = DialogResult.OK Then
                    ModGlobals.DialogFileName = dlg.FileName
                Else
                    ModGlobals.DialogFileName = ""
                End If
            End If

            If result = Windows.Forms.DialogResult.OK Then
                Dim sSaveAsFileName As String = ModGlobals.DialogFileName

                MYfrmxml.MyFileName = sSaveAsFileName
                MYfrmxml.Text = ModStructures.GetShortFilename(sSaveAsFileName)
                If MYfrmxml.InkMode = ClientAssembly.Ink_Mode.FieldLinking Or MYfrmxml.InkMode = ClientAssembly.Ink_Mode.TabOrder Then

                Else
                    ' The file is written only when Valid is 0. Otherwise the window is renamed
                    ' but nothing is saved. In FieldLinking or TabOrder mode this method never
                    ' writes the file. CheckValidation works Valid out first for a form with a script.
                    ModStructures.CheckValidation()
                    If MYfrmxml.Valid = 0 Then
                        MYfrmxml.SaveActInk("")
                    End If
                End If
                ' RefreshForm runs after any confirmed dialog, whether or not the file was
                ' written.
                MYfrmxml.RefreshForm()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Prints the open form through PrintDocument2, either straight to the current printer settings
    ''' (DefaultPrinter) or after a PrintDialog. On the dialog path, a non-empty sConn fills and
    ''' prints the form once per row returned by sSQL. The page shown before printing is kept in
    ''' lCurPage and restored afterwards outside FieldLinking and TabOrder modes.
    ''' </summary>
    Public Sub PrintForm(Optional ByVal DefaultPrinter As Boolean = False, Optional ByVal sConn As String = "", Optional ByVal sSQL As String = "")
        If MYfrmxml Is Nothing Then Exit Sub
        ' bPrintBlue is cleared on every call, even when the dialog is then cancelled.
        MYfrmxml.bPrintBlue = False
        Dim lCurPage As Integer
        lCurPage = MYfrmxml.PageNumber
        Dim printDlg As New PrintDialog
        printDlg.Document = Me.PrintDocument2
        printDlg.PrinterSettings = PrintDocument2.PrinterSettings
        If MYfrmxml.InkMode = ClientAssembly.Ink_Mode.FieldLinking Or MYfrmxml.InkMode = ClientAssembly.Ink_Mode.TabOrder Then
            printDlg.AllowSomePages = False
        Else
            ' A page range is offered only for documents with more than one page, preset from the
            ' shown page to the last. Example: 5 pages with page 3 shown presets From 3 To 5.
            If MYfrmxml.Pages > 1 Then
                printDlg.AllowSomePages = True
                printDlg.PrinterSettings.MinimumPage = 1
                printDlg.PrinterSettings.MaximumPage = MYfrmxml.Pages
                printDlg.PrinterSettings.FromPage = lCurPage
                printDlg.PrinterSettings.ToPage = MYfrmxml.Pages
            Else
                printDlg.AllowSomePages = False
            End If

        End If

        ' This path skips the dialog and the database fill, so sConn and sSQL are not used here.
        ' PageNumber is restored even in the two layout modes.
        If DefaultPrinter Then
            If MYfrmxml.InkMode = ClientAssembly.Ink_Mode.FieldLinking Or MYfrmxml.InkMode = ClientAssembly.Ink_Mode.TabOrder Then
            Else
                MYfrmxml.PageNumber = 1
            End If
            PrintDocument2.PrinterSettings = printDlg.PrinterSettings
            PrintDocument2.Print()
            MYfrmxml.PageNumber = lCurPage
            Exit Sub
        End If
        If printDlg.ShowDialog = DialogResult.OK Then
            ' A typed range is clamped to 1..Pages, and PageNumber is set to FromPage. Example:
            ' with 4 pages, a range of 0 to 9 becomes 1 to 4 and PageNumber becomes 1.
            If printDlg.PrinterSettings.PrintRange = Printing.PrintRange.SomePages Then
                If printDlg.PrinterSettings.ToPage > MYfrmxml.Pages Then
                    printDlg.PrinterSettings.ToPage = MYfrmxml.Pages
                End If
                If printDlg.PrinterSettings.FromPage < 1 Then
                    printDlg.PrinterSettings.FromPage = 1
                End If
                MYfrmxml.PageNumber = printDlg.PrinterSettings.FromPage
            Else
                If MYfrmxml.InkMode = ClientAssembly.Ink_Mode.FieldLinking Or MYfrmxml.InkMode = ClientAssembly.Ink_Mode.TabOrder Then
                Else
                    MYfrmxml.PageNumber = 1
                End If
            End If
            PrintDocument2.PrinterSettings = printDlg.PrinterSettings

            ' In batch mode, each row's non-empty values go into the fields whose alias matches
            ' the column name. The form is then printed and cleared with ClearForm(False) before
            ' the next row. Example: 3 rows send 3 print jobs with the same printer settings,
            ' while a query with no rows prints nothing but still disconnects. BatchPrinting is
            ' True only while rows are printed.
            If Len(sConn) > 0 Then
                MYfrmxml.ConnectToDatabase(sConn)
                Dim datTbl As DataTable = GetDataTable(sSQL)
                BatchPrinting = True
                For lRow As Integer = 0 To datTbl.Rows.Count - 1
                    For lCol As Integer = 0 To datTbl.Columns.Count - 1
                        ' DBNull becomes an empty string and is skipped, so a null column leaves
                        ' that field untouched.
                        Dim sValue As String = If(IsDBNull(datTbl.Rows(lRow).Item(lCol)), "", datTbl.Rows(lRow).Item(lCol))
                        If Len(sValue) > 0 Then
                            Dim sFieldName As String = datTbl.Columns(lCol).ColumnName
                            MYfrmxml.AddDataByAliasName(sValue, sFieldName)
                        End If
                    Next
                    PrintDocument2.Print()
                    MYfrmxml.ClearForm(False)
                Next
                BatchPrinting = False
                ModStructures.DisconnectFromDatabase()
            Else
                PrintDocument2.Print()
            End If

            If MYfrmxml.InkMode = ClientAssembly.Ink_Mode.FieldLinking Or MYfrmxml.InkMode = ClientAssembly.Ink_Mode.TabOrder Then
            Else
                MYfrmxml.PageNumber = lCurPage
            End If
        End If
    End Sub
    ''' <summary>
    ''' Print menu command. It always shows the print dialog and never batch-prints, because
    ''' PrintForm is called with its defaults.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        Dim bCancel As Boolean

        ABC.MenuPreClick(sender.Text, bCancel)

        If bCancel Then Exit Sub

        PrintForm()

        ABC.MenuPostClickEvent(sender.Text)

    End Sub
    ''' <summary>
    ''' The data-link bar is Panel1. Its width toggles between 1 pixel (hidden) and 360 pixels
    ''' (shown), and the check mark follows. The child's scroll maximums and positions are then
    ''' recomputed for the new width; with no form open these calls throw, and the exception is
    ''' ignored.
    ''' </summary>
    Private Sub mnuDataLinkBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDataLinkBar.Click

        If mnuDataLinkBar.Checked Then
            '
            ' Hide datalink bar
            '
            Panel1.Width = 1
        Else
            '
            ' Show datalink bar
            '
            Panel1.Width = 360
        End If

        mnuDataLinkBar.Checked = Not mnuDataLinkBar.Checked
        Try
            MYfrmxml.SetScrollBarMaximums()
            MYfrmxml.vScroll2()
            MYfrmxml.hScroll2()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Shows or hides the frmRotate window, which is created on first use and hidden rather than
    ''' closed, so later toggles reuse it. It is placed 64 pixels below Panel4 and 10 pixels in from
    ''' Panel4's left edge, measured from this form's Top and Left, and made 80 pixels narrower than
    ''' this form.
    ''' </summary>
    Private Sub mnuStraighteningBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStraighteningBar.Click

        Try
            mnuStraighteningBar.Checked = Not mnuStraighteningBar.Checked


            If mnuStraighteningBar.Checked Then
                If MYfrmxml Is Nothing Then Exit Sub

                If fRotateForm Is Nothing Then
                    fRotateForm = New frmRotate
                End If
                fRotateForm.Show()

                fRotateForm.Top = Me.Top + Panel4.Top + Panel4.Height + 64
                fRotateForm.Left = Me.Left + Panel4.Left + 10

                fRotateForm.Width = Me.Width - 80
                fRotateForm.Owner = frmxml
            Else
                If Not fRotateForm Is Nothing Then
                    fRotateForm.Hide()
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Hands the values to SendEmailThroughOutlook in the order recipient, body, attachment,
    ''' subject, followed by an empty string. eMailFrom is accepted but not passed on.
    ''' </summary>
    Public Sub SendEmail(Optional ByVal sFileName As String = "", Optional ByVal eMailTo As String = "", Optional ByVal eMailFrom As String = "", Optional ByVal eSubject As String = "", Optional ByVal eBody As String = "")
        SendEmailThroughOutlook(eMailTo, eBody, sFileName, eSubject, "")
    End Sub

    Private Sub ToolBar1_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolBar1.VisibleChanged

    End Sub

    ''' <summary>
    ''' E-mail menu command. It works out the attachment name with the same rules as SaveAs, but
    ''' shows no dialog and saves nothing; only the name is handed to SendEmail.
    ''' </summary>
    Private Sub mnuSendEMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSendEMail.Click
        Dim bCancel As Boolean

        ' --------------------------------------------------------------------------------------
        ' - Let the ABC program fire an event BEFORE we process the user's click.
        ' -
        ' - If the ABC program sets bCancel to True in the event, we won't process that code.
        ' --------------------------------------------------------------------------------------
        ABC.MenuPreClick(sender.Text, bCancel)

        If bCancel Then Exit Sub
        ' With no open form the handler leaves before the post-click event is raised.
        If MYfrmxml Is Nothing Then Exit Sub
        Dim sFileName As String
        Try
            sFileName = MYfrmxml.MyFileName & ""
        Catch ex As Exception
            sFileName = MYfrmxml.Text & ""
        End Try
        If InStr(MYfrmxml.MyFileName, ".ActFrm") > 0 Then
            Dim sSaveAsFileName As String = MYfrmxml.MyFileName
            sSaveAsFileName = Replace(sSaveAsFileName, ".ActFrm", ".ActInk")
            If MYfrmxml.PageNumber = 1 Then
                Try
                    sFileName = GetFileNameSeed(MYfrmxml.FileNameSeedIndex) & ".ActInk"
                    If sFileName = ".ActInk" Then
                        If Len(MYfrmxml.FileNameSeed) > 0 Then
                            sFileName = MYfrmxml.FileNameSeed & sFileName
                        End If
                    Else
                        If Len(MYfrmxml.FileNameSeed) > 0 Then
                            sFileName = MYfrmxml.FileNameSeed & " " & sFileName
                        End If
                    End If
                    If sFileName = ".ActInk" Then
                        sFileName = sSaveAsFileName
                    End If
                Catch ex As Exception
                End Try
            Else
                sFileName = MYfrmxml.PageOneFileName
                If sFileName = ".ActInk" Or sFileName = "" Then
                    sFileName = sSaveAsFileName
                End If
                If InStr(sFileName, ".ActInk") = 0 Then
                    sFileName = sFileName & ".ActInk"
                End If
            End If
        Else
            sFileName = MYfrmxml.MyFileName
        End If
        SendEmail(sFileName)

        '---------------------------------
        ' Raise event after processing
        '---------------------------------
        ABC.MenuPostClickEvent(sender.Text)

    End Sub

    ''' <summary>
    ''' Undo runs UndoStuff on the open form; a result of 0 triggers no further action. With no open
    ''' form, only the pre- and post-click events fire.
    ''' </summary>
    Private Sub mnuUndo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuUndo.Click
        Dim bCancel As Boolean
        Dim lUndo As Integer

        ' --------------------------------------------------------------------------------------
        ' - Let the ABC program fire an event BEFORE we process the user's click.
        ' -
        ' - If the ABC program sets bCancel to True in the event, we won't process that code.
        ' --------------------------------------------------------------------------------------
        ABC.MenuPreClick(sender.Text, bCancel)

        If bCancel Then Exit Sub

        If Not MYfrmxml Is Nothing Then
            lUndo = MYfrmxml.UndoStuff()
            If lUndo = 0 Then

            End If
        End If

        '---------------------------------
        ' Raise event after processing
        '---------------------------------
        ABC.MenuPostClickEvent(sender.Text)

    End Sub

    ''' <summary>
    ''' Copy runs CopyStuff on the open form; with no open form, only the pre- and post-click events
    ''' fire.
    ''' </summary>
    Private Sub mnuCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCopy.Click
        Dim bCancel As Boolean

        ' --------------------------------------------------------------------------------------
        ' - Let the ABC program fire an event BEFORE we process the user's click.
        ' -
        ' - If the ABC program sets bCancel to True in the event, we won't process that code.
        ' --------------------------------------------------------------------------------------
        ABC.MenuPreClick(sender.Text, bCancel)

        If bCancel Then Exit Sub

        If Not MYfrmxml Is Nothing Then
            MYfrmxml.CopyStuff()
        End If

        '---------------------------------
        ' Raise event after processing
        '---------------------------------
        ABC.MenuPostClickEvent(sender.Text)

    End Sub

    ''' <summary>
    ''' Paste runs PasteStuff on the open form, following the same pattern as the Copy handler
    ''' above.
    ''' </summary>
    Private Sub mnuPaste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPaste.Click
        Dim bCancel As Boolean

        ' --------------------------------------------------------------------------------------
        ' - Let the ABC program fire an event BEFORE we process the user's click.
        ' -
        ' - If the ABC program sets bCancel to True in the event, we won't process that code.
        ' --------------------------------------------------------------------------------------
        ABC.MenuPreClick(sender.Text, bCancel)

        If bCancel Then Exit Sub

        If Not MYfrmxml Is Nothing Then
            MYfrmxml.PasteStuff()
        End If

        '---------------------------------
        ' Raise event after processing
        '---------------------------------
        ABC.MenuPostClickEvent(sender.Text)

    End Sub

    Private Sub mnuDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDelete.Click


    End Sub

End Class
