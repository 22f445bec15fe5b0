''' <summary>
''' Converts Latin keystroke text into Sinhala Unicode. SinhaleStartText walks the input from left
''' to right; at each position KeyAt finds the longest key in one of the Latin arrays, and the
''' Unicode string at the same index in the paired array is appended. After a consonant comes a sign
''' from specialCharUni, a vowel sign, or the hal mark ් when nothing follows. Text that matches no
''' key is copied unchanged. Each Latin array must stay aligned by index with its Unicode array.
''' </summary>
Public Class SinhalaKeyAdapt

    Dim vowelsUni() As String = {"අ", "ආ", "ඇ", "ඈ", _
                "ඉ", "ඊ", "උ", "ඌ", _
                "එ", "ඒ", "ඓ", "ඔ", "ඕ", "ඖ"}

    ''඙-නාසිකය..කෙටි අනුස්වාරය..ජිහ්වාමූලීය අනුසික‍්කය
    Dim specialConsonantsUni() As String = {"ං", "ඃ", "ඞ", "ඍ", "ර්" & ChrW(&H200D), "ර්" & ChrW(&H200D)}
    ''' <summary>
    ''' VB strings have no escapes, so these keys hold a literal backslash: "\n" means the two typed
    ''' characters \ and n. "R" and "\r" map to the same form.
    ''' </summary>
    Dim specialConsonants() As String = {"\n", "\h", "\N", "\R", "R", "\r"}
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
    Dim specialChar() As String = {"ruu", "ru"}
    ''vowels(i) is the Latin key of vowelsUni(i) and of vowelSignsUni(i), its sign after a consonant
    Dim vowels() As String = {"a", "aa", "A", "Aa", "i", "ii", "u", "uu", "e", "ee", "ai", "o", "oo", "au"}
    Dim vowelSignsUni() As String = {"", "ා", "ැ", "ෑ", "ි", "ී", "ු", "ූ", "ෙ", "ේ", "ෛ", "ො", "ෝ", "ෞ"}

    ''' <summary>
    ''' String Chack Enter
    ''' </summary>
    ''' <param name="text"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SinhaleStartText(ByVal text As String) As String
        Dim result As String = "", i As Integer = 0, k, v, c As Integer
        Do While i < Len(text)
            k = KeyAt(text, i, consonants)
            If k >= 0 Then
                result &= consonantsUni(k) : i += consonants(k).Length
                ' In "kaa", k matches, then the longest vowel key aa gives ා, producing කා. In
                ' "ka", the key a adds its empty sign, producing ක. A lone "k" at the end finds no
                ' key and gets ්, producing ක්.
                c = KeyAt(text, i, specialChar) : v = KeyAt(text, i, vowels)
                If consonantsUni(k).EndsWith("ු", StringComparison.Ordinal) Then ''Lu already carries its vowel
                ElseIf c >= 0 Then
                    result &= specialCharUni(c) : i += specialChar(c).Length
                ElseIf v >= 0 Then
                    result &= vowelSignsUni(v) : i += vowels(v).Length
                Else
                    result &= "්"
                End If
                Continue Do
            End If
            v = KeyAt(text, i, vowels) : c = KeyAt(text, i, specialConsonants)
            If v >= 0 Then
                result &= vowelsUni(v) : i += vowels(v).Length
            ElseIf c >= 0 Then
                result &= specialConsonantsUni(c) : i += specialConsonants(c).Length
            Else
                ' A character that starts no key, such as a digit or a space, is copied as it is,
                ' one position at a time.
                result &= text(i) : i += 1
            End If
        Loop
        Return result
    End Function

    ''' <summary>Index of the longest of keys that text holds at position i, or -1.</summary>
    Private Function KeyAt(ByVal text As String, ByVal i As Integer, ByVal keys() As String) As Integer
        KeyAt = -1
        ' When i equals the text length, Substring returns an empty string, so no key matches and
        ' -1 comes back. The caller relies on this when a consonant ends the text.
        Dim rest As String = text.Substring(i)
        For j As Integer = 0 To keys.Length - 1
            ' Only a strictly longer key replaces the current best, so among matches of equal
            ' length the lowest index wins. For "nndh", the key nndh beats nnd and n.
            If rest.StartsWith(keys(j), StringComparison.Ordinal) AndAlso (KeyAt < 0 OrElse keys(j).Length > keys(KeyAt).Length) Then KeyAt = j
        Next
    End Function

End Class
