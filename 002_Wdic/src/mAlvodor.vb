' Holds the app's shared state: engine instances whose events drive the main form's status area,
' flag bitmaps, and the user's settings. The settings are saved as one "setting" element in
' WSetting.xml under the user's application-data folder. WriteSettingFile writes its children in a
' fixed order and FirstSetup reads them back by child position, so both must change together.
' FirstSetup calls SaveReg when the file does not exist yet, and SaveReg writes the file and
' copies the startup flag into the Windows Run key. MakeStatus and the convert handler share the
' cAuto toggle to alternate status icons, and each disposes the image it replaces.
Imports BrineRix.SearchEngine
Imports System.IO
Imports System.Xml

''' <summary>
''' Shared state and helpers for the whole app. Settings live both in these fields and in
''' WSetting.xml, so a new setting needs the field, a written element in WriteSettingFile and a
''' matching index in FirstSetup.
''' </summary>
Module mAlvodor

#Region "Fields"

    ''' <summary>
    ''' Its onSearchStart, onSearchFinsh and onSearchWord events are handled below to show and hide
    ''' the progress panel and update its text; its nViewCount is also saved as the sResult setting.
    ''' </summary>
    Public WithEvents WEng As New BrineRix.SearchEngine
    ''' <summary>
    ''' Its speech events are handled below to highlight text in the page-8 text box and stop
    ''' reading there.
    ''' </summary>
    Public WithEvents WEngReader As New BrineRix.EnglishReader
    Public WithEvents WEngPhonetic As New BrineRix.SinhalaKeyAdapt
    ''' <summary>
    ''' Its onConvertWord event is handled below and updates the same status label and icon that
    ''' MakeStatus uses.
    ''' </summary>
    Public WithEvents WEngConvert As New BrineRix.ConverterEngine
    Public WengAutoComplete As New BrineRix.SearchEngine

    ''' <summary>
    ''' GetDictation calls DayWords on this instance to get the word it shows.
    ''' </summary>
    Public CMeaning As New ControlMeaning.Meanings
    Public CHistory As New BrineRix.SearchEngine
    Public WithEvents WEngReport As New BrineRix.UploadEngine

    Public AutomaticallyStart As Boolean = False
    Public SystemVersion As String = "Build. 1.0.6.1"
    Public dbHelper As New BrineRix.SearchEngine
    ''' <summary>
    ''' Supplies the registry names, the executable path and the guide path used by ReadSetting,
    ''' SaveReg and HelpSupp.
    ''' </summary>
    Public Utility As New BrineRix.SearchEngine
    Public MyFirstLanguage1 As BrineRix.SearchEngine.nlanguages = BrineRix.SearchEngine.nlanguages.Sinhala
    Public MySecondLanguage2 As BrineRix.SearchEngine.nlanguages = BrineRix.SearchEngine.nlanguages.English
    Public AddNewLanguage As BrineRix.SearchEngine.nlanguages = BrineRix.SearchEngine.nlanguages.Sinhala
    Public EditLanguage As BrineRix.SearchEngine.nlanguages = BrineRix.SearchEngine.nlanguages.Sinhala
    ''' <summary>
    ''' The integer literal is converted implicitly, so this holds the text "1".
    ''' </summary>
    Public EditMyFirstLanguage1 As String = 1
    Public SClipText As String = ""
    Public HistoryWebTextFox As String = ""
    Public HistoryGadgetText As String = ""
    Public HistoryGadgetTextLang As String = ""


    ''' <summary>
    ''' Each flag loads when the module first initializes, so a missing file fails that first use of
    ''' the module. The path is rewritten with forward slashes, which Windows also accepts, so the
    ''' same string works under Mono.
    ''' </summary>
    Public BmpSinhala As New Bitmap((System.Windows.Forms.Application.StartupPath & "\Skin\Flags\SL.png").Replace("\", "/"))
    Public BmpEnglish As New Bitmap((System.Windows.Forms.Application.StartupPath & "\Skin\Flags\USA.png").Replace("\", "/"))
    Public BmpHindi As New Bitmap((System.Windows.Forms.Application.StartupPath & "\Skin\Flags\India.png").Replace("\", "/"))
    Public BmpKorean As New Bitmap((System.Windows.Forms.Application.StartupPath & "\Skin\Flags\South_Korea.png").Replace("\", "/"))
    ''' <summary>
    ''' Tamil, Hindi, Telugu and Urdu all load the same India.png file.
    ''' </summary>
    Public BmpTamil As New Bitmap((System.Windows.Forms.Application.StartupPath & "\Skin\Flags\India.png").Replace("\", "/"))
    Public BmpIndonesian As New Bitmap((System.Windows.Forms.Application.StartupPath & "\Skin\Flags\Indonezia.png").Replace("\", "/"))
    Public BmpChinese As New Bitmap((System.Windows.Forms.Application.StartupPath & "\Skin\Flags\China.png").Replace("\", "/"))
    Public BmpFrench As New Bitmap((System.Windows.Forms.Application.StartupPath & "\Skin\Flags\France.png").Replace("\", "/"))
    Public BmpJapanese As New Bitmap((System.Windows.Forms.Application.StartupPath & "\Skin\Flags\Japan.png").Replace("\", "/"))
    Public BmpItalian As New Bitmap((System.Windows.Forms.Application.StartupPath & "\Skin\Flags\Italy.png").Replace("\", "/"))
    Public BmpGerman As New Bitmap((System.Windows.Forms.Application.StartupPath & "\Skin\Flags\Germany.png").Replace("\", "/"))
    Public BmpArabic As New Bitmap((System.Windows.Forms.Application.StartupPath & "\Skin\Flags\Saudi_Arabia.png").Replace("\", "/"))
    Public BmpTelugu As New Bitmap((System.Windows.Forms.Application.StartupPath & "\Skin\Flags\India.png").Replace("\", "/"))
    Public BmpUrdu As New Bitmap((System.Windows.Forms.Application.StartupPath & "\Skin\Flags\India.png").Replace("\", "/"))
    Public BmpSpanish As New Bitmap((System.Windows.Forms.Application.StartupPath & "\Skin\Flags\Spain.png").Replace("\", "/"))

    Public LodingCompleted As Boolean = False

    ''' <summary>
    ''' The values below are defaults only: FirstSetup overwrites them from WSetting.xml, and
    ''' WriteSettingFile saves them back.
    ''' </summary>
    Public nStartup As Boolean = True
    Public nClipRead As Boolean = True
    Public nShowError As Boolean = False
    Public nSPvol As Integer = 90
    Public nSPrate As Integer = 0
    Public nShowDictation As Boolean = False
    Public ntodayDic As String = "welcome"
    Public nDisplayEffect As Boolean = False
    ''' <summary>
    ''' Passed to every alert and update window that DisplayMessage opens.
    ''' </summary>
    Public nDisplayTime As Integer = 5
    Public nMotherTongue As BrineRix.SearchEngine.nlanguages = BrineRix.SearchEngine.nlanguages.Sinhala
    Public nGadgetWordRead As Boolean = True
    Public nWebWordRead As Boolean = True
    Public nSearchPattern As String = "First"
    Public nFocusMouseSearch As Boolean = True
    Public EditSelected As String = ""
    Public popReader As String = ""
    Public AutomaticSuggest As Boolean = False
    Public nVoicelist As String = ""

    Public TB_Name As String = ""
    Public TB_Subject As String = ""

    Public aAddWord As Boolean = False
    Public aEditWord As Boolean = False
    Public aSetting As Boolean = False
    Public aUpdate As Boolean = False

    ' Alert windows: the stack slots in use (one bit each) and the next window's size.
    Public m_iActiveAlertWindows As Integer = 0
    ''' <summary>
    ''' Masseges and UpdateMasseges reset these for each message before opening a window.
    ''' </summary>
    Public mmWidht As Integer = 300
    Public mmHigth As Integer = 90

    ''' <summary>
    ''' MakeStatus uses this to choose between the two search icons, the two help icons, or the
    ''' single icon for any other value.
    ''' </summary>
    Enum StatusType
        search = 0
        result = 1
        help = 2
    End Enum

#End Region

#Region "Function"

    '//////////////////////////////////////////////////////////////////////////
    Public Sub ReadSetting()
        ' Writes the value "OK" under Utility.HKEYCU, then sets or clears the Run entry to match
        ' nStartup.
        My.Computer.Registry.SetValue(Utility.HKEYCU, Utility.OSName, "OK")

        ' A value under the Run key is started at logon. The path is quoted so that a path
        ' containing spaces stays one command, and turning the option off writes an empty value
        ' rather than deleting the entry.
        If nStartup = True Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Microsoft\Windows\CurrentVersion\Run", Utility.OSName, """" & Utility.OSPath & """")
        If nStartup = False Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Microsoft\Windows\CurrentVersion\Run", Utility.OSName, "")
    End Sub

    ''' <summary>
    ''' Returns "" in place of Nothing, so callers never get a null string. In VB, comparing a
    ''' string to Nothing is also true for "", which gives the same result here.
    ''' </summary>
    Public Function NotNull(ByVal objStr As String) As String

        If objStr = Nothing Then Return ""
        Return objStr

    End Function

    Private TabON As String
    ''' <summary>
    ''' VisiteNow and UpdateNow both just call Utility.webhelp.
    ''' </summary>
    Public Sub VisiteNow()
        Utility.webhelp()
    End Sub
    Public Sub UpdateNow()
        Utility.webhelp()
    End Sub

    Public Sub HelpSupp()
        ' Any failure to start the viewer is ignored, so a missing guide shows no error.
        On Error Resume Next
        ' Mono's shell execute never runs the desktop's opener for a document: there xdg-open opens the guide.
        If Type.GetType("Mono.Runtime") Is Nothing Then Process.Start(Utility.pdfAlvodor) Else Process.Start(New ProcessStartInfo("xdg-open", """" & Utility.pdfAlvodor.Replace("\", "/") & """") With {.UseShellExecute = False})
    End Sub

    Dim selNobe As Integer = 0
    Dim selNobe2 As Integer = 0

    ''' <summary>
    ''' Removes a leading prefix that ends in ". ". Example: "1. apple" splits to i(0) = "1", so
    ''' cntWord = 1 + 2 = 3 and totWord = 8. That gives FinishWord = 5, and Right returns "apple".
    ''' </summary>
    Public Function toDitText(ByVal Vales As String) As String
        Dim cntWord As Short
        Dim i() As String
        Dim nTo As String
        i = Split(Vales, ".")
        Dim pointName As String = InStr(Vales, ". ")
        ' The + 2 covers the dot and the single character after it. Left caps the length at the
        ' string's length.
        cntWord = Len(Left(Vales, Len(i(0)) + 2))

        Dim totWord As Short = Len(Vales)
        Dim FinishWord As Short = totWord - cntWord
        nTo = Right(Vales, FinishWord)
        ' With no dot, i(0) is the whole text, so cntWord equals totWord and nTo is "". The text
        ' is then returned unchanged.
        If nTo = "" Then
            Return Vales
        Else : Return nTo
        End If

    End Function

    ''' <summary>
    ''' Sets the next alert's height from the message length, then opens a new frmAlertWindow with
    ''' the saved display time and effect. Lengths of exactly 50, 100 or 150, or 150 and above, fall
    ''' to the Else branch.
    ''' </summary>
    Public Sub Masseges(ByVal massege As String, ByVal title As String, ByVal action As String, ByVal nDicLang As BrineRix.SearchEngine.nlanguages, ByVal EnglisgTo As Boolean, ByVal txtReader As String)
        Dim frmm As New frmAlertWindow
        mmWidht = 300
        mmHigth = 90

        If massege.Length > 50 And massege.Length < 100 Then
            mmHigth = 105
        ElseIf massege.Length > 100 And massege.Length < 150 Then
            mmHigth = 120
        Else
            Dim newL As Integer
            ' The / operator divides as floating point, and assigning to Integer rounds to the
            ' nearest value, with ties going to even. Example: 300 characters gives 5.45, which
            ' rounds to 5, so the height is 130. A 30-character message gives 0.55, which rounds
            ' to 1, so the height is 90.
            newL = massege.Length / 55
            mmHigth = 80 + (newL * 10)
        End If
        frmm.DisplayMessage(title, massege, action, txtReader, nDisplayTime, nDisplayEffect, EnglisgTo, nDicLang)
    End Sub
    ''' <summary>
    ''' Reloads the settings first, so the alert uses the current display time and effect. It then
    ''' fetches the day's word for the language pair and shows it through Masseges.
    ''' </summary>
    Public Function GetDictation(ByVal myLanguages1 As BrineRix.SearchEngine.nlanguages, ByVal myLanguages2 As BrineRix.SearchEngine.nlanguages) As String
        FirstSetup()
        Dim dayC As ControlMeaning.Meanings = CMeaning.DayWords(myLanguages1, myLanguages2)
        Masseges(dayC.About, dayC.Name, dayC.Language1.ToString & " Dictation word", dayC.Language1, dayC.Language2, dayC.Title)

    End Function

#End Region

#Region "Change Event"

    ''' <summary>
    ''' Hides the progress panel when a search finishes. The next handler shows it when a search
    ''' starts.
    ''' </summary>
    Private Sub WEng_onSearchFinsh() Handles WEng.onSearchFinsh
        StatusActive(False)
    End Sub
    Private Sub WEng_onSearchStart() Handles WEng.onSearchStart
        StatusActive(True)
    End Sub
    Private Sub WEng_onSearchWord(ByRef nCount As String, ByVal nWords As String) Handles WEng.onSearchWord
        ' Shows the running count the engine reports, using the search icon pair.
        MakeStatus("Searching " & nCount, StatusType.search)
    End Sub

    Dim nsee As Integer = 0
    Dim nsee1 As Integer = 0
    Dim nsee2 As Integer = 0
    Dim nsee3 As Integer = 0
    ''' <summary>
    ''' Shows the next shortcut tip for the given page in the status bar. Pages 2, 6, 9 and 8 each
    ''' have their own tip list and counter, so they cycle independently. Any other page number does
    ''' nothing.
    ''' </summary>
    Public Sub HelpTags(ByVal npage As Integer)
        If npage = 2 Then
            'form view page
            Dim SearchC() As String = {"Press [CTRL+Tab] to Swap between two languages", _
                "Press [CTRL+1] to Change My Language", _
                    "Press [CTRL+2] to Change Unknown Language",
    "Press [CTRL+W] go to word list",
    "Press [CTRL+L] go to Alphabet List",
    "Press [CTRL+M] go to Meaning List",
    "Press [CTRL+P] to get Confession List",
    "Press [CTRL+O] get onscreen key board",
    "Press [CTRL+S] go to focus search area",
    "Press [CTRL+D] to Show Dictation",
    "Press [CTRL+A] to Add New Word",
    "Press [CTRL+E] to Edit Word – Customized Subjective",
    "Press [CTRL+H] to view search history",
    "Press [CTRL+K] to view font converter",
    "Press [CTRL+J] to view text reader",
    "Press [CTRL+G] to view search",
    "Press [CTRL+F] to view setting",
    "Press [CTRL+N] go to History word List"}

            ' The counter is reset before indexing, so it never goes out of range. Example: page 9
            ' has 8 tips, so once nsee1 reaches 8 the next call shows tip 0 again.
            If nsee > UBound(SearchC) Then nsee = 0
            MakeStatus(SearchC(nsee), StatusType.help)
            nsee = nsee + 1
        ElseIf npage = 6 Then
            Dim SearchC() As String = {
    "Press [CTRL+Tab] to select next result",
    "Press [CTRL+D] to Show Dictation",
    "Press [CTRL+A] to Add New Word",
    "Press [CTRL+E] to Edit Word – Customized Subjective",
    "Press [CTRL+H] to view search history",
    "Press [CTRL+K] to view font converter",
    "Press [CTRL+J] to view text reader",
    "Press [CTRL+G] to view search",
    "Press [CTRL+F] to view setting"}

            If nsee3 > UBound(SearchC) Then nsee3 = 0
            MakeStatus(SearchC(nsee3), StatusType.help)
            nsee3 = nsee3 + 1
        ElseIf npage = 9 Then
            Dim SearchC() As String = {
                "Press [CTRL+P] to select font convert type",
                "Press [CTRL+O] to Open files",
                "Press [CTRL+S] to save file",
                "Press [CTRL+H] to view search history",
                "Press [CTRL+K] to view font converter",
                "Press [CTRL+J] to view text reader",
                "Press [CTRL+G] to view search",
                "Press [CTRL+F] to view setting"}

            If nsee1 > UBound(SearchC) Then nsee1 = 0
            MakeStatus(SearchC(nsee1), StatusType.help)
            nsee1 = nsee1 + 1
        ElseIf npage = 8 Then
            Dim SearchC() As String = {
                "Press [CTRL+P] to change speech voice",
                "Press [CTRL+O] to Open files",
                "Press [CTRL+S] to export file",
                "Press [CTRL+D] to stop reading",
                "Press [CTRL+H] to view search history",
                "Press [CTRL+K] to view font converter",
                "Press [CTRL+J] to view text reader",
                "Press [CTRL+G] to view search",
                "Press [CTRL+F] to view setting"}

            If nsee2 > UBound(SearchC) Then nsee2 = 0
            MakeStatus(SearchC(nsee2), StatusType.help)
            nsee2 = nsee2 + 1
        End If
    End Sub

    ''' <summary>
    ''' Toggles between 1 and 0 on each search, help or convert update, so consecutive calls
    ''' alternate between two icons.
    ''' </summary>
    Private cAuto As Integer = 1

    ''' <summary>
    ''' Shows the progress panel while a search runs and hides it when the search ends.
    ''' </summary>
    Public Sub StatusActive(ByVal nOk As Boolean)
        frmAmain.pnPrecent.Visible = nOk
    End Sub

    Public Sub MakeStatus(ByVal nStatus As String, ByVal nType As StatusType)
        frmAmain.lblFindPrecent.Text = nStatus
        ' Repaints immediately instead of waiting for the message loop, so the text appears while
        ' work is still running.
        frmAmain.lblFindPrecent.Refresh()
        ' The old image is held here so it can be disposed once the PictureBox has its
        ' replacement.
        Dim shown As Image = frmAmain.picPrentView.Image

        If nType = StatusType.search Then
            If cAuto = 1 Then
                ' Each call scales a fresh copy of the resource to 20×20.
                Dim bmp As New Bitmap(My.Resources.solutions_512, 20, 20)

                frmAmain.picPrentView.Image = bmp
                cAuto = 0
            Else
                Dim bmp As New Bitmap(My.Resources.solutions_512_lo, 20, 20)
                frmAmain.picPrentView.Image = bmp
                cAuto = 1
            End If
        ElseIf nType = StatusType.help Then
            If cAuto = 1 Then
                cAuto = 0
                Dim bmp As New Bitmap(My.Resources.chat4_512_or, 20, 20)
                frmAmain.picPrentView.Image = bmp
            Else
                cAuto = 1
                Dim bmp As New Bitmap(My.Resources.chat_4_512, 20, 20)
                frmAmain.picPrentView.Image = bmp
            End If
        Else
            ' Any type other than search or help shows this fixed icon and leaves cAuto unchanged.
            Dim bmp As New Bitmap(My.Resources.search_48_bl, 20, 20)
            frmAmain.picPrentView.Image = bmp
        End If
        ' The old image is disposed only after the new one is assigned, so the PictureBox never
        ' points at a disposed image.
        If shown IsNot Nothing Then shown.Dispose()

        frmAmain.picPrentView.Refresh()
    End Sub

    Public Sub FirstSetup()
        ' This per-user folder holds WSetting.xml, and WriteSettingFile builds the same path.
        Dim loaclAppData As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData.ToString & "\wdic"

        If Not System.IO.Directory.Exists(loaclAppData) Then System.IO.Directory.CreateDirectory(loaclAppData)

        Dim filepath As String = loaclAppData & "\WSetting.xml"
        If System.IO.File.Exists(filepath) = False Then
            ' On first run, the current in-memory defaults are written to create the file.
            SaveReg()
        Else
            Dim fileS As FileStream = Nothing
            Try
                fileS = New FileStream(filepath, FileMode.Open, FileAccess.Read)

                Dim xmlDoc As New XmlDataDocument
                ' With no resolver, external DTDs and entities in the file are not fetched.
                xmlDoc.XmlResolver = Nothing
                xmlDoc.Load(fileS)
                ' Only the first "setting" element is read, and each child is taken by its
                ' position, not by its name.
                Dim xmlnodeList As XmlNodeList = xmlDoc.GetElementsByTagName("setting")

                Dim i As Integer = 0
                ' The text is converted implicitly to the field's type. The enum is stored as its
                ' number, and the booleans as "True" or "False".
                nMotherTongue = xmlnodeList(i).ChildNodes.Item(0).InnerText.Trim()
                ntodayDic = xmlnodeList(i).ChildNodes.Item(1).InnerText.Trim()
                nGadgetWordRead = xmlnodeList(i).ChildNodes.Item(2).InnerText.Trim()
                nShowDictation = xmlnodeList(i).ChildNodes.Item(3).InnerText.Trim()
                ' Index 4 is skipped because it holds the allDataDelete placeholder.
                nWebWordRead = xmlnodeList(i).ChildNodes.Item(5).InnerText.Trim()
                nClipRead = xmlnodeList(i).ChildNodes.Item(6).InnerText.Trim()
                nDisplayEffect = xmlnodeList(i).ChildNodes.Item(7).InnerText.Trim()

                nShowError = xmlnodeList(i).ChildNodes.Item(8).InnerText.Trim()
                nStartup = xmlnodeList(i).ChildNodes.Item(9).InnerText.Trim()

                ' Val returns 0 for text that is not numeric, instead of throwing an error.
                nDisplayTime = Val(xmlnodeList(i).ChildNodes.Item(10).InnerText.Trim())

                nSPrate = Val(xmlnodeList(i).ChildNodes.Item(11).InnerText.Trim())
                nSPvol = Val(xmlnodeList(i).ChildNodes.Item(12).InnerText.Trim())
                WEng.nViewCount = Val(xmlnodeList(i).ChildNodes.Item(13).InnerText.Trim())
                nSearchPattern = xmlnodeList(i).ChildNodes.Item(14).InnerText.Trim()
                nFocusMouseSearch = xmlnodeList(i).ChildNodes.Item(15).InnerText.Trim()
                nVoicelist = xmlnodeList(i).ChildNodes.Item(16).InnerText.Trim()

                ' In a file with fewer children, this Item returns Nothing and the read throws.
                ' Settings already assigned above then keep their file values, and the rest keep
                ' their previous values.
                AutomaticSuggest = xmlnodeList(i).ChildNodes.Item(17).InnerText.Trim()

                fileS.Close()
                ' The main form's timer is enabled whether or not the read succeeds.
                frmAmain.timerFrequnceEnable()
            Catch ex As Exception
                ' Any read or conversion error is caught here and not reported.
                If fileS IsNot Nothing Then fileS.Close()
                frmAmain.timerFrequnceEnable()
            End Try
        End If
    End Sub

    Public Sub SaveReg()
        ' Makes sure the todayDic element gets some text.
        If ntodayDic Is Nothing Then ntodayDic = "welcome"
        WriteSettingFile()

        If nStartup = True Then
            ' Same Run-key update as in ReadSetting: a quoted path when startup is on, an empty
            ' value when it is off.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Microsoft\Windows\CurrentVersion\Run", Utility.OSName, """" & Utility.OSPath & """")
        Else : My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\Microsoft\Windows\CurrentVersion\Run", Utility.OSName, "")
        End If
        ' Enables the timer on this path too, so it also runs on the first start, when FirstSetup
        ' calls SaveReg.
        frmAmain.timerFrequnceEnable()
    End Sub

    ''' <summary>
    ''' Writes all settings to the file but does not touch the registry or the timer.
    ''' </summary>
    Public Sub SaveDictation()
        WriteSettingFile()
    End Sub

    ' Writes every setting to WSetting.xml, in the order FirstSetup reads them back.
    Private Sub WriteSettingFile()
        ' Creates the folder if needed, so the write also works on the first run.
        Dim loaclAppData As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData.ToString & "\wdic"

        If Not System.IO.Directory.Exists(loaclAppData) Then System.IO.Directory.CreateDirectory(loaclAppData)

        Dim filepath As String = loaclAppData & "\WSetting.xml"
        Dim settings As New XmlWriterSettings
        settings.Indent = True
        settings.IndentChars = "    "
        ' Create overwrites any existing file. Using closes it even if a write throws.
        Using writer As XmlWriter = XmlWriter.Create(filepath, settings)
            writer.WriteStartElement("setting")
            ' WriteElementString takes strings, so the enum is written as its number and the
            ' booleans as "True" or "False".
            writer.WriteElementString("MotherTongue", nMotherTongue)
            writer.WriteElementString("todayDic", ntodayDic)
            writer.WriteElementString("GadgetWordRead", nGadgetWordRead)
            writer.WriteElementString("ShowDictation", nShowDictation)
            ' The constant placeholder keeps the later children at the positions FirstSetup
            ' expects.
            writer.WriteElementString("allDataDelete", 0)
            writer.WriteElementString("Web", nWebWordRead)
            writer.WriteElementString("ClipRead", nClipRead)
            writer.WriteElementString("DisplayEffect", nDisplayEffect)
            writer.WriteElementString("ShowError", nShowError)
            writer.WriteElementString("Startup", nStartup)
            writer.WriteElementString("DisplayTime", nDisplayTime)
            writer.WriteElementString("SPrate", nSPrate)
            writer.WriteElementString("spvol", nSPvol)
            ' Saves the engine's own nViewCount, which FirstSetup puts back at index 13.
            writer.WriteElementString("sResult", WEng.nViewCount)
            writer.WriteElementString("sPattern", nSearchPattern)
            writer.WriteElementString("MouseClciked", nFocusMouseSearch)
            writer.WriteElementString("Voices", nVoicelist)

            ' This is the last child, at index 17. A new setting goes after it, and FirstSetup
            ' must read it at index 18.
            writer.WriteElementString("Suggest", AutomaticSuggest)
            writer.WriteEndElement()

            writer.Flush()
        End Using
    End Sub

    ''' <summary>
    ''' Works like Masseges but opens frmUpdateWindow, with no reader text and smaller heights.
    ''' Lengths outside the two ranges keep the height at 80.
    ''' </summary>
    Public Sub UpdateMasseges(ByVal massege As String, ByVal title As String, ByVal action As String, ByVal nDicLang As BrineRix.SearchEngine.nlanguages, ByVal EnglisgTo As Boolean)
        Dim frmm As New frmUpdateWindow
        mmWidht = 300
        mmHigth = 80

        If massege.Length > 50 And massege.Length < 100 Then
            mmHigth = 90
        ElseIf massege.Length > 100 And massege.Length < 150 Then
            mmHigth = 100
        End If
        frmm.DisplayMessage(title, massege, action, nDisplayTime, nDisplayEffect, EnglisgTo, nDicLang)
    End Sub

    Private Sub WEngReader_onSpeechStart() Handles WEngReader.onSpeechStart
    End Sub

    Private Sub WEngReader_onSpeechStop() Handles WEngReader.onSpeechStop
        ' When speech stops, the page-8 reader is stopped as well.
        frmAmain.m_Page8Show.stopSPK()
    End Sub

    Private Sub WEngReader_onSpeechWord(ByRef nCount As Integer, ByVal nWords As Integer) Handles WEngReader.onSpeechWord
        ' The engine's two values become the selection's start and length, so the text being
        ' spoken is highlighted as reading moves on.
        frmAmain.m_Page8Show.TextBox1.SelectionStart = nCount
        frmAmain.m_Page8Show.TextBox1.SelectionLength = nWords

        frmAmain.m_Page8Show.lblinfo.Text = "Status: Reading word " & nCount
    End Sub


    '///////////////////////////////////////////////////////////////////////////'
    'for activate conver word progressbar'
    Private Sub WEngConvert_onConvertWord(ByRef nCount As String, ByVal nWords As String) Handles WEngConvert.onConvertWord
        ' Uses the same label, cAuto toggle and disposal as a search update in MakeStatus.
        frmAmain.lblFindPrecent.Text = nCount & " convert"
        frmAmain.lblFindPrecent.Refresh()
        Dim shown As Image = frmAmain.picPrentView.Image

        If cAuto = 1 Then
            Dim bmp As New Bitmap(My.Resources.solutions_512, 20, 20)

            frmAmain.picPrentView.Image = bmp
            cAuto = 0
        Else
            Dim bmp As New Bitmap(My.Resources.solutions_512_lo, 20, 20)
            frmAmain.picPrentView.Image = bmp
            cAuto = 1
        End If
        If shown IsNot Nothing Then shown.Dispose()

    End Sub
    '///////////////////////////////////////////////////////////////////////////////


    Public Function getLanguageCode(ByVal nStrLang As String) As BrineRix.SearchEngine.nlanguages
        ' Matching is exact and case-sensitive. Any other text, including "English", "Italian" or
        ' "", returns Sinhala.
        Select Case nStrLang
            Case "Sinhala"
                Return BrineRix.SearchEngine.nlanguages.Sinhala
            Case "Hindi"
                Return BrineRix.SearchEngine.nlanguages.Hindi
            Case "Korean"
                Return BrineRix.SearchEngine.nlanguages.Korean
            Case "Tamil"
                Return BrineRix.SearchEngine.nlanguages.Tamil
            Case "Indonesian"
                Return BrineRix.SearchEngine.nlanguages.Indonesian
            Case "Chinese"
                Return BrineRix.SearchEngine.nlanguages.Chinese
            Case "French"
                Return BrineRix.SearchEngine.nlanguages.French
            Case "Japanese"
                Return BrineRix.SearchEngine.nlanguages.Japanese
            Case "German"
                Return BrineRix.SearchEngine.nlanguages.German
            Case "Arabic"
                Return BrineRix.SearchEngine.nlanguages.Arabic
            Case "Telugu"
                Return BrineRix.SearchEngine.nlanguages.Telugu
            Case "Urdu"
                Return BrineRix.SearchEngine.nlanguages.Urdu
            Case "Spanish"
                Return BrineRix.SearchEngine.nlanguages.Spanish
            Case Else
                Return BrineRix.SearchEngine.nlanguages.Sinhala
        End Select
    End Function

#End Region

End Module
