' Lets the user act on the files selected in ListView1, page through the XML document held in
' domDoc and sort the list's columns. File actions build each path from CurrentPath plus the first
' column's text and hand it to frmxml, the upload dialog or an Outlook message. Page buttons only
' edit txtPageNumber. Its TextChanged handler then sets PageNumber, which reads the matching page
' node and redraws the view. The two nested comparer classes order list items by name, size or
' date, either forwards or in reverse.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml
Imports System.IO

Partial Friend Class frmViewer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Imports every selected file into the open working form, one call per file. Nothing is
    ''' imported unless frmxml exists and is visible.
    ''' </summary>
    Private Sub btnImportData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportData.Click
        Dim i As Integer
        Dim sFileName As String

        If frmxml Is Nothing Then
            MsgBox("You do not have a page open in the application to send the data to!", MsgBoxStyle.Critical, "Open a page")
            Exit Sub
        ElseIf frmxml.Visible = False Then
            MsgBox("You do not have a page open in the application to send the data to!", MsgBoxStyle.Critical, "Open a page")
            Exit Sub
        End If

        ' Each path is CurrentPath, a backslash and the item's first-column text, so that column
        ' must hold a bare file name.
        For i = 0 To ListView1.SelectedItems.Count - 1

            sFileName = CurrentPath & "\" & ListView1.SelectedItems.Item(i).SubItems(0).Text

            frmxml.ImportDataFromForm(sFileName, False)

        Next
    End Sub


    ''' <summary>
    ''' Opens a new MDI child showing a file, with the wait cursor on while it loads. Any exception
    ''' is swallowed and the cursor is still reset.
    ''' </summary>
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim sFileName As String

            sFileName = CurrentPath & "\" & ListView1.SelectedItems.Item(0).SubItems(0).Text
            If Len(FileName) > 0 Then
                If File.Exists(FileName) Then

                    ' The steps run in order: get a blank form, parent it to the MDI window and
                    ' set it up. Only then are the XML read into it and its file name and
                    ' short-name caption set.
                    frmxml = ABC.MDIForm.GetNewBlankForm("")
                    frmxml.MdiParent = ABC.MDIForm
                    frmxml.SetUpForm()
                    frmxml.ReadXMLT(FileName, False, True)
                    frmxml.MyFileName = FileName
                    frmxml.Text = GetShortFilename(FileName)
                    frmxml.Show()
                End If
            End If
        Catch ex As Exception

        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fills a modal upload dialog with the selected file names and gives it CurrentPath as the
    ''' folder they come from.
    ''' </summary>
    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        Dim i As Integer
        Dim frmUp As frmUpload


        frmUp = New frmUpload
        frmUp.sPath = CurrentPath
        For i = 0 To ListView1.SelectedItems.Count - 1
            frmUp.ListBox1.Items.Add(ListView1.SelectedItems.Item(i).SubItems(0).Text)
        Next
        ' After the loop, i equals the number of selected items. With 3 selected, the status reads
        ' "3 files ready to upload.", and with none it reads "0 files ready to upload."
        frmUp.StatusBar1.Text = CStr(i) & " files ready to upload."
        frmUp.ShowDialog()
    End Sub

    ''' <summary>
    ''' Every change of the page box ends here and drives PageNumber. Non-numeric text is replaced
    ''' with "1", which raises this event again with a valid value.
    ''' </summary>
    Private Sub txtPageNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPageNumber.TextChanged
        Dim i As Integer
        If IsNumeric(Me.txtPageNumber.Text) Then
            i = CInt(txtPageNumber.Text)
        Else
            txtPageNumber.Text = "1"
            i = 1
        End If

        Me.PageNumber = i
    End Sub

    ''' <summary>
    ''' Setting this selects a page under the root "axml" element, or under "ofml" if "axml" is
    ''' missing, loads it and redraws. Setting the current value again does nothing.
    ''' </summary>
    Public Property PageNumber() As Integer
        Get
            PageNumber = m_PageNumber
        End Get
        Set(ByVal Value As Integer)
            Dim objNodeTree As XmlNode
            Dim objNodeList As XmlNodeList

            'Then actually set the property
            Try
                If m_PageNumber = Value Then Exit Property


                ' The node list is only fetched for 1..Pages. For any other value objNodeList
                ' stays Nothing, so the next line throws into the empty Catch and the page shown
                ' stays as it was.
                If Value >= 1 And Value <= Pages Then
                    objNodeTree = domDoc.SelectSingleNode("axml")
                    If objNodeTree Is Nothing Then
                        objNodeTree = domDoc.SelectSingleNode("ofml")
                    End If
                    objNodeList = objNodeTree.SelectNodes("page")
                End If

                ' Pages is refreshed from the document's actual "page" count before the upper
                ' bound is checked again.
                Pages = objNodeList.Count
                If Value <= Pages Then
                    m_PageNumber = Value
                    bLoaded = False
                    PictureLoaded = False
                    ' Page numbers are 1-based and the node list is 0-based, so page 2 of 3 reads
                    ' objNodeList(1). Both loaded flags are cleared first so the new page is read
                    ' afresh.
                    ReadPageNode(objNodeList(Value - 1), False, "")
                End If

                LoadFromStructure(Nothing, "")
            Catch excep As Exception

            End Try
        End Set
    End Property

    ''' <summary>
    ''' Only lowers the text in the box; the TextChanged handler does the actual page change. It
    ''' stops at 1, and non-numeric text is reset to "1".
    ''' </summary>
    Private Sub btnPreviousPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviousPage.Click
        Dim nPage As Integer

        If IsNumeric(txtPageNumber.Text) = True Then
            nPage = CInt(txtPageNumber.Text)
        Else
            nPage = 1
            txtPageNumber.Text = "1"
        End If
        If nPage > 1 Then
            txtPageNumber.Text = CStr(nPage - 1)
        End If
    End Sub

    Private Sub btnNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextPage.Click
        Dim nPage As Integer

        If IsNumeric(txtPageNumber.Text) = True Then
            nPage = CInt(txtPageNumber.Text)
        Else
            nPage = 1
            txtPageNumber.Text = "1"
        End If


        ' Moves on only while a later page exists. With Pages = 3 and the box at 3, nothing
        ' changes.
        If Pages > nPage Then
            txtPageNumber.Text = CStr(nPage + 1)
        End If
    End Sub

    ''' <summary>
    ''' Copies the viewer's current page node into the working form frmxml. Nothing happens unless
    ''' m_PageNumber is within 1..Pages.
    ''' </summary>
    Private Sub btnAddPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPage.Click
        Dim objNodeTree As XmlNode
        Dim objNodeList As XmlNodeList

        If frmxml Is Nothing Then
            MsgBox("You must have a working form open to add this page to the form.", MsgBoxStyle.Information, "No working form open")
        Else

            objNodeTree = domDoc.SelectSingleNode("axml")
            If objNodeTree Is Nothing Then
                objNodeTree = domDoc.SelectSingleNode("ofml")
            End If

            If m_PageNumber >= 1 And m_PageNumber <= Pages Then
                objNodeList = objNodeTree.SelectNodes("page")
                ' A working form with a single page is passed -1 as the position. Otherwise the
                ' form's own current page number is passed.
                If frmxml.Pages = 1 Then
                    frmxml.AddPageToForm(objNodeList(m_PageNumber - 1), -1)
                Else
                    frmxml.AddPageToForm(objNodeList(m_PageNumber - 1), frmxml.PageNumber)
                End If
                MsgBox("Page added to current form!", MsgBoxStyle.Information, "Page added!")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Attaches the selected files to one new Outlook message and displays it unsent. Cancel on the
    ''' prompt stops before Outlook is started, and any exception is swallowed.
    ''' </summary>
    Private Sub btnOutlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutlook.Click
        Dim i As Integer
        Dim sFileName As String
        Dim objAttach As Microsoft.Office.Interop.Outlook.Attachment
        Dim ButtonPressed As MsgBoxResult

        Dim ObjOutlook As Microsoft.Office.Interop.Outlook.Application
        Dim objMessage As Microsoft.Office.Interop.Outlook.MailItem
        Dim gr As Graphics
        Dim gs As Graphics


        Try
            'Check file first

            If Me.ListView1.SelectedItems.Count = 0 Then
                MsgBox("Please select files to email", MsgBoxStyle.Information, "No Files Selected!")
                Exit Sub
            End If

            ButtonPressed = MsgBox(" Would you like to convert the forms to images first?", MsgBoxStyle.YesNoCancel, "Convert to image")

            If ButtonPressed = MsgBoxResult.Cancel Then
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ObjOutlook = New Microsoft.Office.Interop.Outlook.Application
            ' 0 is the Outlook item type for a mail message.
            objMessage = ObjOutlook.CreateItem(0)

            For i = 0 To ListView1.SelectedItems.Count - 1


                sFileName = CurrentPath & "\" & ListView1.SelectedItems.Item(i).SubItems(0).Text

                If ButtonPressed = MsgBoxResult.Yes Then
                    If Len(sFileName) > 0 Then
                        ' InStr must return more than 1, so the extension has to follow at least
                        ' one character of the path. Option Compare Text and CompareMethod.Text
                        ' make the match and Replace ignore case.
                        If InStr(UCase(sFileName), ".ACTFRM", CompareMethod.Text) > 1 Then
                            ABC.MDIForm.OpenTemplate(sFileName, "")
                            ' The ".jpg" path is passed to LoadFromStructure, and that same path
                            ' is attached afterwards. The working form is closed once its image
                            ' has been attached.
                            sFileName = Replace(sFileName, ".ActFrm", ".jpg", , , CompareMethod.Text)
                            gr = frmxml.Panel1.CreateGraphics()
                            frmxml.LoadFromStructure(gr, sFileName)
                            gr.Dispose()
                            objMessage.Attachments.Add(sFileName)
                            frmxml.Close()
                        End If
                        ' This test runs on sFileName after the step above may have changed it. A
                        ' file matching neither extension is not attached when the user answered
                        ' Yes.
                        If InStr(UCase(sFileName), ".ACTINK", CompareMethod.Text) > 1 Then
                            ABC.MDIForm.OpenFile(sFileName)
                            sFileName = Replace(sFileName, ".ActInk", ".jpg", , , CompareMethod.Text)
                            gs = frmxml.Panel1.CreateGraphics()
                            frmxml.LoadFromStructure(gs, sFileName)
                            gs.Dispose()
                            objMessage.Attachments.Add(sFileName)
                            frmxml.Close()
                        End If
                    End If
                Else
                    ' With No, the files are attached as they are, without conversion.
                    objMessage.Attachments.Add(sFileName)
                End If


            Next
            objMessage.Subject = "Emailing: Multiple files"
            objMessage.Display()
        Catch ex As Exception

        End Try

        Me.Cursor = Cursors.Default


    End Sub

    Private Sub pnlLeft_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlLeft.Paint

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub

    ''' <summary>
    ''' Refilters the list only when a folder is current.
    ''' </summary>
    Private Sub btnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        If Len(CurrentPath) > 0 Then
            FilterFiles(CurrentPath)
        End If
    End Sub

    Private Sub txtFilter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFilter.TextChanged

    End Sub

    Private Sub txtFilter_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFilter.DoubleClick

    End Sub

    Private Sub lblFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFilter.Click

    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub

    ''' <summary>
    ''' Sorts list items in ascending order by the column given to the constructor, defaulting to
    ''' column 0. Columns 0 and 2 compare as text, 1 as a size and 3 as a date. Any other column
    ''' falls through the Select and returns 0, so those items count as equal.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer
        Private col As Int32
        Public Sub New()
            col = 0
        End Sub
        Public Sub New(ByVal column As Int32)
            col = column
        End Sub
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Int32 Implements IComparer.Compare
            Select Case col
                Case 0, 2
                    Compare = String.Compare(CType(x, ListViewItem).SubItems(col).Text, CType(y, ListViewItem).SubItems(col).Text)
                Case 1
                    Dim xs As String = CType(x, ListViewItem).SubItems(col).Text
                    Dim ys As String = CType(y, ListViewItem).SubItems(col).Text

                    ' The " KB" suffix is removed so the sizes compare as numbers. For "12 KB" and
                    ' "3 KB", 12 > 3 gives 1, whereas a text compare would put "12" first.
                    xs = Replace(xs, " KB", "")
                    ys = Replace(ys, " KB", "")

                    Dim xl As Int64 = CLng(xs)
                    Dim yl As Int64 = CLng(ys)

                    If xl < yl Then
                        Return -1
                    ElseIf xl = yl Then
                        Return 0
                    ElseIf xl > yl Then
                        Return 1
                    Else
                        Return 0
                    End If
                Case 3
                    Dim xs As String = CType(x, ListViewItem).SubItems(col).Text
                    Dim ys As String = CType(y, ListViewItem).SubItems(col).Text

                    ' Option Strict Off lets the column text convert straight to Date. Text that
                    ' cannot be read as a date throws from this comparer.
                    Dim xl As Date = xs
                    Dim yl As Date = ys


                    If Date.Compare(xl, yl) < 0 Then
                        Return -1
                    ElseIf Date.Compare(xl, yl) = 0 Then
                        Return 0
                    ElseIf Date.Compare(xl, yl) > 0 Then
                        Return 1
                    Else
                        Return 0
                    End If
            End Select

        End Function
    End Class

    ''' <summary>
    ''' Mirrors ListViewItemComparer with every result reversed, giving a descending order. For text
    ''' the arguments are swapped, and for size and date the signs are flipped.
    ''' </summary>
    Public Class ListViewItemReverseComparer
        Implements IComparer
        Private col As Int32
        Public Sub New()
            col = 0
        End Sub
        Public Sub New(ByVal column As Int32)
            col = column
        End Sub
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Int32 Implements IComparer.Compare
            Select Case col
                Case 0, 2
                    Compare = String.Compare(CType(y, ListViewItem).SubItems(col).Text, CType(x, ListViewItem).SubItems(col).Text)
                Case 1
                    Dim xs As String = CType(x, ListViewItem).SubItems(col).Text
                    Dim ys As String = CType(y, ListViewItem).SubItems(col).Text

                    xs = Replace(xs, " KB", "")
                    ys = Replace(ys, " KB", "")

                    Dim xl As Int64 = CLng(xs)
                    Dim yl As Int64 = CLng(ys)

                    ' For "12 KB" against "3 KB", 12 > 3 returns -1, so larger sizes sort first.
                    If xl > yl Then
                        Return -1
                    ElseIf xl = yl Then
                        Return 0
                    ElseIf xl < yl Then
                        Return 1
                    Else
                        Return 0
                    End If
                Case 3
                    Dim xs As String = CType(x, ListViewItem).SubItems(col).Text
                    Dim ys As String = CType(y, ListViewItem).SubItems(col).Text

                    Dim xl As Date = xs
                    Dim yl As Date = ys


                    If Date.Compare(xl, yl) > 0 Then
                        Return -1
                    ElseIf Date.Compare(xl, yl) = 0 Then
                        Return 0
                    ElseIf Date.Compare(xl, yl) < 0 Then
                        Return 1
                    Else
                        Return 0
                    End If
            End Select

        End Function
    End Class

End Class
