' Adds an English word, with a meaning in one other language, to the dictionary database. The user
' types the English word, may turn on search to list matches in lisFind, picks a word class and
' types the meaning. fnAddWord then stages the meaning and class as a row of lisFind, and fnUpdate
' writes each staged row. For each row, fnUpdate inserts or extends the English-to-language table
' first and the language-to-English table second, passes every SQL statement to
' WEng.updateOriginalDB, and finally records the whole entry with WEng.setUserDB. The Addon flag,
' TextSearchin and the rows of lisFind carry state between these steps, and AddNewLanguage, set
' when the form becomes visible, picks the tables and the meaning language.
Imports System.Data.SQLite
Imports System.Data.OleDb
Imports BrineRix.SearchEngine

Public Class P_AddWord

    ''' <summary>
    ''' Set by fnAddWord and cleared by fnUpdate once it has written a non-empty list. fnUpdate
    ''' refuses to write while this is False, so a save needs at least one ButSave click after the
    ''' form is shown or after the last completed save.
    ''' </summary>
    Private Addon As Boolean = False
    Private rc As Integer = Nothing
    Private rc2 As Integer = Nothing

    ''' <summary>
    ''' One command object is reused by fnUpdate for all four statements per row: the forward
    ''' SELECT, the forward UPDATE, the reverse SELECT and the reverse UPDATE. Its CommandText is
    ''' overwritten before each use.
    ''' </summary>
    Dim cmd As New SQLiteCommand
    ''' <summary>
    ''' Used both to fill dts from cmd and as the holder of cmd as its UpdateCommand, which fnUpdate
    ''' then executes directly.
    ''' </summary>
    Dim adp As New SQLiteDataAdapter
    ''' <summary>
    ''' Holds the result of the latest SELECT only. fnUpdate resets it before each Fill and reads
    ''' Tables(0).
    ''' </summary>
    Private dts As New DataSet

    ''' <summary>
    ''' True while lisFind shows search results rather than staged meanings. fnAddWord uses it to
    ''' clear those results before it stages the first meaning. It follows ChSearch, and
    ''' VisibleChanged sets it to True.
    ''' </summary>
    Private TextSearchin As Boolean
    ''' <summary>
    ''' The current value of the chosen class column in the matched row, or "" when no row matched.
    ''' It decides whether fnUpdate appends a meaning with " | " or sets the column outright. Each
    ''' table step overwrites it.
    ''' </summary>
    Private RowText As String

    'Update DB row count
    Dim rcU As Integer = Nothing
    Dim rc2U As Integer = Nothing
    Dim cmdU As New SQLiteCommand
    Dim adpU As New OleDbDataAdapter
    '2nd table
    Dim rcU2 As Integer = Nothing
    Dim rc2U2 As Integer = Nothing
    Dim cmdU2 As New SQLiteCommand
    Dim adpU2 As New OleDbDataAdapter
    '3rd table 
    Dim rcU3 As Integer = Nothing
    Dim rc2U3 As Integer = Nothing
    Dim cmdU3 As New SQLiteCommand
    Dim adpU3 As New OleDbDataAdapter

    Private dtsU As New DataSet
    Private dtsU2 As New DataSet
    Private dtsU3 As New DataSet

    ' // tmp var

    Private RecordCU As Integer 'Record count       
    Private Update_Date As DateTime
    Private UpdateID As Integer
    Private UpCount As Integer

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Converts the typed text phonetically into the meaning box. Writing txtSinhala.Text raises
    ''' txtSinhala_TextChanged, which updates the Save button. The panel holding this box is shown
    ''' only when the meaning language is Sinhala.
    ''' </summary>
    Private Sub txtSinglish_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSinglish.TextChanged
        'above function WEng calling 
        txtSinhala.Text = WEngPhonetic.SinhaleStartText(txtSinglish.Text)

    End Sub

    ''' <summary>
    ''' Save stays disabled until the meaning box has at least one character. The English word and
    ''' the class are checked later, in fnAddWord.
    ''' </summary>
    Public Sub ActiveStatus()

        If txtSinhala.TextLength = 0 Then
            ButSave.Enabled = False
        Else
            ButSave.Enabled = True
        End If

     
    End Sub
    ''' <summary>
    ''' In search mode, each keystroke replaces the list with the matches for the current English
    ''' text. The Save button state is rechecked on every change, whether or not search is on.
    ''' </summary>
    Private Sub txtEng_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEng.TextChanged
        'if text mode search entring to txtbox text will search.        
        If ChSearch.Checked = True Then
            ' Clearing first keeps the list from piling up results from earlier keystrokes.
            lisFind.Rows.Clear()
            WEng.MiniSearchText(txtEng.Text, lisFind, AddNewLanguage)
        End If

        ActiveStatus()

    End Sub
 

    ''' <summary>
    ''' Turning search on runs a search at once for the text already typed, so the user does not
    ''' have to edit the word to see matches. Turning it off leaves the list as it is.
    ''' </summary>
    Private Sub ChSearch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChSearch.CheckedChanged

        ' Kept in step with the checkbox, including when fnAddWord unchecks it in code.
        TextSearchin = ChSearch.Checked

        If ChSearch.Checked = True Then
            WEng.MiniSearchText(txtEng.Text, lisFind, AddNewLanguage)
        
        End If

    End Sub

    ''' <summary>
    ''' Asks before it discards the list. Yes clears it and disables both Reset and Update. No
    ''' leaves the rows in place and enables both buttons. With an empty list it does nothing, and
    ''' no prompt is shown.
    ''' </summary>
    Public Sub fnReset()
        Dim rs As MsgBoxResult
        If lisFind.Rows.Count > 0 Then
            rs = MsgBox("Do you won’t rest list", MsgBoxStyle.YesNo + MsgBoxStyle.Information, OSName)


            ' After a clear there is nothing to reset or write, so both buttons go off until
            ' fnAddWord stages a row again.
            If rs = MsgBoxResult.Yes Then
                lisFind.Rows.Clear()
                Button1.Enabled = False
                cmdUpdate.Enabled = False
            Else
                Button1.Enabled = True
                cmdUpdate.Enabled = True
            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' Reset button; the confirmation and clearing are in fnReset.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        fnReset()
    End Sub

    ''' <summary>
    ''' Addon is set before the text and class check, so it becomes True even when no row is staged.
    ''' </summary>
    Public Sub fnAddWord()

        Addon = True

        ' Reset becomes available as soon as Save is clicked, even when the check below stages
        ' nothing.
        Button1.Enabled = True
        ' // reset

        If txtEng.Text <> "" And txtSinhala.Text <> "" And cmbSubject.Items.Contains(cmbSubject.Text) Then
            ' A row is staged only when the English word and the meaning are non-empty and the
            ' class text exactly matches an item of cmbSubject. fnUpdate maps that display text to
            ' a column name. If the list holds search results, they are cleared once and search
            ' mode ends, so later clicks only append to the staged meanings.
            If TextSearchin = True Then
                lisFind.Rows.Clear()
                TextSearchin = False
                ' Unchecking raises ChSearch_CheckedChanged, which sets TextSearchin to False
                ' again and runs no search because the box is now unchecked.
                ChSearch.Checked = False
                ' Row layout that fnUpdate relies on: cell 0 is the meaning text and cell 1 is the
                ' class display text.
                lisFind.Rows.Add(txtSinhala.Text, cmbSubject.Text)
                lblCount.Text = ""
            Else
                lisFind.Rows.Add(txtSinhala.Text, cmbSubject.Text)
                lblCount.Text = ""
            End If
        End If

        ' Update is enabled whether or not a row was staged. fnUpdate does nothing when the list
        ' is empty.
        cmdUpdate.Enabled = True

    End Sub


    ''' <summary>
    ''' Save stages a meaning. Nothing reaches the database until Update is clicked.
    ''' </summary>
    Private Sub ButSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSave.Click
        fnAddWord()

    End Sub
    ''' <summary>
    ''' Writes all staged rows.
    ''' </summary>
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        fnUpdate()
    End Sub

    ''' <summary>
    ''' Writes every row of lisFind to both directions of the dictionary for AddNewLanguage. All
    ''' rows share the one English word from txtEng. For each row it looks up the English word in
    ''' the forward table, inserts the word if it is absent, and sets or appends the meaning in the
    ''' class column. It then repeats the same steps with the meaning as the key in the reverse
    ''' table. Every statement also goes to WEng.updateOriginalDB, and the entry as a whole goes to
    ''' WEng.setUserDB.
    ''' </summary>
    Public Sub fnUpdate()

        '//new language function
        Dim allsubjective As String, mysubjective As String

        ' Prepares dbHelper.CN, which every command below uses.
        dbHelper.LoadDataBase()

        ' The last row index. The loop runs from 0 to Count - 1, so it covers each staged row.
        Dim count As Integer
        ' Without a prior Save click, Addon is False and only a prompt is shown. With Addon True
        ' but an empty list, nothing runs and Addon stays True.
        If Addon = True Then

            If lisFind.Rows.Count > 0 Then

                'Singlish Encode to UNICODE
                Dim STxt As String = Utility.DEcodeMark(txtEng.Text, AddNewLanguage)
                ' Doubling single quotes lets the word sit inside a quoted SQL literal. For
                ' example, o'clock becomes o''clock. The English word is decoded and quoted once
                ' and reused for every row.
                Dim SqlTxt As String = Replace(STxt, "'", "''")

                ' Names the table for the INSERT. It is reset before each UPDATE block, whose
                ' statements name their table directly.
                Dim ModelTable As String = ""
                Dim qs As String = "", iHEAD As String
                Dim iHEADOL As String
                Dim i As Integer
                'count start
                count = lisFind.Rows.Count - 1

                'For Add table Enlish Sinhala
                For i = 0 To count
                    ' Cleared per row so a previous row's existing meaning is never appended to
                    ' this row's column.
                    RowText = ""
                    'allsubjective comes help to select coloms
                    'lisFind.Rows(i).Cells(1) comes English Subjective selection
                    iHEADOL = lisFind.Rows(i).Cells(1).Value
                    Dim jj As Integer = 0


                    'Now Language name get to variable
                    For jj = 0 To UBound(Utility.DicTableDefini, 1)
                        ' The match is on the display text, not the position. cmbSubject is
                        ' Sorted, so its item order differs from DicTableDefini. The loop does not
                        ' stop at the first match, so the last matching index wins. fnAddWord
                        ' stages only a class of the list, so one entry always matches.
                        If iHEADOL = Utility.DicTableDefini(jj, 0) Then
                            allsubjective = Utility.DicTable(jj, 0)
                        End If
                    Next

                    ' iHead is Second Language Word
                    iHEAD = lisFind.Rows(i).Cells(0).Value
                    ' The meaning is trimmed before decoding, so stray spaces around it are not
                    ' stored.
                    iHEAD = Utility.DEcodeMark(iHEAD.Trim, AddNewLanguage)
                    ' The quoted form is used inside SQL literals. The unquoted iHEAD goes into
                    ' the history string instead.
                    Dim SqlHead As String = Replace(iHEAD, "'", "''")
                    ' The ENGLISH value the UPDATE below matches: the typed word, or that of the row
                    ' the LIKE lookup finds.
                    Dim SqlKey As String = SqlTxt


                    ' nlanguages.English and nlanguages.Sinhala both write to English_Sinhala. The
                    ' table follows AddNewLanguage, the language the screen labels and searches.
                    Select Case AddNewLanguage
                        Case nlanguages.Arabic
                            ' In SQLite, LIKE with no wildcard compares case-insensitively for
                            ' ASCII, and a % or _ in the word acts as a wildcard. The UPDATE below
                            ' matches ENGLISH with = on the word of the row found here.
                            cmd.CommandText = "SELECT * FROM English_Arabic Where ENGLISH LIKE '" & SqlTxt & "';"
                            ModelTable = "English_Arabic"
                        Case nlanguages.Chinese
                            cmd.CommandText = "SELECT * FROM English_Chinese Where ENGLISH LIKE '" & SqlTxt & "';"
                            ModelTable = "English_Chinese"
                        Case nlanguages.English
                            cmd.CommandText = "SELECT * FROM English_Sinhala Where ENGLISH LIKE '" & SqlTxt & "';"
                            ModelTable = "English_Sinhala"
                        Case nlanguages.French
                            cmd.CommandText = "SELECT * FROM English_French Where ENGLISH LIKE '" & SqlTxt & "';"
                            ModelTable = "English_French"
                        Case nlanguages.German
                            cmd.CommandText = "SELECT * FROM English_German Where ENGLISH LIKE '" & SqlTxt & "';"
                            ModelTable = "English_German"
                        Case nlanguages.Hindi
                            cmd.CommandText = "SELECT * FROM English_Hindi Where ENGLISH LIKE '" & SqlTxt & "';"
                            ModelTable = "English_Hindi"
                        Case nlanguages.Indonesian
                            cmd.CommandText = "SELECT * FROM English_Indonesian Where ENGLISH LIKE '" & SqlTxt & "';"
                            ModelTable = "English_Indonesian"
                        Case nlanguages.Italian
                            cmd.CommandText = "SELECT * FROM English_Italian Where ENGLISH LIKE '" & SqlTxt & "';"
                            ModelTable = "English_Italian"
                        Case nlanguages.Japanese
                            cmd.CommandText = "SELECT * FROM English_Japanese Where ENGLISH LIKE '" & SqlTxt & "';"
                            ModelTable = "English_Japanese"
                        Case nlanguages.Korean
                            cmd.CommandText = "SELECT * FROM English_Korean Where ENGLISH LIKE '" & SqlTxt & "';"
                            ModelTable = "English_Korean"
                        Case nlanguages.Sinhala
                            cmd.CommandText = "SELECT * FROM English_Sinhala Where ENGLISH LIKE '" & SqlTxt & "';"
                            ModelTable = "English_Sinhala"
                        Case nlanguages.Spanish
                            cmd.CommandText = "SELECT * FROM English_Spanish Where ENGLISH LIKE '" & SqlTxt & "';"
                            ModelTable = "English_Spanish"
                        Case nlanguages.Tamil
                            cmd.CommandText = "SELECT * FROM English_Tamil Where ENGLISH LIKE '" & SqlTxt & "';"
                            ModelTable = "English_Tamil"
                        Case nlanguages.Telugu
                            cmd.CommandText = "SELECT * FROM English_Telugu Where ENGLISH LIKE '" & SqlTxt & "';"
                            ModelTable = "English_Telugu"
                        Case nlanguages.Urdu
                            cmd.CommandText = "SELECT * FROM English_Urdu Where ENGLISH LIKE '" & SqlTxt & "';"
                            ModelTable = "English_Urdu"
                    End Select

                    ' The connection is reassigned before each use, since the same cmd object
                    ' serves every statement.
                    cmd.Connection = dbHelper.CN
                    adp.SelectCommand = cmd
                    ' Reset drops the previous query's table. Without it, Fill would add this
                    ' query's rows to the existing table, and Tables(0) would mix results from
                    ' both lookups.
                    dts.Reset()
                    adp.Fill(dts)

                    'If Num Word Select 
                    Dim MainDTS As DataTable = dts.Tables(0)
                    ' No row for the English word, so a new row is inserted holding only the word
                    ' and this class's meaning. RowText stays "", so the UPDATE below writes the
                    ' same meaning again.
                    If dts.Tables(0).Rows.Count = 0 Then

                        ' Example: the English word sun, class column C and meaning m give INSERT
                        ' INTO English_Sinhala(ENGLISH,C) VALUES('sun','m'); for the Sinhala case.
                        Dim InsertQs As String = "INSERT INTO " & ModelTable & "(ENGLISH," & allsubjective & ") VALUES('" & SqlTxt & "','" & SqlHead & "');"
                        'Add data to database
                        Dim cmdInsert As New SQLiteCommand(InsertQs, dbHelper.CN)
                        cmdInsert.ExecuteNonQuery()
                        ' The same statement text is also handed on, so the other store receives
                        ' the identical change.
                        WEng.updateOriginalDB(InsertQs)
                    Else
                        ' When several rows match, only the first row's current value and ENGLISH
                        ' key are used.
                        If MainDTS.Rows.Count > 0 Then
                            ' Convert.ToString turns a DBNull column into "", so an empty column
                            ' is set rather than appended to.
                            RowText = Convert.ToString(MainDTS.Rows(0)(allsubjective))
                            ' The stored spelling is used as the key, so a row found by the LIKE
                            ' lookup with different letter case is the one that gets updated.
                            SqlKey = Replace(Convert.ToString(MainDTS.Rows(0)("ENGLISH")), "'", "''")
                        End If
                    End If

                    'Qstring first Table
                    ModelTable = ""
                    ' Builds the forward UPDATE. An existing value is kept and the new meaning is
                    ' appended after " | ". For example, existing "a" and new "b" give "a | b". An
                    ' empty value is replaced by the meaning alone. The existing text is
                    ' quote-doubled again because it came back from the database unescaped.
                    Select Case AddNewLanguage
                        Case nlanguages.Arabic
                            If RowText <> "" Then
                                qs = "UPDATE English_Arabic SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE English_Arabic SET " & allsubjective & " ='" & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            End If
                        Case nlanguages.Chinese
                            If RowText <> "" Then
                                qs = "UPDATE English_Chinese SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE English_Chinese SET " & allsubjective & " ='" & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            End If
                        Case nlanguages.English
                            If RowText <> "" Then
                                qs = "UPDATE English_Sinhala SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE English_Sinhala SET " & allsubjective & " ='" & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            End If
                        Case nlanguages.French
                            If RowText <> "" Then
                                qs = "UPDATE English_French SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE English_French SET " & allsubjective & " ='" & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            End If
                        Case nlanguages.German
                            If RowText <> "" Then
                                qs = "UPDATE English_German SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE English_German SET " & allsubjective & " ='" & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            End If
                        Case nlanguages.Hindi
                            If RowText <> "" Then
                                qs = "UPDATE English_Hindi SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE English_Hindi SET " & allsubjective & " ='" & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            End If
                        Case nlanguages.Indonesian
                            If RowText <> "" Then
                                qs = "UPDATE English_Indonesian SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE English_Indonesian SET " & allsubjective & " ='" & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            End If
                        Case nlanguages.Italian
                            If RowText <> "" Then
                                qs = "UPDATE English_Italian SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE English_Italian SET " & allsubjective & " ='" & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            End If
                        Case nlanguages.Japanese
                            If RowText <> "" Then
                                qs = "UPDATE English_Japanese SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE English_Japanese SET " & allsubjective & " ='" & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            End If
                        Case nlanguages.Korean
                            If RowText <> "" Then
                                qs = "UPDATE English_Korean SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE English_Korean SET " & allsubjective & " ='" & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            End If
                        Case nlanguages.Sinhala
                            If RowText <> "" Then
                                qs = "UPDATE English_Sinhala SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE English_Sinhala SET " & allsubjective & " ='" & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            End If
                        Case nlanguages.Spanish
                            If RowText <> "" Then
                                qs = "UPDATE English_Spanish SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE English_Spanish SET " & allsubjective & " ='" & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            End If
                        Case nlanguages.Tamil
                            If RowText <> "" Then
                                qs = "UPDATE English_Tamil SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE English_Tamil SET " & allsubjective & " ='" & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            End If
                        Case nlanguages.Telugu
                            If RowText <> "" Then
                                qs = "UPDATE English_Telugu SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE English_Telugu SET " & allsubjective & " ='" & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            End If
                        Case nlanguages.Urdu
                            If RowText <> "" Then
                                qs = "UPDATE English_Urdu SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE English_Urdu SET " & allsubjective & " ='" & SqlHead & "' WHERE ENGLISH='" & SqlKey & "';"
                            End If
                    End Select


                    'Add data to database
                    cmd.CommandText = qs
                    cmd.Connection = dbHelper.CN
                    adp.UpdateCommand = cmd
                    ' The UPDATE runs directly on the connection through the adapter's
                    ' UpdateCommand slot. No DataSet changes are pushed.
                    adp.UpdateCommand.ExecuteNonQuery()


                    ' Mirrors the forward UPDATE, as for the INSERT above.
                    WEng.updateOriginalDB(qs)

                    ' Cleared so the forward table's value cannot leak into the reverse step when
                    ' the meaning has no reverse row.
                    RowText = ""
                    ' The column that holds the meaning in the reverse table. It is also used as
                    ' the INSERT column list, so it must match the column tested in the WHERE of
                    ' the reverse SELECT.
                    Dim O_SelectLang As String = "SINHALA"

                    ' Reverse lookup: the table keyed by the meaning, where the class column holds
                    ' English words. The English and Sinhala cases both use Sinhala_English,
                    ' matching the forward step.
                    Select Case AddNewLanguage
                        Case nlanguages.Arabic
                            cmd.CommandText = "SELECT * FROM Arabic_English Where Arabic LIKE '" & SqlHead & "';"
                            O_SelectLang = "Arabic"
                            ModelTable = "Arabic_English"
                        Case nlanguages.Chinese
                            cmd.CommandText = "SELECT * FROM Chinese_English Where Chinese LIKE '" & SqlHead & "';"
                            O_SelectLang = "Chinese"
                            ModelTable = "Chinese_English"
                        Case nlanguages.English
                            cmd.CommandText = "SELECT * FROM Sinhala_English Where SINHALA LIKE '" & SqlHead & "';"
                            O_SelectLang = "SINHALA"
                            ModelTable = "Sinhala_English"
                        Case nlanguages.French
                            cmd.CommandText = "SELECT * FROM French_English Where French LIKE '" & SqlHead & "';"
                            O_SelectLang = "French"
                            ModelTable = "French_English"
                        Case nlanguages.German
                            cmd.CommandText = "SELECT * FROM German_English Where German LIKE '" & SqlHead & "';"
                            O_SelectLang = "German"
                            ModelTable = "German_English"
                        Case nlanguages.Hindi
                            cmd.CommandText = "SELECT * FROM Hindi_English Where Hindi LIKE '" & SqlHead & "';"
                            O_SelectLang = "Hindi"
                            ModelTable = "Hindi_English"
                        Case nlanguages.Indonesian
                            cmd.CommandText = "SELECT * FROM Indonesian_English Where Indonesian LIKE '" & SqlHead & "';"
                            O_SelectLang = "Indonesian"
                            ModelTable = "Indonesian_English"
                        Case nlanguages.Italian
                            cmd.CommandText = "SELECT * FROM Italian_English Where Italian LIKE '" & SqlHead & "';"
                            O_SelectLang = "Italian"
                            ModelTable = "Italian_English"
                        Case nlanguages.Japanese
                            cmd.CommandText = "SELECT * FROM Japanese_English Where Japanese LIKE '" & SqlHead & "';"
                            O_SelectLang = "Japanese"
                            ModelTable = "Japanese_English"
                        Case nlanguages.Korean
                            cmd.CommandText = "SELECT * FROM Korean_English Where Korean LIKE '" & SqlHead & "';"
                            O_SelectLang = "Korean"
                            ModelTable = "Korean_English"
                        Case nlanguages.Sinhala
                            cmd.CommandText = "SELECT * FROM Sinhala_English Where SINHALA LIKE '" & SqlHead & "';"
                            O_SelectLang = "SINHALA"
                            ModelTable = "Sinhala_English"
                        Case nlanguages.Spanish
                            cmd.CommandText = "SELECT * FROM Spanish_English Where Spanish LIKE '" & SqlHead & "';"
                            O_SelectLang = "Spanish"
                            ModelTable = "Spanish_English"
                        Case nlanguages.Tamil
                            cmd.CommandText = "SELECT * FROM Tamil_English Where Tamil LIKE '" & SqlHead & "';"
                            O_SelectLang = "Tamil"
                            ModelTable = "Tamil_English"
                        Case nlanguages.Telugu
                            cmd.CommandText = "SELECT * FROM Telugu_English Where Telugu LIKE '" & SqlHead & "';"
                            O_SelectLang = "Telugu"
                            ModelTable = "Telugu_English"
                        Case nlanguages.Urdu
                            cmd.CommandText = "SELECT * FROM Urdu_English Where Urdu LIKE '" & SqlHead & "';"
                            O_SelectLang = "Urdu"
                            ModelTable = "Urdu_English"
                    End Select

                    cmd.Connection = dbHelper.CN
                    adp.SelectCommand = cmd
                    ' Reset again so Tables(0) holds this reverse lookup alone, not the forward
                    ' lookup's rows.
                    dts.Reset()
                    adp.Fill(dts)

                    'If Num Word Select 
                    If dts.Tables(0).Rows.Count = 0 Then
                        ' A new reverse row holds the meaning as the key and the English word in
                        ' the class column. Example: meaning m, class column C and word sun give
                        ' INSERT INTO Sinhala_English(SINHALA,C) VALUES('m','sun');.
                        Dim InsertQs As String = "INSERT INTO " & ModelTable & "(" & O_SelectLang & "," & allsubjective & ") VALUES('" & SqlHead & "','" & SqlTxt & "');"
                        'Add data to database
                        Dim cmdInsert As New SQLiteCommand(InsertQs, dbHelper.CN)
                        cmdInsert.ExecuteNonQuery()
                        WEng.updateOriginalDB(InsertQs)
                    Else
                        ' Only the first matching row's value is read, as in the forward step.
                        Dim MainDTS2 As DataTable = dts.Tables(0)
                        If MainDTS2.Rows.Count <> 0 Then
                            RowText = Convert.ToString(MainDTS2.Rows(0)(allsubjective))
                        End If
                    End If

                    ModelTable = ""
                    ' Builds the reverse UPDATE with the same set-or-append rule, now appending
                    ' the English word. The WHERE uses LIKE on the meaning, so each row the
                    ' pattern matches gets the first row's value plus the new word.
                    Select Case AddNewLanguage
                        Case nlanguages.Arabic
                            If RowText <> "" Then
                                qs = "UPDATE Arabic_English SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlTxt & "' Where Arabic LIKE '" & SqlHead & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE Arabic_English SET " & allsubjective & " ='" & SqlTxt & "' Where Arabic LIKE '" & SqlHead & "';"
                            End If
                        Case nlanguages.Chinese
                            If RowText <> "" Then
                                qs = "UPDATE Chinese_English SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlTxt & "' Where Chinese LIKE '" & SqlHead & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE Chinese_English SET " & allsubjective & " ='" & SqlTxt & "' Where Chinese LIKE '" & SqlHead & "';"
                            End If
                        Case nlanguages.English
                            If RowText <> "" Then
                                qs = "UPDATE Sinhala_English SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlTxt & "' Where SINHALA LIKE '" & SqlHead & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE Sinhala_English SET " & allsubjective & " ='" & SqlTxt & "' Where SINHALA LIKE '" & SqlHead & "';"
                            End If
                        Case nlanguages.French
                            If RowText <> "" Then
                                qs = "UPDATE French_English SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlTxt & "' Where French LIKE '" & SqlHead & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE French_English SET " & allsubjective & " ='" & SqlTxt & "' Where French LIKE '" & SqlHead & "';"
                            End If
                        Case nlanguages.German
                            If RowText <> "" Then
                                qs = "UPDATE German_English SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlTxt & "' Where German LIKE '" & SqlHead & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE German_English SET " & allsubjective & " ='" & SqlTxt & "' Where German LIKE '" & SqlHead & "';"
                            End If
                        Case nlanguages.Hindi
                            If RowText <> "" Then
                                qs = "UPDATE Hindi_English SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlTxt & "' Where Hindi LIKE '" & SqlHead & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE Hindi_English SET " & allsubjective & " ='" & SqlTxt & "' Where Hindi LIKE '" & SqlHead & "';"
                            End If
                        Case nlanguages.Indonesian
                            If RowText <> "" Then
                                qs = "UPDATE Indonesian_English SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlTxt & "' Where Indonesian LIKE '" & SqlHead & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE Indonesian_English SET " & allsubjective & " ='" & SqlTxt & "' Where Indonesian LIKE '" & SqlHead & "';"
                            End If
                        Case nlanguages.Italian
                            If RowText <> "" Then
                                qs = "UPDATE Italian_English SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlTxt & "' Where Italian LIKE '" & SqlHead & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE Italian_English SET " & allsubjective & " ='" & SqlTxt & "' Where Italian LIKE '" & SqlHead & "';"
                            End If
                        Case nlanguages.Japanese
                            If RowText <> "" Then
                                qs = "UPDATE Japanese_English SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlTxt & "' Where Japanese LIKE '" & SqlHead & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE Japanese_English SET " & allsubjective & " ='" & SqlTxt & "' Where Japanese LIKE '" & SqlHead & "';"
                            End If
                        Case nlanguages.Korean
                            If RowText <> "" Then
                                qs = "UPDATE Korean_English SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlTxt & "' Where Korean LIKE '" & SqlHead & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE Korean_English SET " & allsubjective & " ='" & SqlTxt & "' Where Korean LIKE '" & SqlHead & "';"
                            End If
                        Case nlanguages.Sinhala
                            If RowText <> "" Then
                                qs = "UPDATE Sinhala_English SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlTxt & "' Where SINHALA LIKE '" & SqlHead & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE Sinhala_English SET " & allsubjective & " ='" & SqlTxt & "' Where SINHALA LIKE '" & SqlHead & "';"
                            End If
                        Case nlanguages.Spanish
                            If RowText <> "" Then
                                qs = "UPDATE Spanish_English SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlTxt & "' Where Spanish LIKE '" & SqlHead & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE Spanish_English SET " & allsubjective & " ='" & SqlTxt & "' Where Spanish LIKE '" & SqlHead & "';"
                            End If
                        Case nlanguages.Tamil
                            If RowText <> "" Then
                                qs = "UPDATE Tamil_English SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlTxt & "' Where Tamil LIKE '" & SqlHead & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE Tamil_English SET " & allsubjective & " ='" & SqlTxt & "' Where Tamil LIKE '" & SqlHead & "';"
                            End If
                        Case nlanguages.Telugu
                            If RowText <> "" Then
                                qs = "UPDATE Telugu_English SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlTxt & "' Where Telugu LIKE '" & SqlHead & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE Telugu_English SET " & allsubjective & " ='" & SqlTxt & "' Where Telugu LIKE '" & SqlHead & "';"
                            End If
                        Case nlanguages.Urdu
                            If RowText <> "" Then
                                qs = "UPDATE Urdu_English SET " & allsubjective & " ='" & Replace(RowText, "'", "''") & " | " & SqlTxt & "' Where Urdu LIKE '" & SqlHead & "';"
                            ElseIf RowText = "" Then
                                qs = "UPDATE Urdu_English SET " & allsubjective & " ='" & SqlTxt & "' Where Urdu LIKE '" & SqlHead & "';"
                            End If
                    End Select

                    'Add data to database
                    cmd.CommandText = qs
                    cmd.Connection = dbHelper.CN
                    adp.UpdateCommand = cmd
                    adp.UpdateCommand.ExecuteNonQuery()

                    ' Mirrors the reverse UPDATE so both stores get both directions.
                    WEng.updateOriginalDB(qs)

                    'Update History
                    If mysubjective = "" Then
                        ' mysubjective starts as Nothing, which VB's string = treats as equal to
                        ' "", so the first row starts the history here.
                        mysubjective = iHEAD & "|" & allsubjective
                    Else
                        If mysubjective <> "" Then
                            ' Pairs are joined with "|". Meanings m1 and m2 in columns c1 and c2
                            ' give m1|c1|m2|c2.
                            mysubjective = mysubjective & "|" & iHEAD & "|" & allsubjective
                        End If
                    End If

                Next


                ' Cleared only after all rows are written, so another Update needs a new Save
                ' first.
                Addon = False

                ' Records the whole entry once, as the English word followed by the pairs. For
                ' example, sun, m1, c1, m2 and c2 give sun|sun|m1|c1|m2|c2, because STxt is also
                ' the first argument.
                WEng.setUserDB(STxt, nlanguages.English, AddNewLanguage, "new", STxt & "|" & mysubjective)

                If My.Computer.Network.IsAvailable = True Then
                End If

                ' Shown once, after all rows and their mirrored statements have run.
                MsgBox("Complete Add New Word", MsgBoxStyle.Information, My.Application.Info.Title)

                'Help main
                lisFind.Rows.Clear()
                ' The staged rows are cleared. Reset stays enabled and Update is disabled until a
                ' new Save.
                Button1.Enabled = True
                cmdUpdate.Enabled = False

            End If
        Else
            ' Reached when Update is clicked without a preceding Save.
            MsgBox("Add New Word", MsgBoxStyle.Information, My.Application.Info.Title)
        End If
    End Sub

    ''' <summary>
    ''' VisibleChanged is raised both when the form is shown and when it is hidden, so this setup
    ''' runs on either change once LodingCompleted is True. It clears staged rows, rebuilds the
    ''' class list, and picks the meaning language and the labels.
    ''' </summary>
    Private Sub P_AddWord_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        'Change AddNEW   into enlish text            
        If LodingCompleted = True Then
            Dim i As Integer
            ReadSetting()
            'Clear all data
            lisFind.Rows.Clear()
            ' Marks the list as search results, so the first Save after showing clears it before
            ' staging.
            TextSearchin = True

            ' Nothing is staged yet, so Reset and Update start disabled.
            Button1.Enabled = False
            cmdUpdate.Enabled = False

            pnlSinglish.Visible = False

            'Add Subjects word
            i = 0
            ' The class list is rebuilt from column 0 of DicTableDefini. These are the exact texts
            ' fnAddWord accepts with Items.Contains and fnUpdate maps to column names.
            cmbSubject.Items.Clear()
            For i = 0 To UBound(Utility.DicTableDefini, 1)
                cmbSubject.Items.Add(Utility.DicTableDefini(i, 0))
            Next

            ' The meaning language is the user's first language, or the second one when the first
            ' is English. When both are English it stays English, which fnUpdate writes to the
            ' Sinhala tables.
            AddNewLanguage = MyFirstLanguage1

            If AddNewLanguage = nlanguages.English Then AddNewLanguage = MySecondLanguage2

            ' Autocomplete on the English box is loaded for the chosen language pair.
            WengAutoComplete.LoadAppendList(txtEng, nlanguages.English, AddNewLanguage)

            lblMeanning.Text = "3). Meaning in " & AddNewLanguage.ToString

            lblTitle.Text = "Add New English Word"

            lblSubTitle.Text = "you can add new English word into " & AddNewLanguage.ToString & " dictionary"


            ' The phonetic input panel is offered only when the meaning language is Sinhala.
            Select Case AddNewLanguage
                Case nlanguages.Sinhala
                    pnlSinglish.Visible = True
                Case Else
                    pnlSinglish.Visible = False
            End Select

            lblIntro.Text = "* 1). Add new word enter English word" & vbCrLf & "* (cheak on [Search word] find is existing)" & vbCrLf & "* 2). select subjective" & vbCrLf & "* 3).enter meaning in " & AddNewLanguage.ToString

        End If
    End Sub

    ''' <summary>
    ''' Keeps Save in step with the meaning box, whether the user types in it directly or the
    ''' phonetic converter fills it.
    ''' </summary>
    Private Sub txtSinhala_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSinhala.TextChanged
        ActiveStatus()
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
