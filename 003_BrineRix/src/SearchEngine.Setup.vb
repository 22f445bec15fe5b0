' Sets up shared paths, database connections and per-user environment values for the search
' engine, and runs lookups against its SQLite word tables. The shared constructor calls
' GetOSArchitecture once, which fixes the Help-folder and working database paths and writes two
' environment variables based on the OS architecture reported by WMI. DayWords and MiniSearchText
' each call LoadDataBase before querying the shared CN connection. They pass stored text through
' ENcodeMark and user text through DEcodeMark, and MiniSearchText clears the eg_Dic fields with
' RamClear before and after it fills a grid. UpdateInfo fills eg_Owner with fixed text depending
' on whether tblOwner can be read. UserLoadDataBase and UserCloseHandle open and release the
' separate CNu connection, in that order.
Imports System.Data
Imports Microsoft.Win32
Imports System.Data.SQLite
Imports System.Security.Cryptography
Imports System.Security.Principal
Imports System.Management

Partial Public Class SearchEngine

    ''' <summary>
    ''' Also forms the last segment of the HKEYCU registry path.
    ''' </summary>
    Public Shared OSName As String = "ALVODOR Dictionary 2015"
    Public Shared OSweb As String = "http://www.worddictionary.example/"
    Public Shared OSwebAdd As String = "http://www.worddictionary.example/"
    ''' <summary>
    ''' Full path of the running executable, built from the application folder, a backslash, the
    ''' assembly name and .exe.
    ''' </summary>
    Public Shared OSPath As String = My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe"
    ''' <summary>
    ''' Built from OSName, which is already set here because shared field initialisers run in
    ''' declaration order.
    ''' </summary>
    Public Shared HKEYCU As String = "HKEY_CURRENT_USER\Software\Dorrator Soft Solution\" & OSName
    Public Shared ManufacturePath As String = My.Computer.FileSystem.SpecialDirectories.ProgramFiles.ToString & "\Dorrator Soft Solution"
    ''' <summary>
    ''' The same folder with " (x86)" appended to the Program Files path; GetOSArchitecture writes
    ''' it to TSSx86 only for a 64-Bit OS.
    ''' </summary>
    Public Shared ManufacturePathx86 As String = My.Computer.FileSystem.SpecialDirectories.ProgramFiles.ToString & " (x86)\Dorrator Soft Solution"
    Public Shared isElevated As Boolean = True
    ''' <summary>
    ''' Main connection that DayWords, MiniSearchText and UpdateInfo query, each after calling
    ''' LoadDataBase.
    ''' </summary>
    Public Shared CN As New SQLiteConnection()
    ''' <summary>
    ''' Starts as a bare file name; GetOSArchitecture first uses it to build OriginalDataBase, then
    ''' replaces it with AddUserAppData's result.
    ''' </summary>
    Public Shared SystemDataBase As String = "alvodor141108.db3"
    Public Shared CN2 As New SQLiteConnection()
    ''' <summary>
    ''' Overwritten by GetOSArchitecture with the application's Help folder path plus the
    ''' SystemDataBase file name.
    ''' </summary>
    Public Shared OriginalDataBase As String = "alvodor141108.db3"
    ''' <summary>
    ''' Replaced on each UserLoadDataBase call and released by UserCloseHandle.
    ''' </summary>
    Public Shared CNu As New SQLiteConnection()
    Public Shared UserDataBase As String = "User.db3"
    ''' <summary>
    ''' Key handed to SetPassword in UserLoadDataBase before the user database is opened.
    ''' </summary>
    Protected Shared UserDataBasePassword As String = "ÞÝÞÝغЙè¥ÝÚßàßÝוּאָw╛1אָ"
    Public Shared mClipCount As Integer = 0
    Public Shared nMiniWindow As Boolean = False
    ''' <summary>
    ''' Path read by UserLoadDataBase, so it must be assigned before that call.
    ''' </summary>
    Public Shared AppUserDB As String = ""

