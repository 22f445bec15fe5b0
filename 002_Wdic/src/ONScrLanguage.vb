''' <summary>
''' Fills two shared arrays that an on-screen keyboard can read. nkey receives the 61 key-cap
''' strings for one language, keyboard type and modifier setting, and nkeyBoardType receives the
''' names of the keyboard types offered for that language. LanguageKeyLayout nests three Select Case
''' levels: first on the language enum, then on the keyboard-type name, then on the modifier
''' setting. The innermost branch copies a fixed literal array into nkey slot by slot. Every literal
''' uses the same slot order, so an index always means the same physical key whichever layout is
''' loaded. The public fields keep their values between calls, so a call that matches no innermost
''' branch leaves nkey showing the previous layout.
''' </summary>
Module ONScrLanguage

    ''' <summary>
    ''' Key-cap text, indexed 0 to 60, one slot per on-screen key. The US-English Normal layout
    ''' gives the slot order: 0 the key left of 1, 1-10 the digits, 11-12 minus and equals, 13
    ''' Backspace, 14-16 backslash, ] and [, 17-26 P back to Q, 27 Tab, 28 Enter, 29-30 quote and
    ''' semicolon, 31-39 L back to A, 40 Caps Lock, 41 Shift, 42-44 slash, period and comma, 45-51 M
    ''' back to Z, and 52-60 the bottom row from Shift to Ctrl. Each letter row is stored right to
    ''' left.
    ''' </summary>
    Public nkey() As String = New String(60) {}
    Public WdicActiveFormWindow As String = ""
    Public SelKeyBoardType As String = ""
    Public lastIndex As Integer = 0
    ''' <summary>
    ''' Names of the keyboard types available for the current language, in eleven slots (0 to 10).
    ''' LanguageKeyLayout clears the array on every call and then sets at most the first three
    ''' slots. Slots after the last name therefore hold Nothing rather than empty strings, and after
    ''' an unmatched language every slot is Nothing.
    ''' </summary>
    Public nkeyBoardType() As String = New String(10) {}

    ''' <summary>
    ''' nLanguage picks the language branch and fixes which names go into nkeyBoardType. nKBType
    ''' must equal one of those names for any layout to load. nSetting names the modifier state:
    ''' "Normal", "Shift", "Caps Lock" or "AltGR". Each keyboard type defines only some of these
    ''' settings. Nothing is returned; callers read nkey and nkeyBoardType after the call.
    ''' </summary>
    Public Sub LanguageKeyLayout(ByVal nKBType As String, ByVal nLanguage As BrineRix.SearchEngine.nlanguages, ByVal nSetting As String)
        ' Clearing first removes names left by the previous language. For example, Japanese sets
        ' slots 1 and 2, and those names would otherwise linger after switching to English, which
        ' writes only slot 0. nkey gets no such reset; it is only overwritten when a full layout
        ' matches.
        Array.Clear(nkeyBoardType, 0, nkeyBoardType.Length)
        ' A language value that matches none of the Case branches below leaves nkeyBoardType all
        ' Nothing and nkey unchanged.
        Select Case nLanguage
            ' Each language branch writes its type names before it tests nKBType. The list is
            ' therefore filled even when nKBType matches nothing, so one call with any type name
            ' is enough to learn the valid names for a language.
            Case BrineRix.SearchEngine.nlanguages.English
                nkeyBoardType(0) = "US-English"
                ' nKBType is compared with the same literal just stored in nkeyBoardType(0). Any
                ' other string matches no Case, including a name that belongs to a different
                ' language, and nkey keeps its old contents.
                Select Case nKBType
                    Case "US-English"
                        ' US-English defines only "Shift", "Caps Lock" and "Normal". A request for
                        ' "AltGR" falls through and does not change nkey.
                        Select Case nSetting
                            Case "Shift"
                                ' In the Shift layout both the symbol keys and the letters change.
                                ' Entries are copied as stored, so slot 7 holds the two-character
                                ' string "&&", not a single ampersand. The array has upper bound
                                ' 60 and an initializer, so the compiler demands exactly 61
                                ' entries. Adding or dropping one entry fails to build instead of
                                ' silently shifting later keys.
                                Dim labels() As String = New String(60) {"~", "!", "@", "#", "$", "%", "^", "&&", "*", "(", ")", "_", "+", "Backspace", "|", "}", "{", "P", "O", "I", "U", "Y", "T", "R", "E", "W", "Q", "Tab", "Enter", """", ":", "L", "K", "J", "H", "G", "F", "D", "S", "A", "Caps Lock", "Shift", "?", ">", "<", "M", "N", "B", "V", "C", "X", "Z", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                ' labels.Length - 1 is 60, which matches nkey's upper bound. All
                                ' 61 slots are overwritten, so nothing from an earlier layout
                                ' survives in nkey. Enlarging a literal past 61 entries would
                                ' overrun nkey.
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Caps Lock"
                                ' Caps Lock capitalises only the letter slots; digits and
                                ' punctuation stay unshifted. For example, slot 17 is "P" here,
                                ' "p" in Normal and "P" under Shift, while slot 1 is "1" here but
                                ' "!" under Shift.
                                Dim labels() As String = New String(60) {"`", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "-", "=", "Backspace", "\", "]", "[", "P", "O", "I", "U", "Y", "T", "R", "E", "W", "Q", "Tab", "Enter", "'", ";", "L", "K", "J", "H", "G", "F", "D", "S", "A", "Caps Lock", "Shift", "/", ".", ",", "M", "N", "B", "V", "C", "X", "Z", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Normal"
                                ' This unshifted layout is the reference for the slot order given
                                ' on nkey. Slot 17 holds "p" and slot 26 holds "q", which shows
                                ' the top letter row running right to left, and slots 45 to 51 run
                                ' "m" back to "z" in the same way.
                                Dim labels() As String = New String(60) {"`", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "-", "=", "Backspace", "\", "]", "[", "p", "o", "i", "u", "y", "t", "r", "e", "w", "q", "Tab", "Enter", "'", ";", "l", "k", "j", "h", "g", "f", "d", "s", "a", "Caps Lock", "Shift", "/", ".", ",", "m", "n", "b", "v", "c", "x", "z", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                        End Select
                End Select
            Case BrineRix.SearchEngine.nlanguages.Sinhala
                ' Sinhala offers one keyboard type, so only nkeyBoardType(0) is set. Its settings
                ' are Shift, Caps Lock and Normal; "AltGR" leaves nkey unchanged.
                nkeyBoardType(0) = "Sinhala Keyboard"
                Select Case nKBType
                    Case "Sinhala Keyboard"
                        Select Case nSetting
                            Case "Shift"
                                ' Several entries here are strings of more than one character,
                                ' such as slot 34, which ends in a hyphen. They are copied whole,
                                ' so nkey text is not limited to one character per key.
                                Dim labels() As String = New String(60) {"ර්", "!", "@", "#", "$", "%", "^", "&&", "*", "(", ")", "-", "=", "Backspace", "ෲ", ":", "ඥ", "ඡ", "ධ", "ෂ", "ඹ", "ශ", "ඔ", "ඍ", "ෑ", "උ", "ූ", "Tab", "Enter", ",", "ථ", "ඛ", "ණ", "ළු", "්ය-", "ඨ", "ෆ", "ෘ", "ී", "ෟ", "Caps Lock", "Shift", "?", "ඝ", "ළ", "ඵ", "භ", "ඊ", "ඪ", "ඣ", "ඃ", """", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Caps Lock"
                                ' This literal matches the Shift layout from slot 11 to the end.
                                ' Only slots 0 to 10 differ: Shift carries symbols there and Caps
                                ' Lock carries digits.
                                Dim labels() As String = New String(60) {"්", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "-", "=", "Backspace", "ෲ", ":", "ඥ", "ඡ", "ධ", "ෂ", "ඹ", "ශ", "ඔ", "ඍ", "ෑ", "උ", "ූ", "Tab", "Enter", ",", "ථ", "ඛ", "ණ", "ළු", "්ය-", "ඨ", "ෆ", "ෘ", "ී", "ෟ", "Caps Lock", "Shift", "?", "ඝ", "ළ", "ඵ", "භ", "ඊ", "ඪ", "ඣ", "ඃ", """", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Normal"
                                ' The Normal letter slots differ from both Shift and Caps Lock,
                                ' which share theirs. Switching between Normal and either of the
                                ' other two settings therefore redraws almost every letter key.
                                Dim labels() As String = New String(60) {"්", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "-", "=", "Backspace", "ෲ", ";", "ඤ", "ච", "ද", "ස", "ම", "හ", "එ", "ර", "ැ", "අ", "ු", "Tab", "Enter", ".", "ත", "ක", "න", "ව", "ය", "ට", "ෙ", "ා", "ි", "්", "Caps Lock", "Shift", "ֲ", "ග", "ල", "ප", "බ", "ඉ", "ඩ", "ජ", "ං", "‘", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                        End Select
                End Select
            Case BrineRix.SearchEngine.nlanguages.Tamil
                ' Tamil has one keyboard type with four settings, including "AltGR".
                nkeyBoardType(0) = "Tamil Keyboard"
                Select Case nKBType
                    Case "Tamil Keyboard"
                        Select Case nSetting
                            Case "Shift"
                                ' In Tamil Shift, slots 1 to 5 and 9 to 10 keep their digits,
                                ' while slots 6 to 8 hold letters and conjuncts. The number row is
                                ' therefore only partly replaced.
                                Dim labels() As String = New String(60) {"ஒ", "1", "2", "3", "4", "5", "த்", "க்ஷ", "ஷ்", "9", "0", "ஃ", "+", "Backspace", "|", "ஞ", "ட", "ச", "த", "க", "ங", "ப", "ஊ", "ஈ", "ஆ", "ஐ", "ஔ", "Tab", "Enter", "ட", "ச", "த", "க", "ற", "ப", "உ", "இ", "அ", "ஏ", "ஓ", "Caps Lock", "Shift", "ஸ்ரீ", "ஷ", "ஷ", "ள", "ழ", "ன", "ண", "ம", "எ", "ெ", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Caps Lock"
                                ' This Caps Lock literal is identical to the Normal one below, so
                                ' switching Caps Lock on a Tamil layout changes nothing on screen.
                                ' Slots 12 and 50 are empty strings, which overwrite nkey with ""
                                ' rather than leaving the previous key's text.
                                Dim labels() As String = New String(60) {"ொ", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "-", "", "Backspace", "\", "ஞ", "ட", "ஜ", "த", "க", "ஹ", "ப", "ூ", "ீ", "ா", "ை", "ௌ", "Tab", "Enter", "ட", "ச", "த", "க", "ர", "ப", "ு", "ி", "்", "ே", "ோ", "Caps Lock", "Shift", "/", ".", ",", "ஸ", "ல", "வ", "ந", "ம", "", "ெ", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Normal"
                                Dim labels() As String = New String(60) {"ொ", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "-", "", "Backspace", "\", "ஞ", "ட", "ஜ", "த", "க", "ஹ", "ப", "ூ", "ீ", "ா", "ை", "ௌ", "Tab", "Enter", "ட", "ச", "த", "க", "ர", "ப", "ு", "ி", "்", "ே", "ோ", "Caps Lock", "Shift", "/", ".", ",", "ஸ", "ல", "வ", "ந", "ம", "", "ெ", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "AltGR"
                                ' The initializer spans several source lines but is still one
                                ' 61-entry array. Only slots 1 to 12 carry characters. Every other
                                ' character slot is "", while the control labels at 13, 27-28,
                                ' 40-41 and 52-60 are kept, so the frame of the keyboard still
                                ' reads the same. The row groups have 13, 11 and 10 character
                                ' slots.
                                Dim labels() As String = New String(60) {"", "௧", "௨", "௩", "௪", "௫", "௬", "௭", "௮", "௯", "௰", "௱", "௲", "Backspace",
                                    "", "", "", "", "", "", "", "", "", "", "", "", "",
                                    "Tab", "Enter",
                                    "", "", "", "", "", "", "", "", "", "", "",
                                    "Caps Lock", "Shift",
                                    "", "", "", "", "", "", "", "", "", "",
                                    "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                        End Select
                End Select
            Case BrineRix.SearchEngine.nlanguages.Korean
                ' Korean has one keyboard type with Shift, Caps Lock and Normal settings.
                nkeyBoardType(0) = "Korean Keyboard"
                Select Case nKBType
                    Case "Korean Keyboard"
                        Select Case nSetting
                            Case "Shift"
                                ' Compared with Normal, Korean Shift changes letter slots 17-18
                                ' and 22-26. Letter slots 19-21, 31-39 and 45-51 repeat the Normal
                                ' characters. Punctuation and the number row follow the US-English
                                ' Shift layout.
                                Dim labels() As String = New String(60) {"~", "!", "@", "#", "$", "%", "^", "&&", "*", "(", ")", "_", "+", "Backspace", "|", "}", "{", "ᅨ", "ᅤ", "ᅣ", "ᅧ", "ᅭ", "ᄊ", "ᄁ", "ᄄ", "ᄍ", "ᄈ", "Tab", "Enter", """", ":", "ᅵ", "ᅡ", "ᅥ", "ᅩ", "ᄒ", "ᄅ", "ᄋ", "ᄂ", "ᄆ", "Caps Lock", "Shift", "?", ">", "<", "ᅳ", "ᅮ", "ᅲ", "ᄑ", "ᄎ", "ᄐ", "ᄏ", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Caps Lock"
                                ' This Caps Lock literal is identical to Normal below. Unlike the
                                ' Latin layouts, Caps Lock here does not change any letter slot.
                                Dim labels() As String = New String(60) {"`", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "-", "=", "Backspace", "\", "]", "[", "ᅦ", "ᅢ", "ᅣ", "ᅧ", "ᅭ", "ᄉ", "ᄀ", "ᄃ", "ᄌ", "ᄇ", "Tab", "Enter", "'", ";", "ᅵ", "ᅡ", "ᅥ", "ᅩ", "ᄒ", "ᄅ", "ᄋ", "ᄂ", "ᄆ", "Caps Lock", "Shift", "/", ".", ",", "ᅳ", "ᅮ", "ᅲ", "ᄑ", "ᄎ", "ᄐ", "ᄏ", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Normal"
                                Dim labels() As String = New String(60) {"`", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "-", "=", "Backspace", "\", "]", "[", "ᅦ", "ᅢ", "ᅣ", "ᅧ", "ᅭ", "ᄉ", "ᄀ", "ᄃ", "ᄌ", "ᄇ", "Tab", "Enter", "'", ";", "ᅵ", "ᅡ", "ᅥ", "ᅩ", "ᄒ", "ᄅ", "ᄋ", "ᄂ", "ᄆ", "Caps Lock", "Shift", "/", ".", ",", "ᅳ", "ᅮ", "ᅲ", "ᄑ", "ᄎ", "ᄐ", "ᄏ", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                        End Select
                End Select
            Case BrineRix.SearchEngine.nlanguages.Urdu
                ' Urdu has one keyboard type with Shift, Caps Lock and Normal settings.
                nkeyBoardType(0) = "Urdu Keyboard"
                Select Case nKBType
                    Case "Urdu Keyboard"
                        Select Case nSetting
                            Case "Shift"
                                ' Slot 7 holds a string that begins with a space, not "&&". It is
                                ' stored with that space, so code comparing or trimming key text
                                ' sees it. Slots 47, 49 and 50 are empty strings.
                                Dim labels() As String = New String(60) {"~", "!", "@", "#", "$", "%", "^", " ۖ", "*", "(", ")", "_", "+", "Backspace", "|", "}", "{", "خ", "چ", "ـ", "ۃ", "ّ", "ث", "ڈ", "ذ", "ض", "ظ", "Tab", "Enter", """", ":", "ي", "گ", "آ", "ء", "ۂ", "ں", "ڑ", "ز", "ژ", "Caps Lock", "Shift", "?", ">", "<", "ئ", "ؤ", "", "ۓ", "", "", "|", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Caps Lock"
                                ' Caps Lock and Normal are identical for Urdu. Slot 51 holds a
                                ' backslash in both, and slot 14 holds one as well.
                                Dim labels() As String = New String(60) {"`", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "-", "=", "Backspace", "\", "]", "[", "ح", "ج", "ب", "ت", "پ", "ٹ", "د", "ھ", "ص", "ط", "Tab", "Enter", "'", "؛", "ی", "ک", "ا", "ہ", "ل", "ن", "ر", "و", "م", "Caps Lock", "Shift", "۔", "،", "ع", "غ", "ش", "س", "ے", "ف", "ق", "\", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Normal"
                                Dim labels() As String = New String(60) {"`", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "-", "=", "Backspace", "\", "]", "[", "ح", "ج", "ب", "ت", "پ", "ٹ", "د", "ھ", "ص", "ط", "Tab", "Enter", "'", "؛", "ی", "ک", "ا", "ہ", "ل", "ن", "ر", "و", "م", "Caps Lock", "Shift", "۔", "،", "ع", "غ", "ش", "س", "ے", "ف", "ق", "\", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                        End Select
                End Select
            Case BrineRix.SearchEngine.nlanguages.Hindi
                ' Hindi has one keyboard type with Shift, Caps Lock, Normal and AltGR settings.
                nkeyBoardType(0) = "Hindi Traditional Keyboard"
                Select Case nKBType
                    Case "Hindi Traditional Keyboard"
                        Select Case nSetting
                            Case "Shift"
                                ' Slots 0, 47 and 50 are empty in Hindi Shift. Slots 3 to 8 hold
                                ' conjuncts several characters long instead of shifted digit
                                ' symbols, while slots 9 and 10 keep the parentheses.
                                Dim labels() As String = New String(60) {"", "ऍ", "ॅ", "्र", "र्", "ज्ञ", "त्र", "क्र", "श्र", "(", ")", "ः", "ऋ", "Backspace", "ऑ", "ञ", "ढ", "झ", "ध", "घ", "ङ", "भ", "ऊ", "ई", "आ", "ऐ", "औ", "Tab", "Enter", "ठ", "छ", "थ", "ख", "ऱ", "फ", "उ", "इ", "अ", "ए", "ओ", "Caps Lock", "Shift", "/", "।", "ष", "श", "ळ", "", "ण", "ँ", "", "ऑ", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Caps Lock"
                                ' Caps Lock and Normal are identical for Hindi, so Caps Lock does
                                ' not change the display. Slots 0, 15 and 43 are empty strings.
                                Dim labels() As String = New String(60) {"", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "-", "ृ", "Backspace", "ॉ", "", "़", "ड", "ज", "द", "ग", "ह", "ब", "ू", "ी", "ा", "ै", "Tab", "Enter", "ट", "च", "त", "क", "र", "प", "ु", "ि", "्", "े", "ो", "Caps Lock", "Shift", "ॉ", "", "ं", "म", "न", "व", "ल", "स", ",", ".", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Normal"
                                Dim labels() As String = New String(60) {"", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "-", "ृ", "Backspace", "ॉ", "", "़", "ड", "ज", "द", "ग", "ह", "ब", "ू", "ी", "ा", "ै", "Tab", "Enter", "ट", "च", "त", "क", "र", "प", "ु", "ि", "्", "े", "ो", "Caps Lock", "Shift", "ॉ", "", "ं", "म", "न", "व", "ल", "स", ",", ".", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "AltGR"
                                ' Hindi AltGR keeps slot 0 "`", native digits in slots 1 to 10,
                                ' and minus and equals in 11 and 12. Its only other character is
                                ' at slot 44. All remaining character slots are empty while the
                                ' control labels stay in place.
                                Dim labels() As String = New String(60) {"`", "१", "२", "३", "४", "५", "६", "७", "८", "९", "०", "-", "=", "Backspace",
                                    "", "", "", "", "", "", "", "", "", "", "", "", "",
                                    "Tab", "Enter",
                                    "", "", "", "", "", "", "", "", "", "", "",
                                    "Caps Lock", "Shift",
                                    "", "", "ॐ", "", "", "", "", "", "", "",
                                    "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                        End Select
                End Select
            Case BrineRix.SearchEngine.nlanguages.Arabic
                ' Arabic has one keyboard type. nKBType must match this whole string, including
                ' the parenthesised part and the spaces. There is no "Caps Lock" case, so that
                ' setting leaves nkey unchanged.
                nkeyBoardType(0) = "Arabic (102) AZERTY Keyboard"
                Select Case nKBType
                    Case "Arabic (102) AZERTY Keyboard"
                        Select Case nSetting
                            Case "Normal"
                                ' In Arabic Normal the number row holds symbols, and the digits
                                ' appear only under Shift, the reverse of the US-English
                                ' arrangement. Slot 47 holds a two-character string.
                                Dim labels() As String = New String(60) {">", "&&", "é", """", "'", "(", "-", "è", "_", "ç", "à", ")", "=", "Backspace", "ذ", "د", "ج", "ح", "خ", "ه", "ع", "غ", "ف", "ق", "ث", "ص", "ض", "Tab", "Enter", "ط", "ك", "م", "ن", "ت", "ا", "ل", "ب", "ي", "س", "ش", "Caps Lock", "Shift", "ظ", "ز", "و", "ة", "ى", "لا", "ر", "ؤ", "ء", "ئ", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Shift"
                                ' Shift puts the digits 1 to 9 and 0 into slots 1 to 10. Several
                                ' letter slots hold pairs, such as slots 22 and 37, and slot 0
                                ' keeps the same ">" as Normal.
                                Dim labels() As String = New String(60) {">", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "°", "+", "Backspace", "\", "}", "{", "؛", "×", "÷", "‘", "إ", "لإ", "ٌ", "ُ", "ً", "َ", "Tab", "Enter", "ّ", """", ":", "/", "،", "ـ", "أ", "لأ", "]", "[", "|", "Caps Lock", "Shift", "؟", ".", ",", "’", "آ", "لآ", "ٍ", "ِ", "ْ", "~", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "AltGR"
                                ' Arabic AltGR sets slot 8, slots 23 to 26 and slots 47 to 48. The
                                ' slots 23 to 26 and 47 to 48 hold two-mark strings. Every other
                                ' character slot is "".
                                Dim labels() As String = New String(60) {"", "", "", "", "", "", "", "", "¤", "", "", "", "", "Backspace",
                                    "", "", "", "", "", "", "", "", "", "ٌّ", "ُّ", "ًّ", "َّ",
                                    "Tab", "Enter",
                                    "", "", "", "", "", "", "", "", "", "", "",
                                    "Caps Lock", "Shift",
                                    "", "", "", "", "", "ٍّ", "ِّ", "", "", "",
                                    "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                        End Select
                End Select
            Case BrineRix.SearchEngine.nlanguages.Japanese
                nkeyBoardType(0) = "Japanese Hiragana Keyboard"
                nkeyBoardType(1) = "Japanese Katakana Fullwidth"
                ' Japanese offers three keyboard types, so slots 0 to 2 of nkeyBoardType are set
                ' on every Japanese call, whatever nKBType is.
                nkeyBoardType(2) = "Japanese Katakana Halfwidth"
                ' Hiragana and Halfwidth define only Shift and Normal, so "Caps Lock" leaves nkey
                ' unchanged for them. Fullwidth also defines Caps Lock. No Japanese type defines
                ' "AltGR".
                Select Case nKBType
                    Case "Japanese Hiragana Keyboard"
                        Select Case nSetting
                            Case "Shift"
                                ' The Japanese layouts put a different string in slot 55 and "W1"
                                ' in slot 59, where most other layouts have "W1" and "W2". Code
                                ' that keys on the text of those two slots gets different values
                                ' for Japanese. Slot 0 holds a kana instead of a symbol.
                                Dim labels() As String = New String(60) {"ろ", "ぬ", "ふ", "ぁ", "ぅ", "ぇ", "ぉ", "ゃ", "ゅ", "ょ", "を", "ー", "へ", "Backspace", "む", "」", "「", "せ", "ら", "に", "な", "ん", "か", "す", "ぃ", "て", "た", "Tab", "Enter", "け", "れ", "り", "の", "ま", "く", "き", "は", "し", "と", "ち", "Caps Lock", "Shift", "・", "。", "、", "も", "み", "こ", "ひ", "そ", "さ", "っ", "Shift", "Ctrl", "P1", "ひち", "Alt", "Space", "Alt", "W1", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Normal"
                                ' Normal Hiragana fills every character slot, including the number
                                ' row, with kana or marks. Shift changes slots 3 to 11, 15 to 16,
                                ' 24 and 42 to 44 and 51.
                                Dim labels() As String = New String(60) {"ろ", "ぬ", "ふ", "あ", "う", "え", "お", "や", "ゆ", "よ", "わ", "ほ", "へ", "Backspace", "む", "゜", "゛", "せ", "ら", "に", "な", "ん", "か", "す", "い", "て", "た", "Tab", "Enter", "け", "れ", "り", "の", "ま", "く", "き", "は", "し", "と", "ち", "Caps Lock", "Shift", "め", "る", "ね", "も", "み", "こ", "ひ", "そ", "さ", "つ", "Shift", "Ctrl", "P1", "ひち", "Alt", "Space", "Alt", "W1", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                        End Select
                    Case "Japanese Katakana Fullwidth"
                        Select Case nSetting
                            Case "Shift"
                                Dim labels() As String = New String(60) {"ロ", "ヌ", "フ", "ァ", "ゥ", "ェ", "ォ", "ャ", "ュ", "ョ", "ヲ", "ー", "ヘ", "Backspace", "ム", "」", "「", "セ", "ラ", "ニ", "ナ", "ン", "カ", "ス", "ィ", "テ", "タ", "Tab", "Enter", "ケ", "レ", "リ", "ノ", "マ", "ク", "キ", "ハ", "シ", "ト", "チ", "Caps Lock", "Shift", "・", "。", "、", "モ", "ミ", "コ", "ヒ", "ソ", "サ", "ッ", "Shift", "Ctrl", "P1", "ひち", "Alt", "Space", "Alt", "W1", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Normal"
                                ' Fullwidth Katakana Normal follows the Hiragana Normal slot for
                                ' slot, with katakana in place of hiragana.
                                Dim labels() As String = New String(60) {"ロ", "ヌ", "フ", "ア", "ウ", "エ", "オ", "ヤ", "ユ", "ヨ", "ワ", "ホ", "ヘ", "Backspace", "ム", "゜", "゛", "セ", "ラ", "ニ", "ナ", "ン", "カ", "ス", "イ", "テ", "タ", "Tab", "Enter", "ケ", "レ", "リ", "ノ", "マ", "ク", "キ", "ハ", "シ", "ト", "チ", "Caps Lock", "Shift", "メ", "ル", "ネ", "モ", "ミ", "コ", "ヒ", "ソ", "サ", "ツ", "Shift", "Ctrl", "P1", "ひち", "Alt", "Space", "Alt", "W1", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Caps Lock"
                                ' This Caps Lock literal equals Fullwidth Normal except slot 43.
                                Dim labels() As String = New String(60) {"ロ", "ヌ", "フ", "ア", "ウ", "エ", "オ", "ヤ", "ユ", "ヨ", "ワ", "ホ", "ヘ", "Backspace", "ム", "゜", "゛", "セ", "ラ", "ニ", "ナ", "ン", "カ", "ス", "イ", "テ", "タ", "Tab", "Enter", "ケ", "レ", "リ", "ノ", "マ", "ク", "キ", "ハ", "シ", "ト", "チ", "Caps Lock", "Shift", "メ", "ヰ", "ネ", "モ", "ミ", "コ", "ヒ", "ソ", "サ", "ツ", "Shift", "Ctrl", "P1", "ひち", "Alt", "Space", "Alt", "W1", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                        End Select
                    Case "Japanese Katakana Halfwidth"
                        Select Case nSetting
                            Case "Shift"
                                Dim labels() As String = New String(60) {"ﾛ", "ﾇ", "ﾌ", "ｧ", "ｩ", "ｪ", "ｫ", "ｬ", "ｭ", "ｮ", "ｦ", "ｰ", "ﾍ", "Backspace", "ﾑ", "ﾟ", "ﾞ", "ｾ", "ﾗ", "ﾆ", "ﾅ", "ﾝ", "ｶ", "ｽ", "ｨ", "ﾃ", "ﾀ", "Tab", "Enter", "ｹ", "ﾚ", "ﾘ", "ﾉ", "ﾏ", "ｸ", "ｷ", "ﾊ", "ｼ", "ﾄ", "ﾁ", "Caps Lock", "Shift", "・", "。", "、", "ﾓ", "ﾐ", "ｺ", "ﾋ", "ｿ", "ｻ", "ｯ", "Shift", "Ctrl", "P1", "ひち", "Alt", "Space", "Alt", "W1", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Normal"
                                ' Halfwidth Normal mirrors the Fullwidth layouts slot for slot
                                ' using halfwidth forms. The punctuation in slots 42 to 44 of its
                                ' Shift layout matches the other two Japanese Shift layouts.
                                Dim labels() As String = New String(60) {"ﾛ", "ﾇ", "ﾌ", "ｱ", "ｳ", "ｴ", "ｵ", "ﾔ", "ﾕ", "ﾖ", "ﾜ", "ﾎ", "ﾍ", "Backspace", "ﾑ", "ﾟ", "ﾞ", "ｾ", "ﾗ", "ﾆ", "ﾅ", "ﾝ", "ｶ", "ｽ", "ｲ", "ﾃ", "ﾀ", "Tab", "Enter", "ｹ", "ﾚ", "ﾘ", "ﾉ", "ﾏ", "ｸ", "ｷ", "ﾊ", "ｼ", "ﾄ", "ﾁ", "Caps Lock", "Shift", "ﾒ", "ﾙ", "ﾈ", "ﾓ", "ﾐ", "ｺ", "ﾋ", "ｿ", "ｻ", "ﾂ", "Shift", "Ctrl", "P1", "ひち", "Alt", "Space", "Alt", "W1", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                        End Select
                End Select
            Case BrineRix.SearchEngine.nlanguages.Telugu
                ' Telugu has one keyboard type with Normal, Shift and AltGR settings; "Caps Lock"
                ' leaves nkey unchanged.
                nkeyBoardType(0) = "Telugu Keyboard Layout"
                Select Case nKBType
                    Case "Telugu Keyboard Layout"
                        Select Case nSetting
                            Case "Normal"
                                ' Telugu Normal and Shift use the Japanese strings in slots 55 and
                                ' 59, while Telugu AltGR uses "W1" and "W2". Those two labels
                                ' therefore change when the modifier changes.
                                Dim labels() As String = New String(60) {"ొ", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "-", "ృ", "Backspace", "ౄ", "", "డ", "జ", "ద", "గ", "హ", "బ", "ూ", "ీ", "ా", "ై", "ౌ", "Tab", "Enter", "ట", "చ", "త", "క", "ర", "ప", "ు", "ి", "్", "ే", "ో", "Caps Lock", "Shift", "/", ".", ",", "స", "ల", "వ", "న", "మ", "ం", "ె", "Shift", "Ctrl", "P1", "ひち", "Alt", "Space", "Alt", "W1", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Shift"
                                ' Slots 1, 2, 4, 14, 43 and 47 are empty strings in Telugu Shift.
                                ' Slots 3 and 5 to 8 hold conjuncts several characters long.
                                Dim labels() As String = New String(60) {"ఒ", "", "", "్ర", "", "జ్ఞ", "త్ర", "క్ష", "శ్ర", "(", ")", "ః", "ఋ", "Backspace", "", "ఞ", "ఢ", "ఝ", "ధ", "ఘ", "ఙ", "భ", "ఊ", "ఈ", "ఆ", "ఐ", "ఔ", "Tab", "Enter", "ఠ", "ఛ", "థ", "ఖ", "ఱ", "ఫ", "ఉ", "ఇ", "అ", "ఏ", "ఓ", "Caps Lock", "Shift", "/", "", "ష", "శ", "ళ", "", "న", "ణ", "ఁ", "ఎ", "Shift", "Ctrl", "P1", "ひち", "Alt", "Space", "Alt", "W1", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "AltGR"
                                ' Telugu AltGR holds native digits in slots 1 to 10 and characters
                                ' in slots 12, 25 and 38. Every other character slot is "".
                                Dim labels() As String = New String(60) {"", "౧", "౨", "౩", "౪", "౫", "౬", "౭", "౮", "౯", "౦", "", "ౄ", "Backspace",
                                    "", "", "", "", "", "", "", "", "", "", "", "ౖ", "",
                                    "Tab", "Enter",
                                    "", "", "", "", "", "", "", "", "", "ౕ", "",
                                    "Caps Lock", "Shift",
                                    "", "", "", "", "", "", "", "", "", "",
                                    "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                        End Select
                End Select
            Case BrineRix.SearchEngine.nlanguages.Spanish
                nkeyBoardType(0) = "Spanish Variation Keyboard"
                ' Spanish has two keyboard types, so nkeyBoardType slots 0 and 1 are both set. The
                ' two are told apart only by the exact nKBType string.
                nkeyBoardType(1) = "Spanish Keyboard"
                ' The Variation type defines Shift, Normal and Caps Lock, while "Spanish Keyboard"
                ' defines Normal, Shift and AltGR. "AltGR" on the first type and "Caps Lock" on
                ' the second each leave nkey unchanged.
                Select Case nKBType
                    Case "Spanish Variation Keyboard"
                        Select Case nSetting
                            Case "Shift"
                                Dim labels() As String = New String(60) {"•", "ª", """", "/", "(", ")", "¡", "!", "¿", "?", "₧", "+", "¨", "Backspace", "´", "`", "×", "P", "O", "I", "U", "Y", "T", "R", "E", "W", "Q", "Tab", "Enter", "Ç", "Ñ", "L", "K", "J", "H", "G", "F", "D", "S", "A", "Caps Lock", "Shift", "%", ":", ";", "M", "N", "B", "V", "C", "X", "Z", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Normal"
                                Dim labels() As String = New String(60) {"'", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "-", "¨", "Backspace", "´", "`", "÷", "p", "o", "i", "u", "y", "t", "r", "e", "w", "q", "Tab", "Enter", "ç", "ñ", "l", "k", "j", "h", "g", "f", "d", "s", "a", "Caps Lock", "Shift", "=", ".", ",", "m", "n", "b", "v", "c", "x", "z", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Caps Lock"
                                ' Variation Caps Lock takes Shift's letter slots and slot 16 "×",
                                ' but keeps Normal's digits and punctuation. For example, slot 16
                                ' is "÷" in Normal, while slot 42 stays "=" here where Shift has
                                ' "%".
                                Dim labels() As String = New String(60) {"'", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "-", "¨", "Backspace", "´", "`", "×", "P", "O", "I", "U", "Y", "T", "R", "E", "W", "Q", "Tab", "Enter", "Ç", "Ñ", "L", "K", "J", "H", "G", "F", "D", "S", "A", "Caps Lock", "Shift", "=", ".", ",", "M", "N", "B", "V", "C", "X", "Z", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                        End Select
                    Case "Spanish Keyboard"
                        Select Case nSetting
                            Case "Normal"
                                Dim labels() As String = New String(60) {"º", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "'", "¡", "Backspace", "ç", "+", "`", "p", "o", "i", "u", "y", "t", "r", "e", "w", "q", "Tab", "Enter", "´", "ñ", "l", "k", "j", "h", "g", "f", "d", "s", "a", "Caps Lock", "Shift", "-", ".", ",", "m", "n", "b", "v", "c", "x", "z", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Shift"
                                ' Slot 6 holds "&&", copied as two characters like the other
                                ' ampersand entries.
                                Dim labels() As String = New String(60) {"ª", "!", """", "•", "$", "%", "&&", "/", "(", ")", "=", "?", "¿", "Backspace", "Ç", "*", "^", "P", "O", "I", "U", "Y", "T", "R", "E", "W", "Q", "Tab", "Enter", "¨", "Ñ", "L", "K", "J", "H", "G", "F", "D", "S", "A", "Caps Lock", "Shift", "_", ":", ";", "M", "N", "B", "V", "C", "X", "Z", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "AltGR"
                                ' Spanish AltGR sets slots 0 to 6, 15 to 16, 24 and 29 to 30. Slot
                                ' 5 and slot 24 both hold the euro sign. All other character slots
                                ' are "".
                                Dim labels() As String = New String(60) {"\", "|", "@", "#", "~", "€", "¬", "", "", "", "", "", "", "Backspace",
                                    "", "]", "[", "", "", "", "", "", "", "", "€", "", "",
                                    "Tab", "Enter",
                                    "}", "{", "", "", "", "", "", "", "", "", "",
                                    "Caps Lock", "Shift",
                                    "", "", "", "", "", "", "", "", "", "",
                                    "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                        End Select
                End Select
            Case BrineRix.SearchEngine.nlanguages.Italian
                ' Italian has one keyboard type with Normal, Caps Lock, Shift and AltGR settings.
                nkeyBoardType(0) = "Italian Keyboard"
                Select Case nKBType
                    Case "Italian Keyboard"
                        Select Case nSetting
                            Case "Normal"
                                Dim labels() As String = New String(60) {"\", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "'", "ì", "Backspace", "ù", "+", "è", "p", "o", "i", "u", "y", "t", "r", "e", "w", "q", "Tab", "Enter", "à", "ò", "l", "k", "j", "h", "g", "f", "d", "s", "a", "Caps Lock", "Shift", "-", ".", ",", "m", "n", "b", "v", "c", "x", "z", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Caps Lock"
                                ' Italian Caps Lock capitalises only the plain letters. The
                                ' accented letters in slots 12, 14, 16, 29 and 30 stay lower case,
                                ' as in Normal.
                                Dim labels() As String = New String(60) {"\", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "'", "ì", "Backspace", "ù", "+", "è", "P", "O", "I", "U", "Y", "T", "R", "E", "W", "Q", "Tab", "Enter", "à", "ò", "L", "K", "J", "H", "G", "F", "D", "S", "A", "Caps Lock", "Shift", "-", ".", ",", "M", "N", "B", "V", "C", "X", "Z", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Shift"
                                ' Italian Shift keeps slot 30 as a lower-case letter and moves the
                                ' grave and acute accents between slots, for example slot 16
                                ' becomes "é".
                                Dim labels() As String = New String(60) {"|", "!", """", "£", "$", "%", "&&", "/", "(", ")", "=", "?", "^", "Backspace", "§", "*", "é", "P", "O", "I", "U", "Y", "T", "R", "E", "W", "Q", "Tab", "Enter", "°", "ç", "L", "K", "J", "H", "G", "F", "D", "S", "A", "Caps Lock", "Shift", "_", ":", ";", "M", "N", "B", "V", "C", "X", "Z", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "AltGR"
                                ' Italian AltGR sets slots 5, 15 to 18, 24 and 29 to 30. All other
                                ' character slots are "".
                                Dim labels() As String = New String(60) {"", "", "", "", "", "€", "", "", "", "", "", "", "", "Backspace",
                                    "", "[", "]", "{", "}", "", "", "", "", "", "€", "", "",
                                    "Tab", "Enter",
                                    "#", "@", "", "", "", "", "", "", "", "", "",
                                    "Caps Lock", "Shift",
                                    "", "", "", "", "", "", "", "", "", "",
                                    "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                        End Select
                End Select
            Case BrineRix.SearchEngine.nlanguages.French
                ' French has one keyboard type with Normal, Caps Lock, Shift and AltGR settings.
                nkeyBoardType(0) = "French Keyboard"
                Select Case nKBType
                    Case "French Keyboard"
                        Select Case nSetting
                            Case "Normal"
                                ' The slot order is fixed, so the AZERTY letters land in different
                                ' slots from US-English: "a" sits at 26, "z" at 25, "q" at 39, "w"
                                ' at 51 and "m" at 30. The number row carries symbols in Normal.
                                Dim labels() As String = New String(60) {"²", "&&", "é", """", "'", "(", "-", "è", "_", "ç", "à", ")", "=", "Backspace", "*", "$", "^", "p", "o", "i", "u", "y", "t", "r", "e", "z", "a", "Tab", "Enter", "ù", "m", "l", "k", "j", "h", "g", "f", "d", "s", "q", "Caps Lock", "Shift", "!", ":", ";", ",", "n", "b", "v", "c", "x", "w", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Caps Lock"
                                ' French Caps Lock shows digits and the slot 11 and 12 symbols on
                                ' the number row, as Shift does. Elsewhere it keeps Normal's
                                ' punctuation, for example "!", ":" and ";" in slots 42 to 44 and
                                ' "ù" at 29.
                                Dim labels() As String = New String(60) {"²", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "°", "+", "Backspace", "*", "$", "^", "P", "O", "I", "U", "Y", "T", "R", "E", "Z", "A", "Tab", "Enter", "ù", "M", "L", "K", "J", "H", "G", "F", "D", "S", "Q", "Caps Lock", "Shift", "!", ":", ";", ",", "N", "B", "V", "C", "X", "W", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Shift"
                                ' Slot 0 is an empty string under French Shift, while Normal and
                                ' Caps Lock show "²" there.
                                Dim labels() As String = New String(60) {"", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "°", "+", "Backspace", "µ", "£", "¨", "P", "O", "I", "U", "Y", "T", "R", "E", "Z", "A", "Tab", "Enter", "%", "M", "L", "K", "J", "H", "G", "F", "D", "S", "Q", "Caps Lock", "Shift", "§", "/", ".", "?", "N", "B", "V", "C", "X", "W", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "AltGR"
                                ' French AltGR sets slots 2 to 12, 14, 17 to 18 and 24. Slots 0, 1
                                ' and all remaining character slots are "".
                                Dim labels() As String = New String(60) {"", "", "~", "#", "{", "[", "|", "`", "\", "^", "@", "]", "}", "Backspace",
                                    "¤", "", "", "{", "}", "", "", "", "", "", "€", "", "",
                                    "Tab", "Enter",
                                    "", "", "", "", "", "", "", "", "", "", "",
                                    "Caps Lock", "Shift",
                                    "", "", "", "", "", "", "", "", "", "",
                                    "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                        End Select
                End Select
            Case BrineRix.SearchEngine.nlanguages.Chinese
                ' Chinese has one keyboard type with Shift, Caps Lock and Normal settings.
                nkeyBoardType(0) = "Chinese ChaJei IME"
                Select Case nKBType
                    Case "Chinese ChaJei IME"
                        Select Case nSetting
                            Case "Shift"
                                ' The Chinese Shift and Caps Lock literals are the same as the
                                ' US-English ones, so only Normal shows the Chinese characters.
                                Dim labels() As String = New String(60) {"~", "!", "@", "#", "$", "%", "^", "&&", "*", "(", ")", "_", "+", "Backspace", "|", "}", "{", "P", "O", "I", "U", "Y", "T", "R", "E", "W", "Q", "Tab", "Enter", """", ":", "L", "K", "J", "H", "G", "F", "D", "S", "A", "Caps Lock", "Shift", "?", ">", "<", "M", "N", "B", "V", "C", "X", "Z", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Caps Lock"
                                Dim labels() As String = New String(60) {"`", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "-", "=", "Backspace", "\", "]", "[", "P", "O", "I", "U", "Y", "T", "R", "E", "W", "Q", "Tab", "Enter", "'", ";", "L", "K", "J", "H", "G", "F", "D", "S", "A", "Caps Lock", "Shift", "/", ".", ",", "M", "N", "B", "V", "C", "X", "Z", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Normal"
                                ' In Normal each letter slot holds a single character instead of a
                                ' Latin letter. Digits and punctuation match US-English Normal
                                ' except slot 0. Slot 51 holds a fullwidth letter.
                                Dim labels() As String = New String(60) {"€", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "-", "=", "Backspace", "\", "]", "[", "心", "人", "戈", "山", "卜", "廿", "口", "水", "田", "手", "Tab", "Enter", "'", ";", "中", "大", "十", "竹", "土", "火", "木", "尸", "日", "Caps Lock", "Shift", "/", ".", ",", "一", "弓", "月", "女", "金", "難", "Ｚ", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                        End Select
                End Select

            Case BrineRix.SearchEngine.nlanguages.German
                ' German has one keyboard type with Normal, Caps Lock and Shift settings; "AltGR"
                ' leaves nkey unchanged.
                nkeyBoardType(0) = "German Keyboard"
                Select Case nKBType
                    Case "German Keyboard"
                        Select Case nSetting
                            Case "Normal"
                                ' German places "z" in slot 21 and "y" in slot 51, the reverse of
                                ' US-English. The umlauts take slots 14, 29 and 30, and "ß" takes
                                ' slot 16.
                                Dim labels() As String = New String(60) {"\", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "'", "´", "Backspace", "ü", "+", "ß", "p", "o", "i", "u", "z", "t", "r", "e", "w", "q", "Tab", "Enter", "ä", "ö", "l", "k", "j", "h", "g", "f", "d", "s", "a", "Caps Lock", "Shift", "-", ".", ",", "m", "n", "b", "v", "c", "x", "y", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Caps Lock"
                                ' Caps Lock capitalises the plain letters only; the umlauts and
                                ' "ß" keep their Normal form.
                                Dim labels() As String = New String(60) {"\", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "'", "´", "Backspace", "ü", "+", "ß", "P", "O", "I", "U", "Z", "T", "R", "E", "W", "Q", "Tab", "Enter", "ä", "ö", "L", "K", "J", "H", "G", "F", "D", "S", "A", "Caps Lock", "Shift", "-", ".", ",", "M", "N", "B", "V", "C", "X", "Y", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Shift"
                                ' Under Shift the umlauts become upper case, but slot 16 still
                                ' holds "ß".
                                Dim labels() As String = New String(60) {"|", "!", """", "£", "$", "%", "&&", "/", "(", ")", "=", "?", "`", "Backspace", "Ü", "*", "ß", "P", "O", "I", "U", "Z", "T", "R", "E", "W", "Q", "Tab", "Enter", "Ä", "Ö", "L", "K", "J", "H", "G", "F", "D", "S", "A", "Caps Lock", "Shift", "_", ":", ";", "M", "N", "B", "V", "C", "X", "Y", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next

                        End Select
                End Select
            Case BrineRix.SearchEngine.nlanguages.Indonesian
                ' Indonesian has one keyboard type with Normal, Caps Lock and Shift settings.
                nkeyBoardType(0) = "Indonesian Keyboard"
                Select Case nKBType
                    Case "Indonesian Keyboard"
                        Select Case nSetting
                            Case "Normal"
                                ' Slots 14, 15, 16, 29 and 30 hold multi-letter strings instead of
                                ' single characters. Any caller that inserts nkey text for a key
                                ' gets the whole string.
                                Dim labels() As String = New String(60) {"\", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "'", "ì", "Backspace", "nng", "sy", "kh", "p", "o", "i", "u", "y", "t", "r", "e", "w", "q", "Tab", "Enter", "ng", "ny", "l", "k", "j", "h", "g", "f", "d", "s", "a", "Caps Lock", "Shift", "-", ".", ",", "m", "n", "b", "v", "c", "x", "z", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Caps Lock"
                                ' Caps Lock capitalises the single letters but leaves the
                                ' multi-letter strings in lower case. Slot 15 changes to "+" here,
                                ' where Normal has a digraph.
                                Dim labels() As String = New String(60) {"\", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "'", "ì", "Backspace", "nng", "+", "kh", "P", "O", "I", "U", "Y", "T", "R", "E", "W", "Q", "Tab", "Enter", "ng", "ny", "L", "K", "J", "H", "G", "F", "D", "S", "A", "Caps Lock", "Shift", "-", ".", ",", "M", "N", "B", "V", "C", "X", "Z", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                            Case "Shift"
                                ' Shift keeps the same digraphs in slots 14, 16, 29 and 30, while
                                ' slot 15 becomes "*" and the number row takes symbols.
                                Dim labels() As String = New String(60) {"|", "!", """", "£", "$", "%", "&&", "/", "(", ")", "=", "?", "^", "Backspace", "nng", "*", "kh", "P", "O", "I", "U", "Y", "T", "R", "E", "W", "Q", "Tab", "Enter", "ng", "ny", "L", "K", "J", "H", "G", "F", "D", "S", "A", "Caps Lock", "Shift", "_", ":", ";", "M", "N", "B", "V", "C", "X", "Z", "Shift", "Ctrl", "P1", "W1", "Alt", "Space", "Alt", "W2", "Ctrl"}
                                For i As Integer = 0 To labels.Length - 1
                                    nkey(i) = labels(i)
                                Next
                        End Select
                End Select
        End Select
    End Sub
End Module
