' Manages the main form's menus and page controls. Most handlers enable, check or show menu items
' depending on whether a form document (MYfrmxml) is open, its ink mode, AppMode and
' ValidRegistration. The File, Tools and View popups each call ABC.MenuPrePopupSub first and stop
' if it sets its flag; otherwise they set item states and end with ABC.MenuPostPopupSub. A
' separate handler exports the Picklist table to an XML file grouped by list name. The page
' buttons only rewrite txtPageNumber, and its TextChanged handler moves MYfrmxml or frmjpg to that
' page. Option Compare Text makes string comparisons in this file, such as the picklist name
' check, case-insensitive.
Option Compare Text

Imports Microsoft.Win32
Imports System.Xml
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Xml.Serialization
Imports System.Drawing

Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exports every Picklist row to Picklist.xml, with one pick element per list name and one r
    ''' element per row. Grouping works only because the query sorts by PicklistName, so all rows of
    ''' one list are adjacent. For example, rows (A,x), (A,y), (B,z) produce pick A holding two r
    ''' elements, then pick B holding one.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        Dim sPick As String
        Dim oldPick As String
        Dim datT As New DataTable
        Dim ii As Integer
        ' The relative file name resolves against the process's current directory. With no
        ' encoding given, the writer uses UTF-8.
        Dim zwriter As New XmlTextWriter("Picklist.xml", Nothing)
        Dim sSQL As String
        sSQL = "Select PicklistName, Code1,Code2,DisplayText from Picklist Order by picklistName,Sortorder asc"


        Try
            zwriter.Formatting = Formatting.Indented
            zwriter.WriteStartDocument()
            zwriter.WriteStartElement("picklists")
            zwriter.WriteAttributeString("version", "150")
            ' There is no Catch, so a failed query or write leaves the handler with an exception.
            ' The Finally block still closes the writer and releases the file.
            datT = DBLink.GetDataTable(sSQL)
            For ii = 0 To datT.Rows.Count - 1
                sPick = datT.Rows(ii)(0) & ""
                ' oldPick starts as Nothing, so the first row always opens a pick element. Under
                ' Option Compare Text, names that differ only in case count as the same list.
                If sPick <> oldPick Then
                    ' A previous pick element is closed only after one has been opened. This keeps
                    ' the picklists root from being closed too early.
                    If Len(oldPick) > 0 Then
                        zwriter.WriteEndElement()
                    End If
                    zwriter.WriteStartElement("pick")
                    zwriter.WriteAttributeString("name", sPick)
                    oldPick = sPick
                End If
                ' Null cells become empty strings through the concatenation with "", so every r
                ' element always carries all three attributes.
                zwriter.WriteStartElement("r")
                zwriter.WriteAttributeString("c1", datT.Rows(ii)(1) & "")
                zwriter.WriteAttributeString("c2", datT.Rows(ii)(2) & "")
                zwriter.WriteAttributeString("t", datT.Rows(ii)(3) & "")
                zwriter.WriteEndElement()
            Next
            ' After the loop, these two calls close the last pick element, if one was opened, and then picklists.
            If Len(oldPick) > 0 Then zwriter.WriteEndElement()
            ' Closes the picklists root element; WriteEndDocument then closes anything still open.
            zwriter.WriteEndElement()
            zwriter.WriteEndDocument()
            zwriter.Flush()
        Finally
            zwriter.Close()
        End Try
    End Sub

    Private Sub mnuView_Click(sender As Object, e As EventArgs) Handles mnuView.Click

    End Sub

    ''' <summary>
    ''' If no form is open, the call throws and the empty Catch absorbs it, so the colour item does
    ''' nothing. The same holds for the blue and fuchsia handlers.
    ''' </summary>
    Private Sub mnuGreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGreen.Click
        Try
            MYfrmxml.MakeGreen()
        Catch std As Exception

        End Try
    End Sub
    Private Sub mnuBlue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBlue.Click
        Try
            MYfrmxml.MakeBlue()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub mnuFuchsia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFuchsia.Click
        Try
            MYfrmxml.MakeFuchsia()
        Catch exc As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs when the Change Background item is clicked and enables the four colour items only while
    ''' a form is open. This keeps them in line with whether the Make calls can reach a form.
    ''' </summary>
    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChangeBackground.Click
        If MYfrmxml Is Nothing Then
            mnuMakeRed.Enabled = False
            mnuFuchsia.Enabled = False
            mnuBlue.Enabled = False
            mnuGreen.Enabled = False
        Else
            mnuMakeRed.Enabled = True
            mnuFuchsia.Enabled = True
            mnuBlue.Enabled = True
            mnuGreen.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Toggles the alias-name view. Turning it on clears the field schema, input scope and field
    ''' index views, so at most one of these four views is checked at a time; turning it off leaves
    ''' none checked.
    ''' </summary>
    Private Sub mnuAliasName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAliasName.Click
        Try
            mnuAliasName.Checked = Not mnuAliasName.Checked
            If mnuAliasName.Checked Then
                mnuFieldSchema.Checked = False
                mnuViewInputScopes.Checked = False
                mnuViewFieldIndex.Checked = False
            End If
            ' The form is repainted only in field-linking mode, where these view options affect
            ' what is drawn.
            If Not MYfrmxml Is Nothing Then
                If MYfrmxml.InkMode = ClientAssembly.Ink_Mode.FieldLinking Then
                    MYfrmxml.Refresh()
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Forces the alias view on and the schema view off before generating aliases from captions.
    ''' The input scope and field index checks are left unchanged. Nothing happens outside
    ''' field-linking mode.
    ''' </summary>
    Private Sub mnuAutoAlias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAutoAlias.Click
        Try
            mnuAliasName.Checked = True
            mnuFieldSchema.Checked = False
            If Not MYfrmxml Is Nothing Then
                If MYfrmxml.InkMode = ClientAssembly.Ink_Mode.FieldLinking Then
                    MYfrmxml.AliasFromCaption()

                End If
            End If

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Sets the Tools menu items each time the menu opens. The first block depends on whether a
    ''' form is open. The second block depends on mnuPageBuilder2.Checked, which acts as the
    ''' designer-mode switch. Because the second block runs after the first, it overrides several
    ''' items the first block set, such as mnuScripting and mnuPasswordProtect.
    ''' </summary>
    Private Sub mnuTools_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTools.Popup
        Dim x As Boolean
        ' x starts False; if MenuPrePopupSub sets it to True, the whole update is skipped,
        ' including MenuPostPopupSub.
        ABC.MenuPrePopupSub(sender.Text, x)
        If x = True Then Exit Sub
        If MYfrmxml Is Nothing Then
            mnuStraighteningBar.Enabled = False
            ' With no form open, designer mode is switched off and SetUppageBuilder is called, so
            ' the second block below takes its non-designer branch.
            mnuPageBuilder2.Checked = False
            mnuPageBuilder2.Enabled = False
            mnuTabOrderManual.Checked = False
            SetUppageBuilder()
            mnuRemovePageFromForm.Enabled = False
            mnuUseViewerToAddPages.Enabled = False
            mnuRemoveDataLink.Enabled = False
            mnuScripting.Enabled = False
            mnuDataValidationWizard.Enabled = False
            mnuSetElementOrder.Enabled = False
            mnuPasswordProtect.Enabled = False
        Else
            ' A page can be removed only when at least one other page would remain; for example,
            ' Pages = 1 disables the item.
            If MYfrmxml.Pages > 1 Then
                mnuRemovePageFromForm.Enabled = True
            Else
                mnuRemovePageFromForm.Enabled = False
            End If

            mnuPageBuilder2.Enabled = True
            mnuPasswordProtect.Enabled = True
            mnuStraighteningBar.Enabled = False
            mnuScripting.Enabled = True

        End If

        If mnuPageBuilder2.Checked Then
            Try
                ' In AppModes 1 and 3 the data link bar is disabled even in designer mode.
                If AppMode = 3 Or AppMode = 1 Then mnuDataLinkBar.Enabled = False Else mnuDataLinkBar.Enabled = True
            Catch ex As Exception

            End Try

            mnuDesignerPassword.Enabled = True
            mnuPasswordProtect.Enabled = False
            mnuScripting.Enabled = False
            mnuDataValidationWizard.Enabled = True
            mnuStraighteningBar.Enabled = False
            mnuAliasLinker.Enabled = True
            Try
                ' The Formulas item is shown only when the form has formula text, so an empty
                ' sFormula both hides and disables it.
                If Len(MYfrmxml.sFormula) > 0 Then
                    mnuFormulas.Enabled = True
                    mnuFormulas.Visible = True
                Else
                    mnuFormulas.Enabled = False
                    mnuFormulas.Visible = False
                End If
            Catch ex As Exception

            End Try

            mnuSetElementOrder.Enabled = True
            mnuTabOrder2.Enabled = True
            mnuConfigureform.Enabled = True
            mnuImportPicture.Enabled = True
            mnuChangeBackground.Enabled = True
            mnuSizeForm.Enabled = True
            mnuConfigureUsers.Enabled = True
            mnuAddExistingForm.Enabled = True
            mnuAutoAlias.Enabled = True
            mnuClearAliases.Enabled = True
            ' The create-alias-from-database item appears only for a linked client; in other modes
            ' it is hidden.
            If AppMode = Enums.App_Mode.Linked_Client Then
                mnuCreateAliasFromDB.Visible = True
                mnuCreateAliasFromDB.Enabled = True
            Else
                mnuCreateAliasFromDB.Visible = False
            End If

            mnuPermanentBackground.Enabled = True
            mnuHideDataInput.Enabled = True
            mnuRemoveBackground.Enabled = False
            If MYfrmxml Is Nothing Then
                mnuRemoveDataLink.Enabled = False
                mnuDesignerPassword.Enabled = False
            Else
                If AppMode = Enums.App_Mode.Linked_Client Then
                    mnuRemoveDataLink.Visible = True
                    mnuRemoveDataLink.Enabled = True
                End If
                Try
                    mnuUseViewerToAddPages.Enabled = True
                    ' Works out the background state in three steps: the first page image, then
                    ' Panel1's image, then a held temporary background. For example, with no page
                    ' image, no panel image and imTempBackGround set, the background is treated as
                    ' hidden: Hide Background is checked and enabled, and Change Background is
                    ' disabled. If aImage has no element 0, the empty Catch leaves the earlier
                    ' states in place.
                    If MYfrmxml.aImage(0).Image Is Nothing Then
                        If MYfrmxml.Panel1.Image Is Nothing Then
                            If MYfrmxml.imTempBackGround Is Nothing Then
                                mnuHideBackground.Checked = False
                                mnuHideBackground.Enabled = False
                            Else
                                mnuHideBackground.Checked = True
                                mnuHideBackground.Enabled = True
                            End If
                            mnuChangeBackground.Enabled = False
                        Else

                            mnuChangeBackground.Enabled = True
                            mnuHideBackground.Enabled = True
                            mnuHideBackground.Checked = False
                            mnuRemoveBackground.Enabled = True
                            mnuStraighteningBar.Enabled = True
                        End If
                    Else
                        mnuStraighteningBar.Enabled = True
                        mnuHideBackground.Enabled = True
                        mnuHideBackground.Checked = False
                        mnuChangeBackground.Enabled = True
                        mnuRemoveBackground.Enabled = True
                    End If
                Catch ex As Exception

                End Try
            End If
        Else
            ' Outside designer mode, all design-only items are disabled. Scripting and password
            ' protection follow only whether a form is open.
            mnuDesignerPassword.Enabled = False
            If MYfrmxml Is Nothing Then
                mnuScripting.Enabled = False
                mnuPasswordProtect.Enabled = False
            Else
                mnuScripting.Enabled = True
                mnuPasswordProtect.Enabled = True
            End If
            mnuDataValidationWizard.Enabled = False
            mnuDataLinkBar.Enabled = False
            mnuAliasLinker.Enabled = False
            mnuFormulas.Enabled = False
            mnuSetElementOrder.Enabled = False
            mnuTabOrder2.Enabled = False
            mnuTabOrderManual.Checked = False
            mnuConfigureform.Enabled = False
            mnuImportPicture.Enabled = False
            mnuChangeBackground.Enabled = False
            mnuSizeForm.Enabled = False
            mnuConfigureUsers.Enabled = False
            mnuAddExistingForm.Enabled = False
            mnuAutoAlias.Enabled = False
            mnuPermanentBackground.Enabled = False
            mnuHideDataInput.Enabled = False
            mnuClearAliases.Enabled = False
            mnuHideBackground.Enabled = False
            mnuRemoveBackground.Enabled = False
            mnuUseViewerToAddPages.Enabled = True
            mnuStraighteningBar.Enabled = False
            If AppMode = Enums.App_Mode.Linked_Client Then
                mnuCreateAliasFromDB.Visible = True
            End If
            mnuCreateAliasFromDB.Visible = False
        End If
        ABC.MenuPostPopupSub(sender.Text)
    End Sub

    Private Sub mnuFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile.Click

    End Sub
    ''' <summary>
    ''' The File popup uses the same pre/post hook pattern as the Tools popup and hands the item
    ''' states to setFileMenuItemsAsEnabled.
    ''' </summary>
    Private Sub mnuFile_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile.Popup
        Dim x As Boolean
        ABC.MenuPrePopupSub(sender.Text, x)
        If x = True Then Exit Sub
        setFileMenuItemsAsEnabled()
        ABC.MenuPostPopupSub(sender.Text)
    End Sub

    ''' <summary>
    ''' Public, so it can also be called outside the File popup. It sets the File items in several
    ''' passes, and later passes overwrite earlier ones; the order of the blocks decides the result.
    ''' For example, for an unregistered user with a form open in normal ink mode, the middle block
    ''' enables Email and disables Save As, and the final registration block then disables Email,
    ''' TIFF and PDF while keeping Print enabled.
    ''' </summary>
    Public Sub setFileMenuItemsAsEnabled()
        Try
            If ValidRegistration = False Then
                If Not MYfrmxml Is Nothing Then
                    mnuSaveAs.Enabled = True
                    mnuSaveAsRoot.Enabled = True
                    mnuSaveTemplate.Enabled = True
                    mnuTiff.Enabled = False
                    mnuPDF.Enabled = False
                    mnuPrint.Enabled = True
                    mnuEmailForm.Enabled = False
                    mnuPasswordProtect.Enabled = False
                Else
                    mnuSaveAs.Enabled = False
                    mnuSaveAsRoot.Enabled = False
                    mnuSaveTemplate.Enabled = False
                    mnuPrint.Enabled = False
                    mnuTiff.Enabled = False
                    mnuPDF.Enabled = False
                    mnuEmailForm.Enabled = False
                    mnuPasswordProtect.Enabled = False
                End If
            End If
            ' Folder save and picture moving start disabled each time and are enabled only for a
            ' case node whose IDType is 37.
            Try
                mnuSaveFolder.Enabled = False
                mnuMovePictures.Enabled = False
                mnuTiff.Enabled = False
                mnuPDF.Enabled = False
                Dim oSelNAv As TreeNode = tvCases.SelectedNode
                If Not oSelNAv Is Nothing Then
                    ' The node's Tag is cast to NodeInfo. If the Tag holds something else, the
                    ' cast throws and the Catch hides the Save Folder item.
                    Dim oNi As NodeInfo = oSelNAv.Tag
                    If oNi.NodeType = ClientAssembly.NodeType.oCase Then
                        If oNi.IDType = 37 Then
                            mnuSaveFolder.Visible = True
                            mnuSaveFolder.Enabled = True
                            mnuMovePictures.Visible = True
                            mnuMovePictures.Enabled = True
                        End If
                    End If
                Else
                End If
            Catch ex As Exception
                mnuSaveFolder.Visible = False
            End Try
            ' With no form open, new and open template commands are available and document
            ' commands are not.
            If MYfrmxml Is Nothing Then
                mnuNewTemplate.Enabled = True
                mnuOpenTemplate2.Enabled = True
                mnuOpenTemplate.Enabled = True
                mnuImportData.Enabled = False
                mnuExport.Enabled = False
                mnuPrint.Enabled = False
                mnuUploadFiles.Enabled = False
                mnuEmailForm.Enabled = False
                mnuPasswordProtect.Enabled = False
            Else
                mnuPasswordProtect.Enabled = True
                mnuEmailForm.Enabled = True
                mnuPrint.Enabled = True
                ' In field-linking or tab-order mode the template being edited can be saved.
                ' Opening or creating another template, and importing, exporting or uploading
                ' data, are disabled. TIFF and PDF export depend on registration.
                If MYfrmxml.InkMode = ClientAssembly.Ink_Mode.FieldLinking Or MYfrmxml.InkMode = ClientAssembly.Ink_Mode.TabOrder Then
                    Try
                        mnuNewTemplate.Enabled = False
                        mnuOpenTemplate2.Enabled = False
                        mnuOpenTemplate.Enabled = False
                    Catch s As Exception

                    End Try

                    If ValidRegistration = False Then
                        mnuSaveAs.Enabled = True
                        mnuSaveAsRoot.Enabled = True
                        mnuSaveTemplate.Enabled = True
                        mnuTiff.Enabled = False
                        mnuPDF.Enabled = False
                    Else
                        mnuSaveAs.Enabled = True
                        mnuSaveAsRoot.Enabled = True
                        mnuSaveTemplate.Enabled = True
                        mnuTiff.Enabled = True
                        mnuPDF.Enabled = True
                    End If
                    mnuImportData.Enabled = False
                    mnuExport.Enabled = False
                    mnuUploadFiles.Enabled = False
                Else
                    Try
                        If ValidRegistration = False Then
                            mnuSaveAs.Enabled = False
                            mnuSaveAsRoot.Enabled = False
                            mnuSaveTemplate.Enabled = False
                        Else
                            mnuSaveAs.Enabled = True
                            mnuSaveAsRoot.Enabled = True
                            mnuSaveTemplate.Enabled = True
                            mnuTiff.Enabled = True
                            mnuPDF.Enabled = True
                        End If
                        mnuImportData.Enabled = True
                        mnuExport.Enabled = True
                        mnuUploadFiles.Enabled = True
                    Catch s As Exception

                    End Try
                    Try
                        mnuNewTemplate.Enabled = True
                    Catch v As Exception

                    End Try
                    Try
                        mnuOpenTemplate2.Enabled = True
                    Catch v As Exception

                    End Try
                    Try
                        mnuOpenTemplate.Enabled = True
                    Catch v As Exception

                    End Try
                End If
            End If
        Catch ex As Exception

        End Try

        ' The report binder item is shown only for a linked client, whatever else the method
        ' decided.
        If AppMode = Enums.App_Mode.Linked_Client Then
            mnuAddReportBinder.Visible = True
        Else
            mnuAddReportBinder.Visible = False
        End If
        ' This registration pass runs last, so for an unregistered user it has the final say over
        ' Save As, Save Template, TIFF, PDF, Print and Email. TIFF, PDF and Email always end
        ' disabled for such a user.
        If ValidRegistration = False Then
            If Not MYfrmxml Is Nothing Then
                If MYfrmxml.InkMode = ClientAssembly.Ink_Mode.FieldLinking Or MYfrmxml.InkMode = ClientAssembly.Ink_Mode.TabOrder Then
                    mnuSaveAs.Enabled = True
                    mnuSaveAsRoot.Enabled = True
                    mnuSaveTemplate.Enabled = True
                    mnuTiff.Enabled = False
                    mnuPDF.Enabled = False

                Else
                    mnuTiff.Enabled = False
                    mnuPDF.Enabled = False
                    mnuSaveAs.Enabled = False
                    mnuSaveAsRoot.Enabled = False
                    mnuSaveTemplate.Enabled = False
                End If
                mnuPrint.Enabled = True
                mnuEmailForm.Enabled = False
            Else
                mnuSaveAs.Enabled = False
                mnuSaveAsRoot.Enabled = False
                mnuSaveTemplate.Enabled = False
                mnuPrint.Enabled = False
                mnuTiff.Enabled = False
                mnuPDF.Enabled = False
                mnuEmailForm.Enabled = False
            End If
        End If

        ' AppMode 0 hides these items. This method only hides them; nothing here makes them
        ' visible again.
        If AppMode = 0 Then
            mnuSaveAs.Visible = False
            mnuSaveTemplate.Visible = False
            mnuExport.Visible = False
            mnuImportData.Visible = False
            mnuFileViewer.Visible = False
            MenuItem13.Visible = False
            MenuItem28.Visible = False
            MenuItem25.Visible = False
            mnuEmailForm.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same toggle rule as the alias view: checking input scopes clears the other three field
    ''' views, and the form is repainted only in field-linking mode.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewInputScopes.Click
        Try
            mnuViewInputScopes.Checked = Not mnuViewInputScopes.Checked
            If mnuViewInputScopes.Checked Then
                mnuFieldSchema.Checked = False
                mnuAliasName.Checked = False
                mnuViewFieldIndex.Checked = False
            End If
            If Not MYfrmxml Is Nothing Then
                If MYfrmxml.InkMode = ClientAssembly.Ink_Mode.FieldLinking Then
                    MYfrmxml.Refresh()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub mnuTools_Click(sender As Object, e As EventArgs) Handles mnuTools.Click

    End Sub

    ''' <summary>
    ''' Sets the View menu items each time the menu opens. The toolbar cannot be hidden while in
    ''' field-linking mode, and the field-overlay views are usable only in that mode.
    ''' </summary>
    Private Sub mnuView_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuView.Popup
        Dim x As Boolean
        ABC.MenuPrePopupSub(sender.Text, x)
        If x = True Then Exit Sub
        Try
            If MYfrmxml Is Nothing Then
                mnuHideToolbar.Enabled = True
            Else
                If MYfrmxml.InkMode = ClientAssembly.Ink_Mode.FieldLinking Then
                    mnuHideToolbar.Enabled = False
                Else
                    mnuHideToolbar.Enabled = True
                End If
            End If
        Catch ex As Exception

        End Try

        Try
            If AppMode = Enums.App_Mode.Linked_Client Then
                mnuDataLinkBar.Visible = True
            Else
                ' Below AppMode 3, except for a linked client, the data link bar and the alias,
                ' schema and input-scope views are hidden. From AppMode 3 up only the data link
                ' bar is hidden.
                If AppMode < 3 Then
                    mnuDataLinkBar.Visible = False
                    mnuAliasName.Visible = False
                    mnuFieldSchema.Visible = False
                    mnuViewInputScopes.Visible = False

                Else
                    mnuDataLinkBar.Visible = False
                End If
            End If
        Catch ex As Exception

        End Try

        Try
            If MYfrmxml Is Nothing Then
                mnuFullScreen.Enabled = False
                mnuAliasName.Enabled = False
                mnuFieldSchema.Enabled = False
                mnuViewInputScopes.Enabled = False
                mnuViewFieldIndex.Enabled = False
                mnuShowGrid.Enabled = False
                mnuShowRuler.Enabled = False
            Else
                ' The ink mode here is read from this form's own InkMode, not from MYfrmxml.
                If InkMode = Ink_Mode.FieldLinking Then
                    mnuAliasName.Enabled = True
                    mnuFieldSchema.Enabled = True
                    mnuViewInputScopes.Enabled = True
                    mnuFullScreen.Enabled = False
                    mnuViewFieldIndex.Enabled = True
                    mnuShowGrid.Enabled = True
                    mnuShowRuler.Enabled = True
                Else
                    mnuFullScreen.Enabled = True
                    mnuAliasName.Enabled = False
                    mnuFieldSchema.Enabled = False
                    mnuViewInputScopes.Enabled = False
                    mnuViewFieldIndex.Enabled = False
                    mnuShowGrid.Enabled = True
                    mnuShowRuler.Enabled = True
                End If
            End If
        Catch ex As Exception

        End Try
        ABC.MenuPostPopupSub(sender.Text)
    End Sub

    ''' <summary>
    ''' Acts as a one-shot timer: it clears DoNotClose and then disables itself, so it fires once
    ''' for each time it is enabled.
    ''' </summary>
    Private Sub TimerClosing_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerClosing.Tick
        DoNotClose = False
        TimerClosing.Enabled = False
    End Sub


    Private Sub mnuLinkToPrimaryKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLinkToPrimaryKey.Click

    End Sub

    ''' <summary>
    ''' Moves back one page by rewriting txtPageNumber; the TextChanged handler does the actual page
    ''' change. With only frmjpg open, the text is decremented with no lower bound. With a form
    ''' open, the page stops at 1: for example, "3" becomes "2", while "1" stays unchanged.
    ''' </summary>
    Private Sub btnPreviousPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviousPage.Click
        Dim intPage As Integer
        Try
            If MYfrmxml Is Nothing Then
                If frmjpg Is Nothing Then Exit Sub
                If IsNumeric(txtPageNumber.Text) Then
                    intPage = CInt(txtPageNumber.Text)


                Else
                    intPage = 1
                    txtPageNumber.Text = "1"
                End If
                txtPageNumber.Text = intPage - 1
                Exit Sub
            End If
        Catch ex As Exception

        End Try
        ' Waits in short steps until recognition on the current page finishes before changing
        ' pages.
        Do While MYfrmxml.DoingReco
            ExecuteWait(1)
        Loop
        ' Non-numeric text is reset to "1", which itself raises TextChanged and moves to page 1.
        If IsNumeric(txtPageNumber.Text) Then
            intPage = CInt(txtPageNumber.Text)
        Else
            intPage = 1
            txtPageNumber.Text = "1"

        End If
        If intPage > 1 Then
            txtPageNumber.Text = intPage - 1
        End If
    End Sub

    ''' <summary>
    ''' Moves forward one page through txtPageNumber. With a form open, the page is capped at the
    ''' form's page count: with Pages = 5, "4" becomes "5", while "5" stays unchanged. With only
    ''' frmjpg open there is no upper bound here.
    ''' </summary>
    Private Sub btnNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextPage.Click
        Dim intPage As Integer
        Try
            If MYfrmxml Is Nothing Then
                If frmjpg Is Nothing Then Exit Sub
                If IsNumeric(txtPageNumber.Text) Then
                    intPage = CInt(txtPageNumber.Text)


                Else
                    intPage = 1
                    txtPageNumber.Text = "1"
                End If
                txtPageNumber.Text = intPage + 1
                Exit Sub
            End If
        Catch ex As Exception

        End Try
        Do While MYfrmxml.DoingReco
            ExecuteWait(1)
        Loop

        If IsNumeric(txtPageNumber.Text) Then
            intPage = CInt(txtPageNumber.Text)
        Else
            intPage = 1
            txtPageNumber.Text = "1"
        End If

        If MYfrmxml.Pages > intPage Then
            txtPageNumber.Text = intPage + 1
        End If
    End Sub


    ''' <summary>
    ''' Keeps the page combo box enabled exactly when the page text box is enabled.
    ''' </summary>
    Private Sub txtPageNumber_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPageNumber.EnabledChanged
        cboPageNmber.Enabled = txtPageNumber.Enabled
    End Sub

    ''' <summary>
    ''' Applies the typed or button-set page number to the open document. The Next button's enabled
    ''' state is saved first, and the buttons and text box are disabled while PageNumber is set.
    ''' This stops another page request from starting during the change; afterwards all three go
    ''' back to the saved state.
    ''' </summary>
    Private Sub txtPageNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPageNumber.TextChanged
        Dim bEnableButtons As Boolean = btnNextPage.Enabled
        Try
            Dim intPage As Integer
            If IsNumeric(txtPageNumber.Text) Then
                intPage = CInt(txtPageNumber.Text)


            Else
                ' Writing "1" here raises TextChanged again before this handler continues. Both
                ' the inner and outer runs then apply page 1.
                txtPageNumber.Text = "1"
                intPage = 1


            End If
            If MYfrmxml Is Nothing Then
                ' Exit Sub inside the Try skips the restore steps below, so when neither document
                ' is open the page controls keep their current state.
                If frmjpg Is Nothing Then Exit Sub
                frmjpg.PageNumber = intPage

            End If

            btnNextPage.Enabled = False
            btnPreviousPage.Enabled = False
            txtPageNumber.Enabled = False
            MYfrmxml.PageNumber = intPage
        Catch ex As Exception

        End Try
        btnNextPage.Enabled = bEnableButtons
        btnPreviousPage.Enabled = bEnableButtons
        ' pnlPages is always enabled at the end, even if the page change threw.
        pnlPages.Enabled = True
        txtPageNumber.Enabled = bEnableButtons

    End Sub
End Class
