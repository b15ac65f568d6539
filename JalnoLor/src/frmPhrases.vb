' Shows a two-level tree of phrase groups and their phrases, read from Phrases.XML beside the
' executable, and writes the whole tree back to that file. LoadPhrases fills the tree and sets
' PhrasesLoadFailed, which SavePhrases checks before it overwrites anything. Selecting a leaf node
' publishes its text through ABC.MDIForm.CommonPhrase and puts frmxml into Phrase ink mode with
' inking off. Selecting anything else returns frmxml to FastEntry mode. Closing restores
' LastInkMode, saves the tree and, on the first close, hides the form instead of closing it. Text
' comparisons in this file are case-insensitive.
Option Compare Text
Friend Class frmPhrases
    Inherits System.Windows.Forms.Form
    Dim Active As Boolean = True

    ''' <summary>
    ''' True when the phrases file exists but could not be read. Saving is then held back so the
    ''' file is not overwritten.
    ''' </summary>
    Dim PhrasesLoadFailed As Boolean = False

    ''' <summary>
    ''' Holds the ink mode that frmxml gets back when this form closes; nothing in this class
    ''' assigns it.
    ''' </summary>
    Public LastInkMode As ClientAssembly.Ink_Mode

    Private Sub frmPhrases_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadPhrases()
    End Sub

    ''' <summary>
    ''' A missing file leaves the tree as it is and clears PhrasesLoadFailed, so the next save
    ''' creates the file from the current tree.
    ''' </summary>
    Public Sub LoadPhrases()
        PhrasesLoadFailed = False
        Try

            Dim strFolder As String = Application.ExecutablePath
            strFolder = System.IO.Path.GetDirectoryName(strFolder)

            Dim strPhraseFile As String

            strPhraseFile = strFolder & "\Phrases.XML"
            If System.IO.File.Exists(strPhraseFile) Then
                Dim xmlDoc As New Xml.XmlDocument
                ' With no resolver, external DTDs and entities named in the file are not fetched
                ' during Load.
                xmlDoc.XmlResolver = Nothing
                xmlDoc.Load(strPhraseFile)
                Dim Note As Xml.XmlElement

                ' If the root is not "phrases", Note is Nothing and the outer catch ends loading
                ' and holds back saving.
                Note = xmlDoc.SelectSingleNode("phrases")

                Dim xmlIntros As Xml.XmlNodeList
                xmlIntros = Note.SelectNodes("phrasegroup")
                Me.tvPhrases.Nodes.Clear()
                Dim CurrentTemplate As String

                ' The fixed string is used when frmxml is missing or has empty text. An empty
                ' search string would make InStr return 1, so every group would count as a match.
                Try
                    If frmxml Is Nothing Then
                        CurrentTemplate = "xsdxdsxdsdxsdxsdxsd"
                    Else
                        CurrentTemplate = frmxml.Text
                        If Len(CurrentTemplate) = 0 Then CurrentTemplate = "xsdxdsxdsdxsdxsdxsd"
                    End If

                Catch ex As Exception
                    CurrentTemplate = "xsdxdsxdsdxsdxsdxsd"
                End Try
                ' A group whose name contains the template text, or is contained in it, is
                ' inserted at index 1 and not appended. For example, with template "Chest X-Ray"
                ' and groups "Misc", "Chest", "Abdomen", the order becomes Misc, Chest, Abdomen.
                ' If the insert throws, the catch appends the group instead.
                For Each locNote As Xml.XmlElement In xmlIntros

                    Dim xmlLocNodes As Xml.XmlNodeList = locNote.SelectNodes("p")
                    Dim GroupName As String = locNote.GetAttribute("name")
                    Dim OneNode As New TreeNode

                    OneNode.Text = GroupName
                    Try
                        If InStr(GroupName, CurrentTemplate, CompareMethod.Text) > 0 Or InStr(CurrentTemplate, GroupName, CompareMethod.Text) > 0 Then
                            Me.tvPhrases.Nodes.Insert(1, OneNode)
                        Else
                            Me.tvPhrases.Nodes.Add(OneNode)
                        End If
                    Catch ex As Exception
                        Me.tvPhrases.Nodes.Add(OneNode)
                    End Try

                    ' A missing name attribute gives an empty string, so that phrase is skipped.
                    ' Groups are added even when their name is empty.
                    For Each locItemNode As Xml.XmlElement In xmlLocNodes
                        Dim strItemText As String
                        strItemText = locItemNode.GetAttribute("name") & ""
                        If Len(strItemText) > 0 Then OneNode.Nodes.Add(strItemText)
                    Next
                Next

            End If
        Catch ex As Exception
            PhrasesLoadFailed = True
        End Try

    End Sub

    ''' <summary>
    ''' Adds a phrase through an input box to the group of the selected node, or to the first group
    ''' when nothing is selected. On an empty tree both blocks throw and the catches end the command
    ''' silently.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim Parentnode As TreeNode
        Try

            If tvPhrases.SelectedNode Is Nothing Then
                Parentnode = tvPhrases.Nodes(0)
                tvPhrases.SelectedNode = Parentnode
            End If
        Catch ex As Exception

        End Try
        Try
            If tvPhrases.SelectedNode.Parent Is Nothing Then
                Parentnode = tvPhrases.SelectedNode
            Else
                Parentnode = tvPhrases.SelectedNode.Parent
            End If

            Dim s As String
            s = InputBox("Enter new Phrase", "Add to " & Parentnode.Text)
            If Len(s) > 0 Then Parentnode.Nodes.Add(s)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Try
            Dim s As String
            s = InputBox("Enter new Phrase Group", "New Phrase Group")
            If Len(s) > 0 Then tvPhrases.Nodes.Add(s)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Removing a group also removes all of its phrases, because they are its child nodes.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Try
            If tvPhrases.SelectedNode Is Nothing Then Exit Sub
            Dim Locnode, ParentOfLocNode As TreeNode
            Locnode = tvPhrases.SelectedNode
            ParentOfLocNode = Locnode.Parent
            If ParentOfLocNode Is Nothing Then
                tvPhrases.Nodes.Remove(Locnode)
            Else
                ParentOfLocNode.Nodes.Remove(Locnode)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmPhrases_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ABC.MDIForm.CommonPhrase = ""
            frmxml.InkMode = LastInkMode
            frmxml.Panel1.InkEnabled = True
        Catch ex As Exception

        End Try
        Try
            SavePhrases()
            ' The first close is cancelled and the form is only hidden, so it can be shown again.
            ' VisibleChanged sets Active back to True, so a close while Active is False really
            ' closes. The phrases are saved on every close unless loading failed.
            If Active = True Then
                e.Cancel = True
                Me.Hide()
                Active = False
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Overwrites the file with exactly two levels: each top-level node becomes a phrasegroup, and
    ''' each of its direct children becomes a p element. Deeper nodes are not written. The
    ''' alphabetize-groups command calls this directly, not only the close handler.
    ''' </summary>
    Public Sub SavePhrases()
        If PhrasesLoadFailed Then Exit Sub
        Try
            Dim strFolder As String = Application.ExecutablePath
            strFolder = System.IO.Path.GetDirectoryName(strFolder)
            Dim strPhraseFile As String

            strPhraseFile = strFolder & "\Phrases.XML"
            Dim w As New Xml.XmlTextWriter(strPhraseFile, Nothing)
            w.Formatting = Xml.Formatting.Indented
            w.WriteStartDocument()
            w.WriteStartElement("phrases")
            w.WriteAttributeString("version", "150")
            For i As Integer = 0 To tvPhrases.GetNodeCount(False) - 1
                w.WriteStartElement("phrasegroup")
                w.WriteAttributeString("name", tvPhrases.Nodes(i).Text)

                For j As Integer = 0 To tvPhrases.Nodes(i).GetNodeCount(False) - 1
                    w.WriteStartElement("p")
                    w.WriteAttributeString("name", tvPhrases.Nodes(i).Nodes(j).Text)
                    w.WriteEndElement()
                Next
                w.WriteEndElement()
            Next
            w.WriteEndElement()
            w.WriteEndDocument()
            w.Flush()
            w.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Any node without children counts as a phrase, including an empty group, whose name then
    ''' becomes CommonPhrase. A group with children, or no selection, resets CommonPhrase and
    ''' restores FastEntry mode with inking on.
    ''' </summary>
    Private Sub tvPhrases_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvPhrases.AfterSelect
        Try
            If Not tvPhrases.SelectedNode Is Nothing Then
                If tvPhrases.SelectedNode.GetNodeCount(False) = 0 Then
                    ABC.MDIForm.CommonPhrase = tvPhrases.SelectedNode.Text
                    frmxml.InkMode = ClientAssembly.Ink_Mode.Phrase
                    frmxml.Panel1.InkEnabled = False

                Else
                    ABC.MDIForm.CommonPhrase = ""
                    frmxml.InkMode = ClientAssembly.Ink_Mode.FastEntry
                    frmxml.Panel1.InkEnabled = True
                End If
            Else
                ABC.MDIForm.CommonPhrase = ""
                frmxml.InkMode = ClientAssembly.Ink_Mode.FastEntry
                frmxml.Panel1.InkEnabled = True
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmPhrases_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            Active = True
        End If
    End Sub

    ''' <summary>
    ''' Adds a phrase, not a group, to the group that owns the selected node. On an empty tree it
    ''' first creates "New Phrase Group". A non-empty sText argument takes precedence over the text
    ''' box. The box is cleared only after a successful add.
    ''' </summary>
    Public Sub AddPhraseGroup(Optional ByVal sText As String = "")
        Dim Parentnode As TreeNode
        Try

            If tvPhrases.SelectedNode Is Nothing Then
                If tvPhrases.GetNodeCount(False) = 0 Then
                    tvPhrases.Nodes.Add("New Phrase Group")
                End If
                Parentnode = tvPhrases.Nodes(0)
                tvPhrases.SelectedNode = Parentnode
            End If
        Catch ex As Exception


        End Try
        Try
            If tvPhrases.SelectedNode.Parent Is Nothing Then
                Parentnode = tvPhrases.SelectedNode
            Else
                Parentnode = tvPhrases.SelectedNode.Parent
            End If
            Dim s As String
            If Len(sText) > 0 Then
                s = sText
            Else
                s = txtNewPhrase.Text
            End If

            If Len(s) > 0 Then
                Parentnode.Nodes.Add(s)
                txtNewPhrase.Text = ""
                btnAddPhrase.Enabled = False
            Else
                MsgBox("Type the phrase into the text box!", MsgBoxStyle.Exclamation, "No Phrase entered!")
                btnAddPhrase.Enabled = False
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub btnAddPhrase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPhrase.Click
        AddPhraseGroup()
    End Sub

    ''' <summary>
    ''' Keeps the add button enabled only while the text box has text.
    ''' </summary>
    Private Sub txtNewPhrase_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewPhrase.TextChanged
        If Len(txtNewPhrase.Text) > 0 Then
            btnAddPhrase.Enabled = True
        Else
            btnAddPhrase.Enabled = False
        End If
    End Sub

    Private Sub ManagePhrases_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ManagePhrases.Popup

    End Sub

    ''' <summary>
    ''' Moves the selected node up by swapping its text with the text of the sibling one index
    ''' above. The node objects stay in place, so selection follows the text. For example, with A,
    ''' B, C and B selected, the result is B, A, C with the index-0 node selected. A top-level group
    ''' has no Parent, so the loop throws and nothing changes; only phrases move. At index 0 no
    ''' sibling matches, so nothing changes.
    ''' </summary>
    Private Sub mnuUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUp.Click
        Try
            Dim Locnode, ParentOfLocNode As TreeNode
            If tvPhrases.SelectedNode Is Nothing Then
                Locnode = tvPhrases.Nodes(0)
                tvPhrases.SelectedNode = Locnode
            Else
                Locnode = tvPhrases.SelectedNode
            End If
            ParentOfLocNode = Locnode.Parent

            Dim i As Integer = Locnode.Index

            For Each x As TreeNode In ParentOfLocNode.Nodes
                If x.Index = i - 1 Then
                    Dim s As String = x.Text
                    x.Text = Locnode.Text
                    Locnode.Text = s
                    tvPhrases.SelectedNode = x
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Mirrors mnuUp with the sibling one index below. The last node and top-level groups are left
    ''' unchanged.
    ''' </summary>
    Private Sub mnuDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDown.Click
        Try
            Dim Locnode, ParentOfLocNode As TreeNode
            If tvPhrases.SelectedNode Is Nothing Then
                Locnode = tvPhrases.Nodes(0)
                tvPhrases.SelectedNode = Locnode
            Else
                Locnode = tvPhrases.SelectedNode
            End If
            ParentOfLocNode = Locnode.Parent
            Dim i As Integer = Locnode.Index

            For Each x As TreeNode In ParentOfLocNode.Nodes
                If x.Index = i + 1 Then
                    Dim s As String = x.Text
                    x.Text = Locnode.Text
                    Locnode.Text = s
                    tvPhrases.SelectedNode = x
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sorts the texts of the selected node's siblings and writes them back into the same nodes in
    ''' sorted order. Only texts are reassigned, which is safe here because phrases have no
    ''' children. A group selection throws on the Nothing parent and leaves the tree unchanged.
    ''' </summary>
    Private Sub mnuAlpha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAlpha.Click
        Try
            Dim Locnode, ParentOfLocNode As TreeNode
            If tvPhrases.SelectedNode Is Nothing Then
                Locnode = tvPhrases.Nodes(0)
                tvPhrases.SelectedNode = Locnode
            Else
                Locnode = tvPhrases.SelectedNode
            End If
            ParentOfLocNode = Locnode.Parent
            Dim i As Integer = 0
            Dim j As Integer = Locnode.Index
            Dim strArray(ParentOfLocNode.GetNodeCount(False) - 1) As String
            For Each x As TreeNode In ParentOfLocNode.Nodes

                strArray(i) = x.Text
                i += 1
            Next
            i = 0
            Array.Sort(strArray)
            For Each x As TreeNode In ParentOfLocNode.Nodes
                x.Text = strArray(i)
                i += 1
            Next
        Catch ex As Exception

        End Try

    End Sub

    Private Sub tvPhrases_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvPhrases.Click
    End Sub

    ''' <summary>
    ''' BeginEdit throws when the tree does not allow label editing; the catch then ignores the
    ''' command.
    ''' </summary>
    Private Sub mnuRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRename.Click
        Try
            Dim Locnode As TreeNode
            If tvPhrases.SelectedNode Is Nothing Then
                Locnode = tvPhrases.Nodes(0)
                tvPhrases.SelectedNode = Locnode
            Else
                Locnode = tvPhrases.SelectedNode
            End If
            Locnode.BeginEdit()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A right click selects the node under the pointer, so the context menu commands act on it.
    ''' Over empty space GetNodeAt gives Nothing, which clears the selection.
    ''' </summary>
    Private Sub tvPhrases_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvPhrases.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                tvPhrases.SelectedNode = tvPhrases.GetNodeAt(e.X, e.Y)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Sorts the group names, then repeatedly scans from the first group for the next name in
    ''' sorted order, moving that group to the end and restarting the scan. For example, with b, a,
    ''' c: a moves, giving b, c, a; then b moves, giving c, a, b; then c moves, giving a, b, c. The
    ''' loop exits once every sorted name has been placed.
    ''' </summary>
    Private Sub mnualphagroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnualphagroups.Click
        Try
            Dim i As Integer = 0
            Dim strArray(tvPhrases.Nodes.Count - 1) As String
            For Each x As TreeNode In tvPhrases.Nodes

                strArray(i) = x.Text
                i += 1
            Next
            Dim j As Integer = i
            i = 0
            Array.Sort(strArray)

' The name test uses Option Compare Text, so it ignores case. Cloning keeps the group's phrase
' children when the group is re-added at the end.
outer:      For Each x As TreeNode In tvPhrases.Nodes
                If x.Text = strArray(i) Then
                    Dim OneNode As TreeNode
                    OneNode = DirectCast(x.Clone, TreeNode)
                    tvPhrases.Nodes.Remove(x)
                    tvPhrases.Nodes.Add(OneNode)
                    strArray(i) = "dfgvcxvxcvuhuiergjbvgfbigrvbiueriubfbvifd"
                    i += 1
                    If i > UBound(strArray) Then Exit For
                    GoTo outer
                End If

            Next

            ' The new order is written to disk at once rather than waiting for the form to close.
            SavePhrases()

        Catch ex As Exception
            ' This command reports failures in a message box, while the other commands ignore
            ' errors.
            MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Information, "Alphabetize Error")

        End Try
    End Sub
End Class
