Imports BrineRix
Imports System.Data.SQLite
Imports L = BrineRix.SearchEngine.nlanguages

' Runs the engine on the sample words of 003_BrineRix/src/Help/dictionary.sql. The connections are
' Shared, so each test opens what it needs; words written to the user database are unique per run.
Public Class SearchEngineTests

    ''' <summary>
    ''' One engine, list view and grid per test instance; the methods under test fill these controls
    ''' and the tests read them back.
    ''' </summary>
    Private eng As New SearchEngine
    Private lis As New ListView
    Private grid As New DataGridView

    Private Function Texts(ByVal v As ListView) As String()
        Return v.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    Private Function UserCount(ByVal sql As String, ByVal word As String) As Long
        SearchEngine.UserLoadDataBase()
        Dim cmd As New SQLiteCommand(sql, SearchEngine.CNu)
        cmd.Parameters.AddWithValue("@w", word)
        ' Assigning to the function name sets the result, and the close on the next line still
        ' runs.
        UserCount = CLng(cmd.ExecuteScalar())
        eng.UserCloseHandle()
    End Function

    <Fact>
    Public Sub GetLetterWordListsEachPattern()
        ' The last argument chooses the match: First is a prefix, Last a suffix, Content a
        ' substring and Equel a whole word ignoring case, as "Tree" finding tree shows.
        eng.GetLetterWord("wat", lis, L.English, L.Sinhala, "First")
        Assert.Equal({"water", "watch"}, Texts(lis))
        eng.GetLetterWord("ch", lis, L.English, L.Sinhala, "Last")
        Assert.Equal({"watch"}, Texts(lis))
        eng.GetLetterWord("ate", lis, L.English, L.French, "Content")
        Assert.Equal({"water"}, Texts(lis))
        eng.GetLetterWord("Tree", lis, L.English, L.Tamil, "Equel")
        Assert.Equal({"tree"}, Texts(lis))
        eng.GetLetterWord("good morning", lis, L.English, L.Sinhala, "First")
        Assert.Equal({"good morning"}, Texts(lis))
        ' With Equel, several words are looked up one by one; tree is left out for the
        ' English–French pair, although it matched for English–Tamil above.
        eng.GetLetterWord("water tree see", lis, L.English, L.French, "Equel")
        Assert.Equal({"water", "see"}, Texts(lis))
        ' An empty pattern and one holding the SQL wildcard % both leave the list as the previous
        ' call filled it.
        eng.GetLetterWord("", lis, L.English, L.Sinhala, "First")
        eng.GetLetterWord("wa%", lis, L.English, L.Sinhala, "First")
        Assert.Equal({"water", "see"}, Texts(lis))
    End Sub

    <Fact>
    Public Sub FindSelectedWordGoesBothWaysAndThroughEnglish()
        ' Each meaning comes back as its own item, prefixed with its part of speech.
        eng.FindSelectedWord("water", lis, L.English, L.Sinhala)
        Assert.Equal({"n. ජලය", "n. වතුර", "v. වතුර දමනවා"}, Texts(lis))
        eng.FindSelectedWord("බලනවා", lis, L.Sinhala, L.English)
        Assert.Equal({"v. watch", "v. see"}, Texts(lis))
        ' Sinhala to French goes through the English meanings of බලනවා: watch gives montre and
        ' regarder, and see gives voir.
        eng.FindSelectedWord("බලනවා", lis, L.Sinhala, L.French)
        Assert.Equal({"v. montre", "v. regarder", "v. voir"}, Texts(lis))
        ' GetMainWordSelected returns only the first meaning, as a string.
        Assert.Equal("n. நீர்", eng.GetMainWordSelected("water", L.English, L.Tamil))
        Assert.Equal("n. tree", eng.GetMainWordSelected("ගස", L.Sinhala, L.English))
    End Sub

    <Fact>
    Public Sub SearchHistoryIsReadBackWithCountAndTime()
        ' Now.Ticks makes the word new on each run, because the user database keeps its rows
        ' between runs.
        Dim word As String = "look" & Now.Ticks
        eng.setFind(word, L.English)
        ' The word is stored in its DEcodeMark form, so the count is queried with that form.
        Assert.Equal(1, UserCount("SELECT count(*) FROM tblhistory WHERE nWord=@w", SearchEngine.DEcodeMark(word, L.English)))
        eng.setUserDB(word, L.English, L.Sinhala, "history", "")
        eng.setUserDB(word, L.English, L.Sinhala, "history", "")
        ' getFind fills the grid by column index (word at 1, date at 4, count at 5), so six
        ' columns are made first.
        grid.ColumnCount = 6
        eng.getFind(grid, "history")
        Dim row = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(1).Value) = word)
        ' Two setUserDB calls for history raise the one row's count to 2 rather than adding a row.
        Assert.Equal(2L, CLng(row.Cells(5).Value))
        Assert.Equal(Now.ToLongDateString, row.Cells(4).Value)
        Assert.EndsWith(" Result on here...", eng.getHistoryFind(lis, "history", L.English, 0))
        Dim item = lis.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = word)
        Assert.Equal("2", item.SubItems(4).Text)
        eng.setUserDB(word, L.English, L.Sinhala, "dic", "")
        eng.setUserDB(word, L.English, L.Sinhala, "dic", "")
        Dim stored As String = SearchEngine.DEcodeMark(word, L.English)
        ' The same word keeps a separate count for each category in tblWords: 2 for history and 2
        ' for dic.
        Assert.Equal(2L, UserCount("SELECT nCount FROM tblWords WHERE nWord=@w AND nCategory='history'", stored))
        Assert.Equal(2L, UserCount("SELECT nCount FROM tblWords WHERE nWord=@w AND nCategory='dic'", stored))
    End Sub

    <Fact>
    Public Sub DayWordsDrawsEveryHeadwordOfTheLanguage()
        ' A hundred draws are expected to reach all four English headwords; Distinct and OrderBy
        ' make the check independent of draw order.
        Dim drawn = Enumerable.Range(0, 100).Select(Function(i) eng.DayWords(L.English)).Distinct().OrderBy(Function(w) w)
        Assert.Equal({"good morning", "tree", "watch", "water"}, drawn)
        Assert.Contains(eng.DayWords(L.Sinhala), {"ජලය", "වතුර", "බලනවා", "ගස"})
    End Sub

    <Fact>
    Public Sub LoadAppendListGivesTheWordsOfThePair()
        eng.AddAppend()
        eng.AddAppendEng()
        Dim box As New TextBox
        eng.LoadAppendList(box, L.English, L.French)
        ' After AddAppend and AddAppendEng, the autocomplete source holds the pair's
        ' source-language words in the order shown.
        Assert.Equal({"water", "watch", "see", "good morning"}, box.AutoCompleteCustomSource.Cast(Of String).ToArray())
        eng.LoadAppendList(box, L.Tamil, L.English)
        Assert.Equal({"நீர்", "மரம்"}, box.AutoCompleteCustomSource.Cast(Of String).ToArray())
    End Sub

    <Fact>
    Public Sub GetClipWordFillsClipForKnownWordOnly()
        ' A prefix is enough: wate finds water, whose meanings are joined with commas in
        ' nFirstTExt.
        Assert.True(eng.GetClipWord("wate", L.English, True))
        Assert.Equal("water", eng.eg_Clip.nClipText)
        Assert.Equal("n. ජලය, n. වතුර, v. වතුර දමනවා", eng.eg_Clip.nFirstTExt)
        Assert.False(eng.GetClipWord("zzz", L.English, True))
    End Sub

    <Fact>
    Public Sub FindEqualWordAndFindWordExists()
        ' Each English match is shown with one of its meanings in brackets, while Sinhala matches
        ' come back bare.
        eng.FindEqualWord("wat", lis, L.English, 10, True)
        Assert.Equal({"water (v. වතුර දමනවා)", "watch (v. බලනවා)"}, Texts(lis))
        eng.FindEqualWord("ජ", lis, L.Sinhala, 10, True)
        Assert.Equal({"ජනතාව", "ජලය"}, Texts(lis))
        ' FindWordExists ignores case but needs the whole word: Water is found, wate is not.
        Assert.True(SearchEngine.FindWordExists("Water"))
        Assert.False(SearchEngine.FindWordExists("wate"))
        eng.AddAppend()
        Assert.True(SearchEngine.FindWordExists("water"))
    End Sub

    <Fact>
    Public Sub MiniAndEditSearchTextFillTheGrids()
        grid.ColumnCount = 3
        eng.MiniSearchText("water", grid, L.Sinhala)
        ' Only committed rows are read, skipping the new-row placeholder; MiniSearchText puts the
        ' word type in column 1, while EditSearchText puts it in column 2.
        Assert.Equal({"ජලය|Noun", "වතුර|Noun", "වතුර දමනවා|Verb"}, grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(0).Value & "|" & r.Cells(1).Value).ToArray())
        eng.EditSearchText("watch", grid, L.French)
        Assert.Equal({"montre|Noun", "regarder|Verb"}, grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(0).Value & "|" & r.Cells(2).Value).ToArray())
    End Sub

    <Fact>
    Public Sub UpdateOriginalDBWritesOnlyOutOfBugMode()
        Dim copy As String = Path.GetTempFileName()
        ' The test writes into a copy, so OriginalDataBase is pointed at the copy first and the
        ' shipped file is left as it was.
        File.Copy(SearchEngine.OriginalDataBase, copy, True)
        SearchEngine.OriginalDataBase = copy
        Dim sql As String = "INSERT INTO tblInputKit VALUES('x');"
        ' BugMode is on by default, and in it updateOriginalDB leaves CN2 closed.
        Assert.True(eng.BugMode)
        eng.updateOriginalDB(sql)
        Assert.Equal(System.Data.ConnectionState.Closed, SearchEngine.CN2.State)
        eng.BugMode = False
        eng.updateOriginalDB(sql)
        ' A count of 1 after two calls shows that the bug-mode call wrote nothing; the second call
        ' leaves CN2 open, hence CloseHandle2.
        Assert.Equal(1L, CLng(New SQLiteCommand("SELECT count(*) FROM tblInputKit WHERE Unicode='x'", SearchEngine.CN2).ExecuteScalar()))
        eng.CloseHandle2()
        File.Delete(copy)
    End Sub

    <Fact>
    Public Sub OwnerInfoAndGadgetWord()
        eng.UpdateInfo()
        Assert.Equal("© Dorrator Soft Solution", eng.eg_Owner.OwnerName)
        Dim word As String = "gadget" & Now.Ticks
        eng.setUserGadget(word)
        Assert.Equal(1, UserCount("SELECT count(*) FROM tblGadget WHERE Gadget=@w", word))
        ' getUserGadget gives the word back without the spaces written around it in the registry
        ' value.
        My.Computer.Registry.SetValue(SearchEngine.HKEYCU, "GadgetWord", " " & word & " ")
        Assert.Equal(word, eng.getUserGadget())
    End Sub

End Class
