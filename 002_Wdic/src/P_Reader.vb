''' <summary>
''' Form that reads the text in TextBox1 aloud through WEngReader, using the voice chosen in the
''' Button2 drop-down. Text is typed in or loaded by OpenFile, which reads RTF and plain text
''' directly and PDF through iTextSharp. At load, the voice list is filled and the item matching
''' MyFirstLanguage1 is selected; each item's Tag is what SetVoiceList receives. Reading starts from
''' Button2's click or when its list closes. Opening the list, opening a file, the stop button and
''' any visibility change all stop it. ToolStripButton3 (stop) and ToolStripButton1 (export) are
''' enabled when reading starts, and a successful export disables export again.
''' </summary>
Public Class P_Reader
    ''' <summary>
    ''' Tag of the most recently clicked voice item; it starts at 0 until a voice is clicked.
    ''' </summary>
    Dim SelectVoice As Integer = 0
#Region "Form Control Styles"
    Dim nread As Boolean = False

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Hands the OSweb value to the shell, which opens it with its associated program.
        Process.Start(BrineRix.SearchEngine.OSweb)
    End Sub

    Private Sub P_Reader_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list must be filled first, because the loop below picks the default voice by
        ' matching item text.
        WEngReader.LoadVoiceList(Button2)
        TextBox1.Font = New Font("Iskoola Pota", 12)


        Dim sel As String = ""
        ' Each name must equal an item's Text exactly, spacing included, to be selected below; a
        ' language not listed here leaves sel empty, so no item matches.
        Select Case MyFirstLanguage1
            Case BrineRix.SearchEngine.nlanguages.Spanish
                sel = "Alvodor Speak (Spanish,  Male)"
            Case BrineRix.SearchEngine.nlanguages.Sinhala
                sel = "Alvodor Speak (Sinhala,  Male, Sri Lanka)"
            Case BrineRix.SearchEngine.nlanguages.English
                sel = "Alvodor Speak (English, Male, US)"
            Case BrineRix.SearchEngine.nlanguages.Tamil
                sel = "Alvodor Speak (Tamil, Male, India)"
            Case BrineRix.SearchEngine.nlanguages.Arabic
                sel = "Alvodor Speak (Arabic, Male)"
            Case BrineRix.SearchEngine.nlanguages.Chinese
                sel = "Alvodor Speak (Mandarin Chinese, Male, Pinyin)"
            Case BrineRix.SearchEngine.nlanguages.French
                sel = "Alvodor Speak (France, Male)"
            Case BrineRix.SearchEngine.nlanguages.German
                sel = "Alvodor Speak (German, Male)"
            Case BrineRix.SearchEngine.nlanguages.Hindi
                sel = "Alvodor Speak (Hindi, Male, India)"
            Case BrineRix.SearchEngine.nlanguages.Indonesian
                sel = "Alvodor Speak (Indonesian, Male)"
            Case BrineRix.SearchEngine.nlanguages.Italian
                sel = "Alvodor Speak (Italian, Male)"
            Case BrineRix.SearchEngine.nlanguages.Japanese
                sel = "Alvodor Speak (English, Male, US)"
            Case BrineRix.SearchEngine.nlanguages.Korean
                sel = "Alvodor Speak (Korian, Male)"
            Case BrineRix.SearchEngine.nlanguages.Telugu
                sel = "Alvodor Speak (Teligu,  Male, India)"
            Case BrineRix.SearchEngine.nlanguages.Urdu
                sel = "Alvodor Speak (Urdu,  Male, India)"
        End Select
        ' The caption shows sel even when no item matches it.
        Button2.Text = sel


        Dim i As Integer = 0
        ' Every item whose text equals sel is selected and its Tag applied, so with duplicate
        ' names the last one decides the voice.
        For i = 0 To Button2.DropDownItems.Count - 1
            If Button2.DropDownItems(i).Text = sel Then
                Button2.DropDownItems(i).Select()
                WEngReader.SetVoiceList(Button2.DropDownItems(i).Tag)
            End If
        Next
    End Sub

    

    Private Sub Button2_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.ButtonClick

        startSpk()


    End Sub
    Sub startSpk()
        ' With empty text nothing is read, and the buttons and status stay unchanged.
        If TextBox1.TextLength = 0 Then
            Exit Sub
        End If
        WEngReader.ReadEnglish(TextBox1.Text, mAlvodor.nSPvol, mAlvodor.nSPrate)
        ' Stop and export become available only after reading has been requested.
        ToolStripButton3.Enabled = True
        ToolStripButton1.Enabled = True
        lblinfo.Text = "Status: Start Reading"
    End Sub
    Sub ExportFile()
        If TextBox1.TextLength <= 0 Then
            Exit Sub
        End If
        Try
            ' A False result exits silently, True confirms and disables export until the next
            ' start, and an exception shows the failure message instead.
            If WEngReader.ExportReadEnglish(TextBox1.Text, mAlvodor.nSPvol, mAlvodor.nSPrate) Then
                MsgBox("Export Complete", MsgBoxStyle.OkOnly + MsgBoxStyle.OkOnly, BrineRix.SearchEngine.OSName)
                ToolStripButton1.Enabled = False
            Else
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox("export incomplet", MsgBoxStyle.OkOnly, BrineRix.SearchEngine.OSName)
        End Try
        
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ExportFile()
    End Sub
    Private Sub Button2_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.DropDownClosed
        ' Closing the list starts reading with whichever voice is set at that moment.
        startSpk()
    End Sub

    Private Sub Button2_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles Button2.DropDownItemClicked
        ' The Tag is what the reader uses to pick a voice; the caption is kept in step so
        ' DropDownOpened can find this item again.
        SelectVoice = e.ClickedItem.Tag
        WEngReader.SetVoiceList(e.ClickedItem.Tag)
        Button2.Text = e.ClickedItem.Text

    End Sub

    Sub OpenFile()
        ' Reading stops before the text is replaced.
        stopSPK()

        Dim fdlg As New OpenFileDialog
        fdlg.Filter = "Rich Text Format (RTF) (*.rtf)|*.rtf|" + _
            "Text Document (*.txt)|*.txt|" + _
            "Protable Document Format (*.pdf)|*.pdf|" + _
            "All File (*.*)|*.*"


        fdlg.Title = "Select File"
        ' FilterIndex counts from 1, so 2 preselects the plain-text filter.
        fdlg.FilterIndex = 2


        If fdlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Lowercasing lets ".TXT" or ".Pdf" match; the loaded content replaces whatever the
            ' box held.
            Dim exname = LCase(IO.Path.GetExtension(fdlg.FileName))
            If exname = ".rtf" Then
                Me.TextBox1.LoadFile(fdlg.FileName, RichTextBoxStreamType.RichText)
            ElseIf exname = ".txt" Then
                Me.TextBox1.LoadFile(fdlg.FileName, RichTextBoxStreamType.PlainText)
            ElseIf exname = ".pdf" Then
                Me.TextBox1.Text = ExtractTextFromPdf(fdlg.FileName)
            Else
                ' Any other extension is read as plain text.
                Me.TextBox1.Text = FileIO.FileSystem.ReadAllText(fdlg.FileName)
            End If

        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
       
        OpenFile()


    End Sub

    Function ExtractTextFromPdf(ByVal path As String) As String

        Dim reader As iTextSharp.text.pdf.PdfReader = New iTextSharp.text.pdf.PdfReader(path)

        Dim textBuilder As System.Text.StringBuilder = New System.Text.StringBuilder
        Dim i As Integer = 0
        ' Pages are numbered from 1. Each page's text is followed by a line break, and a page
        ' whose extraction throws adds nothing while later pages are still read. With three pages
        ' where page 2 fails, the result is page 1's text, a newline, page 3's text and a newline.
        For i = 1 To reader.NumberOfPages
            Try
                Dim pageText As String = iTextSharp.text.pdf.parser.PdfTextExtractor.GetTextFromPage(reader, i)
                textBuilder.AppendLine(pageText)
            Catch ex As Exception

            End Try

        Next
        reader.Close()

        Return textBuilder.ToString()

    End Function

    Sub stopSPK()
        ' Only the stop button is disabled here; export keeps its state.
        WEngReader.StopReading()
        ToolStripButton3.Enabled = False
        lblinfo.Text = "Status:"
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        stopSPK()

    End Sub

    Private Sub Button2_DropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.DropDownOpened

        ' Reading stops, and the item whose text equals the caption is reselected and its voice
        ' re-applied, so the highlight agrees with the caption.
        stopSPK()

        Dim i As Integer = 0
        For i = 0 To Button2.DropDownItems.Count - 1
            If Button2.DropDownItems(i).Text = Button2.Text Then
                Button2.DropDownItems(i).Select()
                WEngReader.SetVoiceList(Button2.DropDownItems(i).Tag)
            End If

        Next

    End Sub

  
    Private Sub P_Reader_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' This fires on both hide and show, so reading stops either way.
        stopSPK()
    End Sub

    Private Sub Panel3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel3.Paint

    End Sub
#End Region
End Class
