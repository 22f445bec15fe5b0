' Holds the shared setup of a dictionary search engine: two parallel tables that turn word-class
' and subject names into short prefixes and Sinhala-script labels, per-language autocomplete
' collections, and paths to bundled help PDFs. AddUserAppData prepares per-user copies of the
' system and user databases under the user's application data folder, records the user copy in
' AppUserDB and returns the system copy's path. LoadDataBase and LoadDataBase2 open SQLite
' connections with a password set into CN and CN2, and CloseHandle and CloseHandle2 close and
' dispose them. Each Load must come before its matching Close, and a fresh Load is needed after a
' Close.
Imports BrineRix.Common
Imports System.IO
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.Data.SQLite
Imports System.IO.Compression

Partial Public Class SearchEngine

    ' for debug mode
    Public BugMode As Boolean = True


    ''' <summary>
    ''' Both help paths are built from the executable's own folder plus a Help subfolder with a hard
    ''' backslash separator, so the PDFs are expected beside the program.
    ''' </summary>
    Public pdfAlvodor As String = My.Application.Info.DirectoryPath & "\Help\" & "Alvodor_UserGuide.pdf"
    Public pdfAlvodorInputTool As String = My.Application.Info.DirectoryPath & "\Help\" & "InputTool_UserGuide.pdf"


    Public eg_Dic As DICType
    Public eg_Clip As sClip
    Public eg_Owner As sOwner

    ''' <summary>
    ''' Maps each word-class or subject name to a short abbreviation, and every abbreviation keeps a
    ''' trailing space; for example "Verb" gives "v. ". Both "ph" and "phrase" map to "ph. ", so an
    ''' abbreviation does not always lead back to a single name.
    ''' </summary>
    Public DicTable(,) As String = {
        {"Noun", "n. "},
        {"Conjunction", "Con. "},
        {"Adjective", "Adj. "},
        {"Verb", "v. "},
        {"Accounting", "Acc. "},
        {"Preposition", "Pre. "},
        {"Aesthetic", "Aes. "},
        {"ArtsCrafts", "Art. "},
        {"Pronoun", "Pro. "},
        {"Botany", "Bot. "},
        {"Chemistry", "Che. "},
        {"CivilMechanical", "Civ. "},
        {"Economics", "Eco. "},
        {"Electrical", "Ele. "},
        {"Geography", "Geo. "},
        {"IT", "IT. "},
        {"Law", "Law. "},
        {"Logic", "Log. "},
        {"Mathematics", "Mat. "},
        {"Medicine", "Med. "},
        {"Management", "Man. "},
        {"Physics", "Phy. "},
        {"Psychology", "Psy. "},
        {"Sociology", "Soc. "},
        {"Statistics", "Sta. "},
        {"Surveying", "Sur. "},
        {"WeavingPottery", "Wea. "},
        {"Other", "Oth. "},
        {"Abbreviate", "Abb. "},
        {"Adverb", "Adv. "},
        {"communicative", "Comm. "},
        {"idiom", "idiom. "},
        {"Prefix", "Pref. "},
        {"a", "a. "},
        {"vt", "vt. "},
        {"l", "l. "},
        {"fr", "fr. "},
        {"ph", "ph. "},
        {"ex", "ex. "},
        {"base", "b. "},
        {"bpl", "bpl. "},
        {"vi", "vi. "},
        {"part", "part. "},
        {"s", "s. "},
        {"pl", "pl. "},
        {"question", "q. "},
        {"colloquial", "col. "},
        {"vn", "vn. "},
        {"aux", "aux. "},
        {"archaic", "arch. "},
        {"interjection", "ij. "},
        {"derogatory", "derg. "},
        {"compound", "comp. "},
        {"dia", "dia. "},
        {"tch", "tch. "},
        {"proverbs", "prov. "},
        {"ss", "ss. "},
        {"poet", "poet. "},
        {"pp", "pp. "},
        {"gr", "gr. "},
        {"phrase", "ph. "}}
    ''' <summary>
    ''' Has the same 61 rows in the same order as DicTable, so one index reaches both tables: row 34
    ''' is "vt" there and "verb transitive" here. Some labels are empty, and "Base Plural" appears
    ''' twice, at the rows matching "bpl" and "pl", so its first-column text does not single out one
    ''' row.
    ''' </summary>
    Public DicTableDefini(,) As String = {
        {"Noun", "නාමපද"},
        {"Conjunction", "නිපාත"},
        {"Adjective", "නාමවිශේෂණ"},
        {"Verb", "ක්‍රියාපද"},
        {"Accounting", "ගිණුම්කරණ"},
        {"Preposition", "නිපාත"},
        {"Aesthetic", "සෞන්දර්ය"},
        {"Arts Crafts", "කලාශිල්ප"},
        {"Pronoun", "සර්වනාම"},
        {"Botany", "උද්භිදවිද්‍යා"},
        {"Chemistry", "රසායන විද්‍යාව"},
        {"Civil Mechanical", ""},
        {"Economics", "ආර්ථික විද්‍යාව"},
        {"Electrical", "විද්‍යුත්"},
        {"Geography", "භූගෝල විද්‍යාව"},
        {"Information Technology", ""},
        {"Law", "ව්‍යවහාරය"},
        {"Logic", "තර්ක ශාස්ත්‍රය"},
        {"Mathematics", "ගණිත ශාස්ත්‍රය"},
        {"Medicine", "වෛද්‍යය"},
        {"Management", "කළමනාකරණය"},
        {"Physics", "භෞතික විද්‍යාව"},
        {"Psychology", "මනෝවිද්‍යාව"},
        {"Sociology", "සමාජ විද්‍යාව"},
        {"Statistics", "සංඛ්‍යානය"},
        {"Surveying", "මිනිතය"},
        {"Weaving Pottery", ""},
        {"Other", ""},
        {"Abbreviate", "සංක්ෂේපණය කරනවා"},
        {"Adverb", "ක්‍රියා විශේෂණය"},
        {"Communicative", "සංවාදශීලී"},
        {"Idiom", "වාග් ව්‍යවහාරය"},
        {"Prefix", "උපසර්ගය"},
        {"a", ""},
        {"verb transitive", "සකර්මක ක්‍රියාව"},
        {"l", ""},
        {"fr", ""},
        {"ph", ""},
        {"ex", ""},
        {"Base", "ප්‍රකෘතිය"},
        {"Base Plural", "බහුවච න හා ප්‍රකෘතිය"},
        {"Verb Intransitive", "අසකර්මක ක්‍රියාව"},
        {"Prepositional Particle", "නිපාතය"},
        {"Singular Noun", "ඒකවචන නාම පදය"},
        {"Base Plural", "බහුවච න හා ප්‍රකෘතිය"},
        {"Question", "ප්‍රශ්නය"},
        {"Colloquial", "කථා ව්‍යවහාරය"},
        {"Verbal Noun", "ක්‍රියා නාමය"},
        {"Auxilary Verb", "උපකාරක පදය සහිත ක්‍රියාව"},
        {"Archaic", "පැරණි"},
        {"Interjection", "විස්මයාර්ථ පදය"},
        {"Derogatory", "අපහසාත්මක පදය"},
        {"Compound", "සමාස පදය"},
        {"Dialectal Usage", "ප්‍රාදේශීය ව්‍යවහාරය"},
        {"Technical Terms", "පරිභාශික වචන"},
        {"Proverbs", "ප්‍රස්ථාව පිරුළු"},
        {"Several Shades of Meaning", "අර්ථ කිහිපයක්"},
        {"Poetic Usage", "පද්‍ය ව්‍යවහාරය"},
        {"Past Participle", "අතීත කෘදන්තය"},
        {"Grammger", "ව්‍යාකරණය"},
        {"Phrase", "වාක්‍යාංශය"}} ' define 


    ' user changeble data base app.Alvodor.UserDataBase() setting
    Protected DataBasePassword As String = "<DATABASE_PASSWORD>"


    ' User Data Base-----------------------------




    Public Event onSearchWord As onSearchWordEventHandler
    Public Event onSearchStart As onSearchStartEventHandler
    Public Event onSearchFinsh As onSearchFinshEventHandler

    Public nViewCount As Integer = 150
    Public WdicCount As WdicCounting
    ''' <summary>
    ''' These start as English and Sinhala for every new instance.
    ''' </summary>
    Private lastAddLang1 As nlanguages = nlanguages.English
    Private lastAddLang2 As nlanguages = nlanguages.Sinhala

    ' pronoucing languages------------------------
    Public colArabic As AutoCompleteStringCollection = New AutoCompleteStringCollection
    Public colChinese As AutoCompleteStringCollection = New AutoCompleteStringCollection
    Public colFrench As AutoCompleteStringCollection = New AutoCompleteStringCollection
    Public colGerman As AutoCompleteStringCollection = New AutoCompleteStringCollection
    Public colHindi As AutoCompleteStringCollection = New AutoCompleteStringCollection
    Public colIndonesian As AutoCompleteStringCollection = New AutoCompleteStringCollection
    Public colItalian As AutoCompleteStringCollection = New AutoCompleteStringCollection
    Public colJapanese As AutoCompleteStringCollection = New AutoCompleteStringCollection
    Public colKorean As AutoCompleteStringCollection = New AutoCompleteStringCollection
    Public colSINHALA As AutoCompleteStringCollection = New AutoCompleteStringCollection
    Public colSpanish As AutoCompleteStringCollection = New AutoCompleteStringCollection
    Public colTamil As AutoCompleteStringCollection = New AutoCompleteStringCollection
    Public colTelugu As AutoCompleteStringCollection = New AutoCompleteStringCollection
    Public colUrdu As AutoCompleteStringCollection = New AutoCompleteStringCollection

