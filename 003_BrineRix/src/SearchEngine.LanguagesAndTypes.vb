' Detects the language of a word from the Unicode ranges of its characters, and declares the types
' the search engine shares: the language enum that detection returns, counter and record
' structures whose field names line up category for category, and the search event delegates.
' landetect builds a 126-row table that pairs each range with either a language number or a block
' name. It scans the table top to bottom with Regex.IsMatch and returns the first language row
' that any character hits, falling back to English. Table order therefore decides mixed words, and
' only rows filled from nlanguages can ever be returned.
Imports System.Data.SQLite
Imports System.Text.RegularExpressions

Partial Public Class SearchEngine


    ''' <summary>
    ''' Returns the language of the first language row whose pattern matches any one character of
    ''' nword, so a mixed word takes the earliest row that fits rather than its main script. Rows
    ''' that hold a block name are passed over. Passing Nothing makes Regex.IsMatch throw
    ''' ArgumentNullException.
    ''' </summary>
    Public Function landetect(ByVal nword) As nlanguages

        ' The bounds are inclusive, giving rows 0 to 125, with column 0 for the label and column 1
        ' for the pattern. A new row needs the first bound raised, or writing index 126 throws
        ' IndexOutOfRangeException. The loop below picks up the new size through UBound without
        ' change.
        Dim largeArray1(125, 1) As String

        ' Assigning the enum to a String cell stores its number as text, here "0", and that is
        ' what lets IsNumeric accept this row. Because it is row 0, Sinhala wins over every other
        ' row: "abc ශ" returns Sinhala although its ASCII letters also match row 1.
        largeArray1(0, 0) = nlanguages.Sinhala
        largeArray1(0, 1) = "[\u0D80-\u0DFF]"


        ' The range covers all of ASCII, including space, digits and punctuation. Because it sits
        ' second, any word with one such character returns English before later rows are tried:
        ' "नमस्ते" gives Hindi, but "नमस्ते 2" gives English.
        largeArray1(1, 0) = nlanguages.English
        largeArray1(1, 1) = "[\u0000-\u007F]"

        ' French is returned only when a word has no Sinhala and no ASCII character at all, since
        ' rows 0 and 1 come first: "café" gives English through its "c", while "é" alone gives
        ' French.
        largeArray1(2, 0) = nlanguages.French
        largeArray1(2, 1) = "[\u0080-\u00FF]"

        ' Name rows like this one still run their regex on every call, but the IsNumeric test
        ' rejects them, so text in this range neither stops the scan nor picks a language.
        largeArray1(3, 0) = "Latin Extended-A"
        largeArray1(3, 1) = "[\u0100-\u017F]"

        largeArray1(4, 0) = "Latin Extended-B"
        largeArray1(4, 1) = "[\u0180-\u024F]"

        largeArray1(5, 0) = "IPA Extensions"
        largeArray1(5, 1) = "[\u0250-\u02AF]"

        largeArray1(6, 0) = "Spacing Modifier Letters"
        largeArray1(6, 1) = "[\u02B0-\u02FF]"

        largeArray1(7, 0) = "Combining Diacritical Marks"
        largeArray1(7, 1) = "[\u0300-\u036F]"

        largeArray1(8, 0) = "Greek and Coptic"
        largeArray1(8, 1) = "[\u0370-\u03FF]"

        largeArray1(9, 0) = "Cyrillic"
        largeArray1(9, 1) = "[\u0400-\u04FF]"

        largeArray1(10, 0) = "Cyrillic Supplement"
        largeArray1(10, 1) = "[\u0500-\u052F]"

        largeArray1(11, 0) = "Armenian"
        largeArray1(11, 1) = "[\u0530-\u058F]"

        largeArray1(12, 0) = "Hebrew"
        largeArray1(12, 1) = "[\u0590-\u05FF]"

        ' Urdu has an enum member but no row, so Urdu text in this range is reported as Arabic. A
        ' word made only of characters from U+0750 to U+077F matches row 15, which is a name row,
        ' and falls through to English.
        largeArray1(13, 0) = nlanguages.Arabic
        largeArray1(13, 1) = "[\u0600-\u06FF]"

        largeArray1(14, 0) = "Syriac"
        largeArray1(14, 1) = "[\u0700-\u074F]"

        largeArray1(15, 0) = "Arabic Supplement"
        largeArray1(15, 1) = "[\u0750-\u077F]"

        largeArray1(16, 0) = "Thaana"
        largeArray1(16, 1) = "[\u0780-\u07BF]"

        largeArray1(17, 0) = "NKo"
        largeArray1(17, 1) = "[\u07C0-\u07FF]"

        largeArray1(18, 0) = nlanguages.Hindi
        largeArray1(18, 1) = "[\u0900-\u097F]"

        largeArray1(19, 0) = "Bengali"
        largeArray1(19, 1) = "[\u0980-\u09FF]"

        largeArray1(20, 0) = "Gurmukhi"
        largeArray1(20, 1) = "[\u0A00-\u0A7F]"

        largeArray1(21, 0) = "Gujarati"
        largeArray1(21, 1) = "[\u0A80-\u0AFF]"

        largeArray1(22, 0) = "Oriya"
        largeArray1(22, 1) = "[\u0B00-\u0B7F]"

        ' Tamil and Telugu have adjacent rows and ranges. A word with no ASCII character that
        ' mixes letters of both returns Tamil, because row 23 is reached first.
        largeArray1(23, 0) = nlanguages.Tamil
        largeArray1(23, 1) = "[\u0B80-\u0BFF]"

        largeArray1(24, 0) = nlanguages.Telugu
        largeArray1(24, 1) = "[\u0C00-\u0C7F]"

        largeArray1(25, 0) = "Kannada"
        largeArray1(25, 1) = "[\u0C80-\u0CFF]"

        ' This range ends at U+0D7F, just before the Sinhala range of row 0 begins, so the two
        ' never overlap. Text in this range has only a name row and so falls back to English.
        largeArray1(26, 0) = "Malayalam"
        largeArray1(26, 1) = "[\u0D00-\u0D7F]"

        largeArray1(27, 0) = "Thai"
        largeArray1(27, 1) = "[\u0E00-\u0E7F]"

        largeArray1(28, 0) = "Lao"
        largeArray1(28, 1) = "[\u0E80-\u0EFF]"

        largeArray1(29, 0) = "Tibetan"
        largeArray1(29, 1) = "[\u0F00-\u0FFF]"

        largeArray1(30, 0) = "Myanmar"
        largeArray1(30, 1) = "[\u1000-\u109F]"

        largeArray1(31, 0) = "Georgian"
        largeArray1(31, 1) = "[\u10A0-\u10FF]"

        largeArray1(32, 0) = "Hangul Jamo"
        largeArray1(32, 1) = "[\u1100-\u11FF]"

        largeArray1(33, 0) = "Ethiopic"
        largeArray1(33, 1) = "[\u1200-\u137F]"

        largeArray1(34, 0) = "Ethiopic Supplement"
        largeArray1(34, 1) = "[\u1380-\u139F]"

        largeArray1(35, 0) = "Cherokee"
        largeArray1(35, 1) = "[\u13A0-\u13FF]"

        largeArray1(36, 0) = "Unified Canadian Aboriginal Syllabics"
        largeArray1(36, 1) = "[\u1400-\u167F]"

        largeArray1(37, 0) = "Ogham"
        largeArray1(37, 1) = "[\u1680-\u169F]"

        largeArray1(38, 0) = "Runic"
        largeArray1(38, 1) = "[\u16A0-\u16FF]"

        largeArray1(39, 0) = "Tagalog"
        largeArray1(39, 1) = "[\u1700-\u171F]"

        largeArray1(40, 0) = "Hanunoo"
        largeArray1(40, 1) = "[\u1720-\u173F]"

        largeArray1(41, 0) = "Buhid"
        largeArray1(41, 1) = "[\u1740-\u175F]"

        largeArray1(42, 0) = "Tagbanwa"
        largeArray1(42, 1) = "[\u1760-\u177F]"

        largeArray1(43, 0) = "Khmer"
        largeArray1(43, 1) = "[\u1780-\u17FF]"

        largeArray1(44, 0) = "Mongolian"
        largeArray1(44, 1) = "[\u1800-\u18AF]"

        largeArray1(45, 0) = "Limbu"
        largeArray1(45, 1) = "[\u1900-\u194F]"

        largeArray1(46, 0) = "Tai Le"
        largeArray1(46, 1) = "[\u1950-\u197F]"

        largeArray1(47, 0) = "New Tai Lue"
        largeArray1(47, 1) = "[\u1980-\u19DF]"

        largeArray1(48, 0) = "Khmer Symbols"
        largeArray1(48, 1) = "[\u19E0-\u19FF]"

        largeArray1(49, 0) = "Buginese"
        largeArray1(49, 1) = "[\u1A00-\u1A1F]"

        largeArray1(50, 0) = "Balinese"
        largeArray1(50, 1) = "[\u1B00-\u1B7F]"

        largeArray1(51, 0) = "Phonetic Extensions"
        largeArray1(51, 1) = "[\u1D00-\u1D7F]"

        largeArray1(52, 0) = "Phonetic Extensions Supplement"
        largeArray1(52, 1) = "[\u1D80-\u1DBF]"

        largeArray1(53, 0) = "Combining Diacritical Marks Supplement"
        largeArray1(53, 1) = "[\u1DC0-\u1DFF]"

        largeArray1(54, 0) = "Latin Extended Additional"
        largeArray1(54, 1) = "[\u1E00-\u1EFF]"

        largeArray1(55, 0) = "Greek Extended"
        largeArray1(55, 1) = "[\u1F00-\u1FFF]"

        largeArray1(56, 0) = "General Punctuation"
        largeArray1(56, 1) = "[\u2000-\u206F]"

        largeArray1(57, 0) = "Superscripts and Subscripts"
        largeArray1(57, 1) = "[\u2070-\u209F]"

        largeArray1(58, 0) = "Currency Symbols"
        largeArray1(58, 1) = "[\u20A0-\u20CF]"

        largeArray1(59, 0) = "Combining Diacritical Marks for Symbols"
        largeArray1(59, 1) = "[\u20D0-\u20FF]"

        largeArray1(60, 0) = "Letterlike Symbols"
        largeArray1(60, 1) = "[\u2100-\u214F]"

        largeArray1(61, 0) = "Number Forms"
        largeArray1(61, 1) = "[\u2150-\u218F]"

        largeArray1(62, 0) = "Arrows"
        largeArray1(62, 1) = "[\u2190-\u21FF]"

        largeArray1(63, 0) = "Mathematical Operators"
        largeArray1(63, 1) = "[\u2200-\u22FF]"

        largeArray1(64, 0) = "Miscellaneous Technical"
        largeArray1(64, 1) = "[\u2300-\u23FF]"

        largeArray1(65, 0) = "Control Pictures"
        largeArray1(65, 1) = "[\u2400-\u243F]"

        largeArray1(66, 0) = "Optical Character Recognition"
        largeArray1(66, 1) = "[\u2440-\u245F]"

        largeArray1(67, 0) = "Enclosed Alphanumerics"
        largeArray1(67, 1) = "[\u2460-\u24FF]"

        largeArray1(68, 0) = "Box Drawing"
        largeArray1(68, 1) = "[\u2500-\u257F]"

        largeArray1(69, 0) = "Block Elements"
        largeArray1(69, 1) = "[\u2580-\u259F]"

        largeArray1(70, 0) = "Geometric Shapes"
        largeArray1(70, 1) = "[\u25A0-\u25FF]"

        largeArray1(71, 0) = "Miscellaneous Symbols"
        largeArray1(71, 1) = "[\u2600-\u26FF]"

        largeArray1(72, 0) = "Dingbats"
        largeArray1(72, 1) = "[\u2700-\u27BF]"

        largeArray1(73, 0) = "Miscellaneous Mathematical Symbols-A"
        largeArray1(73, 1) = "[\u27C0-\u27EF]"

        largeArray1(74, 0) = "Supplemental Arrows-A"
        largeArray1(74, 1) = "[\u27F0-\u27FF]"

        largeArray1(75, 0) = "Braille Patterns"
        largeArray1(75, 1) = "[\u2800-\u28FF]"

        largeArray1(76, 0) = "Supplemental Arrows-B"
        largeArray1(76, 1) = "[\u2900-\u297F]"

        largeArray1(77, 0) = "Miscellaneous Mathematical Symbols-B"
        largeArray1(77, 1) = "[\u2980-\u29FF]"

        largeArray1(78, 0) = "Supplemental Mathematical Operators"
        largeArray1(78, 1) = "[\u2A00-\u2AFF]"

        largeArray1(79, 0) = "Miscellaneous Symbols and Arrows"
        largeArray1(79, 1) = "[\u2B00-\u2BFF]"

        largeArray1(80, 0) = "Glagolitic"
        largeArray1(80, 1) = "[\u2C00-\u2C5F]"

        largeArray1(81, 0) = "Latin Extended-C"
        largeArray1(81, 1) = "[\u2C60-\u2C7F]"

        largeArray1(82, 0) = "Coptic"
        largeArray1(82, 1) = "[\u2C80-\u2CFF]"

        largeArray1(83, 0) = "Georgian Supplement"
        largeArray1(83, 1) = "[\u2D00-\u2D2F]"

        largeArray1(84, 0) = "Tifinagh"
        largeArray1(84, 1) = "[\u2D30-\u2D7F]"

        largeArray1(85, 0) = "Ethiopic Extended"
        largeArray1(85, 1) = "[\u2D80-\u2DDF]"

        largeArray1(86, 0) = "Supplemental Punctuation"
        largeArray1(86, 1) = "[\u2E00-\u2E7F]"

        largeArray1(87, 0) = "CJK Radicals Supplement"
        largeArray1(87, 1) = "[\u2E80-\u2EFF]"

        largeArray1(88, 0) = "KangXi Radicals"
        largeArray1(88, 1) = "[\u2F00-\u2FDF]"

        largeArray1(89, 0) = "Ideographic Description Characters"
        largeArray1(89, 1) = "[\u2FF0-\u2FFF]"

        largeArray1(90, 0) = "CJK Symbols and Punctuation"
        largeArray1(90, 1) = "[\u3000-\u303F]"

        ' This is a name row, so a word written only in this range returns English. Only
        ' characters in the range of row 92 yield Japanese.
        largeArray1(91, 0) = "Hiragana"
        largeArray1(91, 1) = "[\u3040-\u309F]"

        ' Row 92 comes before the ideograph row 103, so a word that mixes this range with U+4E00
        ' to U+9FFF returns Japanese. A word from U+4E00 to U+9FFF with only row 91 characters
        ' beside it returns Chinese.
        largeArray1(92, 0) = nlanguages.Japanese
        largeArray1(92, 1) = "[\u30A0-\u30FF]"

        largeArray1(93, 0) = "Bopomofo"
        largeArray1(93, 1) = "[\u3100-\u312F]"

        largeArray1(94, 0) = "Hangul Compatibility Jamo"
        largeArray1(94, 1) = "[\u3130-\u318F]"

        largeArray1(95, 0) = "Kanbun"
        largeArray1(95, 1) = "[\u3190-\u319F]"

        largeArray1(96, 0) = "Bopomofo Extended"
        largeArray1(96, 1) = "[\u31A0-\u31BF]"

        largeArray1(97, 0) = "CJK Strokes"
        largeArray1(97, 1) = "[\u31C0-\u31EF]"

        largeArray1(98, 0) = "Katakana Phonetic Extensions"
        largeArray1(98, 1) = "[\u31F0-\u31FF]"

        largeArray1(99, 0) = "Enclosed CJK Letters and Months"
        largeArray1(99, 1) = "[\u3200-\u32FF]"

        largeArray1(100, 0) = "CJK Compatibility"
        largeArray1(100, 1) = "[\u3300-\u33FF]"

        largeArray1(101, 0) = "CJK Unified Ideographs Extension A"
        largeArray1(101, 1) = "[\u3400-\u4DBF]"

        largeArray1(102, 0) = "Yijing Hexagram Symbols"
        largeArray1(102, 1) = "[\u4DC0-\u4DFF]"

        ' Only U+4E00 to U+9FFF selects Chinese. Characters in rows 101 and 115 sit in name rows
        ' and do not.
        largeArray1(103, 0) = nlanguages.Chinese
        largeArray1(103, 1) = "[\u4E00-\u9FFF]"

        largeArray1(104, 0) = "Yi Syllables"
        largeArray1(104, 1) = "[\uA000-\uA48F]"

        largeArray1(105, 0) = "Yi Radicals"
        largeArray1(105, 1) = "[\uA490-\uA4CF]"

        largeArray1(106, 0) = "Modifier Tone Letters"
        largeArray1(106, 1) = "[\uA700-\uA71F]"

        largeArray1(107, 0) = "Latin Extended-D"
        largeArray1(107, 1) = "[\uA720-\uA7FF]"

        largeArray1(108, 0) = "Syloti Nagri"
        largeArray1(108, 1) = "[\uA800-\uA82F]"

        largeArray1(109, 0) = "Phags-pa"
        largeArray1(109, 1) = "[\uA840-\uA87F]"

        ' Only U+AC00 to U+D7AF maps to Korean. The ranges of rows 32 and 94 are name rows.
        largeArray1(110, 0) = nlanguages.Korean
        largeArray1(110, 1) = "[\uAC00-\uD7AF]"

        ' Regex matching works on UTF-16 code units, so a character above U+FFFF, such as an
        ' emoji, appears as a pair that hits rows 111 and 113. Those are name rows, so such a
        ' character alone never picks a language.
        largeArray1(111, 0) = "High Surrogates"
        largeArray1(111, 1) = "[\uD800-\uDB7F]"


        largeArray1(112, 0) = "High Private Use Surrogates"
        largeArray1(112, 1) = "[\uDB80-\uDBFF]"


        largeArray1(113, 0) = "Low Surrogates"
        largeArray1(113, 1) = "[\uDC00-\uDFFF]"

        largeArray1(114, 0) = "Private Use Area"
        largeArray1(114, 1) = "[\uE000-\uF8FF]"

        largeArray1(115, 0) = "CJK Compatibility Ideographs"
        largeArray1(115, 1) = "[\uF900-\uFAFF]"

        largeArray1(116, 0) = "Alphabetic Presentation Forms"
        largeArray1(116, 1) = "[\uFB00-\uFB4F]"

        largeArray1(117, 0) = "Arabic Presentation Forms-A"
        largeArray1(117, 1) = "[\uFB50-\uFDFF]"

        largeArray1(118, 0) = "Variation Selectors"
        largeArray1(118, 1) = "[\uFE00-\uFE0F]"

        largeArray1(119, 0) = "Vertical Forms"
        largeArray1(119, 1) = "[\uFE10-\uFE1F]"

        largeArray1(120, 0) = "Combining Half Marks"
        largeArray1(120, 1) = "[\uFE20-\uFE2F]"

        largeArray1(121, 0) = "CJK Compatibility Forms"
        largeArray1(121, 1) = "[\uFE30-\uFE4F]"

        largeArray1(122, 0) = "Small Form Variants"
        largeArray1(122, 1) = "[\uFE50-\uFE6F]"

        largeArray1(123, 0) = "Arabic Presentation Forms-B"
        largeArray1(123, 1) = "[\uFE70-\uFEFF]"

        largeArray1(124, 0) = "Halfwidth and Fullwidth Forms"
        largeArray1(124, 1) = "[\uFF00-\uFFEF]"

        largeArray1(125, 0) = "Specials"
        largeArray1(125, 1) = "[\uFFF0-\uFFFF]"

        Dim xi As Integer = 0
        ' UBound with no dimension argument gives the upper bound of the first dimension, 125, so
        ' every row is visited. The bound of 1 on the second dimension is not what is counted.
        For xi = 0 To UBound(largeArray1)
            ' AndAlso runs the regex first and applies the IsNumeric test only after a hit. nword
            ' has no declared type, so it is an Object, and the matching IsMatch overload is
            ' chosen at run time from the value passed.
            If Regex.IsMatch(nword, largeArray1(xi, 1)) AndAlso IsNumeric(largeArray1(xi, 0)) Then
                ' Column 0 text is read as a number and converted to the enum, so "11" gives
                ' Arabic. A block name is no language and is not converted.
                Return CType(largeArray1(xi, 0), nlanguages)
            End If
        Next xi
        ' Reached when no character falls in a language row's range. Examples are an empty word, a
        ' Greek word, or one made only of U+0800 to U+08FF, which no row covers.
        Return nlanguages.English
    End Function

    ''' <summary>
    ''' avalaible langauge brineRix
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum nlanguages
        'UnicodeFormat
        [Sinhala]
        ''' <summary>
        ''' Members are numbered by position, from Sinhala = 0 to Spanish = 14, and landetect stores
        ''' those numbers as text. Moving a member changes its number, but landetect stays
        ''' consistent because it reads the enum at run time. Indonesian, Italian, German, Urdu and
        ''' Spanish have no row in landetect, so it never returns them.
        ''' </summary>
        [English]
        [Hindi]
        [Korean]
        [Tamil]
        [Indonesian]
        [Chinese]
        [French]
        [Japanese]
        [Italian]
        [German]
        [Arabic]
        [Telugu]
        [Urdu]
        [Spanish]
    End Enum

    ''' <summary>
    ''' The fields are declared without a type, so each is an Object and can hold any value.
    ''' </summary>
    Public Structure sOwner
        Dim OwnerName
        Dim UpdateDate
        Dim OwnerInformation
        Dim SearchEng
    End Structure


    ''' <summary>
    ''' Wdic Table counting
    ''' </summary>
    ''' <remarks></remarks>
    Public Structure WdicCounting
        ''' <summary>
        ''' Long fields start at zero in a new instance. These four come before two sets of category
        ''' counters, which list the same 31 categories in the same order as the matching fields of
        ''' DICType.
        ''' </summary>
        Dim cSinhala As Long
        Dim cEnglish As Long
        Dim cSinhalaMeaning As Long
        Dim cEnglishMeaning As Long

        Dim cSinNoun As Long
        Dim cSinAdjective As Long
        Dim cSinConjunction As Long
        Dim cSinVerb As Long
        Dim cSinAccounting As Long
        Dim cSinPreposition As Long
        Dim cSinAesthetic As Long
        Dim cSinArtsCrafts As Long
        Dim cSinPronoun As Long
        Dim cSinBotany As Long
        Dim cSinChemistry As Long
        Dim cSinCivilMechanical As Long
        Dim cSinEconomics As Long
        Dim cSinElectrical As Long
        Dim cSinGeography As Long
        Dim cSinIT As Long
        Dim cSinLaw As Long
        Dim cSinLogic As Long
        Dim cSinMathematics As Long
        Dim cSinMedicine As Long
        Dim cSinManagement As Long
        Dim cSinPhysics As Long
        Dim cSinPsychology As Long
        Dim cSinSociology As Long
        Dim cSinStatistics As Long
        Dim cSinSurveying As Long
        Dim cSinWeavingPottery As Long
        Dim cSinOther As Long
        Dim cSinAbbreviate As Long
        Dim cSinAdverb As Long
        Dim cSincommunicative As Long


        ''' <summary>
        ''' This set mirrors the Sinhala set above name for name, with the prefix cEng instead of
        ''' cSin. A new category therefore has to be added to both sets and to DICType.
        ''' </summary>
        Dim cEngNoun As Long
        Dim cEngAdjective As Long
        Dim cEngConjunction As Long
        Dim cEngVerb As Long
        Dim cEngAccounting As Long
        Dim cEngPreposition As Long
        Dim cEngAesthetic As Long
        Dim cEngArtsCrafts As Long
        Dim cEngPronoun As Long
        Dim cEngBotany As Long
        Dim cEngChemistry As Long
        Dim cEngCivilMechanical As Long
        Dim cEngEconomics As Long
        Dim cEngElectrical As Long
        Dim cEngGeography As Long
        Dim cEngIT As Long
        Dim cEngLaw As Long
        Dim cEngLogic As Long
        Dim cEngMathematics As Long
        Dim cEngMedicine As Long
        Dim cEngManagement As Long
        Dim cEngPhysics As Long
        Dim cEngPsychology As Long
        Dim cEngSociology As Long
        Dim cEngStatistics As Long
        Dim cEngSurveying As Long
        Dim cEngWeavingPottery As Long
        Dim cEngOther As Long
        Dim cEngAbbreviate As Long
        Dim cEngAdverb As Long
        Dim cEngcommunicative As Long

    End Structure

    ''' <summary>
    ''' DIC table Type
    ''' </summary>
    ''' <remarks></remarks>
    Public Structure DICType

        ''' <summary>
        ''' Every field is a String and stays Nothing until assigned. English and Sinhala come
        ''' first, then the 31 category fields from Noun to communicative that match the counters of
        ''' WdicCounting.
        ''' </summary>
        Dim English As String
        Dim Sinhala As String
        Dim Noun As String
        Dim Adjective As String
        Dim Conjunction As String
        Dim Verb As String
        Dim Accounting As String
        Dim Preposition As String
        Dim Aesthetic As String
        Dim ArtsCrafts As String
        Dim Pronoun As String
        Dim Botany As String
        Dim Chemistry As String
        Dim CivilMechanical As String
        Dim Economics As String
        Dim Electrical As String
        Dim Geography As String
        Dim IT As String
        Dim Law As String
        Dim Logic As String
        Dim Mathematics As String
        Dim Medicine As String
        Dim Management As String
        Dim Physics As String
        Dim Psychology As String
        Dim Sociology As String
        Dim Statistics As String
        Dim Surveying As String
        Dim WeavingPottery As String
        Dim Other As String
        Dim Abbreviate As String
        Dim Adverb As String
        Dim communicative As String
        ''' <summary>
        ''' The fields from here on have no counter in WdicCounting.
        ''' </summary>
        Dim idiom As String
        Dim Prefix As String
        Dim a As String
        Dim vt As String
        Dim l As String
        Dim fr As String
        Dim ph As String
        Dim ex As String
        Dim base As String
        Dim bpl As String
        Dim vi As String
        Dim part As String
        Dim s As String
        Dim pl As String
        Dim question As String
        Dim colloquial As String
        Dim vn As String
        Dim aux As String
        Dim archaic As String
        Dim interjection As String
        Dim derogatory As String
        Dim compound As String
        Dim dia As String
        Dim tch As String
        Dim proverbs As String
        Dim ss As String
        Dim poet As String
        Dim pp As String
        Dim gr As String
        Dim phrase As String

    End Structure

    ''' <summary>
    ''' Message clip
    ''' </summary>
    ''' <remarks></remarks>
    Public Structure sClip
        ''' <summary>
        ''' These fields are declared without types, so they are Objects and start as Nothing.
        ''' </summary>
        Dim nClipText
        Dim nFirstTExt
        Dim nSubText
        Dim nAddreName
        Dim nAddreInt
        Dim nSpeakerText
        Dim nSubTextSpeaker
    End Structure

#Region "Event"
    ''' <summary>
    ''' Search event Start
    ''' </summary>
    ''' <remarks></remarks>
    Public Delegate Sub onSearchStartEventHandler()

    ''' <summary>
    ''' Search Event Finsh
    ''' </summary>
    ''' <remarks></remarks>
    Public Delegate Sub onSearchFinshEventHandler()

    ''' <summary>
    ''' Search Event Loop Word
    ''' </summary>
    ''' <param name="nCount">Search count</param>
    ''' <param name="nWords">Word</param>
    ''' <remarks></remarks>
    Public Delegate Sub onSearchWordEventHandler(ByRef nCount As String, ByVal nWords As String)

#End Region


End Class
