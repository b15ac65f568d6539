Imports JalnoLor

''' <summary>
''' GetString, the translation of the user interface's texts.
''' </summary>
<Collection("JalnoLor windows")>
Public Class GetStringTests
    Implements IDisposable

    <Fact>
    Public Sub GivesTheTextOfTheCurrentLanguage()
        ' MyLanguage is shared state that GetString reads. Dispose puts it back to English so the
        ' tests that follow in this collection see the default language.
        MyLanguage = "German"
        Assert.Equal("Dokument öffnen", GetString("Open Document"))
        Assert.Equal("Vorhandene Formularvorlage öffnen", GetString("Open Existing Form Template"))
    End Sub

    <Fact>
    Public Sub GivesATextWithoutTranslationBackAsItIs()
        MyLanguage = "German"
        ' A text with no German entry comes back unchanged rather than empty.
        Assert.Equal("Change Color", GetString("Change Color"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        MyLanguage = "English"
    End Sub

End Class
