Option Compare Text

Imports ExpTreeLib
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Xml
Imports System.IO

Imports System.IO.IsolatedStorage

Partial Class SDKMainForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Prepares the main window and a few startup tasks: builds the input panels, loads language
    ''' and shortcut data, then shows or hides menus and toolbar buttons according to AppMode.
    ''' SetupForm also imports pending files dropped beside the executable: each *.ActUpdate XML
    ''' document overwrites the XMLString of the matching PageType row, and CheckSQLUpdates then
    ''' runs the statements in *.ActSQL scripts through DBLink. After that it fills the
    ''' sixteen-entry cColor palette, reads saved settings and syncs the favorite-form buttons with
    ''' their menu check marks. Order matters: ChooseLanguage runs before any GetString call, and
    ''' update files are applied before PopulateImageStructures reads from the database. OnChanged
    ''' and OnRenamed only echo file-system events to the console.
    ''' </summary>
    Sub SetupForm()
        ' Raises the page-number box to the top of the z-order so docked panels added or resized
        ' later cannot cover it.
        txtPageNumber.BringToFront()
        mnuCreateWebFormParent.Visible = False
        SetU1ButtonRegistry()
        mnuSalesForceSettings.Visible = False
        mnuOutlookSearch.Visible = False

        ' New panel instances are built on every call, replacing any that an earlier call created.
        frmInput = New frmInputPanel
        frmInputUMPC = New frmInputPanelUMPC
        frmNumPad = New frmNumberPad

        ' Each loader has its own Try, so a failure in one is swallowed and the rest of the setup
        ' still runs.
        Try
            ChooseLanguage()
        Catch ex As Exception

        End Try

        Try
            ' ReDim without Preserve resets the array to indices 0 through 100, dropping any
            ' earlier contents.
            ReDim G(100)
        Catch ex As Exception

        End Try

        Try
            LoadShortCuts()
        Catch ex As Exception
        End Try


        Try
            LoadActiveLearningFactoidsPicklistFiles()

        Catch ex As Exception

        End Try

        ' The Case block below can override this, and Case 1 hides button 25 again.
        ToolBar1.Buttons.Item(25).Visible = True

        ' AppMode is assigned 1 right before the Select, so the Case 1 block is the layout applied
        ' here; the other cases describe the layouts for the other mode values.
        AppMode = 1
        Select Case AppMode

            ' The negative mode shows File and View but keeps Edit, Tools and the design toolbar
            ' hidden, and turns off every Save As style command.
            Case -1


                mnuFile.Enabled = True

                mnuEdit.Visible = False
                mnuView.Visible = True

                mnuStraighteningBar.Visible = False
                mnuDataLinkBar.Visible = False
                mnuCheckStatus.Visible = False

                mnuTools.Visible = False
                Panel1.Height = 1
                Splitter3.Enabled = False
                SplitterTop.Enabled = False
                ToolBar1.Visible = True
                tbDesign.Visible = False


                ToolBar1.Buttons.Item(1).Visible = False
                ToolBar1.Buttons.Item(2).Visible = False
                ToolBar1.Buttons.Item(9).Visible = False
                ToolBar1.Buttons.Item(15).Visible = False
                ToolBar1.Buttons.Item(16).Visible = False
                ToolBar1.Buttons.Item(26).Visible = False

                DBSaveMode = False
                ToolBar1.Buttons(11).Tag = "Print"
                mnuNewTemplate.Visible = False
                mnuSaveFastInk.Visible = False
                mnuNewTemplate.Visible = False
                mnuSaveAs.Enabled = False
                mnuSaveAsRoot.Enabled = False
                mnuSaveTemplate.Enabled = False
                mnuPrintBlue.Visible = False
                mnuAddFavoriteCategory.Visible = False
                mnuDataBaseKey.Visible = False

            ' The most restricted layout: only File is usable, and the toolbar keeps just buttons
            ' 4, 11 and 19 visible.
            Case 0
                mnuFile.Enabled = True
                mnuEdit.Visible = False
                mnuView.Visible = False
                mnuTools.Visible = False
                mnuOptions.Visible = False
                Panel1.Height = 1
                Splitter3.Enabled = False
                SplitterTop.Enabled = False
                ToolBar1.Visible = True
                tbDesign.Visible = False
                ToolBar1.Buttons.Item(1).Visible = False
                ToolBar1.Buttons.Item(2).Visible = False
                ToolBar1.Buttons.Item(3).Visible = False
                ToolBar1.Buttons.Item(4).Visible = True
                ToolBar1.Buttons.Item(5).Visible = False
                ToolBar1.Buttons.Item(6).Visible = False
                ToolBar1.Buttons.Item(7).Visible = False
                ToolBar1.Buttons.Item(8).Visible = False
                ToolBar1.Buttons.Item(9).Visible = False
                ToolBar1.Buttons.Item(10).Visible = False
                ToolBar1.Buttons.Item(11).Visible = True
                ToolBar1.Buttons.Item(12).Visible = False
                ToolBar1.Buttons.Item(13).Visible = False
                ToolBar1.Buttons.Item(14).Visible = False
                ToolBar1.Buttons.Item(15).Visible = False
                ToolBar1.Buttons.Item(16).Visible = False
                ToolBar1.Buttons.Item(17).Visible = False
                ToolBar1.Buttons.Item(18).Visible = False
                ToolBar1.Buttons.Item(19).Visible = True
                ToolBar1.Buttons.Item(20).Visible = False
                ToolBar1.Buttons.Item(22).Visible = False
                ToolBar1.Buttons.Item(23).Visible = False
                ToolBar1.Buttons.Item(24).Visible = False
                ToolBar1.Buttons.Item(25).Visible = False
                ToolBar1.Buttons.Item(26).Visible = False
                ToolBar1.Buttons.Item(27).Visible = False
                DBSaveMode = False
                ToolBar1.Buttons(11).Tag = "Print"

                mnuNewTemplate.Visible = False
                mnuSaveFastInk.Visible = False
                mnuNewTemplate.Visible = False
                mnuPrintBlue.Visible = False
                mnuAddFavoriteCategory.Visible = False
                mnuConfigureUsers.Visible = False
                mnuUploadFiles.Visible = False

                mnuSaveFolder.Visible = False
                mnuMovePictures.Visible = False
                mnuDataBaseKey.Visible = False
            ' Ink-editing layout: DBSaveMode stays False, the tree splitter and Panel4 are hidden,
            ' and the move, lasso, eraser, highlight and voice tools are shown.
            Case 1

                mnuDataBaseKey.Visible = False
                mnuFile.Enabled = True
                mnuEdit.Enabled = True
                mnuView.Enabled = True
                SplitterTop.Enabled = False ' Top Splitter - deals with the TreeView1
                Panel4.Visible = False

                ToolBar1.Visible = True
                tbDesign.Visible = False
                DBSaveMode = False

                ' Only the second assignment holds, so button 11's Tag ends as "Print"; the same
                ' pair repeats in the other modes.
                ToolBar1.Buttons(11).Tag = "PrintPage"
                ToolBar1.Buttons(11).Tag = "Print"
                mnuNewTemplate.Visible = False
                mnuPrintBlue.Visible = False
                mnuConfigureUsers.Visible = False
                mnuAddFavoriteCategory.Visible = False

                ToolBar1.Buttons.Item(1).Visible = True 'Show the move tool.  Moves ink on screen.
                ToolBar1.Buttons.Item(2).Visible = True 'Delete button
                ToolBar1.Buttons.Item(3).Visible = True 'seperator
                ToolBar1.Buttons.Item(4).Visible = False
                ToolBar1.Buttons.Item(5).Visible = False
                ToolBar1.Buttons.Item(6).Visible = False 'seperator

                ToolBar1.Buttons.Item(7).Visible = True 'Lasso 
                ToolBar1.Buttons.Item(8).Visible = True ' Eraser
                ToolBar1.Buttons.Item(9).Visible = True 'Seperator
                ToolBar1.Buttons.Item(10).Visible = False ' Text Box
                ToolBar1.Buttons.Item(11).Visible = False ' Print to printer
                ToolBar1.Buttons.Item(12).Visible = False ' Mail To
                ToolBar1.Buttons.Item(13).Visible = True ' Highlight Text
                ToolBar1.Buttons.Item(14).Visible = False ' Draw Table
                ToolBar1.Buttons.Item(15).Visible = True 'Magnifying Glass
                ToolBar1.Buttons.Item(16).Visible = True 'Align
                ToolBar1.Buttons.Item(17).Visible = False 'Mark Image
                ToolBar1.Buttons.Item(18).Visible = True 'Sepearator
                ToolBar1.Buttons.Item(19).Visible = True 'Voice
                ToolBar1.Buttons.Item(20).Visible = True 'Play Voice
                ToolBar1.Buttons.Item(22).Visible = False 'prev record
                ToolBar1.Buttons.Item(23).Visible = False 'patient's record
                ToolBar1.Buttons.Item(24).Visible = False 'Send back
                ToolBar1.Buttons.Item(25).Visible = False 'Tasklist
                ToolBar1.Buttons.Item(26).Visible = False 'Tasklist
                ToolBar1.Buttons.Item(27).Visible = False 'Take picture
                mnuScriptingHelp.Visible = False
                mnuShowDesigner.Visible = False
                mnuShowGrid.Visible = False
                mnuView.Visible = True
                mnuTools.Visible = False

                Panel1.Height = 1
                Splitter3.Enabled = False ' means you cannot extend the Item bar
                SplitterTop.Enabled = False
                ToolBar1.Visible = True
                ' These lines come after the block above and override its True settings, so
                ' buttons 2, 9, 15 and 16 end up hidden in this mode.
                ToolBar1.Buttons.Item(2).Visible = False
                ToolBar1.Buttons.Item(9).Visible = False
                ToolBar1.Buttons.Item(15).Visible = False
                ToolBar1.Buttons.Item(16).Visible = False
                ToolBar1.Buttons.Item(26).Visible = False
                mnuNewTemplate.Visible = False

                ' Case 1 is the only layout that shows the FastInk save command.
                mnuSaveFastInk.Visible = True
                mnuNewTemplate.Visible = False
                mnuPrintBlue.Visible = False
                mnuDataBaseKey.Visible = False

                mnuEdit.Visible = False
                mnuAliasName.Visible = False
                mnuFieldSchema.Visible = False
                mnuViewInputScopes.Visible = False
                mnuViewFieldIndex.Visible = False
                mnuFieldSchema.Visible = False
                mnuShowRuler.Visible = False
                mnuShowDesigner.Visible = False

            ' DBSaveMode True routes saves to the database, and Panel4 plus the top splitter are
            ' turned on for browsing stored pages.
            Case 2
                mnuFile.Visible = True
                mnuEdit.Visible = False
                mnuView.Visible = True
                mnuTools.Visible = False

                ToolBar1.Visible = True
                tbDesign.Visible = False
                SplitterTop.Enabled = True

                Panel4.Visible = True
                DBSaveMode = True 'Leads to the PageTemplate table in the database!
                ToolBar1.Buttons(11).Tag = "PrintPage"
                ToolBar1.Buttons(11).Tag = "Print"
                mnuSaveFastInk.Visible = False
                mnuNewTemplate.Visible = False
                mnuPrintBlue.Visible = False
                mnuMovePictures.Visible = True
                mnuUploadFiles.Visible = True
                mnuSaveFolder.Visible = True

                ToolBar1.Buttons.Item(1).Visible = False
                ToolBar1.Buttons.Item(2).Visible = False
                ToolBar1.Buttons.Item(3).Visible = False
                ToolBar1.Buttons.Item(4).Visible = False
                ToolBar1.Buttons.Item(5).Visible = False
                ToolBar1.Buttons.Item(6).Visible = False
                ToolBar1.Buttons.Item(7).Visible = True
                ToolBar1.Buttons.Item(8).Visible = True
                ToolBar1.Buttons.Item(9).Visible = False
                ToolBar1.Buttons.Item(10).Visible = False
                ToolBar1.Buttons.Item(11).Visible = False
                ToolBar1.Buttons.Item(12).Visible = False
                ToolBar1.Buttons.Item(13).Visible = False
                ToolBar1.Buttons.Item(14).Visible = False
                ToolBar1.Buttons.Item(15).Visible = True
                ToolBar1.Buttons.Item(16).Visible = True
                ToolBar1.Buttons.Item(17).Visible = False
                ToolBar1.Buttons.Item(18).Visible = True
                ToolBar1.Buttons.Item(19).Visible = True
                ToolBar1.Buttons.Item(20).Visible = True
                ToolBar1.Buttons.Item(22).Visible = False
                ToolBar1.Buttons.Item(23).Visible = False
                ToolBar1.Buttons.Item(24).Visible = False
                ToolBar1.Buttons.Item(25).Visible = False
                ' Button 28 is shown only in modes 2 and 5.
                ToolBar1.Buttons.Item(28).Visible = True
                ToolBar1.Buttons.Item(27).Visible = False
                mnuDataBaseKey.Visible = True
                mnuScriptingHelp.Visible = False
                mnuShowDesigner.Visible = False
                mnuShowGrid.Visible = False
                mnuView.Visible = True
                mnuTools.Visible = False
                Panel1.Height = 1
                Splitter3.Enabled = False ' means you cannot extend the Item bar
                SplitterTop.Enabled = False

                ToolBar1.Visible = True

                mnuNewTemplate.Visible = False
                mnuSaveFastInk.Visible = False
                mnuNewTemplate.Visible = False
                mnuPrintBlue.Visible = False
                ' This overrides the True set a few lines above, so the database key menu ends
                ' hidden in mode 2.
                mnuDataBaseKey.Visible = False

                mnuEdit.Visible = False
                mnuAliasName.Visible = False
                mnuFieldSchema.Visible = False
                mnuViewInputScopes.Visible = False
                mnuViewFieldIndex.Visible = False
                mnuFieldSchema.Visible = False
                mnuShowRuler.Visible = False
                mnuShowDesigner.Visible = False



            Case 3

                mnuDataBaseKey.Visible = False
                mnuFile.Enabled = True
                mnuEdit.Enabled = True
                mnuView.Enabled = True
                mnuTools.Enabled = True
                SplitterTop.Enabled = False ' Top Splitter - deals with the TreeView1
                Panel4.Visible = False

                ToolBar1.Visible = True
                ' The second assignment wins, so the design toolbar stays hidden in this mode as
                ' well.
                tbDesign.Visible = True
                tbDesign.Visible = False
                DBSaveMode = False
                ToolBar1.Buttons(11).Tag = "PrintPage"
                ToolBar1.Buttons(11).Tag = "Print"

                mnuNewTemplate.Visible = True
                mnuPrintBlue.Visible = False
                mnuConfigureUsers.Visible = False
                mnuAddFavoriteCategory.Visible = False

                ToolBar1.Buttons.Item(1).Visible = True 'Show the move tool.  Moves ink on screen.
                ToolBar1.Buttons.Item(2).Visible = True 'Delete button
                ToolBar1.Buttons.Item(3).Visible = True 'seperator
                ToolBar1.Buttons.Item(4).Visible = False
                ToolBar1.Buttons.Item(5).Visible = False
                ToolBar1.Buttons.Item(6).Visible = False 'seperator

                ToolBar1.Buttons.Item(7).Visible = True 'Lasso 
                ToolBar1.Buttons.Item(8).Visible = True ' Eraser
                ToolBar1.Buttons.Item(9).Visible = True 'Seperator
                ToolBar1.Buttons.Item(10).Visible = False ' Text Box
                ToolBar1.Buttons.Item(11).Visible = False ' Print to printer
                ToolBar1.Buttons.Item(12).Visible = False ' Mail To
                ToolBar1.Buttons.Item(13).Visible = False ' Highlight Text
                ToolBar1.Buttons.Item(14).Visible = False ' Draw Table
                ToolBar1.Buttons.Item(15).Visible = True 'Magnifying Glass
                ToolBar1.Buttons.Item(16).Visible = True 'Align
                ToolBar1.Buttons.Item(17).Visible = False 'Mark Image
                ToolBar1.Buttons.Item(18).Visible = True 'Sepearator
                ToolBar1.Buttons.Item(19).Visible = True 'Voice
                ToolBar1.Buttons.Item(20).Visible = True 'Play Voice
                ToolBar1.Buttons.Item(22).Visible = False 'prev record
                ToolBar1.Buttons.Item(23).Visible = False 'patient's record
                ToolBar1.Buttons.Item(24).Visible = False 'Send back
                ToolBar1.Buttons.Item(25).Visible = False 'Tasklist
                ToolBar1.Buttons.Item(26).Visible = False 'Tasklist
                ' Mode 3 shows the Take picture button and the New Template menu, which Case 1
                ' keeps hidden.
                ToolBar1.Buttons.Item(27).Visible = True 'Take picture


            ' Mode 4 sets only a few items; every control it does not touch keeps the state it
            ' already had.
            Case 4

                mnuFile.Visible = True
                mnuEdit.Visible = True
                mnuView.Visible = True
                mnuTools.Visible = True

                ToolBar1.Visible = True
                tbDesign.Visible = False
                SplitterTop.Enabled = True

                Panel4.Visible = True
                ToolBar1.Buttons.Item(15).Visible = True 'Magnifying Glass
                ToolBar1.Buttons.Item(16).Visible = True 'Align

                DBSaveMode = True 'Leads to the PageTemplate table in the database!
                ToolBar1.Buttons(11).Tag = "PrintPage"
                ToolBar1.Buttons(11).Tag = "Print"

                mnuNewTemplate.Visible = True
                mnuPrintBlue.Visible = False

            ' Mode 5 is the database mode that also shows the database key and Remove Data Link
            ' menus.
            Case 5


                mnuDataBaseKey.Visible = True
                mnuFile.Visible = True
                mnuEdit.Visible = True
                mnuView.Visible = True
                mnuTools.Visible = True

                ToolBar1.Visible = True
                tbDesign.Visible = False
                SplitterTop.Enabled = True

                Panel4.Visible = True
                DBSaveMode = True 'Leads to the PageTemplate table in the database!
                ToolBar1.Buttons(11).Tag = "PrintPage"
                ToolBar1.Buttons(11).Tag = "Print"

                mnuNewTemplate.Visible = True
                mnuPrintBlue.Visible = False

                ToolBar1.Buttons.Item(1).Visible = False 'Show the move tool.  Moves ink on screen.
                ToolBar1.Buttons.Item(2).Visible = False 'Delete button
                ToolBar1.Buttons.Item(3).Visible = False 'seperator
                ToolBar1.Buttons.Item(4).Visible = False
                ToolBar1.Buttons.Item(5).Visible = False
                ToolBar1.Buttons.Item(6).Visible = False 'seperator

                ToolBar1.Buttons.Item(7).Visible = True 'Lasso 
                ToolBar1.Buttons.Item(8).Visible = True ' Eraser
                ToolBar1.Buttons.Item(9).Visible = False 'Seperator
                ToolBar1.Buttons.Item(10).Visible = False ' Text Box
                ToolBar1.Buttons.Item(11).Visible = False ' Print to printer
                ToolBar1.Buttons.Item(12).Visible = False ' Mail To
                ToolBar1.Buttons.Item(13).Visible = False ' Highlight Text
                ToolBar1.Buttons.Item(14).Visible = False ' Draw Table
                ToolBar1.Buttons.Item(15).Visible = True 'Magnifying Glass
                ToolBar1.Buttons.Item(16).Visible = True 'Align
                ToolBar1.Buttons.Item(17).Visible = False 'Mark Image
                ToolBar1.Buttons.Item(18).Visible = True 'Sepearator
                ToolBar1.Buttons.Item(19).Visible = True 'Voice
                ToolBar1.Buttons.Item(20).Visible = True 'Play Voice
                ToolBar1.Buttons.Item(22).Visible = False 'prev record
                ToolBar1.Buttons.Item(23).Visible = False 'patient's record
                ToolBar1.Buttons.Item(24).Visible = False 'Send back
                ToolBar1.Buttons.Item(25).Visible = False
                ToolBar1.Buttons.Item(28).Visible = True
                ToolBar1.Buttons.Item(27).Visible = True 'Take picture
                mnuRemoveDataLink.Visible = True

            ' Mode 6 shows only the File menu, while still saving to the database.
            Case 6

                mnuFile.Visible = True
                mnuEdit.Visible = False
                mnuView.Visible = False
                mnuTools.Visible = False

                ToolBar1.Visible = True
                tbDesign.Visible = False
                SplitterTop.Enabled = True

                Panel4.Visible = True
                ToolBar1.Buttons.Item(15).Visible = True 'Magnifying Glass
                ToolBar1.Buttons.Item(16).Visible = True 'Align
                DBSaveMode = True 'Leads to the PageTemplate table in the database!
                ToolBar1.Buttons(11).Tag = "PrintPage"
                ToolBar1.Buttons(11).Tag = "Print"

                mnuSaveFastInk.Visible = False
                mnuNewTemplate.Visible = False
                mnuPrintBlue.Visible = False


        End Select

        ' The caption is set twice, and the plain second value is the one that shows.
        Me.Text = "JalnoLor - " 'Change the caption at the top of the MDI so that people know what mode they are in when their drop down menu
        Me.Text = "JalnoLor"
        mnuScripting.Visible = False


        ' These checks run after the Select and layer extra mode-specific settings on top of the
        ' Case block that already ran.
        If AppMode = 3 Then
            mnuSelectFolderDirectory.Visible = True
            mnuSelectTemplateDirectory.Visible = True
        End If

        If AppMode = 1 Then
            mnuConfigureOfficeEmail.Visible = True
        Else
            mnuConfigureOfficeEmail.Visible = False
        End If

        ' Only mode 5 lets the item bar be widened; every other mode locks Splitter3.
        If AppMode = 5 Then
            Splitter3.Enabled = True

        Else
            Splitter3.Enabled = False
        End If
        ' Modes 1 and 3 keep the file-system browser; all other modes hide both the panel and its
        ' splitter.
        If AppMode = 1 Or AppMode = 3 Then

        Else
            PanelFileSystem.Visible = False
            SplitterFileSystem.Visible = False
        End If

        ' GetString can return translated text here because ChooseLanguage already ran at the
        ' start of the method.
        mnuOpenTemplate.Text = GetString("Open Document")
        mnuSaveEVLADORInspection.Visible = False
        mnuReports.Visible = False
        mnuCheckStatus.Visible = False

        mnuOpenTemplate2.Visible = True


        mnuNumberOfCheckPoints.Visible = False

        ToolBar1.Buttons.Item(22).Visible = False

        mnuCameraDirectory.Visible = False
        mnuMovePictures.Visible = False
        mnuTiff.Visible = True
        mnuSaveFolder.Visible = False

        ToolBar1.Buttons.Item(6).Visible = False

        ABC.MDIForm = Me
        ' Both are squeezed to 1 pixel so the item bar takes up almost no room at startup.
        Panel1.Width = 1
        Splitter3.Width = 1
        Dim FI As String
        Dim aX() As String
        Dim F As String
        Dim ShortFileName As String
        Dim SX As String
        Dim ExePath As String
        ' Update files are looked for only in the folder that holds the running executable.
        ExePath = Application.ExecutablePath
        ExePath = System.IO.Path.GetDirectoryName(ExePath)
        Try
            ' Modes of 0 or below never connect to the database, while modes 2 and 5 first apply
            ' any pending update files.
            If AppMode > 0 Then
                If AppMode = 2 Or AppMode = 5 Then
                    Do
                        ' Dir with a wildcard returns the first matching bare file name, or an
                        ' empty string when none is left; because each handled file is deleted,
                        ' the next pass picks up the next file.
                        FI = Dir(ExePath & "\" & "*" & ".ActUpdate")
                        If Len(FI) > 0 Then

                            MsgBox("New Update found! " & FI, MsgBoxStyle.Information, "New update!")
                            ' hold file in variables
                            FI = ExePath & "\" & FI
                            Dim PXD As New XmlDocument
                            ' Splitting the full path on backslashes and reversing the pieces puts
                            ' the bare file name at aX(0).
                            aX = Split(FI, "\")
                            Array.Reverse(aX)
                            PXD.Load(FI)
                            SX = PXD.OuterXml
                            ' Single quotes are doubled so the XML text and page name can sit
                            ' inside the quoted SQL literals.
                            SX = Replace(SX, "'", "''")
                            ShortFileName = aX(0)
                            ' Example: a file named Intake.ActUpdate updates the PageType row
                            ' whose PageName is "Intake".
                            ShortFileName = Replace(ShortFileName, ".ActUpdate", "")
                            ShortFileName = Replace(ShortFileName, "'", "''")
                            F = "Update PageType Set XMLString = '" & SX & "' where PageName = '" & ShortFileName & "'"
                            DBLink.UpdateData(F, False)
                            PXD = Nothing
                            ' The file is deleted only after the update call returns, which stops
                            ' the loop from finding the same file again; an exception anywhere
                            ' exits to the outer Catch, skipping the remaining files and
                            ' CheckSQLUpdates.
                            Kill(FI)
                        End If
                    Loop Until Len(FI) <= 0
                    CheckSQLUpdates()
                End If
            Else
                DBLink.DoNotConnect = True
            End If
        Catch ex As Exception
        End Try


        ' Indices 0 through 15 hold a fixed palette of sixteen colors.
        cColor(0) = System.Drawing.Color.Blue
        cColor(1) = System.Drawing.Color.Red
        cColor(2) = System.Drawing.Color.Purple
        cColor(3) = System.Drawing.Color.Cyan
        cColor(4) = System.Drawing.Color.Green
        cColor(5) = System.Drawing.Color.Brown
        cColor(6) = System.Drawing.Color.Orange
        cColor(7) = System.Drawing.Color.Gray
        cColor(8) = System.Drawing.Color.RoyalBlue
        cColor(9) = System.Drawing.Color.HotPink
        cColor(10) = System.Drawing.Color.DarkViolet
        cColor(11) = System.Drawing.Color.DarkCyan
        cColor(12) = System.Drawing.Color.DarkGreen
        cColor(13) = System.Drawing.Color.DarkOrange
        cColor(14) = System.Drawing.Color.DarkTurquoise
        cColor(15) = System.Drawing.Color.DarkGray


        ' Modes 1 and 3 switch off the database connection, while the other positive modes load
        ' image structures, after any update files have been applied.
        If AppMode > 0 Then
            If AppMode = 3 Or AppMode = 1 Then
                DBLink.DoNotConnect = True
            Else
                PopulateImageStructures()
            End If
        End If

        mnuPermanentBackground.Visible = True
        GetSettings()
        ' ShellForm is checked right after GetSettings, so whatever value it leaves decides this;
        ' any value longer than one character hides the File, Tools, View, Edit and Window menus
        ' and Save As.
        If Len(ShellForm) > 1 Then
            mnuSaveAs.Visible = False
            ToolBar1.Buttons.Item(26).Visible = False
            ToolBar1.Buttons.Item(27).Visible = False
            mnuFile.Visible = False
            mnuTools.Visible = False
            mnuView.Visible = False
            mnuEdit.Visible = False
            mnuWindow.Visible = False
        End If


        mnuCyberPadTools.Visible = False
        ' Each favorite-form check mark drives both the toolbar button with the matching key and
        ' its mnuFF menu item, so the two always agree after setup.
        If mnuViewForm1.Checked = True Then
            ToolBar1.Buttons.Item("FavoriteForm1").Visible = True
            mnuFF1.Visible = True
        Else
            ToolBar1.Buttons.Item("FavoriteForm1").Visible = False
            mnuFF1.Visible = False
        End If
        If mnuViewForm2.Checked = True Then
            ToolBar1.Buttons.Item("FavoriteForm2").Visible = True
            mnuFF2.Visible = True
        Else
            ToolBar1.Buttons.Item("FavoriteForm2").Visible = False
            mnuFF2.Visible = False
        End If
        If mnuViewForm3.Checked = True Then
            ToolBar1.Buttons.Item("FavoriteForm3").Visible = True
            mnuFF3.Visible = True
        Else
            ToolBar1.Buttons.Item("FavoriteForm3").Visible = False
            mnuFF3.Visible = False
        End If
        If mnuViewForm4.Checked = True Then
            ToolBar1.Buttons.Item("FavoriteForm4").Visible = True
            mnuFF4.Visible = True
        Else
            ToolBar1.Buttons.Item("FavoriteForm4").Visible = False
            mnuFF4.Visible = False
        End If


        zoomPagePositioning()

    End Sub
    ''' <summary>
    ''' Runs the statements in each *.ActSQL file beside the executable, deleting each file
    ''' afterwards, and handles at most five files per call.
    ''' </summary>
    Sub CheckSQLUpdates()
        Dim SQL As String = Nothing
        Dim I As Integer
        Dim Cnt As Integer = 0
        Dim FI As String
        Dim ExePath As String
        Dim aX() As String
        Dim LX As String
        Do
            ' Cnt counts files handled in this call and is what caps the loop at five.
            Cnt = Cnt + 1
            ExePath = Application.ExecutablePath
            ExePath = System.IO.Path.GetDirectoryName(ExePath)
            FI = Dir(ExePath & "\" & "*" & ".ActSQL")
            If Len(FI) > 0 Then
                ' hold file in variables
                FI = ExePath & "\" & FI
                aX = Split(FI, "\")
                Array.Reverse(aX)
                Dim objReader As New System.IO.StreamReader(FI)

                SQL = ""
                Try
                    ' Lines are joined with a space in place of the line break, so a statement may
                    ' span several lines of the file.
                    Do
                        LX = objReader.ReadLine
                        SQL = SQL & LX & " "
                    Loop Until LX Is Nothing
                Catch ex As Exception
                    ' A read error is swallowed, and whatever text was read before it is still
                    ' split and executed below.
                    LX = ""
                End Try
                objReader.ReadToEnd()
                objReader.Close()
                ' Splitting is done on every ';' character, so each statement is the text between
                ' two semicolons; example: "Update A Set x=1; Delete From B" gives two pieces, the
                ' first sent to UpdateData and the second to DeleteData.
                aX = Split(SQL, ";")
                For I = 0 To UBound(aX)
                    aX(I) = Trim(aX(I))
                    ' InStr returning 1 means the piece starts with the keyword, matched without
                    ' regard to case; pieces that start with any other word, including empty ones,
                    ' are skipped.
                    If InStr(aX(I), "Update", CompareMethod.Text) = 1 Then
                        DBLink.UpdateData(aX(I), False)
                    End If
                    If InStr(aX(I), "Truncate", CompareMethod.Text) = 1 Then
                        DBLink.UpdateData(aX(I), False)
                    End If
                    If InStr(aX(I), "Drop", CompareMethod.Text) = 1 Then
                        DBLink.UpdateData(aX(I), False)
                    End If
                    If InStr(aX(I), "Alter", CompareMethod.Text) = 1 Then
                        ' Alter, Create and Insert go through InsertData, Update, Truncate, Drop
                        ' and Execute through UpdateData, and Delete through DeleteData.
                        DBLink.InsertData(aX(I))
                    End If
                    If InStr(aX(I), "Create", CompareMethod.Text) = 1 Then
                        DBLink.InsertData(aX(I))
                    End If
                    If InStr(aX(I), "Execute", CompareMethod.Text) = 1 Then
                        DBLink.UpdateData(aX(I), False)
                    End If
                    If InStr(aX(I), "Insert", CompareMethod.Text) = 1 Then
                        DBLink.InsertData(aX(I))
                    End If
                    If InStr(aX(I), "Delete", CompareMethod.Text) = 1 Then
                        DBLink.DeleteData(aX(I))
                    End If
                Next I
                MsgBox("Database Updates completed!", MsgBoxStyle.Information, "Database updated!")

                Try
                    ' If the delete fails, the Catch falls through to Exit Do, so no further files
                    ' are handled in this call.
                    System.IO.File.Delete(FI)

                    ' Continue Do jumps to the Loop Until test, which passes because FI is still
                    ' non-empty; example: with three files, passes 1 to 3 run them and pass 4
                    ' finds none, while with six files the fifth pass exits and the sixth waits
                    ' for the next call.
                    If Cnt < 5 Then
                        Continue Do
                    End If
                Catch ex As Exception
                End Try
                Exit Do

            End If
        Loop Until Len(FI) <= 0
    End Sub

    Sub BuildoPicklist()

    End Sub

    ''' <summary>
    ''' The signature matches a FileSystemEventHandler; the "G" format writes the change type as its
    ''' enum name, such as Changed.
    ''' </summary>
    Sub OnChanged(ByVal source As Object, ByVal e As FileSystemEventArgs)

        Console.WriteLine("File: {0} {1}", e.FullPath, e.ChangeType.ToString("G"))

    End Sub 'OnChanged

    ''' <summary>
    ''' The signature matches a RenamedEventHandler and writes the old and new full paths to the
    ''' console.
    ''' </summary>
    Sub OnRenamed(ByVal source As Object, ByVal e As RenamedEventArgs)

        Console.WriteLine("File: {0} Renamed to {1}", e.OldFullPath, e.FullPath)

    End Sub 'OnRenamed

End Class
