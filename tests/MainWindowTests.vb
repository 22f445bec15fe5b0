Imports BrineRix
Imports System.Data.SQLite
Imports L = BrineRix.SearchEngine.nlanguages

' The main window as My.Application starts it (its default instance, shown), its search page and
' the two pop-ups, on the sample words of 003_BrineRix/src/Help/dictionary.sql.
Public Class MainWindowTests
    Implements IDisposable

    ''' <summary>
    ''' Shows the program's default main window only if it is hidden, so all tests share one
    ''' instance. DoEvents lets it finish loading.
    ''' </summary>
    Private Function Started() As Wdic.frmAmain
        Started = MainWindow()
        If Not Started.Visible Then Started.Show()
        Application.DoEvents()
    End Function

    Private Sub Press(ByVal f As Wdic.frmAmain, ByVal k As Keys)
        ' Calls the private KeyDown handler by name with Control held, just as a shortcut would.
        ' Renaming the handler breaks these tests.
        f.GetType().GetMethod("frmAmain_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f, New KeyEventArgs(Keys.Control Or k)})
    End Sub

    Private Function Alert(ByVal title As String) As Wdic.frmAlertWindow
        ' Picks the most recently opened alert with that title, or Nothing when there is none.
        Return Application.OpenForms.OfType(Of Wdic.frmAlertWindow).LastOrDefault(Function(a) a.lblTitle.Text = title)
    End Function

    Private Function UserCount(ByVal word As String, ByVal category As String) As Long
        ' UserLoadDataBase opens CNu for the query, and UserCloseHandle closes it once the count
        ' has been read.
        SearchEngine.UserLoadDataBase()
        ' ifnull turns the sum over no rows into 0, so CLng never receives a DBNull.
        Dim cmd As New SQLiteCommand("SELECT ifnull(sum(nCount),0) FROM tblWords WHERE nWord=@w AND nCategory=@c", SearchEngine.CNu)
        cmd.Parameters.AddWithValue("@w", SearchEngine.DEcodeMark(word, L.English))
        cmd.Parameters.AddWithValue("@c", category)
        UserCount = CLng(cmd.ExecuteScalar())
        Wdic.WEng.UserCloseHandle()
    End Function

    Private Function Search(ByVal word As String) As Wdic.P_Search
        Dim f = Started()
        ' Choosing the languages through the combo text makes the search run from English to
        ' Sinhala, which the expected meanings rely on.
        f.cmd_lanMy.Text = "English"
        f.cmb_Lan.Text = "Sinhala"
        Search = f.m_Page2Show
        Search.txtWord.Text = word
        Search.enterPress()
    End Function

    <Fact>
    Public Sub MainWindowOpensEachScreen()
        Dim f = Started()
        Dim opened As New List(Of String)
        ' The add, edit and settings shortcuts open screens that return only once closed. This
        ' timer closes every other form except the main window, alerts and the mail form, and
        ' records each name.
        Dim closer As New Timer With {.Interval = 300}
        AddHandler closer.Tick, Sub()
                                    For Each o As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        If o IsNot f And TypeOf o IsNot Wdic.frmAlertWindow And TypeOf o IsNot Wdic.frmMail Then opened.Add(o.Name) : o.Close()
                                    Next
                                End Sub
        closer.Start()
        Press(f, Keys.H)
        Assert.True(f.m_Page5Show.Visible And Not f.m_Page2Show.Visible)
        Press(f, Keys.J)
        Assert.True(f.m_Page8Show.Visible And Not f.m_Page5Show.Visible)
        Press(f, Keys.K)
        Assert.True(f.m_Page9Show.Visible And Not f.m_Page8Show.Visible)
        Press(f, Keys.A)
        Press(f, Keys.E)
        Press(f, Keys.F)
        closer.Stop()
        ' Ctrl+A, Ctrl+E and Ctrl+F open the add, edit and settings screens, in that order.
        Assert.Equal({"frmAddWord", "frmEditWord", "frmSetting"}, opened)
        Press(f, Keys.G)
        ' Ctrl+G returns to the search page from whichever page was showing.
        Assert.True(f.m_Page2Show.Visible And Not f.m_Page9Show.Visible)
    End Sub

    <Fact>
    Public Sub EnterPressListsWordsAndMeaningsAndRecordsHistory()
        Dim before As Long = UserCount("water", "history")
        Dim p = Search("water")
        Assert.Equal("water", p.lstWord.Items(0).Text)
        Assert.Equal(2, p.lstWord.Items(0).ImageIndex)
        Assert.NotNull(p.lstWord.SmallImageList.Images(2))
        ' Meanings are listed with a class prefix, nouns before the verb.
        Assert.Equal({"n. ජලය", "n. වතුර", "v. වතුර දමනවා"}, p.lstMeaning.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        ' Each search adds to the user database's history count for the word.
        Assert.True(UserCount("water", "history") > before)
        Assert.Equal("Searching 100%", MainWindow().lblFindPrecent.Text)
    End Sub

    <Fact>
    Public Sub EmptyOrRejectedWordLeavesTheListsAndUnknownWordEmptiesThem()
        Dim p = Search("watch")
        Dim meanings As String = p.lstMeaning.Items(0).Text
        ' An empty word and a word SqlError rejects both leave the earlier results untouched.
        For Each word As String In {"", "wat%"}
            p.txtWord.Text = word
            p.enterPress()
            Assert.Equal("watch", p.lstWord.Items.Cast(Of ListViewItem).Single().Text)
            Assert.Equal(meanings, p.lstMeaning.Items(0).Text)
        Next
        ' An unknown word clears both lists.
        p.txtWord.Text = "xyzzy"
        p.enterPress()
        Assert.Empty(p.lstWord.Items)
        Assert.Empty(p.lstMeaning.Items)
    End Sub

    <Fact>
    Public Sub GetDictationShowsTheDayWordAndRecordsIt()
        Started()
        ' GetDictation shows an alert titled with the day's word, which is one of the sample
        ' words.
        Wdic.GetDictation(L.English, L.Sinhala)
        Dim a = Application.OpenForms.OfType(Of Wdic.frmAlertWindow).Last()
        Dim word As String = a.lblTitle.Text
        Assert.Contains(word, {"water", "watch", "tree", "good morning"})
        a.Close()
        ' The alert's text is the same text GetMainWordSelected returns for that word.
        Assert.Equal(Wdic.WEng.GetMainWordSelected(word, L.English, L.Sinhala), a.lblReson.Text)
        Assert.True(UserCount(word, "dic") > 0)
    End Sub

    <Fact>
    Public Sub F1HandsTheUserGuideToXdgOpen()
        Dim f = Started()
        Dim bin As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "xdg" & Now.Ticks)).FullName
        File.WriteAllText(bin & "/xdg-open", "#!/bin/sh" & vbLf & "echo ""$1"" > """ & bin & "/opened""" & vbLf)
        Process.Start("chmod", "+x " & bin & "/xdg-open").WaitForExit()
        Dim paths As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", bin & ":" & paths)
        Try
            Press(f, Keys.F1)
            ' Keeps pumping messages until the file has content or the limit passes.
            Pump(Function() File.Exists(bin & "/opened") AndAlso New FileInfo(bin & "/opened").Length > 0, 5)
        Finally
            Environment.SetEnvironmentVariable("PATH", paths)
        End Try
        Dim guide As String = File.ReadAllText(bin & "/opened").Trim
        Assert.EndsWith("/Help/Alvodor_UserGuide.pdf", guide)
        Assert.True(File.Exists(guide))
    End Sub

    <Fact>
    Public Sub ClipboardTextPopsUpItsMeaningAndSkipsWhatItCantPlace()
        Dim f = Started()
        ' Cyrillic text is not placed among the known languages, so no alert appears and clipboard
        ' watching carries on.
        Clipboard.SetText("вода")
        Pump(Function() False, 1)
        Assert.True(f.TimerClip.Enabled)
        Clipboard.SetText("water")
        Pump(Function() Alert("water") IsNot Nothing, 3)
        Dim a = Alert("water")
        a.Close()
        ' The pop-up joins the meanings with commas, in the same order as the search list.
        Assert.Equal("n. ජලය, n. වතුර, v. වතුර දමනවා", a.lblReson.Text)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closes the shared main window after each test.
        MainWindow().Close()
    End Sub

End Class
