Imports BrineRix
Imports System.Data.SQLite
Imports System.Reflection
Imports L = BrineRix.SearchEngine.nlanguages

' Runs the add and edit screens on a copy of the shipped database of their own, so the words they write
' reach no other test. Words are unique per run; the screens' message boxes are answered from a timer.
Public Class AddEditWordTests
    Implements IDisposable

    Private eng As New SearchEngine
    Private said As String
    ''' <summary>
    ''' Per-run suffix taken from the clock's ticks, at most nine digits long. It is appended to
    ''' every test word and to the database file name, so rows and files left by earlier runs don't
    ''' collide with this one.
    ''' </summary>
    Private n As String = (Now.Ticks Mod 1000000000).ToString
    ''' <summary>
    ''' Read before the constructor redirects SystemDataBase, so Dispose can point the program back
    ''' at the shipped file.
    ''' </summary>
    Private shipped As String = SearchEngine.SystemDataBase

    Public Sub New()
        Wdic.mAlvodor.LodingCompleted = True
        Wdic.mAlvodor.MyFirstLanguage1 = L.Sinhala
        Wdic.mAlvodor.MySecondLanguage2 = L.English
        ' The copy is in place before any screen opens, so every read and write in these tests
        ' goes to the temporary file. Backslashes in the shipped path are turned into forward
        ' slashes for the copy.
        SearchEngine.SystemDataBase = Path.Combine(Path.GetTempPath, "addedit" & n & ".db3")
        File.Copy(shipped.Replace("\", "/"), SearchEngine.SystemDataBase)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        SearchEngine.SystemDataBase = shipped
        ' Reloading after the path is restored makes the shared connection CN serve the shipped
        ' database again instead of the temporary copy.
        SearchEngine.LoadDataBase()
    End Sub

    ' Runs a job, closing each message box it shows and keeping the text of the last one.
    Private Sub Answered(ByVal job As Action)
        ' Reset on each call, so it stays empty when the job shows no message box.
        said = ""
        ' The timer ticks on the UI thread, so a tick only fires while the job is pumping
        ' messages, as a modal message box does. Each box is therefore closed from inside the
        ' job's own wait.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               ' The open forms are copied with ToArray first because closing a
                               ' form changes Application.OpenForms during the loop.
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                   If f.GetType.Name <> "MessageBoxForm" Then Continue For
                                   ' The box keeps its text only in a private field, so reflection
                                   ' reads it. When several boxes appear, only the last one's text
                                   ' is kept.
                                   said = CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                                   f.Close()
                               Next
                           End Sub
        t.Start()
        Try
            job()
        Finally
            ' Stopping in Finally keeps a job that throws from leaving a timer that would close
            ' message boxes in later tests.
            t.Stop()
        End Try
    End Sub

    ' One cell of the row whose key column holds the word, as the program reads it.
    Private Function Cell(ByVal table As String, ByVal key As String, ByVal word As String, ByVal col As String, Optional ByVal lang As L = L.Sinhala) As String
        ' The table, key and column names are spliced into the SQL text, so they come only from
        ' test literals. Only the word is sent as a parameter.
        Dim cmd As New SQLiteCommand("SELECT " & col & " FROM " & table & " WHERE " & key & "=@w", SearchEngine.CN)
        ' The word is matched in its stored form from DEcodeMark, and the result is turned back
        ' with ENcodeMark, so assertions compare displayed text. When no row matches,
        ' ExecuteScalar gives Nothing and Convert.ToString makes it an empty string.
        cmd.Parameters.AddWithValue("@w", SearchEngine.DEcodeMark(word, lang))
        Return eng.ENcodeMark(Convert.ToString(cmd.ExecuteScalar()), lang)
    End Function

    Private Function InHistory(ByVal word As String, ByVal state As String) As Boolean
        ' getFind fills cells by index; column 1 holds the word that this check looks for.
        Dim grid As New DataGridView With {.ColumnCount = 6}
        eng.getFind(grid, state)
        Return grid.Rows.Cast(Of DataGridViewRow).Any(Function(r) CStr(r.Cells(1).Value) = word)
    End Function

    <Fact>
    Public Sub AddWordWritesBothTablesAndAppendsToAnExistingRow()
        Wdic.mAlvodor.MyFirstLanguage1 = L.English
        Wdic.mAlvodor.MySecondLanguage2 = L.French
        Dim f As New Wdic.frmAddWord
        f.Show() : Application.DoEvents()
        Dim p = f.m_Page3Show
        Dim word = "zqadd" & n
        p.txtEng.Text = word
        ' fnAddWord only stages a meaning under the class chosen in cmbSubject. The later fnUpdate
        ' writes all staged meanings, here a Noun and a Verb for the same word.
        p.cmbSubject.Text = "Noun" : p.txtSinhala.Text = "arbre" & n : p.fnAddWord()
        p.cmbSubject.Text = "Verb" : p.txtSinhala.Text = "voir" & n : p.fnAddWord()
        Answered(AddressOf p.fnUpdate)
        Assert.Equal("Complete Add New Word", said)
        ' A second Noun for the same word must be appended to the stored cell, giving "arbre |
        ' eau" as asserted below.
        p.cmbSubject.Text = "Noun" : p.txtSinhala.Text = "eau" & n : p.fnAddWord()
        Answered(AddressOf p.fnUpdate)
        ' The shipped row is "water": a capital letter still adds to it.
        p.txtEng.Text = "Water" : p.txtSinhala.Text = "flot" & n : p.fnAddWord()
        Answered(AddressOf p.fnUpdate)
        f.Close()
        ' The shipped Noun meaning of "water" stays first, and the new one follows the " | "
        ' separator.
        Assert.Equal("eau | flot" & n, Cell("English_French", "ENGLISH", "water", "Noun", L.French))
        Assert.Equal("arbre" & n & " | eau" & n, Cell("English_French", "ENGLISH", word, "Noun", L.French))
        Assert.Equal("voir" & n, Cell("English_French", "ENGLISH", word, "Verb", L.French))
        ' Each meaning also gets its own reverse row, keyed by the meaning, with the word in the
        ' same class column.
        Assert.Equal(word, Cell("French_English", "French", "eau" & n, "Noun", L.French))
        Assert.Equal(word, Cell("French_English", "French", "voir" & n, "Verb", L.French))
        Assert.True(InHistory(word, "new"))
        Dim h As New Wdic.P_History
        Wdic.mAlvodor.CHistory.getFind(h.lisAdd, "new")
        ' showselectNew takes a row index from lisAdd. Verbs are listed with the "v." prefix.
        h.showselectNew(h.lisAdd.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = word).Index)
        Assert.Contains("v. voir" & n, h.listNew.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        h.Dispose()
    End Sub

    <Fact>
    Public Sub EditWordRewritesTheRowAndMovesTheWordBetweenClasses()
        Dim word = "zqedit" & n, m1 = "ගස" & n, m2 = "ජලය" & n
        ' CN is opened on the copy before the direct inserts. These bypass the add screen so the
        ' word starts out under the Noun and part classes.
        SearchEngine.LoadDataBase()
        For Each q In {"INSERT INTO English_Sinhala(ENGLISH, Noun, part) VALUES(@w, @a, @b)",
                       "INSERT INTO Sinhala_English(SINHALA, Noun) VALUES(@a, @w)", "INSERT INTO Sinhala_English(SINHALA, part) VALUES(@b, @w)"}
            Dim cmd As New SQLiteCommand(q, SearchEngine.CN)
            cmd.Parameters.AddWithValue("@w", SearchEngine.DEcodeMark(word, L.Sinhala))
            cmd.Parameters.AddWithValue("@a", SearchEngine.DEcodeMark(m1, L.Sinhala))
            cmd.Parameters.AddWithValue("@b", SearchEngine.DEcodeMark(m2, L.Sinhala))
            cmd.ExecuteNonQuery()
        Next
        Dim f As New Wdic.frmEditWord
        f.Show() : Application.DoEvents()
        Dim p = f.m_Page7Show
        p.txtWord.Text = word : p.enterPress()
        ' Selecting the found word fills DataGridView1 with one row per class. Row 1 names the
        ' part class by its long label.
        p.ListBox1.Items(0).Selected = True : Application.DoEvents()
        Assert.Equal("Prepositional Particle", p.DataGridView1.Rows(1).Cells(1).Value)
        ' Renaming row 0's class should move m1 from the Noun column to the communicative column,
        ' which the assertions expect in lower case.
        p.DataGridView1.Rows(0).Cells(1).Value = "Communicative"
        Answered(AddressOf p.fnUpdate)
        f.Close()
        Assert.Equal("Edit Complete", said)
        ' Noun is emptied, communicative now holds m1, part keeps m2, and pp stays empty.
        Assert.Equal({"", m1, m2, ""}, {"Noun", "communicative", "part", "pp"}.Select(Function(c) Cell("English_Sinhala", "ENGLISH", word, c)))
        Assert.Equal({"", word}, {"Noun", "communicative"}.Select(Function(c) Cell("Sinhala_English", "SINHALA", m1, c)))
        Assert.Equal(word, Cell("Sinhala_English", "SINHALA", m2, "part"))
        Assert.True(InHistory(word, "edit"))
    End Sub

    <Fact>
    Public Sub AddScreenAsksForAWordAndStagesNothingWithoutWordOrMeaning()
        Dim f As New Wdic.frmAddWord
        f.Show() : Application.DoEvents()
        Dim p = f.m_Page3Show
        ' With nothing staged, fnUpdate only prompts for a word.
        Answered(AddressOf p.fnUpdate)
        Assert.Equal("Add New Word", said)
        p.txtEng.Text = "" : p.txtSinhala.Text = "ගස" : p.fnAddWord()
        p.txtEng.Text = "zqnone" & n : p.txtSinhala.Text = "" : p.fnAddWord()
        ' Even with a word and a meaning filled in, the class text "Nouns" stages no row, as the
        ' zero count below shows.
        p.txtSinhala.Text = "ගස" : p.cmbSubject.Text = "Nouns" : p.fnAddWord()
        Assert.Equal(0, p.lisFind.Rows.Count)
        f.Close()
    End Sub

End Class
