' Lists a folder's .ActFrm and .ActInk files in ListView1, one row per file showing name, size,
' type and last-write time, and can keep only files whose contents match the text in txtFilter.
' Selecting a node in ExpTree1 runs FilterFiles on that node's path. FilterFiles matches only
' .ActInk files, searching their raw text for words and quoted phrases, and lists no .ActFrm files
' while a filter is set. FilterFiles2 filters both kinds by parsing them as XML. Both methods
' store the path in CurrentPath first, rebuild the list from empty and clear it if anything
' throws. Option Compare Text makes the = and Select Case string comparisons here
' case-insensitive.
Option Compare Text

Imports System.IO

Partial Friend Class frmViewer
    Inherits System.Windows.Forms.Form

    Public Sub FilterFiles(ByVal selPath As String)
        Try
            Dim sel2 As String = selPath
            ' CurrentPath is set before the path is checked, so it holds even a path that the
            ' check below rejects.
            CurrentPath = sel2
            Dim Drv As String = Mid(sel2, 1, 1)
            ' Only paths starting with a drive letter or at the root "/" are listed; any other
            ' path leaves the current items in place. An empty path passes, because InStr returns
            ' 1 for an empty search string. It then fails in Directory.GetFiles, and the Catch
            ' clears the list.
            If InStr("ABCDEFGHIJKLMNOPQRSTUVWXYZ", Drv, CompareMethod.Text) > 0 Or Drv = "/" Then
                ' "Desktop" begins with a letter and so passes the drive check; it is caught here
                ' and shown as an empty list.
                If UCase(sel2) = "DESKTOP" Then
                    ListView1.Items.Clear()
                Else
                    CurrentPath = sel2
                    ListView1.Items.Clear()
                    Dim ii As Integer
                    ' .ActFrm files appear only while the filter box is empty; with text in it,
                    ' only .ActInk files that pass the content test are listed.
                    If Len(txtFilter.Text) = 0 Then
                        ' A missing or unreadable folder makes GetFiles throw, and the Catch at
                        ' the end then empties the list.
                        Dim fnamex() As String = Directory.GetFiles(sel2, "*.ActFrm")
                        ' UBound of an empty result is -1, so a folder with no matches adds no
                        ' rows.
                        For ii = 0 To UBound(fnamex)
                            Dim finf As FileInfo
                            Dim it As ListViewItem
                            finf = New FileInfo(fnamex(ii))
                            it = New ListViewItem(finf.Name)
                            it.ImageIndex = 7
                            Dim mintF As Long = finf.Length
                            ' Dividing gives a Double, which is rounded to a whole Long, halves to
                            ' even: 1,536 bytes is 1.5 and becomes 2, while 500 bytes becomes 0
                            ' and shows "0 KB".
                            mintF = mintF / 1024
                            Dim minT As String = CStr(mintF)
                            ' The digit count picks the format. 1,500,000 bytes rounds to 1465,
                            ' four digits, which shows as "1,465 KB". Six digits top out at
                            ' "999,999 KB".
                            If Len(minT) > 3 Then
                                Select Case Len(minT)
                                    Case 1, 2, 3
                                        minT = minT & " KB"
                                    Case 4
                                        minT = Mid(minT, 1, 1) & "," & Mid(minT, 2) & " KB"
                                    Case 5
                                        minT = Mid(minT, 1, 2) & "," & Mid(minT, 3) & " KB"
                                    Case 6
                                        minT = Mid(minT, 1, 3) & "," & Mid(minT, 4) & " KB"
                                    ' From seven digits (1,000,000 KB) the value is divided again:
                                    ' 2,000,000 KB gives 1953.125, which shows as "1953 MB".
                                    Case 7 To 14
                                        mintF = mintF / 1024
                                        minT = CStr(mintF) & " MB"
                                End Select
                            Else
                                minT = CStr(mintF) & " KB"
                            End If
                            it.SubItems.Add(minT)
                            it.SubItems.Add("ActFrm")

                            ' The columns go name, size, type, then the last-write time, which
                            ' CStr formats in the current culture.
                            it.SubItems.Add(CStr(finf.LastWriteTime))
                            ListView1.Items.Add(it)
                        Next
                    End If

                    Dim fname() As String = Directory.GetFiles(sel2, "*.ActInk")
                    For ii = 0 To UBound(fname)
                        Dim _continueLoop As Boolean = False
                        If Len(txtFilter.Text) > 0 Then
                            ' The whole file is read as plain text, so the search also covers any
                            ' markup in it.
                            Dim reader As New StreamReader(fname(ii))
                            Dim content As String = reader.ReadToEnd
                            Dim inputString As String = txtFilter.Text
                            ' With quotes present, the filter is split into quoted phrases and
                            ' bare words, and every one of them must occur in the file.
                            If InStr(inputString, """", CompareMethod.Text) > 0 Then
                                ' Adjacent quotes are separated first: "a""b" becomes "a" "b".
                                inputString = Replace(inputString, """""", """ """, , , CompareMethod.Text)
                                ' A space before an opening quote becomes quote-space-quote, so
                                ' every piece ends with the quote-space split marker. red "big
                                ' dog" cat becomes red" "big dog" cat.
                                inputString = Replace(inputString, " """, """ """, , , CompareMethod.Text)
                                ' Continuing that example, the split gives red, "big dog and cat.
                                Dim str2() As String = Split(inputString, """ ")
                                Dim jj As Integer
                                For jj = 0 To UBound(str2)
                                    ' A piece that starts with a quote is searched as one phrase
                                    ' with its quotes removed, so "big dog needs the exact text
                                    ' big dog.
                                    If Mid(str2(jj), 1, 1) = """" Then
                                        str2(jj) = Replace(str2(jj), """", "")
                                        If InStr(content, str2(jj), CompareMethod.Text) = 0 Then
                                            _continueLoop = True
                                            Exit For
                                        End If
                                    Else
                                        ' A piece without a leading quote is split into single
                                        ' words, each searched separately.
                                        Dim str3() As String = Split(str2(jj), " ")
                                        For kk As Integer = 0 To UBound(str3)
                                            ' Exit For leaves only this inner loop. The outer loop
                                            ' goes on, but the flag stays True, so the file is
                                            ' still skipped.
                                            If InStr(content, str3(kk), CompareMethod.Text) = 0 Then
                                                _continueLoop = True
                                                Exit For
                                            End If
                                        Next
                                    End If
                                Next
                            Else
                                ' Without quotes, every space-separated word must appear somewhere
                                ' in the file, in any order and case. red cat matches a file
                                ' containing "Cat ... RED".
                                Dim str2() As String = Split(txtFilter.Text, " ")
                                For jj As Integer = 0 To UBound(str2)
                                    If InStr(content, str2(jj), CompareMethod.Text) = 0 Then
                                        _continueLoop = True
                                        Exit For
                                    End If
                                Next
                            End If
                            reader.Close()
                        End If
                        ' A file that failed any term gets no row.
                        If _continueLoop = True Then Continue For

                        Dim finf As FileInfo
                        Dim it As ListViewItem
                        finf = New FileInfo(fname(ii))
                        it = New ListViewItem(finf.Name)
                        it.ImageIndex = 9
                        Dim mintF As Long = finf.Length
                        mintF = mintF / 1024
                        Dim minT As String = CStr(mintF)
                        If Len(minT) > 3 Then
                            Select Case Len(minT)
                                Case 1, 2, 3
                                    minT = minT & " KB"
                                Case 4
                                    minT = Mid(minT, 1, 1) & "," & Mid(minT, 2) & " KB"
                                Case 5
                                    minT = Mid(minT, 1, 2) & "," & Mid(minT, 3) & " KB"
                                Case 6
                                    minT = Mid(minT, 1, 3) & "," & Mid(minT, 4) & " KB"
                                Case 7 To 14
                                    mintF = mintF / 1024
                                    minT = CStr(mintF) & " MB"
                            End Select
                        Else
                            minT = CStr(mintF) & " KB"
                        End If
                        it.SubItems.Add(minT)
                        it.SubItems.Add("ActInk")

                        it.SubItems.Add(CStr(finf.LastWriteTime))
                        ListView1.Items.Add(it)
                    Next
                End If
                ' Ascending sorting orders the rows by their item text, which is the file name.
                ListView1.Sorting = Windows.Forms.SortOrder.Ascending
            End If
        Catch ex As Exception
            ' A failure anywhere clears the whole list, including rows already added for this
            ' folder.
            ListView1.Items.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Same listing as FilterFiles, except that both file kinds are filtered and matching happens
    ''' in parsed XML instead of raw text.
    ''' </summary>
    Public Sub FilterFiles2(ByVal selPath As String)
        Try
            Dim sel2 As String = selPath
            CurrentPath = sel2
            Dim Drv As String = Mid(sel2, 1, 1)
            If InStr("ABCDEFGHIJKLMNOPQRSTUVWXYZ", Drv, CompareMethod.Text) > 0 Or Drv = "/" Then
                If UCase(sel2) = "DESKTOP" Then
                    ListView1.Items.Clear()
                Else
                    CurrentPath = sel2
                    ListView1.Items.Clear()
                    Dim ii As Integer
                    ' .ActFrm files are always read here, and only a failed filter test leaves one
                    ' out.
                    Dim fnamex() As String = Directory.GetFiles(sel2, "*.ActFrm")
                    For ii = 0 To UBound(fnamex)
                        Dim _continueLoop As Boolean = False
                        Try
                            If Len(txtFilter.Text) > 0 Then
                                Dim doc As New Xml.XmlDocument
                                ' With no resolver, the document's external references and DTDs
                                ' are not fetched during loading.
                                doc.XmlResolver = Nothing
                                doc.Load(fnamex(ii))
                                ' If the root is not axml, n1 is Nothing and the next line throws.
                                ' The inner Catch then skips only this file.
                                Dim n1 As Xml.XmlNode = doc.SelectSingleNode("axml")
                                Dim nodes As Xml.XmlNodeList = n1.SelectNodes("page")
                                ' Every page must have a Data child that contains the filter. A
                                ' file with no page elements passes.
                                For Each nd As Xml.XmlNode In nodes
                                    Dim ndData As Xml.XmlNode = nd.SelectSingleNode("Data")
                                    If ndData Is Nothing Then
                                        _continueLoop = True
                                        Exit For
                                    End If
                                    ' The full filter text is searched as one string, without word
                                    ' splitting. OuterXml includes the Data element's own tags, so
                                    ' markup is searched as well as text.
                                    If InStr(ndData.OuterXml, txtFilter.Text, CompareMethod.Text) = 0 Then
                                        _continueLoop = True
                                        Exit For
                                    End If
                                Next
                            End If
                        Catch ex As Exception
                            ' An unreadable or malformed file is left out without clearing the
                            ' rows already listed.
                            _continueLoop = True
                        End Try
                        If _continueLoop = True Then Continue For

                        Dim finf As FileInfo
                        Dim it As ListViewItem
                        finf = New FileInfo(fnamex(ii))
                        it = New ListViewItem(finf.Name)
                        it.ImageIndex = 7
                        Dim mintF As Long = finf.Length
                        mintF = mintF / 1024
                        Dim minT As String = CStr(mintF)
                        If Len(minT) > 3 Then
                            Select Case Len(minT)
                                Case 1, 2, 3
                                    minT = minT & " KB"
                                Case 4
                                    minT = Mid(minT, 1, 1) & "," & Mid(minT, 2) & " KB"
                                Case 5
                                    minT = Mid(minT, 1, 2) & "," & Mid(minT, 3) & " KB"
                                Case 6
                                    minT = Mid(minT, 1, 3) & "," & Mid(minT, 4) & " KB"
                                Case 7 To 14
                                    mintF = mintF / 1024
                                    minT = CStr(mintF) & " MB"
                            End Select
                        Else
                            minT = CStr(mintF) & " KB"
                        End If
                        it.SubItems.Add(minT)
                        it.SubItems.Add("ActFrm")

                        it.SubItems.Add(CStr(finf.LastWriteTime))
                        ListView1.Items.Add(it)
                    Next

                    ' .ActInk files go through the same XML test as the .ActFrm files above.
                    Dim fname() As String = Directory.GetFiles(sel2, "*.ActInk")
                    For ii = 0 To UBound(fname)
                        Dim _continueLoop As Boolean = False
                        Try
                            If Len(txtFilter.Text) > 0 Then
                                Dim doc As New Xml.XmlDocument
                                doc.XmlResolver = Nothing
                                doc.Load(fname(ii))
                                Dim n1 As Xml.XmlNode = doc.SelectSingleNode("axml")
                                Dim nodes As Xml.XmlNodeList = n1.SelectNodes("page")
                                For Each nd As Xml.XmlNode In nodes
                                    Dim ndData As Xml.XmlNode = nd.SelectSingleNode("Data")
                                    If ndData Is Nothing Then
                                        _continueLoop = True
                                        Exit For
                                    End If
                                    If InStr(ndData.OuterXml, txtFilter.Text, CompareMethod.Text) = 0 Then
                                        _continueLoop = True
                                        Exit For
                                    End If
                                Next
                            End If
                        Catch ex As Exception
                            _continueLoop = True
                        End Try
                        If _continueLoop = True Then Continue For

                        Dim finf As FileInfo
                        Dim it As ListViewItem
                        finf = New FileInfo(fname(ii))
                        it = New ListViewItem(finf.Name)
                        it.ImageIndex = 9
                        Dim mintF As Long = finf.Length
                        mintF = mintF / 1024
                        Dim minT As String = CStr(mintF)
                        If Len(minT) > 3 Then
                            Select Case Len(minT)
                                Case 1, 2, 3
                                    minT = minT & " KB"
                                Case 4
                                    minT = Mid(minT, 1, 1) & "," & Mid(minT, 2) & " KB"
                                Case 5
                                    minT = Mid(minT, 1, 2) & "," & Mid(minT, 3) & " KB"
                                Case 6
                                    minT = Mid(minT, 1, 3) & "," & Mid(minT, 4) & " KB"
                                Case 7 To 14
                                    mintF = mintF / 1024
                                    minT = CStr(mintF) & " MB"
                            End Select
                        Else
                            minT = CStr(mintF) & " KB"
                        End If
                        it.SubItems.Add(minT)
                        it.SubItems.Add("ActInk")

                        it.SubItems.Add(CStr(finf.LastWriteTime))
                        ListView1.Items.Add(it)
                    Next
                End If
                ListView1.Sorting = Windows.Forms.SortOrder.Ascending
            End If
        Catch ex As Exception
            ListView1.Items.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' The handler uses Item.Path and not the SelPath argument, so the list follows the selected
    ''' node's path.
    ''' </summary>
    Private Sub ExpTree1_ExpTreeNodeSelected(ByVal SelPath As String, ByVal Item As ExpTreeLib.CShItem) Handles ExpTree1.ExpTreeNodeSelected
        FilterFiles(Item.Path)
    End Sub

End Class
