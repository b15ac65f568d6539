' Manages the speech user lexicon from one text box: words typed there can be added to or removed
' from the lexicon, the lexicon's words can be listed back into the box, and the box's text can be
' changed to lower or upper case. The add and remove handlers share one procedure: split the text,
' sort it, skip repeats and empty entries, and check each word against a pipe-delimited copy of
' the lexicon. Option Compare Text makes the = and InStr checks below ignore case.
Option Compare Text
Option Explicit On

Public Class Form8

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim vDict As New SpeechLib.SpLexiconClass
        Dim vDictID As Integer
        ' Passed as the language id argument of AddPronunciation.
        vDictID = 1033
        Dim vwords As SpeechLib.ISpeechLexiconWords
        Dim i As Integer
        Dim strwords As String
        strwords = TextBox1.Text
        strwords = Replace(strwords, vbCrLf, " ")
        Dim txtary() As String
        ' Line breaks became spaces, so this splits on spaces only; "a  b" gives "a", "", "b".
        txtary = Split(strwords, " ")
        ' Sorting makes repeated words adjacent, so comparing with the previous word (strwords) is
        ' enough to skip them.
        Array.Sort(txtary)
        strwords = ""
        Dim dictionarywords As String
        ' Each word is wrapped in pipes, so InStr on "|word|" matches whole words only and not
        ' part of a longer word.
        dictionarywords = "|"
        vwords = vDict.GetWords(SpeechLib.SpeechLexiconType.SLTUser, 0)
        For i = 0 To vwords.Count - 1
            dictionarywords = dictionarywords & vwords.Item(i).Word & "|"
        Next
        For i = 0 To UBound(txtary)
            If strwords = txtary(i) Then
                'Nothing/Do nothing because it is a dup
            Else
                ' Empty entries from consecutive spaces have length zero and are skipped.
                If Len(txtary(i)) Then
                    If InStr(dictionarywords, "|" & txtary(i) & "|") Then
                        'It is already in the dict
                    Else
                        vDict.AddPronunciation(txtary(i), vDictID)
                    End If
                    strwords = txtary(i)
                End If
            End If
        Next
        TextBox1.Text = ""
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim vDict As New SpeechLib.SpLexiconClass
        Dim vwords As SpeechLib.ISpeechLexiconWords
        vwords = vDict.GetWords(SpeechLib.SpeechLexiconType.SLTUser, 0)
        Dim dictwords() As String
        ' An empty lexicon gives ReDim to -1, which is an empty array, so the box is cleared.
        ReDim dictwords(vwords.Count - 1)
        Dim i As Integer
        For i = 0 To vwords.Count - 1
            dictwords(i) = vwords.Item(i).Word
        Next
        Array.Sort(dictwords)
        TextBox1.Text = ""
        TextBox1.Text = Join(dictwords, vbCrLf)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Applying lower or upper case first controls how words are stored when added afterwards.
        TextBox1.Text = LCase(TextBox1.Text)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        TextBox1.Text = UCase(TextBox1.Text)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim vDict As New SpeechLib.SpLexiconClass
        Dim vDictID As Integer
        vDictID = 1033
        Dim vwords As SpeechLib.ISpeechLexiconWords
        Dim i As Integer
        Dim strwords As String
        strwords = TextBox1.Text
        strwords = Replace(strwords, vbCrLf, " ")
        Dim txtary() As String
        txtary = Split(strwords, " ")
        Array.Sort(txtary)
        strwords = ""
        Dim dictionarywords As String
        dictionarywords = "|"
        vwords = vDict.GetWords(SpeechLib.SpeechLexiconType.SLTUser, 0)
        For i = 0 To vwords.Count - 1
            dictionarywords = dictionarywords & vwords.Item(i).Word & "|"
        Next
        For i = 0 To UBound(txtary)
            If strwords = txtary(i) Then
                'Nothing/Do nothing because it is a dup
            Else
                If Len(txtary(i)) Then
                    ' Only words found in the lexicon are removed.
                    If InStr(dictionarywords, "|" & txtary(i) & "|") > 0 Then
                        Try
                            vDict.RemovePronunciation(txtary(i), vDictID)
                        Catch ex As Exception
                            ' A failed removal is reported and the loop goes on with the next
                            ' word.
                            MsgBox(ex.StackTrace & " - " & ex.Message, MsgBoxStyle.Information, "Error removing " & txtary(i))
                        End Try
                    End If
                    strwords = txtary(i)
                End If
            End If
        Next
        TextBox1.Text = ""
    End Sub
End Class
