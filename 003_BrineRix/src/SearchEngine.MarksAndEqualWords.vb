' Converts punctuation between its plain form and tag markers such as "<j>" for the apostrophe,
' formats percentages, creates a user word table, and fills a ListView with dictionary entries
' that begin with a typed word. A search word goes through DEcodeMark so that its marks match the
' tagged text in the tables. Each row read back goes through ENcodeMark so that it is shown with
' plain marks. Both converters also swap the shared mold and mnew arrays, except for French,
' German, Italian and Spanish. The lookups read through the shared connection CN after
' LoadDataBase, updateOriginalDB writes through CN2, and TableMaintaince works on CNu.
Imports System.Data.SQLite
Imports System.Data.Common
Imports System.Management
Imports System.Security.AccessControl
Imports System.Math
Imports System.Windows.Forms

Partial Public Class SearchEngine

    ''' <summary>
    ''' Turns stored text back into display text in three steps: each mold entry is replaced by the
    ''' mnew entry at the same index, the text is lowercased, and the tags are turned back into
    ''' marks. Both arrays are walked with the bound of mnew, so mold needs at least as many
    ''' entries.
    ''' </summary>
    Function ENcodeMark(ByVal DicEn As String, ByVal nlan As nlanguages) As String

        Dim v As Integer = 0
        'Filter Output
        If nlan = nlanguages.French Or nlan = nlanguages.German Or nlan = nlanguages.Italian Or nlan = nlanguages.Spanish Then

        Else
            For v = 0 To UBound(mnew)
                DicEn = DicEn.Replace(mold(v), mnew(v))
            Next
        End If
        ' Lowercasing comes after the array swap, so the swap sees the original case, and tags
        ' written as "<J>" are also caught by the checks below.
        DicEn = LCase(DicEn)
        v = 0
        ' Each pass replaces every copy of the first tag still present and then jumps to the next
        ' pass, so one tag kind is handled per pass. The bound is fixed from the length at loop
        ' start, and each tag is three characters long, so there are always enough passes. For
        ' example, "it<j>s" has length 6, and the first pass gives "it's".
        For v = 0 To DicEn.Length - 1
            If DicEn.Contains("<j>") Then DicEn = DicEn.Replace("<j>", "'") : GoTo a1
            If DicEn.Contains("<k>") Then DicEn = DicEn.Replace("<k>", "(") : GoTo a1
            If DicEn.Contains("<l>") Then DicEn = DicEn.Replace("<l>", ")") : GoTo a1
            If DicEn.Contains("<m>") Then DicEn = DicEn.Replace("<m>", "-") : GoTo a1
            If DicEn.Contains("<n>") Then DicEn = DicEn.Replace("<n>", ",") : GoTo a1
            If DicEn.Contains("<d>") Then DicEn = DicEn.Replace("<d>", ".") : GoTo a1
