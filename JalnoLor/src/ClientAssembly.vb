' Exposes one host-facing object that drives an MDI main window (SDKMainForm) and whichever child
' form frmxml currently references, forwarding most calls straight to one or the other. The
' constructor registers the instance as ABC, builds the main window hidden through LoadMDIForm and
' prepares a batch form; hosts then load a form from a file, an XmlNode or an XML string, which
' replaces frmxml and raises CurrentFormChanged. Field accessors come in pairs, by index and by
' alias, with alias overloads resolving through FindIndexFromAlias and treating -1 as not found.
' Friend relay methods let internal forms raise the public events, and some of them stay silent
' while bClosingSDK is set during CloseSDK. Option Compare Text makes = and <> string comparisons
' in the file case-insensitive, which covers menu, button, ID and alias matching.
Option Compare Text

''' <summary>
''' Apart from the main window, the batch form and the closing flag, the class keeps no form state
''' of its own; the current form lives in frmxml, so every form-level member acts on whichever form
''' was loaded, activated through ChangeCurrentForm or assigned through PageForm most recently.
''' </summary>
Public Class ClientAssembly


    ''' <summary>
    ''' Created once in the constructor and reused by RunBatch, which replaces it only when showing
    ''' the existing instance throws.
    ''' </summary>
    Private fbp As frmBatchProcess
    ''' <summary>
    ''' Public so hosts can reach the main window directly; most members here dereference it with no
    ''' Nothing check, so they depend on LoadMDIForm having run, which the constructor and the
    ''' MDIFormVisible setter ensure.
    ''' </summary>
    Public MDIForm As SDKMainForm
    ''' <summary>
    ''' Set by CloseSDK before teardown starts and cleared again by LoadMDIForm; while True, the
    ''' guarded relays for InputTextVisible, ListboxVisible, MDIFormHidden, FormClosed,
    ''' ElementLostFocus, ScriptGeneratedEvent and FormSaved drop their events, so hosts are not
    ''' called back about forms being destroyed.
    ''' </summary>
    Friend bClosingSDK As Boolean
    ''' <summary>
    ''' ABC is assigned before LoadMDIForm runs, so LoadFormXML and the MDIFormVisible setter, which
    ''' call through ABC, reach this instance. AppMode is set to 1 only after LoadMDIForm returns,
    ''' so the AppMode check inside that method sees whatever value AppMode held before
    ''' construction.
    ''' </summary>
    Public Sub New()
        ModStructures.ABC = Me
        LoadMDIForm()
        AppMode = 1
        fbp = New frmBatchProcess
    End Sub

#Region "Event Declaration"
    'SDK Events
    Public Event ImageFormSaved(ByVal sFilename As String)
    ''' <summary>
    ''' Visual Basic lets only the declaring class raise its events, which is why Friend relay
    ''' methods further down exist for internal forms to fire these.
    ''' </summary>
    Public Event RegistrationFail()
    Public Event TrialExpired()
    Public Event MDIFormHidden()
    'Form Events
    Public Event MenuPreClicked(ByVal MenuText As String, ByRef Cancel As Boolean)
    ''' <summary>
    ''' The Pre events pass Cancel ByRef, so a host handler that sets it True changes the caller's
    ''' variable; ButtonPreClickEvent, MenuPreClickEvent and MenuPrePopupSub hand that changed value
    ''' back to whatever internal code called them.
    ''' </summary>
    Public Event ButtonPreClicked(ByVal ButtonText As String, ByRef Cancel As Boolean)
    Public Event MenuPostClicked(ByVal MenuText As String)
    Public Event MenuPrePopup(ByVal MenuText As String, ByRef Cancel As Boolean)
    Public Event MenuPostPopup(ByVal MenuText As String)
    Public Event ButtonPostClicked(ByVal ButtonText As String)
    Public Event FormOpened(ByVal FullPath As String)
    Public Event FormClosed(ByVal FullPath As String)
    Public Event CurrentFormChanged(ByVal sFormID As String)
    Public Event PageChange(ByVal NewPageNumber As Integer)
    Public Event InkWritten()
    Public Event InkRecognized(ByVal FieldIndex As Integer, ByVal FieldName As String, ByVal RecoResult As String)
    Public Event ElementChanged(ByVal FieldIndex As Integer, ByVal FieldName As String, ByVal sData As String)
    Public Event InputTextChanged(ByVal FieldIndex As Integer, ByVal FieldName As String, ByVal sData As String)
    Public Event ElementGotFocus(ByVal FieldIndex As Integer, ByVal FieldName As String)
    Public Event ElementLostFocus(ByVal FieldIndex As Integer, ByVal FieldName As String)
    Public Event Saved(ByVal FullPath As String)
    Public Event FormSaved(ByVal FullPath As String)
    Public Event FormZoomed(ByVal ZoomLevel As Single)
    Public Event PageAppended(ByVal sFormID As String)
    Public Event NewControlEvent()

    ''' <summary>
    ''' These two arrive through InputTextVisibleHandler and ListboxVisibleHandler, so they are
    ''' suppressed while CloseSDK is running.
    ''' </summary>
    Public Event ListboxVisible(ByVal Visible As Boolean, ByVal Index As Integer)
    Public Event InputTextVisible(ByVal Visible As Boolean, ByVal Index As Integer)
    Public Event ScriptGeneratedEvent(ByVal s As String)
    Public Event AddedToQB(ByVal sName As String, ByVal sDate As String, ByVal Reference As String)
#End Region
    ''' <summary>
    ''' Writes directly to the main window's label, so MDIForm must already exist.
    ''' </summary>
    Public Sub SetMyDocumentLabel(ByVal MyLabel As String)
        MDIForm.lblCustomerDocuments.Text = MyLabel

    End Sub
    ''' <summary>
    ''' Sets the folder on the main window and stores it, then rebuilds the favorites view and
    ''' expands both trees; ShowFavorites is the only FavoriteFormWindows argument the caller
    ''' controls here.
    ''' </summary>
    Public Sub SetFolderDirectory(ByVal Folder As String, Optional ByVal ShowFavorites As Boolean = True)
        MDIForm.MyPatientFolder = Folder
        ' Persisted with SaveSetting under JalnoLor/Options/FolderPath in the current user's VB
        ' settings area.
        SaveSetting("JalnoLor", "Options", "FolderPath", Folder)
        MDIForm.FavoriteFormWindows(ShowFavorites, True, True, False)
        MDIForm.tvFolders.ExpandAll()
        ' Item(0) throws if the templates tree has no nodes, and with no Try in this method the
        ' exception reaches the caller after the folder has already been stored.
        MDIForm.tvTemplates.Nodes.Item(0).Expand()
    End Sub

#Region "Service Subs"

    ''' <summary>
    ''' Both visibility relays check bClosingSDK, so changes fired while forms are being torn down
    ''' never reach the host.
    ''' </summary>
    Friend Sub InputTextVisibleHandler(ByVal Visible As Boolean, ByVal Index As Integer)
        If Not bClosingSDK Then
            RaiseEvent InputTextVisible(Visible, Index)
        End If
    End Sub
    Friend Sub ListboxVisibleHandler(ByVal Visible As Boolean, ByVal Index As Integer)
        If Not bClosingSDK Then
            RaiseEvent ListboxVisible(Visible, Index)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the guarded relays, this one still fires during CloseSDK.
    ''' </summary>
    Friend Sub ImageFormSavedCall(ByVal sFile As String)
        RaiseEvent ImageFormSaved(sFile)
    End Sub

    Friend Sub NewControlEventHandler()
        RaiseEvent NewControlEvent()
    End Sub
#End Region