#Region "Language English"
    ''' <summary>
    ''' This is a second set with one collection per language, kept apart from the set above; all of
    ''' them start empty.
    ''' </summary>
    Public colArabicEng As AutoCompleteStringCollection = New AutoCompleteStringCollection
    Public colChineseEng As AutoCompleteStringCollection = New AutoCompleteStringCollection
    Public colFrenchEng As AutoCompleteStringCollection = New AutoCompleteStringCollection
    Public colGermanEng As AutoCompleteStringCollection = New AutoCompleteStringCollection
    Public colHindiEng As AutoCompleteStringCollection = New AutoCompleteStringCollection
    Public colIndonesianEng As AutoCompleteStringCollection = New AutoCompleteStringCollection
    Public colItalianEng As AutoCompleteStringCollection = New AutoCompleteStringCollection
    Public colJapaneseEng As AutoCompleteStringCollection = New AutoCompleteStringCollection
    Public colKoreanEng As AutoCompleteStringCollection = New AutoCompleteStringCollection
    Public colSINHALAEng As AutoCompleteStringCollection = New AutoCompleteStringCollection
    Public colSpanishEng As AutoCompleteStringCollection = New AutoCompleteStringCollection
    Public colTamilEng As AutoCompleteStringCollection = New AutoCompleteStringCollection
    Public colTeluguEng As AutoCompleteStringCollection = New AutoCompleteStringCollection
    Public colUrduEng As AutoCompleteStringCollection = New AutoCompleteStringCollection