#Region "ENCRAPITON #MD5 #TDES #BASE64"

    Private Shared mold() As String = {"Ŋ", "Ū", "Ţ", "Ũ", "Ń", "Ş", "ƙ", "Ʊ", "Ʃ", "Ƒ", "Ɔ", "Ɗ",
                                       "Ą", "Ö", "ß", "¤", "¢", "±", "¶", "¥", "§", "«", "¿", "»",
                                       "Ğ", "Ĥ", "Ŋ", "Ū", "Ţ", "Ũ", "Ń", "Ş", "ƙ", "Ʊ", "Ʃ", "Ƒ",
                                       "Ɔ", "Ɗ", "Ą", "Ö", "ß", "¤", "¢", "±", "¶", "¥", "§", "«",
                                       "¿", "»", "Ğ", "Ĥ", "Ĵ", "ĵ", "Ŕ", "Ŧ", "Ǝ", "Ɨ", "Ƃ", "Ƌ",
                                       "ƍ", "ƕ", "ƨ", "đ", "Ø", "©", "®", "ʠ", "₹", "⋆", "ƒ", "µ",
                                       "₨", "€", "∆", "∏", "∞", "≈", "◊", "ﬁ", "‰", "£", "π", "Œ",
                                       "Ł", "Ÿ", "×", "ð", "Ð", "Ä", "Þ", "ñ", "õ", "œ", "ආ", "ž",
                                       "ý", "ó", "ò", "ù", "û", "Á", "Á", "È", "É",
                                      "Ê", "Î", "ã", "á", "â", "Ú", "Û", "Ü", "Ý", "å", "ü", "÷",
                                       "ÿ", "ë", "Ž", "ą", "Ć", "č", "Č", "ċ", "è", "é", "ê"}

    Private Shared mnew() As String = {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L",
                                       "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X",
                                       "Y", "Z", "a", "b", "c", "d", "e", "f", "g", "h", "i", "j",
                                       "k", "l", "m", "n", "o", "p", "q", "r", "s", "t", "u", "v",
                                       "w", "x", "y", "z", "-", ".", "0", "1", "2", "3", "4", "5",
                                       "6", "7", "8", "9", "අ", "ඉ", "උ", "ර", "ග", "ව", "ට", "ක",
                                       "ත", "ල", "ය", "ම", "ප", "එ", "ඔ", "ද", "ඩ", "හ", "න", "ස",
                                       "ච", "බ", "ළ", "ෂ", "ඝ", "ඳ", "ඇ", "භ", "ණ", "ඛ", "ආ", "ධ",
                                       "ජ", "ඟ", "ඬ", "ශ", "ථ", "්", "්", "ා", "ු", "ූ", "ෑ", "ේ",
                                       "ෙ", "ි", "ැ", "ො", "ං", "ෝ", "ී", "ෘ", "ඵ", "ෞ",
                                       "ඹ", "ෛ", "ඥ", "ඖ", "ඨ", "ඕ", "ඡ", "ඈ", "ඒ", "ඤ"}

    Private Shared DES As New TripleDESCryptoServiceProvider()
    Private Shared MD5 As New MD5CryptoServiceProvider()