#Region "Form Methods"

    ''' <summary>
    ''' Builds a new blank child through the main window, sets it up, loads the node's outer XML and
    ''' makes it current via frmxml. Unlike LoadFormWithXML, this method neither sets MdiParent nor
    ''' calls Show, and it stores the ID as MyFileName rather than clearing it.
    ''' </summary>
    Public Sub LoadFormXML(ByVal FormNode As Xml.XmlNode, Optional ByVal sID As String = "")
        frmxml = MDIForm.GetNewBlankForm("")
        frmxml.SetUpForm()
        frmxml.MyFileName = sID
        frmxml.ReadXMLT(FormNode.OuterXml, False, True)
        frmxml.ID = sID
        ' Goes through ABC, which the constructor points at this instance, so this is the same
        ' relay LoadForm and LoadFormWithXML call directly.
        ABC.CurrentFormChangedSub(sID)
    End Sub
    ''' <summary>
    ''' Opens the file through the main window, then stamps the ID on whatever frmxml references
    ''' after OpenFile returns, so the ID and the CurrentFormChanged event land on the new form only
    ''' if OpenFile left it in frmxml.
    ''' </summary>
    Public Sub LoadForm(ByVal sFileName As String, Optional ByVal sID As String = "")

        MDIForm.OpenFile(sFileName)
        frmxml.ID = sID
        CurrentFormChangedSub(sID)
    End Sub
    ''' <summary>
    ''' Same loading steps as LoadFormXML but from a raw XML string; the form is also parented to
    ''' the main window, captioned with the ID and shown, and CurrentFormChanged is raised before
    ''' Show.
    ''' </summary>
    Public Sub LoadFormWithXML(ByVal sXML As String, Optional ByVal sID As String = "")
        frmxml = MDIForm.GetNewBlankForm("")
        frmxml.MdiParent = MDIForm
        frmxml.SetUpForm()
        frmxml.MyFileName = ""
        frmxml.ReadXMLT(sXML, False, True)
        frmxml.Text = sID
        frmxml.ID = sID
        CurrentFormChangedSub(sID)
        frmxml.Show()
    End Sub
    ''' <summary>
    ''' Any save failure is swallowed, so the caller gets no signal when nothing was written.
    ''' </summary>
    Public Sub Save()
        Try
            'Save with last Filename
            MDIForm.SaveTheForm(frmxml)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' An empty or omitted name goes to the main window's own SaveAs; a given name first becomes
    ''' the form's MyFileName and is then written by SaveActInk, whose return value is ignored here.
    ''' Errors on either path are swallowed.
    ''' </summary>
    Public Sub SaveAs(Optional ByVal sFileName As String = "")
        Try
            If Len(sFileName) = 0 Then
                MDIForm.SaveAs()
            Else
                frmxml.MyFileName = sFileName
                frmxml.SaveActInk(sFileName)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Exports the current form through its MakePDF, passing 0 and Nothing as the extra arguments;
    ''' a missing form or export error is swallowed like in the other export wrappers.
    ''' </summary>
    Public Sub MakePDF(ByVal sFilename As String)
        Try
            frmxml.MakePDF(sFilename, 0, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub MakePDFJPG(ByVal sFilename As String)
        Try
            frmxml.MakePDFJPG(sFilename)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the two PDF exports, this goes through the main window's SaveAsPicture rather than
    ''' frmxml.
    ''' </summary>
    Public Sub MakeImage(ByVal sFilename As String)
        Try
            MDIForm.SaveAsPicture(sFilename)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets by alias through the form's own AddDataByAliasName and marks it dirty; neither
    ''' ImportExport mirroring nor check-box normalising happens on this path, unlike the index
    ''' overload.
    ''' </summary>
    Public Sub SetElementValue(ByVal szAlias As String, ByVal sValue As String)
        Try
            frmxml.AddDataByAliasName(sValue, szAlias)
            frmxml.bDirty = True
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Writes the raw value and mirrors it to the global values before normalising, so for a check
    ''' field given "true" the global value receives "true" while the field itself ends up "1".
    ''' </summary>
    Public Sub SetElementValue(ByVal Index As Integer, ByVal sValue As String)
        Try


            frmxml.aFillText(Index).sText = sValue
            If frmxml.aFillText(Index).ImportExport Then
                MDIForm.UserChangedGlobalValue(frmxml.aFillText(Index).Alias, sValue)
            End If
            If frmxml.aFillText(Index).oControlType = eControlType.oCheck Then
                ' Any value longer than one character that is not FALSE becomes "1", for example
                ' "yes" or "checked"; single characters such as "0", "1" or "Y" are kept as given,
                ' and "false" in any case is kept because comparisons are textual.
                If Len(sValue) > 1 And UCase(sValue) <> "FALSE" And sValue <> "0" Then
                    frmxml.aFillText(Index).sText = "1"
                End If
            End If
            frmxml.bDirty = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Normalises the value by the field's control type first, then writes and mirrors it the way
    ''' SetElementValue(Index) does, so here the global value receives the normalised text. Unlike
    ''' the other setters, it reports failures in a message box rather than swallowing them.
    ''' </summary>
    Public Sub SetAndFixElementValue(ByVal Index As Integer, ByVal sValue As String)
        Try
            Select Case frmxml.aFillText(Index).oControlType
                Case eControlType.oCheck
                    ' Same rule as SetElementValue with NO added: "yes" becomes "1", while "no",
                    ' "false" and any single character are kept.
                    If Len(sValue) > 1 And UCase(sValue) <> "FALSE" And sValue <> "0" And UCase(sValue) <> "NO" Then
                        sValue = "1"
                    End If
                ' Pads the first two slash-separated parts to two digits: "3/7/2024" becomes
                ' "03/07/2024" and "12/5/2024" becomes "12/05/2024". A value with no slash has no
                ' second part, so asplit(1) throws and the catch shows the error box without
                ' writing the field.
                Case eControlType.oDate
                    Dim asplit() As String
                    asplit = Split(sValue, "/")
                    If Len(asplit(0)) = 1 Then
                        asplit(0) = "0" & asplit(0)
                    End If
                    If Len(asplit(1)) = 1 Then
                        asplit(1) = "0" & asplit(1)
                    End If
                    sValue = Join(asplit, "/")
                Case eControlType.oText_Plain
                    ' Only fields whose Factoid equals that marker are reformatted into
                    ' space-separated digit groups; other plain text passes through unchanged.
                    If frmxml.aFillText(Index).Factoid = "(!IS_TELEPHONE_FULLTELEPHONENUMBER)" Then
                        'Take off parenthesis place a blank in 3, 7
                        sValue = Replace(sValue, "(", "")

                        ' Traced: "(555)123-4567" loses the opening parenthesis, and the closing
                        ' one becomes a space, giving "555 123-4567"; the last Replace below turns
                        ' the remaining dash into a space, giving "555 123 4567".
                        sValue = Replace(sValue, ")", " ")

                        ' For input with no parentheses, such as "555-123-4567", the fourth
                        ' character is a dash and is replaced here, then the last Replace handles
                        ' the other dash, again giving "555 123 4567"; values of eight characters
                        ' or fewer skip this step.
                        If Len(sValue) > 8 Then
                            If Mid(sValue, 4, 1) = "-" Then
                                sValue = Mid(sValue, 1, 3) & " " & Mid(sValue, 5)
                            End If
                        End If

                        sValue = Replace(sValue, "-", " ")

                    End If

            End Select
            frmxml.aFillText(Index).sText = sValue
            If frmxml.aFillText(Index).ImportExport Then
                MDIForm.UserChangedGlobalValue(frmxml.aFillText(Index).Alias, sValue)
            End If
            frmxml.bDirty = True
        Catch ex As Exception
            ' The stack trace is shown ahead of the message; the field is not written when any
            ' earlier step throws.
            MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Information, "Error setting Data")
        End Try
    End Sub
    ''' <summary>
    ''' Turns off all four FavoriteFormWindows switches and then hides both favorites panels
    ''' directly.
    ''' </summary>
    Public Sub DisableFavoritesWindows()
        MDIForm.FavoriteFormWindows(False, False, False, False)
        MDIForm.FavoriteForm.Visible = False
        MDIForm.FavoriteForms.Visible = False
    End Sub
    ''' <summary>
    ''' Walks the main window's MDI children, treating each as an xmlForm, and on the first ID match
    ''' activates it and makes it frmxml, without raising CurrentFormChanged. A child that is not an
    ''' xmlForm makes the conversion throw, which ends the search with False even if a match comes
    ''' later.
    ''' </summary>
    Public Function ChangeCurrentForm(ByVal sID As String) As Boolean
        Try
            Dim frmX As xmlForm
            For Each f As Form In MDIForm.MdiChildren
                frmX = f
                If frmX.ID = sID Then
                    frmX.Activate()
                    frmxml = frmX
                    Return True
                End If
            Next
        Catch ex As Exception

        End Try
        Return False
    End Function
    ''' <summary>
    ''' Closes the first child whose ID matches; frmxml is left as it is, so if the closed form was
    ''' the current one, frmxml still references it afterwards.
    ''' </summary>
    Public Function CloseForm(ByVal sID As String) As Boolean
        Try
            Dim frmX As xmlForm
            For Each f As Form In MDIForm.MdiChildren
                frmX = f
                If frmX.ID = sID Then
                    frmX.Close()
                    Return True
                End If
            Next
        Catch ex As Exception

        End Try
        Return False
    End Function
#End Region


#Region "MenuButton Methods"

    ''' <summary>
    ''' Default property, so a host can write obj("Save") to read or set a menu's Enabled state. It
    ''' checks each top-level item, then one level of that item's submenus, returning the first Text
    ''' match; deeper submenus are never reached and unmatched text returns False.
    ''' </summary>
    Default Public Property MenuEnabled(ByVal sMenuText As String) As Boolean
        Get
            Dim i, k As Integer
            For i = 0 To MDIForm.MainMenu.MenuItems.Count - 1
                If MDIForm.MainMenu.MenuItems(i).Text = sMenuText Then
                    Return MDIForm.MainMenu.MenuItems(i).Enabled
                End If
                If MDIForm.MainMenu.MenuItems(i).MenuItems.Count > 0 Then
                    For k = 0 To MDIForm.MainMenu.MenuItems(i).MenuItems.Count - 1
                        If MDIForm.MainMenu.MenuItems(i).MenuItems(k).Text = sMenuText Then
                            Return MDIForm.MainMenu.MenuItems(i).MenuItems(k).Enabled
                        End If
                    Next

                End If
            Next
        End Get
        Set(ByVal Value As Boolean)
            ' Matches on Text only, like the getter; a top-level match leaves the loop with Exit
            ' For and a submenu match leaves the property, so either way only the first match
            ' changes.
            Dim i, k As Integer
            For i = 0 To MDIForm.MainMenu.MenuItems.Count - 1
                If MDIForm.MainMenu.MenuItems(i).Text = sMenuText Then
                    MDIForm.MainMenu.MenuItems(i).Enabled = Value
                    Exit For
                End If
                If MDIForm.MainMenu.MenuItems(i).MenuItems.Count > 0 Then
                    For k = 0 To MDIForm.MainMenu.MenuItems(i).MenuItems.Count - 1
                        If MDIForm.MainMenu.MenuItems(i).MenuItems(k).Text = sMenuText Then
                            MDIForm.MainMenu.MenuItems(i).MenuItems(k).Enabled = Value
                            Exit Property
                        End If
                    Next
                End If
            Next
        End Set
    End Property
    ''' <summary>
    ''' The getter matches on Text only, but the setter also matches an item's Tag, so a tag name
    ''' can show or hide an item whose visibility it cannot read back; unmatched text reads as
    ''' False.
    ''' </summary>
    Public Property MenuVisible(ByVal sMenuText As String) As Boolean
        Get
            Dim i, k As Integer
            For i = 0 To MDIForm.MainMenu.MenuItems.Count - 1
                If MDIForm.MainMenu.MenuItems(i).Text = sMenuText Then
                    Return MDIForm.MainMenu.MenuItems(i).Visible
                End If
                If MDIForm.MainMenu.MenuItems(i).MenuItems.Count > 0 Then
                    For k = 0 To MDIForm.MainMenu.MenuItems(i).MenuItems.Count - 1
                        If MDIForm.MainMenu.MenuItems(i).MenuItems(k).Text = sMenuText Then
                            Return MDIForm.MainMenu.MenuItems(i).MenuItems(k).Visible
                        End If
                    Next

                End If
            Next
        End Get
        Set(ByVal Value As Boolean)
            Dim i, k As Integer
            For i = 0 To MDIForm.MainMenu.MenuItems.Count - 1
                ' Concatenating "" turns the Object Tag into a String so it can be compared with
                ' the requested text.
                If MDIForm.MainMenu.MenuItems(i).Text = sMenuText Or MDIForm.MainMenu.MenuItems(i).Tag & "" = sMenuText Then
                    MDIForm.MainMenu.MenuItems(i).Visible = Value
                    Exit For
                End If
                If MDIForm.MainMenu.MenuItems(i).MenuItems.Count > 0 Then
                    For k = 0 To MDIForm.MainMenu.MenuItems(i).MenuItems.Count - 1
                        If MDIForm.MainMenu.MenuItems(i).MenuItems(k).Text = sMenuText Or MDIForm.MainMenu.MenuItems(i).MenuItems(k).Tag & "" = sMenuText Then
                            MDIForm.MainMenu.MenuItems(i).MenuItems(k).Visible = Value
                            Exit Property
                        End If
                    Next
                End If
            Next
        End Set
    End Property
    ''' <summary>
    ''' Finds the first top-level item by Text or Tag and hides each of its direct submenu items,
    ''' leaving the item itself visible; submenu items are never matched by name here.
    ''' </summary>
    Public Sub HideSubMenus(ByVal sMenuText As String)
        Dim i, k As Integer
        For i = 0 To MDIForm.MainMenu.MenuItems.Count - 1
            If MDIForm.MainMenu.MenuItems(i).Text = sMenuText Or MDIForm.MainMenu.MenuItems(i).Tag & "" = sMenuText Then
                If MDIForm.MainMenu.MenuItems(i).MenuItems.Count > 0 Then
                    For k = 0 To MDIForm.MainMenu.MenuItems(i).MenuItems.Count - 1
                        MDIForm.MainMenu.MenuItems(i).MenuItems(k).Visible = False
                    Next

                End If
                Exit Sub
            End If

        Next
    End Sub
    ''' <summary>
    ''' Buttons match on Tag or ToolTipText; the getter returns False when nothing matches, and the
    ''' setter changes only the first match.
    ''' </summary>
    Public Property ButtonVisible(ByVal sButtonText As String) As Boolean
        Get

            For i As Integer = 0 To MDIForm.ToolBar1.Buttons.Count - 1
                If MDIForm.ToolBar1.Buttons(i).Tag = sButtonText Or MDIForm.ToolBar1.Buttons(i).ToolTipText = sButtonText Then
                    Return MDIForm.ToolBar1.Buttons(i).Visible
                End If
            Next
        End Get
        Set(ByVal Value As Boolean)
            For i As Integer = 0 To MDIForm.ToolBar1.Buttons.Count - 1
                If MDIForm.ToolBar1.Buttons(i).Tag = sButtonText Or MDIForm.ToolBar1.Buttons(i).ToolTipText = sButtonText Then
                    MDIForm.ToolBar1.Buttons(i).Visible = Value
                    Exit Property
                End If
            Next
        End Set
    End Property
    ''' <summary>
    ''' Buttons hidden here can be shown again individually through ButtonVisible, which matches on
    ''' Tag or tooltip.
    ''' </summary>
    Public Sub HideAllButtons()
        For i As Integer = 0 To MDIForm.ToolBar1.Buttons.Count - 1
            MDIForm.ToolBar1.Buttons(i).Visible = False
        Next
    End Sub
    ''' <summary>
    ''' A minimized window is set to Maximized, not to its earlier normal size, before being brought
    ''' forward.
    ''' </summary>
    Public Sub BringToFront()
        If MDIForm.WindowState = FormWindowState.Minimized Then
            MDIForm.WindowState = FormWindowState.Maximized
        End If
        MDIForm.BringToFront()
    End Sub

#End Region


#Region "Property Methods"
    ''' <summary>
    ''' Reports an empty caption while the main window is hidden or unavailable, even if Text is
    ''' set; the setter writes the caption regardless of visibility.
    ''' </summary>
    Public Property MainFormCaption() As String
        Get
            Try
                If MDIForm.Visible Then
                    Return MDIForm.Text
                Else
                    Return ""
                End If
            Catch ex As Exception
                Return ""
            End Try

        End Get
        Set(ByVal Value As String)
            Try
                MDIForm.Text = Value
            Catch ex As Exception

            End Try
        End Set

    End Property


    ''' <summary>
    ''' When reading fails, the getter falls off the end of the Try and returns the Boolean default
    ''' False; the other pass-through properties with empty catches behave the same way with their
    ''' type's default.
    ''' </summary>
    Public Property AutoRecognition() As Boolean
        Get
            Try
                Return MDIForm.AutoRecognition
            Catch ex As Exception

            End Try

        End Get
        Set(ByVal Value As Boolean)
            Try
                MDIForm.AutoRecognition = Value
            Catch ex As Exception

            End Try
        End Set
    End Property
    ''' <summary>
    ''' The zoom combo, its lock check box and the lock label are shown or hidden together, while
    ''' the getter reports only the combo.
    ''' </summary>
    Public Property ZoomVisible() As Boolean
        Get
            Try
                Return MDIForm.cboZoom.Visible
            Catch ex As Exception

            End Try

        End Get
        Set(ByVal Value As Boolean)
            Try
                MDIForm.cboZoom.Visible = Value
                MDIForm.chkZoomLock.Visible = Value
                MDIForm.lblLockZoom.Visible = Value
            Catch ex As Exception

            End Try
        End Set
    End Property

    ''' <summary>
    ''' Returns the same object as the public MDIForm field.
    ''' </summary>
    Public ReadOnly Property MainForm() As SDKMainForm
        Get
            Try

                Return MDIForm
            Catch ex As Exception
                Return Nothing
            End Try

        End Get

    End Property
    ''' <summary>
    ''' Assigning here switches which form every frmxml-based member acts on, without activating
    ''' that form and without raising CurrentFormChanged.
    ''' </summary>
    Public Property PageForm() As xmlForm
        Get
            Try
                Return frmxml
            Catch ex As Exception
                Return Nothing
            End Try
        End Get
        Set(ByVal Value As xmlForm)
            Try
                frmxml = Value
            Catch ex As Exception

            End Try
        End Set
    End Property
    ''' <summary>
    ''' Returns a child only when it is both Active and has the given ID, so an open but inactive
    ''' form with that ID yields Nothing; an empty MDI list gives UBound -1, the loop does not run,
    ''' and the result is also Nothing.
    ''' </summary>
    Public ReadOnly Property PageForm(ByVal sID As String) As xmlForm
        Get
            Dim f As xmlForm
            Try
                For i As Integer = 0 To UBound(MDIForm.MdiChildren)
                    f = MDIForm.MdiChildren(i)
                    If f.Active Then
                        If f.ID = sID Then
                            Return f
                        End If
                    End If
                Next
                Return Nothing
            Catch ex As Exception
                Return Nothing
            End Try

        End Get
    End Property
    Public Property Hello() As String
        Get
            Return "ggg"
        End Get
        Set(value As String)
            MsgBox(value)
        End Set
    End Property

    ''' <summary>
    ''' Showing first creates the main window through LoadMDIForm if MDIForm is Nothing; hiding also
    ''' raises MDIFormHidden through ABC unless CloseSDK is under way. The two Try blocks are
    ''' separate, so a failed load does not stop the Show attempt.
    ''' </summary>
    Public Property MDIFormVisible() As Boolean
        Get
            Try
                Return MDIForm.Visible
            Catch ex As Exception

            End Try
        End Get
        Set(ByVal Value As Boolean)
            Try
                If Value Then
                    If MDIForm Is Nothing Then
                        LoadMDIForm()
                    End If
                End If
            Catch ex As Exception

            End Try
            Try
                If Value Then
                    MDIForm.Show()
                Else
                    MDIForm.Hide()
                    ABC.MDIFormHiddenSub()
                End If

            Catch ex As Exception

            End Try
        End Set
    End Property

    Public Property PageNavigationVisible() As Boolean
        Get
            Try
                Return MDIForm.pnlPages.Visible
            Catch ex As Exception

            End Try

        End Get
        Set(ByVal Value As Boolean)
            Try
                MDIForm.pnlPages.Visible = Value
            Catch ex As Exception

            End Try
        End Set
    End Property
    ''' <summary>
    ''' The setter passes the requested visibility to HideTopToolbar and sets the mnuHideToolbar
    ''' check mark to its inverse, so a hidden toolbar shows that menu item checked.
    ''' </summary>
    Public Property TopToolBarVisible() As Boolean
        Get
            Try
                Return MDIForm.ToolBar1.Visible
            Catch ex As Exception

            End Try

        End Get
        Set(ByVal Value As Boolean)
            Try


                MDIForm.HideTopToolbar(Value)
                MDIForm.mnuHideToolbar.Checked = Not Value
            Catch ex As Exception

            End Try
        End Set
    End Property
    ''' <summary>
    ''' Parses the combo text: "125%" loses the percent sign and Val gives 125. Text Val cannot read
    ''' as a number gives 0, and an exception also leaves the Integer default 0.
    ''' </summary>
    Public Property Zoom() As Integer
        Get
            Try
                Dim sZoom As String = MDIForm.cboZoom.Text
                sZoom = Replace(sZoom, "%", "")

                Return Val(sZoom)
            Catch ex As Exception

            End Try

        End Get
        Set(ByVal Value As Integer)
            ' Writes, for example, 150 as "150%" and checks the zoom lock box; IsNumeric is True
            ' for any Integer argument, so every value is applied.
            Try
                If IsNumeric(Value) Then

                    MDIForm.cboZoom.Text = Value & "%"
                    MDIForm.chkZoomLock.Checked = True
                End If
            Catch ex As Exception

            End Try
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes the current form's InkMode as an Entry_Mode, with no Nothing check on
    ''' frmxml.
    ''' </summary>
    Public Property EntryMode() As Entry_Mode
        Get
            Return frmxml.InkMode
        End Get
        Set(ByVal Value As Entry_Mode)
            frmxml.InkMode = Value
        End Set
    End Property

    ''' <summary>
    ''' Searches only the main window's direct Controls collection, not menu items, for the first
    ''' control whose Text matches and whose Name starts with mnu in any case, and renames only that
    ''' one.
    ''' </summary>
    Public Sub ReplaceMenuText(ByVal sMenuText As String, ByVal sReplacementText As String)
        Try
            Dim i As Integer
            For i = 0 To MDIForm.Controls.Count - 1
                If MDIForm.Controls(i).Text = sMenuText Then
                    If Mid(MDIForm.Controls(i).Name, 1, 3) = "mnu" Then
                        MDIForm.Controls(i).Text = sReplacementText
                        Exit For
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Matches on Tag only, unlike ButtonVisible, which also accepts the tooltip, and changes the
    ''' first match.
    ''' </summary>
    Public Sub ReplaceButtonToolTip(ByVal sButtonText As String, ByVal sReplacementText As String)
        Try
            Dim i As Integer
            For i = 0 To MDIForm.ToolBar1.Buttons.Count - 1
                If MDIForm.ToolBar1.Buttons(i).Tag = sButtonText Then
                    MDIForm.ToolBar1.Buttons(i).ToolTipText = sReplacementText
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Appends the image to the toolbar's ImageList and points the matched button at the new last
    ''' index; with 24 images already present, the new one gets index 24. Each call adds another
    ''' image, even when the same button is updated again.
    ''' </summary>
    Public Sub ReplaceButtonImage(ByVal sButtonText As String, ByVal NewImage As System.Drawing.Image)
        Try
            Dim i As Integer
            For i = 0 To MDIForm.ToolBar1.Buttons.Count - 1
                If MDIForm.ToolBar1.Buttons(i).Tag = sButtonText Then
                    Try
                        MDIForm.ToolBar1.ImageList.Images.Add(NewImage)
                    Catch ex As Exception
                        ' If the image cannot be added, the method stops here and the button keeps
                        ' its old index.
                        MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Exclamation, "Error adding Image to ImageList")
                        Exit Sub
                    End Try
                    Try
                        MDIForm.ToolBar1.Buttons(i).ImageIndex = MDIForm.ToolBar1.ImageList.Images.Count - 1
                    Catch ex As Exception
                        MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Exclamation, "Error setting ImageIndex")
                    End Try
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Internal Function"
    Friend Sub AddedToQBSub(ByVal sName As String, ByVal sDate As String, ByVal Reference As String)
        RaiseEvent AddedToQB(sName, sDate, Reference)
    End Sub

    Friend Sub TrialExpiredSub()
        RaiseEvent TrialExpired()
    End Sub
    Friend Sub RegistrationFailSub()
        RaiseEvent RegistrationFail()
    End Sub
    ''' <summary>
    ''' Reached from the MDIFormVisible setter when the host hides the window; silent during
    ''' CloseSDK.
    ''' </summary>
    Friend Sub MDIFormHiddenSub()
        If Not bClosingSDK Then
            RaiseEvent MDIFormHidden()
        End If
    End Sub
    Friend Sub ButtonPreClickEvent(ByVal sButtonText As String, ByRef Cancel As Boolean)
        RaiseEvent ButtonPreClicked(sButtonText, Cancel)
    End Sub

    Friend Sub ButtonPostClickEvent(ByVal sButtonText As String)
        RaiseEvent ButtonPostClicked(sButtonText)
    End Sub

    Friend Sub MenuPreClickEvent(ByVal sMenuText As String, ByRef Cancel As Boolean)
        RaiseEvent MenuPreClicked(sMenuText, Cancel)
    End Sub

    Friend Sub MenuPostClickEvent(ByVal sMenuText As String)
        RaiseEvent MenuPostClicked(sMenuText)

    End Sub

    Friend Sub FormOpenedSub(ByVal FullPath As String)
        RaiseEvent FormOpened(FullPath)
    End Sub
    ''' <summary>
    ''' A public wrapper placed among the internal relays; errors from the main window's
    ''' SaveSettings are swallowed.
    ''' </summary>
    Public Sub SaveSettings()
        Try
            MDIForm.SaveSettings()
        Catch ex As Exception

        End Try
    End Sub

    Friend Sub FormClosedSub(ByVal FullPath As String)
        If Not bClosingSDK Then
            RaiseEvent FormClosed(FullPath)
        End If

    End Sub


    ''' <summary>
    ''' Called directly by LoadForm and LoadFormWithXML and through ABC by LoadFormXML;
    ''' ChangeCurrentForm and the PageForm setter change frmxml without calling it.
    ''' </summary>
    Friend Sub CurrentFormChangedSub(ByVal sFormID As String)
        RaiseEvent CurrentFormChanged(sFormID)
    End Sub

    Friend Sub PageChangeSub(ByVal NewPageNumber As Integer)
        RaiseEvent PageChange(NewPageNumber)
    End Sub

    Friend Sub InkWrittenSub()
        RaiseEvent InkWritten()
    End Sub
    Friend Sub InkRecognizedSub(ByVal FieldIndex As Integer, ByVal FieldName As String, ByVal RecoResult As String)
        RaiseEvent InkRecognized(FieldIndex, FieldName, RecoResult)
    End Sub

    Friend Sub ElementChangedSub(ByVal FieldIndex As Integer, ByVal FieldName As String, ByVal sData As String)
        RaiseEvent ElementChanged(FieldIndex, FieldName, sData)
    End Sub
    Friend Sub InputTextChangedSub(ByVal FieldIndex As Integer, ByVal FieldName As String, ByVal sData As String)
        RaiseEvent InputTextChanged(FieldIndex, FieldName, sData)
    End Sub

    Friend Sub ElementGotFocusSub(ByVal FieldIndex As Integer, ByVal FieldName As String)
        RaiseEvent ElementGotFocus(FieldIndex, FieldName)
    End Sub
    Friend Sub ElementLostFocusSub(ByVal FieldIndex As Integer, ByVal FieldName As String)
        If Not bClosingSDK Then
            RaiseEvent ElementLostFocus(FieldIndex, FieldName)
        End If
    End Sub


    Friend Sub SDKScriptEvent(ByVal s As String)
        If Not bClosingSDK Then
            RaiseEvent ScriptGeneratedEvent(s)
        End If

    End Sub
    Friend Sub FormSavedSub(ByVal FullPath As String)
        If Not bClosingSDK Then
            RaiseEvent FormSaved(FullPath)
        End If

    End Sub
    Friend Sub FormZoomedSub(ByVal ZoomLevel As Single)
        RaiseEvent FormZoomed(ZoomLevel)
    End Sub
    Friend Sub PageAppendedSub(ByVal sFormID As String)
        RaiseEvent PageAppended(sFormID)
    End Sub
    Friend Sub MenuPrePopupSub(ByVal MenuText As String, ByRef Cancel As Boolean)
        RaiseEvent MenuPrePopup(MenuText, Cancel)
    End Sub
    Friend Sub MenuPostPopupSub(ByVal MenuText As String)
        RaiseEvent MenuPostPopup(MenuText)
    End Sub

    ''' <summary>
    ''' Builds a fresh hidden main window, clears the closing flag and applies stored settings; with
    ''' a file name, it also populates the trees, shows the window and loads that file as the first
    ''' form. The constructor and the MDIFormVisible setter call it with no file name.
    ''' </summary>
    Friend Sub LoadMDIForm(Optional ByVal sFilename As String = "")


        bClosingSDK = False
        ValidRegistration = True
        MDIForm = New SDKMainForm
        MDIForm.Visible = False
        MDIForm.SetupForm()


        Try
            ' A comma decimal separator in the current culture sets ForeignNumbers to True;
            ' nothing in this method sets it back to False.
            Dim s As String = System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator
            If s = "," Then
                ForeignNumbers = True
            End If

            ' Created in the same Try as the culture check, so an exception from that check leaves
            ' MyFileDialog as it was before the call.
            MyFileDialog = New frmFileDialog

        Catch ex As Exception
        End Try
        If ValidRegistration Then
            MDIForm.mnuSaveAs.Enabled = True
            MDIForm.mnuSaveAsRoot.Enabled = True
            MDIForm.mnuSaveTemplate.Enabled = True
        Else
            If Len(ShellForm) > 0 Then
                MsgBox("This Software is not registered.", MsgBoxStyle.Critical, "Unregistered Copy of the software")
            End If
        End If
        ' These run after the registration If, whichever branch was taken, so SaveAs, SaveAsRoot
        ' and SaveTemplate are disabled when this method returns.
        MDIForm.mnuSaveAs.Enabled = False
        MDIForm.mnuSaveAsRoot.Enabled = False
        MDIForm.mnuSaveTemplate.Enabled = False

        ' Only with a file name: fixed user values, tree population, showing the window, starting
        ' InsertPictureTimer, and loading the file into a new shown child.
        If Len(sFilename) > 0 Then
            'This is a button object
            cGlobVal.UserID = 1.1
            cGlobVal.UserName = "Administrator"
            MDIForm.PopulateTrees()

            MDIForm.Show()
            MDIForm.InsertPictureTimer.Enabled = True

            frmxml = MDIForm.GetNewBlankForm("")
            frmxml.SetUpForm()
            frmxml.ReadXMLT(sFilename, False, True)
            frmxml.MyFileName = sFilename 'Use to know if we have saved or not
            ' The caption takes the short name from GetShortFilename, while MyFileName keeps the
            ' full path.
            frmxml.Text = GetShortFilename(sFilename)
            frmxml.Show()

        End If
        ' AppMode zero or below, 1 or 3 gets the same fixed user values and starts the timer;
        ' other modes skip them.
        Select Case AppMode
            Case Is <= 0, 3, 1
                'This is a button object
                cGlobVal.UserID = 1.1
                cGlobVal.UserName = "Administrator"
                MDIForm.InsertPictureTimer.Enabled = True


        End Select
        Dim sZoom As String
        Try
            ' Falls back to "125%" when no zoom was stored under JalnoLor/Options/Zoom; the stored
            ' text goes into the combo unchanged.
            sZoom = GetSetting("JalnoLor", "Options", "Zoom", "125%")
            MDIForm.cboZoom.Text = sZoom
        Catch ex As Exception

        End Try
        MDIForm.ToolBar1.Visible = True
        MDIForm.ToolBar1.Refresh()
    End Sub
