' Converts text between legacy Sinhala and Tamil font encodings and Unicode, with the source in
' TextBox1 and the result in TextBox2. Text gets into TextBox1 by typing or from an RTF, TXT, PDF
' or other file. Each edit and each change of ComboBox1 reruns setFaces, which picks the converter
' from the combo text, sets the fonts of both boxes, fills TextBox2 and updates colours and
' labels. opFileName is the state shared between opening a file and labelling it. Exporting saves
' TextBox2 as RTF, built by hand when running on Mono.
Imports System.Text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.pdf.parser
Imports System.IO

Public Class P_Convert
    ''' <summary>
    ''' Path of the most recently opened file. It stays empty until a file is opened, so until then
    ''' the labels show only their prefix.
    ''' </summary>
    Private opFileName As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' The combo text is matched verbatim, spacing included. Text that matches no case, including
    ''' an empty selection, leaves the fonts, TextBox2 and the labels as they were. Cases that
    ''' convert to Unicode call colorText(False), cases that convert from Unicode call
    ''' colorText(True), and the two legacy-to-legacy cases set colours and labels inline.
    ''' </summary>
    Public Sub setFaces()
        Dim fSize1 As Integer = 14
        Dim fSize2 As Integer = 14
        Select Case ComboBox1.Text
            Case "AA-Manel > Sinhala Unicode"
                TextBox2.Font = New Drawing.Font("Iskoola Pota", fSize2)
                TextBox1.Font = New Drawing.Font("AA-Manel", fSize1)
                ' AA-Manel and DL-Manel input go through the same converter; the two cases differ
                ' only in the font used to display TextBox1.
                TextBox2.Text = mAlvodor.WEngConvert.AA_DL_Uni(TextBox1.Text)
                colorText(False)
            Case "DL-Manel > Sinhala Unicode"
                TextBox2.Font = New Drawing.Font("Iskoola Pota", fSize2)
                TextBox1.Font = New Drawing.Font("DL-Manel-bold.-x", fSize1)
                TextBox2.Text = mAlvodor.WEngConvert.AA_DL_Uni(TextBox1.Text)
                colorText(False)
            Case "FM-Abhaya > Sinhala Unicode"
                TextBox2.Font = New Drawing.Font("Iskoola Pota", fSize2)
                TextBox1.Font = New Drawing.Font("FMAbhaya", fSize1)
                TextBox2.Text = mAlvodor.WEngConvert.FMAbhaya_Uni(TextBox1.Text)
                colorText(False)
            Case "Kaputa.com > Sinhala Unicode" 'change to kaputadotcom
                TextBox2.Font = New Drawing.Font("Iskoola Pota", fSize2)
                TextBox1.Font = New Drawing.Font("kaputadotcom", fSize1)
                TextBox2.Text = mAlvodor.WEngConvert.KaputCom_Uni(TextBox1.Text)
                colorText(False)
            Case "Bamini > Tamil Unicode"
                TextBox2.Font = New Drawing.Font("Iskoola Pota", fSize2)
                TextBox1.Font = New Drawing.Font("Bamini", fSize1)
                TextBox2.Text = mAlvodor.WEngConvert.Bamini_TamilUni(TextBox1.Text)
                colorText(False)
            Case "Sinhala Unicode > DL-Manel"
                TextBox1.Font = New Drawing.Font("Iskoola Pota", fSize2)
                TextBox2.Font = New Drawing.Font("DL-Manel-bold.-x", fSize1)
                TextBox2.Text = mAlvodor.WEngConvert.Uni_DL(TextBox1.Text)
                colorText(True)
            Case "Sinhala Unicode > Kaputa.com" 'change to kaputadotcom
                TextBox1.Font = New Drawing.Font("Iskoola Pota", fSize2)
                TextBox2.Font = New Drawing.Font("kaputadotcom", fSize1)
                TextBox2.Text = mAlvodor.WEngConvert.Uni_KaputCom(TextBox1.Text)
                colorText(True)
            Case "Tamil Unicode > Bamini"
                TextBox1.Font = New Drawing.Font("Iskoola Pota", fSize2)
                TextBox2.Font = New Drawing.Font("Bamini", fSize1)
                TextBox2.Text = mAlvodor.WEngConvert.TamilUni_Bamini(TextBox1.Text)
                colorText(True)
            Case "DL-Manel >Kaputa.com"
                TextBox1.Font = New Drawing.Font("DL-Manel-bold.-x", fSize2)
                TextBox2.Font = New Drawing.Font("kaputadotcom", fSize1)
                TextBox2.Text = mAlvodor.WEngConvert.DL_Kaputadotcom(TextBox1.Text)
                TextBox1.ForeColor = Color.Black
                TextBox2.ForeColor = Color.DarkRed
                lblLocalF.Text = "DL-Manel : " & opFileName
                lblUniF.Text = "Kaputa.com Fontface"
            Case "Kaputa.com > DL-Manel"
                TextBox1.Font = New Drawing.Font("kaputadotcom", fSize2)
                TextBox2.Font = New Drawing.Font("DL-Manel-bold.-x", fSize1)
                TextBox2.Text = mAlvodor.WEngConvert.Kaputadotcom_DL(TextBox1.Text)
                TextBox1.ForeColor = Color.Black
                TextBox2.ForeColor = Color.DarkRed
                lblLocalF.Text = "Kaputa.com Fontface : " & opFileName
                lblUniF.Text = "DL-Manel"

        End Select


    End Sub

    ''' <summary>
    ''' iuni is True when TextBox1 holds Unicode. Dark red marks the Unicode side, and lblLocalF
    ''' names what TextBox1 holds, followed by the opened file's path.
    ''' </summary>
    Public Sub colorText(ByVal iuni As Boolean)
        If iuni = True Then
            TextBox1.ForeColor = Color.DarkRed
            TextBox2.ForeColor = color.Black
            lblLocalF.Text = "Unicode : " & opFileName
            lblUniF.Text = "Local Fontface"
        Else
            TextBox1.ForeColor = color.Black
            TextBox2.ForeColor = color.DarkRed
            lblLocalF.Text = "Local Fontface : " & opFileName
            lblUniF.Text = "Unicode"
        End If
    End Sub
    ''' <summary>
    ''' Cancelling the dialog changes nothing. opFileName is set before loading so that the setFaces
    ''' call at the end puts the new path into the labels.
    ''' </summary>
    Public Sub nOpenFiles()
        Dim fdlg As New OpenFileDialog
        With fdlg
            .Filter = "Rich Text Format (RTF) (*.rtf)|*.rtf|Text Document (*.txt)|*.txt|Protable Document Format (*.pdf)|*.pdf|All File (*.*)|*.*"
            .Title = "Select File"
            .FilterIndex = 1
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                opFileName = .FileName
                ' Lower-casing the extension lets names such as "A.PDF" take the PDF branch.
                Dim ext As Object = LCase(Path.GetExtension(.FileName))
                If ext = ".rtf" Then
                    TextBox1.LoadFile(.FileName, RichTextBoxStreamType.RichText)
                ElseIf ext = ".txt" Then
                    TextBox1.LoadFile(.FileName, RichTextBoxStreamType.PlainText)
                ElseIf ext = ".pdf" Then
                    TextBox1.Text = ExtractTextFromPdf(.FileName)
                Else
                    ' Any other extension is read as plain text and runs through the same
                    ' conversion.
                    TextBox1.Text = FileIO.FileSystem.ReadAllText(.FileName)
                End If
                setFaces()
            End If
        End With
    End Sub
    ''' <summary>
    ''' iTextSharp numbers pages from 1. Each page's text is followed by a line break, and a page
    ''' whose extraction throws is skipped silently. For example, in a 3-page file where page 2
    ''' fails, the result is the text of page 1 and page 3, each on its own line. If the file cannot
    ''' be opened, PdfReader's exception reaches the caller.
    ''' </summary>
    Function ExtractTextFromPdf(ByVal path As String) As String
        Dim reader As PdfReader = New PdfReader(path)

        Dim txt As StringBuilder = New StringBuilder()

        Dim num As Integer = 0
        For num = 1 To reader.NumberOfPages Step 1

            Try
                Dim text As String = PdfTextExtractor.GetTextFromPage(reader, num)
                txt.AppendLine(text)
            Catch ex As Exception

            End Try
        Next
        reader.Close()


        Return txt.ToString
    End Function

    ''' <summary>
    ''' Reconverting on every change keeps TextBox2 in step with TextBox1 under the current
    ''' selection.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        setFaces()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        setFaces()
    End Sub

    ''' <summary>
    ''' Nothing happens when TextBox2 is empty or the dialog is cancelled. Mono is recognised by the
    ''' presence of the Mono.Runtime type.
    ''' </summary>
    Public Sub ExportFile()
        Dim SaveFile As SaveFileDialog
        If TextBox2.TextLength > 0 Then
            SaveFile = New SaveFileDialog()
            With SaveFile
                .Title = "Export Unicode Text"
                .Filter = "Rich Text Format (RTF) (*.rtf)|*.rtf|Word 2003 (*.doc)|*.doc"
                .FilterIndex = 1
                .RestoreDirectory = True
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' SaveFile with only a path writes RTF, so a ".doc" name still receives RTF
                    ' content. Mono's RTF writer loses every character above U+00FF: there the
                    ' text is written with RTF's \uN? escapes.
                    If Type.GetType("Mono.Runtime") Is Nothing Then TextBox2.SaveFile(.FileName) Else IO.File.WriteAllText(.FileName, UnicodeRtf(TextBox2.Text))
                Else : Exit Sub
                End If
            End With

        Else : Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' The text as RTF, each character above ASCII as a \uN? escape.
    ''' </summary>
    Private Function UnicodeRtf(ByVal nText As String) As String
        Dim nRtf As New System.Text.StringBuilder("{\rtf1\ansi\uc1 ")
        For Each c As Char In nText
            Select Case AscW(c)
                ' Backslash and braces are RTF control characters, so they are written with a
                ' leading backslash.
                Case 92, 123, 125 : nRtf.Append("\" & c)
                ' Line feeds become paragraph breaks. Carriage returns fall through to the default
                ' case and are written as they are.
                Case 10 : nRtf.Append("\par" & vbCrLf)
                Case Is > 127 : nRtf.Append("\u" & AscW(c) & "?")
                Case Else : nRtf.Append(c)
            End Select
        Next
        ' The closing brace ends the group opened by the header.
        Return nRtf.Append("}").ToString
    End Function

    ''' <summary>
    ''' Button1 exports the converted text and Button3 opens a file.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ExportFile()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        nOpenFiles()
    End Sub

    Private Sub ComboBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.Click
    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub
End Class
