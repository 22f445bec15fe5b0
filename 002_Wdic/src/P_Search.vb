''' <summary>
''' The search page: a word typed in txtWord lists the matching headwords, and choosing one shows
''' its meanings.
''' </summary>
Public Class P_Search

    ''' <summary>
    ''' Readies the page for the current language pair.
    ''' </summary>
    Public Sub Arrangements()
        lstWord.Items.Clear()
        lstMeaning.Items.Clear()
        If AutomaticSuggest Then WengAutoComplete.LoadAppendList(txtWord, MyFirstLanguage1, MySecondLanguage2)
    End Sub

    ''' <summary>
    ''' Lists the headwords for txtWord and shows the meanings of the first one.
    ''' </summary>
    Public Sub enterPress()
        WEng.GetLetterWord(txtWord.Text, lstWord, MyFirstLanguage1, MySecondLanguage2, nSearchPattern)
        If lstWord.Items.Count > 0 Then lstWord.Items(0).Selected = True Else lstMeaning.Items.Clear()
    End Sub

    ''' <summary>
    ''' Shows the meanings of a headword and records the search.
    ''' </summary>
    Public Sub ShowMeaning(ByVal word As String)
        WEng.FindSelectedWord(word, lstMeaning, MyFirstLanguage1, MySecondLanguage2)
        WEng.setFind(word, MyFirstLanguage1)
        WEng.setUserDB(word, MyFirstLanguage1, MySecondLanguage2, "history", "")
    End Sub

    Private Sub txtWord_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWord.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            enterPress()
        End If
    End Sub

    Private Sub lstWord_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstWord.SelectedIndexChanged
        If lstWord.SelectedItems.Count > 0 Then ShowMeaning(lstWord.SelectedItems(0).Text)
    End Sub

End Class