#End Region

#Region "Form Data Methods"
    ''' <summary>
    ''' Both data loaders pass the XML to LoadXMLData with True and swallow errors, so a host gets
    ''' no signal when data did not load.
    ''' </summary>
    Public Sub LoadDataXML(ByVal DataNode As Xml.XmlNode)
        Try
            frmxml.LoadXMLData(DataNode.OuterXml, True)
        Catch ex As Exception

        End Try
    End Sub
    Public Sub LoadData(ByVal XMLString As String)
        Try
            frmxml.LoadXMLData(XMLString, True)
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Returns "" on failure, including when no form is loaded, whereas GetDataNode returns
    ''' Nothing; both read SaveXMLDataNode(False) from the current form.
    ''' </summary>
    Public Function GetDataString() As String
        Try
            Return frmxml.SaveXMLDataNode(False).OuterXml
        Catch ex As Exception
            Return ""
        End Try

    End Function
    Public Function GetDataNode() As Xml.XmlNode
        Try
            Return frmxml.SaveXMLDataNode(False)
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Returns the string SaveActInk produces when given an empty name, which is the same call
    ''' SaveAs makes with a real name; "" on failure.
    ''' </summary>
    Public Function GetDocumentAndData() As String
        Try
            Return frmxml.SaveActInk("")
        Catch ex As Exception
            Return ""
        End Try

    End Function

