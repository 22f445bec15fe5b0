Option Explicit On

Imports System.Data
Imports System.Data.Common
Imports System.Data.SQLite
Imports System.Text
Imports System.Windows.Forms

Imports System.Security
Imports System.Security.Cryptography

Partial Public Class SearchEngine

#Region " Properties "

    'Sinhala - English Autocomplete

    'English - Sinhala Autocomplete

#End Region

#Region " Private methods "

    ''' <summary>
    ''' Maps a name by exact, case-sensitive match; English and any unmatched text, such as
    ''' "sinhala" in lower case, give Sinhala.
    ''' </summary>
    Public Function FastFinLanguage(ByVal strLang As String) As SearchEngine.nlanguages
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
            Case "Italian"
                Return nlanguages.Italian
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
    ''' Fills the fourteen per-language autocomplete collections with every distinct non-null
    ''' headword from each Language_English table, one query per table on CN between LoadDataBase
    ''' and CloseHandle. Entries are only added, never cleared, so a second call adds every word
    ''' again.
    ''' </summary>
    Public Sub AddAppend()
        'Drop the Sinhala text into the arraylist
        LoadDataBase()

        ' Each row pairs a column name (0) with its table (1); the loop index also picks the
        ' collection in the Select Case below, so row order must match cases 0 to 13.
        Dim nSqlalltext(13, 1) As String
        nSqlalltext(0, 0) = "Arabic"
        nSqlalltext(0, 1) = "Arabic_English"
        nSqlalltext(1, 0) = "Chinese"
        nSqlalltext(1, 1) = "Chinese_English"
        nSqlalltext(2, 0) = "French"
        nSqlalltext(2, 1) = "French_English"
        nSqlalltext(3, 0) = "German"
        nSqlalltext(3, 1) = "German_English"
        nSqlalltext(4, 0) = "Hindi"
        nSqlalltext(4, 1) = "Hindi_English"
        nSqlalltext(5, 0) = "Indonesian"
        nSqlalltext(5, 1) = "Indonesian_English"
        nSqlalltext(6, 0) = "Italian"
        nSqlalltext(6, 1) = "Italian_English"
        nSqlalltext(7, 0) = "Japanese"
        nSqlalltext(7, 1) = "Japanese_English"
        nSqlalltext(8, 0) = "Korean"
        nSqlalltext(8, 1) = "Korean_English"
        ' Upper-case SINHALA still matches the column, since SQLite column names ignore case.
        nSqlalltext(9, 0) = "SINHALA"
        nSqlalltext(9, 1) = "Sinhala_English"
        nSqlalltext(10, 0) = "Spanish"
        nSqlalltext(10, 1) = "Spanish_English"
        nSqlalltext(11, 0) = "Tamil"
        nSqlalltext(11, 1) = "Tamil_English"
        nSqlalltext(12, 0) = "Telugu"
        nSqlalltext(12, 1) = "Telugu_English"
        nSqlalltext(13, 0) = "Urdu"
        nSqlalltext(13, 1) = "Urdu_English"

        Dim nsql As String = ""
        Dim SqlCom As SQLiteCommand
        Dim SqlDa As SQLiteDataAdapter
        Dim Ds As DataSet

        Dim Ri As Integer
        Dim nDic() As String

        ' The bound 13 must equal the array's upper bound and the last Select Case.
        For Ri = 0 To 13

            'Reset values

            nDic = New String() {"SELECT distinct ", nSqlalltext(Ri, 0), " FROM (", nSqlalltext(Ri, 1), ") where ", nSqlalltext(Ri, 0), " is not null"}
            ' Row 0 gives "SELECT distinct Arabic FROM (Arabic_English) where Arabic is not null".
            nsql = String.Concat(nDic)

            SqlCom = New SQLiteCommand
            SqlDa = New SQLiteDataAdapter
            Ds = New DataSet

            SqlCom.CommandText = nsql
            SqlCom.Connection = CN
            SqlDa.SelectCommand = SqlCom

            Ds.Clear()
            ' Fill puts the result in Tables(0); the query drops nulls, so CStr below never meets
            ' DBNull.
            SqlDa.Fill(Ds)

            Dim X As Integer = 0

            For X = 0 To Ds.Tables(0).Rows.Count - 1

                Select Case Ri
                    Case 0
                        ' Each word passes through ENcodeMark with its language before it is
                        ' added.
                        colArabic.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.Arabic))
                    Case 1
                        colChinese.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.Chinese))
                    Case 2
                        colFrench.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.French))
                    Case 3
                        colGerman.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.German))
                    Case 4
                        colHindi.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.Hindi))
                    Case 5
                        colIndonesian.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.Indonesian))
                    Case 6
                        colItalian.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.Italian))
                    Case 7
                        colJapanese.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.Japanese))
                    Case 8
                        colKorean.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.Korean))
                    Case 9
                        colSINHALA.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.Sinhala))
                    Case 10
                        colSpanish.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.Spanish))
                    Case 11
                        colTamil.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.Tamil))
                    Case 12
                        colTelugu.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.Telugu))
                    Case 13
                        colUrdu.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.Urdu))
                End Select

            Next X

            'Reset values
            SqlCom.Dispose()
            SqlDa.Dispose()
            Ds.Dispose()

        Next Ri

        ' The connection is closed only after all fourteen queries.
        CloseHandle()

    End Sub

    ''' <summary>
    ''' Same pass as AddAppend in the other direction: every row reads the ENGLISH column of an
    ''' English_Language table, and the collection picked by index is named after the other
    ''' language, so English suggestions depend on the second language chosen. ENcodeMark is called
    ''' with that paired language, not English.
    ''' </summary>
    Public Sub AddAppendEng()
        'Drop the Sinhala text into the arraylist
        LoadDataBase()

        Dim nSqlalltext(13, 1) As String
        nSqlalltext(0, 0) = "ENGLISH"
        nSqlalltext(0, 1) = "English_Arabic"
        nSqlalltext(1, 0) = "ENGLISH"
        nSqlalltext(1, 1) = "English_Chinese"
        nSqlalltext(2, 0) = "ENGLISH"
        nSqlalltext(2, 1) = "English_French"
        nSqlalltext(3, 0) = "ENGLISH"
        nSqlalltext(3, 1) = "English_German"
        nSqlalltext(4, 0) = "ENGLISH"
        nSqlalltext(4, 1) = "English_Hindi"
        nSqlalltext(5, 0) = "ENGLISH"
        nSqlalltext(5, 1) = "English_Indonesian"
        nSqlalltext(6, 0) = "ENGLISH"
        nSqlalltext(6, 1) = "English_Italian"
        nSqlalltext(7, 0) = "ENGLISH"
        nSqlalltext(7, 1) = "English_Japanese"
        nSqlalltext(8, 0) = "ENGLISH"
        nSqlalltext(8, 1) = "English_Korean"
        nSqlalltext(9, 0) = "ENGLISH"
        nSqlalltext(9, 1) = "English_Sinhala"
        nSqlalltext(10, 0) = "ENGLISH"
        nSqlalltext(10, 1) = "English_Spanish"
        nSqlalltext(11, 0) = "ENGLISH"
        nSqlalltext(11, 1) = "English_Tamil"
        nSqlalltext(12, 0) = "ENGLISH"
        nSqlalltext(12, 1) = "English_Telugu"
        nSqlalltext(13, 0) = "ENGLISH"
        nSqlalltext(13, 1) = "English_Urdu"

        Dim nsql As String = ""
        Dim SqlCom As SQLiteCommand
        Dim SqlDa As SQLiteDataAdapter
        Dim Ds As DataSet

        Dim Ri As Integer
        Dim nDic() As String

        For Ri = 0 To 13

            'Reset values
            nDic = New String() {"SELECT distinct ", nSqlalltext(Ri, 0), " FROM (", nSqlalltext(Ri, 1), ") where ", nSqlalltext(Ri, 0), " is not null"}
            ' Row 0 gives "SELECT distinct ENGLISH FROM (English_Arabic) where ENGLISH is not
            ' null".
            nsql = String.Concat(nDic)

            SqlCom = New SQLiteCommand
            SqlDa = New SQLiteDataAdapter
            Ds = New DataSet

            SqlCom.CommandText = nsql
            SqlCom.Connection = CN
            SqlDa.SelectCommand = SqlCom

            Ds.Clear()
            SqlDa.Fill(Ds)

            Dim X As Integer = 0

            For X = 0 To Ds.Tables(0).Rows.Count - 1

                Select Case Ri
                    Case 0
                        colArabicEng.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.Arabic))
                    Case 1
                        colChineseEng.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.Chinese))
                    Case 2
                        colFrenchEng.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.French))
                    Case 3
                        colGermanEng.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.German))
                    Case 4
                        colHindiEng.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.Hindi))
                    Case 5
                        colIndonesianEng.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.Indonesian))
                    Case 6
                        colItalianEng.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.Italian))
                    Case 7
                        colJapaneseEng.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.Japanese))
                    Case 8
                        colKoreanEng.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.Korean))
                    Case 9
                        colSINHALAEng.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.Sinhala))
                    Case 10
                        colSpanishEng.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.Spanish))
                    Case 11
                        colTamilEng.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.Tamil))
                    Case 12
                        colTeluguEng.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.Telugu))
                    Case 13
                        colUrduEng.Add(ENcodeMark(CStr(Ds.Tables(0).Rows(X).Item(0)), nlanguages.Urdu))
                End Select

            Next X

            'Reset values
            SqlCom.Dispose()
            SqlDa.Dispose()
            Ds.Dispose()

        Next Ri

        CloseHandle()

    End Sub

    Public Sub LoadAppendList(ByVal srcTextBox As TextBox, ByVal nLang As nlanguages, ByVal nSearchLang As nlanguages)
        ' Any exception while choosing or attaching the list is swallowed with no report.
        Try
            'Learn the Sinhala, English, Code, Engine
            Dim col As New AutoCompleteStringCollection()

            ' The first language picks the collection; for English the second language picks which
            ' English list is used, so English to Tamil uses colTamilEng.
            Select Case nLang
                Case nlanguages.Arabic
                    col = colArabic
                Case nlanguages.Chinese
                    col = colChinese
                Case nlanguages.English
                    'English search word
                    Select Case nSearchLang
                        Case nlanguages.Arabic
                            col = colArabicEng
                        Case nlanguages.Chinese
                            col = colChineseEng
                        ' English to English has no collection, so the new empty one is attached;
                        ' any value without a case does the same.
                        Case nlanguages.English
                        Case nlanguages.French
                            col = colFrenchEng
                        Case nlanguages.German
                            col = colGermanEng
                        Case nlanguages.Hindi
                            col = colHindiEng
                        Case nlanguages.Indonesian
                            col = colIndonesianEng
                        Case nlanguages.Italian
                            col = colItalianEng
                        Case nlanguages.Japanese
                            col = colJapaneseEng
                        Case nlanguages.Korean
                            col = colKoreanEng
                        Case nlanguages.Sinhala
                            col = colSINHALAEng
                        Case nlanguages.Spanish
                            col = colSpanishEng
                        Case nlanguages.Tamil
                            col = colTamilEng
                        Case nlanguages.Telugu
                            col = colTeluguEng
                        Case nlanguages.Urdu
                            col = colUrduEng
                    End Select
                Case nlanguages.French
                    col = colFrench
                Case nlanguages.German
                    col = colGerman
                Case nlanguages.Hindi
                    col = colHindi
                Case nlanguages.Indonesian
                    col = colIndonesian
                Case nlanguages.Italian
                    col = colItalian
                Case nlanguages.Japanese
                    col = colJapanese
                Case nlanguages.Korean
                    col = colKorean
                Case nlanguages.Sinhala
                    col = colSINHALA
                Case nlanguages.Spanish
                    col = colSpanish
                Case nlanguages.Tamil
                    col = colTamil
                Case nlanguages.Telugu
                    col = colTelugu
                Case nlanguages.Urdu
                    col = colUrdu
            End Select

            'Assign the filled collection to the smart textbox
            srcTextBox.AutoCompleteSource = AutoCompleteSource.CustomSource
            srcTextBox.AutoCompleteCustomSource = col
            ' Suggest mode shows the matches in a drop-down without filling the box.
            srcTextBox.AutoCompleteMode = AutoCompleteMode.Suggest

        Catch ex As Exception
        End Try

    End Sub

#End Region

#Region " Clip text searching "

    ''' <summary>
    ''' Looks the word up by prefix in one dictionary table and fills eg_Clip with the headword, the
    ''' meanings and a sentence to read aloud, returning True when a row is found. mClipCount limits
    ''' the passes when nothing matches: an empty result calls the method again, each query adds 1,
    ''' and when the count reaches 2 the Else branch resets it and returns False. From 0 that is at
    ''' most two queries.
    ''' </summary>
    Public Function GetClipWord(ByVal word As String, ByVal nlayer As nlanguages, ByVal toEnglish As Boolean) As Boolean

        ' Empty text and text SqlError flags are rejected before any query; And evaluates both
        ' sides, so SqlError runs even on empty text.
        If word <> "" And SqlError(word.Trim) = False Then

            ' The word passes through DEcodeMark before the query; stored values pass through
            ' ENcodeMark on the way out.
            word = DEcodeMark(word.Trim, nlayer)

            ' Cleared so meanings from a previous look-up are not appended to.
            eg_Clip.nFirstTExt = ""

            ' Above 2 the counter is reset and the look-up gives up.
            If mClipCount > 2 Then
                mClipCount = 0
                Return False
            End If

            If mClipCount < 2 Then

                LoadDataBase()

                ' The typed word is kept at first; it is replaced by the stored headword when a
                ' row is found.
                eg_Clip.nClipText = word.Trim

                Dim nsql As String = ""
                Dim SqlCom As New SQLiteCommand
                Dim SqlDa As New SQLiteDataAdapter
                Dim Ds As New DataSet

                ' ENGLISH is the headword column read back when toEnglish is True; each Else
                ' branch switches it to the other language's column.
                Dim nWordColumn As String = "ENGLISH"

                Select Case nlayer
                    Case nlanguages.Arabic
                        If toEnglish = True Then
                            nsql = "SELECT * FROM (English_Arabic) Where (ENGLISH) LIKE @word;"
                        Else
                            nWordColumn = "Arabic"
                            nsql = "SELECT * FROM (Arabic_English) Where (Arabic) LIKE @word;"
                        End If
                        mClipCount += 1
                    Case nlanguages.Chinese
                        If toEnglish = True Then
                            nsql = "SELECT * FROM (English_Chinese) Where (ENGLISH) LIKE @word;"
                        Else
                            nWordColumn = "Chinese"
                            nsql = "SELECT * FROM (Chinese_English) Where (Chinese) LIKE @word;"
                        End If
                        mClipCount += 1
                    Case nlanguages.English
                        ' Text detected as English searches English_Sinhala when toEnglish is
                        ' True, as the clipboard timer passes it.
                        If toEnglish = True Then
                            nsql = "SELECT * FROM (English_Sinhala) Where (ENGLISH) LIKE @word;"
                        Else
                            nWordColumn = "Sinhala"
                            nsql = "SELECT * FROM (Sinhala_English) Where (SINHALA) LIKE @word;"
                        End If
                        mClipCount += 1
                    Case nlanguages.French
                        If toEnglish = True Then
                            nsql = "SELECT * FROM (English_French) Where (ENGLISH) LIKE @word;"
                        Else
                            nWordColumn = "French"
                            nsql = "SELECT * FROM (French_English) Where (French) LIKE @word;"
                        End If
                        mClipCount += 1
                    Case nlanguages.German
                        If toEnglish = True Then
                            nsql = "SELECT * FROM (English_German) Where (ENGLISH) LIKE @word;"
                        Else
                            nWordColumn = "German"
                            nsql = "SELECT * FROM (German_English) Where (German) LIKE @word;"
                        End If
                        mClipCount += 1
                    Case nlanguages.Hindi
                        If toEnglish = True Then
                            nsql = "SELECT * FROM (English_Hindi) Where (ENGLISH) LIKE @word;"
                        Else
                            nWordColumn = "Hindi"
                            nsql = "SELECT * FROM (Hindi_English) Where (Hindi) LIKE @word;"
                        End If
                        mClipCount += 1
                    Case nlanguages.Indonesian
                        If toEnglish = True Then
                            nsql = "SELECT * FROM (English_Indonesian) Where (ENGLISH) LIKE @word;"
                        Else
                            nWordColumn = "Indonesian"
                            nsql = "SELECT * FROM (Indonesian_English) Where (Indonesian) LIKE @word;"
                        End If
                        mClipCount += 1
                    Case nlanguages.Italian
                        If toEnglish = True Then
                            nsql = "SELECT * FROM (English_Italian) Where (ENGLISH) LIKE @word;"
                        Else
                            nWordColumn = "Italian"
                            nsql = "SELECT * FROM (Italian_English) Where (Italian) LIKE @word;"
                        End If
                        mClipCount += 1
                    Case nlanguages.Japanese
                        If toEnglish = True Then
                            nsql = "SELECT * FROM (English_Japanese) Where (ENGLISH) LIKE @word;"
                        Else
                            nWordColumn = "Japanese"
                            nsql = "SELECT * FROM (Japanese_English) Where (Japanese) LIKE @word;"
                        End If
                        mClipCount += 1
                    Case nlanguages.Korean
                        If toEnglish = True Then
                            nsql = "SELECT * FROM (English_Korean) Where (ENGLISH) LIKE @word;"
                        Else
                            nWordColumn = "Korean"
                            nsql = "SELECT * FROM (Korean_English) Where (Korean) LIKE @word;"
                        End If
                        mClipCount += 1
                    Case nlanguages.Sinhala
                        If toEnglish = True Then
                            nsql = "SELECT * FROM (English_Sinhala) Where (ENGLISH) LIKE @word;"
                        Else
                            nWordColumn = "SINHALA"
                            nsql = "SELECT * FROM (Sinhala_English) Where (SINHALA) LIKE @word;"
                        End If
                        mClipCount += 1
                    Case nlanguages.Spanish
                        If toEnglish = True Then
                            nsql = "SELECT * FROM (English_Spanish) Where (ENGLISH) LIKE @word;"
                        Else
                            nWordColumn = "Spanish"
                            nsql = "SELECT * FROM (Spanish_English) Where (Spanish) LIKE @word;"
                        End If
                        mClipCount += 1
                    Case nlanguages.Tamil
                        If toEnglish = True Then
                            nsql = "SELECT * FROM (English_Tamil) Where (ENGLISH) LIKE @word;"
                        Else
                            nWordColumn = "Tamil"
                            nsql = "SELECT * FROM (Tamil_English) Where (Tamil) LIKE @word;"
                        End If
                        mClipCount += 1
                    Case nlanguages.Telugu
                        If toEnglish = True Then
                            nsql = "SELECT * FROM (English_Telugu) Where (ENGLISH) LIKE @word;"
                        Else
                            nWordColumn = "Telugu"
                            nsql = "SELECT * FROM (Telugu_English) Where (Telugu) LIKE @word;"
                        End If
                        mClipCount += 1
                    Case nlanguages.Urdu
                        If toEnglish = True Then
                            nsql = "SELECT * FROM (English_Urdu) Where (ENGLISH) LIKE @word;"
                        Else
                            nWordColumn = "Urdu"
                            nsql = "SELECT * FROM (Urdu_English) Where (Urdu) LIKE @word;"
                        End If
                        mClipCount += 1
                End Select

                SqlCom.CommandText = nsql
                ' The value is the word plus %, so LIKE matches any entry starting with it: "book"
                ' finds "book" and "booking". Table names cannot be parameters, which is why each
                ' query is a fixed string above.
                SqlCom.Parameters.AddWithValue("@word", word.Trim & "%")
                SqlCom.Connection = CN
                SqlDa.SelectCommand = SqlCom

                Ds.Clear()
                SqlDa.Fill(Ds)

                Dim rc As Integer = 0

                ' rc is 1 whenever any row came back, so only the first matching row is read,
                ' however many there are.
                If Ds.Tables(0).Rows.Count > 0 Then
                    rc = 1
                ElseIf Ds.Tables(0).Rows.Count = 0 Then
                    rc = 0
                End If

                With Ds
                    If rc > 0 Then
                        For I As Integer = 0 To rc - 1

                            ' The headword is read from the column chosen above and encoded for
                            ' the language.
                            eg_Clip.nClipText = ENcodeMark(.Tables(0).Rows(I)(nWordColumn).ToString, nlayer)

                            Dim nAddress() As String
                            Dim nAddSinhala As String = ""
                            Dim X As Integer = 0
                            Dim nC As Integer = 0

                            ' DicTable rows pair a column name (0) with a label (1); each such
                            ' column of the row is split on " | " and each non-empty part is added
                            ' to nFirstTExt as label plus text, joined by ", ". A column holding
                            ' "run | sprint" with label L adds "Lrun, Lsprint".
                            For X = 0 To UBound(DicTable)

                                Dim nEng As String = DicTable(X, 0)
                                Dim nAdd As String = DicTable(X, 1)

                                ' Concatenating "" leaves the text unchanged, and -1 puts no limit
                                ' on the number of parts.
                                nAddress = Split(String.Concat(ENcodeMark(.Tables(0).Rows(I).Item(nEng).ToString, nlayer), ""), " | ", -1, CompareMethod.Text)

                                Dim xZ As Integer = 0

                                For xZ = 0 To UBound(nAddress)
                                    If nAddress(xZ) <> "" Then
                                        eg_Clip.nAddreInt = DicTable(X, 1)
                                        ' nC counts parts across all columns, so every part but
                                        ' the very first is preceded by ", ".
                                        If nC > 0 Then
                                            eg_Clip.nFirstTExt = eg_Clip.nFirstTExt & (", " & String.Concat(nAdd, nAddress(xZ)))
                                        Else
                                            eg_Clip.nFirstTExt = String.Concat(nAdd, nAddress(xZ))
                                        End If
                                        nC += 1

                                        ' Only the first part of a column sets nSubTextSpeaker, so
                                        ' after the loop it holds the first part of the last
                                        ' column whose first part is non-empty, then "subjective"
                                        ' and that column's DicTableDefini entry.
                                        If xZ = 0 Then
                                            eg_Clip.nSubTextSpeaker = String.Concat(nAddress(0), " " & "subjective" & " ", DicTableDefini(X, 0))
                                        End If
                                    End If
                                Next xZ
                            Next X

                        Next I

                        'Reset values
                        SqlCom.Dispose()
                        SqlDa.Dispose()
                        Ds.Dispose()

                        'Get clip text
                        Dim nMeaningLanguage As String = LCase(nWordColumn)
                        Dim nWordLanguage As String = nlayer.ToString
                        Dim nSpeakerText As String = CStr(eg_Clip.nClipText)
                        Dim nSpeakerSub_Text As String = eg_Clip.nSubTextSpeaker.ToString

                        ' With toEnglish the word is English and the meaning is in nlayer's
                        ' language; otherwise the word is in nlayer's language and the meaning in
                        ' English.
                        If toEnglish = True Then
                            nMeaningLanguage = LCase(nlayer.ToString)
                            nWordLanguage = "English"
                        Else
                            nMeaningLanguage = LCase("English")
                        End If

                        ' For toEnglish with nlayer Tamil and headword "book" this reads "Founded
                        ' word is book on english language, meaning is … from tamil".
                        eg_Clip.nSpeakerText = "Founded word is " & nSpeakerText & " on " & LCase(nWordLanguage) & " language, meaning is " & nSpeakerSub_Text & " from " & nMeaningLanguage

                    Else
                        'Clear inital value
                        eg_Clip.nFirstTExt = ""
                        ' No row: the same look-up runs again, counted by mClipCount until it
                        ' gives up.
                        Return GetClipWord(word.Trim, nlayer, toEnglish)
                    End If
                End With

                ' A found word resets the counter for the next look-up.
                mClipCount = 0

                Return True

            Else
                mClipCount = 0
                Return False
            End If

        Else
            Return False
        End If

    End Function

