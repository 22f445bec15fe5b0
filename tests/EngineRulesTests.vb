Imports BrineRix

''' <summary>
''' Checks SearchEngine's text rules and language detection without opening a database.
''' </summary>
Public Class EngineRulesTests

    <Fact>
    Public Sub SqlErrorRejectsListedCharactersOnly()
        ' Only the listed characters trip SqlError; letters, spaces and the empty string pass.
        Assert.True(SearchEngine.SqlError("a%b"))
        Assert.True(SearchEngine.SqlError("x~"))
        Assert.False(SearchEngine.SqlError("good word"))
        Assert.False(SearchEngine.SqlError(""))
    End Sub

    <Fact>
    Public Sub MarkEncodingRoundTripsEnglish()
        Dim eng As New SearchEngine
        ' DEcodeMark is shared, but ENcodeMark needs an instance, which is why eng is created. The
        ' stored form must contain no apostrophe.
        Dim stored = SearchEngine.DEcodeMark("it's (a) well-known, fact.", SearchEngine.nlanguages.English)
        Assert.DoesNotContain("'", stored)
        Assert.Equal("it's (a) well-known, fact.", eng.ENcodeMark(stored, SearchEngine.nlanguages.English))
    End Sub

    <Fact>
    Public Sub MarkEncodingKeepsFrenchLetters()
        Dim eng As New SearchEngine
        Dim stored = SearchEngine.DEcodeMark("l'été", SearchEngine.nlanguages.French)
        ' In French the apostrophe becomes the <j> marker, while accented letters are stored
        ' unchanged.
        Assert.Equal("l<j>été", stored)
        Assert.Equal("l'été", eng.ENcodeMark(stored, SearchEngine.nlanguages.French))
    End Sub

    <Fact>
    Public Sub ToPercentCutsToTwoDecimals()
        ' Extra digits are cut, not rounded: 12.3456 gives 12.34 rather than 12.35. Trailing zeros
        ' are dropped, so 12.5 stays 12.5 and 12 gets no decimal point.
        Assert.Equal("12.34%", SearchEngine.toPercent(12.3456))
        Assert.Equal("12.5%", SearchEngine.toPercent(12.5))
        Assert.Equal("12%", SearchEngine.toPercent(12))
    End Sub

    <Fact>
    Public Sub LandetectKnowsSinhalaEnglishFrench()
        Dim eng As New SearchEngine
        Assert.Equal(SearchEngine.nlanguages.Sinhala, eng.landetect("අම්මා"))
        Assert.Equal(SearchEngine.nlanguages.English, eng.landetect("mother"))
        Assert.Equal(SearchEngine.nlanguages.French, eng.landetect("é"))
        ' Greek script is not recognised and falls back to English.
        Assert.Equal(SearchEngine.nlanguages.English, eng.landetect("λόγος"))
        ' Hiragana and katakana together are detected as Japanese.
        Assert.Equal(SearchEngine.nlanguages.Japanese, eng.landetect("ひらがなカタカナ"))
    End Sub

    <Fact>
    Public Sub FastFinLanguageKnowsItalian()
        Assert.Equal(SearchEngine.nlanguages.Italian, New SearchEngine().FastFinLanguage("Italian"))
    End Sub

End Class