#End Region

#Region "Toolbar Methods"

    ''' <summary>
    ''' Loads the icon from disk, adds it to the main window's LargeIcons list and gives the new
    ''' button the last index there. The Tag carries ButtonName, which is what ButtonVisible,
    ''' ReplaceButtonToolTip and ReplaceButtonImage match on. With no Try, a missing or invalid icon
    ''' file throws to the caller before any button is added.
    ''' </summary>
    Public Sub AddToolButton(ByVal ButtonName As String, ByVal ToolTip As String, ByVal IconFilename As String)
        Dim tmpButton As New ToolBarButton
        tmpButton.Tag = ButtonName
        tmpButton.ToolTipText = ToolTip
        tmpButton.ImageIndex = 23
        Dim myIcon As Icon
        myIcon = New Icon(IconFilename)
        MDIForm.LargeIcons.Images.Add(myIcon)
        myIcon.Dispose()

        tmpButton.ImageIndex = MDIForm.LargeIcons.Images.Count - 1
        tmpButton.Visible = True
        MDIForm.ToolBar1.Buttons.Add(tmpButton)

    End Sub
#End Region

#Region "Form Element Methods"

    ''' <summary>
    ''' An out-of-range index or a missing form is swallowed: the getter returns False and the
    ''' setter does nothing.
    ''' </summary>
    Public Property ELocked(ByVal Index As Integer) As Boolean
        Get
            Try
                Return frmxml.aFillText(Index).LockedField
            Catch ex As Exception

            End Try
        End Get
        Set(ByVal Value As Boolean)
            Try
                frmxml.aFillText(Index).LockedField = Value
            Catch ex As Exception

            End Try
        End Set
    End Property
    ''' <summary>
    ''' An unknown alias returns False by falling off the end of the Get, the same result as an
    ''' unlocked field.
    ''' </summary>
    Public Property ELocked(ByVal FieldName As String) As Boolean
        Get
            Try
                Dim i As Integer = frmxml.FindIndexFromAlias(FieldName)
                If i > -1 Then
                    Return frmxml.aFillText(i).LockedField
                End If
            Catch ex As Exception
                Return False
            End Try
        End Get
        Set(ByVal Value As Boolean)
            Try
                Dim i As Integer = frmxml.FindIndexFromAlias(FieldName)
                If i > -1 Then
                    frmxml.aFillText(i).LockedField = Value
                End If
            Catch ex As Exception
            End Try
        End Set
    End Property

    Public Sub RefreshForm()
        frmxml.RefreshForm()
    End Sub

    Friend ReadOnly Property TheForm() As xmlForm
        Get
            Dim ff As xmlForm
            Try
                ff = frmxml
            Catch ex As Exception
                Return Nothing
            End Try
            Return ff
        End Get
    End Property


    ''' <summary>
    ''' The getter gives 0 when no form is loaded, because the exception is swallowed and the
    ''' Integer default is returned.
    ''' </summary>
    Public Property PageNumber() As Integer
        Get
            Try
                Return frmxml.PageNumber
            Catch ex As Exception

            End Try

        End Get
        Set(ByVal Value As Integer)
            Try
                frmxml.PageNumber = Value
            Catch ex As Exception

            End Try
        End Set
    End Property
    ''' <summary>
    ''' These element wrappers and the form-wide ones below have no Try, so an invalid index or a
    ''' missing form throws to the caller, unlike ELocked.
    ''' </summary>
    Public Property ERequired(ByVal i As Integer) As Boolean

        Get

            Return frmxml.ERequired(i)
        End Get
        Set(ByVal Value As Boolean)
            frmxml.ERequired(i) = Value
        End Set
    End Property

    ''' <summary>
    ''' An unknown alias reads as False and a set is ignored.
    ''' </summary>
    Public Property ERequired(ByVal FieldName As String) As Boolean

        Get
            Dim i As Integer = frmxml.FindIndexFromAlias(FieldName)
            If i > -1 Then
                Return frmxml.ERequired(i)
            End If
        End Get
        Set(ByVal Value As Boolean)
            Dim i As Integer = frmxml.FindIndexFromAlias(FieldName)
            If i > -1 Then
                frmxml.ERequired(i) = Value
            End If
        End Set
    End Property

    Public Property EValidationMessage(ByVal i As Integer) As String

        Get
            Return frmxml.EValidationMessage(i)
        End Get
        Set(ByVal Value As String)
            frmxml.EValidationMessage(i) = Value
        End Set
    End Property

    ''' <summary>
    ''' An unknown alias reads as "" here rather than Nothing.
    ''' </summary>
    Public Property EValidationMessage(ByVal FieldName As String) As String

        Get
            Dim i As Integer = frmxml.FindIndexFromAlias(FieldName)
            If i > -1 Then
                Return frmxml.EValidationMessage(i)
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
            Dim i As Integer = frmxml.FindIndexFromAlias(FieldName)
            If i > -1 Then
                frmxml.EValidationMessage(i) = Value
            End If
        End Set
    End Property

    Public ReadOnly Property ECode(ByVal i As Integer) As String
        Get
            Return frmxml.ECode(i)
        End Get
    End Property

    ''' <summary>
    ''' Form-wide values pass straight through to the current form, so they throw when no form is
    ''' loaded.
    ''' </summary>
    Public Property ValidationMessage() As String
        Get
            Return frmxml.ValidationMessage
        End Get
        Set(ByVal Value As String)
            frmxml.ValidationMessage = Value
        End Set
    End Property

    Public Property Valid() As Integer

        Get
            Return frmxml.Valid
        End Get
        Set(ByVal Value As Integer)
            frmxml.Valid = Value
        End Set
    End Property


    Public Property FormLocked() As Boolean
        Get
            Return frmxml.FormLocked()
        End Get
        Set(ByVal Value As Boolean)
            frmxml.FormLocked() = Value
        End Set
    End Property

    Public Property FormID() As String

        Get
            Return frmxml.ID
        End Get
        Set(ByVal Value As String)
            frmxml.ID = Value
        End Set
    End Property

    Public ReadOnly Property Pages() As Integer
        Get
            Return frmxml.Pages()
        End Get
    End Property


    ''' <summary>
    ''' Caption colour and caption text have index overloads only; there is no alias form for them.
    ''' </summary>
    Public Property CaptionColor(ByVal i As Integer) As System.Drawing.Color
        Get
            Return frmxml.CaptionColor(i)
        End Get
        Set(ByVal Value As System.Drawing.Color)
            frmxml.CaptionColor(i) = Value

        End Set
    End Property

    Public Property CaptionText(ByVal i As Integer) As String
        Get
            Return frmxml.CaptionText(i)
        End Get
        Set(ByVal Value As String)
            frmxml.CaptionText(i) = Value
        End Set
    End Property

    Public Property PicklistName(ByVal i As Integer) As String
        Get
            Return frmxml.PicklistName(i)
        End Get
        Set(ByVal Value As String)
            frmxml.PicklistName(i) = Value
        End Set
    End Property

    ''' <summary>
    ''' An unknown alias reads as "" and a set is ignored.
    ''' </summary>
    Public Property PicklistName(ByVal FieldName As String) As String
        Get
            Dim i As Integer = frmxml.FindIndexFromAlias(FieldName)
            If i > -1 Then
                Return frmxml.PicklistName(i)
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
            Dim i As Integer = frmxml.FindIndexFromAlias(FieldName)
            If i > -1 Then
                frmxml.PicklistName(i) = Value
            End If
        End Set
    End Property

    Public Property KeyBoardMode() As Boolean
        Get
            Return frmxml.KeyboardMode
        End Get
        Set(ByVal Value As Boolean)
            frmxml.KeyboardMode = Value

        End Set
    End Property
