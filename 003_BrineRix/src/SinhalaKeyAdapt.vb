Public Class SinhalaKeyAdapt

    Dim vowelsUni() As String = {"අ", "ආ", "ඇ", "ඈ", _
                "ඉ", "ඊ", "උ", "ඌ", _
                "එ", "ඒ", "ඓ", "ඔ", "ඕ", "ඖ"}

    ''඙-නාසිකය..කෙටි අනුස්වාරය..ජිහ්වාමූලීය අනුසික‍්කය
    Dim specialConsonantsUni() As String = {"ං", "ඃ", "ඞ", "ඍ", "ර්\u200D", "ර්\u200D"}
    ''' <summary>
    ''' consonantsUni(i) is the Sinhala output for the Latin key consonants(i). Both arrays hold 46
    ''' entries, so an insertion must go at the same index in both. "ව" appears twice because v and
    ''' w both map to it.
    ''' </summary>
    Dim consonantsUni() As String = {"ඬ", "ඳ", "ඟ", "ථ", "ධ", "ඝ", _
                "ඡ", "ඵ", "භ", "ශ", "ෂ", "ඥ", "ඤ", "ළු", "ද", "ච", "ඛ", _
                "ත", "ට", "ක", "ඩ", "න", "ප", "බ", "ම", ChrW(&H200D) & "ය", ChrW(&H200D) & "ය", 'තාල්ව්‍ය බහි ය /මෑතම විෂ්වාස අසත්‍යක්
                "ය", "ජ", "ල", "ව", "ව", "ස", "හ", "ණ", "ළ", _
                    "ඛ", "ඝ", "ඨ", "ඪ", "ඵ", "ඹ", "ෆ", "ඣ", "ග", "ර"}
    Dim consonants() As String = {"nnd", "nndh", "nng", "Th", "Dh", "gh", _
                "Ch", "ph", "bh", "sh", "Sh", "GN", "KN", "Lu", "dh", "ch", _
                "kh", "th", "t", "k", "d", "n", "p", "b", "m", "\\u005Cyy", "Y", _
                "y", "j", "l", "v", "w", "s", "h", "N", "L", "K", "G", "T", "D", "P", "B", "f", "q", "g", _
                    "r"}

    Dim specialCharUni() As String = {"ෲ", "ෘ"}

    ''' <summary>
    ''' String Chack Enter
    ''' </summary>
    ''' <param name="text"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SinhaleStartText(ByVal text As String) As String

    End Function

End Class
