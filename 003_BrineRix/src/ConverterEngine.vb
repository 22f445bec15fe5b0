Option Strict Off
Option Explicit On

Partial Public Class ConverterEngine
    
    'Event for word conversion in lower level
    Public Event onConvertWord As ConverterEngine.onConvertWordEventHandler

    ''' <summary>
    ''' Lookup tables, each a two-dimensional array mapping characters between two encodings.
    ''' </summary>
    Protected nAA_DL_UNI(,) As Object
    ''' <summary>
    ''' Holds String elements, unlike the Object tables around it.
    ''' </summary>
    Protected FMAbhaya(,) As String
    Protected Kaputa_Uni(,) As Object
    Protected Bamini_Uni(,) As Object
    Protected nUNIDL(,) As Object
    Protected Uni_Kaputa(,) As Object
    Protected Uni_Tipitaka_Sinhala1(,) As Object
    Protected Uni_Bamini(,) As Object

    ''' <summary>
    ''' Fills the tables. DL-Manel/AA-Manel and FM-Abhaya follow the Wijesekara typewriter layout;
    ''' Kaputa.com and Tipitaka Sinhala1 are taken to share it. Signs written before a consonant
    ''' (kombuva, Tamil kombu) get one row per consonant so that Replace puts them after it.
    ''' </summary>
    Public Sub New()
        Dim zr As String = "්" & ChrW(&H200D) & "ර", zy As String = "්" & ChrW(&H200D) & "ය"
        Dim sin As List(Of String()) = Pairs({"l", "ක", "L", "ඛ", ".", "ග", ">", "ඝ", "X", "ඞ", "Õ", "ඟ", "p", "ච", "P", "ඡ", "c", "ජ", "C", "ඣ", "[", "ඤ", "{", "ඥ", "g", "ට", "G", "ඨ", "v", "ඩ", "V", "ඪ", "K", "ණ", "~", "ඬ", ";", "ත", ":", "ථ", "o", "ද", "O", "ධ", "|", "ඳ", "k", "න", "m", "ප", "M", "ඵ", "n", "බ", "N", "භ", "u", "ම", "U", "ඹ", "h", "ය", "r", "ර", ",", "ල", "j", "ව", "Y", "ශ", "I", "ෂ", "i", "ස", "y", "හ", "<", "ළ", "F", "ෆ"},
            {"f", "da", "ෝ", "f", "d", "ො", "f", "A", "ෞ", "f", "a", "ේ", "ff", "", "ෛ", "f", "", "ෙ"}, {"", "", "%", zr, "H", zy},
            {"wd", "ආ", "we", "ඇ", "wE", "ඈ", "w", "අ", "b", "ඉ", "B", "ඊ", "W!", "ඌ", "W", "උ", "R", "ඍ", "t", "එ", "ta", "ඒ", "ft", "ඓ", "T", "ඔ", "´", "ඕ", "a", "්", "d", "ා", "e", "ැ", "E", "ෑ", "s", "ි", "S", "ී", "q", "ු", "Q", "ූ", "=", "ු", "+", "ූ", "l=", "කු", "l+", "කූ", ".=", "ගු", ".+", "ගූ", "D", "ෘ", "A", "ෟ", "x", "ං", "%", zr, "H", zy, "J", "ළු", "f", "ෙ"})
        Dim tam As List(Of String()) = Pairs({"f", "க", "q", "ங", "r", "ச", "Q", "ஞ", "l", "ட", "z", "ண", "j", "த", "e", "ந", "g", "ப", "k", "ம", "a", "ய", "u", "ர", "y", "ல", "t", "வ", "o", "ழ", "s", "ள", "w", "ற", "d", "ன", "[", "ஜ", """", "ஷ", "]", "ஸ", "`", "ஹ"},
            {"n", "h", "ொ", "N", "h", "ோ", "n", "s", "ௌ", "n", "", "ெ", "N", "", "ே", "i", "", "ை"}, {"", ""},
            {"m", "அ", "M", "ஆ", ",", "இ", "<", "ஈ", "c", "உ", "C", "ஊ", "v", "எ", "V", "ஏ", "I", "ஐ", "x", "ஒ", "X", "ஓ", "xs", "ஔ", "/", "ஃ", "h", "ா", "p", "ி", "P", "ீ", ";", "்", "n", "ெ", "N", "ே", "i", "ை",
             "F", "கு", "R", "சு", "L", "டு", "Z", "ணு", "J", "து", "E", "நு", "G", "பு", "K", "மு", "A", "யு", "U", "ரு", "Y", "லு", "T", "வு", "O", "ழு", "S", "ளு", "W", "று", "D", "னு", "b", "டி", "B", "டீ"})
        ' AA_DL_Uni keeps "." as U+E000 while the table runs, a character that no row reads.
        nAA_DL_UNI = Table(sin, 0)
        FMAbhaya = Table(sin, 0)
        Kaputa_Uni = Table(sin, 0)
        Bamini_Uni = Table(tam, 0)
        nUNIDL = Table(sin, 1)
        Uni_Kaputa = Table(sin, 1)
        Uni_Tipitaka_Sinhala1 = Table(sin, 1)
        Uni_Bamini = Table(tam, 1)
    End Sub

    ' Rows (font text, Unicode) from flat pairs: each consonant with each sign (text before,
    ' text after, Unicode sign) and medial, then each consonant alone, then the other rows.
    Private Shared Function Pairs(ByVal cons() As String, ByVal pre() As String, ByVal med() As String, ByVal rest() As String) As List(Of String())
        Dim r As New List(Of String())
        For p = 0 To pre.Length - 1 Step 3
            For c = 0 To cons.Length - 1 Step 2
                For m = 0 To med.Length - 1 Step 2
                    r.Add({pre(p) & cons(c) & med(m) & pre(p + 1), cons(c + 1) & med(m + 1) & pre(p + 2)})
                Next
            Next
        Next
        For i = 0 To cons.Length - 1 Step 2 : r.Add({cons(i), cons(i + 1)}) : Next
        For i = 0 To rest.Length - 1 Step 2 : r.Add({rest(i), rest(i + 1)}) : Next
        Return r
    End Function

    ' Table with column k of the rows as search text, the first row for each search text kept,
    ' longer search text (then longer replacement) first; ends gives a first and a last row.
    Private Shared Function Table(ByVal rows As List(Of String()), ByVal k As Integer, ByVal ParamArray ends() As String) As String(,)
        Dim seen As New HashSet(Of String)
        Dim s As List(Of String()) = rows.Where(Function(r) seen.Add(r(k))).OrderByDescending(Function(r) r(k).Length).ThenByDescending(Function(r) r(1 - k).Length).Select(Function(r) New String() {r(k), r(1 - k)}).ToList
        If ends.Length = 2 Then s.Insert(0, ends) : s.Add({ends(1), ends(0)})
        Dim t(s.Count - 1, 1) As String
        For i = 0 To s.Count - 1 : t(i, 0) = s(i)(0) : t(i, 1) = s(i)(1) : Next
        Return t
    End Function

End Class