#End Region

#Region "Form Function (Database)"
    ''' <summary>
    ''' The database connection is held module-wide in ModStructures, not per form, while the query
    ''' and row helpers below go through the current form.
    ''' </summary>
    Public Sub ConnectToAccess(ByVal sDBPath As String)
        ModStructures.ConnectToAccess(sDBPath)
    End Sub
    ''' <summary>
    ''' The default is a one-character string holding a double quote, because """" in Visual Basic
    ''' escapes a single quote inside the literal.
    ''' </summary>
    Public Sub ConnectToSQL(Optional ByVal sConn As String = """")
        ModStructures.ConnectToSQL(sConn)
    End Sub
    Public Sub DisconnectFromDatabase()
        ModStructures.DisconnectFromDatabase()
    End Sub

    ''' <summary>
    ''' These Friend helpers forward to the current form and let its exceptions through to the
    ''' caller.
    ''' </summary>
    Friend Function GetDataTable(ByVal sSQL As String) As DataTable
        Return frmxml.GetDataTable(sSQL)
    End Function
    Friend Function SelectRow(ByVal sTableName As String, ByVal sPKName As String, ByVal iPK As Integer) As DataRow
        Return frmxml.SelectRow(sTableName, sPKName, iPK)
    End Function
    Friend Function NewRow(ByVal sTableName As String) As DataRow
        Return frmxml.NewRow(sTableName)
    End Function
    Friend Function InsertRow(ByVal rRow As DataRow) As Integer
        Return frmxml.InsertRow(rRow)
    End Function
    Friend Function InsertData(ByVal sSQL As String) As Integer
        Return frmxml.InsertData(sSQL)
    End Function
    Public Sub ClearG()
        frmxml.ClearG()
    End Sub

#End Region

#Region "CloseSDK"
    ''' <summary>
    ''' Tears everything down in order: set the closing flag so the guarded relays stay quiet, close
    ''' the phrase window, force-close every MDI child, close and dispose the main window, then the
    ''' input, UMPC input and number-pad forms. Each step has its own Try, so one failure does not
    ''' stop the later ones.
    ''' </summary>
    Public Sub CloseSDK()
        bClosingSDK = True
        Try
            MDIForm.frmPhrase.Close()
        Catch ex As Exception

        End Try

        Try
            ' Both flags are set before any child closes, so they are already in place while the
            ' children's close handling runs.
            MDIForm.DoNotClose = False
            MDIForm.ForceClose = True
' After each child is closed and disposed, GoTo restarts the For, so UBound and index 0 are read
' from a fresh MdiChildren array; the sweep ends once the array is empty and the body no longer
' runs. An exception from any child exits the sweep through the catch, and teardown continues with
' the main window.
Again:
            For i As Integer = 0 To UBound(MDIForm.MdiChildren)
                Dim child As Form = MDIForm.MdiChildren(i)
                child.Close()
                child.Dispose()
                GoTo Again
            Next

        Catch ex As Exception

        End Try

        Try
            MDIForm.Close()
            MDIForm.Dispose()
        Catch ex As Exception

        End Try
        Try
            frmInput.Close()
            frmInput.Dispose()
        Catch ex As Exception

        End Try
        Try
            frmInputUMPC.Close()
            frmInputUMPC.Dispose()
        Catch ex As Exception

        End Try
        Try
            frmNumPad.Close()
            frmNumPad.Dispose()
        Catch ex As Exception

        End Try


        ABC.Finalize()
    End Sub

#End Region

#Region "Form Function (Trees)"
    Public Property AccessTable() As DataTable
        Get
            Return frmxml.AccessTable
        End Get
        Set(ByVal Value As DataTable)
            frmxml.AccessTable = Value
        End Set
    End Property

#End Region

#Region "Field Set/Get"

    ''' <summary>
    ''' The index setter writes through the form and, when the field's ImportExport flag is set,
    ''' passes the same value to UserChangedGlobalValue under the field's alias.
    ''' </summary>
    Public Property E(ByVal Index As Integer) As Object
        Get
            Return frmxml.E(Index)
        End Get
        Set(ByVal Value As Object)
            frmxml.E(Index) = Value
            If frmxml.aFillText(Index).ImportExport Then
                MDIForm.UserChangedGlobalValue(frmxml.aFillText(Index).Alias, Value)
            End If
        End Set
    End Property


    ''' <summary>
    ''' Unknown names read as "" and writes to them are ignored; known names are mirrored to the
    ''' global values like in the index setter.
    ''' </summary>
    Public Property E(ByVal FieldName As String) As Object
        Get
            Dim i As Integer = frmxml.FindIndexFromAlias(FieldName)
            If i > -1 Then
                Return frmxml.E(i)
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As Object)
            Dim i As Integer = frmxml.FindIndexFromAlias(FieldName)
            If i > -1 Then
                frmxml.E(i) = Value
                If frmxml.aFillText(i).ImportExport Then
                    MDIForm.UserChangedGlobalValue(frmxml.aFillText(i).Alias, Value)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' This setter does not mirror ImportExport fields to the global values.
    ''' </summary>
    Public Property G(ByVal Index As Integer) As String
        Get
            Return frmxml.G(Index)
        End Get
        Set(ByVal Value As String)
            frmxml.G(Index) = Value
        End Set
    End Property


    ''' <summary>
    ''' Same lookup as ES(FieldName), but the setter also mirrors ImportExport fields, and an
    ''' unknown name reads as Nothing rather than "".
    ''' </summary>
    Public Property ESByFieldName(ByVal FieldName As String) As String
        Get
            Dim i As Integer = frmxml.FindIndexFromAlias(FieldName)
            If i > -1 Then
                Return frmxml.ES(i)
            End If
        End Get
        Set(ByVal Value As String)
            Dim i As Integer = frmxml.FindIndexFromAlias(FieldName)
            If i > -1 Then
                frmxml.ES(i) = Value
                If frmxml.aFillText(i).ImportExport Then
                    MDIForm.UserChangedGlobalValue(frmxml.aFillText(i).Alias, Value)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter does not mirror ImportExport fields; ESByFieldName and ES(Index) are the string
    ''' setters that do.
    ''' </summary>
    Public Property ES(ByVal FieldName As String) As String
        Get
            Dim i As Integer = frmxml.FindIndexFromAlias(FieldName)
            If i > -1 Then
                Return frmxml.ES(i)
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
            Dim i As Integer = frmxml.FindIndexFromAlias(FieldName)
            If i > -1 Then
                frmxml.ES(i) = Value
            End If
        End Set
    End Property

    Public Property ES(ByVal Index As Integer) As String
        Get
            Return frmxml.ES(Index)
        End Get
        Set(ByVal Value As String)
            frmxml.ES(Index) = Value
            If frmxml.aFillText(Index).ImportExport Then
                MDIForm.UserChangedGlobalValue(frmxml.aFillText(Index).Alias, Value)
            End If
        End Set
    End Property
    ''' <summary>
    ''' An unknown name reads as 0 and a set is ignored; for known names, the setter writes without
    ''' the ImportExport mirroring that I(Index) performs.
    ''' </summary>
    Public Property I(ByVal FieldName As String) As Integer
        Get
            Dim idx As Integer = frmxml.FindIndexFromAlias(FieldName)
            If idx > -1 Then
                Return frmxml.I(idx)
            End If
        End Get
        Set(ByVal Value As Integer)
            Dim idx As Integer = frmxml.FindIndexFromAlias(FieldName)
            If idx > -1 Then
                frmxml.I(idx) = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' UserChangedGlobalValue receives the Integer value as passed, not the field's resulting text.
    ''' </summary>
    Public Property I(ByVal Index As Integer) As Integer
        Get
            Return frmxml.I(Index)
        End Get
        Set(ByVal Value As Integer)
            frmxml.I(Index) = Value
            If frmxml.aFillText(Index).ImportExport Then
                MDIForm.UserChangedGlobalValue(frmxml.aFillText(Index).Alias, Value)
            End If
        End Set
    End Property


    ''' <summary>
    ''' An unknown name reads as 0; like I(FieldName), the setter skips the ImportExport mirroring
    ''' that S(Index) performs.
    ''' </summary>
    Public Property S(ByVal FieldName As String) As Single
        Get
            Dim i As Integer = frmxml.FindIndexFromAlias(FieldName)
            If i > -1 Then
                Return frmxml.S(i)
            End If
        End Get
        Set(ByVal Value As Single)
            Dim i As Integer = frmxml.FindIndexFromAlias(FieldName)
            If i > -1 Then
                frmxml.S(i) = Value
            End If
        End Set
    End Property

    Public Property S(ByVal Index As Integer) As Single
        Get
            Return frmxml.S(Index)
        End Get
        Set(ByVal Value As Single)
            frmxml.S(Index) = Value
            If frmxml.aFillText(Index).ImportExport Then
                MDIForm.UserChangedGlobalValue(frmxml.aFillText(Index).Alias, Value)
            End If

        End Set
    End Property
#End Region

#Region "Database Methods"

    Friend Function GetLastPrimaryKeyValue(ByVal sPK As String, ByVal sTable As String) As Integer
        Return frmxml.GetLastPrimaryKeyValue(sPK, sTable)
    End Function
    Friend Function UpdateRow(ByVal rRow As DataRow) As Integer
        Return frmxml.UpdateRow(rRow)
    End Function
    Friend Function UpdateData(ByVal sSQL As String) As Integer
        Return frmxml.UpdateData(sSQL)
    End Function

#End Region

#Region "Form Function (Pick Lists)"
    ''' <summary>
    ''' Picklists created here belong to the current form, while CreateGlobalPicklistwithQuery and
    ''' CreateGlobalXMLPicklist build them on the main window.
    ''' </summary>
    Public Sub CreatePicklist(ByVal Pickname As String, ByVal data As DataTable)
        frmxml.CreatePicklist(Pickname, data)
    End Sub
    Public Sub CreateXMLPicklist(ByVal sFileName As String)
        frmxml.CreateXMLPicklist(sFileName)
    End Sub

