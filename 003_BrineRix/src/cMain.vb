' Looks up words in a SQLite dictionary whose tables come in pairs, <Lang>_English and
' English_<Lang>, where each row holds a headword and one column per word category. A separate
' per-user SQLite database holds history and submitted words. Construction copies both databases
' into the user's application data and points SystemDataBase and AppUserDB at the copies; after
' that, each lookup opens CN through LoadDataBase and each user-table write opens and closes CNu.
' DEcodeMark turns input into the stored form before it goes into a query, and ENcodeMark turns
' cells back into display text. DicTable decides which category columns are read and which label
' precedes each meaning, and mClipCount is a counter shared by DayWords, GetGadgetWord and
' GetClipWord that caps how many quick lookups run between resets.
Imports System.Security.Principal
Imports System.Data.SQLite
Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.Management

''' <summary>
''' Field initializers run before Sub New, so SystemDataBase still holds its bare file name when the
''' constructor hands it to AddUserAppData, and AppUserDB is filled during construction rather than
''' left empty.
''' </summary>
Public Class cMain
    ''' <summary>
    ''' RamClear is the only method here that writes this structure; it empties the named fields
    ''' before and after several lookups.
    ''' </summary>
    Public eg_Dic As DICType
    ''' <summary>
    ''' Holds the result of the last GetGadgetWord or GetClipWord call that found a row. A search
    ''' that finds nothing empties only nFirstTExt, so the other fields keep the previous word's
    ''' values.
    ''' </summary>
    Public eg_Clip As sClip
    ''' <summary>
    ''' UpdateInfo fills this with one of two fixed sets of text, chosen by whether the tblOwner
    ''' query succeeds.
    ''' </summary>
    Public eg_Owner As sOwner
    ''' <summary>
    ''' System-database connection. LoadDataBase replaces this object with a new open connection on
    ''' each call, so a reference copied elsewhere can point at an older connection than the one the
    ''' next query uses.
    ''' </summary>
    Public CN As SQLiteConnection = New SQLiteConnection
    ''' <summary>
    ''' User-database connection. UserLoadDataBase rebuilds it and UserCloseHandle closes it around
    ''' each history or user-word operation.
    ''' </summary>
    Public CNu As SQLiteConnection = New SQLiteConnection
    ''' <summary>
    ''' Starts as a bare file name. The constructor replaces it with the full path of the per-user
    ''' copy, and LoadDataBase opens whatever path it holds at the time.
    ''' </summary>
    Public SystemDataBase As String = "alvodor140730.db3"
    Protected DataBasePassword As String = "DATABASE_PASSWORD_PLACEHOLDER"
    ''' <summary>
    ''' Bare file name used to find both the shipped template under Help and the per-user copy.
    ''' Unlike SystemDataBase, it is never replaced; the full path goes to AppUserDB instead.
    ''' </summary>
    Public UserDataBase As String = "User.db3"
    ''' <summary>
    ''' UserLoadDataBase passes this to SetPassword before it opens the user database.
    ''' </summary>
    Protected UserDataBasePassword As String = "USER_DATABASE_PASSWORD_PLACEHOLDER"
    ''' <summary>
    ''' Also forms the last part of the registry path in HKEYCU and of the key that getUserGadget
    ''' reads.
    ''' </summary>
    Public OSName As String = "ALVODOR Dictionary 2014"
    Public OSweb As String = "http://www.dictionary.example/"
    ''' <summary>
    ''' Full path of the running executable, built from the application folder and the assembly name
    ''' plus ".exe".
    ''' </summary>
    Public OSPath As String = My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe"
    ''' <summary>
    ''' Registry path under HKEY_CURRENT_USER ending in OSName. getUserGadget builds the same path
    ''' itself instead of reading this field.
    ''' </summary>
    Public HKEYCU As String = "HKEY_CURRENT_USER\Software\Dorrator Soft Solution\" & OSName
    ''' <summary>
    ''' Shared query budget. GetGadgetWord queries only while this is below 11 and GetClipWord only
    ''' while it is below 2. Each adds 1 per query before it runs, and DayWords is the method that
    ''' sets it back to 1.
    ''' </summary>
    Public mClipCount As Integer = 1
    Public nMiniWindow As Boolean = False
    ''' <summary>
    ''' Raised by GetLetterWord once per listed result. nCount carries a percentage string in
    ''' single-token mode and the piece index, converted to text, in multi-word mode.
    ''' </summary>
    Public Event onSearchWord(ByRef nCount As String, ByVal nWords As String)
    ''' <summary>
    ''' onSearchStart and onSearchFinsh bracket each GetLetterWord call that passes the input check;
    ''' a rejected word raises neither.
    ''' </summary>
    Public Event onSearchStart()
    Public Event onSearchFinsh()
    Private identity As Object = WindowsIdentity.GetCurrent()
    Private principal As Object = New WindowsPrincipal(identity)
    ''' <summary>
    ''' setFind writes history only while this is True. The initializer sets it to True and
    ''' GetOSArchitecture sets it to True again.
    ''' </summary>
    Public isElevated As Boolean = True
    ''' <summary>
    ''' Made by appending a fixed folder name to the Program Files path of the running process.
    ''' GetOSArchitecture writes it into the user environment values.
    ''' </summary>
    Private ManufacturePath As String = My.Computer.FileSystem.SpecialDirectories.ProgramFiles.ToString & "\Dorrator Soft Solution"
    Private ManufacturePathx86 As String = My.Computer.FileSystem.SpecialDirectories.ProgramFiles.ToString & "(x86)\Dorrator Soft Solution"

    ''' <summary>
    ''' Opens OSweb with the shell's default handler. On Error Resume Next drops any failure, so a
    ''' missing handler produces no message.
    ''' </summary>
    Public Sub webhelp()
        On Error Resume Next
        Process.Start(OSweb)
    End Sub
    ''' <summary>
    ''' Prepares per-user copies of both databases in an "owner" folder under the current user's
    ''' application data and returns the full path of the system copy. The system copy is deleted
    ''' and copied again from the Help folder on every call, so the shipped file always replaces it.
    ''' The user copy is created only when absent, which keeps history and word lists.
    ''' SystemDataBase is read here as a bare file name, so this must run before that field receives
    ''' the returned path.
    ''' </summary>
    Public Function AddUserAppData() As String
        Dim moveErr As Exception
        Dim appDir As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData.ToString & "\"
        Dim SysDBpath As String = My.Application.Info.DirectoryPath & "\" & "Help\" & SystemDataBase
        Dim UserbDBpath As String = My.Application.Info.DirectoryPath & "\" & "Help\" & UserDataBase
        ' The folder is created only when missing. The trailing separator is added afterwards so
        ' later concatenations can append file names directly.
        If Directory.Exists(appDir & "owner") = False Then Directory.CreateDirectory(appDir & "owner")
        appDir = appDir & "owner\"
        ' Deleting first means the File.Exists test below always fails for the system copy, which
        ' forces a fresh copy. This delete sits outside the Try, so an exception from it, for
        ' example when the file is in use, leaves the method.
        If File.Exists(appDir & SystemDataBase) = True Then File.Delete(appDir & SystemDataBase)
        ' A failure to delete the leftover .wdd file is caught and kept in moveErr, so setup
        ' continues without it.
        Try
            If File.Exists(appDir & "Alvodor.wdd") = True Then File.Delete(appDir & "Alvodor.wdd")
        Catch ex As Exception
            moveErr = ex
        End Try
        ' Overwrite is passed as True. After the delete above the target is normally absent
        ' anyway.
        If Not File.Exists(appDir & SystemDataBase) = True Then File.Copy(SysDBpath, appDir & SystemDataBase, True)
        ' The user copy is made only the first time, so per-user tables survive restarts and later
        ' replacement of the shipped template.
        If Not File.Exists(appDir & UserDataBase) = True Then File.Copy(UserbDBpath, appDir & UserDataBase, True)
        ' UserLoadDataBase opens this path, and setFind, getFind, setUserDB, setUserGadget and
        ' sendmail all go through it.
        AppUserDB = appDir & UserDataBase
        Return appDir & SystemDataBase
    End Function
    ''' <summary>
    ''' Builds a fresh connection to the path in SystemDataBase, sets the password and leaves the
    ''' connection open in CN. The other system-database methods call this before querying;
    ''' FindSelectedWordAny relies on its caller having done so. It touches only CN, never CNu.
    ''' </summary>
    Public Sub LoadDataBase()
        Dim CnStr As String = String.Format("data source={0};", SystemDataBase)
        CN = New SQLiteConnection(CnStr)
        ' With System.Data.SQLite, SetPassword on a closed connection supplies the key that Open
        ' uses to read the file, so it has to come before Open.
        CN.SetPassword("SYSTEM_DB_PASSWORD_PLACEHOLDER")
        If CN.State = ConnectionState.Closed Then CN.Open()
    End Sub
    ''' <summary>
    ''' Closes CN if it is open and disposes it. Anything that uses CN afterwards must call
    ''' LoadDataBase first. AddAppend and AddAppendEng end with this call.
    ''' </summary>
    Public Sub CloseHandle()
        If CN.State = ConnectionState.Open Then CN.Close()
        CN.Dispose()
    End Sub
    ''' <summary>
    ''' Fills lis with headwords from the table for the nLang/nSearchLang pair, using nSearchPattern
    ''' to choose a prefix, suffix, contains or exact match. One token lists up to nViewCount rows
    ''' and raises a progress event per entry. Two or more tokens search each space-separated piece
    ''' and list at most one distinct headword per piece once the loop ends. A miss retries through
    ''' the labels below, with up to five queries per piece.
    ''' </summary>
    Public Sub GetLetterWord(ByVal word As String, ByVal lis As ListBox, ByVal nLang As nlanguages, ByVal nSearchLang As nlanguages _
                             , ByVal nSearchPattern As String)
        Dim uN() As String
        Dim mn As Integer

        ' Empty input, or a lone special character such as "%", ends the call without clearing lis
        ' or raising any event. SqlError matches only the whole trimmed string.
        If Not (word = "" Or SqlError(word.Trim)) Then
            lis.Items.Clear()
            RaiseEvent onSearchStart()
            Dim UBWord As Integer
            Dim mWords() As String
            Dim mEngShw As Short
            Dim strSalect As String
            Dim findWords As Integer
            Dim IsSpace, IsSingleWord As Boolean
            Dim mItes As Integer
            Dim strLang, strLangTable As String
            Dim nParcen As SQLiteDataAdapter
            Dim nCmdS As SQLiteCommand
            Dim nDS As DataSet
            Dim i As Integer
            Dim ix, lx As Integer
            Dim nQry As String
            Dim SizeTable, lWord As Integer
            Dim mWord, mTrimWord As String
            Dim nFind As Boolean
            Dim mstxt() As String
            Dim mVaule As String
            Dim mCount As Integer
            Dim nResult As Double
            Dim nCounts As Object
            Dim nOK As Integer
            Dim nItem As String
            Dim nCounter As Short
            Dim nFindSql As String

            ' For English into French, German, Italian or Spanish, the target language is passed
            ' so the character table is skipped. Any other English pair decodes as English, and a
            ' non-English source decodes with its own language.
            If nLang = nlanguages.English Then
                If nSearchLang = nlanguages.French Then word = DEcodeMark(word.Trim, nSearchLang) Else If nSearchLang = nlanguages.German Then word = DEcodeMark(word.Trim, nSearchLang) Else If nSearchLang = nlanguages.Italian Then word = DEcodeMark(word.Trim, nSearchLang) Else If nSearchLang = nlanguages.Spanish Then word = DEcodeMark(word.Trim, nSearchLang) Else word = DEcodeMark(word.Trim, nLang)
            Else
                word = DEcodeMark(word.Trim, nLang)
            End If
            ' The pieces come from the decoded input, and decoding has turned punctuation into
            ' markers, so spaces are the only split points: "self-made" stays one piece.
            mWord = word.Trim
            ' Splitting on single spaces keeps empty pieces. "a  b" gives three pieces with an
            ' empty middle one, which is skipped below with its uN slot left blank.
            mWords = Split(mWord, " ")
            ' uN holds one result per piece, in input order, for the multi-word listing after the
            ' loop.
            uN = New String(UBound(mWords)) {}
            IsSpace = False
            IsSingleWord = False
            ' UBWord is one less than the number of pieces: 0 for one token, 1 for two, and 2 or
            ' more for three and up.
            UBWord = UBound(mWords)
            nOK = 0
            strLang = ""
            strLangTable = ""

            ' One pass per piece; a single token runs once. mCount counts the queries made for the
            ' current piece, and mn counts entries into sweepfirst. Both restart at 0 for each
            ' piece.
            For mEngShw = 0 To UBWord

                findWords = 0
                mCount = 0
                mn = 0

                ' The first query's text depends on the token count. With one or two tokens the
                ' whole input is searched; with three or more only the current piece is searched.
                ' For "ice cream" with First, both pieces start with " LIKE 'ice cream%'".
                If UBWord = 0 Then
                    ' IsSpace marks the mode that lists every returned row. IsSingleWord marks the
                    ' two-token mode, where retries use the piece unshortened. Both depend only on
                    ' UBWord, so they stay the same across the loop.
                    IsSpace = True
                    IsSingleWord = False
                    Select Case nLang
                        Case nlanguages.Sinhala
                            ' For "cat": First gives LIKE 'cat%', Last gives LIKE '%cat', Content
                            ' gives LIKE '%cat%' and Equel gives = 'cat'. Any other pattern value
                            ' leaves nFindSql as it was. The Sinhala branch and the general branch
                            ' build identical text.
                            Select Case nSearchPattern
                                Case "First"
                                    nFindSql = " LIKE '" & word.Trim & "%'"
                                Case "Last"
                                    nFindSql = " LIKE '%" & word.Trim & "'"
                                Case "Content"
                                    nFindSql = " LIKE '%" & word.Trim & "%'"
                                Case "Equel"
                                    nFindSql = " = '" & word.Trim & "'"
                            End Select
                        Case Else
                            Select Case nSearchPattern
                                Case "First"
                                    nFindSql = " LIKE '" & word.Trim & "%'"
                                Case "Last"
                                    nFindSql = " LIKE '%" & word.Trim & "'"
                                Case "Content"
                                    nFindSql = " LIKE '%" & word.Trim & "%'"
                                Case "Equel"
                                    nFindSql = " = '" & word.Trim & "'"
                            End Select
                    End Select
                ElseIf UBWord = 1 Then
                    IsSingleWord = True
                    IsSpace = False
                    Select Case nLang
                        Case nlanguages.Sinhala
                            Select Case nSearchPattern
                                Case "First"
                                    nFindSql = " LIKE '" & word.Trim & "%'"
                                Case "Last"
                                    nFindSql = " LIKE '%" & word.Trim & "'"
                                Case "Content"
                                    nFindSql = " LIKE '%" & word.Trim & "%'"
                                Case "Equel"
                                    nFindSql = " = '" & word.Trim & "'"
                            End Select
                        Case Else
                            Select Case nSearchPattern
                                Case "First"
                                    nFindSql = " LIKE '" & word.Trim & "%'"
                                Case "Last"
                                    nFindSql = " LIKE '%" & word.Trim & "'"
                                Case "Content"
                                    nFindSql = " LIKE '%" & word.Trim & "%'"
                                Case "Equel"
                                    nFindSql = " = '" & word.Trim & "'"
                            End Select
                    End Select
                ElseIf UBWord > 1 Then
                    ' Three or more pieces: each piece is searched on its own, so a sentence
                    ' becomes one lookup per word.
                    IsSingleWord = False
                    IsSpace = False
                    If UBWord > 0 Then
                        Select Case nLang
                            Case nlanguages.Sinhala
                                Select Case nSearchPattern
                                    Case "First"
                                        nFindSql = " LIKE '" & mWords(mEngShw) & "%'"
                                    Case "Last"
                                        nFindSql = " LIKE '%" & mWords(mEngShw) & "'"
                                    Case "Content"
                                        nFindSql = " LIKE '%" & mWords(mEngShw) & "%'"
                                    Case "Equel"
                                        nFindSql = " = '" & mWords(mEngShw) & "'"
                                End Select
                            Case Else
                                Select Case nSearchPattern
                                    Case "First"
                                        nFindSql = " LIKE '" & mWords(mEngShw) & "%'"
                                    Case "Last"
                                        nFindSql = " LIKE '%" & mWords(mEngShw) & "'"
                                    Case "Content"
                                        nFindSql = " LIKE '%" & mWords(mEngShw) & "%'"
                                    Case "Equel"
                                        nFindSql = " = '" & mWords(mEngShw) & "'"
                                End Select
                        End Select

                    Else
                        Select Case nSearchPattern
                            Case "First"
                                nFindSql = " LIKE '" & mWords(mEngShw) & "%'"
                            Case "Last"
                                nFindSql = " LIKE '%" & mWords(mEngShw) & "'"
                            Case "Content"
                                nFindSql = " LIKE '%" & mWords(mEngShw) & "%'"
                            Case "Equel"
                                nFindSql = " = '" & mWords(mEngShw) & "'"
                        End Select
                    End If
                End If
                ' mTrimWord starts as the untouched piece. The sweep label shortens it after
                ' misses.
                mTrimWord = mWords(mEngShw)
                If mTrimWord.Length = 0 Or mTrimWord = "" Then
                    uN(mEngShw) = ""
                Else
                    ' The first query uses nFindSql as built above, so control jumps straight to
                    ' sweepfind. The labels in between are reached only by retries.
                    GoTo sweepfind
' Reached after three misses. The first entry (mn = 1) searches the last shortened text once more,
' the second (mn = 2) searches the whole trimmed input, and the third entry makes sweepfind give
' up and blank the piece.
sweepfirst:
                    mn += 1
                    If mn > 1 Then
                        Select Case nSearchPattern
                            Case "First"
                                nFindSql = " LIKE '" & word.Trim & "%'"
                            Case "Last"
                                nFindSql = " LIKE '%" & word.Trim & "'"
                            Case "Content"
                                nFindSql = " LIKE '%" & word.Trim & "%'"
                            Case "Equel"
                                nFindSql = " = '" & word.Trim & "'"
                        End Select
                    Else
                        ' On the first entry mTrimWord still holds the text of the third query, so
                        ' this builds that same search again for a fourth try.
                        If UBWord > 0 Then
                            Select Case nLang
                                Case nlanguages.Sinhala
                                    Select Case nSearchPattern
                                        Case "First"
                                            nFindSql = " LIKE '" & mTrimWord & "%'"
                                        Case "Last"
                                            nFindSql = " LIKE '%" & mTrimWord & "'"
                                        Case "Content"
                                            nFindSql = " LIKE '%" & mTrimWord & "%'"
                                        Case "Equel"
                                            nFindSql = " = '" & mTrimWord & "'"
                                    End Select
                                Case Else
                                    Select Case nSearchPattern
                                        Case "First"
                                            nFindSql = " LIKE '" & mTrimWord & "%'"
                                        Case "Last"
                                            nFindSql = " LIKE '%" & mTrimWord & "'"
                                        Case "Content"
                                            nFindSql = " LIKE '%" & mTrimWord & "%'"
                                        Case "Equel"
                                            nFindSql = " = '" & mTrimWord & "'"
                                    End Select
                            End Select

                        Else
                            Select Case nSearchPattern
                                Case "First"
                                    nFindSql = " LIKE '" & mTrimWord & "%'"
                                Case "Last"
                                    nFindSql = " LIKE '%" & mTrimWord & "'"
                                Case "Content"
                                    nFindSql = " LIKE '%" & mTrimWord & "%'"
                                Case "Equel"
                                    nFindSql = " = '" & mTrimWord & "'"
                            End Select
                        End If
                    End If

                    If mTrimWord.Length = 0 Or mTrimWord = "" Then
                        uN(mEngShw) = ""
                        GoTo sweepnext
                    End If
                    GoTo sweepfind
' Reached after a miss while fewer than three queries have been made, or when the first row found
' decodes to empty text.
sweep:
                    If mTrimWord.Length = 0 Or mTrimWord = "" Then
                        uN(mEngShw) = ""
                        GoTo sweepnext
                    End If

                    ' Shortening removes mCount characters, the number of queries made so far,
                    ' from the end of the original piece: "walking" is retried as "walkin" and
                    ' then "walki". A current text only one character long goes back to the full
                    ' piece, for example "ab", "a", "ab". Two-token input always retries with its
                    ' piece unshortened.
                    If mTrimWord.Length > 1 Then
                        If IsSingleWord = False Then
                            mTrimWord = mWords(mEngShw).Remove(mWords(mEngShw).Length - mCount, mCount)
                        Else
                            mTrimWord = mWords(mEngShw)
                        End If
                    Else
                        mTrimWord = mWords(mEngShw)
                    End If

                    ' The rebuilt pattern uses the shortened piece, not the whole input, so a
                    ' two-token miss falls back to searching each token separately.
                    If UBWord > 0 Then
                        Select Case nLang
                            Case nlanguages.Sinhala
                                Select Case nSearchPattern
                                    Case "First"
                                        nFindSql = " LIKE '" & mTrimWord & "%'"
                                    Case "Last"
                                        nFindSql = " LIKE '%" & mTrimWord & "'"
                                    Case "Content"
                                        nFindSql = " LIKE '%" & mTrimWord & "%'"
                                    Case "Equel"
                                        nFindSql = " = '" & mTrimWord & "'"
                                End Select
                            Case Else
                                Select Case nSearchPattern
                                    Case "First"
                                        nFindSql = " LIKE '" & mTrimWord & "%'"
                                    Case "Last"
                                        nFindSql = " LIKE '%" & mTrimWord & "'"
                                    Case "Content"
                                        nFindSql = " LIKE '%" & mTrimWord & "%'"
                                    Case "Equel"
                                        nFindSql = " = '" & mTrimWord & "'"
                                End Select
                        End Select
                    Else
                        Select Case nSearchPattern
                            Case "First"
                                nFindSql = " LIKE '" & mTrimWord & "%'"
                            Case "Last"
                                nFindSql = " LIKE '%" & mTrimWord & "'"
                            Case "Content"
                                nFindSql = " LIKE '%" & mTrimWord & "%'"
                            Case "Equel"
                                nFindSql = " = '" & mTrimWord & "'"
                        End Select
                    End If


                    If mTrimWord.Length = 0 Or mTrimWord = "" Then
                        uN(mEngShw) = ""
                        GoTo sweepnext
                    End If
' Every query in this method passes through here. When mn is above 2 all retries are spent, so the
' piece is blanked and no query runs.
sweepfind:
                    mCount += 1
                    If mn > 2 Then
                        uN(mEngShw) = ""
                    Else
                        ' Once single-token mode has filled the list, nOK = 1 skips any further
                        ' query.
                        If nOK = 1 Then GoTo sweepnext

                        ' The connection is rebuilt before every query, including each retry, so
                        ' CN always refers to the newest connection.
                        Call LoadDataBase()
                        nCmdS = New SQLiteCommand
                        nParcen = New SQLiteDataAdapter
                        nDS = New DataSet
                        nQry = ""
                        ' A non-English nLang reads its own column from <Lang>_English. English
                        ' reads ENGLISH from English_<nSearchLang>, and English to English uses
                        ' English_Sinhala.
                        Select Case nLang
                            Case nlanguages.Arabic
                                strLang = "Arabic"
                                strLangTable = "[Arabic_English]"
                            Case nlanguages.Chinese
                                strLang = "Chinese"
                                strLangTable = "[Chinese_English]"
                            Case nlanguages.English
                                Select Case nSearchLang
                                    Case nlanguages.Arabic
                                        strLang = "ENGLISH"
                                        strLangTable = "[English_Arabic]"
                                    Case nlanguages.Chinese
                                        strLang = "ENGLISH"
                                        strLangTable = "[English_Chinese]"
                                    Case nlanguages.French
                                        strLang = "ENGLISH"
                                        strLangTable = "[English_French]"
                                    Case nlanguages.German
                                        strLang = "ENGLISH"
                                        strLangTable = "[English_German]"
                                    Case nlanguages.Hindi
                                        nQry = "SELECT ENGLISH FROM [English_Hindi] Where [ENGLISH]" & nFindSql & ";"
                                        strLang = "ENGLISH"
                                        strLangTable = "[English_Hindi]"
                                    Case nlanguages.Indonesian
                                        strLang = "ENGLISH"
                                        strLangTable = "[English_Indonesian]"
                                    Case nlanguages.Italian
                                        strLang = "ENGLISH"
                                        strLangTable = "[English_Italian]"
                                    Case nlanguages.Japanese
                                        strLang = "ENGLISH"
                                        strLangTable = "[English_Japanese]"
                                    Case nlanguages.Korean
                                        strLang = "ENGLISH"
                                        strLangTable = "[English_Korean]"
                                    Case nlanguages.Sinhala
                                        strLang = "ENGLISH"
                                        strLangTable = "[English_Sinhala]"
                                    Case nlanguages.Spanish
                                        strLang = "ENGLISH"
                                        strLangTable = "[English_Spanish]"
                                    Case nlanguages.Tamil
                                        strLang = "ENGLISH"
                                        strLangTable = "[English_Tamil]"
                                    Case nlanguages.Telugu
                                        strLang = "ENGLISH"
                                        strLangTable = "[English_Telugu]"
                                    Case nlanguages.Urdu
                                        strLang = "ENGLISH"
                                        strLangTable = "[English_Urdu]"
                                    Case nlanguages.English
                                        strLang = "ENGLISH"
                                        strLangTable = "[English_Sinhala]"
                                End Select
                            Case nlanguages.French
                                strLang = "French"
                                strLangTable = "[French_English]"
                            Case nlanguages.German
                                strLang = "German"
                                strLangTable = "[German_English]"
                            Case nlanguages.Hindi
                                strLang = "Hindi"
                                strLangTable = "[Hindi_English]"
                            Case nlanguages.Indonesian
                                strLang = "Indonesian"
                                strLangTable = "[Indonesian_English]"
                            Case nlanguages.Italian
                                strLang = "Italian"
                                strLangTable = "[Italian_English]"
                            Case nlanguages.Japanese
                                strLang = "Japanese"
                                strLangTable = "[Japanese_English]"
                            Case nlanguages.Korean
                                strLang = "Korean"
                                strLangTable = "[Korean_English]"
                            Case nlanguages.Sinhala
                                strLang = "SINHALA"
                                strLangTable = "[Sinhala_English]"
                            Case nlanguages.Spanish
                                strLang = "Spanish"
                                strLangTable = "[Spanish_English]"
                            Case nlanguages.Tamil
                                strLang = "Tamil"
                                strLangTable = "[Tamil_English]"
                            Case nlanguages.Telugu
                                strLang = "Telugu"
                                strLangTable = "[Telugu_English]"
                            Case nlanguages.Urdu
                                strLang = "Urdu"
                                strLangTable = "[Urdu_English]"
                        End Select
                        ' Example, English to French, First, "cat": SELECT ENGLISH FROM
                        ' [English_French] WHERE ENGLISH LIKE 'cat%' LIMIT 0,150; which means
                        ' offset 0 and at most nViewCount rows.
                        nQry = "SELECT " & strLang & " FROM " & strLangTable & " WHERE " & strLang & nFindSql & " LIMIT 0," & nViewCount & ";"
                        nCmdS.CommandText = nQry
                        nCmdS.Connection = CN
                        nParcen.SelectCommand = nCmdS
                        ' Each query gets a new command, adapter and DataSet, and Fill places the
                        ' result in Tables(0).
                        nDS.Clear()
                        nParcen.Fill(nDS)
                        SizeTable = nDS.Tables(0).Rows.Count
                        ' Multi-word mode reads only the first row; single-token mode lists them
                        ' all.
                        If SizeTable > 0 Then
                            findWords = 1
                            mVaule = ENcodeMark(nDS.Tables(0).Rows(0).Item(0).ToString, nLang)
                            ' A first row whose stored text decodes to empty counts as a miss and
                            ' goes to the retry path.
                            If mVaule.Length = 0 Or mVaule = "" Then
                                GoTo sweep
                            End If
                            ' Multi-word mode keeps one headword per piece and blanks it when
                            ' another slot already holds the same text. With "ice cream", both
                            ' pieces run the same first query: piece 0 stores the headword and
                            ' piece 1, getting the same row, is left blank.
                            If IsSpace = False Then
                                nOK = 0
                                nFind = False
                                ' The scan covers all of uN, including the slots of later pieces
                                ' that are still unset.
                                For lWord = 0 To uN.Length - 1
                                    If mVaule = uN(lWord) Then
                                        nFind = True
                                    End If
                                Next
                                If nFind = True Then
                                    uN(mEngShw) = ""
                                Else
                                    uN(mEngShw) = mVaule
                                End If
                            Else
                                ' Single-token mode adds every returned row at once. A row whose
                                ' text contains " | " yields one entry per part. It then skips to
                                ' the next piece, bypassing the disposal below.
                                findWords = 1
                                nOK = 1
                                For ix = 0 To SizeTable - 1

                                    nItem = ""
                                    nItem = ENcodeMark(nDS.Tables(0).Rows(ix).Item(0).ToString, nLang) & ""
                                    mstxt = Split(nItem, " | ")

                                    For uHegth As Short = 0 To UBound(mstxt)
                                        lis.Items.Add(mstxt(uHegth))

                                        ' Progress is counted by row, not by added item. With 5
                                        ' rows, row index 2 gives 2 / 4 * 100 = 50, shown as
                                        ' "50%". A single row is the whole search: 100.
                                        nResult = If(SizeTable = 1, 100, ix / (SizeTable - 1) * 100)
                                        ' toPercent cuts to two decimals without rounding. Index 1
                                        ' of 4 rows gives 1 / 3 * 100 = 33.333…, shown as
                                        ' "33.33%". Every part of one row reports the same value.
                                        nCounts = toPercent(nResult)
                                        RaiseEvent onSearchWord(nCounts, mstxt(uHegth))
                                    Next
                                Next
                                GoTo sweepnext
                            End If
                        Else
                            ' A miss. While fewer than three queries have run, sweep shortens the
                            ' text; after that, sweepfirst repeats the last form, widens to the
                            ' whole input, and then gives up.
                            findWords = 0
                            ' Full sequence for a piece "walking" in a three-word input that never
                            ' matches: walking, walkin, walki, walki again, then the whole input.
                            ' The sixth arrival at sweepfind blanks the piece.
                            If mCount < 3 Then GoTo sweep
                            GoTo sweepfirst
                        End If

                        ' Only multi-word mode reaches this point, after a headword was found.
                        ' Misses, empty values and single-token results leave by GoTo before it.
                        nCmdS.Dispose()
                        nParcen.Dispose()
                        nDS.Dispose()
                        If mn >= 3 Then
                            uN(mEngShw) = ""
                        End If
                    End If
                End If
' Every exit for a piece lands here, whether it stored a headword, blanked its slot or listed
' rows.
sweepnext:
            Next
            ' Multi-word results are added only after all pieces have been searched, in piece
            ' order, skipping blanks. Passing i to the ByRef String parameter hands the event the
            ' index as text instead of a percentage.
            If IsSpace = False Then
                i = 0
                For i = 0 To UBWord
                    nItem = uN(i)
                    If nItem.Length = 0 Or nItem = "" Then
                        GoTo sweept
                    End If
                    lis.Items.Add(uN(i))
                    RaiseEvent onSearchWord(i, uN(i))
sweept:
                Next
            End If
            ' Raised on every path past the input check, even when nothing was found.
            RaiseEvent onSearchFinsh()
        End If

    End Sub

    ''' <summary>
    ''' Shows the full entry for one headword. Each matching row lists every category column, with
    ''' each meaning prefixed by its DicTable label: a Noun cell "cat | feline" lists "n. cat" and
    ''' "n. feline". English sources read English_&lt;target&gt;. Other sources read
    ''' &lt;Lang&gt;_English and, when the target is not English, look each English meaning up again
    ''' in English_&lt;target&gt; through FindSelectedWordAny.
    ''' </summary>
    Public Sub FindSelectedWord(ByVal word As String, ByVal lis As ListBox, ByVal nLang As nlanguages, ByVal nSearchLang As nlanguages)
        Dim mSnlo As New SQLiteCommand
        Dim mEnlo As New SQLiteCommand
        Dim nSqlPe, nSqlPa As New SQLiteDataAdapter
        Dim nDSe, nDSa As New DataSet
        Dim sizeEng, sizeSin, iTanh, mRece As Integer
        Dim mElist() As String
        Dim mAddre As String
        Dim mPoint As Short
        Dim oEng, mSine As String
        Dim i, Uoe As Integer
        Dim mSlits() As String
        Dim oEngs, mAddres As String
        Dim mPoints As Short
        Dim readTOs As String
        Dim nCounterRE As Integer
        ' Equal source and target fall back to the source's own table into English.
        If nLang = nSearchLang Then
            nSearchLang = nlanguages.English
        End If
        If Not (word = "" Or SqlError(word.Trim)) Then
            ' RamClear empties eg_Dic before the lookup, and LoadDataBase leaves CN open for
            ' FindSelectedWordAny to use.
            RamClear()
            LoadDataBase()
            ' From English into French, German, Italian or Spanish the word decodes with the target
            ' language, which skips the character table. Any other pair decodes with nLang.
            If nLang <> nlanguages.English Then word = DEcodeMark(word.Trim, nLang) Else If nSearchLang = nlanguages.French Then word = DEcodeMark(word.Trim, nSearchLang) Else If nSearchLang = nlanguages.German Then word = DEcodeMark(word.Trim, nSearchLang) Else If nSearchLang = nlanguages.Italian Then word = DEcodeMark(word.Trim, nSearchLang) Else If nSearchLang = nlanguages.Spanish Then word = DEcodeMark(word.Trim, nSearchLang) Else word = DEcodeMark(word.Trim, nLang)
            If nLang = nlanguages.English Then

                ' French, German, Italian and Spanish compare with LIKE and no wildcard, which in
                ' SQLite matches the whole text while ignoring ASCII letter case; the other
                ' languages use =. English into English reads English_Sinhala.
                Select Case nSearchLang
                    Case nlanguages.Arabic
                        mEnlo.CommandText = "SELECT * FROM (English_Arabic) Where ENGLISH='" & word.Trim & "';"
                    Case nlanguages.Chinese
                        mEnlo.CommandText = "SELECT * FROM (English_Chinese) Where ENGLISH='" & word.Trim & "';"
                    Case nlanguages.French
                        mEnlo.CommandText = "SELECT * FROM (English_French) Where ENGLISH LIKE'" & word.Trim & "';"
                    Case nlanguages.German
                        mEnlo.CommandText = "SELECT * FROM (English_German) Where ENGLISH LIKE'" & word.Trim & "';"
                    Case nlanguages.Hindi
                        mEnlo.CommandText = "SELECT * FROM (English_Hindi) Where ENGLISH='" & word.Trim & "';"
                    Case nlanguages.Indonesian
                        mEnlo.CommandText = "SELECT * FROM (English_Indonesian) Where ENGLISH='" & word.Trim & "';"
                    Case nlanguages.Italian
                        mEnlo.CommandText = "SELECT * FROM (English_Italian) Where ENGLISH LIKE'" & word.Trim & "';"
                    Case nlanguages.Japanese
                        mEnlo.CommandText = "SELECT * FROM (English_Japanese) Where ENGLISH='" & word.Trim & "';"
                    Case nlanguages.Korean
                        mEnlo.CommandText = "SELECT * FROM (English_Korean) Where ENGLISH='" & word.Trim & "';"
                    Case nlanguages.Sinhala
                        mEnlo.CommandText = "SELECT * FROM (English_Sinhala) Where ENGLISH='" & word.Trim & "'"
                    Case nlanguages.Spanish
                        mEnlo.CommandText = "SELECT * FROM (English_Spanish) Where ENGLISH LIKE'" & word.Trim & "';"
                    Case nlanguages.Tamil
                        mEnlo.CommandText = "SELECT * FROM (English_Tamil) Where ENGLISH='" & word.Trim & "';"
                    Case nlanguages.Telugu
                        mEnlo.CommandText = "SELECT * FROM (English_Telugu) Where ENGLISH='" & word.Trim & "';"
                    Case nlanguages.Urdu
                        mEnlo.CommandText = "SELECT * FROM (English_Urdu) Where ENGLISH='" & word.Trim & "';"
                    Case nlanguages.English
                        mEnlo.CommandText = "SELECT * FROM (English_Sinhala) Where ENGLISH='" & word.Trim & "';"
                End Select

                mEnlo.Connection = CN

                nSqlPe.SelectCommand = mEnlo

                nDSe.Clear()

                nSqlPe.Fill(nDSe)

                sizeEng = nDSe.Tables(0).Rows.Count

                ' Clearing comes after the query, so if the query throws, lis keeps its old
                ' content.
                lis.Items.Clear()

                ' Cells are read by column name for every DicTable entry, so each English_<target>
                ' table needs all of those columns or Item throws.
                With nDSe
                    If sizeEng > 0 Then
                        ' The outer loop runs over matching rows and the inner loop over DicTable,
                        ' so output groups by row and then by category in DicTable order.
                        For iTanh = 0 To sizeEng - 1
                            mSine = ""
                            Uoe = 0
                            For Uoe = 0 To UBound(DicTable)
                                oEng = DicTable(Uoe, 0)
                                mAddre = DicTable(Uoe, 1)

                                ' The four languages that skip the character table decode with the
                                ' target; the others decode with nLang, which is English in this
                                ' branch.
                                If nSearchLang = nlanguages.French Then
                                    mElist = Split(ENcodeMark(.Tables(0).Rows(iTanh).Item(oEng).ToString, nSearchLang) & "", " | ")
                                ElseIf nSearchLang = nlanguages.German Then
                                    mElist = Split(ENcodeMark(.Tables(0).Rows(iTanh).Item(oEng).ToString, nSearchLang) & "", " | ")
                                ElseIf nSearchLang = nlanguages.Italian Then
                                    mElist = Split(ENcodeMark(.Tables(0).Rows(iTanh).Item(oEng).ToString, nSearchLang) & "", " | ")
                                ElseIf nSearchLang = nlanguages.Spanish Then
                                    mElist = Split(ENcodeMark(.Tables(0).Rows(iTanh).Item(oEng).ToString, nSearchLang) & "", " | ")
                                Else
                                    mElist = Split(ENcodeMark(.Tables(0).Rows(iTanh).Item(oEng).ToString, nLang) & "", " | ")
                                End If

                                ' An empty cell splits into one empty part and adds nothing.
                                ' DBNull cells also become empty through ToString.
                                If UBound(mElist) = 0 And mElist(0) <> "" Then
                                    lis.Items.Add(mAddre & mElist(0))
                                ElseIf UBound(mElist) > 0 Then
                                    For mPoint = 0 To CShort(UBound(mElist))
                                        lis.Items.Add(mAddre & mElist(mPoint))
                                    Next
                                End If

                            Next
                        Next
                    End If
                End With
                RamClear()
                mEnlo.Dispose()
                nSqlPe.Dispose()
                nDSe.Dispose()
            Else
                ' Non-English source: the word is looked up in its own column of <Lang>_English.
                ' French, German, Italian, Spanish and Sinhala use LIKE, so ASCII case is ignored
                ' for them.
                Select Case nLang
                    Case nlanguages.Arabic
                        mSnlo.CommandText = "SELECT * FROM (Arabic_English) Where Arabic='" & word.Trim & "';"
                    Case nlanguages.Chinese
                        mSnlo.CommandText = "SELECT * FROM (Chinese_English) Where Chinese='" & word.Trim & "';"
                    Case nlanguages.French
                        mSnlo.CommandText = "SELECT * FROM (French_English) Where French LIKE'" & word.Trim & "';"
                    Case nlanguages.German
                        mSnlo.CommandText = "SELECT * FROM (German_English) Where German LIKE'" & word.Trim & "';"
                    Case nlanguages.Hindi
                        mSnlo.CommandText = "SELECT * FROM (Hindi_English) Where Hindi='" & word.Trim & "';"
                    Case nlanguages.Indonesian
                        mSnlo.CommandText = "SELECT * FROM (Indonesian_English) Where Indonesian='" & word.Trim & "';"
                    Case nlanguages.Italian
                        mSnlo.CommandText = "SELECT * FROM (Italian_English) Where Italian LIKE'" & word.Trim & "';"
                    Case nlanguages.Japanese
                        mSnlo.CommandText = "SELECT * FROM (Japanese_English) Where Japanese='" & word.Trim & "';"
                    Case nlanguages.Korean
                        mSnlo.CommandText = "SELECT * FROM (Korean_English) Where Korean='" & word.Trim & "';"
                    Case nlanguages.Sinhala
                        mSnlo.CommandText = "SELECT * FROM (Sinhala_English) Where SINHALA LIKE '" & word.Trim & "';"
                    Case nlanguages.Spanish
                        mSnlo.CommandText = "SELECT * FROM (Spanish_English) Where Spanish LIKE'" & word.Trim & "';"
                    Case nlanguages.Tamil
                        mSnlo.CommandText = "SELECT * FROM (Tamil_English) Where Tamil='" & word.Trim & "';"
                    Case nlanguages.Telugu
                        mSnlo.CommandText = "SELECT * FROM (Telugu_English) Where Telugu='" & word.Trim & "';"
                    Case nlanguages.Urdu
                        mSnlo.CommandText = "SELECT * FROM (Urdu_English) Where Urdu='" & word.Trim & "';"
                End Select

                mSnlo.Connection = CN

                nSqlPa.SelectCommand = mSnlo

                nDSa.Clear()

                nSqlPa.Fill(nDSa)

                sizeSin = nDSa.Tables(0).Rows.Count

                ' This clear runs even when no row matches, so a miss leaves lis empty here,
                ' unlike the grid methods further down.
                lis.Items.Clear()


                If sizeSin > 0 Then
                    For iTanh = 0 To sizeSin - 1
                        ' Target English lists the English meanings directly. In this loop oEng
                        ' holds the label and mAddre the column name, the reverse of the English
                        ' branch above.
                        If nSearchLang = nlanguages.English Then
                            oEng = ""
                            Uoe = 0
                            For Uoe = 0 To UBound(DicTable)
                                oEng = DicTable(Uoe, 1)
                                mAddre = DicTable(Uoe, 0)

                                mElist = Split(ENcodeMark(nDSa.Tables(0).Rows(iTanh).Item(mAddre).ToString, nLang) & "", " | ")
                                If UBound(mElist) = 0 And mElist(0) <> "" Then
                                    lis.Items.Add(oEng & mElist(0))
                                ElseIf UBound(mElist) > 0 Then
                                    For mPoint = 0 To CShort(UBound(mElist))
                                        lis.Items.Add(oEng & mElist(mPoint))
                                    Next
                                End If


                            Next
                        Else

                            ' Any other target looks each English meaning up in English_<target>.
                            ' When FindSelectedWordAny finds rows it adds their meanings under
                            ' this category's label; only when it finds none is the English
                            ' meaning itself listed.
                            mSine = ""
                            Uoe = 0
                            For Uoe = 0 To UBound(DicTable)
                                mAddre = DicTable(Uoe, 0)
                                oEng = DicTable(Uoe, 1)
                                mElist = Split(ENcodeMark(nDSa.Tables(0).Rows(iTanh).Item(mAddre).ToString, nLang) & "", " | ")
                                If UBound(mElist) = 0 And mElist(0) <> "" Then
                                    ' Example, Arabic to French: a Noun meaning "book" is searched
                                    ' in English_French. Every French meaning found there is
                                    ' listed with "n. " in front, whatever category column it sits
                                    ' in.
                                    If FindSelectedWordAny(mElist(0).Trim, lis, nLang, nSearchLang, oEng) = False Then lis.Items.Add(oEng & mElist(0))
                                ElseIf UBound(mElist) > 0 Then
                                    For mPoint = 0 To CShort(UBound(mElist))
                                        If FindSelectedWordAny(mElist(mPoint).Trim, lis, nLang, nSearchLang, oEng) = False Then lis.Items.Add(oEng & mElist(mPoint))
                                    Next
                                End If
                            Next
                        End If

                        mEnlo.Dispose()
                        nSqlPe.Dispose()
                        nDSe.Dispose()
                    Next
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Second step of a two-language lookup. It finds word as an English headword in
    ''' English_&lt;nSearchLang&gt; on the already open CN and adds every category meaning of each
    ''' matching row to lis, each prefixed with iAddre, the caller's label. It returns True when at
    ''' least one row matched, even if every cell was empty, and False otherwise. For an English
    ''' target it runs no query and returns False.
    ''' </summary>
    Public Function FindSelectedWordAny(ByVal word As String, ByVal lis As ListBox, ByVal nLang As nlanguages, ByVal nSearchLang As nlanguages, ByVal iAddre As String) As Boolean
        Dim mSnlo As New SQLiteCommand
        Dim mEnlo As New SQLiteCommand
        Dim nSqlPe, nSqlPa As New SQLiteDataAdapter
        Dim nDSe, nDSa As New DataSet
        Dim sizeEng, sizeSin, iTanh, mRece As Integer
        Dim mElist() As String
        Dim mAddre As String
        Dim mPoint As Short
        Dim oEng, mSine As String
        Dim i, Uoe As Integer
        Dim mSlits() As String
        Dim oEngs, mAddres As String
        Dim mPoints As Short
        Dim readTOs As String
        Dim nCounterRE, mIDL, mTotalN As Integer

        ' The text arrived as ENcodeMark output, so it is encoded again to match the stored form,
        ' which English_<target> keeps in the target language's form.
        word = DEcodeMark(word.Trim, nSearchLang)

        ' Every language uses exact = here, unlike the LIKE that FindSelectedWord uses for some
        ' languages.
        Select Case nSearchLang
            Case nlanguages.Arabic
                mEnlo.CommandText = "SELECT * FROM (English_Arabic) Where ENGLISH='" & word.Trim & "';"
            Case nlanguages.Chinese
                mEnlo.CommandText = "SELECT * FROM (English_Chinese) Where ENGLISH='" & word.Trim & "';"
            Case nlanguages.French
                mEnlo.CommandText = "SELECT * FROM (English_French) Where ENGLISH='" & word.Trim & "';"
            Case nlanguages.German
                mEnlo.CommandText = "SELECT * FROM (English_German) Where ENGLISH='" & word.Trim & "';"
            Case nlanguages.Hindi
                mEnlo.CommandText = "SELECT * FROM (English_Hindi) Where ENGLISH='" & word.Trim & "';"
            Case nlanguages.Indonesian
                mEnlo.CommandText = "SELECT * FROM (English_Indonesian) Where ENGLISH='" & word.Trim & "';"
            Case nlanguages.Italian
                mEnlo.CommandText = "SELECT * FROM (English_Italian) Where ENGLISH='" & word.Trim & "';"
            Case nlanguages.Japanese
                mEnlo.CommandText = "SELECT * FROM (English_Japanese) Where ENGLISH='" & word.Trim & "';"
            Case nlanguages.Korean
                mEnlo.CommandText = "SELECT * FROM (English_Korean) Where ENGLISH='" & word.Trim & "';"
            Case nlanguages.Sinhala
                mEnlo.CommandText = "SELECT * FROM (English_Sinhala) Where ENGLISH='" & word.Trim & "'"
            Case nlanguages.Spanish
                mEnlo.CommandText = "SELECT * FROM (English_Spanish) Where ENGLISH='" & word.Trim & "';"
            Case nlanguages.Tamil
                mEnlo.CommandText = "SELECT * FROM (English_Tamil) Where ENGLISH='" & word.Trim & "';"
            Case nlanguages.Telugu
                mEnlo.CommandText = "SELECT * FROM (English_Telugu) Where ENGLISH='" & word.Trim & "';"
            Case nlanguages.Urdu
                mEnlo.CommandText = "SELECT * FROM (English_Urdu) Where ENGLISH='" & word.Trim & "';"
            Case nlanguages.English
                ' Jumps past the query with the function's return value still at its default,
                ' False.
                GoTo rie
        End Select

        ' CN must already be open; this method never calls LoadDataBase.
        mEnlo.Connection = CN

        nSqlPe.SelectCommand = mEnlo

        nDSe.Clear()

        nSqlPe.Fill(nDSe)

        sizeEng = nDSe.Tables(0).Rows.Count


        With nDSe
            If sizeEng > 0 Then
                FindSelectedWordAny = True
                For iTanh = 0 To sizeEng - 1
                    oEng = ""
                    Uoe = 0
                    For Uoe = 0 To UBound(DicTable)
                        readTOs = DicTable(Uoe, 0)
                        mAddre = DicTable(Uoe, 1)
                        ' Cells hold text in the target language, so they are decoded with
                        ' nSearchLang.
                        mElist = Split(ENcodeMark(.Tables(0).Rows(iTanh).Item(readTOs).ToString, nSearchLang) & "", " | ")
                        If UBound(mElist) = 0 And mElist(0) <> "" Then
                            lis.Items.Add(iAddre & mElist(0))
                        ElseIf UBound(mElist) > 0 Then
                            For mPoint = 0 To CShort(UBound(mElist))
                                lis.Items.Add(iAddre & mElist(mPoint))
                            Next
                        End If
                    Next

                Next
            Else
                ' False tells FindSelectedWord to list the English meaning itself instead.
                FindSelectedWordAny = False
            End If
        End With
rie:
        Return FindSelectedWordAny
    End Function
    ''' <summary>
    ''' Passes the text, volume and rate to mVoice.SpeakBtn and returns its result unchanged.
    ''' </summary>
    Public Function ReadEnglish(str As String, nvol As Integer, nRate As Integer) As Boolean
        Return mVoice.SpeakBtn(str, nvol, nRate)
    End Function
    ''' <summary>
    ''' Calls mVoice.LoadVoice, then appends one drop-down item per entry of mVoice.VoiceCB with Tag
    ''' set to the entry's index, the value SetVoiceList takes. Existing items are not removed, so a
    ''' second call adds a second set.
    ''' </summary>
    Public Sub LoadVoiceList(cb As ToolStripSplitButton)
        mVoice.LoadVoice()
        For ix As Integer = 0 To mVoice.VoiceCB.Count - 1
            cb.DropDown.Items.Add(mVoice.VoiceCB(ix).ToString).Tag = ix
        Next

    End Sub

    ''' <summary>
    ''' Same as LoadVoiceList but for a ComboBox and without Tag. An item's position matches its
    ''' VoiceCB index only when the box started empty.
    ''' </summary>
    Public Sub LoadVoiceListCMB(cb As Windows.Forms.ComboBox)
        mVoice.LoadVoice()
        For ix As Integer = 0 To mVoice.VoiceCB.Count - 1
            cb.Items.Add(mVoice.VoiceCB(ix).ToString)
        Next

    End Sub
    ''' <summary>
    ''' Forwards the index to mVoice.VoiceChangeBox.
    ''' </summary>
    Public Sub SetVoiceList(voiceIndex As Integer)
        mVoice.VoiceChangeBox(voiceIndex)
    End Sub
    ''' <summary>
    ''' True only when the whole string is exactly one of these ten characters; "a%" or "%%" return
    ''' False. Callers pass the trimmed input and skip the search when this is True.
    ''' </summary>
    Public Function SqlError(ByVal str As String) As Boolean
        Dim nWord As Boolean
        Select Case str
            Case "%"
                nWord = True
            Case "/"
                nWord = True
            Case "\"
                nWord = True
            Case "|"
                nWord = True
            Case "$"
                nWord = True
            Case "*"
                nWord = True
            Case "#"
                nWord = True
            Case "@"
                nWord = True
            Case "!"
                nWord = True
            Case "~"
                nWord = True

        End Select
        Return nWord
    End Function

    ''' <summary>
    ''' Returns a random headword of the given language, any row alike, or Nothing when the table is
    ''' empty. Also resets mClipCount to 1, which lets GetGadgetWord and GetClipWord query again.
    ''' </summary>
    Public Function DayWords(ByVal nlayer As nlanguages) As String
        Dim mCmds As SQLiteCommand
        Dim nSqlP As SQLiteDataAdapter
        Dim nDs As DataSet
        Dim mStrW As String
        Dim mCounts As Integer
        Dim nSmode As String
        Dim mRandm As New Random
        Dim mAnswer As Integer
        Dim mMaxcount As Integer
        Dim Qout As String
        mCmds = New SQLiteCommand
        nSqlP = New SQLiteDataAdapter
        nDs = New DataSet
        mStrW = ""
        ' Qout is both the selected column and the name used to read the chosen cell back below,
        ' so the two must stay equal.
        Qout = "ENGLISH"
        Select Case nlayer
            Case nlanguages.Arabic
                Qout = "Arabic"
                mStrW = "SELECT " & Qout & " FROM (Arabic_English);"
            Case nlanguages.Chinese
                Qout = "Chinese"
                mStrW = "SELECT " & Qout & " FROM (Chinese_English);"
            Case nlanguages.English
                Qout = "ENGLISH"
                mStrW = "SELECT " & Qout & " FROM (English_Sinhala);"
            Case nlanguages.French
                Qout = "French"
                mStrW = "SELECT " & Qout & " FROM (French_English);"
            Case nlanguages.German
                Qout = "German"
                mStrW = "SELECT " & Qout & " FROM (German_English);"
            Case nlanguages.Hindi
                Qout = "Hindi"
                mStrW = "SELECT " & Qout & " FROM (Hindi_English);"
            Case nlanguages.Indonesian
                Qout = "Indonesian"
                mStrW = "SELECT " & Qout & " FROM (Indonesian_English);"
            Case nlanguages.Italian
                Qout = "Italian"
                mStrW = "SELECT " & Qout & " FROM (Italian_English);"
            Case nlanguages.Japanese
                Qout = "Japanese"
                mStrW = "SELECT " & Qout & " FROM (Japanese_English);"
            Case nlanguages.Korean
                Qout = "Korean"
                mStrW = "SELECT " & Qout & " FROM (Korean_English);"
            Case nlanguages.Sinhala
                Qout = "SINHALA"
                mStrW = "SELECT " & Qout & " FROM (Sinhala_English);"
            Case nlanguages.Spanish
                Qout = "Spanish"
                mStrW = "SELECT " & Qout & " FROM (Spanish_English);"
            Case nlanguages.Tamil
                Qout = "Tamil"
                mStrW = "SELECT " & Qout & " FROM (Tamil_English);"
            Case nlanguages.Telugu
                Qout = "Telugu"
                mStrW = "SELECT " & Qout & " FROM (Telugu_English);"
            Case nlanguages.Urdu
                Qout = "Urdu"
                mStrW = "SELECT " & Qout & "  FROM (Urdu_English);"
        End Select
        ' All rows of the chosen table are loaded so that one can be picked.
        LoadDataBase()
        mCmds.CommandText = mStrW
        mCmds.Connection = CN
        nSqlP.SelectCommand = mCmds
        nDs.Clear()
        nSqlP.Fill(nDs)

        With nDs
            ' Random.Next(n) returns 0 to n - 1, and n here is the row count. With 100 rows the
            ' index is 0 to 99.
            mMaxcount = .Tables(0).Rows.Count - 1
            If mMaxcount >= 0 Then
                mAnswer = mRandm.Next(mMaxcount + 1)
                ' The chosen cell goes through ENcodeMark, so the caller gets display text rather
                ' than the stored form.
                nSmode = ENcodeMark(.Tables(0).Rows(mAnswer).Item(Qout).ToString, nlayer)
                DayWords = nSmode
                mClipCount = 1
            End If
        End With
        mCmds.Dispose()
        nSqlP.Dispose()
        nDs.Dispose()

    End Function
    ''' <summary>
    ''' Sets the named eg_Dic fields to empty strings. DICType fields not named here keep their
    ''' values, and Abbreviate is set twice with no further effect.
    ''' </summary>
    Public Sub RamClear()
        eg_Dic.Abbreviate = ""
        eg_Dic.English = ""
        eg_Dic.Sinhala = ""
        eg_Dic.Noun = ""
        eg_Dic.Adjective = ""
        eg_Dic.Conjunction = ""
        eg_Dic.Verb = ""
        eg_Dic.Accounting = ""
        eg_Dic.Preposition = ""
        eg_Dic.Aesthetic = ""
        eg_Dic.ArtsCrafts = ""
        eg_Dic.Pronoun = ""
        eg_Dic.Botany = ""
        eg_Dic.Chemistry = ""
        eg_Dic.CivilMechanical = ""
        eg_Dic.Economics = ""
        eg_Dic.Electrical = ""
        eg_Dic.Geography = ""
        eg_Dic.IT = ""
        eg_Dic.Law = ""
        eg_Dic.Logic = ""
        eg_Dic.Mathematics = ""
        eg_Dic.Medicine = ""
        eg_Dic.Management = ""
        eg_Dic.Physics = ""
        eg_Dic.Psychology = ""
        eg_Dic.Sociology = ""
        eg_Dic.Statistics = ""
        eg_Dic.Surveying = ""
        eg_Dic.WeavingPottery = ""
        eg_Dic.Other = ""
        eg_Dic.Abbreviate = ""
        eg_Dic.Adverb = ""
    End Sub

    ''' <summary>
    ''' Lists every category meaning of an exact English headword into a grid, one row per meaning:
    ''' the meaning, then the category's column name, such as "Noun". English and Sinhala both read
    ''' English_Sinhala. The grid is cleared only when a row matches, so a miss leaves the previous
    ''' rows on screen. eg_Dic is emptied before and after the lookup.
    ''' </summary>
    Public Sub MiniSearchText(ByVal Word As String, Lis1 As DataGridView, nSelectLang As nlanguages)
        If Not (Word = "" Or SqlError(Word.Trim)) Then
            Dim mCmd As SQLiteCommand
            Dim mPar As SQLiteDataAdapter
            Dim mDS As DataSet
            Dim iSize, iCounter, LoopCounter As Integer
            Dim ElistName() As String
            Dim AddreName As String
            Dim AddreInt As String
            Dim iAddre As Short
            Dim ImiAddre As String
            Dim iOk As Integer
            Dim mReadIng As String
            ' Decoding with the selected language makes French, German, Italian and Spanish skip
            ' the character table.
            Word = DEcodeMark(Word, nSelectLang)
            RamClear()
            mCmd = New SQLiteCommand
            mPar = New SQLiteDataAdapter
            mDS = New DataSet
            LoadDataBase()


            Select Case nSelectLang
                Case nlanguages.Arabic
                    mCmd.CommandText = "SELECT * FROM (English_Arabic) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.Chinese
                    mCmd.CommandText = "SELECT * FROM (English_Chinese) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.English
                    mCmd.CommandText = "SELECT * FROM (English_Sinhala) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.French
                    mCmd.CommandText = "SELECT * FROM (English_French) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.German
                    mCmd.CommandText = "SELECT * FROM (English_German) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.Hindi
                    mCmd.CommandText = "SELECT * FROM (English_Hindi) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.Indonesian
                    mCmd.CommandText = "SELECT * FROM (English_Indonesian) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.Italian
                    mCmd.CommandText = "SELECT * FROM (English_Italian) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.Japanese
                    mCmd.CommandText = "SELECT * FROM (English_Japanese) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.Korean
                    mCmd.CommandText = "SELECT * FROM (English_Korean) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.Sinhala
                    mCmd.CommandText = "SELECT * FROM (English_Sinhala) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.Spanish
                    mCmd.CommandText = "SELECT * FROM (English_Spanish) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.Tamil
                    mCmd.CommandText = "SELECT * FROM (English_Tamil) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.Telugu
                    mCmd.CommandText = "SELECT * FROM (English_Telugu) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.Urdu
                    mCmd.CommandText = "SELECT * FROM (English_Urdu) Where (English) ='" & Word.Trim & "';"
            End Select
            mCmd.Connection = CN
            mPar.SelectCommand = mCmd
            mDS.Clear()
            mPar.Fill(mDS)
            iSize = mDS.Tables(0).Rows.Count
            With mDS
                ' Rows are read by column name for every DicTable entry, so the chosen table needs
                ' each of those columns.
                If iSize > 0 Then
                    Lis1.Rows.Clear()
                    For iCounter = 0 To iSize - 1
                        mReadIng = ""
                        LoopCounter = 0
                        For LoopCounter = 0 To UBound(DicTable)
                            AddreName = DicTable(LoopCounter, 0)
                            AddreInt = DicTable(LoopCounter, 1)
                            ElistName = Split(ENcodeMark(.Tables(0).Rows(iCounter).Item(AddreName).ToString, nSelectLang) & "", " | ")

                            If UBound(ElistName) = 0 And ElistName(0) <> "" Then
                                ' Grid rows are added by position, so the grid needs its meaning
                                ' column first and its category column second.
                                Lis1.Rows.Add(ElistName(0), AddreName)
                            ElseIf UBound(ElistName) > 0 Then
                                For iAddre = 0 To CShort(UBound(ElistName))

                                    Lis1.Rows.Add(ElistName(iAddre), AddreName)

                                Next
                            End If

                        Next



                    Next
                End If
            End With
            mCmd.Dispose()
            mPar.Dispose()
            mDS.Dispose()
            Call RamClear()
        End If
    End Sub
    ''' <summary>
    ''' Fills eg_Owner with fixed text when tblOwner has rows; the row contents are not read. If the
    ''' query throws, for example because the table does not exist, the alternative text is used and
    ''' UpdateDate keeps its value.
    ''' </summary>
    Public Sub UpdateInfo()
        Try
            ' Opening the database is inside the Try as well, so a failure to open also produces
            ' the alternative text.
            Call LoadDataBase()
            Dim mCmd As SQLiteCommand
            Dim mPar As SQLiteDataAdapter
            Dim mDs As DataSet
            Dim nCount As Integer
            mCmd = New SQLiteCommand
            mPar = New SQLiteDataAdapter
            mDs = New DataSet
            mCmd.CommandText = "SELECT * FROM tblOwner;"
            mCmd.Connection = CN
            mPar.SelectCommand = mCmd
            mDs.Clear()
            mPar.Fill(mDs)
            nCount = mDs.Tables(0).Rows.Count
            If nCount > 0 Then
                With mDs.Tables(0)
                    eg_Owner.OwnerInformation = "Database Arrange by Dorrator Soft Solution 2008-2014"
                    eg_Owner.OwnerName = "© Dorrator Soft Solution"
                    eg_Owner.SearchEng = "Search engine 1.0.5.0"
                    eg_Owner.UpdateDate = "2014.07.25"
                End With

            End If
            mCmd.Dispose()
            mPar.Dispose()
            mDs.Dispose()
        Catch ex As Exception
            eg_Owner.OwnerInformation = "Data rearrange and updating by Dorrator soft solution"
            eg_Owner.OwnerName = "FDL Open Database"
            eg_Owner.SearchEng = "Search engine 1.0.5.4"
        End Try

    End Sub


    ''' <summary>
    ''' Each row pairs a category column name in the language tables with the short label placed
    ''' before its meanings. Row order is display order. Every lookup method reads each named column
    ''' from its result rows, so a new row here needs a matching column in every table those methods
    ''' query.
    ''' </summary>
    Private DicTable(,) As String = {{"Noun", "n. "}, {"Conjunction", "Con. "}, {"Adjective", "Adj. "}, {"Verb", "v. "}, _
                                {"Accounting", "Acc. "}, {"Preposition", "Pre. "}, {"Aesthetic", "Aes. "}, {"ArtsCrafts", "Art. "}, _
                                {"Pronoun", "Pro. "}, {"Botany", "Bot. "}, {"Chemistry", "Che. "}, {"CivilMechanical", "Civ. "}, _
                                {"Economics", "Eco. "}, {"Electrical", "Ele. "}, {"Geography", "Geo. "}, {"IT", "IT. "}, {"Law", "Law. "}, _
                                {"Logic", "Log. "}, {"Mathematics", "Mat. "}, {"Medicine", "Med. "}, {"Management", "Man. "}, {"Physics", "Phy. "}, {"Psychology", "Psy. "}, _
                                {"Sociology", "Soc. "}, {"Statistics", "Sta. "}, {"Surveying", "Sur. "}, {"WeavingPottery", "Wea. "}, {"Other", "Oth. "}, _
                                {"Abbreviate", "Abb. "}, {"Adverb", "Adv. "}, {"communicative", "Comm. "}, {"idiom", "idiom. "}, {"Prefix", "Pref. "}, _
                                {"a", "a. "}, {"vt", "vt. "}, {"l", "l. "}, {"fr", "fr. "}, {"ph", "ph. "}, {"ex", "ex. "}}
    ''' <summary>
    ''' Row limit for GetLetterWord's queries, used as the LIMIT count after offset 0.
    ''' </summary>
    Public nViewCount As Integer = 150
    ''' <summary>
    ''' AddUserAppData sets this during construction; UserLoadDataBase opens it.
    ''' </summary>
    Public AppUserDB As String = ""

    ''' <summary>
    ''' Mirrors the DicTable category columns plus English and Sinhala.
    ''' </summary>
    Public Structure DICType
        Dim English As String
        Dim Sinhala As String
        Dim Noun As String
        Dim Adjective As String
        Dim Conjunction As String
        Dim Verb As String
        Dim Accounting As String
        Dim Preposition As String
        Dim Aesthetic As String
        Dim ArtsCrafts As String
        Dim Pronoun As String
        Dim Botany As String
        Dim Chemistry As String
        Dim CivilMechanical As String
        Dim Economics As String
        Dim Electrical As String
        Dim Geography As String
        Dim IT As String
        Dim Law As String
        Dim Logic As String
        Dim Mathematics As String
        Dim Medicine As String
        Dim Management As String
        Dim Physics As String
        Dim Psychology As String
        Dim Sociology As String
        Dim Statistics As String
        Dim Surveying As String
        Dim WeavingPottery As String
        Dim Other As String
        Dim Abbreviate As String
        Dim Adverb As String
        Dim communicative As String
        Dim idiom As String
        Dim Prefix As String
        Dim a As String
        Dim vt As String
        Dim l As String
        Dim fr As String
        Dim ph As String
        Dim ex As String
    End Structure

    ''' <summary>
    ''' Fields declared without a type hold Object; UpdateInfo stores strings in them.
    ''' </summary>
    Public Structure sOwner
        Public OwnerName
        Public UpdateDate
        Public OwnerInformation
        Public SearchEng
    End Structure

    ''' <summary>
    ''' GetGadgetWord and GetClipWord fill these untyped fields: nClipText with the headword,
    ''' nFirstTExt and nSubText with labelled meanings, nAddreName with the category column,
    ''' nAddreInt with its label, nSubTextSpeaker with the bare meaning and nSpeakerText with a
    ''' sentence built from them.
    ''' </summary>
    Public Structure sClip
        Public nClipText
        Public nFirstTExt
        Public nSubText
        Public nAddreName
        Public nAddreInt
        Public nSpeakerText
        Public nSubTextSpeaker
    End Structure

    ''' <summary>
    ''' Long counters per category, one set with cSin names and one with cEng names.
    ''' </summary>
    Public Structure WdicCounting
        Public cSinhala As Long
        Public cEnglish As Long
        Public cSinhalaMeaning As Long
        Public cEnglishMeaning As Long
        Public cSinNoun As Long
        Public cSinAdjective As Long
        Public cSinConjunction As Long
        Public cSinVerb As Long
        Public cSinAccounting As Long
        Public cSinPreposition As Long
        Public cSinAesthetic As Long
        Public cSinArtsCrafts As Long
        Public cSinPronoun As Long
        Public cSinBotany As Long
        Public cSinChemistry As Long
        Public cSinCivilMechanical As Long
        Public cSinEconomics As Long
        Public cSinElectrical As Long
        Public cSinGeography As Long
        Public cSinIT As Long
        Public cSinLaw As Long
        Public cSinLogic As Long
        Public cSinMathematics As Long
        Public cSinMedicine As Long
        Public cSinManagement As Long
        Public cSinPhysics As Long
        Public cSinPsychology As Long
        Public cSinSociology As Long
        Public cSinStatistics As Long
        Public cSinSurveying As Long
        Public cSinWeavingPottery As Long
        Public cSinOther As Long
        Public cSinAbbreviate As Long
        Public cSinAdverb As Long
        Public cSincommunicative As Long
        Public cEngNoun As Long
        Public cEngAdjective As Long
        Public cEngConjunction As Long
        Public cEngVerb As Long
        Public cEngAccounting As Long
        Public cEngPreposition As Long
        Public cEngAesthetic As Long
        Public cEngArtsCrafts As Long
        Public cEngPronoun As Long
        Public cEngBotany As Long
        Public cEngChemistry As Long
        Public cEngCivilMechanical As Long
        Public cEngEconomics As Long
        Public cEngElectrical As Long
        Public cEngGeography As Long
        Public cEngIT As Long
        Public cEngLaw As Long
        Public cEngLogic As Long
        Public cEngMathematics As Long
        Public cEngMedicine As Long
        Public cEngManagement As Long
        Public cEngPhysics As Long
        Public cEngPsychology As Long
        Public cEngSociology As Long
        Public cEngStatistics As Long
        Public cEngSurveying As Long
        Public cEngWeavingPottery As Long
        Public cEngOther As Long
        Public cEngAbbreviate As Long
        Public cEngAdverb As Long
        Public cEngcommunicative As Long
    End Structure
    Public WdicCount As WdicCounting
    Private lastAddLang1 As nlanguages = nlanguages.English
    Private lastAddLang2 As nlanguages = nlanguages.Sinhala

    ''' <summary>
    ''' Autocomplete sources holding the headwords of each &lt;Lang&gt;_English table, filled by
    ''' AddAppend and handed to a TextBox by LoadAppendList.
    ''' </summary>
    Public colArabic As New AutoCompleteStringCollection
    Public colChinese As New AutoCompleteStringCollection
    Public colFrench As New AutoCompleteStringCollection
    Public colGerman As New AutoCompleteStringCollection
    Public colHindi As New AutoCompleteStringCollection
    Public colIndonesian As New AutoCompleteStringCollection
    Public colItalian As New AutoCompleteStringCollection
    Public colJapanese As New AutoCompleteStringCollection
    Public colKorean As New AutoCompleteStringCollection
    Public colSINHALA As New AutoCompleteStringCollection
    Public colSpanish As New AutoCompleteStringCollection
    Public colTamil As New AutoCompleteStringCollection
    Public colTelugu As New AutoCompleteStringCollection
    Public colUrdu As New AutoCompleteStringCollection

    ''' <summary>
    ''' English headwords of each English_&lt;Lang&gt; table, filled by AddAppendEng. LoadAppendList
    ''' picks one by target language when the source is English.
    ''' </summary>
    Public colArabicEng As New AutoCompleteStringCollection
    Public colChineseEng As New AutoCompleteStringCollection
    Public colFrenchEng As New AutoCompleteStringCollection
    Public colGermanEng As New AutoCompleteStringCollection
    Public colHindiEng As New AutoCompleteStringCollection
    Public colIndonesianEng As New AutoCompleteStringCollection
    Public colItalianEng As New AutoCompleteStringCollection
    Public colJapaneseEng As New AutoCompleteStringCollection
    Public colKoreanEng As New AutoCompleteStringCollection
    Public colSINHALAEng As New AutoCompleteStringCollection
    Public colSpanishEng As New AutoCompleteStringCollection
    Public colTamilEng As New AutoCompleteStringCollection
    Public colTeluguEng As New AutoCompleteStringCollection
    Public colUrduEng As New AutoCompleteStringCollection
    ''' <summary>
    ''' setFind stores these numbers as text in tblhistory.nType and getFind converts them back, so
    ''' changing a value would make saved history show the wrong language.
    ''' </summary>
    Public Enum nlanguages
        Sinhala = 0
        English = 1
        Hindi = 2
        Korean = 3
        Tamil = 4
        Indonesian = 5
        Chinese = 6
        French = 7
        Japanese = 8
        Italian = 9
        German = 10
        Arabic = 11
        Telugu = 12
        Urdu = 13
        Spanish = 14
    End Enum
    ''' <summary>
    ''' Records a looked-up word in tblhistory of the user database together with the flag image for
    ''' its language. A new word is inserted with count 1; a known word gets its type, image and
    ''' date replaced and its count raised by 1. Nothing happens unless nWord is non-empty and
    ''' isElevated is True, and any exception, such as a missing image file, ends the method
    ''' silently.
    ''' </summary>
    Public Sub setFind(ByVal nWord As String, ByVal iType As nlanguages)
        Try
            If nWord <> "" Then

                If isElevated = True Then
                    nWord = DEcodeMark(nWord.Trim, iType)
                    Call UserLoadDataBase()
                    Dim mCmds As New SQLiteCommand
                    Dim nSqlP As New SQLiteDataAdapter
                    Dim nDs As New DataSet
                    Dim uPath As String
                    ' SL.png is the default. Hindi, Tamil, Telugu and Urdu share India.png.
                    uPath = My.Application.Info.DirectoryPath & "\Skin\Flags\SL.png"
                    Select Case iType
                        Case nlanguages.Arabic
                            uPath = My.Application.Info.DirectoryPath & "\Skin\Flags\Saudi_Arabia.png"
                        Case nlanguages.Chinese
                            uPath = My.Application.Info.DirectoryPath & "\Skin\Flags\China.png"
                        Case nlanguages.English
                            uPath = My.Application.Info.DirectoryPath & "\Skin\Flags\USA.png"
                        Case nlanguages.French
                            uPath = My.Application.Info.DirectoryPath & "\Skin\Flags\France.png"
                        Case nlanguages.German
                            uPath = My.Application.Info.DirectoryPath & "\Skin\Flags\Germany.png"
                        Case nlanguages.Hindi
                            uPath = My.Application.Info.DirectoryPath & "\Skin\Flags\India.png"
                        Case nlanguages.Indonesian
                            uPath = My.Application.Info.DirectoryPath & "\Skin\Flags\Indonezia.png"
                        Case nlanguages.Italian
                            uPath = My.Application.Info.DirectoryPath & "\Skin\Flags\Italy.png"
                        Case nlanguages.Japanese
                            uPath = My.Application.Info.DirectoryPath & "\Skin\Flags\Japan.png"
                        Case nlanguages.Korean
                            uPath = My.Application.Info.DirectoryPath & "\Skin\Flags\South_Korea.png"
                        Case nlanguages.Sinhala
                            uPath = My.Application.Info.DirectoryPath & "\Skin\Flags\SL.png"
                        Case nlanguages.Spanish
                            uPath = My.Application.Info.DirectoryPath & "\Skin\Flags\Spain.png"
                        Case nlanguages.Tamil
                            uPath = My.Application.Info.DirectoryPath & "\Skin\Flags\India.png"
                        Case nlanguages.Telugu
                            uPath = My.Application.Info.DirectoryPath & "\Skin\Flags\India.png"
                        Case nlanguages.Urdu
                            uPath = My.Application.Info.DirectoryPath & "\Skin\Flags\India.png"
                    End Select
                    ' The whole image file is read into binData and stored as a blob through @Img,
                    ' so each history row carries its own copy of the picture.
                    Dim fs As FileStream = New FileStream(uPath, FileMode.Open, FileAccess.Read)
                    Dim binData(fs.Length - 1) As Byte
                    fs.Read(binData, 0, Convert.ToInt32(fs.Length))
                    fs.Close()
                    mCmds.CommandText = "SELECT * FROM tblhistory WHERE nWord='" & DEcodeMark(nWord.Trim, iType) & "';"
                    mCmds.Connection = CNu
                    nSqlP.SelectCommand = mCmds
                    nDs.Clear()
                    nSqlP.Fill(nDs)
                    Dim mCount = nDs.Tables(0).Rows.Count
                    If mCount > 0 Then
                        ' Concatenating iType writes its number, so French is stored as '7'. nTime
                        ' gets the current culture's long date text, which keeps no time of day.
                        Dim nQry = "UPDATE tblhistory SET nWord='" & DEcodeMark(nWord.Trim, iType) & "',nType='" & iType & "',[Image]=@Img,nTime='" & Now.ToLongDateString & "',nCount= nCount+1 WHERE nWord='" & nWord.Trim & "';"
                        Dim nCmd As SQLiteCommand
                        Dim param As New SQLiteParameter
                        param.DbType = DbType.Binary
                        param.ParameterName = "Img"
                        param.Value = binData
                        nCmd = New SQLiteCommand(nQry, CNu)
                        nCmd.Parameters.Add(param)
                        nCmd.ExecuteNonQuery()
                        nCmd.Dispose()
                    Else
                        Dim nQry = "Insert Into tblhistory(nWord,nType,[Image],nTime,nCount) Values('" & DEcodeMark(nWord.Trim, iType) & "','" & iType & "',@Img,'" & Now.ToLongDateString & "',1);"
                        Dim nCmd As SQLiteCommand
                        Dim param As New SQLiteParameter
                        param.DbType = DbType.Binary
                        param.ParameterName = "Img"
                        param.Value = binData
                        nCmd = New SQLiteCommand(nQry, CNu)
                        nCmd.Parameters.Add(param)
                        nCmd.ExecuteNonQuery()
                        nCmd.Dispose()
                    End If
                    mCmds.Dispose()
                    nSqlP.Dispose()
                    nDs.Dispose()
                    Call UserCloseHandle()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Shows tblhistory in lis, most counted first, one grid row per entry: image bytes, decoded
    ''' word, language, date text and count. The grid must have those five columns in that order. An
    ''' empty table leaves the grid as it was, and any exception is swallowed.
    ''' </summary>
    Public Sub getFind(ByVal lis As DataGridView)
        Dim mCmds As SQLiteCommand
        Dim nSqlP As SQLiteDataAdapter
        Dim nDs As DataSet
        Dim mCount, i As Integer
        Dim curIcon As PictureBox
        Dim mLang As nlanguages
        Try
            Call UserLoadDataBase()
            mCmds = New SQLiteCommand
            nSqlP = New SQLiteDataAdapter
            nDs = New DataSet
            mCmds.CommandText = "SELECT * FROM tblhistory ORDER BY nCount DESC;"
            mCmds.Connection = CNu
            nSqlP.SelectCommand = mCmds
            nDs.Clear()
            nSqlP.Fill(nDs)

            mCount = nDs.Tables(0).Rows.Count
            If mCount > 0 Then
                lis.Rows.Clear()
                For i = 0 To mCount - 1
                    ' nType is converted from the stored value back to the enum, and that language
                    ' then decodes the word.
                    mLang = nDs.Tables(0).Rows(i).Item("nType")
                    curIcon = New PictureBox
                    curIcon.ImageLocation = My.Application.Info.DirectoryPath & "\Skin\Flags\SL.png"
                    With nDs.Tables(0)

                        lis.Rows.Add(.Rows(i).Item("Image"), ENcodeMark(.Rows(i).Item("nWord"), mLang), mLang, .Rows(i).Item("nTime"), .Rows(i).Item("nCount"))

                    End With
                Next
            End If

            mCmds.Dispose()
            nSqlP.Dispose()
            nDs.Dispose()
            Call UserCloseHandle()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same lookup as MiniSearchText, except that each grid row gets three cells, the meaning
    ''' followed by the column name twice, and eg_Dic is not emptied at the end. The grid is cleared
    ''' only when a row matches.
    ''' </summary>
    Public Sub EditSearchText(ByVal Word As String, Lis1 As DataGridView, nSearchLayers As nlanguages)

        If Not (Word = "" Or SqlError(Word.Trim)) Then
            Dim mCmd As SQLiteCommand
            Dim mPar As SQLiteDataAdapter
            Dim mDS As DataSet
            Dim mSql As String = ""
            Dim iSize, iCounter, LoopCounter As Integer
            Dim ElistName() As String
            Dim AddreName As String
            Dim AddreInt As String
            Dim iAddre As Short
            Dim ImiAddre As String
            Dim iOk As Integer
            Dim mReadIng As String
            Word = DEcodeMark(Word.Trim, nSearchLayers)
            RamClear()
            mCmd = New SQLiteCommand
            mPar = New SQLiteDataAdapter
            mDS = New DataSet

            Call LoadDataBase()


            Select Case nSearchLayers
                Case nlanguages.Arabic
                    mSql = "SELECT * FROM (English_Arabic) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.Chinese
                    mSql = "SELECT * FROM (English_Chinese) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.English
                    mSql = "SELECT * FROM (English_Sinhala) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.French
                    mSql = "SELECT * FROM (English_French) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.German
                    mSql = "SELECT * FROM (English_German) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.Hindi
                    mSql = "SELECT * FROM (English_Hindi) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.Indonesian
                    mSql = "SELECT * FROM (English_Indonesian) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.Italian
                    mSql = "SELECT * FROM (English_Italian) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.Japanese
                    mSql = "SELECT * FROM (English_Japanese) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.Korean
                    mSql = "SELECT * FROM (English_Korean) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.Sinhala
                    mSql = "SELECT * FROM (English_Sinhala) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.Spanish
                    mSql = "SELECT * FROM (English_Spanish) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.Tamil
                    mSql = "SELECT * FROM (English_Tamil) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.Telugu
                    mSql = "SELECT * FROM (English_Telugu) Where (English) ='" & Word.Trim & "';"
                Case nlanguages.Urdu
                    mSql = "SELECT * FROM (English_Urdu) Where (English) ='" & Word.Trim & "';"
            End Select

            mCmd.CommandText = mSql
            mCmd.Connection = CN
            mPar.SelectCommand = mCmd
            mDS.Clear()
            mPar.Fill(mDS)
            iSize = mDS.Tables(0).Rows.Count
            With mDS
                If iSize > 0 Then
                    Lis1.Rows.Clear()
                    For iCounter = 0 To iSize - 1
                        mReadIng = ""
                        LoopCounter = 0
                        For LoopCounter = 0 To UBound(DicTable)
                            AddreName = DicTable(LoopCounter, 0)
                            AddreInt = DicTable(LoopCounter, 1)
                            ElistName = Split(ENcodeMark(.Tables(0).Rows(iCounter).Item(AddreName).ToString, nSearchLayers) & "", " | ")

                            If UBound(ElistName) = 0 And ElistName(0) <> "" Then
                                Lis1.Rows.Add(ElistName(0), AddreName, AddreName)
                            ElseIf UBound(ElistName) > 0 Then
                                For iAddre = 0 To CShort(UBound(ElistName))

                                    Lis1.Rows.Add(ElistName(iAddre), AddreName, AddreName)

                                Next
                            End If

                        Next



                    Next
                End If
            End With
            mCmd.Dispose()
            mPar.Dispose()
            mDS.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Counts submissions of a word in one of three user tables chosen by iState: "dic" for
    ''' tbldictation, "new" for tblNewword and "edit" for tblEditWord. An existing nWord row is
    ''' updated with its nCount raised by 1; otherwise a row is inserted with nCount 1. Word, type
    ''' and meaning go in as parameters, tbldictation stores no meaning, and any error is swallowed.
    ''' </summary>
    Public Sub setUserDB(ByVal nWord As String, ByVal iType As String, ByVal iState As String, ByVal nMeaning As String)
        Try
            If nWord <> "" Then

                Call UserLoadDataBase()
                Dim mCmds As SQLiteCommand
                Dim nSqlP As SQLiteDataAdapter
                Dim nDs As DataSet
                mCmds = New SQLiteCommand
                nSqlP = New SQLiteDataAdapter
                nDs = New DataSet

                Select Case iState
                    Case "dic"
                        mCmds.CommandText = "SELECT * FROM tbldictation WHERE nWord=@nWord;"
                    Case "new"
                        mCmds.CommandText = "SELECT * FROM tblNewword WHERE nWord=@nWord;"
                    Case "edit"
                        mCmds.CommandText = "SELECT * FROM tblEditWord WHERE nWord=@nWord;"
                End Select
                mCmds.Parameters.AddWithValue("@nWord", nWord.Trim)


                mCmds.Connection = CNu
                nSqlP.SelectCommand = mCmds
                nDs.Clear()
                nSqlP.Fill(nDs)
                Dim mCount = nDs.Tables(0).Rows.Count
                ' Lookup and update are keyed on the trimmed word, so " cat " and "cat" count as
                ' the same entry.
                If mCount > 0 Then
                    Dim nQry As String = ""
                    Select Case iState
                        Case "dic"
                            nQry = "UPDATE tbldictation SET nWord=@nWord,nType=@nType,nTime='" & Now.ToLongDateString & "',nCount= nCount+1 WHERE nWord=@nWord;"
                        Case "new"
                            nQry = "UPDATE tblNewword SET nWord=@nWord,nMeaning=@nMeaning,nType=@nType,nTime='" & Now.ToLongDateString & "',nCount= nCount+1 WHERE nWord=@nWord;"
                        Case "edit"
                            nQry = "UPDATE tblEditWord SET nWord=@nWord,nMeaning=@nMeaning,nType=@nType,nTime='" & Now.ToLongDateString & "',nCount= nCount+1 WHERE nWord=@nWord;"
                    End Select

                    Dim nCmd As SQLiteCommand
                    nCmd = New SQLiteCommand(nQry, CNu)
                    nCmd.Parameters.AddWithValue("@nWord", nWord.Trim)
                    nCmd.Parameters.AddWithValue("@nType", iType)
                    nCmd.Parameters.AddWithValue("@nMeaning", nMeaning)
                    nCmd.ExecuteNonQuery()
                    nCmd.Dispose()
                Else
                    Dim nQry As String = ""
                    Select Case iState
                        Case "dic"
                            nQry = "Insert Into tbldictation(nWord,nType,nTime,nCount) Values(@nWord,@nType,'" & Now.ToLongDateString & "',1);"
                        Case "new"
                            nQry = "Insert Into tblNewword(nWord,nType,nTime,nCount,nMeaning) Values(@nWord,@nType,'" & Now.ToLongDateString & "',1,@nMeaning);"
                        Case "edit"
                            nQry = "Insert Into tblEditWord(nWord,nType,nTime,nCount,nMeaning) Values(@nWord,@nType,'" & Now.ToLongDateString & "',1,@nMeaning);"
                    End Select

                    Dim nCmd As SQLiteCommand
                    nCmd = New SQLiteCommand(nQry, CNu)
                    nCmd.Parameters.AddWithValue("@nWord", nWord.Trim)
                    nCmd.Parameters.AddWithValue("@nType", iType)
                    nCmd.Parameters.AddWithValue("@nMeaning", nMeaning)
                    nCmd.ExecuteNonQuery()
                    nCmd.Dispose()
                End If
                mCmds.Dispose()
                nSqlP.Dispose()
                nDs.Dispose()
                Call UserCloseHandle()
            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Inserts the trimmed word as a new tblGadget row on every call, with no check for an existing
    ''' row. UserCloseHandle runs even when nWord is empty, and errors are swallowed.
    ''' </summary>
    Public Sub setUserGadget(ByVal nWord As String)
        Try
            If nWord <> "" Then

                Call UserLoadDataBase()
                Dim mCmds As SQLiteCommand
                Dim nSqlP As SQLiteDataAdapter
                Dim nDs As DataSet
                mCmds = New SQLiteCommand
                nSqlP = New SQLiteDataAdapter
                nDs = New DataSet
                Dim nQry As String = ""

                nQry = "Insert Into tblGadget(Gadget) Values(@Gadget);"

                Dim nCmd As SQLiteCommand
                nCmd = New SQLiteCommand(nQry, CNu)
                nCmd.Parameters.AddWithValue("@Gadget", nWord.Trim)
                nCmd.ExecuteNonQuery()
                nCmd.Dispose()
            End If
            Call UserCloseHandle()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Reads GadgetWord from the program's HKEY_CURRENT_USER key rather than from tblGadget. When
    ''' the key is missing, GetValue returns Nothing, which VB treats as equal to "", so the result
    ''' is "" in that case too.
    ''' </summary>
    Public Function getUserGadget() As String
        Dim uPath As String
        uPath = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Dorrator Soft Solution\" & OSName, "GadgetWord", "")
        If uPath = "" Then Return "" Else Return uPath.Trim
    End Function
    ''' <summary>
    ''' Maps a language name to nlanguages by exact, case-sensitive match. Any name that is not a
    ''' Case label here returns Sinhala.
    ''' </summary>
    Public Function FastFinLanguage(ByVal strLang As String) As nlanguages
        Select Case strLang
            Case "Sinhala"
                Return nlanguages.Sinhala
            Case "Hindi"
                Return nlanguages.Hindi
            Case "Korean"
                Return nlanguages.Korean
            Case "Tamil"
                Return nlanguages.Tamil
            Case "Indonesian"
                Return nlanguages.Indonesian
            Case "Chinese"
                Return nlanguages.Chinese
            Case "French"
                Return nlanguages.French
            Case "Japanese"
                Return nlanguages.Japanese
            Case "German"
                Return nlanguages.German
            Case "Arabic"
                Return nlanguages.Arabic
            Case "Telugu"
                Return nlanguages.Telugu
            Case "Urdu"
                Return nlanguages.Urdu
            Case "Spanish"
                Return nlanguages.Spanish
            Case Else
                Return nlanguages.Sinhala
        End Select
    End Function

    ''' <summary>
    ''' Fills the per-language autocomplete collections with every distinct non-null headword of
    ''' each &lt;Lang&gt;_English table, decoded for display. Items are appended, so a second call
    ''' duplicates them. CN is closed at the end.
    ''' </summary>
    Public Sub AddAppend()


        LoadDataBase()

        ' Row ua of mTables must match the Case number below, which picks the collection and the
        ' decoding language.
        Dim mTables(,) As String = {{"Arabic", "Arabic_English"}, {"Chinese", "Chinese_English"}, {"French", "French_English"}, _
        {"German", "German_English"}, {"Hindi", "Hindi_English"}, {"Indonesian", "Indonesian_English"}, {"Italian", "Italian_English"}, {"Japanese", "Japanese_English"}, {"Korean", "Korean_English"}, {"SINHALA", "Sinhala_English"}, {"Spanish", "Spanish_English"}, {"Tamil", "Tamil_English"}, {"Telugu", "Telugu_English"}, {"Urdu", "Urdu_English"}}
        Dim mFindWord, mQuery As String
        mFindWord = ""

        Dim nCmd As SQLiteCommand
        Dim nParss As SQLiteDataAdapter
        Dim nDs As DataSet
        Dim lis As ListViewItem
        Dim mCounter As Integer
        Dim i, ua As Integer
        Dim mcolumm() As String
        For ua = 0 To 13
            ' Example for row 0: SELECT distinct Arabic FROM (Arabic_English) where Arabic is not
            ' null.
            mQuery = "SELECT distinct " & mTables(ua, 0) & " FROM (" & mTables(ua, 1) & ") where " & mTables(ua, 0) & " is not null"
            mFindWord = mQuery
            nCmd = New SQLiteCommand
            nParss = New SQLiteDataAdapter
            nDs = New DataSet
            nCmd.CommandText = mFindWord
            nCmd.Connection = CN
            nParss.SelectCommand = nCmd
            nDs.Clear()
            nParss.Fill(nDs)
            i = 0
            ' Item(0) is the single selected column; its Object value is converted to String for
            ' ENcodeMark.
            For i = 0 To nDs.Tables(0).Rows.Count - 1
                Select Case ua
                    Case 0
                        colArabic.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.Arabic))
                    Case 1
                        colChinese.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.Chinese))
                    Case 2
                        colFrench.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.French))
                    Case 3
                        colGerman.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.German))
                    Case 4
                        colHindi.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.Hindi))
                    Case 5
                        colIndonesian.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.Indonesian))
                    Case 6
                        colItalian.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.Italian))
                    Case 7
                        colJapanese.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.Japanese))
                    Case 8
                        colKorean.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.Korean))
                    Case 9
                        colSINHALA.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.Sinhala))
                    Case 10
                        colSpanish.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.Spanish))
                    Case 11
                        colTamil.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.Tamil))
                    Case 12
                        colTelugu.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.Telugu))
                    Case 13
                        colUrdu.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.Urdu))
                End Select

            Next
            nCmd.Dispose()
            nParss.Dispose()
            nDs.Dispose()
        Next

        CloseHandle()
    End Sub
    ''' <summary>
    ''' Same as AddAppend, but for the ENGLISH column of each English_&lt;Lang&gt; table. Each
    ''' headword is decoded with that table's other language, so English words from the French,
    ''' German, Italian and Spanish tables skip the character table.
    ''' </summary>
    Public Sub AddAppendEng()

        LoadDataBase()

        Dim mTables(,) As String = {{"ENGLISH", "English_Arabic"}, {"ENGLISH", "English_Chinese"}, {"ENGLISH", "English_French"}, _
        {"ENGLISH", "English_German"}, {"ENGLISH", "English_Hindi"}, {"ENGLISH", "English_Indonesian"}, {"ENGLISH", "English_Italian"}, {"ENGLISH", "English_Japanese"}, {"ENGLISH", "English_Korean"}, {"ENGLISH", "English_Sinhala"}, {"ENGLISH", "English_Spanish"}, {"ENGLISH", "English_Tamil"}, {"ENGLISH", "English_Telugu"}, {"ENGLISH", "English_Urdu"}}
        Dim mFindWord, mQuery As String
        mFindWord = ""

        Dim nCmd As SQLiteCommand
        Dim nParss As SQLiteDataAdapter
        Dim nDs As DataSet
        Dim lis As ListViewItem
        Dim mCounter As Integer
        Dim i, ua As Integer
        Dim mcolumm() As String
        For ua = 0 To 13
            mQuery = "SELECT distinct " & mTables(ua, 0) & " FROM (" & mTables(ua, 1) & ") where " & mTables(ua, 0) & " is not null"
            mFindWord = mQuery
            nCmd = New SQLiteCommand
            nParss = New SQLiteDataAdapter
            nDs = New DataSet
            nCmd.CommandText = mFindWord
            nCmd.Connection = CN
            nParss.SelectCommand = nCmd
            nDs.Clear()
            nParss.Fill(nDs)
            i = 0
            For i = 0 To nDs.Tables(0).Rows.Count - 1
                Select Case ua
                    Case 0
                        colArabicEng.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.Arabic))
                    Case 1
                        colChineseEng.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.Chinese))
                    Case 2
                        colFrenchEng.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.French))
                    Case 3
                        colGermanEng.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.German))
                    Case 4
                        colHindiEng.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.Hindi))
                    Case 5
                        colIndonesianEng.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.Indonesian))
                    Case 6
                        colItalianEng.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.Italian))
                    Case 7
                        colJapaneseEng.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.Japanese))
                    Case 8
                        colKoreanEng.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.Korean))
                    Case 9
                        colSINHALAEng.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.Sinhala))
                    Case 10
                        colSpanishEng.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.Spanish))
                    Case 11
                        colTamilEng.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.Tamil))
                    Case 12
                        colTeluguEng.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.Telugu))
                    Case 13
                        colUrduEng.Add(ENcodeMark(nDs.Tables(0).Rows(i).Item(0), nlanguages.Urdu))
                End Select

            Next
            nCmd.Dispose()
            nParss.Dispose()
            nDs.Dispose()
        Next

        CloseHandle()
    End Sub

    ''' <summary>
    ''' Points srcTextBox's suggestions at the collection for the language pair: the source's own
    ''' headwords when nLang is not English, otherwise the English headwords of
    ''' English_&lt;nSearchLang&gt;. English to English keeps the new empty collection, so no
    ''' suggestions appear. Suggest mode shows a drop-down list without completing the text inline.
    ''' </summary>
    Public Sub LoadAppendList(ByVal srcTextBox As TextBox, ByVal nLang As nlanguages, ByVal nSearchLang As nlanguages)
        Dim srcNewCollections As New AutoCompleteStringCollection

        Select Case nLang
            Case nlanguages.Arabic
                srcNewCollections = colArabic
            Case nlanguages.Chinese
                srcNewCollections = colChinese
            Case nlanguages.English
                Select Case nSearchLang
                    Case nlanguages.Arabic
                        srcNewCollections = colArabicEng
                    Case nlanguages.Chinese
                        srcNewCollections = colChineseEng
                    Case nlanguages.English

                    Case nlanguages.French
                        srcNewCollections = colFrenchEng
                    Case nlanguages.German
                        srcNewCollections = colGermanEng
                    Case nlanguages.Hindi
                        srcNewCollections = colHindiEng
                    Case nlanguages.Indonesian
                        srcNewCollections = colIndonesianEng
                    Case nlanguages.Italian
                        srcNewCollections = colItalianEng
                    Case nlanguages.Japanese
                        srcNewCollections = colJapaneseEng
                    Case nlanguages.Korean
                        srcNewCollections = colKoreanEng
                    Case nlanguages.Sinhala
                        srcNewCollections = colSINHALAEng
                    Case nlanguages.Spanish
                        srcNewCollections = colSpanishEng
                    Case nlanguages.Tamil
                        srcNewCollections = colTamilEng
                    Case nlanguages.Telugu
                        srcNewCollections = colTeluguEng
                    Case nlanguages.Urdu
                        srcNewCollections = colUrduEng
                End Select
            Case nlanguages.French
                srcNewCollections = colFrench
            Case nlanguages.German
                srcNewCollections = colGerman
            Case nlanguages.Hindi
                srcNewCollections = colHindi
            Case nlanguages.Indonesian
                srcNewCollections = colIndonesian
            Case nlanguages.Italian
                srcNewCollections = colItalian
            Case nlanguages.Japanese
                srcNewCollections = colJapanese
            Case nlanguages.Korean
                srcNewCollections = colKorean
            Case nlanguages.Sinhala
                srcNewCollections = colSINHALA
            Case nlanguages.Spanish
                srcNewCollections = colSpanish
            Case nlanguages.Tamil
                srcNewCollections = colTamil
            Case nlanguages.Telugu
                srcNewCollections = colTelugu
            Case nlanguages.Urdu
                srcNewCollections = colUrdu
        End Select
        srcTextBox.AutoCompleteSource = AutoCompleteSource.CustomSource
        srcTextBox.AutoCompleteCustomSource = srcNewCollections
        srcTextBox.AutoCompleteMode = AutoCompleteMode.Suggest
    End Sub

    ''' <summary>
    ''' Finds the first headword starting with word and fills eg_Clip with its category, its first
    ''' meaning and a sentence built from them. Queries only while mClipCount is below 11, and each
    ''' query adds 1. With mClipCount at 11 or above, the function returns False. English, as in
    ''' GetClipWord, searches English_Sinhala, or Sinhala_English when nTopEng is False.
    ''' </summary>
    Public Function GetGadgetWord(ByVal word As String, ByVal nlayer As nlanguages, ByVal nTopEng As Boolean) As Boolean
        If Not (word = "" Or SqlError(word.Trim)) Then
            Const ClipMax As Integer = 11
            Dim mText, mLang, mLangx, mTextx, mATextx, mAInTextx As String
            eg_Clip.nFirstTExt = ""
            If mClipCount > ClipMax Then
                Return False
            ElseIf mClipCount < ClipMax Then
                LoadDataBase()
                ' Unlike GetClipWord, the input is not passed through DEcodeMark here, and the
                ' headword stored below is the raw cell text.
                eg_Clip.nClipText = word.Trim
                Dim mCmd, mCmd1 As SQLiteCommand
                Dim mPar As SQLiteDataAdapter
                Dim mDs As DataSet
                mCmd = New SQLiteCommand
                mPar = New SQLiteDataAdapter
                mDs = New DataSet
                Dim mSql As String = ""
                Dim mLangColumn As String = "ENGLISH"
                ' Each case reads the English-side table when nTopEng is True and the source table
                ' otherwise; in the first case mLangColumn stays ENGLISH. The counter rises before
                ' the query runs, so a query that throws still uses up one.
                Select Case nlayer
                    Case nlanguages.Arabic
                        If nTopEng = False Then
                            mLangColumn = "Arabic"
                            mSql = "SELECT * FROM (Arabic_English) Where Arabic LIKE @word;"
                        Else
                            mSql = "SELECT * FROM (English_Arabic) Where English LIKE @word;"
                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.Chinese
                        If nTopEng = False Then
                            mLangColumn = "Chinese"
                            mSql = "SELECT * FROM (Chinese_English) Where Chinese LIKE @word;"
                        Else
                            mSql = "SELECT * FROM (English_Chinese) Where English LIKE @word;"
                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.English
                        If nTopEng = False Then
                            mLangColumn = "SINHALA"
                            mSql = "SELECT * FROM (Sinhala_English) Where SINHALA LIKE @word;"
                        Else
                            mSql = "SELECT * FROM (English_Sinhala) Where English LIKE @word;"
                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.French
                        If nTopEng = False Then
                            mLangColumn = "French"
                            mSql = "SELECT * FROM (French_English) Where French LIKE @word;"
                        Else
                            mSql = "SELECT * FROM (English_French) Where English LIKE @word;"
                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.German
                        If nTopEng = False Then
                            mLangColumn = "German"
                            mSql = "SELECT * FROM (German_English) Where German LIKE @word;"
                        Else
                            mSql = "SELECT * FROM (English_German) Where English LIKE @word;"
                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.Hindi
                        If nTopEng = False Then
                            mLangColumn = "Hindi"
                            mSql = "SELECT * FROM (Hindi_English) Where Hindi LIKE @word;"
                        Else
                            mSql = "SELECT * FROM (English_Hindi) Where English LIKE @word;"
                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.Indonesian
                        If nTopEng = False Then
                            mLangColumn = "Indonesian"
                            mSql = "SELECT * FROM (Indonesian_English) Where Indonesian LIKE @word;"
                        Else
                            mSql = "SELECT * FROM (English_Indonesian) Where English LIKE @word;"
                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.Italian
                        If nTopEng = False Then
                            mLangColumn = "Italian"
                            mSql = "SELECT * FROM (Italian_English) Where Italian LIKE @word;"
                        Else
                            mSql = "SELECT * FROM (English_Italian) Where English LIKE @word;"
                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.Japanese
                        If nTopEng = False Then
                            mLangColumn = "Japanese"
                            mSql = "SELECT * FROM (Japanese_English) Where Japanese LIKE @word;"
                        Else
                            mSql = "SELECT * FROM (English_Japanese) Where English LIKE @word;"
                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.Korean
                        If nTopEng = False Then
                            mLangColumn = "Korean"
                            mSql = "SELECT * FROM (Korean_English) Where Korean LIKE @word;"
                        Else
                            mSql = "SELECT * FROM (English_Korean) Where English LIKE @word;"
                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.Sinhala
                        If nTopEng = False Then
                            mLangColumn = "SINHALA"
                            mSql = "SELECT * FROM (Sinhala_English) Where SINHALA LIKE @word;"
                        Else
                            mSql = "SELECT * FROM (English_Sinhala) Where English LIKE @word;"
                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.Spanish
                        If nTopEng = False Then
                            mLangColumn = "Spanish"
                            mSql = "SELECT * FROM (Spanish_English) Where Spanish LIKE @word;"
                        Else
                            mSql = "SELECT * FROM (English_Spanish) Where English LIKE @word;"
                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.Tamil
                        If nTopEng = False Then
                            mLangColumn = "Tamil"
                            mSql = "SELECT * FROM (Tamil_English) Where Tamil LIKE @word;"
                        Else
                            mSql = "SELECT * FROM (English_Tamil) Where English LIKE @word;"
                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.Telugu
                        If nTopEng = False Then
                            mLangColumn = "Telugu"
                            mSql = "SELECT * FROM (Telugu_English) Where Telugu LIKE @word;"
                        Else
                            mSql = "SELECT * FROM (English_Telugu) Where English LIKE @word;"
                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.Urdu
                        If nTopEng = False Then
                            mLangColumn = "Urdu"
                            mSql = "SELECT * FROM (Urdu_English) Where Urdu LIKE @word;"
                        Else
                            mSql = "SELECT * FROM (English_Urdu) Where English LIKE @word;"
                        End If
                        mClipCount = mClipCount + 1
                End Select

                mCmd.CommandText = mSql
                ' The prefix pattern goes in as a parameter: "cat" becomes "cat%".
                mCmd.Parameters.AddWithValue("@word", word.Trim & "%")
                mCmd.Connection = CN
                mPar.SelectCommand = mCmd
                mDs.Clear()
                mPar.Fill(mDs)

                Dim mSize As Integer
                ' mSize is capped at 1, so only the first matching row is used however many match.
                If mDs.Tables(0).Rows.Count > 0 Then
                    mSize = 1
                ElseIf mDs.Tables(0).Rows.Count = 0 Then
                    mSize = 0
                End If

                With mDs
                    If mSize > 0 Then
                        Dim mfindStr As String
                        For mSound = 0 To mSize - 1
                            eg_Clip.nClipText = .Tables(0).Rows(mSound).Item(mLangColumn).ToString
                            mfindStr = ""
                            Dim LoopCounter As Integer = 0
                            Dim ElistName() As String
                            Dim AddreName, AddreInt As String
                            Dim ix As Short
                            Dim iosTargets As Integer
                            ' Walks DicTable in order. Each category whose first part is non-empty
                            ' overwrites the clip fields, so the values that remain come from the
                            ' last such category: with meanings under Noun and Verb, the Verb ones
                            ' remain.
                            For LoopCounter = 0 To UBound(DicTable)
                                AddreInt = DicTable(LoopCounter, 0)
                                AddreName = DicTable(LoopCounter, 1)
                                ElistName = Split(ENcodeMark(.Tables(0).Rows(mSound).Item(AddreInt).ToString, nlayer) & "", " | ")
                                If ElistName(0) <> "" Then
                                    eg_Clip.nAddreName = DicTable(LoopCounter, 0)
                                    eg_Clip.nAddreInt = DicTable(LoopCounter, 1)

                                    eg_Clip.nFirstTExt = AddreName & ElistName(0)
                                    eg_Clip.nSubTextSpeaker = ElistName(0)
                                ElseIf UBound(ElistName) > 0 Then
                                    For ix = 0 To CShort(UBound(ElistName))
                                        eg_Clip.nSubText = AddreName & ElistName(ix)
                                    Next
                                End If


                            Next
                        Next
                        mCmd.Dispose()
                        mPar.Dispose()
                        mDs.Dispose()
                        mLangx = LCase(mLangColumn)
                        mTextx = CType(nlayer, System.Enum).ToString()
                        mAInTextx = CStr(eg_Clip.nClipText)
                        mATextx = eg_Clip.nSubTextSpeaker.ToString
                        ' With nTopEng True, the sentence names English as the word's language and
                        ' the target as the source of the meaning, and for the nine listed
                        ' languages the meaning is replaced with fixed text. Otherwise the meaning
                        ' is said to come from English, and for those languages the headword is
                        ' replaced instead.
                        If nTopEng = True Then
                            mLangx = LCase(CType(nlayer, System.Enum).ToString())
                            mTextx = "English"
                            If nlayer = nlanguages.Sinhala Or nlayer = nlanguages.Arabic Or nlayer = nlanguages.Chinese Or nlayer = nlanguages.Hindi Or nlayer = nlanguages.Japanese Or nlayer = nlanguages.Korean Or nlayer = nlanguages.Tamil Or _
                            nlayer = nlanguages.Telugu Or nlayer = nlanguages.Urdu Then
                                mATextx = "can not read text "
                            End If
                        Else
                            mLangx = LCase("English")
                            If nlayer = nlanguages.Sinhala Or nlayer = nlanguages.Arabic Or nlayer = nlanguages.Chinese Or nlayer = nlanguages.Hindi Or nlayer = nlanguages.Japanese Or nlayer = nlanguages.Korean Or nlayer = nlanguages.Tamil Or _
                            nlayer = nlanguages.Telugu Or nlayer = nlanguages.Urdu Then
                                mAInTextx = "can not read text "
                            End If
                        End If
                        ' Example, French with nTopEng True, headword "cat" and last category Noun
                        ' with meaning "chat": "Founded word is cat on english language, meaning
                        ' is chat subjective Noun from french".
                        eg_Clip.nSpeakerText = "Founded word is " & mAInTextx & " on " & LCase(mTextx) & " language, meaning is " & mATextx & " subjective " _
                            & eg_Clip.nAddreName & " from " & mLangx

                    Else
                        eg_Clip.nFirstTExt = ""
                        ' On no match, GetClipWord receives the same arguments. Its own gate lets
                        ' it query only while mClipCount is below 2.
                        GetClipWord(word.Trim, nlayer, nTopEng)
                    End If
                End With

                ' True comes back whenever a query ran, whether or not it matched.
                Return True
            End If
        End If
    End Function
    ''' <summary>
    ''' Prefix lookup like GetGadgetWord, but gated at 2 instead of 11. The input is decoded first,
    ''' the SQL text is built by concatenation, and the stored headword is decoded for display. It
    ''' returns True after a query and False when mClipCount is above 2; at exactly 2 neither branch
    ''' runs, so the default False is returned. On no match it calls itself, and because every
    ''' querying call raises the counter, the recursion stops at the first call that finds it at 2
    ''' or more.
    ''' </summary>
    Public Function GetClipWord(ByVal word As String, ByVal nlayer As nlanguages, ByVal toEnglish As Boolean) As Boolean
        If Not (word = "" Or SqlError(word.Trim)) Then
            Dim mText, mLang, mLangx, mTextx, mATextx, mAInTextx As String
            Const ClipMax As Integer = 2
            word = DEcodeMark(word.Trim, nlayer)
            eg_Clip.nFirstTExt = ""

            If mClipCount > ClipMax Then
                GetClipWord = False
            ElseIf mClipCount < ClipMax Then
                LoadDataBase()


                eg_Clip.nClipText = word.Trim

                Dim mSql As String = ""
                Dim mCmd, mCmd1 As SQLiteCommand
                mCmd = New SQLiteCommand
                Dim mPar As SQLiteDataAdapter
                mPar = New SQLiteDataAdapter
                Dim mDs, mDs1 As DataSet
                mDs = New DataSet

                Dim mLangColumn As String = "ENGLISH"
                Select Case nlayer
                    Case nlanguages.Arabic
                        If toEnglish = True Then
                            mSql = "SELECT * FROM (English_Arabic) Where (ENGLISH) LIKE '" & word.Trim & "%';"

                        Else
                            mLangColumn = "Arabic"
                            mSql = "SELECT * FROM (Arabic_English) Where (Arabic) LIKE '" & word.Trim & "%';"

                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.Chinese
                        If toEnglish = True Then
                            mSql = "SELECT * FROM (English_Chinese) Where (ENGLISH) LIKE '" & word.Trim & "%';"

                        Else
                            mLangColumn = "Chinese"
                            mSql = "SELECT * FROM (Chinese_English) Where (Chinese) LIKE '" & word.Trim & "%';"

                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.English
                        If toEnglish = True Then
                            mSql = "SELECT * FROM (English_Sinhala) Where (ENGLISH) LIKE '" & word.Trim & "%';"
                        Else
                            ' The query names SINHALA while the cell is read as "Sinhala".
                            ' DataTable column lookup falls back to a case-insensitive match, so
                            ' both refer to the same column.
                            mLangColumn = "Sinhala"
                            mSql = "SELECT * FROM (Sinhala_English) Where (SINHALA) LIKE '" & word.Trim & "%';"
                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.French
                        If toEnglish = True Then
                            mSql = "SELECT * FROM (English_French) Where (ENGLISH) LIKE '" & word.Trim & "%';"

                        Else
                            mLangColumn = "French"
                            mSql = "SELECT * FROM (French_English) Where (French) LIKE '" & word.Trim & "%';"

                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.German
                        If toEnglish = True Then
                            mSql = "SELECT * FROM (English_German) Where (ENGLISH) LIKE '" & word.Trim & "%';"

                        Else
                            mLangColumn = "German"
                            mSql = "SELECT * FROM (German_English) Where (German) LIKE '" & word.Trim & "%';"

                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.Hindi
                        If toEnglish = True Then
                            mSql = "SELECT * FROM (English_Hindi) Where (ENGLISH) LIKE '" & word.Trim & "%';"

                        Else
                            mLangColumn = "Hindi"
                            mSql = "SELECT * FROM (Hindi_English) Where (Hindi) LIKE '" & word.Trim & "%';"

                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.Indonesian
                        If toEnglish = True Then
                            mSql = "SELECT * FROM (English_Indonesian) Where (ENGLISH) LIKE '" & word.Trim & "%';"
                        Else
                            mLangColumn = "Indonesian"
                            mSql = "SELECT * FROM (Indonesian_English) Where (Indonesian) LIKE '" & word.Trim & "%';"
                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.Italian
                        If toEnglish = True Then
                            mSql = "SELECT * FROM (English_Italian) Where (ENGLISH) LIKE '" & word.Trim & "%';"

                        Else
                            mLangColumn = "Italian"
                            mSql = "SELECT * FROM (Italian_English) Where (Italian) LIKE '" & word.Trim & "%';"

                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.Japanese
                        If toEnglish = True Then
                            mSql = "SELECT * FROM (English_Japanese) Where (ENGLISH) LIKE '" & word.Trim & "%';"
                        Else
                            mLangColumn = "Japanese"
                            mSql = "SELECT * FROM (Japanese_English) Where (Japanese) LIKE '" & word.Trim & "%';"
                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.Korean
                        If toEnglish = True Then
                            mSql = "SELECT * FROM (English_Korean) Where (ENGLISH) LIKE '" & word.Trim & "%';"
                        Else
                            mLangColumn = "Korean"
                            mSql = "SELECT * FROM (Korean_English) Where (Korean) LIKE '" & word.Trim & "%';"

                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.Sinhala
                        If toEnglish = True Then
                            mSql = "SELECT * FROM (English_Sinhala) Where (ENGLISH) LIKE '" & word.Trim & "%';"

                        Else
                            mLangColumn = "SINHALA"

                            mSql = "SELECT * FROM (Sinhala_English) Where (SINHALA) LIKE '" & word.Trim & "%';"

                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.Spanish
                        If toEnglish = True Then
                            mSql = "SELECT * FROM (English_Spanish) Where (ENGLISH) LIKE '" & word.Trim & "%';"

                        Else
                            mLangColumn = "Spanish"

                            mSql = "SELECT * FROM (Spanish_English) Where (Spanish) LIKE '" & word.Trim & "%';"

                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.Tamil
                        If toEnglish = True Then
                            mSql = "SELECT * FROM (English_Tamil) Where (ENGLISH) LIKE '" & word.Trim & "%';"

                        Else
                            mLangColumn = "Tamil"

                            mSql = "SELECT * FROM (Tamil_English) Where (Tamil) LIKE '" & word.Trim & "%';"

                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.Telugu
                        If toEnglish = True Then
                            mSql = "SELECT * FROM (English_Telugu) Where (ENGLISH) LIKE '" & word.Trim & "%';"

                        Else
                            mLangColumn = "Telugu"

                            mSql = "SELECT * FROM (Telugu_English) Where (Telugu) LIKE '" & word.Trim & "%';"

                        End If
                        mClipCount = mClipCount + 1
                    Case nlanguages.Urdu
                        If toEnglish = True Then
                            mSql = "SELECT * FROM (English_Urdu) Where (ENGLISH) LIKE '" & word.Trim & "%';"

                        Else
                            mLangColumn = "Urdu"

                            mSql = "SELECT * FROM (Urdu_English) Where (Urdu) LIKE '" & word.Trim & "%';"

                        End If
                        mClipCount = mClipCount + 1
                End Select

                mCmd.CommandText = mSql
                mCmd.Connection = CN
                mPar.SelectCommand = mCmd
                mDs.Clear()
                mPar.Fill(mDs)

                Dim mSize As Integer
                If mDs.Tables(0).Rows.Count > 0 Then
                    mSize = 1
                ElseIf mDs.Tables(0).Rows.Count = 0 Then
                    mSize = 0
                End If

                With mDs
                    If mSize > 0 Then

                        Dim mfindStr As String
                        For mSound = 0 To mSize - 1
                            ' Here the headword is decoded with nlayer, which GetGadgetWord does
                            ' not do.
                            eg_Clip.nClipText = ENcodeMark(.Tables(0).Rows(mSound).Item(mLangColumn).ToString, nlayer)
                            mfindStr = ""
                            Dim LoopCounter As Integer = 0
                            Dim ElistName() As String
                            Dim AddreName, AddreInt As String
                            Dim ix As Short
                            Dim iosTargets As Integer
                            For LoopCounter = 0 To UBound(DicTable)
                                AddreInt = DicTable(LoopCounter, 0)
                                AddreName = DicTable(LoopCounter, 1)
                                ElistName = Split(ENcodeMark(.Tables(0).Rows(mSound).Item(AddreInt).ToString, nlayer) & "", " | ")
                                If ElistName(0) <> "" Then
                                    eg_Clip.nAddreName = DicTable(LoopCounter, 0)
                                    eg_Clip.nAddreInt = DicTable(LoopCounter, 1)
                                    eg_Clip.nFirstTExt = AddreName & ElistName(0)
                                    eg_Clip.nSubTextSpeaker = ElistName(0)
                                ElseIf UBound(ElistName) > 0 Then
                                    For ix = 0 To CShort(UBound(ElistName))
                                        eg_Clip.nSubText = AddreName & ElistName(ix)
                                    Next
                                End If
                            Next
                        Next
                        mCmd.Dispose()
                        mPar.Dispose()
                        mDs.Dispose()
                        mLangx = LCase(mLangColumn)
                        mTextx = CType(nlayer, System.Enum).ToString()
                        mAInTextx = CStr(eg_Clip.nClipText)
                        mATextx = eg_Clip.nSubTextSpeaker.ToString
                        If toEnglish = True Then
                            mLangx = LCase(CType(nlayer, System.Enum).ToString())
                            mTextx = "English"
                            If nlayer = nlanguages.Sinhala Or nlayer = nlanguages.Arabic Or nlayer = nlanguages.Chinese Or nlayer = nlanguages.Hindi Or nlayer = nlanguages.Japanese Or nlayer = nlanguages.Korean Or nlayer = nlanguages.Tamil Or _
                            nlayer = nlanguages.Telugu Or nlayer = nlanguages.Urdu Then
                                mATextx = "can not read text "
                            End If
                        Else
                            mLangx = LCase("English")
                            If nlayer = nlanguages.Sinhala Or nlayer = nlanguages.Arabic Or nlayer = nlanguages.Chinese Or nlayer = nlanguages.Hindi Or nlayer = nlanguages.Japanese Or nlayer = nlanguages.Korean Or nlayer = nlanguages.Tamil Or _
                            nlayer = nlanguages.Telugu Or nlayer = nlanguages.Urdu Then
                                mAInTextx = "can not read text "
                            End If
                        End If
                        eg_Clip.nSpeakerText = "Founded word is " & mAInTextx & " on " & LCase(mTextx) & " language, meaning is " & mATextx & " subjective " _
                            & eg_Clip.nAddreName & " from " & mLangx
                    Else
                        eg_Clip.nFirstTExt = ""
                        GetClipWord(word.Trim, nlayer, toEnglish)
                    End If
                End With

                Return True
            End If
        End If
    End Function


