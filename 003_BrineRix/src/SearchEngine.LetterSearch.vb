' Looks up dictionary headwords in SQLite for a typed word or phrase and fills a ListView with the
' matches. Input without a space lists every matching row, splitting each row on " | ". Input with
' spaces keeps only the first match for each word, blanks repeats, and lists the survivors after
' the loop. When a query finds nothing, the word is retried with trailing letters cut off, then
' with the whole input, and it is given up after at most five queries. LoadDataBase runs before
' each query and CN supplies the connection; the onSearchStart, onSearchWord and onSearchFinsh
' events frame the run.
Imports System.Data.SQLite
Imports System.Windows.Forms

Partial Public Class SearchEngine

    ''' <summary>
    ''' GetLetterWord(Word,OutputList Box,Source languiage,Search For languiage, Search Pattern)
    ''' </summary>
    Public Sub GetLetterWord(ByVal word As String, ByVal lis As ListView, ByVal nLang As nlanguages, ByVal nSearchLang As nlanguages, ByVal nSearchPattern As String)

        ' Condition appended after the column name: "First" gives a prefix match LIKE 'x%', "Last"
        ' a suffix match '%x', "Content" '%x%', and "Equel" an exact '= x'. Any other pattern
        ' string leaves the previous clause unchanged.
        Dim sWhereClause As String
        Dim n As Integer
        Dim strWords() As String
        Dim WordList() As String
        Dim nIndex As Int16
        Dim sText As String
        ' Set to 1 once a single-word search has listed its rows, so that RunQuerys skips any
        ' further query.
        Dim EXIT_SEARCH As Integer
        Dim sour As String
        Dim TableName As String
        ' ISOSingleWord is true when the input has no space, and its rows go straight into the
        ' list. IsoStartsWith is true for exactly two words, and then retries use the untrimmed
        ' word.
        Dim ISOSingleWord As Boolean
        Dim IsoStartsWith As Boolean
        ' Counts the queries run for the current word. The regenerate step also uses it as the
        ' number of trailing characters to cut.
        Dim nWIndex As Integer
        Dim nLangRecord As Integer
        Dim nFirstMatch As String
        Dim i As Integer

        ' Empty input, or input that SqlError rejects, returns before the list is cleared or any
        ' event is raised.
        If word = "" Or SqlError(word.Trim) Then Exit Sub

        lis.Items.Clear()
        RaiseEvent onSearchStart()

        ' With English as the source and French, German, Italian or Spanish as the target, the
        ' input is decoded by the target language's rules. Every other pair uses the source
        ' language.
        If nLang = nlanguages.English Then
            If nSearchLang = nlanguages.French Then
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
        Else
            word = DEcodeMark(word.Trim, nLang)
        End If

        ' Doubling single quotes keeps the text inside the quoted SQL literal. This runs after
        ' decoding so DEcodeMark sees the raw quotes.
        word = Replace(word, "'", "''")

        sText = word.Trim
        ' Splits on single spaces only, so "a  b" yields an empty middle entry. The empty-Param
        ' checks below skip that entry.
        strWords = Split(sText, " ", Compare:=CompareMethod.Text)
        ' Holds one slot per word for its first match. An empty slot means no match, a repeat, or
        ' a skipped entry.
        ReDim WordList(UBound(strWords))

        ISOSingleWord = False
        IsoStartsWith = False
        n = UBound(strWords)
        EXIT_SEARCH = 0
        sour = ""
        TableName = ""
        ' Each pass works on one word. The GoTo labels inside the pass loop back for retries until
        ' it reaches Jumpter.
        For nIndex = 0 To n
            nLangRecord = 0
            nWIndex = 0
            ' Counts entries into regenerate2. The first entry queries with Param, later entries
            ' use the whole input, and a third entry gives up on the word.
            Dim LineCount As Integer = 0
            Select Case n
                Case 0
                    ISOSingleWord = True
                    IsoStartsWith = False
                    Select Case nLang
                        Case nlanguages.Sinhala
                            Select Case nSearchPattern
                                Case "First"
                                    sWhereClause = " LIKE '" & word.Trim & "%'"
                                Case "Last"
                                    sWhereClause = " LIKE '%" & word.Trim & "'"
                                Case "Content"
                                    sWhereClause = " LIKE '%" & word.Trim & "%'"
                                Case "Equel"
                                    sWhereClause = " = '" & word.Trim & "'"
                            End Select
                        Case Else
                            Select Case nSearchPattern
                                Case "First"
                                    sWhereClause = " LIKE '" & word.Trim & "%'"
                                Case "Last"
                                    sWhereClause = " LIKE '%" & word.Trim & "'"
                                Case "Content"
                                    sWhereClause = " LIKE '%" & word.Trim & "%'"
                                Case "Equel"
                                    sWhereClause = " = '" & word.Trim & "'"
                            End Select
                    End Select

                ' Two-word input: the first query of each pass uses the whole phrase, so both
                ' passes try the phrase before they fall back to their own word.
                Case 1
                    IsoStartsWith = True
                    ISOSingleWord = False
                    Select Case nLang
                        Case nlanguages.Sinhala
                            Select Case nSearchPattern
                                Case "First"
                                    sWhereClause = " LIKE '" & word.Trim & "%'"
                                Case "Last"
                                    sWhereClause = " LIKE '%" & word.Trim & "'"
                                Case "Content"
                                    sWhereClause = " LIKE '%" & word.Trim & "%'"
                                Case "Equel"
                                    sWhereClause = " = '" & word.Trim & "'"
                            End Select
                        Case Else
                            Select Case nSearchPattern
                                Case "First"
                                    sWhereClause = " LIKE '" & word.Trim & "%'"
                                Case "Last"
                                    sWhereClause = " LIKE '%" & word.Trim & "'"
                                Case "Content"
                                    sWhereClause = " LIKE '%" & word.Trim & "%'"
                                Case "Equel"
                                    sWhereClause = " = '" & word.Trim & "'"
                            End Select
                    End Select
                ' Three or more words: each pass builds its clause from its own word only.
                Case Is > 1
                    IsoStartsWith = False
                    ISOSingleWord = False
                    If n > 0 Then
                        Select Case nLang
                            Case nlanguages.Sinhala
                                Select Case nSearchPattern
                                    Case "First"
                                        sWhereClause = " LIKE '" & strWords(nIndex) & "%'"
                                    Case "Last"
                                        sWhereClause = " LIKE '%" & strWords(nIndex) & "'"
                                    Case "Content"
                                        sWhereClause = " LIKE '%" & strWords(nIndex) & "%'"
                                    Case "Equel"
                                        sWhereClause = " = '" & strWords(nIndex) & "'"
                                End Select
                            Case Else
                                Select Case nSearchPattern
                                    Case "First"
                                        sWhereClause = " LIKE '" & strWords(nIndex) & "%'"
                                    Case "Last"
                                        sWhereClause = " LIKE '%" & strWords(nIndex) & "'"
                                    Case "Content"
                                        sWhereClause = " LIKE '%" & strWords(nIndex) & "%'"
                                    Case "Equel"
                                        sWhereClause = " = '" & strWords(nIndex) & "'"
                                End Select
                        End Select
                    Else
                        Select Case nSearchPattern
                            Case "First"
                                sWhereClause = " LIKE '" & strWords(nIndex) & "%'"
                            Case "Last"
                                sWhereClause = " LIKE '%" & strWords(nIndex) & "'"
                            Case "Content"
                                sWhereClause = " LIKE '%" & strWords(nIndex) & "%'"
                            Case "Equel"
                                sWhereClause = " = '" & strWords(nIndex) & "'"
                        End Select
                    End If
            End Select
            ' Param is the current search term. The regenerate step may shorten it on later
            ' retries.
            Dim Param As String = strWords(nIndex)
            If Param.Length = 0 Or Param = "" Then
                WordList(nIndex) = ""
                GoTo Jumpter
            End If
            GoTo RunQuerys

' Entered after three failed queries, when nWIndex is 3 or more. For two or more words, the first
' entry re-queries Param as it stands, possibly already trimmed. Later entries query the whole
' input.
regenerate2:
            LineCount = LineCount + 1
            If LineCount > 1 Then
                Select Case nSearchPattern
                    Case "First"
                        sWhereClause = " LIKE '" & word.Trim & "%'"
                    Case "Last"
                        sWhereClause = " LIKE '%" & word.Trim & "'"
                    Case "Content"
                        sWhereClause = " LIKE '%" & word.Trim & "%'"
                    Case "Equel"
                        sWhereClause = " = '" & word.Trim & "'"
                End Select
            Else
                If n > 0 Then
                    Select Case nLang
                        Case nlanguages.Sinhala
                            Select Case nSearchPattern
                                Case "First"
                                    sWhereClause = " LIKE '" & Param & "%'"
                                Case "Last"
                                    sWhereClause = " LIKE '%" & Param & "'"
                                Case "Content"
                                    sWhereClause = " LIKE '%" & Param & "%'"
                                Case "Equel"
                                    sWhereClause = " = '" & Param & "'"
                            End Select
                        Case Else
                            Select Case nSearchPattern
                                Case "First"
                                    sWhereClause = " LIKE '" & Param & "%'"
                                Case "Last"
                                    sWhereClause = " LIKE '%" & Param & "'"
                                Case "Content"
                                    sWhereClause = " LIKE '%" & Param & "%'"
                                Case "Equel"
                                    sWhereClause = " = '" & Param & "'"
                            End Select
                    End Select
                Else
                    Select Case nSearchPattern
                        Case "First"
                            sWhereClause = " LIKE '" & Param & "%'"
                        Case "Last"
                            sWhereClause = " LIKE '%" & Param & "'"
                        Case "Content"
                            sWhereClause = " LIKE '%" & Param & "%'"
                        Case "Equel"
                            sWhereClause = " = '" & Param & "'"
                    End Select
                End If
            End If
            If Param.Length = 0 Or Param = "" Then
                WordList(nIndex) = ""
                GoTo Jumpter
            End If
            GoTo RunQuerys

' Shortens the word from the end on each retry. For example, "running" becomes "runnin" when
' nWIndex is 1 and "runni" when it is 2. The length test reads the current Param, so "abc" goes to
' "ab", and then Remove(1,2) gives "a".
regenerate:
            If Param.Length = 0 Or Param = "" Then
                WordList(nIndex) = ""
                GoTo Jumpter
            End If
            If Param.Length > 1 Then
                If IsoStartsWith = False Then
                    Param = strWords(nIndex).Remove(strWords(nIndex).Length - nWIndex, nWIndex)
                Else
                    ' Two-word input keeps the whole word, so these retries query the same term
                    ' again.
                    Param = strWords(nIndex)
                End If
            Else
                Param = strWords(nIndex)
            End If

            If n > 0 Then
                Select Case nLang
                    Case nlanguages.Sinhala
                        Select Case nSearchPattern
                            Case "First"
                                sWhereClause = " LIKE '" & Param & "%'"
                            Case "Last"
                                sWhereClause = " LIKE '%" & Param & "'"
                            Case "Content"
                                sWhereClause = " LIKE '%" & Param & "%'"
                            Case "Equel"
                                sWhereClause = " = '" & Param & "'"
                        End Select
                    Case Else
                        Select Case nSearchPattern
                            Case "First"
                                sWhereClause = " LIKE '" & Param & "%'"
                            Case "Last"
                                sWhereClause = " LIKE '%" & Param & "'"
                            Case "Content"
                                sWhereClause = " LIKE '%" & Param & "%'"
                            Case "Equel"
                                sWhereClause = " = '" & Param & "'"
                        End Select
                End Select
            Else

                Select Case nSearchPattern
                    Case "First"
                        sWhereClause = " LIKE '" & Param & "%'"
                    Case "Last"
                        sWhereClause = " LIKE '%" & Param & "'"
                    Case "Content"
                        sWhereClause = " LIKE '%" & Param & "%'"
                    Case "Equel"
                        sWhereClause = " = '" & Param & "'"

                End Select

            End If

            If Param.Length = 0 Or Param = "" Then
                WordList(nIndex) = ""
                GoTo Jumpter
            End If

' Retry trace for a word that never matches: the first query runs with nWIndex 1. Queries two and
' three come from the regenerate step with nWIndex 2 and 3. Queries four and five come from
' regenerate2 with LineCount 1 and 2. Then LineCount 3 blanks the word.
RunQuerys:
            nWIndex = nWIndex + 1

            ' Gives up on this word and leaves its slot empty, which bounds the retry loop.
            If LineCount > 2 Then
                WordList(nIndex) = ""
                GoTo Jumpter
            End If

            ' A single-word search that has already listed its results makes no further query.
            If EXIT_SEARCH = 1 Then GoTo Jumpter

            ' Called before every query, including retries, and a new command, adapter and DataSet
            ' are made each time.
            LoadDataBase()
            Dim cmd As New SQLiteCommand()
            Dim da As New SQLiteDataAdapter
            Dim ds As New DataSet
            Dim STR_SQL As String = ""
            Dim Running As Integer

            ' Picks the headword column (sour) and the table. English as the source is refined by
            ' the target language, and every other source reads its language-to-English table.
            Select Case nLang
                Case nlanguages.Arabic
                    sour = "Arabic"
                    TableName = "[Arabic_English]"
                Case nlanguages.Chinese
                    sour = "Chinese"
                    TableName = "[Chinese_English]"
                Case nlanguages.English
                    Select Case nSearchLang
                        Case nlanguages.Arabic
                            sour = "ENGLISH"
                            TableName = "[English_Arabic]"
                        Case nlanguages.Chinese
                            sour = "ENGLISH"
                            TableName = "[English_Chinese]"
                        Case nlanguages.French
                            sour = "ENGLISH"
                            TableName = "[English_French]"
                        Case nlanguages.German
                            sour = "ENGLISH"
                            TableName = "[English_German]"
                        Case nlanguages.Hindi
                            STR_SQL = "SELECT ENGLISH FROM [English_Hindi] Where [ENGLISH]" & sWhereClause & ";"
                            sour = "ENGLISH"
                            TableName = "[English_Hindi]"
                        Case nlanguages.Indonesian
                            sour = "ENGLISH"
                            TableName = "[English_Indonesian]"
                        Case nlanguages.Italian
                            sour = "ENGLISH"
                            TableName = "[English_Italian]"
                        Case nlanguages.Japanese
                            sour = "ENGLISH"
                            TableName = "[English_Japanese]"
                        Case nlanguages.Korean
                            sour = "ENGLISH"
                            TableName = "[English_Korean]"
                        Case nlanguages.Sinhala
                            sour = "ENGLISH"
                            TableName = "[English_Sinhala]"
                        Case nlanguages.Spanish
                            sour = "ENGLISH"
                            TableName = "[English_Spanish]"
                        Case nlanguages.Tamil
                            sour = "ENGLISH"
                            TableName = "[English_Tamil]"
                        Case nlanguages.Telugu
                            sour = "ENGLISH"
                            TableName = "[English_Telugu]"
                        Case nlanguages.Urdu
                            sour = "ENGLISH"
                            TableName = "[English_Urdu]"
                        ' English searched against English reads the English_Sinhala table.
                        Case nlanguages.English
                            sour = "ENGLISH"
                            TableName = "[English_Sinhala]"
                    End Select
                Case nlanguages.French
                    sour = "French"
                    TableName = "[French_English]"
                Case nlanguages.German
                    sour = "German"
                    TableName = "[German_English]"
                Case nlanguages.Hindi
                    sour = "Hindi"
                    TableName = "[Hindi_English]"
                Case nlanguages.Indonesian
                    sour = "Indonesian"
                    TableName = "[Indonesian_English]"
                Case nlanguages.Italian
                    sour = "Italian"
                    TableName = "[Italian_English]"
                Case nlanguages.Japanese
                    sour = "Japanese"
                    TableName = "[Japanese_English]"
                Case nlanguages.Korean
                    sour = "Korean"
                    TableName = "[Korean_English]"
                Case nlanguages.Sinhala
                    sour = "SINHALA"
                    TableName = "[Sinhala_English]"
                Case nlanguages.Spanish
                    sour = "Spanish"
                    TableName = "[Spanish_English]"
                Case nlanguages.Tamil
                    sour = "Tamil"
                    TableName = "[Tamil_English]"
                Case nlanguages.Telugu
                    sour = "Telugu"
                    TableName = "[Telugu_English]"
                Case nlanguages.Urdu
                    sour = "Urdu"
                    TableName = "[Urdu_English]"
            End Select

            ' Example: sour "ENGLISH", TableName "[English_French]", pattern "First", word "run"
            ' and nViewCount 20 give SELECT ENGLISH FROM [English_French] WHERE ENGLISH LIKE
            ' 'run%' LIMIT 0,20;
            STR_SQL = "SELECT " & sour & " FROM " & TableName & " WHERE " & sour & sWhereClause & " LIMIT 0," & nViewCount & ";"

            cmd.CommandText = STR_SQL
            cmd.Connection = CN
            da.SelectCommand = cmd
            ds.Clear()
            ' SQLite LIKE is case-insensitive for ASCII letters by default, so "Run%" also matches
            ' "run".
            da.Fill(ds)
            Running = ds.Tables(0).Rows.Count
            If Running > 0 Then
                nLangRecord = 1
                ' Only the first returned row serves as the match for phrase input. ENcodeMark
                ' converts it back for display.
                nFirstMatch = ENcodeMark(ds.Tables(0).Rows(0).Item(0).ToString, nLang)
                ' A first row that encodes to an empty string counts as a miss, and the search
                ' goes back to trim further.
                If nFirstMatch.Length = 0 Or nFirstMatch = "" Then GoTo regenerate

                If ISOSingleWord = False Then
                    EXIT_SEARCH = 0
                    Dim IsExists As Boolean = False
                    ' Compares against every slot, including those of earlier words. A headword
                    ' found first for two different words is therefore kept only once, in the
                    ' earlier slot.
                    For i = 0 To WordList.Length - 1
                        If nFirstMatch = WordList(i) Then IsExists = True
                    Next
                    If IsExists = True Then
                        WordList(nIndex) = ""
                    Else
                        WordList(nIndex) = nFirstMatch
                    End If
                Else
                    nLangRecord = 1
                    ' Marks the search as done. The single-word branch lists all rows and leaves
                    ' the loop for this word at once.
                    EXIT_SEARCH = 1
                    For i = 0 To Running - 1
                        Dim SourceWord As String = ENcodeMark(ds.Tables(0).Rows(i).Item(0).ToString, nLang) & ""
                        Dim WordListSplit() As String
                        ' One cell may hold several entries joined by " | ", and each one becomes
                        ' its own list item.
                        WordListSplit = Split(SourceWord, " | ", -1, CompareMethod.Text)
                        For y As Int16 = 0 To UBound(WordListSplit)
                            ' Image index 2 marks single-word results, and the phrase results
                            ' added after the loop use index 1.
                            lis.Items.Add(WordListSplit(y), 2)
                            ' Progress is by row, not by entry. Example: 5 rows, row 2 gives 2 / 4
                            ' * 100 = 50. One row is the whole search: 100.
                            Dim percent As Double = If(Running = 1, 100, (i / (Running - 1)) * 100)
                            RaiseEvent onSearchWord(toPercent(percent), WordListSplit(y))
                        Next
                    Next
                    ' Jumps past the Dispose calls below and ends the pass.
                    GoTo Jumpter
                End If
            Else
                nLangRecord = 0
                ' No rows returned: the first two misses trim letters through the regenerate step.
                ' Later misses go to regenerate2, which widens the search and finally gives up.
                If nWIndex < 3 Then GoTo regenerate
                GoTo regenerate2
            End If
            ' Reached only when phrase input records a first match for the current word.
            cmd.Dispose()
            da.Dispose()
            ds.Dispose()
            If LineCount >= 3 Then
                WordList(nIndex) = ""
            End If
Jumpter:
        Next

        ' Phrase input is listed only after every word has been processed, in input order, with
        ' empty slots left out.
        If ISOSingleWord = False Then
            Dim ax As Integer = 0
            For ax = 0 To n
                Dim sd As String = WordList(ax) & ""

                If sd.Length = 0 Or sd = "" Then
                Else
                    lis.Items.Add(WordList(ax), 1)
                    ' For phrase results the first event argument is the word's index ax, not a
                    ' percentage as in the single-word branch.
                    RaiseEvent onSearchWord(ax, WordList(ax))
                End If

            Next

        End If
        ' Raised on every path that gets past the early return, whether or not anything matched.
        RaiseEvent onSearchFinsh()

    End Sub
End Class