#End Region
    Public Sub ClearForm(Optional ByVal ReRunLoadScript As Boolean = False)
        frmxml.ClearForm(ReRunLoadScript)
    End Sub

    Public Sub ESetFocus(ByVal Index As Integer)
        frmxml.ESetFocus(Index)
    End Sub
    ''' <summary>
    ''' Unknown names are ignored and no focus change happens.
    ''' </summary>
    Public Sub ESetFocus(ByVal FieldName As String)
        Dim i As Integer = frmxml.FindIndexFromAlias(FieldName)
        If i > -1 Then
            frmxml.ESetFocus(i)
        End If
    End Sub
    Public Sub CreatePicklistWithQuery(ByVal Pickname As String, ByVal sSQL As String)
        frmxml.CreatePicklistWithQuery(Pickname, sSQL)
    End Sub

    ''' <summary>
    ''' An unknown alias reads as the default Color, which equals Color.Empty, and a set is ignored;
    ''' EForeColor(FieldName) behaves the same way.
    ''' </summary>
    Public Property EBackColor(ByVal FieldName As String) As System.Drawing.Color
        Get
            Dim i As Integer = frmxml.FindIndexFromAlias(FieldName)
            If i > -1 Then
                Return frmxml.EBackColor(i)
            End If
        End Get
        Set(ByVal Value As System.Drawing.Color)
            Dim i As Integer = frmxml.FindIndexFromAlias(FieldName)
            If i > -1 Then
                frmxml.EBackColor(i) = Value

            End If
        End Set
    End Property
    Public Property EBackColor(ByVal i As Integer) As System.Drawing.Color
        Get
            Return frmxml.EBackColor(i)

        End Get
        Set(ByVal Value As System.Drawing.Color)
            frmxml.EBackColor(i) = Value

        End Set
    End Property
    Public Property EForeColor(ByVal i As Integer) As System.Drawing.Color
        Get
            Return frmxml.EForeColor(i)
        End Get
        Set(ByVal Value As System.Drawing.Color)
            frmxml.EForeColor(i) = Value

        End Set
    End Property

    Public Property EForeColor(ByVal FieldName As String) As System.Drawing.Color
        Get
            Dim i As Integer = frmxml.FindIndexFromAlias(FieldName)
            If i > -1 Then
                Return frmxml.EForeColor(i)
            End If
        End Get
        Set(ByVal Value As System.Drawing.Color)
            Dim i As Integer = frmxml.FindIndexFromAlias(FieldName)
            If i > -1 Then
                frmxml.EForeColor(i) = Value
            End If
        End Set
    End Property
    Public Property DoNotPromptForSave() As Boolean
        Get
            Return MDIForm.DoNotPromptForSave
        End Get
        Set(ByVal Value As Boolean)
            MDIForm.DoNotPromptForSave = Value
        End Set
    End Property
    Public Property BottomRightToolButtonEnabled() As Boolean
        Get
            Return MDIForm.BottomRightToolButtonEnabled
        End Get
        Set(ByVal Value As Boolean)
            MDIForm.BottomRightToolButtonEnabled = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns -1 when the lookup fails, including when no form is loaded; the alias overloads
    ''' elsewhere call frmxml directly and treat -1 as not found.
    ''' </summary>
    Public Function FindIndexFromAlias(ByVal sAlias As String) As Integer
        Try
            Return frmxml.FindIndexFromAlias(sAlias)
        Catch ex As Exception
            Return -1
        End Try

    End Function
    ''' <summary>
    ''' Calls AddPage(False) on the current form; errors are swallowed.
    ''' </summary>
    Public Sub AppendCurrentPage()
        Try
            frmxml.AddPage(False)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Reads the page nodes under a file's axml root and inserts each into the current form. A
    ''' positive position advances by one per page, so position 2 with three pages inserts at 2, 3
    ''' and 4 in file order; a position of 0 or less is passed unchanged for every page. A missing
    ''' file does nothing, and an error stops silently after whatever pages were already added.
    ''' </summary>
    Public Sub AddPageToForm(ByVal sPathAndFilename As String, ByVal iPosition As Integer)
        Try
            If System.IO.File.Exists(sPathAndFilename) Then
                Dim xdoc As Xml.XmlDocument
                xdoc = New Xml.XmlDocument

                xdoc.Load(sPathAndFilename)
                Dim myNode As Xml.XmlNode
                ' SelectSingleNode returns Nothing when the root element is not axml, so the next
                ' line throws into the silent catch.
                myNode = xdoc.SelectSingleNode("axml")
                Dim PageNodes As Xml.XmlNodeList
                PageNodes = myNode.SelectNodes("page")
                For p As Integer = 0 To PageNodes.Count - 1
                    frmxml.AddPageToForm(PageNodes(p), iPosition)
                    If iPosition > 0 Then
                        iPosition += 1
                    End If

                Next

            End If


        Catch ex As Exception

        End Try
    End Sub
    Public Sub AddButtonToMainForm(ByVal sCaption As String, ByVal sFieldname As String, ByVal iLeft As Integer, ByVal iTop As Integer, ByVal iWidth As Integer, ByVal iHeight As Integer, ByVal Anchor As Integer, ByVal ParentControlName As String)
        Try
            MDIForm.AddButtonToMainForm(sCaption, sFieldname, iLeft, iTop, iWidth, iHeight, Anchor, ParentControlName)
        Catch ex As Exception

        End Try

    End Sub

    Public Sub AddPanelToMainForm(ByVal iLeft As Integer, ByVal iTop As Integer, ByVal iWidth As Integer, ByVal iHeight As Integer, ByVal Anchor As Integer, ByVal Dock As Integer, ByVal ControlName As String)
        Try
            MDIForm.AddPanelToMainForm(iLeft, iTop, iWidth, iHeight, Anchor, Dock, ControlName)
        Catch ex As Exception

        End Try

    End Sub
    Public Property InputTextBox() As RichTextBox
        Get
            Return frmxml.InputText
        End Get
        Set(ByVal Value As RichTextBox)
            frmxml.InputText = Value
        End Set
    End Property
    ''' <summary>
    ''' The selection and text properties act on the current form's InputText box, falling back to 0
    ''' or "" when there is no form or box, while their setters do nothing in that case.
    ''' </summary>
    Public Property SelLength() As Integer
        Get
            Try
                Return frmxml.InputText.SelectionLength

            Catch ex As Exception
                Return 0
            End Try
        End Get
        Set(ByVal Value As Integer)
            Try
                frmxml.InputText.SelectionLength = Value
            Catch ex As Exception

            End Try
        End Set
    End Property
    Public Property SelStart() As Integer
        Get
            Try
                Return frmxml.InputText.SelectionStart
            Catch ex As Exception
                Return 0
            End Try
        End Get
        Set(ByVal Value As Integer)
            Try
                frmxml.InputText.SelectionStart = Value
            Catch ex As Exception

            End Try
        End Set
    End Property
    Public Property SelText() As String
        Get
            Try
                Return frmxml.InputText.SelectedText
            Catch ex As Exception
                Return ""
            End Try
        End Get
        Set(ByVal Value As String)
            Try
                frmxml.InputText.SelectedText = Value
            Catch ex As Exception

            End Try
        End Set
    End Property
    Public Property Text() As String
        Get
            Try
                Return frmxml.InputText.Text
            Catch ex As Exception
                Return ""
            End Try
        End Get
        Set(ByVal Value As String)
            Try
                frmxml.InputText.Text = Value
            Catch ex As Exception

            End Try
        End Set
    End Property
    Public Sub SetFocusToElement(ByVal Index As Integer)
        frmxml.SelectABox(0, 0, Index, True)
    End Sub
    ''' <summary>
    ''' The IntPtr handle is converted to Long; -1 is returned when the main window cannot supply
    ''' one.
    ''' </summary>
    Public ReadOnly Property HwndHandle() As Long
        Get
            Try
                Return MDIForm.Handle
            Catch ex As Exception
                Return -1
            End Try
        End Get

    End Property
    ''' <summary>
    ''' Converting the IntPtr to Integer throws OverflowException when a 64-bit handle exceeds the
    ''' Integer range, and that case is also reported as -1.
    ''' </summary>
    Public ReadOnly Property HwndHandleInt32() As Integer
        Get
            Try
                Return MDIForm.Handle
            Catch ex As Exception
                Return -1
            End Try
        End Get

    End Property

    Public ReadOnly Property HwndHandleString() As String
        Get
            Try
                Return MDIForm.Handle.ToString
            Catch ex As Exception
                Return "-1"
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Finds the source form by ID and captures its data node, then finds the target by ID, copies
    ''' the node into it and marks it dirty. The Boolean results are converted to the declared
    ''' String return type, so callers get "True" or "False".
    ''' </summary>
    Public Function CopyDataFromOneFormToAnother(ByVal CopyFromID As String, ByVal CopyToID As String) As String
        Try
            For Each f As Form In MDIForm.MdiChildren
                Dim frm As xmlForm
                frm = f
                If frm.ID = CopyFromID Then
                    'Get Data from this form
                    Dim d As Xml.XmlNode
                    d = frm.SaveXMLDataNode(False)

                    'Find the form to copy to
                    For Each f2 As Form In MDIForm.MdiChildren
                        Dim frm2 As xmlForm
                        frm2 = f2
                        If frm2.ID = CopyToID Then
                            frm2.CopyActInkDataToCurrentOpenForm(d)
                            frm2.bDirty = True

                            Return True
                        End If
                    Next

                End If
            Next
        Catch ex As Exception

        End Try
        Return False
    End Function

    ''' <summary>
    ''' Uses only the Data node of the file's first page. A file with no page makes the lookup throw
    ''' into the catch, and a missing Data node, a missing file or no open form with CopyToID all
    ''' give "False".
    ''' </summary>
    Public Function CopyDataFromAFileToAnOpenForm(ByVal sFileName As String, ByVal CopyToID As String) As String
        Try
            If System.IO.File.Exists(sFileName) Then
                Dim doc As New Xml.XmlDocument
                doc.Load(sFileName)
                Dim axml As Xml.XmlNode
                axml = doc.SelectSingleNode("axml")
                Dim pages As Xml.XmlNodeList
                pages = axml.SelectNodes("page")
                'Only handle one page for now
                Dim np As Xml.XmlNode
                np = pages(0).SelectSingleNode("Data")
                If np Is Nothing Then
                    Return False
                End If

                For Each f2 As Form In MDIForm.MdiChildren
                    Dim frm2 As xmlForm
                    frm2 = f2
                    If frm2.ID = CopyToID Then
                        frm2.CopyActInkDataToCurrentOpenForm(np)
                        frm2.bDirty = True

                        Return True
                    End If
                Next


            End If

        Catch ex As Exception

        End Try
        Return False
    End Function
    Public Property UserName() As String

        Get
            Return MDIForm.UserName

        End Get
        Set(ByVal Value As String)
            MDIForm.UserName = Value

        End Set
    End Property
    Public Sub SetGlobalValue(ByVal FieldName As String, ByVal Value As String)
        MDIForm.SetGlobalValue(FieldName, Value)
    End Sub
    Public Sub SaveGlobalValues()
        MDIForm.SaveGlobalValues()
    End Sub
    ''' <summary>
    ''' Goes through the main window's default indexed property, keyed by field name.
    ''' </summary>
    Public Property GlobalValue(ByVal FieldName As String) As String
        Get
            Return MDIForm(FieldName)
        End Get
        Set(ByVal value As String)
            MDIForm(FieldName) = value
        End Set
    End Property
    Public Sub CreateGlobalPicklistwithQuery(ByVal PickName As String, ByVal sSQL As String)
        MDIForm.CreatePicklistWithQuery(PickName, sSQL)
    End Sub
    Public Sub CreateGlobalXMLPicklist(ByVal Pickname As String, ByVal Filename As String)
        MDIForm.CreateXMLPicklist(Filename)
    End Sub
    ''' <summary>
    ''' Resets by calling LoadGlobalValues on the main window; errors are swallowed.
    ''' </summary>
    Public Sub ResetGlobalValues()
        Try
            MDIForm.LoadGlobalValues()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Upper bound of the field array, so a host loops 0 To EBound; -1 when there is no form or
    ''' reading the array fails, which makes such a loop run zero times.
    ''' </summary>
    Public ReadOnly Property EBound() As Integer
        Get
            Try
                If frmxml Is Nothing Then
                    Return -1
                Else
                    Return UBound(frmxml.aFillText)
                End If

            Catch ex As Exception
                Return -1
            End Try
        End Get

    End Property

    ''' <summary>
    ''' Returns the field's Alias, which is the name the alias-based overloads accept; "" for no
    ''' form or a bad index.
    ''' </summary>
    Public ReadOnly Property EFieldName(ByVal index As Integer) As String
        Get
            Try
                If frmxml Is Nothing Then
                    Return ""
                Else
                    Return frmxml.aFillText(index).Alias
                End If

            Catch ex As Exception
                Return ""
            End Try
        End Get

    End Property
    Public Function SetTodaysDates(ByVal d As Date) As Integer
        Return frmxml.SetTodaysDates(d)

    End Function

    Public Sub FromFavorite()
        Try
            frmxml.FromFavorite = True
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Raises MenuPreClicked first, then, when a form is current, runs that form's menu script with
    ''' the same ByRef Cancel, so the script receives any value a host handler set and the caller
    ''' sees any change the script makes.
    ''' </summary>
    Public Sub MenuPreClick(ByVal MenuText As String, ByRef Cancel As Boolean)
        MenuPreClickEvent(MenuText, Cancel)
        If frmxml Is Nothing Then
            Return
        End If
        frmxml.RunMenuScript(MenuText, Cancel)
    End Sub

    Public Sub BarcodeReaderSetItUp()
        MDIForm.BarcodeReaderSetUp()
    End Sub
    Public Sub BarcodeReadershutdown()
        MDIForm.BarcodeReaderShutDown()
    End Sub
    Public Sub KillTheBarcodeEmulatorProcess()
        MDIForm.KillBarcodeEmulator()
    End Sub
    Public Sub BarcodeReaderPowerItUp()
        MDIForm.BarcodeReaderPowerUp()
    End Sub

    ''' <summary>
    ''' Image.Clone gives a separate copy in each direction, so the caller can dispose its image
    ''' without touching the stored one; a stored or passed Nothing makes Clone throw. LogoImage
    ''' follows the same pattern.
    ''' </summary>
    Public Property GlobalImage() As System.Drawing.Image
        Get
            Return MDIForm.GlobalImage.Clone
        End Get
        Set(value As System.Drawing.Image)
            MDIForm.GlobalImage = value.Clone
        End Set
    End Property

    Public Property LogoImage() As System.Drawing.Image
        Get
            Return MDIForm.LogoImage.Clone
        End Get
        Set(value As System.Drawing.Image)
            MDIForm.LogoImage = value.Clone
        End Set
    End Property

    ''' <summary>
    ''' Shows the shared batch form; if Show throws, as it does once a form has been disposed, a new
    ''' instance replaces fbp and is shown, and a second failure is swallowed.
    ''' </summary>
    Public Sub RunBatch()
        Try
            fbp.Show()
        Catch ex As Exception
            Try
                fbp = New frmBatchProcess
                fbp.Show()
            Catch exx As Exception

            End Try

        End Try
    End Sub


    ''' <summary>
    ''' The values are explicit and leave a gap at 15, so numbers already stored or compared keep
    ''' their meaning only while these assignments stay fixed.
    ''' </summary>
    Public Enum Ink_Mode
        Recognize = 0
        Correction = 1
        Task = 2
        FYI = 3
        Signature = 4
        TabOrder = 5
        FieldLinking = 6
        AutoIncrement = 7
        Phrase = 8
        FastEntry = 9
        TextToInk = 10
        KeyBoard = 11
        InputPanel = 12
        HiLighter = 13
        InspectionPoints = 14
        Editor = 16
        LockForSignature = 17
        Drawing = 18
        FootNote = 19
    End Enum
    ''' <summary>
    ''' Signature, AutoIncrement, Phrase, TextToInk, KeyBoard, HiLighter, LockForSignature and
    ''' Drawing share their numbers with Ink_Mode, but InputPanel is 16 here and 12 there, where 16
    ''' is Editor; a numeric conversion between the two enums maps by number, not by name.
    ''' </summary>
    Public Enum Entry_Mode
        WriteAnyWhere = 0
        RedInk = 1
        CyanInk = 2
        BlueInk = 3
        Signature = 4
        AutoIncrement = 7
        Phrase = 8
        PenEntry = 9
        TextToInk = 10
        KeyBoard = 11

        HiLighter = 13

        InputPanel = 16

        LockForSignature = 17

        Drawing = 18

    End Enum

    ''' <summary>
    ''' The explicit values run from 0 to 48 without gaps, so the next unused value is 49.
    ''' </summary>
    Public Enum NodeType
        oLabel = 0
        oCase = 1
        oBinder = 2
        oPage = 3
        oAttachment = 4
        oAttachmentLabel = 5
        oReportLabel = 6
        oCurrentlabel = 7
        oReturnedLabel = 8
        oFYILabel = 9
        oAssignedLabel = 10
        oSearchResultslabel = 11
        oMBI = 12
        oMLI = 13
        oMNI = 14
        oMPI = 15
        oMVI = 16
        oPersonnel = 17
        oFavorite = 18
        oFavoriteSearch = 19
        oDuplicate = 20
        oGroup = 21
        oBlankCase = 22
        oBlankBinder = 23
        oBlankPage = 24
        oOffense = 25
        oICDCode = 26
        oUser = 27
        oLink = 28
        oFolder = 29
        oASDA = 30
        oASDALab = 31
        oAddress_Delphi = 32
        oDESCKTPFile = 33
        oJobActionCodes = 34
        oPersonnel_Defencelink = 35
        oBlankPages = 36
        oFavoriteLabel = 37
        oPictureLabel = 38
        oPicturePage = 39
        oLine = 40
        oCustomSearch = 41
        oBusiness = 42
        oLocation = 43
        oPerson = 44
        oPicture = 45
        oVehicle = 46
        oIllnessInjury = 47
        oSavedSearch = 48

    End Enum

    ''' <summary>
    ''' SetAndFixElementValue branches only on oCheck, oDate and oText_Plain; look-alike members
    ''' such as oCheckBox, oTickBox, oDatePicker and oText get no normalisation there.
    ''' </summary>
    Public Enum eControlType
        oText_Plain = 0
        oText_Title = 1
        oText_Caps = 2
        oInteger = 3
        oSingle = 4
        oCheck = 5
        oRadio = 6
        oCombo = 7
        oDate = 8
        oDateTime = 9
        oTime = 10
        oSSN = 11
        oPhone = 12
        oZip = 13
        oSignature = 14
        oLastName = 15
        oFirstName = 16
        oAge = 17
        oCaseMNI = 18
        oCaseMPI = 19
        oCaseMLI = 20
        oCaseMVI = 21
        oCaseMBI = 22
        TextInk = 23
        PicInk = 24
        oButton = 25
        oPersonnel = 26
        oMultiLineText = 27
        oInvisible = 28
        oQuery = 29
        oOffense = 30
        oShortList = 31
        oDataList = 32
        oBubble = 33
        oMonthYear = 34
        oCreditCard = 35
        oBarCode = 36
        oICDCode = 37
        oCircle = 38
        oMonthOnly = 39
        oDayOnly = 40
        oYearOnly = 41
        oStreetName = 42
        oBusinessName = 43
        oWrapText = 44
        oFootNote = 45
        oDLNumber = 46
        oHeight = 47
        oLicensePlate = 48
        oDataCombo = 49
        oPhotoNumber = 50
        oCurrency = 51
        oHyperlink = 52
        oRegionLink = 53
        oMergeParagraph = 54
        oRichText = 55
        oTreeList = 56
        oPage = 57
        oBarCodeLabel = 58
        oCheckBox = 59
        oRadioButton = 60
        oCircleRadioButton = 61
        oTextbox = 62
        olabel = 63
        oTextblock = 64
        oCharDialog = 65
        oDatePicker = 66
        oPhoneNumber = 67
        oSocialSecurity = 68
        oUserDefined = 69
        oTimeField = 70
        oZipCode = 71
        oNumSort = 72
        oLineMultiChoice = 73
        osingleMultiChoice = 74
        oListBox = 75
        oMultiSelect = 76
        oTickBox = 77
        oSStateBox = 78
        oText_Numeric = 79
        oText_Float = 80
        oText_OD = 81
        oText_Bizarre = 82
        oText_Money = 83
        oText_Phone = 84
        oText_Paragraph = 85
        oText_Time = 86
        oHollowCircle = 87
        oImage = 88
        oText = 89
        oType13 = 90
        oHTMLImage = 91
        oCircledText = 92
    End Enum
    ''' <summary>
    ''' Members take implicit values 0 to 11 in declaration order, so inserting one in the middle
    ''' shifts the value of every later member.
    ''' </summary>
    Public Enum eOrientation
        oHorizontal
        oBottomToTop
        oTopToBottom
        oRotate
        oStacked
        oStretchToFit
        oVariableSpaces
        Horizontal
        CounterClockwise
        CounterClockwiseHorizontal
        Vertical
        Upside_down
    End Enum
    ''' <summary>
    ''' Implicit values from 0; tLine.oStyle holds one of these.
    ''' </summary>
    Public Enum eLineStyle
        Solid
        Dash
        Dot
        DashDot
        DashDotDot
        Custom
    End Enum
    ''' <summary>
    ''' tRectangle.Shape holds one of these; implicit values start at 0 with Rectangle.
    ''' </summary>
    Public Enum eShape
        Rectangle
        Polygon
        PolyLine
        Star
        Oval
        RoundRect
        Ellipse
    End Enum

    ''' <summary>
    ''' ComVisible(False) keeps these structures out of what COM clients see of the assembly, while
    ''' .NET callers still use them as ordinary Public types.
    ''' </summary>
    <System.Runtime.InteropServices.ComVisible(False)> _
    Public Structure tApproval
        Public SelectSupervisor As String
        Public ConnectionString As String
        Public TableName As String
        Public TablePK As String
        Public UpdateString As String
        Public SelectString As String
    End Structure
    <System.Runtime.InteropServices.ComVisible(False)> _
    Public Structure tCombElement
        Public x As Single
        Public w As Single
        Public text As String
        Public maxChar As Integer
        Public BDWidth As Single
        Public BorderType As Integer
    End Structure
    ''' <summary>
    ''' Fields declared with Dim inside a Structure are Public, so these are as accessible as the
    ''' Public fields of the other structures; RectF below uses the same form.
    ''' </summary>
    <System.Runtime.InteropServices.ComVisible(False)> _
    Public Structure tCompany
        Dim Name As String
        Dim Addr1 As String
        Dim CityStateZip As String
        Dim Phone As String
        Dim Fax As String
        Dim Email As String
        Dim WebSite As String
    End Structure
    <System.Runtime.InteropServices.ComVisible(False)> _
    Public Structure tCustomer
        Public EditSequence As String
        Public Name As String
        Public FullName As String
        Public IsActive As Boolean
        Public CompanyName As String
        Public Salutation As String
        Public FirstName As String
        Public MiddleName As String
        Public LastName As String
        Public ListID As String

        Public BillAddress1 As String
        Public BillAddress2 As String
        Public BillAddress3 As String
        Public BillAddressCity As String
        Public BillAddressState As String
        Public BillAddressPostalCode As String
        Public BillAddressCountry As String
        Public BillAddressNote As String

        Public ShipAddress1 As String
        Public ShipAddress2 As String
        Public ShipAddress3 As String
        Public ShipAddressCity As String
        Public ShipAddressState As String
        Public ShipAddressPostalCode As String
        Public ShipAddressCountry As String
        Public ShipAddressNote As String

        Public Phone As String
        Public AltPhone As String
        Public Fax As String
        Public Email As String
        Public Contact As String
        Public AltContact As String
        Public Balance As String
        Public TotalBalance As String
        Public CustomerType As String
        Public SalesRep As String
        Public OpenBalance As String
        Public OpenBalanceDate As String
        Public SalesTaxCode As String
        Public ItemSalesTaxCode As String
        Public ResaleNumber As String
        Public AccountNumber As String
        Public CreditLimit As String
        Public PreferredPaymentMethod As String
        Public CreditCardNumber As String
        Public ExpirationMonth As String
        Public ExpirationYear As String
        Public NameOnCard As String
        Public CreditCardAddress As String
        Public CreditCardPostalCode As String

        Public JobStatus As String
        Public JobStartDate As String
        Public JobProjectedEndDate As String
        Public JobEndDate As String
        Public JobDesc As String
        Public JobType As String
        Public Notes As String
        Public PriceLevel As String
        Public Terms As String

    End Structure

    ''' <summary>
    ''' InvoiceLine is Nothing in a new instance until the array is sized with ReDim or assigned, as
    ''' are tInvoice.InvoiceLine and tPurchaseOrder.POLine.
    ''' </summary>
    <System.Runtime.InteropServices.ComVisible(False)> _
    Public Structure tEstimate
        Public CustomerJob As String
        Public Classification As String
        Public Account As String
        Public Template As String
        Public InvoiceDate As String
        Public InvoiceNumber As String
        Public BillAddress1 As String
        Public BillAddress2 As String
        Public BillAddress3 As String
        Public BillAddressCity As String
        Public BillAddressState As String
        Public BillAddressPostalCode As String
        Public BillAddressCountry As String
        Public BillAddressNote As String

        Public ShipAddress1 As String
        Public ShipAddress2 As String
        Public ShipAddress3 As String
        Public ShipAddressCity As String
        Public ShipAddressState As String
        Public ShipAddressPostalCode As String
        Public ShipAddressCountry As String
        Public ShipAddressNote As String
        Public IsPending As Boolean
        Public PONumber As String
        Public Terms As String
        Public DueDate As String
        Public SalesRep As String
        Public FOB As String
        Public ShipDate As String
        Public ShipMethod As String
        Public SalesTax As String
        Public CustomerMessage As String
        Public IsToBePrinted As Boolean
        Public IsToBeEmailed As Boolean
        Public CustomerSalesTaxCode As String
        Public InvoiceLine() As tInvoiceLine
        Public Payment As String
        Public InvoiceID As String
        Public Memo As String
    End Structure


    ''' <summary>
    ''' Per-field record of the form; this class reads and writes sText, Alias, oControlType,
    ''' Factoid, ImportExport and LockedField on elements of frmxml.aFillText.
    ''' </summary>
    <System.Runtime.InteropServices.ComVisible(False)> _
    Public Structure tFillText
        Public rect As RectangleF
        Public [Alias] As String

        Public sName As String

        Public hAlign As StringAlignment
        Public vAlign As StringAlignment
        Public iFontSize As Integer
        Public sNodeFont As String
        Public iFontstyle As FontStyle
        Public sText As String
        Public RadioGroup As String
        Public oControlType As eControlType
        Public sCode As String
        Public bDirty As Boolean
        Public sOrigVal As String
        Public MaxLen As Integer
        Public Minimum As Integer
        Public Maximum As Integer
        Public MustBeFuture As Boolean
        Public MustBePast As Boolean
        Public ViewText As Boolean
        Public ViewCode As Boolean
        Public FormCode As Boolean
        Public FormText As Boolean
        Public LockedField As Boolean
        Public SignatureLockBinder As Boolean
        Public SignatureLockPage As Boolean
        Public SignatureAdminUnLock As Boolean
        Public SignatureCanUnLock As Boolean
        Public CopyData As Boolean
        Public EnableOtherText As Boolean
        Public DefaultCode As String
        Public DefaultText As String
        Public Factoid As String
        Public Pisklist_ErrorMessage As String
        Public bDBText As Boolean
        Public iTabIndex As Integer
        Public iNextControlIndex As Integer
        Public iFontIndex As Integer
        Public TableIndex As Integer
        Public FieldIndex As Integer
        Public RowIndex As Integer
        Public oCombElement() As tCombElement
        Public MultiSelect As Boolean
        Public isComb As Integer
        Public bSaved As Boolean
        Public inkIndex As Integer
        Public MasterTableIndex As Integer
        Public bDeleted As Boolean
        Public BuddyIndex As Integer
        Public ValueFromIndex As Integer
        Public Required As Boolean
        Public sValidation As String
        Public sFormula As String
        Public sQuery As String
        Public sLookupForm As String
        Public HasInk As Integer
        Public Code1Index As Integer
        Public Code2Index As Integer
        Public TextIndex As Integer
        Public WrapText As Boolean
        Public Confidence As Integer
        Public Alternates As String

        Public DoNotPrint As Boolean
        Public BackColorChanged As Boolean
        Public ForeColorChanged As Boolean
        Public BackColor As Integer
        Public ForeColor As Integer
        Public OriginalMergeWidth As Single
        Public ImportExport As Boolean

        Public ThreeD As Boolean

        Public bHidden As Boolean

        Public Transparent As Boolean
        Public DisableShortcuts As Boolean

        Public Coerce As Boolean

        Public Permissions As Integer
    End Structure

    ''' <summary>
    ''' Image is a reference-type field, so copying a tImage copies the reference and both copies
    ''' share one picture object.
    ''' </summary>
    <System.Runtime.InteropServices.ComVisible(False)> _
    Public Structure tImage
        Public rect As RectangleF
        Public x As Single
        Public y As Single
        Public w As Single
        Public h As Single
        Public Image As System.Drawing.Image
        Public Dynamic As Boolean
        Public PictureTableID As String
        Public bStretch As Boolean
        Public bAutoAdd As Boolean
        Public bDeleted As Boolean
        Public AutoDirectory As String
        Public DoNotPrint As Boolean

        Public bTile As Boolean

        Public bHidden As Boolean
        Public FileName As String

    End Structure

    <System.Runtime.InteropServices.ComVisible(False)> _
    Public Structure tInvoice
        Public CustomerJob As String
        Public Classification As String
        Public Account As String
        Public Template As String
        Public InvoiceDate As String
        Public InvoiceNumber As String
        Public BillAddress1 As String
        Public BillAddress2 As String
        Public BillAddress3 As String
        Public BillAddressCity As String
        Public BillAddressState As String
        Public BillAddressPostalCode As String
        Public BillAddressCountry As String
        Public BillAddressNote As String

        Public ShipAddress1 As String
        Public ShipAddress2 As String
        Public ShipAddress3 As String
        Public ShipAddressCity As String
        Public ShipAddressState As String
        Public ShipAddressPostalCode As String
        Public ShipAddressCountry As String
        Public ShipAddressNote As String
        Public IsPending As Boolean
        Public Other As String

        Public PONumber As String
        Public TxnDate As String
        Public Terms As String
        Public DueDate As String
        Public SalesRep As String
        Public FOB As String
        Public ShipDate As String
        Public ShipMethod As String
        Public SalesTax As String
        Public CustomerMessage As String
        Public IsToBePrinted As Boolean
        Public IsToBeEmailed As Boolean
        Public CustomerSalesTaxCode As String
        Public InvoiceLine() As tInvoiceLine
        Public Payment As String
        Public InvoiceID As String
        Public Memo As String
    End Structure

    <System.Runtime.InteropServices.ComVisible(False)> _
    Public Structure tInvoiceLine
        Public FullName As String
        Public Desc As String
        Public Quantity As String
        Public UnitOfMeasure As String
        Public Rate As String
        Public Classification As String
        Public Amount As String
        Public ServiceDate As String
        Public SalesTax As String
        Public OrderLink As String
        Public ListID As String
    End Structure

    <System.Runtime.InteropServices.ComVisible(False)> _
    Public Structure tLine
        Public x As Single
        Public y As Single
        Public x2 As Single
        Public y2 As Single
        Public BDWidth As Single
        Public iGrey As Integer
        Public bdcolor As Integer
        Public oStyle As eLineStyle

        Public bDeleted As Boolean
        Public DoNotPrint As Boolean

        Public bHidden As Boolean
    End Structure

    <System.Runtime.InteropServices.ComVisible(False)> _
    Public Structure tPOLine
        Public FullName As String
        Public ManufacturerPartNumber As String
        Public Desc As String
        Public Quantity As String
        Public UnitOfMeasure As String
        Public Rate As String
        Public ClassRef As String
        Public CustomerRef As String
        Public Amount As String
        Public ServiceDate As String
        Public Other1 As String
        Public Other2 As String
    End Structure
    <System.Runtime.InteropServices.ComVisible(False)> _
    Public Structure tPurchaseOrder
        Public VendorRef As String
        Public ClassRef As String
        Public ShipToEntityRef As String
        Public TxnDate As String
        Public RefNumber As String
        Public TxnId As String
        Public VendorAddress1 As String
        Public VendorAddress2 As String
        Public VendorAddress3 As String
        Public VendorAddressCity As String
        Public VendorAddressState As String
        Public VendorAddressPostalCode As String
        Public VendorAddressCountry As String
        Public VendorAddressNote As String
        Public ShipAddress1 As String
        Public ShipAddress2 As String
        Public ShipAddress3 As String
        Public ShipAddressCity As String
        Public ShipAddressState As String
        Public ShipAddressPostalCode As String
        Public ShipAddressCountry As String
        Public ShipAddressNote As String
        Public TemplateRef As String
        Public TermsRef As String
        Public DueDate As String
        Public ExpectedDate As String
        Public ShipMethodRef As String
        Public FOB As String
        Public Memo As String
        Public VendorMessage As String
        Public IsToBePrinted As Boolean
        Public IsToBeEmailed As Boolean
        Public Other1 As String
        Public Other2 As String
        Public POLine() As tPOLine

    End Structure

    <System.Runtime.InteropServices.ComVisible(False)> _
    Public Structure tRectangle
        Public x As Single
        Public y As Single
        Public w As Single
        Public h As Single
        Public BDWidth As Single
        Public bgcolor As Integer
        Public bdcolor As Integer
        Public bDeleted As Boolean
        Public sPolyPoints As String
        Public pts() As PointF
        Public Shape As eShape

        Public Filled As Boolean
        Public DoNotPrint As Boolean
        Public bHidden As Boolean
    End Structure
    <System.Runtime.InteropServices.ComVisible(False)> _
    Public Structure RectF
        Dim x As Single
        Dim y As Single
        Dim Height As Single
        Dim Width As Single
    End Structure

    <System.Runtime.InteropServices.ComVisible(False)> _
    Public Structure tShape
        Public rect As RectangleF
        Public ShapeType As Integer
        Public bHidden As Boolean

    End Structure


    ''' <summary>
    ''' iFontSize is Single here but Integer in tFillText, so a value copied from a label to a field
    ''' loses any fractional part on conversion.
    ''' </summary>
    <System.Runtime.InteropServices.ComVisible(False)> _
    Public Structure tTextLabel
        Public rect As RectangleF
        Public x As Single
        Public y As Single
        Public w As Single
        Public h As Single
        Public sName As String
        Public hAlign As StringAlignment
        Public vAlign As StringAlignment
        Public iFontSize As Single
        Public sNodeFont As String
        Public iFontstyle As FontStyle
        Public sText As String
        Public oOrientation As eOrientation
        Public iFontIndex As Integer
        Public RotationAngle As Integer
        Public bDeleted As Boolean
        Public sFontColor As String
        Public iColor As Integer
        Public DoNotPrint As Boolean
        Public bHidden As Boolean
        Public VariableSpaces As Boolean
    End Structure

    <System.Runtime.InteropServices.ComVisible(False)> _
    Public Structure tVendor
        Public ListId As String
        Public FullName As String
        Public Name As String
        Public IsActive As Boolean
        Public CompanyName As String
        Public Salutation As String
        Public FirstName As String
        Public MiddleName As String
        Public LastName As String
        Public NameOnCheck As String
        Public VendorTypeRef As String
        Public Address1 As String
        Public Address2 As String
        Public Address3 As String
        Public AddressCity As String
        Public AddressState As String
        Public AddressPostalCode As String
        Public AddressCountry As String
        Public AddressNote As String
        Public Phone As String
        Public AltPhone As String
        Public Fax As String
        Public Email As String
        Public Contact As String
        Public AltContact As String
        Public Balance As String
        Public TotalBalance As String
        Public OpenBalance As String
        Public OpenBalanceDate As String
        Public CreditLimit As String
        Public IsVendorEligibleFor1099 As String
        Public VendorTaxIdent As String
        Public AccountNumber As String
        Public Notes As String
        Public TermsRef As String

    End Structure
End Class
