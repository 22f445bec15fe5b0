Imports BrineRix.SearchEngine

''' <summary>
''' The main window: the two language lists, the page shown in MainPanel and the status line.
''' </summary>
Public Class frmAmain

    ''' <summary>
    ''' Number of the page in view, read by HelpTags and by the Ctrl shortcuts; it starts at 2, the
    ''' search page.
    ''' </summary>
    Private CurrentPage As Integer = 2

    Friend ReadOnly Property m_Page2Show() As P_Search
        Get
            If m_Page2 Is Nothing Then
                m_Page2 = New P_Search
                MainPanel.Controls.Add(m_Page2)
                m_Page2.Dock = DockStyle.Fill
            End If
            Return m_Page2
        End Get
    End Property
    Private m_Page2 As P_Search

    Friend ReadOnly Property m_Page5Show() As P_History
        Get
            ' Each page property builds its page on first read, adds it to MainPanel docked to
            ' fill, and returns the same instance afterwards, so a page keeps its state when
            ' others are shown.
            If m_Page5 Is Nothing Then
                m_Page5 = New P_History
                MainPanel.Controls.Add(m_Page5)
                m_Page5.Dock = DockStyle.Fill
            End If
            Return m_Page5
        End Get
    End Property
    Private m_Page5 As P_History

    Friend ReadOnly Property m_Page8Show() As P_Reader
        Get
            If m_Page8 Is Nothing Then
                m_Page8 = New P_Reader
                MainPanel.Controls.Add(m_Page8)
                m_Page8.Dock = DockStyle.Fill
            End If
            Return m_Page8
        End Get
    End Property
    Private m_Page8 As P_Reader

    Friend ReadOnly Property m_Page9Show() As P_Convert
        Get
            If m_Page9 Is Nothing Then
                m_Page9 = New P_Convert
                MainPanel.Controls.Add(m_Page9)
                m_Page9.Dock = DockStyle.Fill
            End If
            Return m_Page9
        End Get
    End Property
    Private m_Page9 As P_Convert

    ''' <summary>
    ''' Shows one page and hides the others that were built.
    ''' </summary>
    Public Sub ShowPage(ByVal npage As Integer)
        Dim page As Control = Nothing
        ' npage must be 2, 5, 8 or 9, the only numbers with a page; reading the property here
        ' builds the page if needed.
        Select Case npage
            Case 2 : page = m_Page2Show
            Case 5 : page = m_Page5Show
            Case 8 : page = m_Page8Show
            Case 9 : page = m_Page9Show
        End Select
        ' Every other control in MainPanel is hidden, including pages built earlier.
        For Each other As Control In MainPanel.Controls
            If other IsNot page Then other.Visible = False
        Next
        page.Visible = True
        CurrentPage = npage
        HelpTags(CurrentPage)
    End Sub

    Public Sub ShowPage02()
        ShowPage(2)
        ' Focus goes to the word box so typing can start at once after Ctrl+G or Ctrl+S.
        m_Page2Show.txtWord.Focus()
    End Sub

    ''' <summary>
    ''' The clipboard look-up runs while nClipRead is set.
    ''' </summary>
    Public Sub timerFrequnceEnable()
        TimerClip.Enabled = nClipRead
    End Sub

    Private Sub frmAmain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both combo boxes list every nlanguages name, so a chosen text always parses back to a
        ' member in the SelectedIndexChanged handlers.
        For Each lang As String In [Enum].GetNames(GetType(nlanguages))
            cmd_lanMy.Items.Add(lang)
            cmb_Lan.Items.Add(lang)
        Next
        FirstSetup()
        ' The engine tables are set up before AddAppend and AddAppendEng fill the autocomplete
        ' collections that Arrangements later hands to txtWord.
        WEng.TableMaintaince()
        WengAutoComplete.AddAppend()
        WengAutoComplete.AddAppendEng()
        WEngReader.LoadVoice()
        ' LodingCompleted is still False here, so if setting Text raises SelectedIndexChanged the
        ' handlers only store the language and leave the search page alone.
        cmd_lanMy.Text = MyFirstLanguage1.ToString
        cmb_Lan.Text = MySecondLanguage2.ToString
        LodingCompleted = True
        ShowPage02()
        ' ShowPage02 builds the search page; Arrangements then clears its lists and loads the
        ' autocomplete list for the current pair.
        m_Page2Show.Arrangements()
        TimerHelp.Start()
        If nShowDictation Then GetDictation(MyFirstLanguage1, MySecondLanguage2)
        ' The mail form is shown only when no userName value exists under the current user's
        ' software key for OSName.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Contoso Labs\" & OSName, "userName", Nothing) Is Nothing Then My.Forms.frmMail.Show()
        ' The update check runs on a background thread so a slow server does not hold up the
        ' window, and the application can exit without waiting for it.
        Dim check As New Threading.Thread(AddressOf CheckUpdate)
        check.IsBackground = True
        check.Start()
    End Sub

    ''' <summary>
    ''' Asks the update server in the background and shows a notice when it has a newer version.
    ''' </summary>
    Private Sub CheckUpdate()
        If New updater.UpdateMe().SubGetNewUpdatePop(My.Settings.UpdateURL, Application.StartupPath, SystemVersion) Then
            ' CheckUpdate runs off the UI thread, so the notice is posted back to it with
            ' BeginInvoke.
            BeginInvoke(Sub() UpdateMasseges("A new version is ready: press [CTRL+U] to update", OSName, "Update", MyFirstLanguage1, False))
        End If
    End Sub

    Private Sub cmd_lanMy_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_lanMy.SelectedIndexChanged
        ' Enum.Parse returns Object; the implicit conversion to nlanguages here needs Option
        ' Strict Off.
        MyFirstLanguage1 = [Enum].Parse(GetType(nlanguages), cmd_lanMy.Text)
        ' Before loading ends the search page is neither built nor refreshed from here.
        If LodingCompleted Then m_Page2Show.Arrangements()
    End Sub

    Private Sub cmb_Lan_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Lan.SelectedIndexChanged
        MySecondLanguage2 = [Enum].Parse(GetType(nlanguages), cmb_Lan.Text)
        If LodingCompleted Then m_Page2Show.Arrangements()
    End Sub

    Private Sub TimerHelp_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerHelp.Tick
        ' The help text is refreshed on each tick unless pnPrecent is showing.
        If Not pnPrecent.Visible Then HelpTags(CurrentPage)
    End Sub

    ''' <summary>
    ''' New text on the clipboard is looked up in the language it is written in.
    ''' </summary>
    Private Sub TimerClip_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerClip.Tick
        Dim nText As String, nLang As nlanguages
        ' Text that can't be read, or in a script the engine can't place, is skipped.
        Try
            If Not Clipboard.ContainsText Then Exit Sub
            nText = Clipboard.GetText.Trim
            If nText = "" Or nText = SClipText Then Exit Sub
            ' The text is stored before detection and look-up, so text whose look-up fails or
            ' finds nothing is not tried again on later ticks.
            SClipText = nText
            nLang = WEng.landetect(nText)
        Catch ex As Exception
            Exit Sub
        End Try
        ' Text detected as English goes with toEnglish True, which GetClipWord searches in
        ' English_Sinhala; any other language is searched in its own column of its
        ' Language_English table.
        Dim toEnglish As Boolean = (nLang = nlanguages.English)
        If WEng.GetClipWord(nText, nLang, toEnglish) Then
            ' The fields of eg_Clip read here were just filled by GetClipWord.
            Masseges(WEng.eg_Clip.nFirstTExt, WEng.eg_Clip.nClipText, "Clipboard word", nLang, toEnglish, WEng.eg_Clip.nSpeakerText)
        End If
    End Sub

    Private Sub frmAmain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F1 opens help whether or not Ctrl is held.
        If e.KeyCode = Keys.F1 Then HelpSupp() : Exit Sub
        If Not e.Control Then Exit Sub
        ' The reader's and the converter's own shortcuts, on their pages only.
        e.Handled = True
        If CurrentPage = 8 And e.KeyCode = Keys.P Then m_Page8Show.Button2.ShowDropDown() : Exit Sub
        If CurrentPage = 8 And e.KeyCode = Keys.O Then m_Page8Show.OpenFile() : Exit Sub
        If CurrentPage = 8 And e.KeyCode = Keys.S Then m_Page8Show.ExportFile() : Exit Sub
        If CurrentPage = 8 And e.KeyCode = Keys.D Then m_Page8Show.stopSPK() : Exit Sub
        If CurrentPage = 9 And e.KeyCode = Keys.P Then m_Page9Show.ComboBox1.Focus() : m_Page9Show.ComboBox1.DroppedDown = True : Exit Sub
        If CurrentPage = 9 And e.KeyCode = Keys.O Then m_Page9Show.nOpenFiles() : Exit Sub
        If CurrentPage = 9 And e.KeyCode = Keys.S Then m_Page9Show.ExportFile() : Exit Sub
        e.Handled = False
        Select Case e.KeyCode
            Case Keys.G : ShowPage02()
            Case Keys.H : ShowPage(5)
            Case Keys.J : ShowPage(8)
            Case Keys.K : ShowPage(9)
            Case Keys.A
                If Not aAddWord Then My.Forms.frmAddWord.ShowDialog(Me)
            Case Keys.E
                If Not aEditWord Then My.Forms.frmEditWord.ShowDialog(Me)
            Case Keys.F
                If Not aSetting Then My.Forms.frmSetting.ShowDialog(Me)
            Case Keys.U
                If Not aUpdate Then My.Forms.frmUpdate.ShowDialog(Me)
            Case Keys.D : GetDictation(MyFirstLanguage1, MySecondLanguage2)
            Case Keys.D1 : cmd_lanMy.Focus()
            Case Keys.D2 : cmb_Lan.Focus()
            Case Keys.Tab
                ' Swapping the two texts reverses the pair; the combo handlers then update the
                ' language globals and the search page.
                Dim nSwap As String = cmd_lanMy.Text
                cmd_lanMy.Text = cmb_Lan.Text
                cmb_Lan.Text = nSwap
            ' Ctrl+S does the same as Ctrl+G.
            Case Keys.S : ShowPage02()
            Case Keys.W : ShowPage(2) : m_Page2Show.lstWord.Focus()
            Case Keys.M : ShowPage(2) : m_Page2Show.lstMeaning.Focus()
            ' The window text is stored before the on-screen keyboard pops up beside txtWord.
            Case Keys.O : ShowPage02() : ONScrLanguage.WdicActiveFormWindow = Text : Popup.Popup.Show(New OnScrKey, m_Page2Show.txtWord)
            ' Any other Ctrl key leaves Handled False.
            Case Else : Exit Sub
        End Select
        e.Handled = True
    End Sub

End Class