#Region "Crypt Area"
    ''' <summary>
    ''' Protected instance key. Encrypt and Decrypt take their key as a parameter and do not read
    ''' this field.
    ''' </summary>
    Protected key As String = "ENCRYPTION_KEY_PLACEHOLDER"
    ''' <summary>
    ''' One provider shared by all instances. Encrypt and Decrypt set its Key and Mode on every
    ''' call, so calls from different threads must not overlap or they would use each other's
    ''' settings.
    ''' </summary>
    Shared DES As TripleDESCryptoServiceProvider = New TripleDESCryptoServiceProvider
    Shared MD5 As MD5CryptoServiceProvider = New MD5CryptoServiceProvider

    ''' <summary>
    ''' Returns the 16-byte MD5 digest of the ASCII bytes of value. Characters outside ASCII become
    ''' "?" before hashing, so two strings that differ only in such characters hash alike.
    ''' </summary>
    Public Shared Function MD5Hash(ByVal value As String) As Byte()
        Return MD5.ComputeHash(ASCIIEncoding.ASCII.GetBytes(value))
    End Function

    ''' <summary>
    ''' Triple DES in ECB mode with the 16-byte MD5 digest of key as a two-key Triple DES key,
    ''' default PKCS7 padding and Base64 output. A 5-character input pads to one 8-byte block,
    ''' giving 12 Base64 characters; an 8-character input needs a second block, giving 24. Input is
    ''' ASCII-encoded, so any other character becomes "?".
    ''' </summary>
    Public Shared Function Encrypt(ByVal stringToEncrypt As String, ByVal key As String) As String
        DES.Key = MD5Hash(key)
        DES.Mode = CipherMode.ECB
        Dim Buffer As Byte() = ASCIIEncoding.ASCII.GetBytes(stringToEncrypt)
        Return Convert.ToBase64String(DES.CreateEncryptor().TransformFinalBlock(Buffer, 0, Buffer.Length))
    End Function

    ''' <summary>
    ''' Reverses Encrypt with the same key derivation and mode. A different key or altered text
    ''' usually fails the padding check and throws a CryptographicException.
    ''' </summary>
    Public Shared Function Decrypt(ByVal encryptedString As String, ByVal key As String) As String
        DES.Key = MD5Hash(key)
        DES.Mode = CipherMode.ECB
        Dim Buffer As Byte() = Convert.FromBase64String(encryptedString)
        Return ASCIIEncoding.ASCII.GetString(DES.CreateDecryptor().TransformFinalBlock(Buffer, 0, Buffer.Length))
    End Function

#End Region

    ''' <summary>
    ''' Paired by index with mnew: ENcodeMark replaces each entry here with the mnew entry at the
    ''' same index, and DEcodeMark does the reverse. Both loops run to UBound(mnew), so this array
    ''' needs at least as many entries. Replacements run in index order over the whole string, so
    ''' moving or inserting an entry changes how existing stored text is read.
    ''' </summary>
    Dim mold() As String = {"Ŋ", "Ū", "Ţ", "Ũ", "Ń", "Ş", "ƙ", "Ʊ", "Ʃ", "Ƒ", "Ɔ", "Ɗ", _
                        "Ą", "Ö", "ß", "¤", "¢", "±", "¶", "¥", "§", "«", "¿", "»", "Ğ", "Ĥ", _
                        "Ŋ", "Ū", "Ţ", "Ũ", "Ń", "Ş", "ƙ", "Ʊ", "Ʃ", "Ƒ", "Ɔ", "Ɗ", _
                        "Ą", "Ö", "ß", "¤", "¢", "±", "¶", "¥", "§", "«", "¿", "»", "Ğ", "Ĥ", _
                        "Ĵ", "ĵ", "Ŕ", "Ŧ", "Ǝ", "Ɨ", "Ƃ", "Ƌ", "ƍ", "ƕ", "ƨ", "đ", "Ø", _
                        "©", "®", "ʠ", "₹", "⋆", "ƒ", "µ", "₨", "€", "∆", "∏", "∞", "≈", "◊", _
                        "ﬁ", "‰", "£", "π", "Œ", "Ł", "Ÿ", "×", "ð", "Ð", "Ä", "Þ", "ñ", "õ", _
                        "œ", "š", "ž", "ý", "ó", "ò", "ù", "û", "Á", "Á", "È", "É", "Ê", "Î", _
                            "ã", "á", "â", "Ú", "Û", "Ü", "Ý", "å", "ü", "÷", "ÿ", "ë", "Ž", "ą", _
                        "Ć", "č", "Č", "ċ", "è", "é", "ê"}
    ''' <summary>
    ''' Queries are written in the stored form produced from this array, so any change to either
    ''' array changes both what a search looks for and how the database's text is shown.
    ''' </summary>
    Dim mnew() As String = {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", _
                            "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", _
                            "a", "b", "c", "d", "e", "f", "g", "h", "i", "j", "k", "l", "m", "n", _
                            "o", "p", "q", "r", "s", "t", "u", "v", "w", "x", "y", "z", "-", ".", _
                            "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "අ", "ඉ", "උ", "ර", _
                            "ග", "ව", "ට", "ක", "ත", "ල", "ය", "ම", "ප", "එ", "ඔ", "ද", "ඩ", "හ", _
                            "න", "ස", "ච", "බ", "ළ", "ෂ", "ඝ", "ඳ", "ඇ", "භ", "ණ", "ඛ", _
                  vbTab & "ආ", "ධ", "ජ", "ඟ", "ඬ", "ශ", "ථ", "්", "්", "ා", "ු", "ූ", "ෑ", "ේ", "ෙ", "ි", _
                            "ැ", "ො", "ං", "ෝ", "ී", "ෘ", "ඵ", "ෞ", "ඹ", "ෛ", "ඥ", "ඖ", "ඨ", "ඕ", "ඡ", "ඈ", "ඒ", "ඤ"}
    ' The update account comes from the program's settings (appSettings), not from the binary.
    Protected uUploadMail As String = System.Configuration.ConfigurationManager.AppSettings("UpdateMail")
    ''' <summary>
    ''' Read from the appSettings key UpdateMailPassword, and Nothing when the key is absent.
    ''' sendmail passes this and uUploadMail as the SMTP credentials.
    ''' </summary>
    Protected uUploadMailpw As String = System.Configuration.ConfigurationManager.AppSettings("UpdateMailPassword")

    ''' <summary>
    ''' Construction copies the databases and writes user environment values through
    ''' GetOSArchitecture, so creating an instance touches the file system and the registry before
    ''' any other member runs.
    ''' </summary>
    Public Sub New()
        GetOSArchitecture()
    End Sub

    ''' <summary>
    ''' Besides the database copy, writes the user environment values ZALVINIA and TSSx86 under
    ''' HKEY_CURRENT_USER\Environment. Only when WMI reports "64-Bit" does TSSx86 get
    ''' ManufacturePathx86. Any other text, an empty value or a WMI error writes ManufacturePath to
    ''' both. Processes started afterwards read these values; the running process's environment does
    ''' not change.
    ''' </summary>
    Public Sub GetOSArchitecture()
        ' Must run before any LoadDataBase call: it turns SystemDataBase from a file name into the
        ' full path of the fresh copy.
        SystemDataBase = AddUserAppData()
        isElevated = True
        Dim mClass As ManagementClass
        Dim osArch As String
        Dim mObject As ManagementObject
        Dim mProperty As PropertyData
        Try
            mClass = Nothing
            ' This value stands when no instance reports an OSArchitecture property.
            osArch = "32-Bit"
            mClass = New ManagementClass("Win32_OperatingSystem")
            ' Exit For leaves only the property loop, so every returned instance is still visited
            ' and the last one to report the property decides the value.
            For Each mObject In mClass.GetInstances()
                For Each mProperty In mObject.Properties
                    If mProperty.Name = "OSArchitecture" Then
                        osArch = mProperty.Value.ToString
                        Exit For
                    End If
                Next
            Next
            If osArch = "" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Environment", "ZALVINIA", ManufacturePath, RegistryValueKind.String)
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Environment", "TSSx86", ManufacturePath, RegistryValueKind.String)
            ElseIf osArch = "64-Bit" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Environment", "ZALVINIA", ManufacturePath, RegistryValueKind.String)
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Environment", "TSSx86", ManufacturePathx86, RegistryValueKind.String)
            ElseIf osArch = "32-Bit" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Environment", "ZALVINIA", ManufacturePath, RegistryValueKind.String)
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Environment", "TSSx86", ManufacturePath, RegistryValueKind.String)
            Else
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Environment", "ZALVINIA", ManufacturePath, RegistryValueKind.String)
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Environment", "TSSx86", ManufacturePath, RegistryValueKind.String)
            End If
        Catch ex As Exception
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Environment", "ZALVINIA", ManufacturePath, RegistryValueKind.String)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Environment", "TSSx86", ManufacturePath, RegistryValueKind.String)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds CNu for the path in AppUserDB and opens it with the user password. Each user-table
    ''' method pairs this with UserCloseHandle.
    ''' </summary>
    Public Sub UserLoadDataBase()
        Dim CnStr As String = String.Format("data source={0};", AppUserDB)
        CNu = New SQLiteConnection(CnStr)
        CNu.SetPassword(UserDataBasePassword)
        If CNu.State = ConnectionState.Closed Then CNu.Open()
    End Sub
    ''' <summary>
    ''' Closes CNu if it is open and disposes it. CNu needs UserLoadDataBase again before its next
    ''' use.
    ''' </summary>
    Public Sub UserCloseHandle()
        If CNu.State = ConnectionState.Open Then CNu.Close()
        CNu.Dispose()
    End Sub

    ''' <summary>
    ''' Turns stored database text into display text, the inverse of DEcodeMark. For languages other
    ''' than French, German, Italian and Spanish it first maps the character table back. It then
    ''' lowercases everything and turns the markers &lt;j&gt; &lt;k&gt; &lt;l&gt; &lt;m&gt;
    ''' &lt;n&gt; &lt;d&gt; back into ' ( ) - , and a period. The lowercasing means a round trip
    ''' loses capital letters.
    ''' </summary>
    Public Function ENcodeMark(ByVal DicEn As String, ByVal nlan As nlanguages) As String
        Dim iSino As Integer = 0
        ' The four If blocks send French, German, Italian and Spanish straight to trying1, past
        ' the character table.
        If nlan <> nlanguages.French Then
        Else
            GoTo trying1
        End If
        If nlan <> nlanguages.German Then
        Else
            GoTo trying1
        End If
        If nlan <> nlanguages.Italian Then
        Else
            GoTo trying1
        End If
        If nlan <> nlanguages.Spanish Then
        Else
            GoTo trying1
        End If
        iSino = 0
        For iSino = 0 To UBound(mnew)
            DicEn = DicEn.Replace(mold(iSino), mnew(iSino))
        Next
