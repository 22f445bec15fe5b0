Imports System.Data.SQLite
Partial Public Class SearchEngine

    ''' <summary>
    ''' Returns the first translation found, as prefix plus text. It returns Nothing when the word
    ''' is empty, SqlError rejects it, nothing matches, or neither language is English. Unlike
    ''' FindSelectedWord, it never goes through English as a middle step.
    ''' </summary>
    Public Function GetMainWordSelected(ByVal word As String, ByVal nLang As nlanguages, ByVal nSearchLang As nlanguages) As String
        ' The commands, adapters and data sets are created new on every call. Only one set is used
        ' per call: the outer set when the source is English, and the inner set for any other
        ' source.
        Dim _outerCMD As New SQLiteCommand
        Dim _innerCMD As New SQLiteCommand
        Dim _outerDA As New SQLiteDataAdapter
        Dim _CMDDA As New SQLiteDataAdapter
        Dim _outerDS As New DataSet
        Dim _InnerDS As New DataSet
        ' _strSQL stays empty if the Select Case below matches none of its cases.
        Dim _strSQL As String = ""
        Dim _i As Short
        Dim _RecCounter As Integer
        Dim _RecNumber As Integer
        Dim _word As String
        Dim _mWord As String
        ' Asking for the source language itself is treated as a request for English.
        If nLang = nSearchLang Then
            ' nSearchLang is passed ByVal, so this change affects only this call. For example, an
            ' Arabic to Arabic request queries Arabic_English and returns an English meaning.
            nSearchLang = nlanguages.English
        End If
        ' And does not short-circuit, so SqlError also runs on an empty word.
        If word <> "" And Not SqlError(word.Trim) Then
            ' LoadDataBase runs only after the word has passed both checks, so an empty or
            ' rejected word leads to no query at all.
            LoadDataBase()
            ' The word is decoded with the target language only for French, German, Italian and
            ' Spanish. Every other target decodes with the source language.
            If nSearchLang = nlanguages.French Then
                ' The word is trimmed before decoding in every branch, so DEcodeMark never sees
                ' leading or trailing spaces.
                word = DEcodeMark(word.Trim, nSearchLang)
            ElseIf nSearchLang = nlanguages.German Then
                word = DEcodeMark(word.Trim, nSearchLang)
            ElseIf nSearchLang = nlanguages.Italian Then
                word = DEcodeMark(word.Trim, nSearchLang)
            ElseIf nSearchLang = nlanguages.Spanish Then
                word = DEcodeMark(word.Trim, nSearchLang)
            Else
                word = DEcodeMark(word.Trim, nLang)
            End If
            ' There are two paths. An English source reads English_<target> and matches the word
            ' in the ENGLISH column. Any other source reads <source>_English, and a result comes
            ' back only when the target is English.
            If nLang = nlanguages.English Then

                ' The cases differ only in the table name. The match is always on the ENGLISH
                ' column, so a word that appears only in a translation column is not found.
                Select Case nSearchLang
                    Case nlanguages.Arabic
                        ' LIKE without a wildcard matches the whole value and, by SQLite default,
                        ' ignores ASCII case. A % or _ inside the word still acts as a wildcard.
                        _strSQL = "SELECT * FROM (" & "English_Arabic" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                    Case nlanguages.Chinese
                        _strSQL = "SELECT * FROM (" & "English_Chinese" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                    Case nlanguages.French
                        _strSQL = "SELECT * FROM (" & "English_French" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                    Case nlanguages.German
                        _strSQL = "SELECT * FROM (" & "English_German" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                    Case nlanguages.Hindi
                        _strSQL = "SELECT * FROM (" & "English_Hindi" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                    Case nlanguages.Indonesian
                        _strSQL = "SELECT * FROM (" & "English_Indonesian" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                    Case nlanguages.Italian
                        _strSQL = "SELECT * FROM (" & "English_Italian" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                    Case nlanguages.Japanese
                        _strSQL = "SELECT * FROM (" & "English_Japanese" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                    Case nlanguages.Korean
                        _strSQL = "SELECT * FROM (" & "English_Korean" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                    Case nlanguages.Sinhala
                        _strSQL = "SELECT * FROM (" & "English_Sinhala" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word"
                    Case nlanguages.Spanish
                        _strSQL = "SELECT * FROM (" & "English_Spanish" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                    Case nlanguages.Tamil
                        _strSQL = "SELECT * FROM (" & "English_Tamil" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                    Case nlanguages.Telugu
                        _strSQL = "SELECT * FROM (" & "English_Telugu" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                    Case nlanguages.Urdu
                        _strSQL = "SELECT * FROM (" & "English_Urdu" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                    Case nlanguages.English
                        ' English to English, which is also the case when both languages are
                        ' English, reads the English_Sinhala table.
                        _strSQL = "SELECT * FROM (" & "English_Sinhala" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                End Select

                ' The SQL text holds only the @word placeholder. The value is bound on the next
                ' line, before Fill runs.
                _outerCMD.CommandText = _strSQL
                ' The word goes in as a parameter. Only the table and column names are built into
                ' the SQL, and they come from fixed strings.
                _outerCMD.Parameters.AddWithValue("@word", word.Trim)
                ' CN is the connection shared by the class. Fill opens it if it is closed and then
                ' closes it again, and leaves an already open connection open.
                _outerCMD.Connection = CN
                _outerDA.SelectCommand = _outerCMD
                _outerDS.Clear()
                ' SELECT * brings back every column. Each field name in DicTable must be a column
                ' of the queried table, because DataRow.Item with an unknown column name throws
                ' ArgumentException.
                _outerDA.Fill(_outerDS)
                ' Fill creates a table for the SELECT even when no row matches, so Tables(0)
                ' exists with zero rows.
                _RecCounter = _outerDS.Tables(0).Rows.Count
                With _outerDS
                    If _RecCounter > 0 Then

                        ' Rows are walked in the order the query returns them. Without ORDER BY,
                        ' SQLite does not promise any order, so when several rows match, the
                        ' engine decides which row is tried first.
                        For _RecNumber = 0 To _RecCounter - 1
                            Dim _meanings() As String
                            Dim _prefix As String
                            Dim _fieldIndex As Integer

                            _word = ""
                            ' DicTable is read as a two-column table. Column 0 names a field of
                            ' the result row and column 1 holds the prefix put before that field's
                            ' meanings. UBound with no dimension gives the last index of the first
                            ' dimension, so every DicTable row is visited.
                            For _fieldIndex = 0 To UBound(DicTable)
                                Dim _fieldName As String
                                _fieldName = DicTable(_fieldIndex, 0)
                                _prefix = DicTable(_fieldIndex, 1)
                                ' For these four targets the stored text is encoded back with the
                                ' target language. Every other target uses the source language,
                                ' which matches how the word was decoded above.
                                If nSearchLang = nlanguages.French Then
                                    ' A null field becomes "" through ToString. Split of "" gives
                                    ' one empty element, which the check below skips. For example,
                                    ' "ab | cd" splits into "ab" and "cd".
                                    _meanings = Split(ENcodeMark(.Tables(0).Rows(_RecNumber).Item(_fieldName).ToString, nSearchLang) & "", " | ", , CompareMethod.Text)
                                ElseIf nSearchLang = nlanguages.German Then
                                    _meanings = Split(ENcodeMark(.Tables(0).Rows(_RecNumber).Item(_fieldName).ToString, nSearchLang) & "", " | ", , CompareMethod.Text)
                                ElseIf nSearchLang = nlanguages.Italian Then
                                    _meanings = Split(ENcodeMark(.Tables(0).Rows(_RecNumber).Item(_fieldName).ToString, nSearchLang) & "", " | ", , CompareMethod.Text)
                                ElseIf nSearchLang = nlanguages.Spanish Then
                                    _meanings = Split(ENcodeMark(.Tables(0).Rows(_RecNumber).Item(_fieldName).ToString, nSearchLang) & "", " | ", , CompareMethod.Text)
                                Else
                                    ' In this branch nLang is always English, so all other targets
                                    ' encode with English.
                                    _meanings = Split(ENcodeMark(.Tables(0).Rows(_RecNumber).Item(_fieldName).ToString, nLang) & "", " | ", , CompareMethod.Text)
                                End If

                                ' A single non-empty entry is returned as is. With several
                                ' entries, the loop exits on the first element. For prefix "x" and
                                ' field "ab | cd" the result is "xab". Columns are tried in
                                ' DicTable order and rows in query order.
                                If UBound(_meanings) = 0 And _meanings(0) <> "" Then
                                    ' Assigning to the function name sets the return value, and
                                    ' Exit Function leaves the method at once. No later row or
                                    ' field is looked at.
                                    GetMainWordSelected = _prefix & _meanings(0)
                                    Exit Function
                                ElseIf UBound(_meanings) > 0 Then
                                    ' This loop makes at most one pass, so the first element is
                                    ' returned even when it is empty. A field " | cd" splits into
                                    ' "" and "cd", and the result is the prefix alone.
                                    For _i = 0 To UBound(_meanings)
                                        GetMainWordSelected = _prefix & _meanings(_i)
                                        Exit Function
                                    Next
                                End If

                            Next _fieldIndex
                        Next _RecNumber
                    End If
                End With
                ' These lines run only when no row and no field produced a result, so the function
                ' ends up returning Nothing.
                _outerCMD.Dispose()
                _outerDA.Dispose()
                _outerDS.Dispose()
            Else

                ' The word was already trimmed and decoded above. Here it is decoded again with
                ' the source language. For a French, German, Italian or Spanish target, the first
                ' decoding used the target language, so the word goes through DEcodeMark twice
                ' with two different languages.
                word = DEcodeMark(word.Trim, nLang)

                _strSQL = ""
                ' In this branch the source column is searched, so the word must be in the source
                ' language. nLang is never English here, so no English case is needed.
                Select Case nLang
                    Case nlanguages.Arabic
                        ' Languages matched with "=" need an exact, case-sensitive match. The
                        ' others use LIKE.
                        _strSQL = "SELECT * FROM (" & "Arabic_English" & ")" & " Where " & "Arabic=" & "@word;"
                    Case nlanguages.Chinese
                        _strSQL = "SELECT * FROM (" & "Chinese_English" & ")" & " Where " & "Chinese=" & "@word;"
                    Case nlanguages.French
                        _strSQL = "SELECT * FROM (" & "French_English" & ")" & " Where " & "French LIKE" & " @word;"
                    Case nlanguages.German
                        _strSQL = "SELECT * FROM (" & "German_English" & ")" & " Where " & "German LIKE" & " @word;"
                    Case nlanguages.Hindi
                        _strSQL = "SELECT * FROM (" & "Hindi_English" & ")" & " Where " & "Hindi=" & "@word;"
                    Case nlanguages.Indonesian
                        _strSQL = "SELECT * FROM (" & "Indonesian_English" & ")" & " Where " & "Indonesian=" & "@word;"
                    Case nlanguages.Italian
                        _strSQL = "SELECT * FROM (" & "Italian_English" & ")" & " Where " & "Italian LIKE @word;"
                    Case nlanguages.Japanese
                        _strSQL = "SELECT * FROM (" & "Japanese_English" & ")" & " Where " & "Japanese=" & "@word;"
                    Case nlanguages.Korean
                        _strSQL = "SELECT * FROM (" & "Korean_English" & ")" & " Where " & "Korean=" & "@word;"
                    Case nlanguages.Sinhala
                        _strSQL = "SELECT * FROM (" & "Sinhala_English" & ")" & " Where " & "SINHALA LIKE " & "@word;"
                    Case nlanguages.Spanish
                        _strSQL = "SELECT * FROM (" & "Spanish_English" & ")" & " Where " & "Spanish LIKE" & " @word;"
                    Case nlanguages.Tamil
                        _strSQL = "SELECT * FROM (" & "Tamil_English" & ")" & " Where " & "Tamil LIKE" & " @word;"
                    Case nlanguages.Telugu
                        _strSQL = "SELECT * FROM (" & "Telugu_English" & ")" & " Where " & "Telugu=" & "@word;"
                    Case nlanguages.Urdu
                        _strSQL = "SELECT * FROM (" & "Urdu_English" & ")" & " Where " & "Urdu=" & "@word;"
                End Select

                ' The query runs the same way as on the English path, but with the inner command,
                ' adapter and data set.
                _innerCMD.CommandText = _strSQL
                _innerCMD.Parameters.AddWithValue("@word", word.Trim)
                _innerCMD.Connection = CN
                _CMDDA.SelectCommand = _innerCMD
                _InnerDS.Clear()
                _CMDDA.Fill(_InnerDS)
                _RecCounter = _InnerDS.Tables(0).Rows.Count
                ' Rows are still fetched when the target is not English, but the check inside the
                ' loop skips each of them. The function then returns Nothing.
                If _RecCounter > 0 Then
                    For _RecNumber = 0 To _RecCounter - 1
                        ' Only translation into English is returned here. Other targets give
                        ' nothing for this row.
                        If nSearchLang = nlanguages.English Then
                            Dim _prefix As String
                            Dim _fieldName As String
                            Dim _meanings() As String
                            Dim _fieldIndex As Integer

                            _mWord = ""
                            For _fieldIndex = 0 To UBound(DicTable)
                                _fieldName = DicTable(_fieldIndex, 0)
                                _prefix = DicTable(_fieldIndex, 1)
                                ' The English side of the row is read and encoded with the source
                                ' language, as for the non-European targets on the English path.
                                _meanings = Split(ENcodeMark(_InnerDS.Tables(0).Rows(_RecNumber).Item(_fieldName).ToString, nLang) & "", " | ", , CompareMethod.Text)
                                ' As on the English path, a single non-empty meaning is returned
                                ' with its prefix. With several meanings, the first element is
                                ' returned even if it is empty.
                                If UBound(_meanings) = 0 And _meanings(0) <> "" Then
                                    GetMainWordSelected = _prefix & _meanings(0)
                                    Exit Function
                                ElseIf UBound(_meanings) > 0 Then
                                    For _i = 0 To UBound(_meanings)
                                        GetMainWordSelected = _prefix & _meanings(_i)
                                        Exit Function
                                    Next
                                End If
                            Next _fieldIndex
                        End If
                    Next _RecNumber
                End If
                ' These lines run only when nothing was returned above, so the result is Nothing.
                _innerCMD.Dispose()
                _CMDDA.Dispose()
                _InnerDS.Dispose()
            End If
        End If
    End Function

    ''' <summary>
    ''' Fills lis with every translation found, using image index 2. An English source queries
    ''' English_&lt;target&gt;. Any other source queries &lt;source&gt;_English. For a non-English
    ''' target, each English result is looked up again through FindSelectedWordAny.
    ''' </summary>
    Public Sub FindSelectedWord(ByVal word As String, ByVal lis As ListView, ByVal nLang As nlanguages, ByVal nSearchLang As nlanguages)
        ' The setup matches GetMainWordSelected, but results are added to lis instead of being
        ' returned, and every match is listed rather than only the first.
        Dim _outerCMD As New SQLiteCommand
        Dim _innerCMD As New SQLiteCommand
        Dim _outerDA As New SQLiteDataAdapter
        Dim _CMDDA As New SQLiteDataAdapter
        Dim _outerDS As New DataSet
        Dim _InnerDS As New DataSet
        Dim _strSQL As String = ""
        Dim _i As Short
        Dim _RecCounter As Integer
        Dim _RecNumber As Integer
        Dim _word As String
        Dim _mWord As String
        If nLang = nSearchLang Then
            ' This follows the same same-language rule as GetMainWordSelected. For example, Tamil
            ' to Tamil lists the Tamil_English meanings with image index 2.
            nSearchLang = nlanguages.English
        End If
        ' An empty or rejected word returns without touching lis, so the list keeps whatever it
        ' showed before.
        If word <> "" And Not SqlError(word.Trim) Then
            ' RamClear runs both before and after the lookup.
            RamClear()
            ' For every accepted word, RamClear runs before LoadDataBase.
            LoadDataBase()
            ' Trimming and decoding are split into two statements here. For each target, the
            ' result equals the decoding step in GetMainWordSelected.
            If nSearchLang = nlanguages.French Then
                word = word.Trim
                word = DEcodeMark(word, nSearchLang)
            ElseIf nSearchLang = nlanguages.German Then
                word = word.Trim
                word = DEcodeMark(word, nSearchLang)
            ElseIf nSearchLang = nlanguages.Italian Then
                word = word.Trim
                word = DEcodeMark(word, nSearchLang)
            ElseIf nSearchLang = nlanguages.Spanish Then
                word = word.Trim
                word = DEcodeMark(word, nSearchLang)
            Else
                word = word.Trim
                word = DEcodeMark(word, nLang)
            End If
            ' With an English source there is one query, and every meaning is listed directly.
            ' With any other source, <source>_English is queried, and then the meanings are either
            ' listed directly for an English target or each one is looked up again for any other
            ' target.
            If nLang = nlanguages.English Then

                Select Case nSearchLang
                    Case nlanguages.Arabic
                        _strSQL = "SELECT * FROM (" & "English_Arabic" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                    Case nlanguages.Chinese
                        _strSQL = "SELECT * FROM (" & "English_Chinese" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                    Case nlanguages.French
                        _strSQL = "SELECT * FROM (" & "English_French" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                    Case nlanguages.German
                        _strSQL = "SELECT * FROM (" & "English_German" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                    Case nlanguages.Hindi
                        _strSQL = "SELECT * FROM (" & "English_Hindi" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                    Case nlanguages.Indonesian
                        _strSQL = "SELECT * FROM (" & "English_Indonesian" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                    Case nlanguages.Italian
                        _strSQL = "SELECT * FROM (" & "English_Italian" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                    Case nlanguages.Japanese
                        _strSQL = "SELECT * FROM (" & "English_Japanese" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                    Case nlanguages.Korean
                        _strSQL = "SELECT * FROM (" & "English_Korean" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                    Case nlanguages.Sinhala
                        _strSQL = "SELECT * FROM (" & "English_Sinhala" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word"
                    Case nlanguages.Spanish
                        _strSQL = "SELECT * FROM (" & "English_Spanish" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                    Case nlanguages.Tamil
                        _strSQL = "SELECT * FROM (" & "English_Tamil" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                    Case nlanguages.Telugu
                        _strSQL = "SELECT * FROM (" & "English_Telugu" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                    Case nlanguages.Urdu
                        _strSQL = "SELECT * FROM (" & "English_Urdu" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                    Case nlanguages.English
                        _strSQL = "SELECT * FROM (" & "English_Sinhala" & ")" & " Where " & "ENGLISH" & " LIKE" & " @word;"
                End Select

                _outerCMD.CommandText = _strSQL
                ' The trimmed word is bound as @word. Because the query uses LIKE with no
                ' wildcard, "Apple" also matches a stored "apple".
                _outerCMD.Parameters.AddWithValue("@word", word.Trim)
                _outerCMD.Connection = CN
                _outerDA.SelectCommand = _outerCMD
                _outerDS.Clear()
                _outerDA.Fill(_outerDS)
                ' Fill creates Tables(0) even when no row matches, so reading Rows.Count cannot
                ' fail on an empty result.
                _RecCounter = _outerDS.Tables(0).Rows.Count
                ' The list is cleared even when no row matches, so a search with no match leaves
                ' it empty.
                lis.Items.Clear()
                With _outerDS
                    If _RecCounter > 0 Then

                        ' Every row, every DicTable field and every meaning is added. A word found
                        ' in two rows shows the meanings of both, ordered first by row and then by
                        ' DicTable order.
                        For _RecNumber = 0 To _RecCounter - 1
                            Dim _meanings() As String
                            Dim _prefix As String
                            Dim _fieldIndex As Integer

                            _word = ""
                            For _fieldIndex = 0 To UBound(DicTable)
                                Dim _fieldName As String
                                _fieldName = DicTable(_fieldIndex, 0)
                                _prefix = DicTable(_fieldIndex, 1)
                                If nSearchLang = nlanguages.French Then
                                    _meanings = Split(ENcodeMark(.Tables(0).Rows(_RecNumber).Item(_fieldName).ToString, nSearchLang) & "", " | ", , CompareMethod.Text)
                                ElseIf nSearchLang = nlanguages.German Then
                                    _meanings = Split(ENcodeMark(.Tables(0).Rows(_RecNumber).Item(_fieldName).ToString, nSearchLang) & "", " | ", , CompareMethod.Text)
                                ElseIf nSearchLang = nlanguages.Italian Then
                                    _meanings = Split(ENcodeMark(.Tables(0).Rows(_RecNumber).Item(_fieldName).ToString, nSearchLang) & "", " | ", , CompareMethod.Text)
                                ElseIf nSearchLang = nlanguages.Spanish Then
                                    _meanings = Split(ENcodeMark(.Tables(0).Rows(_RecNumber).Item(_fieldName).ToString, nSearchLang) & "", " | ", , CompareMethod.Text)
                                Else

                                    ' The source is English in this branch, so every target other
                                    ' than the four above encodes with English.
                                    _meanings = Split(ENcodeMark(.Tables(0).Rows(_RecNumber).Item(_fieldName).ToString, nLang) & "", " | ", , CompareMethod.Text)
                                End If

                                ' An empty field adds nothing. A field "ab | cd" with prefix "x"
                                ' adds "xab" and "xcd", each with image index 2.
                                If UBound(_meanings) = 0 And _meanings(0) <> "" Then
                                    lis.Items.Add(_prefix & _meanings(0), 2)
                                ElseIf UBound(_meanings) > 0 Then
                                    ' _i is a Short, so a field with more than 32768 entries would
                                    ' overflow it.
                                    For _i = 0 To UBound(_meanings)
                                        lis.Items.Add(_prefix & _meanings(_i), 2)
                                    Next
                                End If

                            Next _fieldIndex
                        Next _RecNumber
                    End If
                End With
                ' Only the English-source path has this second RamClear. The other path calls
                ' RamClear once, before the lookup.
                RamClear()
                _outerCMD.Dispose()
                _outerDA.Dispose()
                _outerDS.Dispose()
            Else

                word = word.Trim
                ' As in GetMainWordSelected, the word is decoded again with the source language.
                ' For a French, German, Italian or Spanish target, it was already decoded once
                ' with the target language.
                word = DEcodeMark(word, nLang)

                _strSQL = ""
                ' Languages matched with "=" need the stored value to be exactly the same,
                ' including case. LIKE without a wildcard ignores ASCII case.
                Select Case nLang
                    Case nlanguages.Arabic
                        _strSQL = "SELECT * FROM (" & "Arabic_English" & ")" & " Where " & "Arabic=" & "@word;"
                    Case nlanguages.Chinese
                        _strSQL = "SELECT * FROM (" & "Chinese_English" & ")" & " Where " & "Chinese=" & "@word;"
                    Case nlanguages.French
                        _strSQL = "SELECT * FROM (" & "French_English" & ")" & " Where " & "French LIKE" & " @word;"
                    Case nlanguages.German
                        _strSQL = "SELECT * FROM (" & "German_English" & ")" & " Where " & "German LIKE" & " @word;"
                    Case nlanguages.Hindi
                        _strSQL = "SELECT * FROM (" & "Hindi_English" & ")" & " Where " & "Hindi=" & "@word;"
                    Case nlanguages.Indonesian
                        _strSQL = "SELECT * FROM (" & "Indonesian_English" & ")" & " Where " & "Indonesian=" & "@word;"
                    Case nlanguages.Italian
                        _strSQL = "SELECT * FROM (" & "Italian_English" & ")" & " Where " & "Italian LIKE @word;"
                    Case nlanguages.Japanese
                        _strSQL = "SELECT * FROM (" & "Japanese_English" & ")" & " Where " & "Japanese=" & "@word;"
                    Case nlanguages.Korean
                        _strSQL = "SELECT * FROM (" & "Korean_English" & ")" & " Where " & "Korean=" & "@word;"
                    Case nlanguages.Sinhala
                        _strSQL = "SELECT * FROM (" & "Sinhala_English" & ")" & " Where " & "SINHALA LIKE " & "@word;"
                    Case nlanguages.Spanish
                        _strSQL = "SELECT * FROM (" & "Spanish_English" & ")" & " Where " & "Spanish LIKE" & " @word;"
                    Case nlanguages.Tamil
                        _strSQL = "SELECT * FROM (" & "Tamil_English" & ")" & " Where " & "Tamil LIKE" & " @word;"
                    Case nlanguages.Telugu
                        _strSQL = "SELECT * FROM (" & "Telugu_English" & ")" & " Where " & "Telugu=" & "@word;"
                    Case nlanguages.Urdu
                        _strSQL = "SELECT * FROM (" & "Urdu_English" & ")" & " Where " & "Urdu=" & "@word;"
                End Select

                _innerCMD.CommandText = _strSQL
                _innerCMD.Parameters.AddWithValue("@word", word.Trim)
                _innerCMD.Connection = CN
                _CMDDA.SelectCommand = _innerCMD
                _InnerDS.Clear()
                _CMDDA.Fill(_InnerDS)
                _RecCounter = _InnerDS.Tables(0).Rows.Count
                ' Cleared before the rows are added, whether or not any row matched.
                lis.Items.Clear()
                ' For an English target, the English meanings are listed with image index 2. For
                ' any other target, each English meaning becomes the key of a second lookup in
                ' English_<target>.
                If _RecCounter > 0 Then
                    For _RecNumber = 0 To _RecCounter - 1
                        If nSearchLang = nlanguages.English Then
                            Dim _prefix As String
                            Dim _fieldName As String
                            Dim _meanings() As String
                            Dim _fieldIndex As Integer

                            _mWord = ""
                            For _fieldIndex = 0 To UBound(DicTable)
                                _fieldName = DicTable(_fieldIndex, 0)
                                _prefix = DicTable(_fieldIndex, 1)
                                ' Meanings are encoded with the source language, even though they
                                ' come from the English column.
                                _meanings = Split(ENcodeMark(_InnerDS.Tables(0).Rows(_RecNumber).Item(_fieldName).ToString, nLang) & "", " | ", , CompareMethod.Text)
                                If UBound(_meanings) = 0 And _meanings(0) <> "" Then
                                    lis.Items.Add(_prefix & _meanings(0), 2)
                                ElseIf UBound(_meanings) > 0 Then
                                    For _i = 0 To UBound(_meanings)
                                        lis.Items.Add(_prefix & _meanings(_i), 2)
                                    Next
                                End If
                            Next _fieldIndex
                        Else
                            ' This branch runs when the source is not English and the target is
                            ' neither English nor the source. That last case was already turned
                            ' into English at the start.
                            Dim _meanings() As String
                            Dim _prefix As String
                            Dim _fieldName As String
                            Dim _fieldIndex As Integer

                            _mWord = ""
                            For _fieldIndex = 0 To UBound(DicTable)
                                _fieldName = DicTable(_fieldIndex, 0)

                                _prefix = DicTable(_fieldIndex, 1)

                                ' Each DicTable field still carries its own prefix. That prefix is
                                ' passed on to FindSelectedWordAny, so second-step entries keep
                                ' the prefix of the field they came from.
                                _meanings = Split(ENcodeMark(_InnerDS.Tables(0).Rows(_RecNumber).Item(_fieldName).ToString, nLang) & "", " | ", , CompareMethod.Text)
                                If UBound(_meanings) = 0 And _meanings(0) <> "" Then
                                    ' Two-step lookup. If the English word has a match in the
                                    ' target table, FindSelectedWordAny adds those entries itself
                                    ' and returns True. Only an English word with no match is
                                    ' added here, as a fallback.
                                    If FindSelectedWordAny(_meanings(0).Trim, lis, nLang, nSearchLang, _prefix) = False Then
                                        lis.Items.Add(_prefix & _meanings(0), 2)
                                    End If
                                ElseIf UBound(_meanings) > 0 Then
                                    ' Each meaning is trimmed before the second lookup. "ab  | cd"
                                    ' splits into "ab " and "cd", and "ab" is the word searched.
                                    ' The fallback entry keeps the untrimmed text.
                                    For _i = 0 To UBound(_meanings)
                                        ' Every call appends to the same lis, which was cleared
                                        ' once above. Second-step entries get image index 4 and
                                        ' fallbacks get image index 2, so the image shows which
                                        ' step produced each line.
                                        If FindSelectedWordAny(_meanings(_i).Trim, lis, nLang, nSearchLang, _prefix) = False Then
                                            lis.Items.Add(_prefix & _meanings(_i), 2)
                                        End If
                                    Next
                                End If
                            Next _fieldIndex
                        End If
                    Next _RecNumber
                End If
                ' No early exit exists in this branch, so these lines run on every path through
                ' it.
                _innerCMD.Dispose()
                _CMDDA.Dispose()
                _InnerDS.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Looks the word up as English in English_&lt;nSearchLang&gt;. Each translation is added to
    ''' lis with image index 4 and the iAddre prefix. Returns True when any row matched, and False
    ''' when none did or nSearchLang is English.
    ''' </summary>
    Public Function FindSelectedWordAny(ByVal word As String, ByVal lis As ListView, ByVal nLang As nlanguages, ByVal nSearchLang As nlanguages, ByVal iAddre As String) As Boolean
        ' Only the outer command, adapter and data set are used in this function.
        Dim _outerCMD As New SQLiteCommand
        Dim _innerCMD As New SQLiteCommand
        Dim _outerDA As New SQLiteDataAdapter
        Dim _CMDDA As New SQLiteDataAdapter
        Dim _outerDS As New DataSet
        Dim _InnerDS As New DataSet
        Dim _strSQL As String = ""
        Dim _i As Short
        Dim _numOfRec As Integer
        Dim _RecNumber As Integer
        Dim _mWord As String
        ' Decoded with the target language, because the word is looked up in an English_<target>
        ' table.
        word = DEcodeMark(word.Trim, nSearchLang)

        Select Case nSearchLang
            Case nlanguages.Arabic
                ' Here most targets need an exact "=" match on ENGLISH. Only French, German,
                ' Italian and Spanish use LIKE, unlike the English searches in the other two
                ' methods.
                _strSQL = "SELECT * FROM (" & "English_Arabic" & ")" & " Where " & "ENGLISH" & "=" & "@word;"
            Case nlanguages.Chinese
                _strSQL = "SELECT * FROM (" & "English_Chinese" & ")" & " Where " & "ENGLISH" & "=" & "@word;"
            Case nlanguages.French
                _strSQL = "SELECT * FROM (" & "English_French" & ")" & " Where " & "ENGLISH" & " LIKE " & "@word;"
            Case nlanguages.German
                _strSQL = "SELECT * FROM (" & "English_German" & ")" & " Where " & "ENGLISH" & " LIKE " & "@word;"
            Case nlanguages.Hindi
                _strSQL = "SELECT * FROM (" & "English_Hindi" & ")" & " Where " & "ENGLISH" & "=" & "@word;"
            Case nlanguages.Indonesian
                _strSQL = "SELECT * FROM (" & "English_Indonesian" & ")" & " Where " & "ENGLISH" & "=" & "@word;"
            Case nlanguages.Italian
                _strSQL = "SELECT * FROM (" & "English_Italian" & ")" & " Where " & "ENGLISH" & " LIKE " & "@word;"
            Case nlanguages.Japanese
                _strSQL = "SELECT * FROM (" & "English_Japanese" & ")" & " Where " & "ENGLISH" & "=" & "@word;"
            Case nlanguages.Korean
                _strSQL = "SELECT * FROM (" & "English_Korean" & ")" & " Where " & "ENGLISH" & "=" & "@word;"
            Case nlanguages.Sinhala
                ' As in the two methods above, the Sinhala query is the only one without a closing
                ' semicolon.
                _strSQL = "SELECT * FROM (" & "English_Sinhala" & ")" & " Where " & "ENGLISH" & "=" & "@word"
            Case nlanguages.Spanish
                _strSQL = "SELECT * FROM (" & "English_Spanish" & ")" & " Where " & "ENGLISH" & " LIKE " & "@word;"
            Case nlanguages.Tamil
                _strSQL = "SELECT * FROM (" & "English_Tamil" & ")" & " Where " & "ENGLISH" & "=" & "@word;"
            Case nlanguages.Telugu
                _strSQL = "SELECT * FROM (" & "English_Telugu" & ")" & " Where " & "ENGLISH" & "=" & "@word;"
            Case nlanguages.Urdu
                _strSQL = "SELECT * FROM (" & "English_Urdu" & ")" & " Where " & "ENGLISH" & "=" & "@word;"
            ' Nothing has set the result before this exit, so the function returns False, the
            ' default Boolean value.
            Case nlanguages.English
                ' With English as the target there is no second table to search, so this returns
                ' False and the caller adds the English word itself.
                Exit Function
        End Select

        _outerCMD.CommandText = _strSQL
        ' The word is bound as a parameter. With "=", a stored "Apple" does not match "apple", but
        ' with LIKE for the four European targets it does.
        _outerCMD.Parameters.AddWithValue("@word", word.Trim)
        _outerCMD.Connection = CN
        _outerDA.SelectCommand = _outerCMD
        _outerDS.Clear()
        _outerDA.Fill(_outerDS)
        ' Fill creates Tables(0) even when no row matches, so the count is zero rather than an
        ' error.
        _numOfRec = _outerDS.Tables(0).Rows.Count
        With _outerDS
            If _numOfRec > 0 Then
                ' The result is set to True before any entry is added. A matched row whose
                ' DicTable fields are all empty still returns True, so the caller adds no fallback
                ' for that meaning and the list gets nothing for it.
                FindSelectedWordAny = True
                For _RecNumber = 0 To _numOfRec - 1

                    Dim _meanings() As String
                    Dim i As Integer
                    Dim prefix As String

                    _mWord = ""
                    ' Every DicTable field of every matching row is split and added. With iAddre
                    ' "x" and a field "ab | cd", the list gets "xab" and "xcd", each with image
                    ' index 4.
                    For i = 0 To UBound(DicTable)
                        Dim fieldName As String
                        fieldName = DicTable(i, 0)
                        prefix = DicTable(i, 1)
                        ' The stored meanings are target-language text from English_<target>, so
                        ' they are encoded with the target language.
                        _meanings = Split(ENcodeMark(.Tables(0).Rows(_RecNumber).Item(fieldName).ToString, nSearchLang) & "", " | ", , CompareMethod.Text)
                        If UBound(_meanings) = 0 And _meanings(0) <> "" Then
                            ' Entries carry the caller's prefix, not the one from this DicTable
                            ' row.
                            lis.Items.Add(iAddre & _meanings(0), 4)
                        ElseIf UBound(_meanings) > 0 Then
                            For _i = 0 To UBound(_meanings)
                                lis.Items.Add(iAddre & _meanings(_i), 4)
                            Next
                        End If
                    Next
                Next _RecNumber
            Else
                ' This explicit False equals the default. The caller then adds the English word
                ' itself with image index 2.
                FindSelectedWordAny = False
            End If
        End With
        ' These lines run whether or not a row matched, because the only early exit is the English
        ' case above.
        _outerCMD.Dispose()
        _outerDA.Dispose()
        _outerDS.Dispose()

    End Function

End Class