#End Region

#Region " DES Encrypt Decrypt "

    ''' <summary>
    ''' The text is turned into ASCII bytes before hashing, so each character outside ASCII becomes
    ''' "?" and different texts can give the same hash.
    ''' </summary>
    Public Shared Function MD5Hash(ByVal value As String) As Byte()
        Return MD5.ComputeHash(ASCIIEncoding.ASCII.GetBytes(value))
    End Function

    Public Shared Function Encrypt(ByVal stringToEncrypt As String, ByVal key As String) As String
        ' The key text is hashed and set on the shared DES object together with ECB mode; the
        ' text's ASCII bytes are then encrypted in one block call and returned as Base64.
        DES.Key = SearchEngine.MD5Hash(key)
        DES.Mode = CipherMode.ECB
        Dim buffer As Byte() = ASCIIEncoding.ASCII.GetBytes(stringToEncrypt)
        Return Convert.ToBase64String(DES.CreateEncryptor().TransformFinalBlock(buffer, 0, buffer.Length))
    End Function

    Public Shared Function Decrypt(ByVal encryptedString As String, ByVal key As String) As String
        ' Reverses Encrypt: the same hashed key and mode, Base64 decoded to bytes, decrypted, and
        ' read back as ASCII text.
        DES.Key = SearchEngine.MD5Hash(key)
        DES.Mode = CipherMode.ECB
        Dim buffer As Byte() = Convert.FromBase64String(encryptedString)
        Return ASCIIEncoding.ASCII.GetString(DES.CreateDecryptor().TransformFinalBlock(buffer, 0, buffer.Length))
    End Function

#End Region

End Class
