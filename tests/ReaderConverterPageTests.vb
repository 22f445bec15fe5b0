Imports Wdic

' The text reader (page 8) and the font converter (page 9) of the main window, through the pages' own methods.
' Under Mono a file dialog and a message box are forms in Application.OpenForms: a Timer answers them.
Public Class ReaderConverterPageTests
    Implements IDisposable

    ''' <summary>
    ''' The test thread's context is kept here and restored in Dispose, because the constructor
    ''' replaces it.
    ''' </summary>
    Private ReadOnly Saved As Threading.SynchronizationContext = Threading.SynchronizationContext.Current
    Private ReadOnly Main As frmAmain
    ''' <summary>
    ''' Each test instance gets its own empty temporary folder, created as this field initializes
    ''' and deleted with its contents in Dispose.
    ''' </summary>
    Private ReadOnly Dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath, Path.GetRandomFileName)).FullName
    ''' <summary>
    ''' Texts of the message boxes that Answer closed, in the order they appeared.
    ''' </summary>
    Private ReadOnly Messages As New List(Of String)

    ' A page with two lines of text in Helvetica.
    Private Const Pdf As String = "%PDF-1.4
1 0 obj<</Type/Catalog/Pages 2 0 R>>
endobj
2 0 obj<</Type/Pages/Kids[3 0 R]/Count 1>>
endobj
3 0 obj<</Type/Page/Parent 2 0 R/MediaBox[0 0 300 200]/Contents 4 0 R/Resources<</Font<</F1 5 0 R>>>>>>
endobj
4 0 obj<</Length 69>>stream
BT /F1 12 Tf 20 150 Td (First line.) Tj 0 -20 Td (Second line.) Tj ET
endstream
endobj
5 0 obj<</Type/Font/Subtype/Type1/BaseFont/Helvetica>>
endobj
xref
0 6
0000000000 65535 f 
0000000009 00000 n 
0000000053 00000 n 
0000000103 00000 n 
0000000214 00000 n 
0000000329 00000 n 
trailer<</Size 6/Root 1 0 R>>
startxref
391
%%EOF"

    Public Sub New()
        ' Mono's file dialog falls back to the desktop folder when its last folder is gone.
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
        ' The Windows Forms context is installed before the main window is made, so work the
        ' window posts back runs on this thread whenever DoEvents pumps.
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
        ' MainWindow points the update setting at this machine before it hands out the window.
        Main = MainWindow()
        Main.Show()
        ' DoEvents lets the window finish starting up before any test uses its pages.
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Close()
        Directory.Delete(Dir, True)
        Threading.SynchronizationContext.SetSynchronizationContext(Saved)
    End Sub

    ' Gives the file dialog FileName and presses its Open/Save button; closes a message box, keeping its text.
    ' The dialog is answered once its folder list has come (or after a second): Mono's folder reader must be done.
    Private Function Answer(ByVal FileName As String) As Timer
        ' The Timer ticks every 100 ms on the UI thread, so it still runs while a page's modal
        ' dialog pumps messages; waited counts ticks spent on an empty folder list.
        Dim t As New Timer With {.Interval = 100}, waited = 0
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.Cast(Of Form).ToList
                                   ' A dialog whose list view is still empty is skipped for up to
                                   ' ten ticks, about a second, and is answered anyway after that.
                                   If f.GetType.Name = "DialogForm" AndAlso f.Controls.OfType(Of ListView).First.Items.Count = 0 AndAlso waited < 10 Then
                                       waited += 1
                                   ElseIf f.GetType.Name = "DialogForm" Then
                                       ' waited is reset so that a later dialog gets its own full
                                       ' wait.
                                       waited = 0
                                       f.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = FileName
                                       ' The button is found by its text, Open or Save, so one
                                       ' helper serves both kinds of dialog.
                                       f.Controls.OfType(Of Button).First(Function(b) b.Text = "Open" Or b.Text = "Save").PerformClick()
                                   ElseIf f.GetType.Name = "MessageBoxForm" Then
                                       ' msgbox_text is a non-public field of the message box
                                       ' form, so it is read through reflection before the box is
                                       ' closed.
                                       Messages.Add(f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                                       f.Close()
                                   End If
                               Next
                           End Sub
        t.Start()
        ' Callers hold the returned Timer in a Using block, so disposing it ends the ticks once
        ' the call that shows the dialog returns.
        Return t
    End Function

    <Fact>
    Public Sub ReadingSelectsEachWordAndTheStopButtonEndsItAtTheNext()
        Dim page = Main.m_Page8Show, seen As New List(Of String), status = ""
        Main.ShowPage(8)
        ' Runs on each spoken word: it records the selection and the status the page shows at that
        ' moment, and presses the stop button on the second word.
        Dim h As BrineRix.EnglishReader.onSpeechWordEventHandler = Sub(ByRef p As Integer, n As Integer)
                                                                       seen.Add(page.TextBox1.SelectedText)
                                                                       status = page.lblinfo.Text
                                                                       If seen.Count = 2 Then page.ToolStripButton3.PerformClick()
                                                                   End Sub
        AddHandler WEngReader.onSpeechWord, h
        page.TextBox1.Text = "one two three four"
        page.startSpk()
        ' Reading has ended once the reader's Voice is Nothing; Pump waits up to 20 seconds for
        ' that.
        Pump(Function() WEngReader.Voice Is Nothing, 20)
        ' WEngReader is not owned by this test, so the handler is removed to keep it away from
        ' later readings.
        RemoveHandler WEngReader.onSpeechWord, h
        ' Stopping on the second word leaves exactly the first two words seen, each selected in
        ' turn.
        Assert.Equal({"one", "two"}, seen)
        Assert.StartsWith("Status: Reading word ", status)
        Assert.Equal("Status:", page.lblinfo.Text)
    End Sub

    <Fact>
    Public Sub ExportWritesTheReadingToAWaveFile()
        Dim page = Main.m_Page8Show, wav = Path.Combine(Dir, "reading.wav")
        Main.ShowPage(8)
        page.TextBox1.Text = "These words go to a wave file."
        Using Answer(wav)
            ' ExportFile shows a save dialog that Answer fills with the wave path, then a message
            ' box that Answer closes and records.
            page.ExportFile()
        End Using
        Dim b = File.ReadAllBytes(wav)
        ' A wave file begins with RIFF at offset 0 and WAVE at offset 8, with the four-byte size
        ' in between.
        Assert.Equal("RIFFWAVE", Text.Encoding.ASCII.GetString(b, 0, 4) & Text.Encoding.ASCII.GetString(b, 8, 4))
        Assert.InRange(b.Length, 44100, 441000) ' 1 to 10 seconds of 22 kHz 16-bit mono
        Assert.Equal({"Export Complete"}, Messages)
    End Sub

    <Fact>
    Public Sub OpenFileLoadsEachKindIntoBothPages()
        Dim texts As New List(Of String)
        File.WriteAllText(Path.Combine(Dir, "a.rtf"), "{\rtf1\ansi Rich {\b text}.\par}")
        File.WriteAllText(Path.Combine(Dir, "a.txt"), "Plain text.")
        File.WriteAllText(Path.Combine(Dir, "a.pdf"), Pdf)
        File.WriteAllText(Path.Combine(Dir, "a.log"), "Other text.")
        ' Each file goes through the reader page's open dialog and then the converter's, and both
        ' are answered with the same name.
        For Each name In {"a.rtf", "a.txt", "a.pdf", "a.log"}
            Using Answer(Path.Combine(Dir, name))
                Main.m_Page8Show.OpenFile()
                Main.m_Page9Show.nOpenFiles()
            End Using
            ' Trim drops surrounding whitespace so only the loaded text is compared; the bar joins
            ' the two pages' texts into one entry.
            texts.Add(Main.m_Page8Show.TextBox1.Text.Trim & "|" & Main.m_Page9Show.TextBox1.Text.Trim)
        Next
        ' The RTF loses its markup, the PDF gives its two lines joined by a line feed, and the
        ' .log file is read as plain text.
        Assert.Equal({"Rich text.|Rich text.", "Plain text.|Plain text.",
                      "First line." & vbLf & "Second line.|First line." & vbLf & "Second line.", "Other text.|Other text."}, texts)
    End Sub

    <Fact>
    Public Sub ChosenConversionFillsTheConvertedPane()
        Dim page = Main.m_Page9Show
        Main.ShowPage(9)
        page.ComboBox1.SelectedItem = "AA-Manel > Sinhala Unicode"
        ' Setting the source text alone fills TextBox2 at once, so conversion runs on the text
        ' change with the mapping chosen above.
        page.TextBox1.Text = "uu fmd; lshjuq."
        Assert.Equal("මම පොත කියවමු.", page.TextBox2.Text)
        Assert.Equal({"Local Fontface : ", "Unicode"}, {page.lblLocalF.Text, page.lblUniF.Text})
        Assert.Equal({Drawing.Color.Black, Drawing.Color.DarkRed}, {page.TextBox1.ForeColor, page.TextBox2.ForeColor})
        ' Every character of this input maps, so the main window's label reports a full
        ' conversion.
        Assert.Equal("100% convert", Main.lblFindPrecent.Text)
    End Sub

    <Fact>
    Public Sub ExportSavesNothingWhileTheConvertedPaneIsEmpty()
        Main.ShowPage(9)
        Using Answer(Path.Combine(Dir, "converted.rtf"))
            Main.m_Page9Show.ExportFile()
        End Using
        ' Answer stands ready, yet the folder stays empty: with TextBox2 empty, nothing is
        ' written.
        Assert.Empty(Directory.GetFiles(Dir))
    End Sub

    <Fact>
    Public Sub CtrlSOnTheConverterPageSavesTheConvertedTextThatOpensAgain()
        ' frmAmain_KeyDown is non-public, so Ctrl+S is delivered by invoking the handler through
        ' reflection.
        Dim keyDown = GetType(frmAmain).GetMethod("frmAmain_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim rtf = Path.Combine(Dir, "converted.rtf")
        Main.ShowPage(9)
        Main.m_Page9Show.ComboBox1.SelectedItem = "Bamini > Tamil Unicode"
        Main.m_Page9Show.TextBox1.Text = "jkpo; mk;kh"
        Assert.Equal("தமிழ் அம்மா", Main.m_Page9Show.TextBox2.Text)
        Using Answer(rtf)
            ' On page 9, Ctrl+S saves the converted text as RTF; the next two calls open that same
            ' file in both pages, and one Timer answers all three dialogs.
            keyDown.Invoke(Main, {Main, New KeyEventArgs(Keys.Control Or Keys.S)})
            Main.m_Page8Show.OpenFile()
            Main.m_Page9Show.nOpenFiles()
        End Using
        Assert.StartsWith("{\rtf1", File.ReadAllText(rtf))
        ' Both pages read back the converted Tamil text, not the Bamini input.
        Assert.Equal({"தமிழ் அம்மா", "தமிழ் அம்மா"}, {Main.m_Page8Show.TextBox1.Text, Main.m_Page9Show.TextBox1.Text})
    End Sub

End Class
