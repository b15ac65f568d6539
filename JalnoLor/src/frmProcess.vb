' Batch-runs saved forms listed in FilesToProcess.xml beside the executable. On load, each file
' element's name attribute goes into ListBox1. The button opens each listed file in a new child
' form of the MDI parent, runs its batch process and logs the result in ListBox2. It then drops
' XML entries that succeeded or whose file is gone, saving the XML once at the end. Processed
' items are relabeled with an index prefix, which the double-click handler strips before opening a
' file. Text comparison mode makes the name matches against the XML case-insensitive.
Option Compare Text

Public Class frmProcess


    Private Sub frmProcess_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadFormNames()

    End Sub

    ''' <summary>
    ''' Lists each file element's name attribute under the files root, in document order; a missing
    ''' XML file leaves the list empty and shows a warning instead.
    ''' </summary>
    Public Sub LoadFormNames()

        Dim strPath, strXMLFile As String
        Dim i As Integer

        strPath = Application.ExecutablePath
        strPath = IO.Path.GetDirectoryName(strPath)
        strXMLFile = strPath & "\FilesToProcess.xml"

        If System.IO.File.Exists(strXMLFile) Then

            Dim oXmlDocument As New System.Xml.XmlDocument
            Dim nlFiles As System.Xml.XmlNodeList
            Dim strFileName As String

            ' With no resolver, external resources referenced by the XML, such as DTDs or
            ' entities, are not fetched during Load.
            oXmlDocument.XmlResolver = Nothing
            oXmlDocument.Load(strXMLFile)

            Dim xmlFiles As System.Xml.XmlElement = oXmlDocument.SelectSingleNode("files")
            nlFiles = xmlFiles.SelectNodes("file")

            For i = 0 To nlFiles.Count - 1
                strFileName = nlFiles.Item(i).Attributes("name").Value
                Me.ListBox1.Items.Add(strFileName)
            Next

        Else
            MsgBox("No saved forms are available to process!", MsgBoxStyle.Exclamation, "You must save a form first")
        End If


    End Sub

 
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim strPath, strXMLFile, strFileName As String

        Dim strReturn As String
        Dim i, j, k As Integer
        Dim oXmlDocument As System.Xml.XmlDocument

        strPath = Application.ExecutablePath
        strPath = IO.Path.GetDirectoryName(strPath)
        strXMLFile = strPath & "\FilesToProcess.xml"
        Dim nlFiles As System.Xml.XmlNodeList

        Dim xmlFiles As System.Xml.XmlElement


        If Not System.IO.File.Exists(strXMLFile) Then
            MsgBox("No saved forms are available to process!", MsgBoxStyle.Exclamation, "You must save a form first")
            Exit Sub
        End If
        Me.Button1.Enabled = False
        oXmlDocument = New System.Xml.XmlDocument
        oXmlDocument.XmlResolver = Nothing
        ' The XML is reloaded so removals apply to the file's current contents, while the list
        ' box, not the XML, decides which files are run.
        oXmlDocument.Load(strXMLFile)

        xmlFiles = oXmlDocument.SelectSingleNode("files")
        nlFiles = xmlFiles.SelectNodes("file")

        For i = 0 To Me.ListBox1.Items.Count - 1
            strFileName = Me.ListBox1.Items(i)

            If System.IO.File.Exists(strFileName) Then
                frmxml = ABC.MDIForm.GetNewBlankForm("")
                frmxml.MdiParent = ABC.MDIForm
                frmxml.SetUpForm()
                frmxml.ReadXMLT(strFileName, False, True)
                frmxml.MyFileName = strFileName
                frmxml.Text = GetShortFilename(strFileName)
                ' The returned text is both logged and used as the success test below; an empty
                ' return is replaced so each log line has text.
                strReturn = frmxml.RunBatchProcess1()
                If Len(strReturn) = 0 Then
                    strReturn = "No Return Given"
                End If

                frmxml.CloseTheForm()

                Me.ListBox2.Items.Add(i.ToString & ": " & strReturn)
                ' Relabels the item with its index, e.g. item 3 "C:\a.xml" becomes "3: C:\a.xml",
                ' matching the "3: " entry in the result list.
                Me.ListBox1.Items.Item(i) = i.ToString & ": " & strFileName

                ' Success means neither "Error" nor "Fail" appears anywhere in the return,
                ' ignoring case; "Failed to save" keeps the entry for a later run, while "Done"
                ' removes it.
                If InStr(strReturn, "Error", CompareMethod.Text) = 0 And InStr(strReturn, "Fail", CompareMethod.Text) = 0 Then
                    'remove from xml file
                    For j = 0 To nlFiles.Count - 1
                        If nlFiles.Item(j).Attributes("name").Value = strFileName Then
                            xmlFiles.RemoveChild(nlFiles.Item(j))
                        End If
                    Next
                End If

            Else
                Me.ListBox2.Items.Add(i.ToString & ": " & "File no longer exists!")
                ' Missing files are removed from the XML too, so they are not offered again.
                For k = 0 To nlFiles.Count - 1
                    If nlFiles.Item(k).Attributes("name").Value = strFileName Then
                        xmlFiles.RemoveChild(nlFiles.Item(k))
                    End If
                Next

            End If
        Next

        ' One save after the loop writes all removals at once; an exception inside the loop skips
        ' it and leaves the file unchanged.
        oXmlDocument.Save(strXMLFile)

    End Sub

    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        Dim strFilePath As String
        Try

            ' With no selection the index is -1 and there is nothing to open.
            If Me.ListBox1.SelectedIndex < 0 Then Exit Sub
            strFilePath = Me.ListBox1.Items(Me.ListBox1.SelectedIndex)
            ' Strips the prefix only when the raw text is not an existing file, e.g. "3: C:\a.xml"
            ' at index 3 loses its 3-character "3: " prefix, leaving "C:\a.xml".
            If Not System.IO.File.Exists(strFilePath) AndAlso strFilePath.StartsWith(Me.ListBox1.SelectedIndex.ToString & ": ") Then
                strFilePath = strFilePath.Substring((Me.ListBox1.SelectedIndex.ToString & ": ").Length)
            End If


            If System.IO.File.Exists(strFilePath) Then

                frmxml = ABC.MDIForm.GetNewBlankForm(strFilePath)

                ' GetNewBlankForm may return a form already holding this file, which is then only
                ' brought forward instead of being loaded a second time.
                If frmxml.MyFileName = strFilePath Then
                    frmxml.Active = True
                    frmxml.Show()
                    frmxml.BringToFront()
                Else
                    frmxml.MdiParent = ABC.MDIForm
                    frmxml.SetUpForm()

                    frmxml.MyFileName = strFilePath
                    ' ReadXMLT returns a path that replaces the one opened, so MyFileName and the
                    ' caption follow what it reports.
                    strFilePath = frmxml.ReadXMLT(strFilePath, False, True)
                    frmxml.MyFileName = strFilePath
                    frmxml.Text = GetShortFilename(strFilePath)
                    frmxml.Show()
                    frmxml.DownArrow.Tag = -1
                End If

            Else
                MsgBox("File " & strFilePath & " does not exist!", MsgBoxStyle.Exclamation, "Open File")
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Open File")
        End Try


    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub
End Class