#End Region

    ''' <summary>
    ''' Runs once, before the first access to a shared member or the first instance, so database
    ''' paths and environment values exist before any lookup.
    ''' </summary>
    Shared Sub New()
        GetOSArchitecture()
    End Sub

    Public Shared Sub GetOSArchitecture()
        ' This must come before the next statement, because it needs the bare file name that
        ' SystemDataBase holds until AddUserAppData replaces it.
        OriginalDataBase = My.Application.Info.DirectoryPath & "\Help\" & SystemDataBase
        SystemDataBase = AddUserAppData()
        isElevated = True
        Try
            Dim objClass As ManagementClass = Nothing
            ' Default kept when no instance exposes OSArchitecture.
            Dim myValue As String = "32-Bit"
            objClass = New ManagementClass("Win32_OperatingSystem")
            Dim oManagementObjects As ManagementObjectCollection = objClass.GetInstances()
            ' Exit For leaves only the property loop; the outer loop still visits every instance,
            ' so the last instance with OSArchitecture decides the value.
            For Each oManagementObject As ManagementObject In oManagementObjects
                Dim oPropertyDatas As PropertyDataCollection = oManagementObject.Properties
                For Each oPropertyData As PropertyData In oPropertyDatas
                    If (oPropertyData.Name = "OSArchitecture") Then
                        ' A null property value makes ToString throw, which lands in the Catch and
                        ' writes ManufacturePath to both variables.
                        myValue = oPropertyData.Value.ToString
                        Exit For
                    End If
                Next

            Next
            ' ZALVINIA is always ManufacturePath. Only "64-Bit", in any letter case, points TSSx86
            ' at ManufacturePathx86; an empty value, "32-Bit", any other text and an exception all
            ' use ManufacturePath.
            If myValue = "" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Environment", "ZALVINIA", ManufacturePath, RegistryValueKind.String)
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Environment", "TSSx86", ManufacturePath, RegistryValueKind.String)
            ElseIf String.Equals(myValue, "64-Bit", StringComparison.OrdinalIgnoreCase) Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Environment", "ZALVINIA", ManufacturePath, RegistryValueKind.String)
                ' For example, WMI reporting "64-bit" matches here despite the letter case, so
                ' TSSx86 gets the Program Files path with " (x86)" appended.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Environment", "TSSx86", ManufacturePathx86, RegistryValueKind.String)
            ElseIf myValue = "32-Bit" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Environment", "ZALVINIA", ManufacturePath, RegistryValueKind.String)
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Environment", "TSSx86", ManufacturePath, RegistryValueKind.String)
            Else
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Environment", "ZALVINIA", ManufacturePath, RegistryValueKind.String)
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Environment", "TSSx86", ManufacturePath, RegistryValueKind.String)
            End If
        Catch ex As Exception
            ' These writes are outside any Try, so a failure here escapes the shared constructor
            ' and the type fails to initialise.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Environment", "ZALVINIA", ManufacturePath, RegistryValueKind.String)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Environment", "TSSx86", ManufacturePath, RegistryValueKind.String)
        End Try
    End Sub

    ''' <summary>
    ''' Picks one random entry from the source-language column of the table chosen by nlayer and
    ''' returns it passed through ENcodeMark.
    ''' </summary>
    Public Function DayWords(ByVal nlayer As nlanguages) As String
        Dim rnd As New Random()
        Dim cmd As New SQLiteCommand
        Dim ada As New SQLiteDataAdapter
        Dim ds As New DataSet()
        Dim strSql As String = ""
        ' If nlayer matches no Case, ColumnName stays ENGLISH and strSql stays empty, so the
        ' command runs with no SQL text.
        Dim ColumnName As String = "ENGLISH"
        Dim RowIndex As Integer
        Dim LastRow As Integer
        Select Case nlayer
            Case nlanguages.Arabic
                ColumnName = "Arabic"
                strSql = "SELECT " & ColumnName & " FROM (Arabic_English);"
            Case nlanguages.Chinese
                ColumnName = "Chinese"
                strSql = "SELECT " & ColumnName & " FROM (Chinese_English);"
            ' English reads the ENGLISH column of English_Sinhala, while the other languages read
            ' their own Language_English tables.
            Case nlanguages.English
                ColumnName = "ENGLISH"
                strSql = "SELECT " & ColumnName & " FROM (English_Sinhala);"
            Case nlanguages.French
                ColumnName = "French"
                strSql = "SELECT " & ColumnName & " FROM (French_English);"
            Case nlanguages.German
                ColumnName = "German"
                strSql = "SELECT " & ColumnName & " FROM (German_English);"
            Case nlanguages.Hindi
                ColumnName = "Hindi"
                strSql = "SELECT " & ColumnName & " FROM (Hindi_English);"
            Case nlanguages.Indonesian
                ColumnName = "Indonesian"
                strSql = "SELECT " & ColumnName & " FROM (Indonesian_English);"
            Case nlanguages.Italian
                ColumnName = "Italian"
                strSql = "SELECT " & ColumnName & " FROM (Italian_English);"
            Case nlanguages.Japanese
                ColumnName = "Japanese"
                strSql = "SELECT " & ColumnName & " FROM (Japanese_English);"
            Case nlanguages.Korean
                ColumnName = "Korean"
                strSql = "SELECT " & ColumnName & " FROM (Korean_English);"
            Case nlanguages.Sinhala
                ColumnName = "SINHALA"
                strSql = "SELECT " & ColumnName & " FROM (Sinhala_English);"
            Case nlanguages.Spanish
                ColumnName = "Spanish"
                strSql = "SELECT " & ColumnName & " FROM (Spanish_English);"
            Case nlanguages.Tamil
                ColumnName = "Tamil"
                strSql = "SELECT " & ColumnName & " FROM (Tamil_English);"
            Case nlanguages.Telugu
                ColumnName = "Telugu"
                strSql = "SELECT " & ColumnName & " FROM (Telugu_English);"
            Case nlanguages.Urdu
                ColumnName = "Urdu"
                strSql = "SELECT " & ColumnName & "  FROM (Urdu_English);"
        End Select
        ' LoadDataBase must run before CN is used; every query method here calls it first.
        LoadDataBase()
        cmd.CommandText = strSql
        cmd.Connection = CN
        ada.SelectCommand = cmd
        ds.Clear()
        ada.Fill(ds)
        With ds
            ' LastRow is -1 for an empty table, so the empty case skips the pick.
            LastRow = .Tables(0).Rows.Count - 1
            If LastRow >= 0 Then
                ' Next(LastRow + 1) yields 0 through LastRow; with 5 rows, LastRow is 4 and the
                ' index falls between 0 and 4.
                RowIndex = rnd.Next(LastRow + 1)
                Return ENcodeMark(.Tables(0).Rows(RowIndex).Item(ColumnName).ToString(), nlayer)
            End If
        End With
        ' Reached only when the table is empty; the function then ends without Return and yields
        ' Nothing.
        cmd.Dispose()
        ada.Dispose()
        ds.Dispose()
    End Function

    ''' <summary>
    ''' Blanks each eg_Dic field below so no value from an earlier lookup remains; MiniSearchText
    ''' calls it before and after filling the grid.
    ''' </summary>
    Public Sub RamClear()
        eg_Dic.Noun = ""
        eg_Dic.Adjective = ""
        eg_Dic.Conjunction = ""
        eg_Dic.Verb = ""
        eg_Dic.Accounting = ""
        eg_Dic.Preposition = ""
        eg_Dic.Aesthetic = ""
        eg_Dic.ArtsCrafts = ""
        eg_Dic.Pronoun = ""
        eg_Dic.Botany = ""
        eg_Dic.Chemistry = ""
        eg_Dic.CivilMechanical = ""
        eg_Dic.Economics = ""
        eg_Dic.Electrical = ""
        eg_Dic.Geography = ""
        eg_Dic.IT = ""
        eg_Dic.Law = ""
        eg_Dic.Logic = ""
        eg_Dic.Mathematics = ""
        eg_Dic.Medicine = ""
        eg_Dic.Management = ""
        eg_Dic.Physics = ""
        eg_Dic.Psychology = ""
        eg_Dic.Sociology = ""
        eg_Dic.Statistics = ""
        eg_Dic.Surveying = ""
        eg_Dic.WeavingPottery = ""
        eg_Dic.Other = ""
        eg_Dic.Abbreviate = ""
        eg_Dic.Adverb = ""
        eg_Dic.communicative = ""
        eg_Dic.idiom = ""
        eg_Dic.Prefix = ""

        eg_Dic.a = ""
        eg_Dic.vt = ""
        eg_Dic.l = ""
        eg_Dic.fr = ""
        eg_Dic.ph = ""
        eg_Dic.ex = ""
        eg_Dic.base = ""
        eg_Dic.bpl = ""
        eg_Dic.vi = ""
        eg_Dic.part = ""
        eg_Dic.s = ""
        eg_Dic.pl = ""
        eg_Dic.question = ""
        eg_Dic.colloquial = ""
        eg_Dic.vn = ""
        eg_Dic.aux = ""
        eg_Dic.archaic = ""
        eg_Dic.interjection = ""
        eg_Dic.derogatory = ""
        eg_Dic.compound = ""
        eg_Dic.dia = ""
        eg_Dic.tch = ""
        eg_Dic.proverbs = ""
        eg_Dic.ss = ""
        eg_Dic.poet = ""
        eg_Dic.pp = ""
        eg_Dic.gr = ""
        eg_Dic.phrase = ""

    End Sub

    ''' <summary>
    ''' Returns True as soon as str contains any of the ten listed characters, otherwise False; an
    ''' empty string contains none of them and gives False.
    ''' </summary>
    Public Shared Function SqlError(ByVal str As String) As Boolean

        Dim MysqlList() As String = {"%", "/", "\", "|", "$", "*", "#", "@", "!", "~"}
        Dim j As Integer = 0
        ' Each non-matching character sets False, and the first match sets True and exits; for
        ' "a*b" the loop stops at "*" and returns True.
        For j = 0 To UBound(MysqlList)
            If str.Contains(MysqlList(j)) Then
                SqlError = True
                Exit For
            Else
                SqlError = False
            End If
        Next
    End Function

    ''' <summary>
    ''' Looks up Word in the English_ table for nSelectLang and writes each meaning to Lis1 as a row
    ''' holding the text plus the source column name.
    ''' </summary>
    Public Sub MiniSearchText(ByVal Word As String, ByVal Lis1 As DataGridView, ByVal nSelectLang As nlanguages)
        ' And does not short-circuit, so SqlError runs even for an empty Word; any of its ten
        ' characters stops the search without touching the grid.
        If Word <> "" And SqlError(Word.Trim) = False Then

            ' The query runs on the DEcodeMark result, while each stored cell is passed through
            ' ENcodeMark before it is shown.
            Word = DEcodeMark(Word, nSelectLang)
            RamClear()
            Dim Strpages() As String
            Dim oText As String
            Dim ModuleName As String

            Dim iPage As Int16
            Dim iModuleName As String
            Dim cmd As New SQLiteCommand
            Dim ada As New SQLiteDataAdapter
            Dim ds As New DataSet()
            Dim rowscount As Integer
            LoadDataBase()
            Select Case nSelectLang
                Case nlanguages.Arabic
                    cmd.CommandText = "SELECT * FROM (English_Arabic) Where (English) = @Word;"
                Case nlanguages.Chinese
                    cmd.CommandText = "SELECT * FROM (English_Chinese) Where (English) = @Word;"
                ' English and Sinhala both query English_Sinhala.
                Case nlanguages.English
                    cmd.CommandText = "SELECT * FROM (English_Sinhala) Where (English) = @Word;"
                Case nlanguages.French
                    cmd.CommandText = "SELECT * FROM (English_French) Where (English) = @Word;"
                Case nlanguages.German
                    cmd.CommandText = "SELECT * FROM (English_German) Where (English) = @Word;"
                Case nlanguages.Hindi
                    cmd.CommandText = "SELECT * FROM (English_Hindi) Where (English) = @Word;"
                Case nlanguages.Indonesian
                    cmd.CommandText = "SELECT * FROM (English_Indonesian) Where (English) = @Word;"
                Case nlanguages.Italian
                    cmd.CommandText = "SELECT * FROM (English_Italian) Where (English) = @Word;"
                Case nlanguages.Japanese
                    cmd.CommandText = "SELECT * FROM (English_Japanese) Where (English) = @Word;"
                Case nlanguages.Korean
                    cmd.CommandText = "SELECT * FROM (English_Korean) Where (English) = @Word;"
                Case nlanguages.Sinhala
                    cmd.CommandText = "SELECT * FROM (English_Sinhala) Where (English) = @Word;"
                Case nlanguages.Spanish
                    cmd.CommandText = "SELECT * FROM (English_Spanish) Where (English) = @Word;"
                Case nlanguages.Tamil
                    cmd.CommandText = "SELECT * FROM (English_Tamil) Where (English) = @Word;"
                Case nlanguages.Telugu
                    cmd.CommandText = "SELECT * FROM (English_Telugu) Where (English) = @Word;"
                Case nlanguages.Urdu
                    cmd.CommandText = "SELECT * FROM (English_Urdu) Where (English) = @Word;"
            End Select
            ' The value is bound as a parameter, so it is never spliced into the SQL text; it is
            ' trimmed first.
            cmd.Parameters.AddWithValue("@Word", Word.Trim)
            cmd.Connection = CN
            ada.SelectCommand = cmd
            ds.Clear()
            ada.Fill(ds)
            rowscount = ds.Tables(0).Rows.Count
            With ds
                ' With no matching row the grid is not cleared, so it keeps the previous search's
                ' rows.
                If rowscount > 0 Then
                    Lis1.Rows.Clear()

                    For g = 0 To rowscount - 1
                        oText = ""
                        Dim iFilter As Integer = 0
                        ' UBound without a dimension gives the first dimension's upper bound; each
                        ' DicTable row holds a column name at index 0 and a display name at index
                        ' 1.
                        For iFilter = 0 To UBound(DicTable)

                            iModuleName = DicTable(iFilter, 0)
                            ModuleName = DicTable(iFilter, 1)
                            ' Appending "" turns a Nothing result into an empty string before
                            ' Split; the cell is cut at every " | ", so "run | sprint" yields two
                            ' pieces.
                            Strpages = Split(ENcodeMark(.Tables(0).Rows(g).Item(iModuleName).ToString(), nSelectLang) & "", " | ", -1, CompareMethod.Text)
                            ' One non-empty piece adds one row, and several pieces add one row
                            ' each, including empty ones; a single empty piece adds nothing.
                            If UBound(Strpages) = 0 And Strpages(0) <> "" Then
                                Lis1.Rows.Add(Strpages(0), iModuleName)
                            ElseIf UBound(Strpages) > 0 Then
                                For iPage = 0 To UBound(Strpages)
                                    Lis1.Rows.Add(Strpages(iPage), iModuleName)
                                Next
                            End If
                        Next

                    Next

                End If
            End With

            cmd.Dispose()
            ada.Dispose()
            ds.Dispose()
            ' Clears eg_Dic again once the grid is filled.
            RamClear()

        End If
    End Sub

    ''' <summary>
    ''' Fills eg_Owner with fixed text; the contents of tblOwner are never read, and only whether it
    ''' has at least one row matters.
    ''' </summary>
    Public Sub UpdateInfo()
        Try
            LoadDataBase()
            Dim cmd As New SQLiteCommand
            Dim ada As New SQLiteDataAdapter
            Dim ds As New DataSet()
            Dim rowscount As Integer

            cmd.CommandText = "SELECT * FROM tblOwner;"
            cmd.Connection = CN
            ada.SelectCommand = cmd
            ds.Clear()
            ada.Fill(ds)
            rowscount = ds.Tables(0).Rows.Count
            ' With zero rows nothing is assigned, and eg_Owner keeps its earlier values.
            If rowscount > 0 Then
                With ds.Tables(0)
                    eg_Owner.OwnerInformation = "Database by Dorrator Soft Solution 2008-2014"
                    eg_Owner.OwnerName = "© Dorrator Soft Solution"
                    eg_Owner.SearchEng = "Search engine 1.0.6.0"
                    eg_Owner.UpdateDate = "2014.10.28"
                End With

            End If

            cmd.Dispose()
            ada.Dispose()
            ds.Dispose()

        Catch ex As Exception

            ' Any exception, including a failing LoadDataBase or a missing table, takes this
            ' branch; UpdateDate is left unchanged here.
            eg_Owner.OwnerInformation = "Data rearrange and updating by Dorrator soft solution"
            eg_Owner.OwnerName = "FDL Open Database"
            eg_Owner.SearchEng = "Search engine 1.0.5.4"

        End Try
    End Sub

    Public Shared Sub UserLoadDataBase()
        ' Backslashes become forward slashes, so Help\User.db3 gives "data source=Help/User.db3;".
        Dim CnStr As String = String.Format("data source={0};", AppUserDB.Replace("\", "/"))
        ' The previous CNu is replaced without being closed here, so UserCloseHandle should run
        ' before this is called again.
        CNu = New SQLiteConnection(CnStr)
        ' The password is set while the connection is still closed, which System.Data.SQLite needs
        ' so that Open uses the key.
        CNu.SetPassword(UserDataBasePassword)
        ' A freshly built connection is closed, so this test passes and Open runs.
        If CNu.State = ConnectionState.Closed Then
            CNu.Open()
        End If
    End Sub

    ''' <summary>
    ''' Closes CNu if it is open, then disposes it; afterwards only a new UserLoadDataBase call
    ''' gives a usable connection.
    ''' </summary>
    Public Sub UserCloseHandle()
        If CNu.State = ConnectionState.Open Then
            CNu.Close()
        End If
        CNu.Dispose()
    End Sub

End Class
