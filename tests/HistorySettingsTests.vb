Imports Wdic
Imports L = BrineRix.SearchEngine.nlanguages

' The history page, the settings screen and the user-information form, shown as the program shows them.
Public Class HistorySettingsTests

    <Fact>
    Public Sub HistoryPageFillsItsTabsAndShowsTheChosenWord()
        ' The tick count makes the word new, so Single below finds exactly one row per tab.
        Dim word As String = "hist" & Now.Ticks
        For Each category In {"history", "dic", "edit", "new"}
            ' Records the word once in each category, one for each of the four history grids.
            mAlvodor.WEng.setUserDB(word, L.English, L.Sinhala, category, "")
        Next
        ' "water" has dictionary meanings, so selecting it below fills listHistory.
        mAlvodor.WEng.setUserDB("water", L.English, L.Sinhala, "history", "")
        Dim f = MainWindow()
        f.Show()
        ' ShowPage(5) brings up the history page, and DoEvents lets it fill its grids before they
        ' are read.
        f.ShowPage(5)
        Application.DoEvents()
        Dim p = f.m_Page5Show
        For Each grid In {p.lisFind, p.lisDictations, p.lisEdit, p.lisAdd}
            Dim row = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(1).Value) = word)
            ' Column layout: 0 is an image, 1 the word, 2 and 3 the two languages, 4 the date in
            ' long-date form, and 5 the search count.
            Assert.IsAssignableFrom(Of Drawing.Image)(row.Cells(0).FormattedValue)
            Assert.Equal({L.English, L.Sinhala}, {row.Cells(2).Value, row.Cells(3).Value})
            Assert.Equal(Now.ToLongDateString, row.Cells(4).Value)
        Next
        Dim water = p.lisFind.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = "water")
        p.showselectHistory(water.Index)
        Assert.Equal("water", p.lblTxt.Text)
        Assert.Contains("n. ජලය", p.listHistory.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        ' The count is copied as it stands from cell 5. The date is today's because "water" was
        ' recorded above.
        Assert.Equal("* last search on " & Now.ToLongDateString & " and [ " & water.Cells(5).Value & " ] time searching", p.lblDet.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub AppliedSettingsAreReadBackAtStartAndChangeTheSearch()
        ' Uses the default instance, the same form the program itself shows.
        Dim f = Wdic.My.MyProject.Forms.frmSetting
        f.Show()
        Application.DoEvents()
        Dim p = f.m_Page4Show
        ' 150 is the stored result count, which the test writes back at the end.
        Assert.Equal(150D, p.numResult.Value)
        p.ch2.Checked = False
        p.numResult.Value = 1
        p.chPatt02.Checked = True
        p.fnSave()
        ' The in-memory values are overwritten after saving, so the assertions only pass if
        ' FirstSetup reads the saved file back.
        mAlvodor.nClipRead = True : mAlvodor.WEng.nViewCount = 150 : mAlvodor.nSearchPattern = "First"
        mAlvodor.FirstSetup()
        ' Clearing ch2 switches clipboard reading off, so setup leaves TimerClip disabled.
        Assert.False(Wdic.My.MyProject.Forms.frmAmain.TimerClip.Enabled)
        Dim lis As New ListView
        mAlvodor.WEng.GetLetterWord("at", lis, L.English, L.Sinhala, mAlvodor.nSearchPattern)
        ' With the result count read back as 1, the word list holds a single item.
        Assert.Equal(1, lis.Items.Count)
        ' The defaults go back into the file for the other tests.
        p.ch2.Checked = True
        p.numResult.Value = 150
        p.chPatt01.Checked = True
        p.fnSave()
        f.Close()
    End Sub

    <Fact>
    Public Sub SavedDayWordKeepsTheOtherSettings()
        ' Reads the saved values first, so before and count hold what is on file.
        mAlvodor.FirstSetup()
        Dim before As String = mAlvodor.ntodayDic, count As Integer = mAlvodor.WEng.nViewCount
        mAlvodor.ntodayDic = "tree"
        mAlvodor.SaveDictation()
        ' Both values are cleared in memory, so the assertions depend on what FirstSetup reads
        ' back.
        mAlvodor.ntodayDic = "" : mAlvodor.WEng.nViewCount = 1
        mAlvodor.FirstSetup()
        Assert.Equal("tree", mAlvodor.ntodayDic)
        ' Saving the day word must leave the stored view count as it was.
        Assert.Equal(count, mAlvodor.WEng.nViewCount)
        mAlvodor.ntodayDic = before
        mAlvodor.SaveDictation()
    End Sub

    <Fact>
    Public Sub UserInformationIsStoredAndAnEmptyFieldRefused()
        ' The user information is kept under a per-OS key in the current user's registry hive.
        Dim key As String = "Software\Contoso Labs\" & BrineRix.SearchEngine.OSName
        Dim shown As String = Nothing
        ' Each tick records the box text and sets DialogResult to OK, which closes a modal message
        ' box.
        Dim answer As New Timer With {.Interval = 100}
        AddHandler answer.Tick, Sub()
                                    For Each m In Application.OpenForms.Cast(Of Form).ToList
                                        If m.GetType.Name = "MessageBoxForm" Then shown = m.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(m) : m.DialogResult = DialogResult.OK
                                    Next
                                End Sub
        answer.Start()
        Dim f As New frmMail
        f.Show()
        f.TB_Subject.Text = "nimal@home.example"
        f.btn_Submit.PerformClick()
        ' With the name empty, submitting shows this error and leaves the form open.
        Assert.Equal("Your Name Or Email Address Error", shown)
        Assert.False(f.IsDisposed)
        f.TB_Name.Text = "Nimal"
        f.cmb_Lan.Text = "Tamil"
        f.btn_Submit.PerformClick()
        answer.Stop()
        ' Once every field is filled in, a submit disposes the form.
        Assert.True(f.IsDisposed)
        Dim stored = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(key)
        ' The three fields are stored as userName, EmailAddress and MotherTongue.
        Assert.Equal({"Nimal", "nimal@home.example", "Tamil"}, {stored.GetValue("userName"), stored.GetValue("EmailAddress"), stored.GetValue("MotherTongue")})
        ' Leaves the registry as a first start finds it.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(key)
    End Sub

End Class
