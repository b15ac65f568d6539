' Runs an Open or Save file chooser as a form that shows a shell folder tree, a list of recent
' folders, a list view of the current folder's contents, a filter combo box and a name box. The
' caller sets DialogMode, Filter, DefaultExt and FileName or SelectedPath, then shows the form.
' Picking a tree node fills the list view through FillListView, and picking a file copies its name
' into InkEdit1 and InkText. The FileName getter joins m_SelectedPath with that name and adds
' DefaultExt when needed. btnOpen_Click then checks the file and sets DialogResult. Choosing a
' filter entry resets DefaultExt and All_Ext, so a DefaultExt set before Filter can be replaced.
Option Compare Text
Option Explicit On
Imports System.Threading
Imports System.IO
Imports ExpTreeLib

Friend Class frmFileDialog
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds only the name part, with no folder, which the FileName getter joins to m_SelectedPath.
    ''' </summary>
    Public m_FileName As String
    Dim m_Filter As String
    Dim m_DefaultExt As String
    Dim m_SelectedPath As String
    Dim m_FilterIndex As Integer
    Dim m_OverWritePrompt As Boolean
    ''' <summary>
    ''' Extension endings from the current filter, which the FileName getter checks to decide
    ''' whether DefaultExt must be added. Entries keep the leading dot when set by Filter but lose
    ''' it when set by cboFilter_SelectedIndexChanged.
    ''' </summary>
    Dim All_Ext() As String
    Dim m_DialogMode As eDialogMode
    ''' <summary>
    ''' The last column sorted ascending, so a second click on it sorts descending. It starts at 0,
    ''' so the first click on the name column sorts descending.
    ''' </summary>
    Dim Lastcol As Integer
    ''' <summary>
    ''' Never assigned here, so it keeps Date's default value, and FillListView shows an empty date
    ''' for any entry whose LastWriteTime equals it.
    ''' </summary>
    Dim testTime As Date
    Dim LastSelectedCSI As ExpTreeLib.CShItem
    Public OKtoClose As Boolean
    Dim ImageListManager As SystemImageListManager
    ''' <summary>
    ''' Shared by every instance and created signaled. DoLoadLv sets it at the end of each icon
    ''' pass.
    ''' </summary>
    Shared Event1 As ManualResetEvent = New ManualResetEvent(True)
    Dim ErrorLine As Integer
    ''' <summary>
    ''' Mirrors the text of InkEdit1 and is the source the FileName getter reads.
    ''' </summary>
    Dim InkText As String


    Public Enum eDialogMode
        Save = 1
        Open = 2
    End Enum

    Public Property FileName() As String
        Get
            ' Lets pending window messages, such as text-box edits, run before InkText is read.
            Application.DoEvents()
            Dim ActFrmC1 As Boolean
            m_FileName = Trim(InkText)
            Dim itemp As Integer
            Dim Temp As String = UCase(m_FileName)
            ' Both sides are upper-cased, so the test ignores case. For example, with DefaultExt
            ' "xml", both "report.xml" and "report.XML" are returned unchanged.
            If Temp.EndsWith("." & UCase(m_DefaultExt)) Then
                ActFrmC1 = True
            ElseIf Temp.EndsWith(".ACTFRM") Then
                ActFrmC1 = True
            Else

                ' With filter "*.txt;*.doc", All_Ext is ".txt" and ".doc" from Filter, or "",
                ' "txt" and "doc" from the combo handler.
                For itemp = 0 To UBound(All_Ext)
                    If Temp.EndsWith(UCase(All_Ext(itemp))) Then
                        ' An empty entry is skipped, because every string ends with "".
                        If Len(All_Ext(itemp)) > 0 Then
                            ActFrmC1 = True
                            Exit For
                        End If
                    End If
                Next

            End If
            If ActFrmC1 = True Then
                Return m_SelectedPath & "\" & m_FileName
            Else
                ' Worked example: a folder "C:\Data", a typed name "report" and DefaultExt "xml"
                ' give "C:\Data\report.xml".
                Return m_SelectedPath & "\" & m_FileName & "." & m_DefaultExt
            End If
        End Get
        Set(ByVal Value As String)
            If Len(Value) = 0 Then
                m_FileName = ""
                btnOpen.Enabled = False
            Else
                ' For "C:\Data\report.xml", the parts are "C:", "Data" and "report.xml". The
                ' folder is then Left(Value, 18 - 10 - 1), which is "C:\Data".
                Dim sParts() As String = Split(Value, "\", , CompareMethod.Text)
                m_FileName = sParts(UBound(sParts))
                Dim sTemp As String
                ' A value with no backslash is passed whole to SelectedPath, and the same text
                ' also stays as the name.
                If UBound(sParts) > 0 Then sTemp = Strings.Left(Value, Len(Value) - Len(m_FileName) - 1) Else sTemp = Value
                ' Goes through the SelectedPath setter, so the shell tree expands to the folder
                ' and the title changes.
                Me.SelectedPath = sTemp
                btnOpen.Enabled = True
                ' A trailing "." & DefaultExt is removed, in any letter case; the getter adds the
                ' extension back.
                If Len(m_DefaultExt) > 0 AndAlso m_FileName.EndsWith("." & m_DefaultExt, StringComparison.OrdinalIgnoreCase) Then
                    m_FileName = Strings.Left(m_FileName, Len(m_FileName) - Len(m_DefaultExt) - 1)
                End If
            End If
            ' Setting the text box raises InkEdit1_TextChanged, which sets the Open button's state
            ' again.
            InkEdit1.Text = m_FileName
            InkText = m_FileName
        End Set
    End Property

    Public Property Filter() As String
        Get
            ' The SelectedItem parsing below is overwritten by m_Filter, so the getter returns the
            ' pattern stored by the setter.
            Dim TFilter As String = cboFilter.SelectedItem
            Dim temp() As String
            temp = Split(TFilter, "|")
            If UBound(temp) = 0 Then
                TFilter = temp(0)
            Else
                TFilter = temp(1)
            End If

            TFilter = m_Filter
            Return TFilter
        End Get
        Set(ByVal Value As String)
            Dim temp() As String
            Dim i As Integer
            Dim TFilter As String

            cboFilter.Items.Clear()
            Try
                ' Value holds "description|pattern" pairs joined by "|". A value with no "|" is
                ' taken as a bare pattern and added to the combo box on its own.
                temp = Split(Value, "|")
                ' Example: "XML files|*.xml|All files|*.*" has four parts, so m_Filter is "*.xml"
                ' and All_Ext becomes ".xml". Only the first pair feeds m_Filter and All_Ext.
                If UBound(temp) = 0 Then
                    TFilter = temp(0)
                    m_Filter = Value
                Else
                    TFilter = temp(1)
                    m_Filter = TFilter
                End If

                TFilter = Replace(TFilter, "*", "")
                All_Ext = Split(TFilter, ";")

                ' Each step of 2 adds one "description|pattern" entry. An odd last part is added
                ' on its own.
                For i = 0 To UBound(temp) Step 2

                    If i + 1 <= UBound(temp) Then
                        cboFilter.Items.Add(temp(i) & "|" & temp(i + 1))
                    Else
                        cboFilter.Items.Add(temp(i))
                    End If

                Next
                Try
                    ' Selecting entry 0 raises cboFilter_SelectedIndexChanged, which refills the
                    ' list and replaces DefaultExt and All_Ext. When the list is empty, the
                    ' exception is swallowed.
                    cboFilter.SelectedIndex = 0
                Catch ex As Exception

                End Try
            Catch ex As Exception

            End Try
        End Set
    End Property

    Public Property DefaultExt() As String
        Get
            Return m_DefaultExt
        End Get
        Set(ByVal Value As String)
            ' Every dot is removed, not only a leading one, so ".xml" becomes "xml" and "tar.gz"
            ' becomes "targz".
            m_DefaultExt = Replace(Value, ".", "")
        End Set
    End Property

    Public Property SelectedPath() As String
        Get
            ' If no folder was ever set, the folder of the running executable is used and
            ' remembered.
            If Len(m_SelectedPath) = 0 Then
                m_SelectedPath = Application.ExecutablePath
                m_SelectedPath = System.IO.Path.GetDirectoryName(m_SelectedPath)
            End If
            Return m_SelectedPath
        End Get
        Set(ByVal Value As String)
            If Len(Value) = 0 Then
                m_SelectedPath = Application.ExecutablePath
                m_SelectedPath = System.IO.Path.GetDirectoryName(m_SelectedPath)
            Else
                m_SelectedPath = Value
            End If

            ' Expands the shell tree to the folder. SetPath also stores m_SelectedPath and the
            ' title again.
            SetPath(m_SelectedPath, True)
            Text = m_SelectedPath
        End Set
    End Property

    Public Property Title() As String
        Get
            Return Text
        End Get
        Set(ByVal Value As String)
            Text = Value
        End Set
    End Property

    Public Property FilterIndex() As Integer
        Get
            Return m_FilterIndex
        End Get
        Set(ByVal Value As Integer)
            ' The value is kept even when the combo box rejects it. An index out of range throws
            ' inside the Try and is swallowed.
            m_FilterIndex = Value
            Try
                cboFilter.SelectedIndex = Value
            Catch ex As Exception

            End Try

        End Set
    End Property

    Public Property OverWritePrompt() As Boolean
        Get
            Return m_OverWritePrompt
        End Get
        Set(ByVal Value As Boolean)
            m_OverWritePrompt = Value
        End Set
    End Property

    Public Property DialogMode() As eDialogMode
        Get
            Return m_DialogMode
        End Get
        Set(ByVal Value As eDialogMode)
            m_DialogMode = Value
            If m_DialogMode = eDialogMode.Open Then
                btnOpen.Text = "Open"
                Label1.Text = "Files of type:"
                ' Button2 opens the new-folder dialog, so it is shown only in Save mode.
                Button2.Visible = False
            ElseIf m_DialogMode = eDialogMode.Save Then
                btnOpen.Text = "Save"
                Label1.Text = "Save as type:"
                Button2.Visible = True
            End If
            ' Switching mode clears any typed name. Setting the text raises InkEdit1_TextChanged,
            ' which disables the Open button.
            InkEdit1.Text = ""
            InkText = ""
        End Set
    End Property


    Private Sub FillListView(ByVal pathName As String, ByVal CSI As ExpTreeLib.CShItem)
        Try
            Dim colItems As ArrayList
            Dim folders As New ArrayList
            Dim files As New ArrayList
            Dim de As ExpTreeLib.CShItem
            Dim count As Integer
            Dim fileFilter As String

            'Save the passed in CShItem in a member variable.
            LastSelectedCSI = CSI

            ' The My Computer node lists only its child items, such as drives. Any other folder
            ' also lists files matching the combo box text.
            If CSI.DisplayName.Equals(ExpTreeLib.CShItem.strMyComputer) Then
                folders = CSI.GetDirectories(True)
            Else
                folders = CSI.GetDirectories(True)
                fileFilter = cboFilter.Text
                files = CSI.GetFiles(fileFilter)
            End If

            ' The list gets folders first, then files, each group sorted on its own.
            count = folders.Count + files.Count
            If count > 0 Then
                folders.Sort()
                files.Sort()
                Me.Text = pathName
                colItems = New ArrayList(count)
                colItems.AddRange(folders)
                colItems.AddRange(files)

                lv1.BeginUpdate()
                lv1.Items.Clear()

                For Each de In colItems

                    Dim lvi As New ListViewItem(de.DisplayName)
                    With lvi
                        If (Not (de.IsDisk)) And (de.IsFileSystem) And (Not (de.IsFolder)) Then
                            ' Sizes above 1024 bytes are shown in KB, for example 3072 bytes as "3
                            ' KB"; smaller ones in bytes, such as "500 Bytes". Folders and disks
                            ' get an empty size, which the selection handlers use to tell files
                            ' from folders.
                            If de.Length > 1024 Then
                                .SubItems.Add(Format(de.Length / 1024, "#,### KB"))
                            Else
                                .SubItems.Add(Format(de.Length, "##0 Bytes"))
                            End If
                        Else
                            .SubItems.Add("")
                        End If
                        .SubItems.Add(de.TypeName)

                        If de.IsDisk Then
                            .SubItems.Add("")
                        Else
                            If Date.Compare(de.LastWriteTime, testTime) = 0 Then
                                .SubItems.Add("")
                            Else
                                .SubItems.Add(CStr(de.LastWriteTime))
                            End If
                        End If

                        ' The CShItem is kept in Tag so that the icon lookup and the double-click
                        ' navigation can reach the shell item.
                        .Tag = de
                    End With
                    lv1.Items.Add(lvi)
                Next
                lv1.EndUpdate()
                ' Icons are set only after the items exist, because DoLoadLv reads each item's
                ' Tag.
                LoadLV1Images()
            Else
                lv1.Items.Clear()
            End If

            ' Passing False only stores the path and title, so the tree is not expanded again
            ' while it is raising this selection.
            SetPath(pathName, False)

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Runs whenever the shell tree selects a node, including after ExpandANode navigates to a
    ''' folder.
    ''' </summary>
    Private Sub AfterNodeSelect(ByVal pathName As String, ByVal CSI As ExpTreeLib.CShItem) Handles ExpTree1.ExpTreeNodeSelected
        Try
            FillListView(pathName, CSI)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub LoadLV1Images()
        Try
            ' Icons are set once on the calling thread, then again from a separate STA thread,
            ' which hands that pass back to the list view's thread.
            ' Event1 is reset before that thread starts and is set again when its pass ends.
            DoLoadLv()
            Dim t As New System.Threading.Thread(New System.Threading.ThreadStart(AddressOf DoLoadLv))
            t.SetApartmentState(ApartmentState.STA)
            Event1.Reset()
            t.Start()
        Catch ex As Exception
        End Try

    End Sub
    Private Sub DoLoadLv()

        Try
            ' When called from the worker thread, the pass is re-run on the list view's thread
            ' through Invoke, and the worker returns.
            If lv1.InvokeRequired Then
                lv1.Invoke(New MethodInvoker(AddressOf DoLoadLv))
                Exit Sub
            End If
            Dim tmpLI As ListViewItem
            For Each tmpLI In lv1.Items
                ' Tag holds the CShItem placed there by FillListView.
                tmpLI.ImageIndex = SystemImageListManager.GetIconIndex(tmpLI.Tag, False, False)
            Next
            Event1.Set()
        Catch ex As Exception
        End Try

    End Sub

    '---------------------------------------------------------------------------------------
    ' Procedure : SetPath
    ' DateTime  : 3/22/2015
    ' Purpose   : Public function you can call to set the current sPath to select in the Exptree.
    '             It shows in the title bar of the Dialog, which also sets the Taskbar Text.
    '---------------------------------------------------------------------------------------
    '
    Public Sub SetPath(sPath As String, Optional ByVal OpenTree As Boolean = True)

        Try
            ' OpenTree True expands the tree to the path. FillListView passes False because it
            ' runs in response to a tree selection.
            If OpenTree = True Then
                ExpTree1.ExpandANode(sPath)
            End If

            m_SelectedPath = sPath
            Me.Text = sPath
        Catch ex As Exception

        End Try

    End Sub

    Private Sub LV1_SelectedIndexChanged(sender As Object, e As System.EventArgs) _
       Handles lv1.SelectedIndexChanged
        Dim mm As String
        Try
            ' Only file rows have a size text longer than 3 characters ("0 Bytes" is 7), so
            ' clicking a folder leaves the typed name alone. An empty selection throws on
            ' SelectedItems(0) and is caught.
            If Len(lv1.SelectedItems(0).SubItems(1).Text) > 3 Then
                m_FileName = lv1.SelectedItems(0).SubItems(0).Text
                InkEdit1.Text = m_FileName
                InkText = m_FileName
            End If
        Catch ex As Exception
            mm = ex.StackTrace & " - " & ex.Message
        End Try
    End Sub
    Private Sub btnOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOpen.Click

        ' Reads the full path with the extension rule applied before any check.
        DialogFileName = FileName
        Dim Result As DialogResult
        Try
            If DialogMode = eDialogMode.Open Then

                ' In Open mode, a missing file shows a message, cancels and hides the form.
                If File.Exists(DialogFileName) = False Then
                    MsgBox("The File " & DialogFileName & " does not exist!", MsgBoxStyle.Information, "File does not exist")
                    DialogResult = Windows.Forms.DialogResult.Cancel
                    Me.Visible = False
                    Exit Sub
                End If

            End If

            ' Records the folder among recent folders before the Save check, so it is recorded
            ' even if the overwrite is declined.
            SavePath()

            If DialogMode = eDialogMode.Save Then

                If File.Exists(DialogFileName) Then
                    ' MsgBoxResult.No and DialogResult.No share the value 7, so the cast keeps the
                    ' Yes/No answer.
                    Result = CType(MsgBox("The file """ & DialogFileName & """ already exists!  Do you want to overwrite it?", _
                        MsgBoxStyle.YesNo, "Overwrite Existing File?"), DialogResult)
                    If Result = Windows.Forms.DialogResult.No Then
                        DialogResult = Windows.Forms.DialogResult.Cancel
                        Exit Sub
                    End If

                End If
            End If
        Catch ex As Exception
            Dim mm As String
            mm = ex.StackTrace & " - " & ex.Message
        End Try
        ' Any path that reaches here, including a caught exception, ends with OK.
        DialogResult = Windows.Forms.DialogResult.OK

    End Sub
    Public Sub RefreshTree()
        Dim bTree As Boolean
        Try
            ' Tab 0 is selected while the shell tree refreshes, and tab 1 is restored afterwards
            ' if it was showing.
            If Me.TabControl1.SelectedIndex = 1 Then
                bTree = True
                Me.TabControl1.SelectedIndex = 0
            End If
            Me.ExpTree1.RefreshTree(Nothing)
            If bTree Then Me.TabControl1.SelectedIndex = 1
        Catch ex As Exception
        End Try
    End Sub
    Private Sub SavePath()
        Try
            ' Only folders that exist are passed on to be recorded.
            If Directory.Exists(m_SelectedPath) Then
                ModStructures.TrackRecentDirectories(m_SelectedPath)
            End If

        Catch ex As Exception

        End Try

    End Sub
    Public Sub LoadRecentFolders()

        Dim s As String
        Try

            Me.TreeView1.Nodes.Clear()
            ' Dir1 to Dir10 are read under the "JalnoLor" settings key. A missing entry yields "",
            ' and AddNode skips it because Directory.Exists("") is False.
            s = GetSetting("JalnoLor", "RecentDirs", "Dir1", "")
            AddNode(s)

            ' The most recent folder becomes the starting folder when no folder is set or the
            ' folder is the text "Desktop".
            If Len(m_SelectedPath) = 0 Or m_SelectedPath = "Desktop" Then
                m_SelectedPath = s
                SetPath(s)
            End If
            s = GetSetting("JalnoLor", "RecentDirs", "Dir2", "")
            AddNode(s)
            s = GetSetting("JalnoLor", "RecentDirs", "Dir3", "")
            AddNode(s)
            s = GetSetting("JalnoLor", "RecentDirs", "Dir4", "")
            AddNode(s)
            s = GetSetting("JalnoLor", "RecentDirs", "Dir5", "")
            AddNode(s)
            s = GetSetting("JalnoLor", "RecentDirs", "Dir6", "")
            AddNode(s)
            s = GetSetting("JalnoLor", "RecentDirs", "Dir7", "")
            AddNode(s)
            s = GetSetting("JalnoLor", "RecentDirs", "Dir8", "")
            AddNode(s)
            s = GetSetting("JalnoLor", "RecentDirs", "Dir9", "")
            AddNode(s)
            s = GetSetting("JalnoLor", "RecentDirs", "Dir10", "")
            AddNode(s)


        Catch ex As Exception

        End Try

    End Sub

    Private Sub AddNode(s As String)
        Dim ATreeNode As TreeNode
        Dim sSplit() As String
        Dim sFirstLastPart As String
        Dim sSecondLastPart As String
        Try
            ' Paths that don't exist, including "", add no node.
            If Directory.Exists(s) Then

                ATreeNode = New TreeNode
                ' Tag keeps the full path for TreeView1_AfterSelect, while Text may be shortened
                ' below.
                ATreeNode.Tag = s
                ' Paths of 20 characters or fewer are shown as they are.
                If Len(s) > 20 Then

                    sSplit = Split(s, "\")
                    Select Case UBound(sSplit)
                        ' A long path with no backslash returns early and gets no node.
                        Case 0
                            Exit Sub

                        Case 1, 2
                            ATreeNode.Text = s

                        ' Example: "D:\Programs\LongFolderName\Bin" has four parts. Its
                        ' second-last part has 14 characters, so it is cut to 7 plus "...", giving
                        ' "D:\LongFol...\Bin".
                        Case 3
                            sFirstLastPart = sSplit(UBound(sSplit) - 1)
                            If Len(sFirstLastPart) > 10 Then sFirstLastPart = Mid(sFirstLastPart, 1, 7) & "..."
                            s = sSplit(0) & "\" & sFirstLastPart & "\" & sSplit(UBound(sSplit))
                            ATreeNode.Text = s

                        Case Else
                            ' Example: "C:\Work\Clients\Archive\Reports" is shown as
                            ' "C:\...\Archive\Reports", keeping the drive and the last two parts.
                            sSecondLastPart = sSplit(UBound(sSplit) - 1)
                            If Len(sSecondLastPart) > 10 Then sSecondLastPart = Mid(sSecondLastPart, 1, 7) & "..."
                            s = sSplit(0) & "\...\" & sSecondLastPart & "\" & sSplit(UBound(sSplit))
                            ATreeNode.Text = s

                    End Select

                Else
                    ATreeNode.Text = s
                End If

                TreeView1.Nodes.Add(ATreeNode)
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub frmFileDialog_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Try
            ' Each time the form is activated, the name box gets focus with its text selected, so
            ' typing replaces it.
            InkEdit1.SelectAll()
            InkEdit1.Focus()
        Catch ex As Exception


        End Try

    End Sub

    Private Sub frmFileDialog_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub frmFileDialog_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Try

            ' The recent folders are loaded before the button state is set, because loading can
            ' change the folder through SetPath.
            LoadRecentFolders()

            If Len(InkEdit1.Text) = 0 Then
                btnOpen.Enabled = False
            Else
                btnOpen.Enabled = True
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClear.Click

        InkEdit1.Text = ""
        ' InkText is cleared as well, so the FileName getter sees the empty name even before
        ' TextChanged runs.
        InkText = ""

    End Sub

    Private Sub LV1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lv1.ColumnClick

        Try
            ' A second click on the same column sorts it descending and resets Lastcol to -1, so a
            ' third click sorts it ascending again.
            If Lastcol = e.Column Then
                Me.lv1.ListViewItemSorter = New ListViewItemReverseComparer(e.Column)
                Lastcol = -1
            Else
                Me.lv1.ListViewItemSorter = New ListViewItemComparer(e.Column)
                Lastcol = e.Column
            End If


            Me.lv1.Sort()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Compares list rows by column: 0 for name and 2 for type as strings, 1 for size as a number
    ''' and 3 for date.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer
        Private col As Integer

        Public Sub New()
            col = 0
        End Sub

        Public Sub New(ByVal column As Integer)
            col = column
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
               Implements System.Collections.IComparer.Compare

            Try
                Select Case col
                    Case 0, 2

                        Return [String].Compare(CType(x, ListViewItem).SubItems(col).Text, CType(y, ListViewItem).SubItems(col).Text)
                    Case 1
                        Dim f1 As String = CType(x, ListViewItem).SubItems(col).Text
                        Dim f2 As String = CType(y, ListViewItem).SubItems(col).Text

                        ' The text is parsed after " KB" is removed. Cells that don't convert,
                        ' such as "500 Bytes" or a folder's empty size, raise an exception, and
                        ' Compare then returns 0, so those rows count as equal.
                        f1 = Replace(f1, " KB", "")
                        f2 = Replace(f2, " KB", "")
                        Dim l1, l2 As Long
                        l1 = CLng(f1)
                        l2 = CLng(f2)
                        If l1 < l2 Then
                            Return -1
                        ElseIf l1 = l2 Then
                            Return 0
                        ElseIf l1 > l2 Then
                            Return 1
                        Else
                            Return 0
                        End If

                    Case 3
                        Dim f1 As String = CType(x, ListViewItem).SubItems(col).Text
                        Dim f2 As String = CType(y, ListViewItem).SubItems(col).Text
                        Dim d1, d2 As Date

                        ' Empty date cells, such as those for disks, fail CDate, and the pair is
                        ' treated as equal through the Catch.
                        d1 = CDate(f1)
                        d2 = CDate(f2)
                        If Date.Compare(d1, d2) < 0 Then
                            Return -1
                        ElseIf Date.Compare(d1, d2) = 0 Then
                            Return 0
                        ElseIf Date.Compare(d1, d2) > 0 Then
                            Return 1
                        Else
                            Return 0
                        End If

                End Select
            Catch ex As Exception

            End Try
        End Function

    End Class

    ''' <summary>
    ''' Matches ListViewItemComparer but with each result reversed: strings are compared with y and
    ''' x swapped, and number and date comparisons have their signs flipped.
    ''' </summary>
    Public Class ListViewItemReverseComparer
        Implements IComparer
        Private col As Integer

        Public Sub New()
            col = 0
        End Sub

        Public Sub New(ByVal column As Integer)
            col = column
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
               Implements System.Collections.IComparer.Compare

            Try

                Select Case col
                    Case 0, 2

                        Return [String].Compare(CType(y, ListViewItem).SubItems(col).Text, CType(x, ListViewItem).SubItems(col).Text)
                    Case 1
                        Dim f1 As String = CType(x, ListViewItem).SubItems(col).Text
                        Dim f2 As String = CType(y, ListViewItem).SubItems(col).Text

                        f1 = Replace(f1, " KB", "")
                        f2 = Replace(f2, " KB", "")
                        Dim l1, l2 As Long
                        l1 = CLng(f1)
                        l2 = CLng(f2)
                        If l1 > l2 Then
                            Return -1
                        ElseIf l1 = l2 Then
                            Return 0
                        ElseIf l1 < l2 Then
                            Return 1
                        Else
                            Return 0
                        End If

                    Case 3
                        Dim f1 As String = CType(x, ListViewItem).SubItems(col).Text
                        Dim f2 As String = CType(y, ListViewItem).SubItems(col).Text
                        Dim d1, d2 As Date

                        d1 = CDate(f1)
                        d2 = CDate(f2)
                        If Date.Compare(d1, d2) > 0 Then
                            Return -1
                        ElseIf Date.Compare(d1, d2) = 0 Then
                            Return 0
                        ElseIf Date.Compare(d1, d2) < 0 Then
                            Return 1
                        Else
                            Return 0
                        End If

                End Select
            Catch ex As Exception

            End Try
        End Function

    End Class
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Try
            ExpTree1.Select()
            ' The full path kept in Tag, not the shortened label, is opened in the shell tree.
            SetPath(CStr(e.Node.Tag), True)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub InkEdit1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InkEdit1.TextChanged
        Dim sFiles() As String
        Try
            ' InkText is updated first, because the FileName getter below reads it.
            InkText = InkEdit1.Text
            DialogFileName = FileName
            If Len(InkEdit1.Text) = 0 Then
                btnOpen.Enabled = False
            Else
                If DialogMode = eDialogMode.Open Then
                    ' Open mode enables the button if the full name exists, or if any file in the
                    ' folder starts with the typed text. For example, "rep" matches "report.xml".
                    ' An invalid pattern throws and leaves the button as it was.
                    If File.Exists(FileName) Then
                        btnOpen.Enabled = True

                    Else
                        sFiles = Directory.GetFiles(m_SelectedPath, InkEdit1.Text & "*")
                        If UBound(sFiles) > -1 Then
                            btnOpen.Enabled = True
                        Else
                            btnOpen.Enabled = False
                        End If
                    End If
                Else
                    ' Save mode accepts any name that is not empty.
                    btnOpen.Enabled = True
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button2.Click


        Try

            Dim Dlg As New frmCreateDirectory
            ' The new folder dialog starts from the current folder, and the tree is refreshed only
            ' when it returns OK.
            Dlg.Path = SelectedPath
            Dlg.ShowDialog()
            If Dlg.DialogResult = Windows.Forms.DialogResult.OK Then
                ExpTree1.RefreshTree(Nothing)
            End If
            Dlg.Close()
            Dlg.Dispose()

        Catch ex As Exception

        End Try

    End Sub


    Private Sub btnList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnList.Click

        Try
            lv1.View = View.List
            ' Each view button hides the view-choice panel that Button1 opens.
            pnlView.Visible = False
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnTiles_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnTiles.Click

        Try

            lv1.View = View.LargeIcon
            pnlView.Visible = False
        Catch ex As Exception


        End Try

    End Sub

    Private Sub btnIcons_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnIcons.Click

        Try

            lv1.View = View.SmallIcon
            pnlView.Visible = False
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnDetails_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDetails.Click

        Try

            lv1.View = View.Details
            pnlView.Visible = False
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click


        pnlView.Visible = True

    End Sub

    Private Sub frmFileDialog_VisibleChanged(sender As Object, e As System.EventArgs) Handles MyBase.VisibleChanged


        Try
            ' DialogFileName is set again whenever visibility changes, so it holds the current
            ' full name when the form is hidden.
            DialogFileName = FileName
        Catch ex As Exception

        End Try

        Try
            Dim bTree As Boolean
            If Me.Visible Then
                If Me.TabControl1.SelectedIndex = 1 Then bTree = True
                ' Tab 0 is selected while the image lists and recent folders load, and tab 1 is
                ' restored afterwards if it was showing.
                Me.TabControl1.SelectedIndex = 0
                ' Gives lv1 the shell image lists that DoLoadLv's icon indexes refer to.
                SystemImageListManager.SetListViewImageList(lv1, True, False)
                SystemImageListManager.SetListViewImageList(lv1, False, False)

                LoadRecentFolders()
                If bTree Then Me.TabControl1.SelectedIndex = 1

            End If


        Catch ex As Exception

        End Try

    End Sub

    Private Sub cboFilter_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboFilter.SelectedIndexChanged
        Dim sTemp As String
        Dim CSI As ExpTreeLib.CShItem
        Dim temp() As String
        Dim Filter() As String
        Dim i As Integer
        Try
            CSI = ExpTree1.SelectedItem
            ' The list is refilled first, so it uses the newly chosen pattern in cboFilter.Text.
            FillListView(m_SelectedPath, CSI)
            ExpTree1.RefreshTree(Nothing)
        Catch ex As Exception
        End Try
        Try
            sTemp = cboFilter.Text
            temp = Split(sTemp, "|")

            ' Example: the entry "Text|*.txt;*.doc" gives "*.txt;*.doc". Splitting on "*." yields
            ' "", "txt;" and "doc", so DefaultExt becomes "doc" and All_Ext becomes "", "txt" and
            ' "doc".
            sTemp = temp(UBound(temp))
            Filter = Split(sTemp, "*.")
            DefaultExt = Filter(UBound(Filter))
            ReDim Me.All_Ext(UBound(Filter))
            For i = 0 To UBound(Filter)
                All_Ext(i) = Replace(Filter(i), ";", "")
            Next
        Catch ex As Exception

        End Try

    End Sub

    Private Sub lv1_DoubleClick(sender As Object, e As System.EventArgs) Handles lv1.DoubleClick
        Dim mm As String
        Try

            ' On a file row, the name is taken and the form closes with OK. On a folder row, which
            ' has an empty size, the shell tree moves to that folder's Path instead.
            If Len(lv1.SelectedItems(0).SubItems(1).Text) > 3 Then
                m_FileName = lv1.SelectedItems(0).SubItems(0).Text

                InkEdit1.Text = m_FileName
                InkText = m_FileName
                DialogFileName = FileName

                ' Setting DialogResult and then hiding the form ends a modal ShowDialog with OK.
                DialogResult = System.Windows.Forms.DialogResult.OK

                Me.Hide()
                Try
                    frmxml.Activate()
                Catch ex As Exception

                End Try
            Else
                ExpTree1.ExpandANode(CType(lv1.SelectedItems(0).Tag, ExpTreeLib.CShItem).Path)
            End If
        Catch ex As Exception
            mm = ex.StackTrace & " - " & ex.Message
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click

    End Sub

End Class
