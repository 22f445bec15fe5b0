Imports BrineRix.SearchEngine

''' <summary>
''' Drives the on-screen keyboard control inside real forms and checks the key layouts it loads. The
''' language and layout state sits on ONScrLanguage and mAlvodor, reached without an instance, so
''' each test sets the language and layout it reads before asserting.
''' </summary>
Public Class OnScreenKeyboardTests

    <Fact>
    Public Sub KeyClickTypesIntoTheTargetWindowsTextBox()
        Dim target As New Form With {.Text = "OnScreenKeyboardTests target"}
        Dim box As New TextBox
        target.Controls.Add(box)
        Dim host As New Form
        Dim keys As New Wdic.OnScrKey
        host.Controls.Add(keys)
        ' The key's output depends on the first language, and WdicActiveFormWindow is given the
        ' target form's Text as its title, so both are set before the forms show.
        Wdic.mAlvodor.MyFirstLanguage1 = nlanguages.Sinhala
        Wdic.ONScrLanguage.WdicActiveFormWindow = target.Text
        target.Show()
        host.Show()
        ' Focus goes to the text box, and DoEvents lets both forms finish showing before the
        ' click, so the typed character has a box to land in.
        box.Focus()
        Application.DoEvents()
        ' key26_Click is non-public, so it is invoked through reflection with key26 as the sender,
        ' as a real click would pass it.
        GetType(Wdic.OnScrKey).GetMethod("key26_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(keys, {keys.key26, EventArgs.Empty})
        Application.DoEvents()
        ' The forms are closed before the assertion, so a failing check does not leave them open.
        host.Close()
        target.Close()
        Assert.Equal("අ", box.Text)
    End Sub

    <Fact>
    Public Sub ChosenLayoutLoadsAtOnceAndIsRemembered()
        Dim host As New Form
        Dim keys As New Wdic.OnScrKey
        host.Controls.Add(keys)
        Wdic.mAlvodor.MyFirstLanguage1 = nlanguages.Japanese
        ' lastIndex is reset to 0, so the later check that it is 1 shows the picker choice was
        ' stored and not left over from another test.
        Wdic.ONScrLanguage.lastIndex = 0
        host.Show()
        Application.DoEvents()
        Dim hiragana As String = keys.key26.Text
        ' The drop-down is opened and closed around the selection as a user would do it, and the
        ' key text is read right after with no DoEvents, so the layout must load as soon as it is
        ' selected.
        keys.ComboBox1.DroppedDown = True
        keys.ComboBox1.SelectedItem = "Japanese Katakana Fullwidth"
        keys.ComboBox1.DroppedDown = False
        Dim katakana As String = keys.key26.Text
        host.Close()
        ' Loading the same layout directly fills nkey, and key26 must show nkey(25): the keys
        ' count from one, nkey from zero.
        Wdic.ONScrLanguage.LanguageKeyLayout("Japanese Katakana Fullwidth", nlanguages.Japanese, "Normal")
        Assert.Equal(Wdic.ONScrLanguage.nkey(25), katakana)
        Assert.NotEqual(hiragana, katakana)
        Assert.Equal(1, Wdic.ONScrLanguage.lastIndex)
    End Sub

    <Fact>
    Public Sub PressInThePickersOpenListKeepsThePopupWhenOnTopIsOff()
        Dim target As New Form
        Dim box As New TextBox
        target.Controls.Add(box)
        target.Show()
        Dim keys As New Wdic.OnScrKey
        ' Popup.Popup.Show returns the shown form, which is also a message filter; its
        ' PreFilterMessage is called directly to feed it presses.
        Dim shown As Form = Popup.Popup.Show(keys, box)
        Dim filter As IMessageFilter = shown
        keys.ShowCh(False)
        Application.DoEvents()
        keys.ComboBox1.DroppedDown = True
        ' Mono's drop-down list, a window of no form; while it is open it also takes presses outside it.
        Dim list As Control = GetType(ComboBox).GetField("listbox_ctrl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(keys.ComboBox1)
        ' The lParam packs y in the high 16 bits and x in the low 16: with a list 100 pixels tall
        ' this is the point (5, 150), 50 pixels below the list's bottom edge.
        Dim below As New IntPtr((list.Height + 50) << 16 Or 5)
        ' The first press, at (5, 5), falls inside the open list, whose window belongs to no form;
        ' the popup must not take it for a press outside itself.
        filter.PreFilterMessage(Message.Create(list.Handle, &H201, IntPtr.Zero, New IntPtr(5 << 16 Or 5)))
        Dim openAfterPressInList As Boolean = shown.Visible
        ' The second press is sent only if the popup is still visible after the first.
        If shown.Visible Then filter.PreFilterMessage(Message.Create(list.Handle, &H201, IntPtr.Zero, below))
        Dim openAfterPressBelowList As Boolean = shown.Visible
        target.Close()
        Assert.True(openAfterPressInList)
        Assert.False(openAfterPressBelowList)
    End Sub

    <Fact>
    Public Sub LayoutListsItsNamesAndFillsAllKeys()
        ' An empty layout name still fills nkeyBoardType with the language's layout names; unused
        ' slots hold Nothing, so they are filtered out before comparing.
        Wdic.ONScrLanguage.LanguageKeyLayout("", nlanguages.English, "Normal")
        Assert.Equal({"US-English"}, Wdic.ONScrLanguage.nkeyBoardType.Where(Function(n) n IsNot Nothing))
        Wdic.ONScrLanguage.LanguageKeyLayout("US-English", nlanguages.English, "Shift")
        ' The layout fills 61 keys, indexed 0 to 60; the sampled indices are the ends of the rows
        ' and the control keys.
        Assert.Equal(61, Wdic.ONScrLanguage.nkey.Length)
        Assert.Equal({"~", "Backspace", "Q", "Enter", "Caps Lock", "Z", "Ctrl"},
                     {0, 13, 26, 28, 40, 51, 60}.Select(Function(i) Wdic.ONScrLanguage.nkey(i)))
    End Sub

    <Fact>
    Public Sub HiraganaNormalShowsFullSizeKanaAndShiftTheSmallOnes()
        Wdic.ONScrLanguage.LanguageKeyLayout("Japanese Hiragana Keyboard", nlanguages.Japanese, "Normal")
        Assert.Equal("あ", Wdic.ONScrLanguage.nkey(3))
        Wdic.ONScrLanguage.LanguageKeyLayout("Japanese Hiragana Keyboard", nlanguages.Japanese, "Shift")
        Assert.Equal("ぁ", Wdic.ONScrLanguage.nkey(3))
    End Sub

    <Fact>
    Public Sub GermanLayoutIsQwertz()
        Wdic.ONScrLanguage.LanguageKeyLayout("German Keyboard", nlanguages.German, "Normal")
        Assert.Equal({"´", "z", "y"}, {12, 21, 51}.Select(Function(i) Wdic.ONScrLanguage.nkey(i)))
    End Sub

    <Fact>
    Public Sub KoreanShiftBracesSitOnTheirBracketKeys()
        Wdic.ONScrLanguage.LanguageKeyLayout("Korean Keyboard", nlanguages.Korean, "Shift")
        Assert.Equal({"}", "{"}, {15, 16}.Select(Function(i) Wdic.ONScrLanguage.nkey(i)))
    End Sub

End Class
