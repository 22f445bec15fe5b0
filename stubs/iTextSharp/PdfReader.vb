' Stand-in for iTextSharp (iTextSharp 5 is not to be had here): only the PDF text reading the
' program calls, handed on to the PdfPig package.
Namespace iTextSharp.text.pdf

    Public Class PdfReader
        Friend ReadOnly Document As UglyToad.PdfPig.PdfDocument

        Public Sub New(ByVal filename As String)
            Document = UglyToad.PdfPig.PdfDocument.Open(filename)
        End Sub

        Public ReadOnly Property NumberOfPages As Integer
            Get
                Return Document.NumberOfPages
            End Get
        End Property

        Public Sub Close()
            Document.Dispose()
        End Sub
    End Class

End Namespace

Namespace iTextSharp.text.pdf.parser

    Public NotInheritable Class PdfTextExtractor
        Public Shared Function GetTextFromPage(ByVal reader As iTextSharp.text.pdf.PdfReader, ByVal pageNumber As Integer) As String
            ' Words on one baseline are joined by spaces, each new baseline starts a new line.
            Dim text As New System.Text.StringBuilder
            Dim lastY As Double = Double.NaN
            For Each w In reader.Document.GetPage(pageNumber).GetWords()
                If text.Length > 0 Then text.Append(If(Math.Abs(w.BoundingBox.Bottom - lastY) > 1, vbLf, " "))
                text.Append(w.Text)
                lastY = w.BoundingBox.Bottom
            Next
            Return text.ToString
        End Function
    End Class

End Namespace
