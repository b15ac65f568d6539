' These members of the main form cover menu check toggles, the gestures setting applied to the
' template builder's ink panel, the tracking-report entry point, and an Outlook calendar lookup.
' They also keep the global values document (ioGlobalDoc and its root ioDataElem) in an
' ActIO.ActIO file. Load, save and delete all resolve that file's folder the same way: FolderPath,
' or else a default folder under GetMyDocumentsJalnoLorPath. SaveGlobalValues calls
' LoadGlobalValues first when no document is in memory. Option Compare Text makes the string
' comparisons and Select Case below case-insensitive.
Option Compare Text
Option Explicit On
Option Strict Off
Imports JalnoLor.ModGlobals
Imports JalnoLor.ModStructures
Imports System.Data.Sql
Imports System.IO
Imports System.Xml
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports Microsoft.Win32.Registry
Imports System.Configuration.Install.AssemblyInstaller
Imports IWZ = nsoftware.IPWorksZip
Imports expTreelib


Partial Public Class SDKMainForm
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Passes the code straight to GetComputernamefromRegistrationCode with no checking of its own.
	''' </summary>
	Public Function GetcomputerNameFromSoftwareCode(ByVal sCode As String) As String
		Return GetComputernamefromRegistrationCode(sCode)
	End Function

	Private Sub mnuResizeImages_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuResizeImages.Click
		mnuResizeImages.Checked = Not (mnuResizeImages.Checked)
	End Sub

	Private Sub mnuShowFolderSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowFolderSearch.Click

	End Sub
	''' <summary>
	''' The value is kept as the Checked state of mnuDisableGestures; when checked, the setter puts
	''' the panel in ink-only mode, otherwise in ink-and-gesture mode.
	''' </summary>
	Public Property GesturesEnabled() As Boolean
		Get
			Return mnuDisableGestures.Checked
		End Get
		Set(ByVal Value As Boolean)
			mnuDisableGestures.Checked = Value
			' Errors while switching the mode are swallowed, and the menu check has already been
			' set by then.
			Try
				If Not MYfrmxml Is Nothing Then
                    ' The panel changes only when MYfrmxml and frmTemplateBuilder exist and the
                    ' panel is both ink-enabled and enabled.
                    If Not frmTemplateBuilder Is Nothing AndAlso frmTemplateBuilder.Panel1.InkEnabled And frmTemplateBuilder.Panel1.Enabled Then
                        If mnuDisableGestures.Checked Then
                            frmTemplateBuilder.Panel1.CollectionMode = Microsoft.Ink.CollectionMode.InkOnly
                        Else
                            frmTemplateBuilder.Panel1.CollectionMode = Microsoft.Ink.CollectionMode.InkAndGesture
                        End If
                    End If
				End If
			Catch ex As Exception
			End Try

		End Set
	End Property
	Private Sub mnuDisableAutoScroll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDisableAutoScroll.Click
		Dim isHandled As Boolean
		' The menu text goes to ABC.MenuPreClick first; if it sets isHandled, the toggle below is
		' skipped.
		ABC.MenuPreClick(sender.Text, isHandled)
		If isHandled Then
			Return
		End If
		mnuDisableAutoScroll.Checked = Not (mnuDisableAutoScroll.Checked)

	End Sub
	''' <summary>
	''' The results come from EnteredUsername and EnteredPassword, read after the modal dialog
	''' closes and before it is disposed.
	''' </summary>
	Public Sub PromptForUserNameAndPassword(ByRef sUsername As String, ByRef sPassword As String)
		Dim dlg As New frmUserAndPassword
		dlg.ShowDialog()
		sUsername = EnteredUsername
		sPassword = EnteredPassword
		dlg.Dispose()
	End Sub

	Private Sub SDKMainForm_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles Me.GiveFeedback


	End Sub

	Private Sub mnuViewTrackingReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewTrackingReport.Click
		Try

			Dim oNode As TreeNode
			oNode = tvFolders.SelectedNode
			Dim sFileName As String

			If oNode Is Nothing Then
				MsgBox("Please select a file to view ""Track Who Viewed"" results on.", MsgBoxStyle.Information, "Nothing Selected")
				Exit Sub
			End If

			' Only nodes with image index 2 count as documents; their Tag is used as the file
			' name.
			If oNode.ImageIndex = 2 Then

				sFileName = oNode.Tag
				GetTrackingData(sFileName)
				Exit Sub
			Else
				MsgBox("You can only ""Track Who Viewed"" from a Document (.ActInk)", MsgBoxStyle.Information, "Cannot View Tracking Data")
				Exit Sub
			End If

		Catch ex As Exception
			MsgBox(ex.StackTrace & " - " & ex.Message)
		End Try
	End Sub
	''' <summary>
	''' This shows the not-enabled message for every call and never uses sFileName.
	''' </summary>
	Public Sub GetTrackingData(ByVal sFileName As String)



		MsgBox("""Track Who Viewed"" is not turned on.  Contact TEch Support to get a version that tracks who viewed the form!", MsgBoxStyle.Information, """Track Who Viewed"" not enabled in this application")
		Exit Sub

	End Sub

	''' <summary>
	''' Keeps 24 pixels of the panel free; a 300-pixel panel gives a 276-pixel tree, and a panel of
	''' 24 or less leaves the tree height as it was.
	''' </summary>
	Private Sub Panel7_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel7.Resize
		If Panel7.Height > 24 Then
			tvFolders.Height = Panel7.Height - 24

		End If
	End Sub

	Private Sub PatientFolderWatcher_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles PatientFolderWatcher.Changed
	End Sub
	''' <summary>
	''' Only file creation in the watched folder triggers a refresh; the other watcher events do
	''' nothing.
	''' </summary>
	Private Sub PatientFolderWatcher_Created(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles PatientFolderWatcher.Created
		FavoriteFormWindows(False, True, False, True)
	End Sub
	Private Sub PatientFolderWatcher_Deleted(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles PatientFolderWatcher.Deleted

	End Sub

	Private Sub PatientFolderWatcher_Renamed(ByVal sender As Object, ByVal e As System.IO.RenamedEventArgs) Handles PatientFolderWatcher.Renamed


	End Sub

	''' <summary>
	''' If the file cannot be parsed, an empty data root is put in its place, so callers still get
	''' an element. Other errors are swallowed and leave the document as it was.
	''' </summary>
	Public Sub LoadGlobalValues()
		Try

			Dim sFolderPath As String
			sFolderPath = FolderPath

			If Len(sFolderPath) = 0 Then
				Dim sBase As String = GetMyDocumentsJalnoLorPath() & ""
				sFolderPath = sBase & "\My Documents Folder"
				If Not Directory.Exists(sFolderPath) Then
					Directory.CreateDirectory(sFolderPath)
					' The default path is saved as a setting only when its folder had to be
					' created.
					SaveSetting("JalnoLor", "Options", "FolderPath", sFolderPath)
				End If
			End If
			Dim sIOPath As String = sFolderPath & "\ActIO.ActIO"
			Dim oData As XmlElement

			If File.Exists(sIOPath) Then
				ioGlobalDoc = New XmlDocument
				Try
					ioGlobalDoc.Load(sIOPath)
				Catch loadEx As Exception
					ioGlobalDoc = New XmlDocument
					ioGlobalDoc.AppendChild(ioGlobalDoc.CreateElement("data"))
				End Try
				ioDataElem = ioGlobalDoc.FirstChild
			Else
				ioGlobalDoc = New XmlDocument

				oData = ioGlobalDoc.CreateElement("data")
				ioGlobalDoc.AppendChild(oData)
				ioDataElem = ioGlobalDoc.FirstChild
			End If

		Catch ex As Exception
		End Try
	End Sub
	''' <summary>
	''' Removes only the file; the in-memory document stays, so a later SaveGlobalValues writes it
	''' back.
	''' </summary>
	Public Sub DeleteGlobalValues()
		Try

			Dim sFolderPath As String
			sFolderPath = FolderPath

			If Len(sFolderPath) = 0 Then
				Dim sBase As String = GetMyDocumentsJalnoLorPath() & ""
				sFolderPath = sBase & "\My Documents Folder"
				If Not Directory.Exists(sFolderPath) Then
					Directory.CreateDirectory(sFolderPath)
					SaveSetting("JalnoLor", "Options", "FolderPath", sFolderPath)
				End If
			End If
			Dim sIOPath As String = sFolderPath & "\ActIO.ActIO"


			If File.Exists(sIOPath) Then
				File.Delete(sIOPath)
			End If

		Catch ex As Exception
		End Try
	End Sub
	Public Sub SaveGlobalValues()
		Try

			Dim sFolderPath As String
			sFolderPath = FolderPath

			If Len(sFolderPath) = 0 Then
				Dim sBase As String = GetMyDocumentsJalnoLorPath() & ""
				sFolderPath = sBase & "\My Documents Folder"
				If Not Directory.Exists(sFolderPath) Then
					Directory.CreateDirectory(sFolderPath)
					SaveSetting("JalnoLor", "Options", "FolderPath", sFolderPath)
				End If
			End If
			Dim sIOPath As String = sFolderPath & "\ActIO.ActIO"

			' With no document in memory, the load either reads the file or builds an empty data
			' root before saving.
			If ioGlobalDoc Is Nothing Then LoadGlobalValues()

			ioGlobalDoc.Save(sIOPath)

		Catch ex As Exception
			MsgBox("Global values could not be saved: " & ex.Message, MsgBoxStyle.Exclamation, "Save Failed")
		End Try
	End Sub
	''' <summary>
	''' Outlook narrows calendar items to the date range and a subject band by first letter. Each
	''' item is then kept only if its subject contains the text, ignoring case. Matches start at
	''' index 1 as start|:|body, and index 0 stays empty.
	''' </summary>
	Public Function GetOutLookAppointments(ByVal sAppointmentSubject As String, ByVal dStart As Date, ByVal dEnd As Date) As String()

		Try
			Dim xApp As New Microsoft.Office.Interop.Outlook.ApplicationClass
			Dim NMS As Microsoft.Office.Interop.Outlook._NameSpace = xApp.Session
			Dim fFolder As Microsoft.Office.Interop.Outlook.MAPIFolder = NMS.GetDefaultFolder(Microsoft.Office.Interop.Outlook.OlDefaultFolders.olFolderCalendar)
			Dim sName As String = fFolder.Name
			Dim sRestrict As String
			Dim iCount As Integer
			Dim saReturn() As String = {}
			Dim saTemp() As String
			Dim dDate2 As Date
			Dim oItem As Microsoft.Office.Interop.Outlook.AppointmentItem
			Dim sTimes As String
			Dim istr As Integer
			Dim sSearchCriteria As String
			Dim sSearchBefore As String
			Dim sSearchAfter As String
			Dim csubject As String

			sAppointmentSubject = Trim(sAppointmentSubject)

			' For "Smith" the letter is S, giving the band Subject > 'RZZZZ' AND Subject < 'T'. An
			' empty subject makes Asc fail, and the Catch handles it.
			sSearchCriteria = Mid(sAppointmentSubject, 1, 1)
			sSearchCriteria = UCase(sSearchCriteria)
			sSearchBefore = Chr(Asc(sSearchCriteria) + 1)
			sSearchAfter = Chr(Asc(sSearchCriteria) - 1)
			' Covers whole days, from 12:00 AM on dStart to 11:59 PM on dEnd.
			sRestrict = "[Start] >= '" & dStart.ToShortDateString & " 12:00 AM'"
			sRestrict = sRestrict & " AND [Start] <= '" & dEnd.ToShortDateString & " 11:59 PM'"
			Select Case sSearchCriteria
				Case "Z"
					sRestrict = sRestrict & " AND [Subject] > 'YZZZZ' "
				Case "A"
					sRestrict = sRestrict & " AND [Subject] < 'B' "
				Case Else
					sRestrict = sRestrict & " AND [Subject] > '" & sSearchAfter & "ZZZZ' AND [Subject] < '" & sSearchBefore & "'"

			End Select
			Dim fItems As Microsoft.Office.Interop.Outlook.Items = fFolder.Items.Restrict(sRestrict)
			fItems.Sort("[Start]")
			iCount = fItems.Count
			' Sized iCount plus one so that slots 1 to iCount fit, since slot 0 is not filled.
			ReDim saReturn(0 To iCount)
			' i is the next free slot, starting at 1. It is a String converted implicitly under
			' Option Strict Off.
			Dim i As String
			i = 1


			For istr = 1 To iCount

				oItem = fItems.Item(istr)
				dDate2 = oItem.Start
				sTimes = dDate2.ToShortTimeString
				If sTimes = "12:00 AM" Then
					sTimes = "All Day"
				End If
				csubject = oItem.Subject
				If InStr(csubject, sAppointmentSubject, CompareMethod.Text) > 0 Then
					saReturn(CType(i, Integer)) = oItem.Start & "|:|" & oItem.Body
					i = i + 1


				End If

			Next
			' Trims to the slots used; three matches make i 4, giving four entries with slot 0
			' empty, and no matches leave one entry.
			ReDim Preserve saReturn(0 To i - 1)
			If fFolder.Folders.Count > 0 Then
			End If
			Return saReturn

		Catch
			' Any failure returns a single empty entry, the same shape as a search with no
			' matches.
			Dim saReturn(0) As String
			Return saReturn

		End Try

	End Function

End Class
