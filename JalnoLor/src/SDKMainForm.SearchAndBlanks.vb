' Searches the database for records that match the fields filled in on the current page, and
' attaches blank attachments to tree nodes. SearchForData reads each filled field from
' MYfrmxml.aFillText and builds one WHERE fragment per table in MYfrmxml.aTable. It then folds
' fragments from lookup tables and child tables into the main table's fragment as IN subqueries,
' runs the query and shows the rows under a result node in tvPages. If nothing matches, the search
' runs once more with a leading wildcard. CreateBlankAttachment inserts an Attachment row under a
' case node and mirrors it in the tree.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.XPath
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Outlook
Imports System.Data.SqlClient
Imports System.Drawing
Imports JalnoLor.ModGlobals
Imports JalnoLor.ModStructures
Imports System.Runtime.InteropServices.ComTypes
Imports System.Exception
Imports Rebex.Net

Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, for example
    ''' O'Brien becomes O''Brien. Numeric values that are put in unquoted do not pass through here.
    ''' </summary>
    Private Shared Function EscapeSqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' With noMatch True, text fields use "contains" matching from the first pass. Otherwise they
    ''' use "starts with" matching, and the wider form is tried only after a search finds nothing.
    ''' The sub exits without adding any node when no condition reaches the main table.
    ''' </summary>
    Public Sub SearchForData(Optional ByVal noMatch As Boolean = False)
        Dim sOrderBy, sSelect, sWildcard As String
        Dim dtNick As New System.Data.DataTable
        Dim tableIndex, fieldIndex, whereIndex As Integer
        Dim info As ModStructures.NodeInfo
        Dim searchNodeType As ClientAssembly.NodeType = Nothing
        Dim sFieldName, sNickSQL As String
        Dim sSQL, sSearchInfo, sValue As String
        Dim aWhere() As String
        Dim resultNode As System.Windows.Forms.TreeNode
        Dim sFactoid As String

        ' When noMatch is False, sWildcard stays Nothing, which concatenates as an empty string,
        ' so the LIKE patterns below begin without a wildcard.
        If noMatch Then sWildcard = "%"
        ' Runs once before the loop, so a retry pass reads the same aFillText values as the first
        ' pass.
        MYfrmxml.SaveFilltext(False, False, False)

        ' The loop runs at most twice. Continue Do happens only while sWildcard is empty, and it
        ' sets sWildcard first, so a second zero-row pass falls through to Exit Do.
        Do
            ' Rebuilt on every pass, with one WHERE fragment per table. Slot 0 belongs to the main
            ' table, and only slot 0 ends up in the final query.
            ReDim aWhere(UBound(MYfrmxml.aTable, 1))

            ' The main table picks the select list, the sort order and the node type for the
            ' results. Each select returns an ID, display text, a secondary column and a literal
            ' '23'. MNI adds a fifth column, Sorter, used for ordering.
            Select Case UCase(MYfrmxml.aTable(0).Name)
                Case "BINDER"
                    sSelect = "Select top 1000 BinderID, BinderName, BinderTypeID, BinderTypeID from Binder Where "
                    sOrderBy = " Order by BinderName ASC"
                    searchNodeType = ClientAssembly.NodeType.oBinder
                Case "MBI"
                    sSelect = "Select top 1000 MBIID, Fullname, Business_Phone, '23' from MBI Where "
                    sOrderBy = " Order by Fullname ASC"
                    searchNodeType = ClientAssembly.NodeType.oMBI
                Case "MLI"
                    sSelect = "Select top 1000 MLIID, Fullname, City, '23' from MLI Where "
                    sOrderBy = " Order by FullName ASC"
                    searchNodeType = ClientAssembly.NodeType.oMLI
                Case "MNI"
                    sSelect = "Select top 1000 MNIID, Fullname, SSN, '23', LastName as Sorter from MNI Where "
                    sOrderBy = " Order by Sorter ASC"
                    searchNodeType = ClientAssembly.NodeType.oMNI
                Case "MPI"
                    sSelect = "Select top 1000 MPIID, Fullname,'','23' from MPI Where "
                    sOrderBy = " Order by Fullname ASC"
                    searchNodeType = ClientAssembly.NodeType.oMPI
                Case "MVI"
                    sSelect = "Select top 1000 MVIID, Fullname, '','23' from MVI Where "
                    sOrderBy = " Order by Fullname ASC"
                    searchNodeType = ClientAssembly.NodeType.oMVI
                Case "PERSONNEL"
                    sSelect = "Select top 1000 P.MNIID, MNI.Fullname, '', '23'  from Personnel P, MNI Where MNI.MNIID = P.MNIID and "
                    sOrderBy = " Order by MNI.Fullname ASC"
                    searchNodeType = ClientAssembly.NodeType.oPersonnel
                Case "OFFENSE"
                    sSelect = "Select top 1000 OffenseID, Description, '', '23'  from Offense Where "
                    sOrderBy = " Order by Description ASC"
                    searchNodeType = ClientAssembly.NodeType.oOffense
                Case "ICDCODES"
                    sSelect = "Select top 1000 ICDCodesID, '(' + ICDCode + ')' + DISEASE + '-' +  Category  , ICDCode, '23'  from ICDCodes Where "
                    sOrderBy = " Order by ICDCodesID ASC"
                    searchNodeType = ClientAssembly.NodeType.oICDCode
            End Select

            ' Collects "fieldIndex:value;" pairs, for example "2:Smith;5:Main;", which are stored
            ' on the result node.
            sSearchInfo = ""
            For fieldIndex = 0 To UBound(MYfrmxml.aFillText, 1)
                If Len(MYfrmxml.aFillText(fieldIndex).sText) > 0 Then
                    ' A field whose text is exactly "0" counts as not filled.
                    If Not MYfrmxml.aFillText(fieldIndex).sText = "0" Then
                        whereIndex = MYfrmxml.aFillText(fieldIndex).TableIndex
                        ' Fields with TableIndex -1 belong to no search table and add no
                        ' condition.
                        If whereIndex > -1 Then
                            sFieldName = MYfrmxml.aFillText(fieldIndex).sName
                            sValue = MYfrmxml.aFillText(fieldIndex).sText
                            sValue = Trim(sValue & "")
                            sSearchInfo = sSearchInfo & fieldIndex & ":" & sValue & ";"
                            Select Case MYfrmxml.aFillText(fieldIndex).oControlType
                                Case ClientAssembly.eControlType.oFirstName
                                    ' Looks for a NickNames row whose comma list holds the value
                                    ' in the middle, at the start or at the end. A list with a
                                    ' single entry and no commas matches none of the three
                                    ' patterns.
                                    sNickSQL = "Select NickNames from NickNames where NickNames LIKE '%," & EscapeSqlText(sValue) & ",%' OR  NickNames LIKE '" & EscapeSqlText(sValue) & ",%' OR NickNames LIKE '%," & EscapeSqlText(sValue) & "'"
                                    dtNick = ModGlobals.DBLink.GetDataTable(sNickSQL)
                                    If Len(aWhere(whereIndex)) > 0 Then aWhere(whereIndex) &= " and "
                                    If dtNick.Rows.Count > 0 Then
                                        sValue = dtNick.Rows(0)(0) & ""
                                        sValue = Replace(EscapeSqlText(sValue), ",", "','")
                                        aWhere(whereIndex) &= " FirstName in ('" & sValue & "')"
                                    Else
                                        aWhere(whereIndex) &= " FirstName like '" & EscapeSqlText(sValue) & "%'"
                                    End If
                                Case ClientAssembly.eControlType.oLastName
                                    ' For MNI, the select list is swapped so that Sorter is NULL
                                    ' when LastName exactly equals the typed value. Under SQL
                                    ' Server ascending order, NULLs sort first, so exact surname
                                    ' hits lead the Soundex matches. On other main tables, a
                                    ' last-name field adds no condition.
                                    If MYfrmxml.aTable(0).Name = "MNI" Then
                                        sSelect = "Select top 1000 MNIID, Fullname,SSN, nullif(LastName , '" & EscapeSqlText(sValue) & "') as Sorter from MNI Where "
                                        If Len(aWhere(whereIndex)) > 0 Then aWhere(whereIndex) &= " and "
                                        aWhere(whereIndex) &= " LastNameSoundex = Soundex('" & EscapeSqlText(sValue) & "')"
                                    End If
                                    ' For MBI, the Soundex of the whole Fullname is compared,
                                    ' because that table is matched by full name only.
                                    If MYfrmxml.aTable(0).Name = "MBI" Then
                                        sSelect = "Select top 1000 MBIID, Fullname, Business_Phone, '23' from MBI Where "
                                        If Len(aWhere(whereIndex)) > 0 Then aWhere(whereIndex) &= " and "
                                        aWhere(whereIndex) &= " Soundex(Fullname) = Soundex('" & EscapeSqlText(sValue) & "')"
                                    End If
                                ' Dates and combo values must match exactly as quoted strings. No
                                ' wildcard is used.
                                Case ClientAssembly.eControlType.oDate
                                    If Len(aWhere(whereIndex)) > 0 Then aWhere(whereIndex) &= " and "
                                    aWhere(whereIndex) &= sFieldName & " = '" & EscapeSqlText(sValue) & "'"
                                Case ClientAssembly.eControlType.oCombo
                                    If Len(aWhere(whereIndex)) > 0 Then aWhere(whereIndex) &= " and "
                                    aWhere(whereIndex) &= sFieldName & " = '" & EscapeSqlText(sValue) & "'"
                                ' Check boxes add an unquoted numeric equality. A value that is
                                ' not numeric is dropped without notice.
                                Case ClientAssembly.eControlType.oCheck
                                    If IsNumeric(sValue) Then
                                        If Len(aWhere(whereIndex)) > 0 Then aWhere(whereIndex) &= " and "
                                        aWhere(whereIndex) &= sFieldName & " = " & sValue
                                    End If
                                Case ClientAssembly.eControlType.oRadio
                                    ' Radio buttons compare their stored code, not the displayed
                                    ' text.
                                    sValue = MYfrmxml.aFillText(fieldIndex).sCode
                                    If Len(aWhere(whereIndex)) > 0 Then aWhere(whereIndex) &= " and "
                                    aWhere(whereIndex) &= sFieldName & " = '" & EscapeSqlText(sValue) & "'"
                                Case ClientAssembly.eControlType.oInteger, ClientAssembly.eControlType.oSingle
                                    If IsNumeric(sValue) Then
                                        If Len(aWhere(whereIndex)) > 0 Then aWhere(whereIndex) &= " and "
                                        aWhere(whereIndex) &= sFieldName & " = " & sValue
                                    End If
                                Case ClientAssembly.eControlType.oCaseMNI _
                                , ClientAssembly.eControlType.oCaseMPI _
                                , ClientAssembly.eControlType.oCaseMLI _
                                , ClientAssembly.eControlType.oCaseMVI _
                                , ClientAssembly.eControlType.oCaseMBI _
                                , ClientAssembly.eControlType.oPersonnel _
                                , ClientAssembly.eControlType.oOffense _
                                , ClientAssembly.eControlType.oICDCode
                                    ' Lookup controls filter by the key of the chosen record
                                    ' (sCode), not by the visible text. A key that is not numeric
                                    ' adds nothing here, and the second pass below handles that
                                    ' case.
                                    sValue = MYfrmxml.aFillText(fieldIndex).sCode
                                    If IsNumeric(sValue) Then
                                        If Len(aWhere(whereIndex)) > 0 Then aWhere(whereIndex) &= " and "
                                        aWhere(whereIndex) &= sFieldName & " = " & sValue
                                    End If
                                Case ClientAssembly.eControlType.oText_Plain _
                                , ClientAssembly.eControlType.oText_Title _
                                , ClientAssembly.eControlType.oText_Caps
                                    sFactoid = MYfrmxml.aFillText(fieldIndex).Factoid
                                    ' Plain text fields tagged as a given name or surname get the
                                    ' same nickname and Soundex handling as dedicated name
                                    ' controls.
                                    If sFactoid = "(!IS_PERSONALNAME_GIVENNAME)" Then
                                        sValue = Trim(sValue)
                                        sNickSQL = "Select NickNames from NickNames where NickNames LIKE '%," & EscapeSqlText(sValue) & ",%' OR  NickNames LIKE '" & EscapeSqlText(sValue) & ",%' OR NickNames LIKE '%," & EscapeSqlText(sValue) & "'"
                                        dtNick = ModGlobals.DBLink.GetDataTable(sNickSQL)
                                        If Len(aWhere(whereIndex)) > 0 Then aWhere(whereIndex) &= " and "
                                        If dtNick.Rows.Count > 0 Then
                                            sValue = dtNick.Rows(0)(0) & ""
                                            sValue = Replace(EscapeSqlText(sValue), ",", "','")
                                            aWhere(whereIndex) &= " FirstName in ('" & sValue & "')"
                                        Else
                                            aWhere(whereIndex) &= " FirstName like '" & EscapeSqlText(sValue) & "%'"
                                        End If
                                    ElseIf sFactoid = "(!IS_PERSONALNAME_SURNAME)" Then
                                        If MYfrmxml.aTable(0).Name = "MNI" Then
                                            sSelect = "Select top 1000 MNIID, Fullname,SSN, nullif(LastName , '" & EscapeSqlText(sValue) & "') as Sorter from MNI Where "
                                            If Len(aWhere(whereIndex)) > 0 Then aWhere(whereIndex) &= " and "
                                            aWhere(whereIndex) &= " LastNameSoundex = Soundex('" & EscapeSqlText(sValue) & "')"
                                        End If
                                        If MYfrmxml.aTable(0).Name = "MBI" Then
                                            sSelect = "Select top 1000 MBIID, Fullname, Business_Phone, '23' from MBI Where "
                                            If Len(aWhere(whereIndex)) > 0 Then aWhere(whereIndex) &= " and "
                                            aWhere(whereIndex) &= " Soundex(Fullname) = Soundex('" & EscapeSqlText(sValue) & "')"
                                        End If
                                    Else
                                        If Len(aWhere(whereIndex)) > 0 Then aWhere(whereIndex) &= " and "
                                        ' Any other text uses a prefix LIKE, for example 'Main%'
                                        ' on the first pass and '%Main%' on the retry.
                                        aWhere(whereIndex) &= sFieldName & " like '" & sWildcard & EscapeSqlText(sValue) & "%'"
                                    End If
                                Case Else
                                    If Len(aWhere(whereIndex)) > 0 Then aWhere(whereIndex) &= " and "
                                    aWhere(whereIndex) &= sFieldName & " like '" & sWildcard & EscapeSqlText(sValue) & "%'"
                            End Select
                        End If
                    End If
                End If
            Next

            ' Second pass over lookup fields that point to a master table, resolving how that
            ' master table's conditions apply.
            For fieldIndex = 0 To UBound(MYfrmxml.aFillText, 1)
                If MYfrmxml.aFillText(fieldIndex).MasterTableIndex > -1 Then
                    If MYfrmxml.aFillText(fieldIndex).TableIndex > -1 Then
                        Select Case MYfrmxml.aFillText(fieldIndex).oControlType
                            Case ClientAssembly.eControlType.oCaseMNI _
                            , ClientAssembly.eControlType.oCaseMPI _
                            , ClientAssembly.eControlType.oCaseMLI _
                            , ClientAssembly.eControlType.oCaseMVI _
                            , ClientAssembly.eControlType.oCaseMBI _
                            , ClientAssembly.eControlType.oPersonnel _
                            , ClientAssembly.eControlType.oOffense _
                            , ClientAssembly.eControlType.oICDCode
                                ' A real key has been chosen, so the conditions typed against the
                                ' master table are discarded. The key condition from the first
                                ' pass already narrows the search.
                                If IsNumeric(MYfrmxml.aFillText(fieldIndex).sCode) And Not MYfrmxml.aFillText(fieldIndex).sCode = "0" Then
                                    aWhere(MYfrmxml.aFillText(fieldIndex).MasterTableIndex) = ""
                                Else
                                    ' No key was chosen, so the master table's conditions become a
                                    ' subquery. For example: CaseMNIID in (Select MNIID From MNI
                                    ' Where FirstName like 'Ann%' and Active = 1) is added to the
                                    ' field's own table.
                                    whereIndex = MYfrmxml.aFillText(fieldIndex).MasterTableIndex
                                    If Len(aWhere(whereIndex)) > 0 Then
                                        sValue = "Select " & MYfrmxml.aTable(whereIndex).PKName & " From " & MYfrmxml.aTable(whereIndex).Name & " Where " & aWhere(whereIndex) & " and Active = 1"
                                        aWhere(whereIndex) = ""
                                        whereIndex = MYfrmxml.aFillText(fieldIndex).TableIndex
                                        If Len(aWhere(whereIndex)) > 0 Then aWhere(whereIndex) &= " and "
                                        aWhere(whereIndex) &= MYfrmxml.aFillText(fieldIndex).sName & " in (" & sValue & ")"
                                    End If
                                End If
                        End Select
                    End If
                End If
            Next

            ' Walks from the last table down to table 1. A grandchild's condition is folded into
            ' its child before the child itself is folded into its parent. This only works because
            ' a table folds only into a table with a lower index.
            For tableIndex = UBound(aWhere, 1) To 1 Step -1
                If Len(aWhere(tableIndex)) > 0 Then
                    ' A table without a Linkfield, or whose link index is not lower, keeps its
                    ' fragment. That fragment never reaches the query, because only aWhere(0) is
                    ' used.
                    If Len(MYfrmxml.aTable(tableIndex).Linkfield) > 0 And MYfrmxml.aTable(tableIndex).LinkTableIndex < tableIndex Then
                        whereIndex = MYfrmxml.aTable(tableIndex).LinkTableIndex
                        If Len(aWhere(whereIndex)) > 0 Then aWhere(whereIndex) &= " and "
                        ' The same Linkfield name is used on both sides: Linkfield in (Select
                        ' Linkfield From child Where ... and Active = 1).
                        sValue = "Select " & MYfrmxml.aTable(tableIndex).Linkfield & " From " & MYfrmxml.aTable(tableIndex).Name & " Where " & aWhere(tableIndex) & " and Active = 1"
                        aWhere(whereIndex) &= MYfrmxml.aTable(tableIndex).Linkfield & " in (" & sValue & ")"
                        aWhere(tableIndex) = ""
                    End If
                End If
            Next

            ' The sub stops with no node added when nothing constrains the main table, or when no
            ' field supplied a value.
            If Len(aWhere(0)) = 0 Then Exit Sub
            If Len(sSearchInfo) = 0 Then Exit Sub
            If Len(aWhere(0)) > 0 Then aWhere(0) &= " and "
            ' Only active rows of the main table are searched. The subqueries above apply the same
            ' rule to lookup and child tables.
            aWhere(0) &= " Active = 1 "
            sSQL = sSelect & aWhere(0) & sOrderBy

            ' The label node keeps the SQL, the search pairs, the result node type and the page
            ' type in its NodeInfo tag, so the search can be identified from the tree later.
            resultNode = New System.Windows.Forms.TreeNode
            info = New ModStructures.NodeInfo
            resultNode.Text = ModGlobals.GetString("Search Results.")
            info.NodeType = ClientAssembly.NodeType.oSearchResultslabel
            ' Removes the trailing semicolon, so "2:Smith;" becomes "2:Smith".
            sSearchInfo = Mid(sSearchInfo, 1, Len(sSearchInfo) - 1)
            info.sExtra = sSearchInfo
            info.sSQL = sSQL
            info.IDType = CInt(searchNodeType)
            info.BlobID = MYfrmxml.PageTypeID
            resultNode.Tag = info
            resultNode.ForeColor = Color.Blue
            tvPages.Nodes.Add(resultNode)
            info = New ModStructures.NodeInfo
            ModStructures.FillNodeWithSQL(sSQL, resultNode, searchNodeType)

            ' GetNodeCount(True) counts every descendant that FillNodeWithSQL placed under
            ' resultNode, not only its direct children.
            Select Case resultNode.GetNodeCount(True)
                Case 0
                    ' On the first empty result without a wildcard, the label is removed and the
                    ' search is retried with a leading "%". Without the removal, the tree would
                    ' show an empty label and then the retry's label.
                    If Len(sWildcard) = 0 Then
                        sWildcard = "%"
                        tvPages.Nodes.Remove(resultNode)
                        Continue Do
                    End If
                    If Not MYfrmxml Is Nothing Then
                        ' After a final empty result, a PKID of -1 is reset to 0, and the label
                        ' reports zero records.
                        If CDbl(MYfrmxml.PKID) = -1 Then MYfrmxml.PKID = CStr(0)
                    End If
                    resultNode.Text &= " 0 records found!"
                Case 1
                    ' A single Binder hit stays listed under an expanded label, the same as a
                    ' multi-row result.
                    If UCase(MYfrmxml.aTable(0).Name) = "BINDER" Then
                        If Not MYfrmxml Is Nothing Then
                            If CDbl(MYfrmxml.PKID) < 1 Then MYfrmxml.PKID = CStr(-1)
                        End If
                        resultNode.Expand()
                    Else
                        ' For other tables, a single hit is opened directly through NodeSelected,
                        ' and the label node is discarded.
                        If Not MYfrmxml Is Nothing Then NodeSelected(tvPages, resultNode.Nodes(0))
                        tvPages.Nodes.Remove(resultNode)
                    End If
                Case Else
                    If Not MYfrmxml Is Nothing Then
                        ' With several hits, a PKID below 1 is set to -1, and the list is expanded
                        ' for the user to pick from.
                        If CDbl(MYfrmxml.PKID) < 1 Then MYfrmxml.PKID = CStr(-1)
                    End If
                    resultNode.Expand()
            End Select
            Exit Do
        Loop
    End Sub

    ''' <summary>
    ''' The node is selected before any check, so root nodes also become selected. With Nothing, the
    ''' first line clears the selection and nothing else happens.
    ''' </summary>
    Public Sub ExpandPageNode(ByVal xNode As System.Windows.Forms.TreeNode)
        tvPages.SelectedNode = xNode
        Dim info As ModStructures.NodeInfo
        If Not xNode Is Nothing Then
            info = New ModStructures.NodeInfo
            info = CType(xNode.Tag, ModStructures.NodeInfo)
            ' Root nodes return early unless they are search-result labels. Child nodes and result
            ' labels go on to set bMouseDown.
            If xNode.Parent Is Nothing And Not info.NodeType = ClientAssembly.NodeType.oSearchResultslabel Then
                Exit Sub
            End If
            If Not xNode Is Nothing Then
                tvPages.SelectedNode = xNode
                bMouseDown = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Links the item in NewNode to the record in CaseTreeNode. Both nodes must carry a NodeInfo
    ''' tag: the case tag supplies the parent type and key, and the new node's tag supplies the
    ''' attachment type and blob.
    ''' </summary>
    Public Sub CreateBlankAttachment(ByVal CaseTreeNode As System.Windows.Forms.TreeNode, ByVal NewNode As System.Windows.Forms.TreeNode)
        Dim caseInfo As ModStructures.NodeInfo
        caseInfo = New ModStructures.NodeInfo
        Dim attachInfo, newNodeInfo As ModStructures.NodeInfo
        newNodeInfo = New ModStructures.NodeInfo
        Dim sAttachmentID, sSQL As String
        Dim attachNode As System.Windows.Forms.TreeNode

        newNodeInfo = CType(NewNode.Tag, ModStructures.NodeInfo)
        caseInfo = CType(CaseTreeNode.Tag, ModStructures.NodeInfo)

        ' Label nodes have no record behind them, so no parent key could be stored.
        If caseInfo.NodeType = ClientAssembly.NodeType.oLabel Then
            MsgBox("Attachments cannot be linked to Labels!  Please select a different Tree Node!", MsgBoxStyle.OkOnly)
        Else
            ' The key is taken from NextPK before the insert, so the same value can be written to
            ' the row and to the new tree node.
            sAttachmentID = ModGlobals.DBLink.NextPK("Attachment")
            ' AttachmentTypeID takes NewNode's PK, ParentTypeID takes the case node's NodeType as
            ' an integer, and ParentPK takes the case node's PK. The display text is quoted and
            ' escaped, while the IDs are put in unquoted.
            sSQL = "Insert into Attachment(AttachmentID, Active, CreationDateTime, CreationUserID, AttachmentName, AttachmentTypeID, BlobID, ParentTypeID, ParentPK)  Values(" & sAttachmentID & ",1,GetDate()," & ModGlobals.cGlobVal.UserID & ",'" & EscapeSqlText(NewNode.Text) & "'," & newNodeInfo.PK & "," & newNodeInfo.BlobID & "," & CInt(caseInfo.NodeType) & "," & caseInfo.PK & ")"
            ModGlobals.DBLink.InsertData(sSQL)
            attachNode = New System.Windows.Forms.TreeNode
            attachInfo = New ModStructures.NodeInfo
            attachInfo.PK = sAttachmentID
            attachInfo.NodeType = ClientAssembly.NodeType.oAttachment
            attachInfo.BlobID = newNodeInfo.BlobID
            attachNode.Text = NewNode.Text
            attachNode.ImageIndex = NewNode.ImageIndex
            attachNode.SelectedImageIndex = NewNode.SelectedImageIndex
            ' The tree node ends up with the blob ID returned by OpenAttachmentForEditing,
            ' replacing the value set two lines above. The inserted row keeps newNodeInfo.BlobID.
            attachInfo.BlobID = OpenAttachmentForEditing(newNodeInfo.BlobID)
            attachNode.Tag = attachInfo
            attachNode.ForeColor = Color.Blue
            ' The node is added and its parent expanded, so the user sees the new attachment under
            ' the case at once.
            CaseTreeNode.Nodes.Add(attachNode)
            CaseTreeNode.Expand()
        End If
    End Sub

    Public Sub CreateBlankBinder(ByVal CaseTreeNode As System.Windows.Forms.TreeNode, ByVal NewNode As System.Windows.Forms.TreeNode)
    End Sub

End Class