trying1:
        ' Lowercasing comes before the marker step, so markers stored in capitals, such as <J>,
        ' are recognised too.
        DicEn = LCase(DicEn)
        iSino = 0
        ' Each pass replaces every occurrence of the first marker kind still present, so at most
        ' six passes do any work. The bound is fixed at the length when the loop starts, and a
        ' string holding k marker kinds has at least 3k characters, so there are enough passes.
        ' "rock<m>n<m>roll" becomes "rock-n-roll" in one pass.
        For iSino = 0 To DicEn.Length - 1
            If DicEn.Contains("<j>") = True Then
                DicEn = DicEn.Replace("<j>", "'")
            ElseIf DicEn.Contains("<k>") = True Then
                DicEn = DicEn.Replace("<k>", "(")
            ElseIf DicEn.Contains("<l>") = True Then
                DicEn = DicEn.Replace("<l>", ")")
            ElseIf DicEn.Contains("<m>") = True Then
                DicEn = DicEn.Replace("<m>", "-")
            ElseIf DicEn.Contains("<n>") = True Then
                DicEn = DicEn.Replace("<n>", ",")
            ElseIf DicEn.Contains("<d>") = True Then
                DicEn = DicEn.Replace("<d>", ".")
            Else
            End If
        Next
        Return DicEn
    End Function
    ''' <summary>
    ''' Turns user text into the stored form used in queries. First ' ( ) - , and a period become
    ''' &lt;j&gt; &lt;k&gt; &lt;l&gt; &lt;m&gt; &lt;n&gt; &lt;d&gt;; then, except for French,
    ''' German, Italian and Spanish, each mnew entry is replaced with its mold entry. The steps run
    ''' in the opposite order to ENcodeMark, so marker text passes through the table and is restored
    ''' before ENcodeMark reads the markers. No lowercasing happens here.
    ''' </summary>
    Public Function DEcodeMark(ByVal nStr As String, ByVal nlan As nlanguages) As String

        Dim iSino As Integer = 0

        ' Same one-kind-per-pass loop as in ENcodeMark: "rock-n-roll" becomes "rock<m>n<m>roll".
        ' The replacement text contains none of the six characters, so a marker is never rewritten
        ' by a later pass.
        For iSino = 0 To nStr.Length - 1
            If nStr.Contains("'") = True Then
                nStr = nStr.Replace("'", "<j>")
            ElseIf nStr.Contains("(") = True Then
                nStr = nStr.Replace("(", "<k>")
            ElseIf nStr.Contains(")") = True Then
                nStr = nStr.Replace(")", "<l>")
            ElseIf nStr.Contains("-") = True Then
                nStr = nStr.Replace("-", "<m>")
            ElseIf nStr.Contains(",") = True Then
                nStr = nStr.Replace(",", "<n>")
            ElseIf nStr.Contains(".") = True Then
                nStr = nStr.Replace(".", "<d>")
            Else
            End If
        Next

        If nlan <> nlanguages.French Then
        Else
            GoTo trying1
        End If
        If nlan <> nlanguages.German Then
        Else
            GoTo trying1
        End If
        If nlan <> nlanguages.Italian Then
        Else
            GoTo trying1
        End If
        If nlan <> nlanguages.Spanish Then
        Else
            GoTo trying1
        End If

        iSino = 0
        ' Replacements run in index order over the whole string, so text produced by an earlier
        ' entry can be replaced again by a later one.
        For iSino = 0 To UBound(mnew)
            nStr = nStr.Replace(mnew(iSino), mold(iSino))
        Next
trying1:
        Return nStr

    End Function

    ''' <summary>
    ''' Formats a number as percent text and keeps at most two decimal digits by cutting, not
    ''' rounding: 33.3333 gives "33.33%", 12.5 gives "12.5%" and 50 gives "50%". It looks for a
    ''' period in the number's text, so where the current culture writes a comma, the full-precision
    ''' text comes back with "%" appended.
    ''' </summary>
    Public Function toPercent(ByVal nValue As Double) As String
        Dim tList() As String
        Dim mMax, Minnum As Integer
        If nValue.ToString.Contains(".") = True Then
            Dim tash As Char() = {"."}


            Minnum = nValue.ToString.Length
            tList = nValue.ToString.Split(tash)
            mMax = tList(1).Length
            If mMax > 2 Then
                ' Keeps the first two characters after the period.
                Return tList(0) & "." & tList(1).Remove(2, tList(1).Length - 2) & "%"
            Else
                Return tList(0) & "." & tList(1).Remove(mMax, tList(1).Length - mMax) & "%"
            End If
        Else
            Return nValue & "%"
        End If
    End Function
    ''' <summary>
    ''' Mails the contents of tblNewword and tblEditWord to email from the account in uUploadMail,
    ''' as plain text with one "type | word | meaning" entry per row, then empties both tables. The
    ''' deletes follow Send inside the Try, so they run only after a successful send; a send failure
    ''' keeps the rows and is swallowed. The tables are read before the Try, so a database error
    ''' there reaches the caller.
    ''' </summary>
    Public Sub sendmail(ByVal email As String)
        Call UserLoadDataBase()
        Dim sed As String
        Dim mCmd As SQLiteCommand
        Dim nPar As SQLiteDataAdapter
        Dim nDs As DataSet
        Dim nNewCount, mCount As Integer
        nNewCount = 0
        mCount = 0


        nDs = New DataSet
        mCmd = New SQLiteCommand("SELECT * FROM tblNewword;", CNu)
        nPar = New SQLiteDataAdapter
        nPar.SelectCommand = mCmd
        nDs.Clear()
        nPar.Fill(nDs)
        nNewCount = nDs.Tables(0).Rows.Count
        sed = "New Words -------------" & vbCrLf
        If nNewCount > 0 Then
            With nDs
                For mCount = 0 To nNewCount - 1
                    ' Each entry is type, word and meaning separated by " | ", followed directly
                    ' by a dashed line and a line break.
                    sed = sed & .Tables(0).Rows(mCount).Item("nType").ToString & " | "
                    sed = sed & .Tables(0).Rows(mCount).Item("nWord").ToString & " | "
                    sed = sed & .Tables(0).Rows(mCount).Item("nMeaning").ToString
                    sed = sed & "-------------" & vbCrLf
                Next
            End With
        End If
        sed = sed & "-------------New Words" & vbCrLf
        nPar.Dispose()
        nDs.Dispose()
        mCmd.Dispose()

        mCmd = New SQLiteCommand("SELECT * FROM tblEditWord;", CNu)
        nPar = New SQLiteDataAdapter
        nPar.SelectCommand = mCmd
        nDs.Clear()
        nPar.Fill(nDs)
        nNewCount = nDs.Tables(0).Rows.Count
        sed = sed & "Edit Words -------------" & vbCrLf

        If nNewCount > 0 Then
            With nDs
                For mCount = 0 To nNewCount - 1
                    sed = sed & .Tables(0).Rows(mCount).Item("nType").ToString & " | "
                    sed = sed & .Tables(0).Rows(mCount).Item("nWord").ToString & " | "
                    sed = sed & .Tables(0).Rows(mCount).Item("nMeaning").ToString
                    sed = sed & "-------------" & vbCrLf
                Next
            End With
        End If
        sed = sed & "-------------Edit Words" & vbCrLf
        nPar.Dispose()
        nDs.Dispose()
        mCmd.Dispose()
        Try

            Dim mSmtp As System.Net.Mail.SmtpClient
            Dim cred As System.Net.NetworkCredential

            mSmtp = New System.Net.Mail.SmtpClient
            cred = New System.Net.NetworkCredential(uUploadMail, uUploadMailpw)
            mSmtp.Credentials = cred
            ' Port and host are fixed here; the credentials come from appSettings.
            mSmtp.Port = 25
            mSmtp.Host = "gmail.com"
            ' The subject is fixed text followed by the current date and time.
            mSmtp.Send(uUploadMail, email, "Alvodor Offine Update" & Now, sed)


            Dim nCmd As SQLiteCommand

            nCmd = New SQLiteCommand("DELETE FROM tblNewword;", CNu)
            nCmd.ExecuteNonQuery()
            nCmd.Dispose()

            nCmd = New SQLiteCommand("DELETE FROM tblEditWord;", CNu)
            nCmd.ExecuteNonQuery()
            nCmd.Dispose()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Converts punctuation in the listed columns to the marker form that DEcodeMark produces. It
    ''' reads all rows of Arabic_English and, for each column in mTables1 and each row, replaces ' (
    ''' ) - , and a period with &lt;j&gt; &lt;k&gt; &lt;l&gt; &lt;m&gt; &lt;n&gt; &lt;d&gt;. Changed
    ''' values are written with an UPDATE on English_Arabic that matches rows whose column still
    ''' holds the original text. Converted values contain none of those characters, so a second run
    ''' changes nothing.
    ''' </summary>
    Public Sub addPrefix()


        LoadDataBase()

        ' Row 0 adds the Arabic column to the category columns. The second entry of each row is
        ' not read here.
        Dim mTables1(,) As String = {{"Arabic", "eng"}, {"Noun", "n. "}, {"Conjunction", "Con. "}, {"Adjective", "Adj. "}, {"Verb", "v. "}, _
                                {"Accounting", "Acc. "}, {"Preposition", "Pre. "}, {"Aesthetic", "Aes. "}, {"ArtsCrafts", "Art. "}, _
                                {"Pronoun", "Pro. "}, {"Botany", "Bot. "}, {"Chemistry", "Che. "}, {"CivilMechanical", "Civ. "}, _
                                {"Economics", "Eco. "}, {"Electrical", "Ele. "}, {"Geography", "Geo. "}, {"IT", "IT. "}, {"Law", "Law. "}, _
                                {"Logic", "Log. "}, {"Mathematics", "Mat. "}, {"Medicine", "Med. "}, {"Management", "Man. "}, {"Physics", "Phy. "}, {"Psychology", "Psy. "}, _
                                {"Sociology", "Soc. "}, {"Statistics", "Sta. "}, {"Surveying", "Sur. "}, {"WeavingPottery", "Wea. "}, {"Other", "Oth. "}, _
                                {"Abbreviate", "Abb. "}, {"Adverb", "Adv. "}, {"communicative", "Comm. "}, {"idiom", "idiom. "}, {"Prefix", "Pref. "}, _
                                {"a", "a. "}, {"vt", "vt. "}, {"l", "l. "}, {"fr", "fr. "}, {"ph", "ph. "}, {"ex", "ex. "}}
        ' Same pairs and order as the first step of DEcodeMark: "self-made" becomes "self<m>made".
        Dim mTables(,) As String = {{"'", "<j>"}, {"(", "<k>"}, {")", "<l>"}, {"-", "<m>"}, {",", "<n>"}, {".", "<d>"}}
        Dim mFindWord, mQuery As String
        mFindWord = ""

        Dim nCmd As SQLiteCommand
        Dim nParss As SQLiteDataAdapter
        Dim nDs As DataSet
        Dim lis As ListViewItem
        Dim mCounter As Integer
        Dim i, ua As Integer
        Dim mcolumm() As String
        nCmd = New SQLiteCommand
        nParss = New SQLiteDataAdapter
        nDs = New DataSet
        nCmd.CommandText = "SELECT * FROM Arabic_English;"
        nCmd.Connection = CN
        nParss.SelectCommand = nCmd
        nDs.Clear()
        nParss.Fill(nDs)
        Dim ix, mn As Integer
        Dim mstr, nstr As String
        Dim isOK As Boolean
        If nDs.Tables(0).Rows.Count > 0 Then
            With nDs
                For ix = 0 To UBound(mTables1)
                    For mn = 0 To .Tables(0).Rows.Count - 1
                        mstr = nDs.Tables(0).Rows(mn).Item(mTables1(ix, 0)).ToString
                        nstr = nDs.Tables(0).Rows(mn).Item(mTables1(ix, 0)).ToString
                        isOK = False

                        ' One pass over the six pairs. Each Replace changes every occurrence, and
                        ' isOK records whether anything changed so that unchanged cells are not
                        ' written.
                        For p As Integer = 0 To UBound(mTables)
                            If nstr.Contains(mTables(p, 0)) = True Then
                                nstr = nstr.Replace(mTables(p, 0), mTables(p, 1))
                                isOK = True
                            End If
                        Next
                        If isOK = True Then
                            Try
                                ' Column names are joined into the SQL text; the old and new
                                ' values go in as parameters.
                                Dim nCt As String = "UPDATE English_Arabic SET " & mTables1(ix, 0) & "=@nstr WHERE " & mTables1(ix, 0) & "=@mstr;"
                                Dim nC As New SQLiteCommand(nCt)
                                nC.Connection = CN
                                nC.Parameters.AddWithValue("@nstr", nstr)
                                nC.Parameters.AddWithValue("@mstr", mstr)
                                nC.ExecuteNonQuery()
                                nC.Dispose()
                            Catch ex As Exception
                                ' A failed UPDATE shows the column and the new text in a message
                                ' box, and the loop continues with the next row.
                                MsgBox(mTables1(ix, 0) & " " & nstr)
                            End Try
                        End If
                    Next
                Next
            End With
        End If

    End Sub

End Class
