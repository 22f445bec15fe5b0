Namespace ControlMeaning

    ''' <summary>
    ''' One word of the day: the word, its meaning, the text read aloud and the two languages.
    ''' </summary>
    Public Class Meanings
        Public Name As String = ""
        Public About As String = ""
        Public Title As String = ""
        Public Language1 As BrineRix.SearchEngine.nlanguages
        Public Language2 As BrineRix.SearchEngine.nlanguages

        ''' <summary>
        ''' Picks a word of nLanguage1, looks its meaning up in nLanguage2 and records it under "dic".
        ''' </summary>
        Public Function DayWords(ByVal nLanguage1 As BrineRix.SearchEngine.nlanguages, ByVal nLanguage2 As BrineRix.SearchEngine.nlanguages) As Meanings
            Dim dayC As New Meanings
            dayC.Language1 = nLanguage1
            dayC.Language2 = nLanguage2
            dayC.Name = NotNull(WEng.DayWords(nLanguage1))
            dayC.About = NotNull(WEng.GetMainWordSelected(dayC.Name, nLanguage1, nLanguage2))
            dayC.Title = dayC.Name
            If dayC.Name <> "" Then
                WEng.setFind(dayC.Name, nLanguage1)
                WEng.setUserDB(dayC.Name, nLanguage1, nLanguage2, "dic", dayC.About)
            End If
            Return dayC
        End Function
    End Class

End Namespace
