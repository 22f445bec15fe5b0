' Converts text between encodings by running ordered find-and-replace tables over the whole
' string. Each table is a two-column array whose rows are visited from first to last (UBound gives
' the last row), and every occurrence of column 0 is replaced with column 1. Because each row acts
' on the output of earlier rows, row order decides the result. Some conversions chain two tables,
' and Kaputadotcom_DL runs Uni_Kaputa with its columns swapped.
Partial Public Class ConverterEngine
    Public Delegate Sub onConvertWordEventHandler(ByRef nCount As String, ByVal nWords As String)
    Public Function AA_DL_Uni(ByVal nstr As String) As String
        Dim i As Integer = 0
        Dim nCount As Object
        ' Periods are swapped for the private-use character U+E000 while the table runs, so no row
        ' can match or consume a literal period; they are restored once the pass ends.
        nstr = nstr.Replace(".", ChrW(&HE000))
        For i = 0 To UBound(nAA_DL_UNI)
            nstr = nstr.Replace(nAA_DL_UNI(i, 0), nAA_DL_UNI(i, 1))
        Next
        nstr = nstr.Replace(ChrW(&HE000), ".")
        nCount = SearchEngine.toPercent(100)
        ' After the pass, onConvertWord is raised with the value from SearchEngine.toPercent(100)
        ' and the converted text.
        RaiseEvent onConvertWord(nCount, nstr)
        Return nstr
    End Function
    Public Function FMAbhaya_Uni(ByVal nstr As String) As String
        Dim i As Integer = 0
        For i = 0 To UBound(FMAbhaya)
            nstr = nstr.Replace(FMAbhaya(i, 0), FMAbhaya(i, 1).ToString)
        Next
        Return nstr
    End Function
    Public Function KaputCom_Uni(ByVal nstr As String) As String
        Dim i As Integer = 0
        For i = 0 To UBound(Kaputa_Uni)
            ' Replacement values are trimmed, so padding spaces in this table never reach the
            ' output; Bamini_TamilUni trims the same way.
            nstr = nstr.Replace(Kaputa_Uni(i, 0), Kaputa_Uni(i, 1).ToString.Trim)
        Next
        Return nstr
    End Function
    Public Function Bamini_TamilUni(ByVal nstr As String) As String
        Dim i As Integer = 0
        For i = 0 To UBound(Bamini_Uni)
            nstr = nstr.Replace(Bamini_Uni(i, 0), Bamini_Uni(i, 1).ToString.Trim)
        Next
        Return nstr
    End Function
    Public Function Uni_DL(ByVal nstr As String) As String
        Dim i As Integer = 0
        For i = 0 To UBound(nUNIDL)
            nstr = nstr.Replace(nUNIDL(i, 0), nUNIDL(i, 1))
        Next
        Return nstr
    End Function
    Public Function DL_Kaputadotcom(ByVal nstr As String) As String
        Dim i As Integer = 0
        Dim dotstr As String
        For i = 0 To UBound(nAA_DL_UNI)
            ' The period mask is reapplied before every row, so periods produced by an earlier row
            ' are also hidden from later rows and restored at the end.
            dotstr = nstr.Replace(".", ChrW(&HE000))
            nstr = dotstr.Replace(nAA_DL_UNI(i, 0), nAA_DL_UNI(i, 1))
        Next
        nstr = nstr.Replace(ChrW(&HE000), ".")

        'then kaputa.com
        i = 0
        For i = 0 To UBound(Uni_Kaputa)
            nstr = nstr.Replace(Uni_Kaputa(i, 0), Uni_Kaputa(i, 1).ToString)
        Next
        Return nstr
    End Function
    Public Function Kaputadotcom_DL(ByVal nstr As String) As String
        Dim i As Integer = 0
        For i = 0 To UBound(Uni_Kaputa)
            ' Columns are swapped here, mapping Uni_Kaputa's output text back to its input, still
            ' in row order; the result then goes through nUNIDL.
            nstr = nstr.Replace(Uni_Kaputa(i, 1), Uni_Kaputa(i, 0).ToString)
        Next

        i = 0
        For i = 0 To UBound(nUNIDL)
            nstr = nstr.Replace(nUNIDL(i, 0), nUNIDL(i, 1))
        Next
        Return nstr
    End Function
    Public Function Uni_KaputCom(ByVal nstr As String) As String
        Dim i As Integer = 0
        For i = 0 To UBound(Uni_Kaputa)
            nstr = nstr.Replace(Uni_Kaputa(i, 0), Uni_Kaputa(i, 1).ToString)
        Next
        Return nstr
    End Function
    Public Function Uni_TipitakaSinhala1(ByVal nstr As String) As String
        Dim i As Integer = 0
        For i = 0 To UBound(Uni_Tipitaka_Sinhala1)
            nstr = nstr.Replace(Uni_Tipitaka_Sinhala1(i, 0), Uni_Tipitaka_Sinhala1(i, 1).ToString)
        Next
        Return nstr
    End Function
    Public Function TamilUni_Bamini(ByVal nstr As String) As String
        Dim i As Integer = 0
        For i = 0 To UBound(Uni_Bamini)
            nstr = nstr.Replace(Uni_Bamini(i, 0), Uni_Bamini(i, 1).ToString)
        Next
        Return nstr
    End Function
End Class
