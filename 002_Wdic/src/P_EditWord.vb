Imports BrineRix.SearchEngine
Imports BrineRix
''' <summary>
''' Lets the user pick an English headword and rewrite its translations for the current edit
''' language, then saves the changes to the SQLite dictionary in both the English-to-language and
''' language-to-English directions. Pressing Enter or Button1 runs enterPress and GetFirstList,
''' which fill ListBox1 through WEng.GetLetterWord. Selecting an entry calls WEng.EditSearchText to
''' fill DataGridView1 and stores the headword in lblSel. cmdUpdate runs fnUpdate, which reads
''' lblSel and the grid rows, rebuilds the English row from WEng.eg_Dic, moves each meaning between
''' category columns in the reverse table, and passes its writes to WEng.updateOriginalDB.
''' EditLanguage is set in VisibleChanged and read by every search and save, so the form must become
''' visible before either can give the intended tables.
''' </summary>
Public Class P_EditWord

    Dim Addon As Boolean = False

    Dim rc As Integer = Nothing
    Dim rc2 As Integer = Nothing
    ''' <summary>
    ''' Shared command reused by fnUpdate, first for the English-side rebuild UPDATE and then for
    ''' the reverse-table SELECT and UPDATE of every grid row; its CommandText and Connection are
    ''' set again before each use.
    ''' </summary>
    Dim cmd As New SQLite.SQLiteCommand
    ''' <summary>
    ''' Shared adapter paired with cmd; fnUpdate sets it as both SelectCommand and UpdateCommand
    ''' over the loop, so the last assignment decides which role it has.
    ''' </summary>
    Dim adp As New SQLite.SQLiteDataAdapter
    ''' <summary>
    ''' Holds the reverse-table lookup result for the current grid row; fnUpdate calls Reset before
    ''' each Fill so rows from the previous meaning are not mixed into the check.
    ''' </summary>
    Dim dts As New DataSet
    Dim TextSearchin As Boolean
    Dim RowText As String

    Dim rcU As Integer = Nothing
    Dim rc2U As Integer = Nothing
    Dim cmdU As New SQLite.SQLiteCommand
    Dim adpU As New SQLite.SQLiteDataAdapter
    Dim rcU2 As Integer = Nothing
    Dim rc2U2 As Integer = Nothing
    Dim cmdU2 As New SQLite.SQLiteCommand
    Dim adpU2 As New SQLite.SQLiteDataAdapter
    Dim rcU3 As Integer = Nothing
    Dim rc2U3 As Integer = Nothing
    Dim cmdU3 As New SQLite.SQLiteCommand
    Dim adpU3 As New System.Data.OleDb.OleDbDataAdapter
    Dim dtsU As New DataSet
    Dim dtsU2 As New DataSet
    Dim dtsU3 As New DataSet

    Dim RecordCU As Integer
    Dim Update_Date As Date
    Dim UpdateID As Integer
    Dim UpCount As Integer

    ''' <summary>
    ''' Prepares the grid's category dropdown (Column3) and hides the count icons, which Counting
    ''' shows later only when there is something to count. Update stays disabled until the user
    ''' touches the grid.
    ''' </summary>
    Private Sub P_EditWord_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim X As Integer = Nothing

        cmdUpdate.Enabled = False

        Column3.Items.Clear()

        ' UBound on the two-dimensional DicTableDefini gives the upper bound of its first
        ' dimension, so one item is added per table row. Column 0 holds the display name that
        ' fnUpdate later matches back to a database column through DicTable.
        For X = 0 To UBound(mAlvodor.Utility.DicTableDefini)
            Column3.Items.Add(mAlvodor.Utility.DicTableDefini(X, 0))
        Next
        ' Sorting only changes the order shown in the dropdown; fnUpdate matches by text and not
        ' by position, so the sort does not affect the lookup.
        Column3.Sorted = True
        PicC1.Hide()
        PicC2.Hide()
    End Sub

    ''' <summary>
    ''' Ignores an empty box. The grid is cleared first because its rows belong to the previously
    ''' selected headword and would otherwise be saved against a word that no longer matches lblSel.
    ''' </summary>
    Public Sub enterPress()
        If txtWord.Text = "" Then Exit Sub
        DataGridView1.Rows.Clear()
        GetFirstList(txtWord.Text)
    End Sub

    ''' <summary>
    ''' Fills ListBox1 with English candidates for the typed text, using English as the source and
    ''' EditLanguage as the target. Status moves from "Search" to "Find", and each step recounts
    ''' through States. An empty string does nothing, not even a status change.
    ''' </summary>
    Public Sub GetFirstList(ByVal str As String)
        ' VB parses this as (str = "") = False, so the block runs only when str is non-empty.
        If str = "" = False Then
            States("Search")
            Select Case mAlvodor.EditLanguage

                Case nlanguages.Arabic
                    mAlvodor.WEng.GetLetterWord(str, ListBox1, nlanguages.English, nlanguages.Arabic, mAlvodor.nSearchPattern)

                Case nlanguages.Chinese
                    mAlvodor.WEng.GetLetterWord(str, ListBox1, nlanguages.English, nlanguages.Chinese, mAlvodor.nSearchPattern)

                ' When EditLanguage is English, the search uses the English–Sinhala pair, the same
                ' as the Sinhala case. fnUpdate makes the same choice with the English_Sinhala and
                ' Sinhala_English tables, so search and save stay on one pair.
                Case nlanguages.English
                    mAlvodor.WEng.GetLetterWord(str, ListBox1, nlanguages.English, nlanguages.Sinhala, mAlvodor.nSearchPattern)

                Case nlanguages.French
                    mAlvodor.WEng.GetLetterWord(str, ListBox1, nlanguages.English, nlanguages.French, mAlvodor.nSearchPattern)

                Case nlanguages.German
                    mAlvodor.WEng.GetLetterWord(str, ListBox1, nlanguages.English, nlanguages.German, mAlvodor.nSearchPattern)
                Case nlanguages.Hindi
                    mAlvodor.WEng.GetLetterWord(str, ListBox1, nlanguages.English, nlanguages.Hindi, mAlvodor.nSearchPattern)
                Case nlanguages.Indonesian
                    mAlvodor.WEng.GetLetterWord(str, ListBox1, nlanguages.English, nlanguages.Indonesian, mAlvodor.nSearchPattern)
                Case nlanguages.Italian
                    mAlvodor.WEng.GetLetterWord(str, ListBox1, nlanguages.English, nlanguages.Italian, mAlvodor.nSearchPattern)
                Case nlanguages.Japanese
                    mAlvodor.WEng.GetLetterWord(str, ListBox1, nlanguages.English, nlanguages.Japanese, mAlvodor.nSearchPattern)
                Case nlanguages.Korean
                    mAlvodor.WEng.GetLetterWord(str, ListBox1, nlanguages.English, nlanguages.Korean, mAlvodor.nSearchPattern)

                Case nlanguages.Sinhala
                    mAlvodor.WEng.GetLetterWord(str, ListBox1, nlanguages.English, nlanguages.Sinhala, mAlvodor.nSearchPattern)

                Case nlanguages.Spanish
                    mAlvodor.WEng.GetLetterWord(str, ListBox1, nlanguages.English, nlanguages.Spanish, mAlvodor.nSearchPattern)

                Case nlanguages.Tamil
                    mAlvodor.WEng.GetLetterWord(str, ListBox1, nlanguages.English, nlanguages.Tamil, mAlvodor.nSearchPattern)

                Case nlanguages.Telugu
                    mAlvodor.WEng.GetLetterWord(str, ListBox1, nlanguages.English, nlanguages.Telugu, mAlvodor.nSearchPattern)

                Case nlanguages.Urdu
                    mAlvodor.WEng.GetLetterWord(str, ListBox1, nlanguages.English, nlanguages.Urdu, mAlvodor.nSearchPattern)

            End Select
            ' Echoes the searched text back into txtWord. From enterPress this is the text already
            ' there, but a caller that passes a different word also updates the box.
            If str = "" = False Then
                txtWord.Text = str
            End If
            States("Find")

        End If
    End Sub

    ''' <summary>
    ''' Sets the status label for the named event ("Re", "Search" or "Find"). A Sinhala message is
    ''' used when EditLanguage is Sinhala and an English one otherwise. Any other name leaves the
    ''' label as it was, but the icon is still reset and Counting still runs.
    ''' </summary>
    Public Sub States(ByVal rEvent As String)
        Select Case rEvent
            Case "Re"
                Select Case mAlvodor.EditLanguage
                    Case nlanguages.Sinhala : lblState.Text = "වචන යොදන්න..."
                    Case Else : lblState.Text = "Enter word..."
                End Select
            Case "Search"
                Select Case mAlvodor.EditLanguage
                    Case nlanguages.Sinhala : lblState.Text = "සොයමින් සිටී..."
                    Case Else : lblState.Text = "Searching..."
                End Select

            Case "Find"
                Select Case mAlvodor.EditLanguage
                    Case nlanguages.Sinhala : lblState.Text = "අධිගමනය."
                    Case Else : lblState.Text = "Finding."
                End Select

        End Select
        ' A new 16x16 Bitmap is built from the resource on every call; the previous image is
        ' simply replaced.
        picState.Image = New Bitmap(My.Resources.search512nwi, 16, 16)
        ' Recounting here means every status change also refreshes the list and grid counters, so
        ' callers do not need to call Counting themselves.
        Counting()

    End Sub

    ''' <summary>
    ''' Shows a counter and icon for ListBox1 and for DataGridView1 separately, and hides each pair
    ''' when its source is empty. For example, 12 list items and 3 grid rows give "12 English Words"
    ''' and "3 &lt;MyFirstLanguage1&gt; Words".
    ''' </summary>
    Public Sub Counting()

        If ListBox1.Items.Count > 0 Then
            PicC1.Show()
            PicC1.Image = New Bitmap(My.Resources.solutions_512, 16, 16)
            lblC1.Text = ListBox1.Items.Count & " English Words"
        Else
            PicC1.Hide()
            lblC1.Text = ""
        End If
        If DataGridView1.Rows.Count > 0 Then
            PicC2.Show()
            PicC2.Image = New Bitmap(My.Resources.search512nwi, 16, 16)
            ' The language named here comes from MyFirstLanguage1, not from EditLanguage.
            lblC2.Text = DataGridView1.Rows.Count & " " & MyFirstLanguage1.ToString & " Words"
        Else
            PicC2.Hide()
            lblC2.Text = ""
        End If
    End Sub

    Private Sub txtWord_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWord.KeyDown
        ' Enter goes through the same enterPress path as Button1, so the empty-text check and grid
        ' clearing apply to both.
        If e.KeyValue = Keys.Enter Then enterPress()
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        enterPress()
    End Sub

    ''' <summary>
    ''' Asks before clearing, and only when the grid has rows; with an empty grid nothing changes.
    ''' Yes empties the grid and disables Reset and Update because there is nothing left to save. No
    ''' keeps both enabled so the pending edit can still be saved.
    ''' </summary>
    Public Sub fnReset()
        If Me.DataGridView1.Rows.Count > 0 Then

            Dim message As String = "Do you won’t rest list"
            Dim infos As String = OSName
            ' The two MsgBoxStyle flags are added to give Yes/No buttons with the information
            ' icon; the title shown is OSName.
            Dim buttons = MsgBoxStyle.YesNo + MsgBoxStyle.Information
            Dim ResualtMsg As MsgBoxResult
            ResualtMsg = MsgBox(message, buttons, infos)
            If ResualtMsg = MsgBoxResult.Yes Then
                DataGridView1.Rows.Clear()
                Button2.Enabled = False
                cmdUpdate.Enabled = False
            Else
                Button2.Enabled = True
                cmdUpdate.Enabled = True
            End If
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        fnReset()
    End Sub

    ''' <summary>
    ''' Saves the grid's edits for the headword in lblSel. Each grid row carries the meaning text
    ''' (cell 0), its new category display name (cell 1) and its previous one ("oldone"). For each
    ''' row, the English-side row is cleared and rewritten from the accumulated WEng.eg_Dic fields,
    ''' or inserted if missing. In the reverse table, the headword is removed from the old category
    ''' list and appended to the new one. After the loop, the collected meaning and column pairs go
    ''' to WEng.setUserDB. With an empty grid, nothing is written and no message is shown.
    ''' </summary>
    Public Sub fnUpdate()

        Dim sql As String
        Dim SQLE As String
        Dim SQLW As String
        Dim Stoke As String = Nothing
        Dim TableName As String = Nothing
        Dim WordField As String = Nothing
        Dim MeaningF As String = Nothing
        Dim Filed As String = Nothing
        Dim WordE As String = Nothing
        Dim WordW As String = Nothing
        Dim MeanE As String = Nothing
        Dim MeanW As String = Nothing
        Dim SQLSearch As String
        Dim SQLWSearch As String
        Dim result As String = Nothing
        Dim MeanResult As String = Nothing
        Dim SQLZSearch As String = Nothing
        Dim replacedNameZnew As String
        Dim ERootWord As String = Nothing
        Dim SQLza As String
        Dim SQLsearchE As String
        Dim SQLsearchW As String
        Dim ListE As String
        Dim ListS As String
        Dim ListN As String = Nothing
        Dim ListP As String
        Dim ListZ As String
        ' Runs before any command so that dbHelper.CN, used by every statement below, refers to
        ' the loaded database.
        dbHelper.LoadDataBase()
        If DataGridView1.Rows.Count > 0 = True Then
            ' ListE is the English headword being edited. It comes from lblSel, which ListBox1's
            ' selection handler sets, passed through DEcodeMark for EditLanguage. The same value
            ' is used for every grid row.
            ListE = mAlvodor.Utility.DEcodeMark(lblSel.Text.Trim, EditLanguage)

            'Add Eng otherLanguage
            ListS = ""
            Stoke = ""
            Dim WelcomeString As String = ""
            Dim ListCount As Integer = 0
            Dim X As Integer = 0

            ' Rows.Count - 1 is the last index, so the loop covers rows 0 through Count - 1. Data
            ' is read only from cell 0, cell 1 and "oldone".
            ListCount = Me.DataGridView1.Rows.Count - 1
            For X = 0 To ListCount

                Dim TheRowWords As String = Me.DataGridView1.Rows(X).Cells(1).Value
                Dim TheRowMenings As String = Me.DataGridView1.Rows(X).Cells("oldone").Value
                Dim Dy As Integer
                Dim SearchResualta As String
                ' Turns the new category's display name into its database column by scanning
                ' DicTableDefini column 0 and taking DicTable at the same index. For example, if
                ' DicTableDefini(5,0) is "Noun", SearchResualta becomes DicTable(5,0). If several
                ' rows match, the last one wins.
                For Dy = 0 To UBound(mAlvodor.Utility.DicTableDefini)
                    If TheRowWords = mAlvodor.Utility.DicTableDefini(Dy, 0) Then
                        SearchResualta = mAlvodor.Utility.DicTable(Dy, 0)
                    End If
                Next
                Dy = 0
                Dim SearchResualtz As String
                ' The same lookup for the row's previous category, giving SearchResualtz. This is
                ' the reverse-table column the headword is removed from further down.
                For Dy = 0 To UBound(mAlvodor.Utility.DicTableDefini)
                    If TheRowMenings = mAlvodor.Utility.DicTableDefini(Dy, 0) Then
                        SearchResualtz = mAlvodor.Utility.DicTable(Dy, 0)
                    End If
                Next
                ' MeanE is the translated word on this row, trimmed and decoded the same way as
                ' ListE. It is the key into the reverse table and the value appended to the
                ' English row's category.
                MeanE = mAlvodor.Utility.DEcodeMark(Me.DataGridView1.Rows(X).Cells(0).Value.ToString.Trim, EditLanguage)
                SQLSearch = ""
                SQLWSearch = ""
                WordE = ""
                WordW = ""
                SQLE = ""

                ' Picks the English-to-language table. In this block WordE holds the column name
                ' ("ENGLISH") and WordW the table name; the reverse block further down swaps these
                ' roles.
                Select Case mAlvodor.EditLanguage
                    Case nlanguages.Arabic
                        SQLE = "SELECT * FROM (English_Arabic) Where ENGLISH LIKE '" & ListE & "';"
                        WordE = "ENGLISH"
                        WordW = "English_Arabic"
                    Case nlanguages.Chinese
                        SQLE = "SELECT * FROM (English_Chinese) Where ENGLISH LIKE '" & ListE & "';"
                        WordE = "ENGLISH"
                        WordW = "English_Chinese"

                    Case nlanguages.English
                        SQLE = "SELECT * FROM (English_Sinhala) Where ENGLISH LIKE '" & ListE & "';"
                        WordE = "ENGLISH"
                        WordW = "English_Sinhala"

                    Case nlanguages.French
                        SQLE = "SELECT * FROM (English_French) Where ENGLISH LIKE '" & ListE & "';"
                        WordE = "ENGLISH"
                        WordW = "English_French"

                    Case nlanguages.German
                        SQLE = "SELECT * FROM (English_German) Where ENGLISH LIKE '" & ListE & "';"
                        WordE = "ENGLISH"
                        WordW = "English_German"
                    Case nlanguages.Hindi
                        SQLE = "SELECT * FROM (English_Hindi) Where ENGLISH LIKE '" & ListE & "';"
                        WordE = "ENGLISH"
                        WordW = "English_Hindi"
                    Case nlanguages.Indonesian
                        SQLE = "SELECT * FROM (English_Indonesian) Where ENGLISH LIKE '" & ListE & "';"
                        WordE = "ENGLISH"
                        WordW = "English_Indonesian"
                    Case nlanguages.Italian
                        SQLE = "SELECT * FROM (English_Italian) Where ENGLISH LIKE '" & ListE & "';"
                        WordE = "ENGLISH"
                        WordW = "English_Italian"
                    Case nlanguages.Japanese
                        SQLE = "SELECT * FROM (English_Japanese) Where ENGLISH LIKE '" & ListE & "';"
                        WordE = "ENGLISH"
                        WordW = "English_Japanese"
                    Case nlanguages.Korean
                        SQLE = "SELECT * FROM (English_Korean) Where ENGLISH LIKE '" & ListE & "';"
                        WordE = "ENGLISH"
                        WordW = "English_Korean"

                    Case nlanguages.Sinhala
                        SQLE = "SELECT * FROM (English_Sinhala) Where ENGLISH LIKE '" & ListE & "';"
                        WordE = "ENGLISH"
                        WordW = "English_Sinhala"
                    Case nlanguages.Spanish
                        SQLE = "SELECT * FROM (English_Spanish) Where ENGLISH LIKE '" & ListE & "';"
                        WordE = "ENGLISH"
                        WordW = "English_Spanish"
                    Case nlanguages.Tamil
                        SQLE = "SELECT * FROM (English_Tamil) Where ENGLISH LIKE '" & ListE & "';"
                        WordE = "ENGLISH"
                        WordW = "English_Tamil"
                    Case nlanguages.Telugu
                        SQLE = "SELECT * FROM (English_Telugu) Where ENGLISH LIKE '" & ListE & "';"
                        WordE = "ENGLISH"
                        WordW = "English_Telugu"
                    Case nlanguages.Urdu
                        SQLE = "SELECT * FROM (English_Urdu) Where ENGLISH LIKE '" & ListE & "';"
                        WordE = "ENGLISH"
                        WordW = "English_Urdu"

                End Select

                '--------------------------------------------------------------------------

                Dim cmdE As New SQLite.SQLiteCommand(SQLE, dbHelper.CN)
                Dim adpt As New SQLite.SQLiteDataAdapter(cmdE)
                Dim dtsE As New DataSet
                dtsE.Reset()
                ' The fill only tests whether the headword already has a row. The chosen branch
                ' decides between a full rebuild (UPDATE) and a fresh INSERT.
                adpt.Fill(dtsE)

                If dtsE.Tables(0).Rows.Count > 0 Then
                    ' Blanks every category column of the headword's row so the rebuild below
                    ' starts from empty columns, not from the stored values.
                    SQLE = "UPDATE " & WordW & " SET Noun='', Conjunction='', Adjective='', Verb='', Accounting='', Preposition='', Aesthetic='', ArtsCrafts='',Pronoun='',Botany='', Chemistry='', CivilMechanical='', Economics='', Electrical='', Geography='', IT='', Law='', Logic='', Mathematics='', Medicine='', Management='', Physics='', Psychology='', Sociology='', Statistics='', Surveying='', WeavingPottery='', Other='', Abbreviate='', Adverb='', communicative='', idiom='', Prefix='', a='', vt='', l='', fr='', ph='', ex='', base='', bpl='', vi='', part='', s='', pl='', question='', colloquial='', vn='', aux='', archaic='', interjection='', derogatory='', compound='', dia='', tch='', proverbs='', ss='', poet='', pp='', gr='',phrase='' WHERE " & WordE & "='" & ListE & "';"
                    Dim cmdEU3 As New SQLite.SQLiteCommand
                    Dim adpEU3 As New SQLite.SQLiteDataAdapter
                    cmdEU3.CommandText = SQLE
                    cmdEU3.Connection = mAlvodor.dbHelper.CN
                    adpEU3.UpdateCommand = cmdEU3
                    ' This clearing statement runs only on the local connection. The rebuild
                    ' UPDATE below sets the same columns and is the one passed to
                    ' updateOriginalDB.
                    adpEU3.UpdateCommand.ExecuteNonQuery()
                    adpEU3.Dispose()
                    cmdEU3.Dispose()
                    ' Appends MeanE to the eg_Dic field that matches this row's category display
                    ' name, using " | " as the separator. For example, Noun "a" plus MeanE "b"
                    ' becomes "a | b", and an empty Noun becomes just "b". A display name not
                    ' listed here leaves eg_Dic unchanged, so the rebuild writes only what was
                    ' already collected.
                    Select Case TheRowWords
                        Case "Noun"
                            If mAlvodor.WEng.eg_Dic.Noun = "" Then
                                mAlvodor.WEng.eg_Dic.Noun = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.Noun = mAlvodor.WEng.eg_Dic.Noun & " | " & MeanE
                            End If

                        Case "Conjunction"
                            If mAlvodor.WEng.eg_Dic.Conjunction = "" Then
                                mAlvodor.WEng.eg_Dic.Conjunction = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.Conjunction = mAlvodor.WEng.eg_Dic.Conjunction & " | " & MeanE
                            End If

                        Case "Adjective"
                            If mAlvodor.WEng.eg_Dic.Adjective = "" Then
                                mAlvodor.WEng.eg_Dic.Adjective = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.Adjective = mAlvodor.WEng.eg_Dic.Adjective & " | " & MeanE
                            End If


                        Case "Verb"
                            If mAlvodor.WEng.eg_Dic.Verb = "" Then
                                mAlvodor.WEng.eg_Dic.Verb = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.Verb = mAlvodor.WEng.eg_Dic.Verb & " | " & MeanE
                            End If
                        Case "Accounting"
                            If mAlvodor.WEng.eg_Dic.Accounting = "" Then
                                mAlvodor.WEng.eg_Dic.Accounting = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.Accounting = mAlvodor.WEng.eg_Dic.Accounting & " | " & MeanE
                            End If


                        Case "Preposition"
                            If mAlvodor.WEng.eg_Dic.Preposition = "" Then
                                mAlvodor.WEng.eg_Dic.Preposition = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.Preposition = mAlvodor.WEng.eg_Dic.Preposition & " | " & MeanE
                            End If

                        Case "Aesthetic"
                            If mAlvodor.WEng.eg_Dic.Aesthetic = "" Then
                                mAlvodor.WEng.eg_Dic.Aesthetic = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.Aesthetic = mAlvodor.WEng.eg_Dic.Aesthetic & " | " & MeanE
                            End If


                        Case "Arts Crafts"
                            If mAlvodor.WEng.eg_Dic.ArtsCrafts = "" Then
                                mAlvodor.WEng.eg_Dic.ArtsCrafts = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.ArtsCrafts = mAlvodor.WEng.eg_Dic.ArtsCrafts & " | " & MeanE
                            End If

                        Case "Pronoun"
                            If mAlvodor.WEng.eg_Dic.Pronoun = "" Then
                                mAlvodor.WEng.eg_Dic.Pronoun = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.Pronoun = mAlvodor.WEng.eg_Dic.Pronoun & " | " & MeanE
                            End If


                        Case "Botany"
                            If mAlvodor.WEng.eg_Dic.Botany = "" Then
                                mAlvodor.WEng.eg_Dic.Botany = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.Botany = mAlvodor.WEng.eg_Dic.Botany & " | " & MeanE
                            End If
                        Case "Chemistry"
                            If mAlvodor.WEng.eg_Dic.Chemistry = "" Then
                                mAlvodor.WEng.eg_Dic.Chemistry = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.Chemistry = mAlvodor.WEng.eg_Dic.Chemistry & " | " & MeanE
                            End If

                        Case "Civil Mechanical"
                            If mAlvodor.WEng.eg_Dic.CivilMechanical = "" Then
                                mAlvodor.WEng.eg_Dic.CivilMechanical = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.CivilMechanical = mAlvodor.WEng.eg_Dic.CivilMechanical & " | " & MeanE
                            End If


                        Case "Economics"
                            If mAlvodor.WEng.eg_Dic.Economics = "" Then
                                mAlvodor.WEng.eg_Dic.Economics = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.Economics = mAlvodor.WEng.eg_Dic.Economics & " | " & MeanE
                            End If


                        Case "Electrical"
                            If mAlvodor.WEng.eg_Dic.Electrical = "" Then
                                mAlvodor.WEng.eg_Dic.Electrical = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.Electrical = mAlvodor.WEng.eg_Dic.Electrical & " | " & MeanE
                            End If


                        Case "Geography"
                            If mAlvodor.WEng.eg_Dic.Geography = "" Then
                                mAlvodor.WEng.eg_Dic.Geography = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.Geography = mAlvodor.WEng.eg_Dic.Geography & " | " & MeanE
                            End If


                        ' Some display names differ from their field names, such as "Information
                        ' Technology" for IT here and "verb transitive" for vt below; the match is
                        ' on the exact display text.
                        Case "Information Technology"
                            If mAlvodor.WEng.eg_Dic.IT = "" Then
                                mAlvodor.WEng.eg_Dic.IT = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.IT = mAlvodor.WEng.eg_Dic.IT & " | " & MeanE
                            End If

                        Case "Law"
                            If mAlvodor.WEng.eg_Dic.Law = "" Then
                                mAlvodor.WEng.eg_Dic.Law = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.Law = mAlvodor.WEng.eg_Dic.Law & " | " & MeanE
                            End If


                        Case "Logic"
                            If mAlvodor.WEng.eg_Dic.Logic = "" Then
                                mAlvodor.WEng.eg_Dic.Logic = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.Logic = mAlvodor.WEng.eg_Dic.Logic & " | " & MeanE
                            End If


                        Case "Mathematics"
                            If mAlvodor.WEng.eg_Dic.Mathematics = "" Then
                                mAlvodor.WEng.eg_Dic.Mathematics = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.Mathematics = mAlvodor.WEng.eg_Dic.Mathematics & " | " & MeanE
                            End If


                        Case "Medicine"
                            If mAlvodor.WEng.eg_Dic.Medicine = "" Then
                                mAlvodor.WEng.eg_Dic.Medicine = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.Medicine = mAlvodor.WEng.eg_Dic.Medicine & " | " & MeanE
                            End If


                        Case "Management"
                            If mAlvodor.WEng.eg_Dic.Management = "" Then
                                mAlvodor.WEng.eg_Dic.Management = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.Management = mAlvodor.WEng.eg_Dic.Management & " | " & MeanE
                            End If

                        Case "Physics"
                            If mAlvodor.WEng.eg_Dic.Physics = "" Then
                                mAlvodor.WEng.eg_Dic.Physics = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.Physics = mAlvodor.WEng.eg_Dic.Physics & " | " & MeanE
                            End If


                        Case "Psychology"
                            If mAlvodor.WEng.eg_Dic.Psychology = "" Then
                                mAlvodor.WEng.eg_Dic.Psychology = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.Psychology = mAlvodor.WEng.eg_Dic.Psychology & " | " & MeanE
                            End If

                        Case "Sociology"
                            If mAlvodor.WEng.eg_Dic.Sociology = "" Then
                                mAlvodor.WEng.eg_Dic.Sociology = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.Sociology = mAlvodor.WEng.eg_Dic.Sociology & " | " & MeanE
                            End If


                        Case "Statistics"
                            If mAlvodor.WEng.eg_Dic.Statistics = "" Then
                                mAlvodor.WEng.eg_Dic.Statistics = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.Statistics = mAlvodor.WEng.eg_Dic.Statistics & " | " & MeanE
                            End If

                        Case "Surveying"
                            If mAlvodor.WEng.eg_Dic.Surveying = "" Then
                                mAlvodor.WEng.eg_Dic.Surveying = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.Surveying = mAlvodor.WEng.eg_Dic.Surveying & " | " & MeanE
                            End If

                        Case "Weaving Pottery"
                            If mAlvodor.WEng.eg_Dic.WeavingPottery = "" Then
                                mAlvodor.WEng.eg_Dic.WeavingPottery = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.WeavingPottery = mAlvodor.WEng.eg_Dic.WeavingPottery & " | " & MeanE
                            End If


                        Case "Other"
                            If mAlvodor.WEng.eg_Dic.Other = "" Then
                                mAlvodor.WEng.eg_Dic.Other = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.Other = mAlvodor.WEng.eg_Dic.Other & " | " & MeanE
                            End If


                        Case "Abbreviate"
                            If mAlvodor.WEng.eg_Dic.Abbreviate = "" Then
                                mAlvodor.WEng.eg_Dic.Abbreviate = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.Abbreviate = mAlvodor.WEng.eg_Dic.Abbreviate & " | " & MeanE
                            End If


                        Case "Adverb"
                            If mAlvodor.WEng.eg_Dic.Adverb = "" Then
                                mAlvodor.WEng.eg_Dic.Adverb = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.Adverb = mAlvodor.WEng.eg_Dic.Adverb & " | " & MeanE
                            End If

                        Case "Communicative"
                            If mAlvodor.WEng.eg_Dic.communicative = "" Then
                                mAlvodor.WEng.eg_Dic.communicative = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.communicative = mAlvodor.WEng.eg_Dic.communicative & " | " & MeanE
                            End If

                        Case "Idiom"
                            If mAlvodor.WEng.eg_Dic.idiom = "" Then
                                mAlvodor.WEng.eg_Dic.idiom = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.idiom = mAlvodor.WEng.eg_Dic.idiom & " | " & MeanE
                            End If

                        Case "Prefix"
                            If mAlvodor.WEng.eg_Dic.Prefix = "" Then
                                mAlvodor.WEng.eg_Dic.Prefix = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.Prefix = mAlvodor.WEng.eg_Dic.Prefix & " | " & MeanE
                            End If


                        Case "a"
                            If mAlvodor.WEng.eg_Dic.a = "" Then
                                mAlvodor.WEng.eg_Dic.a = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.a = mAlvodor.WEng.eg_Dic.a & " | " & MeanE
                            End If


                        Case "verb transitive"
                            If mAlvodor.WEng.eg_Dic.vt = "" Then
                                mAlvodor.WEng.eg_Dic.vt = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.vt = mAlvodor.WEng.eg_Dic.vt & " | " & MeanE
                            End If


                        Case "l"
                            If mAlvodor.WEng.eg_Dic.l = "" Then
                                mAlvodor.WEng.eg_Dic.l = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.l = mAlvodor.WEng.eg_Dic.l & " | " & MeanE
                            End If


                        Case "fr"
                            If mAlvodor.WEng.eg_Dic.fr = "" Then
                                mAlvodor.WEng.eg_Dic.fr = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.fr = mAlvodor.WEng.eg_Dic.fr & " | " & MeanE
                            End If


                        Case "ph"
                            If mAlvodor.WEng.eg_Dic.ph = "" Then
                                mAlvodor.WEng.eg_Dic.ph = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.ph = mAlvodor.WEng.eg_Dic.ph & " | " & MeanE
                            End If


                        Case "ex"
                            If mAlvodor.WEng.eg_Dic.ex = "" Then
                                mAlvodor.WEng.eg_Dic.ex = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.ex = mAlvodor.WEng.eg_Dic.ex & " | " & MeanE
                            End If

                        Case "Base"
                            If mAlvodor.WEng.eg_Dic.base = "" Then
                                mAlvodor.WEng.eg_Dic.base = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.base = mAlvodor.WEng.eg_Dic.base & " | " & MeanE
                            End If


                        Case "Base Plural"
                            If mAlvodor.WEng.eg_Dic.bpl = "" Then
                                mAlvodor.WEng.eg_Dic.bpl = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.bpl = mAlvodor.WEng.eg_Dic.bpl & " | " & MeanE
                            End If


                        Case "Verb Intransitive"
                            If mAlvodor.WEng.eg_Dic.vi = "" Then
                                mAlvodor.WEng.eg_Dic.vi = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.vi = mAlvodor.WEng.eg_Dic.vi & " | " & MeanE
                            End If


                        Case "Prepositional Particle"
                            If mAlvodor.WEng.eg_Dic.part = "" Then
                                mAlvodor.WEng.eg_Dic.part = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.part = mAlvodor.WEng.eg_Dic.part & " | " & MeanE
                            End If


                        Case "Singular Noun"
                            If mAlvodor.WEng.eg_Dic.s = "" Then
                                mAlvodor.WEng.eg_Dic.s = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.s = mAlvodor.WEng.eg_Dic.s & " | " & MeanE
                            End If


                        Case "Base Plural"
                            If mAlvodor.WEng.eg_Dic.bpl = "" Then
                                mAlvodor.WEng.eg_Dic.bpl = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.bpl = mAlvodor.WEng.eg_Dic.bpl & " | " & MeanE
                            End If


                        Case "Question"
                            If mAlvodor.WEng.eg_Dic.question = "" Then
                                mAlvodor.WEng.eg_Dic.question = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.question = mAlvodor.WEng.eg_Dic.question & " | " & MeanE
                            End If


                        Case "Colloquial"
                            If mAlvodor.WEng.eg_Dic.colloquial = "" Then
                                mAlvodor.WEng.eg_Dic.colloquial = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.colloquial = mAlvodor.WEng.eg_Dic.colloquial & " | " & MeanE
                            End If


                        Case "Verbal Noun"
                            If mAlvodor.WEng.eg_Dic.vn = "" Then
                                mAlvodor.WEng.eg_Dic.vn = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.vn = mAlvodor.WEng.eg_Dic.vn & " | " & MeanE
                            End If


                        Case "Auxilary Verb"
                            If mAlvodor.WEng.eg_Dic.aux = "" Then
                                mAlvodor.WEng.eg_Dic.aux = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.aux = mAlvodor.WEng.eg_Dic.aux & " | " & MeanE
                            End If


                        Case "Archaic"
                            If mAlvodor.WEng.eg_Dic.archaic = "" Then
                                mAlvodor.WEng.eg_Dic.archaic = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.archaic = mAlvodor.WEng.eg_Dic.archaic & " | " & MeanE
                            End If


                        Case "Interjection"
                            If mAlvodor.WEng.eg_Dic.interjection = "" Then
                                mAlvodor.WEng.eg_Dic.interjection = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.interjection = mAlvodor.WEng.eg_Dic.interjection & " | " & MeanE
                            End If


                        Case "Derogatory"
                            If mAlvodor.WEng.eg_Dic.derogatory = "" Then
                                mAlvodor.WEng.eg_Dic.derogatory = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.derogatory = mAlvodor.WEng.eg_Dic.derogatory & " | " & MeanE
                            End If


                        Case "Compound"
                            If mAlvodor.WEng.eg_Dic.compound = "" Then
                                mAlvodor.WEng.eg_Dic.compound = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.compound = mAlvodor.WEng.eg_Dic.compound & " | " & MeanE
                            End If


                        Case "Dialectal Usage"
                            If mAlvodor.WEng.eg_Dic.dia = "" Then
                                mAlvodor.WEng.eg_Dic.dia = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.dia = mAlvodor.WEng.eg_Dic.dia & " | " & MeanE
                            End If


                        Case "Technical Terms"
                            If mAlvodor.WEng.eg_Dic.tch = "" Then
                                mAlvodor.WEng.eg_Dic.tch = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.tch = mAlvodor.WEng.eg_Dic.tch & " | " & MeanE
                            End If


                        Case "Proverbs"
                            If mAlvodor.WEng.eg_Dic.proverbs = "" Then
                                mAlvodor.WEng.eg_Dic.proverbs = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.proverbs = mAlvodor.WEng.eg_Dic.proverbs & " | " & MeanE
                            End If


                        Case "Several Shades of Meaning"
                            If mAlvodor.WEng.eg_Dic.ss = "" Then
                                mAlvodor.WEng.eg_Dic.ss = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.ss = mAlvodor.WEng.eg_Dic.ss & " | " & MeanE
                            End If


                        Case "Poetic Usage"
                            If mAlvodor.WEng.eg_Dic.poet = "" Then
                                mAlvodor.WEng.eg_Dic.poet = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.poet = mAlvodor.WEng.eg_Dic.poet & " | " & MeanE
                            End If


                        Case "Past Participle"
                            If mAlvodor.WEng.eg_Dic.pp = "" Then
                                mAlvodor.WEng.eg_Dic.pp = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.pp = mAlvodor.WEng.eg_Dic.pp & " | " & MeanE
                            End If


                        Case "Grammger"
                            If mAlvodor.WEng.eg_Dic.gr = "" Then
                                mAlvodor.WEng.eg_Dic.gr = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.gr = mAlvodor.WEng.eg_Dic.gr & " | " & MeanE
                            End If


                        Case "Phrase"
                            If mAlvodor.WEng.eg_Dic.phrase = "" Then
                                mAlvodor.WEng.eg_Dic.phrase = MeanE
                            Else
                                mAlvodor.WEng.eg_Dic.phrase = mAlvodor.WEng.eg_Dic.phrase & " | " & MeanE
                            End If

                    End Select

                    ' eg_Dic is not reset inside the loop. Each row's rebuild therefore writes the
                    ' meanings added by all earlier rows plus this one, and after the last row the
                    ' English entry holds every grid meaning. The WHERE uses exact equality on
                    ' ENGLISH, unlike the LIKE in the lookup query.
                    SQLE = "UPDATE " & WordW & " SET Noun='" & mAlvodor.WEng.eg_Dic.Noun & "',Conjunction='" & mAlvodor.WEng.eg_Dic.Conjunction & "',Adjective='" & mAlvodor.WEng.eg_Dic.Adjective & "',Verb='" & mAlvodor.WEng.eg_Dic.Verb & "',Accounting='" & mAlvodor.WEng.eg_Dic.Accounting & "',Preposition='" & mAlvodor.WEng.eg_Dic.Preposition & "',Aesthetic='" & mAlvodor.WEng.eg_Dic.Aesthetic & "',ArtsCrafts='" & mAlvodor.WEng.eg_Dic.ArtsCrafts & "',Pronoun='" & mAlvodor.WEng.eg_Dic.Pronoun & "',Botany='" & mAlvodor.WEng.eg_Dic.Botany & "',Chemistry='" & mAlvodor.WEng.eg_Dic.Chemistry & "',CivilMechanical='" & mAlvodor.WEng.eg_Dic.CivilMechanical & "',Economics='" & mAlvodor.WEng.eg_Dic.Economics & "',Electrical='" & mAlvodor.WEng.eg_Dic.Electrical & "',Geography='" & mAlvodor.WEng.eg_Dic.Geography & "',IT='" & mAlvodor.WEng.eg_Dic.IT & "',Law='" & mAlvodor.WEng.eg_Dic.Law & "',Logic='" & mAlvodor.WEng.eg_Dic.Logic & "',Mathematics='" & mAlvodor.WEng.eg_Dic.Mathematics & "',Medicine='" & mAlvodor.WEng.eg_Dic.Medicine & "',Management='" & mAlvodor.WEng.eg_Dic.Management & "',Physics='" & mAlvodor.WEng.eg_Dic.Physics & "',Psychology='" & mAlvodor.WEng.eg_Dic.Psychology & "',Sociology='" & mAlvodor.WEng.eg_Dic.Sociology & "',Statistics='" & mAlvodor.WEng.eg_Dic.Statistics & "',Surveying='" & mAlvodor.WEng.eg_Dic.Surveying & "',WeavingPottery='" & mAlvodor.WEng.eg_Dic.WeavingPottery & "',Other='" & mAlvodor.WEng.eg_Dic.Other & "',Abbreviate='" & mAlvodor.WEng.eg_Dic.Abbreviate & "',Adverb='" & mAlvodor.WEng.eg_Dic.Adverb & "',communicative='" & mAlvodor.WEng.eg_Dic.communicative & "',idiom='" & mAlvodor.WEng.eg_Dic.idiom & "',Prefix='" & mAlvodor.WEng.eg_Dic.Prefix & "',a='" & mAlvodor.WEng.eg_Dic.a & "',vt='" & mAlvodor.WEng.eg_Dic.vt & "',l='" & mAlvodor.WEng.eg_Dic.l & "',fr='" & mAlvodor.WEng.eg_Dic.fr & "',ph='" & mAlvodor.WEng.eg_Dic.ph & "',ex='" & mAlvodor.WEng.eg_Dic.ex & "',base='" & mAlvodor.WEng.eg_Dic.base & "',bpl='" & mAlvodor.WEng.eg_Dic.bpl & "',vi='" & mAlvodor.WEng.eg_Dic.vi & "',part='" & mAlvodor.WEng.eg_Dic.part & "',s='" & mAlvodor.WEng.eg_Dic.s & "',pl='" & mAlvodor.WEng.eg_Dic.pl & "',question='" & mAlvodor.WEng.eg_Dic.question & "',colloquial='" & mAlvodor.WEng.eg_Dic.colloquial & "',vn='" & mAlvodor.WEng.eg_Dic.vn & "',aux='" & mAlvodor.WEng.eg_Dic.aux & "',archaic='" & mAlvodor.WEng.eg_Dic.archaic & "',interjection='" & mAlvodor.WEng.eg_Dic.interjection & "',derogatory='" & mAlvodor.WEng.eg_Dic.derogatory & "',compound='" & mAlvodor.WEng.eg_Dic.compound & "',dia='" & mAlvodor.WEng.eg_Dic.dia & "',tch='" & mAlvodor.WEng.eg_Dic.tch & "',proverbs='" & mAlvodor.WEng.eg_Dic.proverbs & "',ss='" & mAlvodor.WEng.eg_Dic.ss & "',poet='" & mAlvodor.WEng.eg_Dic.poet & "',pp='" & mAlvodor.WEng.eg_Dic.pp & "',gr='" & mAlvodor.WEng.eg_Dic.gr & "',phrase='" & mAlvodor.WEng.eg_Dic.phrase & "' WHERE " & WordE & "='" & ListE & "';"
                    cmd.CommandText = SQLE
                    cmd.Connection = mAlvodor.dbHelper.CN
                    adp.UpdateCommand = cmd
                    adp.UpdateCommand.ExecuteNonQuery()
                    ' The same statement text is handed to updateOriginalDB after it runs locally,
                    ' so the second store gets the same change.
                    mAlvodor.WEng.updateOriginalDB(SQLE)
                    SQLE = ""
                Else

                    ' New headword: only the English word and the new category column are filled.
                    ' For example, with ListE "run", MeanE "x" and SearchResualta "Noun", the
                    ' statement is INSERT INTO <table>(ENGLISH,Noun) VALUES('run','x').
                    Dim Querry As String = "INSERT INTO " & WordW & "(" & WordE & "," & SearchResualta & ") VALUES('" & ListE & "','" & MeanE & "');"
                    Dim cmdInsert As New SQLite.SQLiteCommand(Querry, dbHelper.CN)
                    cmdInsert.ExecuteNonQuery()
                    cmdInsert.Dispose()
                    mAlvodor.WEng.updateOriginalDB(Querry)
                End If
                ' Per-row objects are disposed here. WordE and WordW are cleared because the
                ' reverse block assigns them again with the roles swapped.
                cmdE.Dispose()
                adpt.Dispose()
                dtsE.Dispose()
                WordE = ""
                WordW = ""

                'End English To Other Lani
                '************************************************

                Select Case mAlvodor.EditLanguage
                    ' Reverse direction, keyed on the translated word MeanE. WordW now holds the
                    ' language column and WordE the table name.
                    Case nlanguages.Arabic
                        cmd.CommandText = "SELECT * FROM (Arabic_English) Where Arabic LIKE '" & MeanE & "';"
                        WordW = "Arabic"
                        WordE = "Arabic_English"
                    Case nlanguages.Chinese
                        cmd.CommandText = "SELECT * FROM (Chinese_English) Where Chinese LIKE '" & MeanE & "';"
                        WordW = "Chinese"
                        WordE = "Chinese_English"
                    Case nlanguages.English
                        cmd.CommandText = "SELECT * FROM (Sinhala_English) Where SINHALA LIKE '" & MeanE & "';"
                        WordW = "SINHALA"
                        WordE = "Sinhala_English"

                    Case nlanguages.French
                        cmd.CommandText = "SELECT * FROM (French_English) Where French LIKE '" & MeanE & "';"
                        WordW = "French"
                        WordE = "French_English"
                    Case nlanguages.German
                        cmd.CommandText = "SELECT * FROM (German_English) Where German LIKE '" & MeanE & "';"
                        WordW = "German"
                        WordE = "German_English"
                    Case nlanguages.Hindi
                        cmd.CommandText = "SELECT * FROM (Hindi_English) Where Hindi LIKE '" & MeanE & "';"
                        WordW = "Hindi"
                        WordE = "Hindi_English"
                    Case nlanguages.Indonesian
                        cmd.CommandText = "SELECT * FROM (Indonesian_English) Where Indonesian LIKE '" & MeanE & "';"
                        WordW = "Indonesian"
                        WordE = "Indonesian_English"
                    Case nlanguages.Italian
                        cmd.CommandText = "SELECT * FROM (Italian_English) Where Italian LIKE '" & MeanE & "';"
                        WordW = "Italian"
                        WordE = "Italian_English"
                    Case nlanguages.Japanese
                        cmd.CommandText = "SELECT * FROM (Japanese_English) Where Japanese LIKE '" & MeanE & "';"
                        WordW = "Japanese"
                        WordE = "Japanese_English"
                    Case nlanguages.Korean
                        cmd.CommandText = "SELECT * FROM (Spanish_English) Where Korean LIKE '" & MeanE & "';"
                        WordW = "Korean"
                        WordE = "Korean_English"

                    Case nlanguages.Sinhala
                        cmd.CommandText = "SELECT * FROM (Sinhala_English) Where SINHALA LIKE '" & MeanE & "';"
                        WordW = "SINHALA"
                        WordE = "Sinhala_English"
                    Case nlanguages.Spanish
                        cmd.CommandText = "SELECT * FROM (Spanish_English) Where Spanish LIKE '" & MeanE & "';"
                        WordW = "Spanish"
                        WordE = "Spanish_English"
                    Case nlanguages.Tamil
                        cmd.CommandText = "SELECT * FROM (Tamil_English) Where Tamil LIKE '" & MeanE & "';"
                        WordW = "Tamil"
                        WordE = "Tamil_English"
                    Case nlanguages.Telugu
                        cmd.CommandText = "SELECT * FROM (English_Telugu) Where Telugu LIKE '" & MeanE & "';"
                        WordW = "Telugu"
                        WordE = "Telugu_English"
                    Case nlanguages.Urdu
                        cmd.CommandText = "SELECT * FROM (English_Urdu) Where Urdu LIKE '" & MeanE & "';"
                        WordW = "Urdu"
                        WordE = "Urdu_English"

                End Select
                Dim Searchtext As String = ""
                ' The query that actually runs is composed here from the table and column chosen
                ' above.
                cmd.CommandText = "SELECT * FROM " & WordE & " Where " & WordW & " LIKE '" & MeanE & "';"
                cmd.Connection = mAlvodor.dbHelper.CN
                adp.SelectCommand = cmd
                dts.Reset()
                adp.Fill(dts)
                ' The translated word already has a reverse row. Searchtext captures the current
                ' contents of the new category column, and the old category column is rebuilt
                ' without the headword.
                If dts.Tables(0).Rows.Count > 0 = True Then
                    Searchtext = dts.Tables(0).Rows(0).Item(SearchResualta).ToString
                    Dim szInput As String = Nothing
                    Dim arrszInput As String()
                    Dim task As String
                    szInput = dts.Tables(0).Rows(0).Item(SearchResualtz).ToString & ""
                    ' Splits the old category column on " | ". For example, "run | walk" gives two
                    ' elements, and an empty column gives one empty element.
                    arrszInput = Split(szInput, " | ", -1, CompareMethod.Text)
                    Dim Intstrch As Short

                    If UBound(arrszInput) >= 0 Then

                        ' Keeps every element that is not equal to ListE and rejoins them with " |
                        ' ". With ListE "run", "run | walk" becomes "walk". Dropping the only
                        ' element leaves task empty.
                        For Intstrch = 0 To UBound(arrszInput)
                            If arrszInput(Intstrch) = ListE Then

                            Else
                                If task = "" Then
                                    task = arrszInput(Intstrch)
                                Else
                                    task = task & " | " & arrszInput(Intstrch)
                                End If
                            End If
                        Next
                    End If
                    ' When the category has not changed, the old and new columns are the same, so
                    ' the pruned list becomes the base for the append below. For example, Noun
                    ' "run | walk" with ListE "run" gives task "walk" and then "walk | run".
                    ' Without this step, the append would start from the unpruned "run | walk" and
                    ' produce "run | walk | run".
                    If SearchResualta = SearchResualtz Then Searchtext = task
                    ' Writes the pruned list back to the old category column. The matching uses
                    ' LIKE on MeanE, as the lookup did.
                    SQLE = "UPDATE " & WordE & " SET " & SearchResualtz & "='" & task & "' WHERE " & WordW & " LIKE '" & MeanE & "';"
                    Dim CMD2 As New SQLite.SQLiteCommand(SQLE, dbHelper.CN)
                    CMD2.ExecuteNonQuery()
                    CMD2.Dispose()
                    mAlvodor.WEng.updateOriginalDB(SQLE)
                    SQLE = ""
                    task = ""
                Else


                    ' No reverse row exists, so one is created with the headword in the new
                    ' category column. Searchtext stays empty, so the UPDATE below sets that
                    ' column to ListE again and leaves the same value.
                    Dim Querry As String = "INSERT INTO " & WordE & "(" & WordW & "," & SearchResualta & ") VALUES('" & MeanE & "','" & ListE & "');"
                    Dim cmdInsert As New SQLite.SQLiteCommand(Querry, dbHelper.CN)
                    cmdInsert.ExecuteNonQuery()
                    cmdInsert.Dispose()
                    mAlvodor.WEng.updateOriginalDB(Querry)
                End If
                dts.Dispose()
                Dim SQLsearchS As String = ""
                ' Appends the headword to the new category column. An empty Searchtext gives just
                ' ListE; otherwise it becomes "<Searchtext> | <ListE>", for example "walk | run".
                If Searchtext = "" Then
                    SQLsearchS = "UPDATE " & WordE & " SET " & SearchResualta & " ='" & ListE & "' WHERE " & WordW & " LIKE '" & MeanE & "';"
                Else
                    SQLsearchS = "UPDATE " & WordE & " SET " & SearchResualta & " ='" & Searchtext & " | " & ListE & "' WHERE " & WordW & " LIKE'" & MeanE & "';"
                End If
                cmd.CommandText = SQLsearchS
                cmd.Connection = mAlvodor.dbHelper.CN
                adp.UpdateCommand = cmd
                adp.UpdateCommand.ExecuteNonQuery()
                mAlvodor.WEng.updateOriginalDB(SQLsearchS)
                Searchtext = ""

                dts.Dispose()


                'Add new database noun
                If ListN = "" Then
                    ' Builds a flat "|"-separated list of meaning and column pairs. For example,
                    ' rows ("x", column c1) and ("y", column c2) give "x|c1|y|c2". The list is
                    ' sent to setUserDB after the loop.
                    ListN = MeanE & "|" & SearchResualta
                Else
                    If ListN <> "" Then
                        ListN = ListN & "|" & MeanE & "|" & SearchResualta
                    End If
                End If

            Next X
            WordE = ""
            WordW = ""
            ' RamClear is called once after all rows have been written, never between rows, which
            ' is why eg_Dic accumulates across the loop.
            mAlvodor.WEng.RamClear()

            ' Records the edit with the headword in front of the pair list. Continuing the example
            ' above, the value is "run|x|c1|y|c2".
            mAlvodor.WEng.setUserDB(ListE, mAlvodor.EditLanguage, nlanguages.English, "edit", ListE & "|" & ListN)

            MsgBox("Edit Complete", MsgBoxStyle.Information, My.Application.Info.Title)

            ' Search is available again. Update stays disabled until a grid event enables it, so
            ' the same edit is not saved twice by a second click.
            Button1.Enabled = True
            cmdUpdate.Enabled = False
        End If

    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        fnUpdate()
    End Sub


    ''' <summary>
    ''' Runs on every visibility change after LodingCompleted is set, and resets all inputs, lists,
    ''' labels and buttons. It also sets EditLanguage, which every search and save reads. When
    ''' MyFirstLanguage1 is English, the second language is used instead, so English is not the
    ''' target when another language is configured.
    ''' </summary>
    Private Sub P_EditWord_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If LodingCompleted Then
            ListBox1.Items.Clear()
            txtWord.Text = ""
            DataGridView1.Rows.Clear()
            lblC2.Text = ""
            lblC1.Text = ""
            picState.Text = ""
            lblState.Text = ""
            lblSel.Text = ""
            Button2.Enabled = False
            cmdUpdate.Enabled = False

            EditLanguage = MyFirstLanguage1
            If EditLanguage = nlanguages.English Then EditLanguage = MySecondLanguage2
            ' Autocomplete for txtWord uses the English to EditLanguage pair, so it must run after
            ' EditLanguage is set on the line above.
            WengAutoComplete.LoadAppendList(txtWord, nlanguages.English, EditLanguage)

            lblTitle.Text = "Edit Abbreviation"
            lblSubTitle.Text = "You can edit " & EditLanguage.ToString & " abbreviation using English words"
        End If
    End Sub

#Region "dataViewEvents"
    ''' <summary>
    ''' Clicking, double-clicking or moving the current cell all enable Update and Reset. Together
    ''' with the No branch of fnReset, these handlers are the only places in this form that enable
    ''' them.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        cmdUpdate.Enabled = True
        Button2.Enabled = True
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        cmdUpdate.Enabled = True
        Button2.Enabled = True
    End Sub

    Private Sub DataGridView1_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView1.CurrentCellChanged
        cmdUpdate.Enabled = True
        Button2.Enabled = True
    End Sub

#End Region


    ''' <summary>
    ''' Loads the chosen English word's meanings into the grid and keeps the word in lblSel, which
    ''' fnUpdate reads as the headword. SC = Nothing compares with zero, so an empty selection exits
    ''' before Item(0) is read.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.Items.Count > 0 Then
            Dim SC As Integer = ListBox1.SelectedItems.Count
            If SC = Nothing Then Exit Sub
            Dim str As String = ListBox1.SelectedItems.Item(0).Text

            mAlvodor.WEng.EditSearchText(str, DataGridView1, EditLanguage)

            lblSel.Text = str
            ' "Find" also recounts, so the grid counter shows the number of rows just loaded by
            ' EditSearchText.
            States("Find")
        End If
    End Sub
End Class