#End Region

    ''' <summary>
    ''' Starts whatever OSweb names through the shell; On Error Resume Next lets any launch failure
    ''' pass silently, with no message.
    ''' </summary>
    Public Sub webhelp()
        On Error Resume Next
        System.Diagnostics.Process.Start(OSweb)
    End Sub
    Public Shared Function AddUserAppData() As String
        Try
            ' The per-user target path ends in a backslash so file names can be appended directly,
            ' while both source files come from the Help folder beside the executable.
            Dim AppData As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData.ToString & "\"
            Dim FileOrginal As String = My.Application.Info.DirectoryPath & "\Help\" & SystemDataBase
            Dim UserOrginal As String = My.Application.Info.DirectoryPath & "\Help\" & UserDataBase & ""
            ' The owner subfolder is created on the first run and reused on later runs.
            If Not IO.Directory.Exists(AppData & "owner") Then IO.Directory.CreateDirectory(AppData & "owner")
            AppData += "owner\"
            ' Any existing system copy is deleted first, so the check below finds it missing and
            ' copies a fresh one. The system database is therefore replaced on each successful
            ' call, while the user database is copied only when absent, which keeps the user's own
            ' changes.
            If IO.File.Exists(AppData & SystemDataBase) Then IO.File.Delete(AppData & SystemDataBase)
            Dim CreationDayOld As DateTime = IO.File.GetCreationTime(FileOrginal)
            Dim CreationDay As DateTime = IO.File.GetCreationTime(AppData & SystemDataBase)
            ' A failure to delete the stale Alvodor.wdd file is ignored so it cannot stop the
            ' databases being copied.
            Try
                If (IO.File.Exists(AppData & "Alvodor.wdd")) Then
                    IO.File.Delete(AppData & "Alvodor.wdd")
                End If
            Catch ex As Exception
            End Try
            If Not IO.File.Exists(AppData & SystemDataBase) Then
                IO.File.Copy(FileOrginal, AppData & SystemDataBase)
            End If
            If Not IO.File.Exists(AppData & UserDataBase) Then
                IO.File.Copy(UserOrginal, AppData & UserDataBase)
            End If
            ' Stores the user copy's path in AppUserDB as a side effect; the return value carries
            ' only the system copy's path.
            AppUserDB = AppData & UserDataBase
            Return AppData & SystemDataBase
        Catch ex As Exception
            ' A file held open, as when another running copy of the program has the database open,
            ' is detected by matching this message text, after which the thread's message loop is
            ' ended. Any other error falls through, and the method returns Nothing, so callers
            ' need to handle a Nothing path.
            If ex.Message.Contains("The process cannot access the file") Then
                MsgBox(OSName + " is already running", MsgBoxStyle.OkOnly, OSName)
                Application.ExitThread()
            End If
        End Try
        Return Nothing
    End Function
    Public Shared Sub LoadDataBase()
        ' Backslashes become forward slashes before the path goes into the connection string, so
        ' C:\a\b.db becomes "data source=C:/a/b.db;".
        Dim cs As String = String.Format("data source={0};", SearchEngine.SystemDataBase.Replace("\", "/"))
        ' Each call creates a new connection object and stores it in the shared CN, replacing any
        ' earlier one instead of reusing it.
        CN = New SQLiteConnection(cs)
        ' The password is set while the connection is still closed, which System.Data.SQLite needs
        ' for the password to apply when Open runs.
        CN.SetPassword("<DATABASE_KEY>")
        If CN.State = ConnectionState.Closed Then
            CN.Open()
        End If
    End Sub

    ''' <summary>
    ''' Expects LoadDataBase to have set CN. It closes CN only when open but disposes it in every
    ''' case, so any later use needs LoadDataBase to build a new connection first.
    ''' </summary>
    Public Sub CloseHandle()
        If CN.State = ConnectionState.Open Then
            CN.Close()

        End If
        CN.Dispose()
    End Sub
    ''' <summary>
    ''' Follows the same steps as LoadDataBase, but it is an instance method that reads
    ''' OriginalDataBase and stores the connection in CN2.
    ''' </summary>
    Public Sub LoadDataBase2()
        Dim cs As String = String.Format("data source={0};", OriginalDataBase.Replace("\", "/"))
        CN2 = New SQLiteConnection(cs)
        CN2.SetPassword("<DATABASE_KEY>")
        If CN2.State = ConnectionState.Closed Then
            CN2.Open()
        End If
    End Sub
    ''' <summary>
    ''' Mirrors CloseHandle for CN2: it closes only an open connection, always disposes it, and
    ''' expects LoadDataBase2 to have run first.
    ''' </summary>
    Public Sub CloseHandle2()
        If CN2.State = ConnectionState.Open Then
            CN2.Close()
        End If
        CN2.Dispose()
    End Sub

    Protected key As String = "<ENCRYPTION_KEY>"

    ''' <summary>
    ''' Each SearchEngine instance creates its own ConverterEngine when it is constructed.
    ''' </summary>
    Private fnConverter As New ConverterEngine

End Class
