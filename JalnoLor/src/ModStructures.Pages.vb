' Turns query results into tree nodes and opens data-entry page forms, and also parses address and
' name strings and measures ink-edit areas. FillNodeWithSQL reads columns by position, and their
' meaning depends on the node type passed in. OpenCasePage and OpenBinderPage either reuse an open
' MDI child for the page or build one from the page type's XML template, creating a Page row when
' the id is not positive. Both leave the module's frmxml pointing at the form they show, and
' FindInkEditBounds works on frmxml, so it applies to whichever form was opened last. Option
' Compare Text makes plain string comparisons here case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On
Partial Module ModStructures
    ''' <summary>
    ''' Client object whose MDIForm hosts the page forms; both page-opening functions use it to hide
    ''' drawing panels and to find or create children.
    ''' </summary>
    Public ABC As ClientAssembly
    ''' <summary>
    ''' Adds one child node per row of sSQL under PNode. Column 0 is the key and column 1 the
    ''' display text; later columns depend on oNodetype. Rows under a personnel node are sorted into
    ''' three label nodes created first.
    ''' </summary>
    Public Sub FillNodeWithSQL(ByVal sSQL As String, ByVal PNode As TreeNode, ByVal oNodetype As ClientAssembly.NodeType)
        Dim oDatatable As New DataTable
        Dim NewNode As TreeNode
        Dim AssignedNode As New TreeNode
        Dim CurrentNode As New TreeNode
        Dim FYINode As New TreeNode
        Dim i As Integer
        Dim PTag As New NodeInfo
        Dim NewTag As New NodeInfo
        Dim ParentNode As TreeNode
        Dim ParentTag As New NodeInfo
        Dim iFYIType As Integer
        Dim IsDuplicate As Boolean
        Dim sStatus As String
        Dim iImage As Integer

        ' PNode.Tag must hold a NodeInfo; its FolderID, FPageTypeID and NodeType are read for
        ' every row.
        PTag = CType(PNode.Tag, NodeInfo)
        oDatatable = DBLink.GetDataTable(sSQL)

        ' A personnel parent gets three blue label children carrying the parent's PK, so rows can
        ' later be filed under Assigned, Current Work Queue or FYI.
        If PTag.NodeType = ClientAssembly.NodeType.oPersonnel Then
            Dim uTag As New NodeInfo
            uTag.NodeType = ClientAssembly.NodeType.oAssignedLabel
            uTag.PK = PTag.PK
            AssignedNode.Text = "Assigned"
            AssignedNode.Tag = uTag
            AssignedNode.ForeColor = System.Drawing.Color.Blue
            PNode.Nodes.Add(AssignedNode)

            uTag.NodeType = ClientAssembly.NodeType.oCurrentlabel
            uTag.PK = PTag.PK
            CurrentNode.Text = "Current Work Queue"
            CurrentNode.Tag = uTag
            CurrentNode.ForeColor = System.Drawing.Color.Blue
            PNode.Nodes.Add(CurrentNode)

            uTag.NodeType = ClientAssembly.NodeType.oFYILabel
            FYINode.Text = "FYI"
            FYINode.Tag = uTag
            FYINode.ForeColor = System.Drawing.Color.Blue
            PNode.Nodes.Add(FYINode)
        End If

        ' An empty result adds nothing beyond the labels above.
        For i = 0 To oDatatable.Rows.Count - 1
            NewNode = New TreeNode
            IsDuplicate = False
            ' Column 0 becomes the key; it is converted to text so it can be compared with
            ' ancestor keys below.
            NewTag.PK = CType(oDatatable.Rows(i).Item(0), String)
            NewTag.NodeType = oNodetype
            ' Children inherit the parent's FolderID by default; a folder row replaces it with its
            ' own PK so its descendants carry it down.
            NewTag.FolderID = PTag.FolderID
            ' Each node type sets the status suffix and the image index, and reads column 2 in its
            ' own way: a type id for folders, binders, pages and links, and status text for the
            ' person-like types.
            Select Case oNodetype
                Case ClientAssembly.NodeType.oFolder
                    sStatus = ""
                    NewTag.IDType = oDatatable.Rows(i).Item(2)
                    NewTag.FolderID = NewTag.PK
                    iImage = oDatatable.Rows(i).Item(2)
                    iImage = FolderImage(iImage)
                    ' A fourth column is optional; it picks the label bucket under a personnel
                    ' parent, and without it the row goes to the Current Work Queue.
                    If oDatatable.Columns.Count > 3 Then
                        iFYIType = CType(oDatatable.Rows(i).Item(3), Integer)
                    Else
                        iFYIType = 0
                    End If
                Case ClientAssembly.NodeType.oBinder
                    sStatus = ""
                    NewTag.IDType = oDatatable.Rows(i).Item(2)
                    iImage = oDatatable.Rows(i).Item(2)
                    iImage = BinderImage(iImage)
                    NewTag.FPageTypeID = PTag.FPageTypeID
                    ' Columns 3 and 4 may be missing from the query; any failure reading them
                    ' leaves the back page type and page id unset and the row is still added.
                    Try
                        NewTag.BPageTypeID = CType(oDatatable.Rows(i).Item(3), String)
                        NewTag.FBPageID = CType(oDatatable.Rows(i).Item(4), String)
                    Catch e As Exception
                    End Try
                Case ClientAssembly.NodeType.oPage
                    sStatus = ""
                    NewTag.IDType = oDatatable.Rows(i).Item(2)
                    Try
                        ' Column 3 codes 1 through 7 each map to a fixed image index; any other
                        ' value, or a value that cannot be converted, gets image 11.
                        Select Case CInt(oDatatable.Rows(i).Item(3))
                            Case 1
                                iImage = 122
                            Case 2
                                iImage = 123
                            Case 3
                                iImage = 120
                            Case 4
                                iImage = 121
                            Case 5
                                iImage = 118
                            Case 6
                                iImage = 119
                            Case 7
                                iImage = 117
                            Case Else
                                iImage = 11
                        End Select
                    Catch
                        iImage = 11
                    End Try
                Case ClientAssembly.NodeType.oPersonnel
                    ' Concatenating with "" turns a null column into an empty string, so no status
                    ' brackets are added for it.
                    sStatus = oDatatable.Rows(i).Item(2) & ""
                    iImage = 106
                Case ClientAssembly.NodeType.oUser
                    sStatus = oDatatable.Rows(i).Item(2) & ""
                    iImage = 112
                Case ClientAssembly.NodeType.oAddress_Delphi
                    sStatus = oDatatable.Rows(i).Item(2) & ""
                    iImage = 22
                Case ClientAssembly.NodeType.oDESCKTPFile
                    sStatus = oDatatable.Rows(i).Item(2) & ""
                    iImage = 21
                Case ClientAssembly.NodeType.oASDA
                    sStatus = oDatatable.Rows(i).Item(2) & ""
                    iImage = 107
                Case ClientAssembly.NodeType.oPersonnel_Defencelink
                    Try
                        sStatus = ""
                        ' Counts above zero are added to the status, e.g. working 3 and assigned 0
                        ' gives " Working: 3 ". A null or non-numeric count clears the whole
                        ' status.
                        If oDatatable.Rows(i).Item(3) > 0 Then sStatus = " Working: " & oDatatable.Rows(i).Item(3) & " "
                        If oDatatable.Rows(i).Item(2) > 0 Then sStatus = sStatus & " Assigned: " & oDatatable.Rows(i).Item(2) & " "
                    Catch
                        sStatus = ""
                    End Try
                    iImage = 87
                Case ClientAssembly.NodeType.oASDALab, ClientAssembly.NodeType.oJobActionCodes
                    sStatus = ""
                    iImage = 60
                Case ClientAssembly.NodeType.oLink
                    sStatus = ""
                    NewTag.IDType = oDatatable.Rows(i).Item(2)
                    iImage = 126
                    ' Column 3 is always read for links; column 4, when present, is checked for
                    ' file extensions, and ".html" is tested last, so it wins if both appear.
                    NewTag.BlobID = oDatatable.Rows(i).Item(3)
                    If oDatatable.Columns.Count > 4 Then
                        NewTag.sExtra = oDatatable.Rows(i).Item(4)
                        If InStr(NewTag.sExtra, ".pdf", CompareMethod.Text) > 0 Then iImage = 128
                        If InStr(NewTag.sExtra, ".html", CompareMethod.Text) > 0 Then iImage = 127
                    End If
            End Select
            ' Non-empty status is bracketed and appended, e.g. "Jones" with status "Active"
            ' displays as "Jones ( Active ) ".
            If Len(sStatus) > 0 Then sStatus = " ( " & sStatus & " ) "
            NewNode.Text = oDatatable.Rows(i).Item(1) & sStatus
            NewNode.ImageIndex = iImage
            NewNode.SelectedImageIndex = iImage
            ' The node's text followed by a path separator appearing in the parent's FullPath is a
            ' quick sign that the same item may be an ancestor. For example, the path
            ' "Cases\Smith\Docs" and the text "Smith" trigger the ancestor walk.
            If InStr(PNode.FullPath, NewNode.Text & "\", CompareMethod.Text) > 0 Then

                ParentTag = New NodeInfo
                ParentNode = New TreeNode
                ParentNode = PNode
                ' Walks up from PNode's parent to the root and compares key and node type with
                ' each ancestor's tag, since matching text alone does not prove the same record.
                Do While Not ParentNode.Parent Is Nothing
                    ParentNode = ParentNode.Parent
                    ParentTag = CType(ParentNode.Tag, NodeInfo)
                    If NewTag.PK = ParentTag.PK And NewTag.NodeType = ParentTag.NodeType Then
                        IsDuplicate = True
                        Exit Do
                    End If
                Loop
                If IsDuplicate = True Then
                    ' A confirmed repeat keeps its key but is retyped as oDuplicate and greyed.
                    NewTag.NodeType = ClientAssembly.NodeType.oDuplicate
                    NewNode.ForeColor = System.Drawing.Color.Gray
                End If
                ParentTag = New NodeInfo
                ParentNode = Nothing
            End If

            NewNode.Tag = NewTag
            ' Duplicates are left out only in the tree named "tvToPrint"; in any other tree they
            ' are still added.
            If IsDuplicate = False Or PNode.TreeView.Name <> "tvToPrint" Then
                If PTag.NodeType = ClientAssembly.NodeType.oPersonnel Then
                    ' Under a personnel parent, bucket 0 goes to Current Work Queue, 1 to Assigned
                    ' and 2 to FYI; any other value adds no node.
                    Select Case iFYIType
                        Case 0
                            NewNode.ForeColor = System.Drawing.Color.Blue
                            CurrentNode.Nodes.Add(NewNode)
                        Case 1
                            NewNode.ForeColor = System.Drawing.Color.Blue
                            AssignedNode.Nodes.Add(NewNode)
                        Case 2
                            NewNode.ForeColor = System.Drawing.Color.Blue
                            FYINode.Nodes.Add(NewNode)
                    End Select
                Else
                    NewNode.ForeColor = System.Drawing.Color.Blue
                    PNode.Nodes.Add(NewNode)
                End If
            End If
            NewNode = Nothing
            ' The next row starts from a blank NodeInfo instead of the one just stored on this
            ' node.
            NewTag = New NodeInfo
        Next i
        sStatus = Nothing
        oDatatable = Nothing
        i = Nothing
        iImage = Nothing
    End Sub
    ''' <summary>
    ''' Shows the case page for a folder and returns its page id. A positive PageID reuses an open
    ''' form or loads saved data; otherwise a new Page row is created and linked to the folder, and
    ''' that new id is returned.
    ''' </summary>
    Public Function OpenCasePage(ByVal PageID As String, ByVal PageTypeID As String, ByVal FolderID As String) As String
        Try
            ' Set first so the early exits below return the PageID that was passed in.
            OpenCasePage = PageID
            ABC.MDIForm.Panel5.Visible = False
            ABC.MDIForm.SplitterShapes.Visible = False
            ABC.MDIForm.tbDrawing.Visible = False
            ' PageID is a string; with Option Strict Off it is converted to a number for this
            ' test.
            If PageID > 0 Then
                Dim frm As Form
                For Each frm In ABC.MDIForm.MdiChildren
                    ' Every MDI child is cast to xmlForm. A match must be active and hold the same
                    ' PageID, and it is maximised and re-inked instead of being loaded again.
                    If CType(frm, xmlForm).Active Then
                        If CType(frm, xmlForm).PageID = PageID Then
                            frm.Hide()
                            frm.WindowState = FormWindowState.Maximized
                            frm.BringToFront()
                            frmxml = CType(frm, xmlForm)
                            frmxml.SetupInkCollector()
                            frmxml.InkMode = frmxml.InkMode
                            frm.Show()
                            Exit Function
                        End If
                    End If
                Next
            End If

            Dim sSQL As String
            Dim DT As DataTable
            ' The page type supplies the form layout XML and the caption; an inactive or unknown
            ' type ends the call with no form shown.
            sSQL = "Select XMLString,PageName from PageType where Active = 1 and PageTypeID = " & SqlNumber(PageTypeID)
            DT = DBLink.GetDataTable(sSQL)
            Dim sXML As String
            If DT.Rows.Count > 0 Then
                sXML = DT.Rows(0).Item(0)
                ' The blank form is set up and given the template before PageNumber is read below,
                ' because the saved-page query uses the form's PageNumber.
                frmxml = ABC.MDIForm.GetNewBlankForm("")
                frmxml.MdiParent = ABC.MDIForm
                frmxml.SetUpForm()
                frmxml.FolderID = FolderID
                frmxml.ReadXMLT(sXML, False, True)
                frmxml.PageTypeID = PageTypeID
                frmxml.PageID = PageID
                sXML = ""
                frmxml.Text = DT.Rows(0).Item(1) & ""
            Else
                Exit Function
            End If
            'get a page ID
            If PageID > 0 Then
                ' Saved field data is matched by both PageID and the form's PageNumber; an empty
                ' XMLString leaves the template's blank fields.
                sSQL = "Select XMLString, BinderID from Page where Active = 1 and PageID = " & SqlNumber(PageID) & " and PageNumber = " & frmxml.PageNumber
                DT = DBLink.GetDataTable(sSQL)
                If DT.Rows.Count > 0 Then
                    sXML = DT.Rows(0).Item(0) & ""
                    If Len(sXML) > 0 Then
                        frmxml.LoadXMLData(sXML, True)
                        sXML = ""
                    End If
                End If
            Else
                ' A fresh key is allocated before the insert. The page is named after the folder,
                ' or "Detail Page" if no active folder row is found, and gets page number 1.
                PageID = DBLink.NextPK("Page")
                Dim sPageName As String
                sSQL = "Select FolderName from Folder Where Active = 1 and FolderID = " & SqlNumber(FolderID)
                Dim DTFolder As DataTable
                DTFolder = DBLink.GetDataTable(sSQL)
                Try
                    sPageName = DTFolder.Rows(0).Item(0) & ""
                Catch ex As Exception
                    sPageName = "Detail Page"
                End Try
                ' Single quotes in the name are doubled so the name stays one SQL string literal.
                sSQL = "Insert into Page (PageID, Active, PageName, PageTypeID, PageNumber) Values (" & SqlNumber(PageID) & ",1,'" & Replace(sPageName, "'", "''") & "'," & SqlNumber(PageTypeID) & ",1)"
                DBLink.InsertData(sSQL)
                ' The folder row is pointed at the new page, so a later call can pass this id and
                ' take the positive-PageID path.
                sSQL = "Update Folder set PageID = " & SqlNumber(PageID) & " Where FolderID = " & SqlNumber(FolderID)
                DBLink.UpdateData(sSQL, False)
            End If
            ' Case pages use the folder as their key. The three data calls run in this order
            ' before Show, so the form is filled before it appears.
            frmxml.PKID = FolderID
            frmxml.PageID = PageID
            frmxml.GetDBDataAlways()
            frmxml.GetDBData()
            frmxml.PrefillData()
            frmxml.Show()
        Catch ex As Exception
        End Try
        OpenCasePage = PageID
    End Function
    ''' <summary>
    ''' Binder version of OpenCasePage: the binder is the form's key, the new page is named after
    ''' the binder, and exceptions reach the caller instead of being caught here.
    ''' </summary>
    Public Function OpenBinderPage(ByVal PageID As String, ByVal PageTypeID As String, ByVal FolderID As String, ByVal BinderID As String) As String
        Try
            OpenBinderPage = PageID
            ABC.MDIForm.Panel5.Visible = False
            ABC.MDIForm.SplitterShapes.Visible = False
            ABC.MDIForm.tbDrawing.Visible = False
            If PageID > 0 Then
                Dim frm As Form
                For Each frm In ABC.MDIForm.MdiChildren
                    If CType(frm, xmlForm).Active Then
                        If CType(frm, xmlForm).PageID = PageID Then
                            frm.Hide()
                            frm.WindowState = FormWindowState.Maximized
                            frm.BringToFront()
                            frmxml = CType(frm, xmlForm)
                            frmxml.SetupInkCollector()
                            frmxml.InkMode = frmxml.InkMode
                            frm.Show()
                            Exit Function
                        End If
                    End If
                Next
            End If
            Dim sSQL As String
            Dim DT As DataTable
            sSQL = "Select XMLString,PageName from PageType where Active = 1 and PageTypeID = " & SqlNumber(PageTypeID)
            DT = DBLink.GetDataTable(sSQL)
            Dim sXML As String
            If DT.Rows.Count > 0 Then
                sXML = DT.Rows(0).Item(0)
                frmxml = ABC.MDIForm.GetNewBlankForm("")
                frmxml.MdiParent = ABC.MDIForm
                frmxml.SetUpForm()
                frmxml.FolderID = FolderID
                frmxml.ReadXMLT(sXML, False, True)
                frmxml.PageTypeID = PageTypeID
                frmxml.PageID = PageID
                sXML = ""
                frmxml.Text = DT.Rows(0).Item(1) & ""
            Else
                Exit Function
            End If
            ' PKID, BinderID and FolderID are set after the template load and before any data is
            ' read, so the loads below see the binder context.
            frmxml.PKID = BinderID
            frmxml.BinderID = BinderID
            frmxml.FolderID = FolderID
            'get a page ID
            If PageID > 0 Then
                ' Unlike the case page, this lookup does not filter by PageNumber.
                sSQL = "Select XMLString, BinderID from Page where Active = 1 and PageID = " & SqlNumber(PageID)
                DT = DBLink.GetDataTable(sSQL)
                If DT.Rows.Count > 0 Then
                    sXML = DT.Rows(0).Item(0) & ""
                    If Len(sXML) > 0 Then
                        frmxml.LoadXMLData(sXML, True)
                        sXML = ""
                    End If
                End If
            Else
                PageID = DBLink.NextPK("Page")
                Dim sPageName As String
                sSQL = "Select BinderName from Binder Where Active = 1 and BinderID = " & SqlNumber(BinderID)
                Dim DTFolder As DataTable
                DTFolder = DBLink.GetDataTable(sSQL)
                Try
                    sPageName = DTFolder.Rows(0).Item(0) & ""
                Catch ex As Exception
                    sPageName = "Detail Page"
                End Try
                sSQL = "Insert into Page (PageID, Active, PageName, PageTypeID, PageNumber) Values (" & SqlNumber(PageID) & ",1,'" & Replace(sPageName, "'", "''") & "'," & SqlNumber(PageTypeID) & ",1)"
                DBLink.InsertData(sSQL)
                ' The binder records both its new page and the page type, keeping the two in step
                ' for later opens.
                sSQL = "Update Binder set PageID = " & SqlNumber(PageID) & ", PageTypeID = " & SqlNumber(PageTypeID) & " Where BinderID = " & SqlNumber(BinderID)
                DBLink.UpdateData(sSQL, False)
            End If
            frmxml.PageID = PageID
            frmxml.GetDBDataAlways()
            frmxml.GetDBData()
            frmxml.PrefillData()
            frmxml.Show()
        Catch ex As Exception
            Throw
        End Try
        OpenBinderPage = PageID
    End Function
    'common functions
    Public Sub ParseMLI(ByVal sValue As String, ByRef sNumber As String, ByRef sPrefix As String, ByRef sStreet As String, ByRef sType As String)
        Dim aValue() As String
        Dim DTPicklist As New DataTable
        Dim sSQL As String
        ' The loop runs again only when a two-word value starts with digits joined to letters. The
        ' digits are split off, so "12abc def" becomes "12 abc def" and is parsed on the next pass
        ' as three words.
        While True
            aValue = Split(sValue, " ")
            sNumber = ""
            sPrefix = ""
            sStreet = ""
            sType = ""

            ' Split uses single spaces, so the upper bound is the word count minus one; a single
            ' word goes into the street unchanged.
            Select Case UBound(aValue)
                Case 0
                    sNumber = ""
                    sPrefix = ""
                    sStreet = sValue
                    sType = ""
                    Exit Sub
                Case 1
                    Dim sString As String
                    ' Letters l and o, in either case, are read as 1 and 0 before the numeric
                    ' test, so "1O Main" yields number "10" and street "Main".
                    sString = Replace(aValue(0), "l", "1", , , CompareMethod.Text)
                    sString = Replace(sString, "o", "0", , , CompareMethod.Text)
                    If IsNumeric(sString) Then
                        sNumber = sString
                        sStreet = aValue(1)
                        Exit Sub
                    ElseIf IsNumeric(Mid(sValue, 1, 1)) Then
                        Dim idx As Integer
                        idx = 1
                        Do While IsNumeric(Mid(sValue, idx, 1))
                            idx = idx + 1
                        Loop
                        sValue = Mid(sValue, 1, idx - 1) & " " & Mid(sValue, idx)
                    Else
                        ' With two words and no number, the first word is tried as a prefix.
                        ' Failing that, the second is tried as a street type; if neither matches,
                        ' the whole value becomes the street.
                        sSQL = "Select Code1, Displaytext from Picklist where picklistname  = 'Street Prefix' and (code1 = '" & Replace(aValue(0), "'", "''") & "' or Displaytext = '" & Replace(aValue(0), "'", "''") & "')"
                        DTPicklist = DBLink.GetDataTable(sSQL)
                        If DTPicklist.Rows.Count = 0 Then
                            sStreet = aValue(0)
                            sSQL = "Select Code1, Displaytext from Picklist where picklistname  = 'Street TYPE' and (code1 = '" & Replace(aValue(1), "'", "''") & "' or Displaytext = '" & Replace(aValue(1), "'", "''") & "')"
                            DTPicklist = DBLink.GetDataTable(sSQL)
                            If DTPicklist.Rows.Count = 0 Then
                                sStreet = sValue
                            Else
                                sType = DTPicklist.Rows(0).Item(1)
                            End If
                        Else
                            sPrefix = DTPicklist.Rows(0).Item(1)
                            sStreet = aValue(1)
                        End If
                        Exit Sub
                    End If
                Case Else
                    Dim sString As String
                    Dim iIndex, iIndex2, iIndex3 As Integer
                    ' With three or more words, a numeric first word is the number. The next word
                    ' may be a prefix, and the first word after that is always part of the street.
                    sString = Replace(aValue(0), "l", "1", , , CompareMethod.Text)
                    sString = Replace(sString, "o", "0", , , CompareMethod.Text)
                    If IsNumeric(sString) Then
                        sNumber = sString
                        iIndex = 1
                    Else
                        iIndex = 0
                    End If
                    sSQL = "Select Code1, Displaytext from Picklist where picklistname  = 'Street Prefix' and (code1 = '" & Replace(aValue(iIndex), "'", "''") & "' or Displaytext = '" & Replace(aValue(iIndex), "'", "''") & "')"
                    DTPicklist = DBLink.GetDataTable(sSQL)
                    If DTPicklist.Rows.Count = 0 Then
                        sPrefix = ""
                        iIndex2 = iIndex
                    Else
                        sPrefix = DTPicklist.Rows(0).Item(1)
                        iIndex2 = iIndex + 1
                    End If
                    sStreet = aValue(iIndex2)
                    ' Later words are added to the street until one matches a street type. That
                    ' word becomes sType, and any words after it are dropped, e.g. "12 N Main St
                    ' Apt" gives type for "St" and ignores "Apt".
                    For iIndex3 = iIndex2 + 1 To UBound(aValue)
                        sSQL = "Select Code1, Displaytext from Picklist where picklistname  = 'Street TYPE' and (code1 = '" & Replace(aValue(iIndex3), "'", "''") & "' or Displaytext = '" & Replace(aValue(iIndex3), "'", "''") & "')"
                        DTPicklist = DBLink.GetDataTable(sSQL)
                        If DTPicklist.Rows.Count = 0 Then
                            sStreet = sStreet & " " & aValue(iIndex3)
                        Else
                            sType = DTPicklist.Rows(0).Item(1)
                            Exit Sub
                        End If
                    Next
                    Exit Sub
            End Select
        End While

    End Sub
    ''' <summary>
    ''' Splits "Last, First Middle" into parts. Runs of spaces are first reduced to one. Without a
    ''' comma the whole value becomes the last name and the other two are cleared.
    ''' </summary>
    Public Sub ParseMNI(ByVal sValue As String, ByRef sLastName As String, ByRef sFirstname As String, ByRef sMiddlename As String)
        Dim iSpacepos, iSpacepos2 As Integer
        iSpacepos = InStr(1, sValue, "  ", CompareMethod.Text)
        While iSpacepos > 0
            sValue = Replace(sValue, "  ", " ", , , CompareMethod.Text)
            iSpacepos = InStr(1, sValue, "  ", CompareMethod.Text)
        End While
        iSpacepos = InStr(1, sValue, ",", CompareMethod.Text)
        If iSpacepos > 0 Then
            sLastName = Mid(sValue, 1, iSpacepos - 1)
            ' The search starts two characters past the comma to skip the usual space after it. In
            ' "Smith, John Paul" the comma is at 6 and the space found is at 12, so the first name
            ' is "John" and the middle is "Paul".
            iSpacepos2 = InStr(iSpacepos + 2, sValue, " ", CompareMethod.Text)
            If iSpacepos2 > 0 Then 'middlename
                sFirstname = Mid(sValue, iSpacepos + 1, iSpacepos2 - (iSpacepos + 1))
                sFirstname = Trim(sFirstname)
                ' Everything after that space becomes the middle name, so further words stay
                ' together in sMiddlename.
                sMiddlename = Mid(sValue, iSpacepos2 + 1)
                sMiddlename = Trim(sMiddlename)
            Else
                sFirstname = Mid(sValue, iSpacepos + 1)
                sFirstname = Trim(sFirstname)
                sMiddlename = ""
            End If
        Else
            sLastName = sValue
            sFirstname = ""
            sMiddlename = ""
        End If
    End Sub
    ''' <summary>
    ''' Widens the stored ink-edit rectangle for iIndex to cover every multiline field on frmxml
    ''' with that ink index. Existing values are extended, not reset, so a fresh box needs its four
    ''' entries zeroed first.
    ''' </summary>
    Public Sub FindInkEditBounds(ByVal iIndex As Integer)
        Dim I As Integer
        Dim iTabIndex As Integer
        For I = 0 To UBound(frmxml.aFillText)
            If frmxml.aFillText(I).oControlType = ClientAssembly.eControlType.oMultiLineText And frmxml.aFillText(I).inkIndex = iIndex Then
                ' A zero X or Y counts as not yet set and is seeded from the first matching field;
                ' after that only smaller values replace it.
                If frmxml.InkEdit_X(iIndex) = 0 Then
                    frmxml.InkEdit_X(iIndex) = frmxml.aFillText(I).rect.X
                End If
                If frmxml.aFillText(I).rect.X < frmxml.InkEdit_X(iIndex) Then
                    frmxml.InkEdit_X(iIndex) = frmxml.aFillText(I).rect.X
                End If
                If frmxml.InkEdit_Y(iIndex) = 0 Then
                    frmxml.InkEdit_Y(iIndex) = frmxml.aFillText(I).rect.Y
                End If
                If frmxml.aFillText(I).rect.Y < frmxml.InkEdit_Y(iIndex) Then
                    frmxml.InkEdit_Y(iIndex) = frmxml.aFillText(I).rect.Y
                End If

                ' Right and bottom edges only grow: each becomes the largest X plus Width and Y
                ' plus Height seen among matching fields.
                If frmxml.aFillText(I).rect.X + frmxml.aFillText(I).rect.Width > frmxml.InkEdit_X2(iIndex) Then
                    frmxml.InkEdit_X2(iIndex) = frmxml.aFillText(I).rect.X + frmxml.aFillText(I).rect.Width
                End If
                If frmxml.aFillText(I).rect.Y + frmxml.aFillText(I).rect.Height > frmxml.InkEdit_Y2(iIndex) Then
                    frmxml.InkEdit_Y2(iIndex) = frmxml.aFillText(I).rect.Y + frmxml.aFillText(I).rect.Height
                End If
                If iTabIndex = 0 Then
                    iTabIndex = frmxml.aFillText(I).iTabIndex
                    frmxml.LastMultiline(iIndex) = I
                End If
                ' LastMultiline is written when the first field seeds the comparison, and again
                ' whenever a field's tab index is higher than the highest seen so far.
                If iTabIndex < frmxml.aFillText(I).iTabIndex Then
                    iTabIndex = frmxml.aFillText(I).iTabIndex
                    frmxml.LastMultiline(iIndex) = I
                End If
            End If
        Next
    End Sub
    Public Sub SavePicInk()
    End Sub
    ''' <summary>
    ''' Parses the text as a Decimal and writes it back with invariant formatting, so ids put into
    ''' SQL always use a dot as decimal separator; text that is not a number raises an exception.
    ''' </summary>
    Private Function SqlNumber(ByVal sValue As String) As String
        Return CDec(sValue).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
End Module
