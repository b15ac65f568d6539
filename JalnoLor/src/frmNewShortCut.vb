Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Xml

''' <summary>
''' Manages the shortcuts in Shortcuts.XML beside the program (&lt;shortcuts&gt;&lt;sc alias=".." text=".."/&gt;):
''' Save writes the grid back and reloads the main window's shortcuts.
''' </summary>
Friend Class frmNewShortCut
    Inherits System.Windows.Forms.Form

    Private dgShortCuts As New DataGridView
    Private WithEvents btnSave As New Button
    Private btnCancel As New Button

    Private ReadOnly Property ShortCutFile() As String
        Get
            ' Recomputed on each access from the executable's folder, so load and save always use
            ' the same file.
            Return Path.GetDirectoryName(Application.ExecutablePath) + "\Shortcuts.XML"
        End Get
    End Property

    Public Sub New()
        Me.Text = "Manage Shortcuts"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(520, 360)
        dgShortCuts.SetBounds(10, 10, 500, 300)
        dgShortCuts.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        ' Column order matters: cell 0 is written as the alias and cell 1 as the text, both when
        ' loading and when saving.
        dgShortCuts.Columns.Add("Alias", "Shortcut")
        dgShortCuts.Columns.Add("Text", "Text")
        dgShortCuts.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        btnSave.SetBounds(350, 322, 75, 28)
        btnSave.Text = "Save"
        btnSave.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnCancel.SetBounds(435, 322, 75, 28)
        btnCancel.Text = "Cancel"
        btnCancel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnCancel.DialogResult = DialogResult.Cancel
        AddHandler btnCancel.Click, Sub() Me.Close()
        Me.Controls.AddRange(New Control() {dgShortCuts, btnSave, btnCancel})
        ' Without the file the grid starts empty and Save creates it.
        If File.Exists(ShortCutFile) Then
            Dim xmlDoc As New XmlDocument
            xmlDoc.Load(ShortCutFile)
            ' The path is relative to the document, so the root element must be "shortcuts";
            ' GetAttribute gives "" for a missing attribute.
            For Each xmlElem As XmlElement In xmlDoc.SelectNodes("shortcuts/sc")
                dgShortCuts.Rows.Add(xmlElem.GetAttribute("alias"), xmlElem.GetAttribute("text"))
            Next
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Dim xmlDoc As New XmlDocument
        ' The whole file is rebuilt from the grid, so rows deleted in the grid disappear from it.
        Dim xmlRoot As XmlElement = xmlDoc.AppendChild(xmlDoc.CreateElement("shortcuts"))
        For Each row As DataGridViewRow In dgShortCuts.Rows
            ' Appending "" turns an empty (Nothing) cell into "", so the placeholder new row and
            ' rows with no alias are skipped; an empty text is still saved.
            If row.IsNewRow OrElse Len(row.Cells(0).Value & "") = 0 Then Continue For
            Dim xmlElem As XmlElement = xmlRoot.AppendChild(xmlDoc.CreateElement("sc"))
            xmlElem.SetAttribute("alias", row.Cells(0).Value & "")
            xmlElem.SetAttribute("text", row.Cells(1).Value & "")
        Next
        xmlDoc.Save(ShortCutFile)
        ' Runs after Save so the main window reads the file just written.
        ABC.MDIForm.LoadShortCuts()
        Me.Close()
    End Sub

End Class