a1:
        Next
        Return DicEn
    End Function
    ''' <summary>
    ''' Mirror of ENcodeMark for search text: marks become tags first, then each mnew entry is
    ''' replaced by the mold entry, in the reverse order of ENcodeMark. It is Shared, so
    ''' FindWordExists can call it, and it does not change case.
    ''' </summary>
    Public Shared Function DEcodeMark(ByVal nStr As String, ByVal nlan As nlanguages) As String
        Dim v As Integer = 0
        ' As in ENcodeMark, each pass replaces all copies of one mark kind, and a word holding k
        ' kinds of marks has at least k characters. For example, "o'clock-ish" gets "<j>" in the
        ' first pass and "<m>" in the second. Since "<" and ">" are not in the list, a later pass
        ' never changes a tag written earlier.
        For v = 0 To nStr.Length - 1
            If nStr.Contains("'") Then nStr = nStr.Replace("'", "<j>") : GoTo a1
            If nStr.Contains("(") Then nStr = nStr.Replace("(", "<k>") : GoTo a1
            If nStr.Contains(")") Then nStr = nStr.Replace(")", "<l>") : GoTo a1
            If nStr.Contains("-") Then nStr = nStr.Replace("-", "<m>") : GoTo a1
            If nStr.Contains(",") Then nStr = nStr.Replace(",", "<n>") : GoTo a1
            If nStr.Contains(".") Then nStr = nStr.Replace(".", "<d>") : GoTo a1
a1:
        Next
        ' The language test matches the one in ENcodeMark, so text handled by both with the same
        ' language goes through the array swap both ways or neither.
        If nlan = nlanguages.French Or nlan = nlanguages.German Or nlan = nlanguages.Italian Or nlan = nlanguages.Spanish Then
        Else
            For v = 0 To UBound(mnew)
                nStr = nStr.Replace(mnew(v), mold(v))
            Next
        End If
        Return nStr
    End Function
    Public Shared Function toPercent(ByVal nValue As Double) As String
        ' The value is written with a dot and no exponent in every culture. Text without a dot is
        ' returned whole with "%" added.
        Dim nText As String = nValue.ToString("0.###############", Globalization.CultureInfo.InvariantCulture)
        ' The fraction is cut, not rounded, to at most two digits: 12.3456 gives "12.34%", 0.5
        ' gives "0.5%", and 7 has no dot and gives "7%".
        If nText.Contains(".") Then
            Dim nCount As Integer = nText.Length
            Dim nSp() As String = nText.Split(".")
            Dim ni As Integer = nSp(1).Length
            ' When the fraction has two digits or fewer, Remove is asked to drop zero characters,
            ' so the fraction is kept whole.
            If ni > 2 Then Return nSp(0) & "." & nSp(1).Remove(2, nSp(1).Length - 2) & "%" Else Return nSp(0) & "." & nSp(1).Remove(ni, nSp(1).Length - ni) & "%"
        Else
            Return nText & "%"
        End If

    End Function
    Sub updateOriginalDB(ByVal nsql As String)
        If BugMode = False Then
            ' The second connection opens on first use. In BugMode nothing is written.
            If CN2.State = ConnectionState.Closed Then LoadDataBase2()
            ' The statement text runs as given with no parameters, so the caller builds the whole
            ' SQL.
            Dim cm5 As New SQLiteCommand(nsql, CN2)
            cm5.ExecuteNonQuery()
            cm5.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Makes sure tblWords exists on the user database opened by UserLoadDataBase. Any exception
    ''' from the probe, not only a missing table, leads to the CREATE TABLE. If that also fails, the
    ''' exception goes to the caller.
    ''' </summary>
    Sub TableMaintaince()
        'Create  tblWords table
        Dim cmc As SQLiteCommand
        UserLoadDataBase()
        Try
            cmc = New SQLiteCommand("SELECT * FROM tblWords;", CNu)
            cmc.ExecuteNonQuery()
            cmc.Dispose()
        Catch ex As Exception
            ' wID is filled by SQLite through AUTOINCREMENT, so inserts can leave it out.
            cmc = New SQLiteCommand("CREATE TABLE tblWords (wID integer NOT NULL PRIMARY KEY AUTOINCREMENT,nWord text,nMeaning text,nFistLan text,nSecondLan text,[Image] image,nTime text,nCount  integer,nCategory Text);", CNu)
            cmc.ExecuteNonQuery()
            cmc.Dispose()
        End Try
    End Sub
    'Compare tables--------------------------- 
    Sub FindEqualWord(ByVal word As String, ByVal lis As ListView, ByVal nLang As nlanguages, ByVal nMaxCount As Integer, ByVal unicode As Boolean)
        ' EW holds the display text of each row from the first Sinhala query so that the second
        ' query can skip the same words. nu counts the added items and is passed as each item's
        ' image index, starting at 1.
        Dim EW As New ArrayList
        Dim nu As Integer = 0
        Dim sql As String = ""
        ' Nothing is searched or cleared when the word is empty or SqlError reports it. A language
        ' other than Sinhala, English or Tamil also leaves the list as it was.
        If word <> "" And SqlError(word.Trim) = False Then
            LoadDataBase()
            ' Each branch decodes the word and matches it as a prefix by adding "%" to the bound
            ' parameter. It caps the rows with LIMIT 0,nMaxCount, which means no offset and at
            ' most nMaxCount rows.
            If nLang = nlanguages.Sinhala Then
                '----------------------Singhala to Singhala----------------------------------   
                word = DEcodeMark(word.Trim, nLang)
                sql = "SELECT * FROM (tblInputKit) WHERE Unicode LIKE @word ORDER BY Unicode " & _
                  "LIMIT 0," & nMaxCount & ";"
                Dim cmd As New SQLiteCommand(sql, CN)
                cmd.Parameters.AddWithValue("@word", word.Trim & "%")
                Dim da As New SQLiteDataAdapter(cmd)
                Dim ds As New DataSet
                ds.Clear()
                da.Fill(ds)
                ' The list is cleared only after the query has run, so an exception from Fill
                ' leaves the old items in place.
                lis.Items.Clear()
                If ds.Tables(0).Rows.Count > 0 Then
                    Dim cnt As Integer = ds.Tables(0).Rows.Count
                    'Code for  the search prints the importent results at the back 
                    For x = 0 To ds.Tables(0).Rows.Count - 1
                        nu = nu + 1
                        Dim det As String = ""
                        ' With unicode False, the display text goes through fnConverter.Uni_DL,
                        ' but the Tag always keeps the encoded Unicode text.
                        If unicode = True Then
                            det = ENcodeMark(ds.Tables(0).Rows(x)("Unicode").ToString, nLang)
                        Else
                            det = fnConverter.Uni_DL(ENcodeMark(ds.Tables(0).Rows(x)("Unicode").ToString, nLang))
                        End If
                        EW.Add(det)
                        lis.Items.Add(det, nu).Tag = ENcodeMark(ds.Tables(0).Rows(x)("Unicode").ToString, nLang)
                    Next
                End If

                'Code for  the search printing less important results The end
                'End of English Dicty
                If nMaxCount <= ds.Tables(0).Rows.Count Then
                Else
                    '---------------------------------English to Singhala--------------------------------
                    nMaxCount = nMaxCount - ds.Tables(0).Rows.Count
                    ' Only the free slots are asked of Sinhala_English: with nMaxCount 10 and 4
                    ' rows from tblInputKit, this query gets LIMIT 0,6. Words skipped below
                    ' because they are already shown still use up slots, so the list can end with
                    ' fewer than nMaxCount items.
                    sql = ""
                    Dim Sinhalata As String = "SINHALA"
                    sql = "SELECT * FROM (Sinhala_English) Where SINHALA" & " LIKE @word ORDER BY " & Sinhalata & " " & _
                     "LIMIT 0," & nMaxCount & ";"
                    Dim cmd2 As New SQLiteCommand(sql, CN)
                    cmd2.Parameters.AddWithValue("@word", word.Trim & "%")
                    Dim da2 As New SQLiteDataAdapter(cmd2)
                    Dim ds2 As New DataSet
                    ds2.Clear()
                    da2.Fill(ds2)
                    If ds2.Tables(0).Rows.Count > 0 Then
                        'Code for  the search prints the importent results at the back 
                        For x = 0 To ds2.Tables(0).Rows.Count - 1
                            Dim det As String = ENcodeMark(ds2.Tables(0).Rows(x)(Sinhalata).ToString, nLang)
                            '//////////////////The Lets eliminate the Bamini Stuff/////////
                            If unicode = True Then
                            Else
                                det = fnConverter.Uni_DL(ENcodeMark(ds2.Tables(0).Rows(x)(Sinhalata).ToString, nLang))
                            End If
                            '-------------------------change starts hare
                            '------------------------------------------------
                            Dim do1 As Boolean = False
                            ' A row whose display text equals any word from the first query is not
                            ' added again.
                            For v = 0 To EW.Count - 1
                                If det = EW.Item(v) Then do1 = True
                            Next
                            If do1 = False Then
                                Dim SLData As String = ""
                                Dim T As Integer = 0
                                Dim M As Integer = 0
                                ' For each DicTable row, the first cell is read as a column name
                                ' of the result row and the second is put in front of that
                                ' column's value. The value is split on " | " and only its first
                                ' part is kept, so "a | b" gives the prefix followed by "a". Each
                                ' later DicTable row that yields a value overwrites SLData, so the
                                ' last one wins. A single empty part leaves SLData as it was.
                                For T = 0 To UBound(DicTable)
                                    Dim Dictytable As String = DicTable(T, 0)
                                    Dim Selector As String = DicTable(T, 1)
                                    'DecodeMark 
                                    Dim item() As String = Split(ENcodeMark(ds2.Tables(0).Rows(x)(Dictytable).ToString, nLang) & "", " | ", , CompareMethod.Text)
                                    If UBound(item) = 0 And item(0) <> "" Then
                                        SLData = (Selector & item(0))

                                    ElseIf UBound(item) > 0 Then
                                        SLData = (Selector & item(0))
                                    End If
                                Next
                                nu = nu + 1
                                ' The item shows the word with SLData in brackets, and with no
                                ' DicTable value it shows "word ()". Tag here is det, which is the
                                ' converted text when unicode is False, unlike the items from the
                                ' first query.
                                Dim lvitm As ListViewItem = lis.Items.Add(det & " (" & SLData & ")", nu)
                                lvitm.Tag = det
                                lvitm.ToolTipText = SLData
                            End If

                            'End change--------------
                        Next
                    End If
                    cmd2.Dispose()
                    da2.Dispose()
                    ds2.Dispose()
                End If
                ' The first query's objects are released only after the second query, since its
                ' row count was still needed there.
                cmd.Dispose()
                da.Dispose()
                ds.Dispose()
            ElseIf nLang = nlanguages.English Then
                '---------------------------------English to English--------------------------------
                'Code  for WordNet UI
                word = DEcodeMark(word.Trim, nLang)
                lis.Items.Clear()
                'End of WordNet
                sql = ""
                Dim EnglishEn As String = "ENGLISH"
                ' English rows are shown as stored after ENcodeMark; the unicode flag is not used
                ' in this branch.
                sql = "SELECT * FROM (English_Sinhala) Where ENGLISH" & " LIKE @word ORDER BY " & EnglishEn & " " & _
                 "LIMIT 0," & nMaxCount & ";"
                Dim cmd As New SQLiteCommand(sql, CN)
                cmd.Parameters.AddWithValue("@word", word.Trim & "%")
                Dim da As New SQLiteDataAdapter(cmd)
                Dim ds As New DataSet
                ds.Clear()
                da.Fill(ds)
                If ds.Tables(0).Rows.Count > 0 Then
                    For x = 0 To ds.Tables(0).Rows.Count - 1
                        Dim det As String = ENcodeMark(ds.Tables(0).Rows(x)(EnglishEn).ToString, nLang)
                        Dim SLData As String = ""
                        Dim T As Integer = 0
                        Dim M As Integer = 0
                        For T = 0 To UBound(DicTable)
                            Dim Dictytable As String = DicTable(T, 0)
                            Dim Selector As String = DicTable(T, 1)
                            'DecodeMark 
                            Dim item() As String = Split(ENcodeMark(ds.Tables(0).Rows(x)(Dictytable).ToString, nLang) & "", " | ", , CompareMethod.Text)
                            If UBound(item) = 0 And item(0) <> "" Then
                                SLData = (Selector & item(0))

                            ElseIf UBound(item) > 0 Then
                                SLData = (Selector & item(0))
                            End If
                        Next
                        nu = nu + 1
                        Dim lvitm As ListViewItem = lis.Items.Add(det & " (" & SLData & ")", nu)
                        lvitm.Tag = det
                        lvitm.ToolTipText = SLData
                    Next
                End If
                cmd.Dispose()
                da.Dispose()
                ds.Dispose()
            ElseIf nLang = nlanguages.Tamil Then
                '---------------------------------Tamil to Tamil--------------------------------
                'Code  for WordNet UI
                word = DEcodeMark(word.Trim, nLang)
                lis.Items.Clear()
                'End of WordNet
                sql = ""
                Dim vTamil As String = "Tamil"
                sql = "SELECT * FROM (Tamil_English) Where Tamil" & " LIKE @word ORDER BY " & vTamil & " " & _
                 "LIMIT 0," & nMaxCount & ";"
                Dim cmd As New SQLiteCommand(sql, CN)
                cmd.Parameters.AddWithValue("@word", word.Trim & "%")
                Dim da As New SQLiteDataAdapter(cmd)
                Dim ds As New DataSet
                ds.Clear()
                da.Fill(ds)
                If ds.Tables(0).Rows.Count > 0 Then
                    For x = 0 To ds.Tables(0).Rows.Count - 1
                        Dim det As String = ENcodeMark(ds.Tables(0).Rows(x)(vTamil).ToString, nLang)
                        If unicode = True Then

                        Else
                            ' With unicode False, the Tamil text goes through
                            ' fnConverter.TamilUni_Bamini for display, and the Tag then holds that
                            ' converted text.
                            det = fnConverter.TamilUni_Bamini(ENcodeMark(ds.Tables(0).Rows(x)(vTamil).ToString, nLang))
                        End If
                        Dim SLData As String = ""
                        Dim T As Integer = 0
                        Dim M As Integer = 0
                        For T = 0 To UBound(DicTable)
                            Dim Dictytable As String = DicTable(T, 0)
                            Dim Selector As String = DicTable(T, 1)
                            'DecodeMark 
                            Dim item() As String = Split(ENcodeMark(ds.Tables(0).Rows(x)(Dictytable).ToString, nLang) & "", " | ", , CompareMethod.Text)
                            If UBound(item) = 0 And item(0) <> "" Then
                                SLData = (Selector & item(0))

                            ElseIf UBound(item) > 0 Then
                                SLData = (Selector & item(0))
                            End If
                        Next
                        nu = nu + 1
                        Dim lvitm As ListViewItem = lis.Items.Add(det & " (" & SLData & ")", nu)
                        lvitm.Tag = det
                        lvitm.ToolTipText = SLData
                    Next
                End If
                cmd.Dispose()
                da.Dispose()
                ds.Dispose()
                'End of Tamil
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reports whether English_Sinhala has any ENGLISH value matching the word, which is processed
    ''' with the Sinhala rules. No "%" is added, so only a whole-value match counts, though SQLite's
    ''' LIKE ignores case for ASCII letters and any % or _ in the word still acts as a wildcard.
    ''' </summary>
    Shared Function FindWordExists(ByVal word As String) As Boolean

        If word <> "" And SqlError(word.Trim) = False Then
            ' CloseHandle leaves the shared connection disposed, so it is opened again here as in
            ' every other lookup.
            LoadDataBase()
            word = DEcodeMark(word.Trim, nlanguages.Sinhala)
            Dim sql As String = "SELECT ENGLISH FROM (English_Sinhala) Where ENGLISH LIKE @word;"
            Dim cmd As New SQLiteCommand(sql, CN)
            cmd.Parameters.AddWithValue("@word", word)
            Dim da As New SQLiteDataAdapter(cmd)
            Dim ds As New DataSet
            ds.Clear()
            da.Fill(ds)
            If ds.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If

        Else
            Return False
        End If

    End Function
End Class
