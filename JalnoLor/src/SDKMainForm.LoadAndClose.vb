' Builds the Picklist table from other tables, handles closing the main form, and picks the
' handwriting recognizer and interface language. On Load, SDKDoNotClose is set so the first close
' only hides the form, and ChangeLanguage runs unless the language is English. Later closes go
' through ABC.MenuPreClick("MDI Exit"), which decides whether closing is cancelled. ChooseLanguage
' reads the saved language, checks one menu item, sets MyLanguage and calls ChangeLanguage. It
' then creates myRecoContext from the matching installed recognizer, or from the first one. Option
' Compare Text makes the string comparisons and Select Case matches in this file case-insensitive.
Option Compare Text

Imports Microsoft.Ink

Partial Public Class SDKMainForm
    Inherits System.Windows.Forms.Form

    Public Sub CreatePicklist()
        Dim myPL As String
        Dim tmpCode1 As String
        Dim tmpCode2 As String
        Dim tTable As New DataTable
        Dim nRow As Integer
        Dim nCol As Integer
        Dim TableName As String
        Dim SQLString As String
        Dim tmpDT As New DataTable
        ' The table list and each source table are read through DBLink2, while rows are inserted
        ' through DBLink.
        tTable = DBLink2.GetDataTable("Select name from usertables")
        ' NextID is a String, but adding 1 gives numeric addition: "1" becomes "2". IDs keep
        ' counting across all tables and do not restart per table, so two tables with 3 rows each
        ' get IDs 1 to 6.
        Dim NextID As String = 1
        For nCol = 0 To tTable.Rows.Count - 1
            TableName = CStr(tTable.Rows(nCol).Item(0))
            SQLString = "Select * from " & TableName & " order by sortorder"
            tmpDT = DBLink2.GetDataTable(SQLString)
            For nRow = 0 To tmpDT.Rows.Count - 1
                ' Appending an empty string turns a null column value into an empty string before
                ' Trim.
                tmpCode1 = Trim(tmpDT.Rows(nRow).Item("Code1") & "")
                tmpCode2 = Trim(tmpDT.Rows(nRow).Item("Code2") & "")
                myPL = Trim(tmpDT.Rows(nRow).Item("DisplayText") & "")
                ' Single quotes are doubled so the text can sit inside a SQL string literal.
                ' Because myPL is escaped here, it is not escaped again in the insert statement.
                myPL = Replace(myPL, "'", "''")
                Dim tCat As String
                Try
                    ' If the source table has no CAT column, Item throws and the category is
                    ' stored as empty.
                    tCat = Trim(tmpDT.Rows(nRow).Item("CAT") & "")
                Catch
                    tCat = ""
                End Try
                Dim mSort As Integer
                Try
                    ' If sortorder cannot be converted to an Integer, for example when it is null,
                    ' the row is stored with SortOrder -1.
                    mSort = tmpDT.Rows(nRow).Item("sortorder")
                Catch
                    mSort = -1
                End Try
                ' Each row becomes one Picklist row that is Active=1, with PicklistName set to its
                ' source table's name. A Code1 of O'Neil is written as 'O''Neil'.
                SQLString = "Insert into Picklist(PicklistID,Active,SortOrder,Code1,Code2,DisplayText,Category,PicklistName) Values (" & NextID & ",1," & mSort & ",'" & Replace(tmpCode1, "'", "''") & "','" & Replace(tmpCode2, "'", "''") & "','" & myPL & "','" & Replace(tCat, "'", "''") & "','" & Replace(TableName, "'", "''") & "')"
                NextID = NextID + 1
                DBLink.InsertData(SQLString)
            Next
        Next
    End Sub

    Private Sub SDKMainForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim tCancel As Boolean
        ' Runs the same "MDI Exit" handler after the form has closed. tCancel is not read
        ' afterwards, because closing can no longer be cancelled here.
        ABC.MenuPreClick("MDI Exit", tCancel)
    End Sub

    Private Sub SDKMainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' The first close after Load cancels and only hides the form. The flag is then cleared so
        ' the next close goes through the exit handler.
        If SDKDoNotClose = True Then
            e.Cancel = True
            Me.Visible = False
            SDKDoNotClose = False
            Exit Sub
        End If

        Dim tCancel As Boolean
        ' e.Cancel takes whatever value tCancel has after MenuPreClick returns.
        ABC.MenuPreClick("MDI Exit", tCancel)
        e.Cancel = tCancel
    End Sub

    Private Sub SDKMainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SDKDoNotClose = True
        ' Stores the screen DPI in both directions for use elsewhere in the form.
        MyDPI = DPIX()
        MyDPIY = DPIY()
        ' With English, no translation pass runs at load time.
        If MyLanguage = "English" Then Exit Sub
        ChangeLanguage()
    End Sub

    Public Sub ChooseLanguage()
        Dim fnd As Boolean

        Try
            ' All language items are unchecked first so that at most one ends up checked.
            mnuEnglishUS.Checked = False
            mnuGerman.Checked = False
            mnuDutch.Checked = False
            mnuPortugues.Checked = False
            mnuFrench.Checked = False
            mnuJapanese.Checked = False
            mnuKorean.Checked = False
            mnuChineseSimplified.Checked = False
            mnuChineseTraditional.Checked = False
            mnuEnglishUK.Checked = False
            mnuItalian.Checked = False
            mnuSpanish.Checked = False
            Dim myrecognizers As New Recognizers ''myrecognizers.Count=0   - No Supported Languages
            Dim Language As String
            Dim i As Integer
            If myrecognizers.Count > 0 Then
                ' The saved choice comes from the application's settings store under
                ' JalnoLor/Options/Language, with EnglishUS as the default.
                Language = GetSetting("JalnoLor", "Options", "Language", "EnglishUS")

                ' Only German and Dutch set MyLanguage to German; every other choice uses English
                ' for the interface. A stored value matching no case leaves every item unchecked
                ' and MyLanguage unchanged.
                Select Case Language
                    Case "EnglishUS"
                        mnuEnglishUS.Checked = True
                        MyLanguage = "English"
                    Case "German"
                        mnuGerman.Checked = True
                        MyLanguage = "German"
                    Case "French"
                        mnuFrench.Checked = True
                        MyLanguage = "English"
                    Case "Japanese"
                        mnuJapanese.Checked = True
                        MyLanguage = "English"
                    Case "Korean"
                        mnuKorean.Checked = True
                        MyLanguage = "English"
                    Case "ChineseSimplified"
                        mnuChineseSimplified.Checked = True
                        MyLanguage = "English"
                    Case "ChineseTraditional"
                        mnuChineseTraditional.Checked = True
                        MyLanguage = "English"
                    Case "EnglishUK"
                        mnuEnglishUK.Checked = True
                        MyLanguage = "English"
                    Case "Italian"
                        mnuItalian.Checked = True
                        MyLanguage = "English"
                    Case "Spanish"
                        mnuSpanish.Checked = True
                        MyLanguage = "English"
                    Case "Dutch"
                        mnuDutch.Checked = True
                        MyLanguage = "German"
                    Case "Portugues"
                        mnuPortugues.Checked = True
                        MyLanguage = "English"
                End Select
            Else
                ' With no recognizers installed, the expand-box option is unchecked and can no
                ' longer be toggled.
                mnuExpandBoxEnabled.Checked = False
                mnuExpandBoxEnabled.Enabled = False
            End If
            ' ChangeLanguage runs in both branches, so the interface follows MyLanguage even when
            ' no recognizer exists.
            ChangeLanguage()
            Try
                ' Recognizers are matched by their exact display name. Each match enables its menu
                ' item, and a context is created only for the checked one. An exception while
                ' walking the list is caught here and does not stop the fallback below.
                For i = 0 To myrecognizers.Count - 1
                    Language = myrecognizers(i).Name
                    Select Case Language
                        Case "Microsoft English (US) Handwriting Recognizer"
                            mnuEnglishUS.Enabled = True
                            If mnuEnglishUS.Checked Then
                                fnd = True
                                ' fnd records that the checked language's recognizer was found and
                                ' its context created.
                                myRecoContext = myrecognizers(i).CreateRecognizerContext
                                Dim rp As New RecognizerCapabilities
                                rp = myrecognizers(i).Capabilities
                                Dim t As Guid()
                                t = myrecognizers(i).SupportedProperties
                            End If
                        Case "Microsoft-Handschrifterkennung - Deutsch"
                            mnuGerman.Enabled = True
                            If mnuGerman.Checked Then
                                myRecoContext = myrecognizers(i).CreateRecognizerContext
                                fnd = True
                            End If
                        Case "Reconnaissance d'écriture Microsoft - Français"
                            mnuFrench.Enabled = True
                            If mnuFrench.Checked Then
                                myRecoContext = myrecognizers(i).CreateRecognizerContext
                                fnd = True
                            End If
                        Case "Microsoft 日本語手書き認識エンジン"
                            mnuJapanese.Enabled = True
                            If mnuJapanese.Checked Then
                                myRecoContext = myrecognizers(i).CreateRecognizerContext
                                fnd = True
                            End If
                        Case "Microsoft 한글 필기 인식기"
                            mnuKorean.Enabled = True
                            If mnuKorean.Checked Then
                                myRecoContext = myrecognizers(i).CreateRecognizerContext
                                fnd = True
                            End If
                        Case "Microsoft 中文(简体)手写识别器"
                            mnuChineseSimplified.Enabled = True
                            If mnuChineseSimplified.Checked Then
                                myRecoContext = myrecognizers(i).CreateRecognizerContext
                                fnd = True
                            End If
                        Case "Microsoft 中文 (繁體) 手寫辨識器"
                            mnuChineseTraditional.Enabled = True
                            If mnuChineseTraditional.Checked Then
                                myRecoContext = myrecognizers(i).CreateRecognizerContext
                                fnd = True
                            End If
                        Case "Microsoft English (UK) Handwriting Recognizer"
                            mnuEnglishUK.Enabled = True
                            If mnuEnglishUK.Checked Then
                                myRecoContext = myrecognizers(i).CreateRecognizerContext
                                fnd = True
                            End If
                        Case "Riconoscimento grafia italiana Microsoft"
                            mnuItalian.Enabled = True
                            If mnuItalian.Checked Then
                                myRecoContext = myrecognizers(i).CreateRecognizerContext
                                fnd = True
                            End If
                        Case "Reconocimiento de escritura a mano en español de Microsoft"
                            mnuSpanish.Enabled = True
                            If mnuSpanish.Checked Then
                                myRecoContext = myrecognizers(i).CreateRecognizerContext
                                fnd = True
                            End If
                        Case "Microsoft Nederlandstalige handschriftherkenning"
                            mnuDutch.Enabled = True
                            If mnuDutch.Checked Then
                                myRecoContext = myrecognizers(i).CreateRecognizerContext
                                fnd = True
                            End If
                        Case "Reconhecedor de Manuscrito da Microsoft para Português (Brasil)"
                            mnuPortugues.Enabled = True
                            If mnuPortugues.Checked Then
                                myRecoContext = myrecognizers(i).CreateRecognizerContext
                                fnd = True
                            End If
                    End Select
                Next
            Catch Ex As Exception
            End Try
            ' When the checked language has no installed recognizer, the first recognizer is used.
            ' For example, German saved with only an English recognizer present gives a context
            ' from index 0.
            If fnd = False Then
                myRecoContext = myrecognizers(0).CreateRecognizerContext
            End If
        Catch Ex As Exception
        End Try
    End Sub

End Class
