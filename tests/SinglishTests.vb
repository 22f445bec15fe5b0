''' <summary>
''' Checks the Singlish typing adapter: each test feeds romanized keys to SinhaleStartText on a
''' fresh SinhalaKeyAdapt and compares the Sinhala result, covering vowel signs, hal, longest-key
''' matching, and digits and punctuation passing through.
''' </summary>
Public Class SinglishTests

    Private Function Typed(ByVal keys As String) As String
        Dim WEngPhonetic As New BrineRix.SinhalaKeyAdapt
        Return WEngPhonetic.SinhaleStartText(keys)
    End Function

    <Fact>
    Public Sub SinglishGivesVowelsSignsAndHal()
        Assert.Equal("අම්ම", Typed("amma"))
        Assert.Equal("අම්මා", Typed("ammaa"))
        Assert.Equal("ඉර", Typed("ira"))
        Assert.Equal("කෘ", Typed("kru"))
    End Sub

    <Fact>
    Public Sub SinglishMatchesLongerKeysFirst()
        Assert.Equal("දත්", Typed("dhath"))
        Assert.Equal("සඳ", Typed("sanndha"))
        Assert.Equal("කඬු", Typed("kanndu"))
    End Sub

    <Fact>
    Public Sub SinglishPassesOtherTextThrough()
        Assert.Equal("මම 25 යි.", Typed("mama 25 yi."))
        Assert.Equal("", Typed(""))
    End Sub

End Class
