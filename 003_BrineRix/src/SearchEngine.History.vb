' Keeps a per-user record of searched and saved words in the user database reached through CNu,
' and looks words up in the dictionary database reached through CN. Each write path opens the user
' connection with UserLoadDataBase, counts matching rows to choose between an UPDATE that adds 1
' to nCount and an INSERT that starts it at 1, then calls UserCloseHandle. Words are stored after
' DEcodeMark and shown again after ENcodeMark, using each row's own stored language. The read
' paths query tblWords by category and fill a ListView or DataGridView. EditSearchText instead
' fans one English dictionary row out into one grid row per translation.
Imports System.IO
Imports System.Management
Imports System.Security.Permissions
Imports System.Data.SQLite
Partial Public Class SearchEngine

    ''' <summary>
    ''' Records a search in tblhistory only when isElevated is True, and returns at once on an empty
    ''' word. Any exception, including a missing flag file, is caught after UserCloseHandle runs, so
    ''' the word is simply not recorded.
    ''' </summary>
    Public Sub setFind(ByVal nWord As String, ByVal iType As nlanguages)
        If nWord = "" Then Exit Sub
        Try
            If isElevated = True Then
                ' Trimming before DEcodeMark keeps leading and trailing spaces out of the stored
                ' key.
                nWord = DEcodeMark(nWord.Trim, iType)
                'Load DB
                UserLoadDataBase()
                Dim cmd4 As System.Data.SQLite.SQLiteCommand
                Dim da4 As System.Data.SQLite.SQLiteDataAdapter
                cmd4 = New System.Data.SQLite.SQLiteCommand
                da4 = New System.Data.SQLite.SQLiteDataAdapter
                Dim ds4 As New DataSet
                ds4.Clear()
                Dim tmplogo As String
                ' SL.png is the fallback for any language the Select Case does not list, and
                ' Sinhala maps to it as well.
                tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\SL.png"

                ' Hindi, Tamil, Telugu and Urdu all share India.png, so rows for those languages
                ' carry identical image bytes.
                Select Case iType
                    Case nlanguages.Arabic
                        tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\Saudi_Arabia.png"
                    Case nlanguages.Chinese
                        tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\China.png"
                    Case nlanguages.English
                        tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\USA.png"
                    Case nlanguages.French
                        tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\France.png"
                    Case nlanguages.German
                        tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\Germany.png"
                    Case nlanguages.Hindi
                        tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\India.png"
                    Case nlanguages.Indonesian
                        tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\Indonezia.png"
                    Case nlanguages.Italian
                        tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\Italy.png"
                    Case nlanguages.Japanese
                        tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\Japan.png"
                    Case nlanguages.Korean
                        tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\South_Korea.png"
                    Case nlanguages.Sinhala
                        tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\SL.png"
                    Case nlanguages.Spanish
                        tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\Spain.png"
                    Case nlanguages.Tamil
                        tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\India.png"
                    Case nlanguages.Telugu
                        tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\India.png"
                    Case nlanguages.Urdu
                        tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\India.png"
                End Select
                ' The whole flag file is read into memory. A bound of fs.Length - 1 gives exactly
                ' fs.Length bytes; for example, a 2048-byte file fills indices 0 through 2047.
                Dim fs As FileStream = New FileStream(tmplogo, FileMode.Open, FileAccess.Read)
                Dim Img1(fs.Length - 1) As Byte
                fs.Read(Img1, 0, Convert.ToInt32(fs.Length))
                fs.Close()

                ' Only the row count of this lookup matters: any match sends control to the UPDATE
                ' branch, and no match sends it to the INSERT branch.
                cmd4.CommandText = "SELECT * FROM tblhistory WHERE nWord=@nWord;"
                cmd4.Parameters.AddWithValue("@nWord", DEcodeMark(nWord.Trim, iType))
                cmd4.Connection = CNu
                da4.SelectCommand = cmd4
                ds4.Clear()
                da4.Fill(ds4)
                Dim MyRows1 As Integer
                MyRows1 = ds4.Tables(0).Rows.Count
                If MyRows1 > 0 Then
                    Dim sInsert1 As String
                    ' The type is spliced into the SQL as its integer value and the time as the
                    ' current long date text, so two searches on the same day store the same
                    ' nTime. nCount is incremented in place; a word already counted 3 times
                    ' becomes 4.
                    sInsert1 = "UPDATE tblhistory SET nWord=@nNewWord,nType='" & CType(iType, Integer) & "',[Image]=@Img,nTime='" & Now.ToLongDateString & "',nCount= nCount+1 WHERE nWord=@nWord;"
                    Dim dbparam1 As New SQLiteParameter
                    ' Binding the image as a Binary parameter stores the raw PNG bytes in [Image]
                    ' rather than text.
                    dbparam1.DbType = DbType.Binary
                    dbparam1.ParameterName = "Img"
                    dbparam1.Value = Img1

                    Dim cmdInsert1 As SQLiteCommand
                    cmdInsert1 = New SQLiteCommand(sInsert1, CNu)
                    cmdInsert1.Parameters.Add(dbparam1)
                    cmdInsert1.Parameters.AddWithValue("@nNewWord", DEcodeMark(nWord.Trim, iType))
                    cmdInsert1.Parameters.AddWithValue("@nWord", nWord.Trim)

                    cmdInsert1.ExecuteNonQuery()
                    cmdInsert1.Dispose()
                Else
                    Dim sInsert1 As String
                    ' A first search stores nCount as 1, so the count is always the number of
                    ' recorded searches for that key.
                    sInsert1 = "Insert Into tblhistory(nWord,nType,[Image],nTime,nCount) Values(@nWord,'" & CType(iType, Integer) & "',@Img,'" & Now.ToLongDateString & "',1);"
                    Dim dbparam1 As New SQLiteParameter
                    dbparam1.DbType = DbType.Binary
                    dbparam1.ParameterName = "Img"
                    dbparam1.Value = Img1

                    Dim cmdInsert1 As SQLiteCommand
                    cmdInsert1 = New SQLiteCommand(sInsert1, CNu)
                    cmdInsert1.Parameters.Add(dbparam1)
                    cmdInsert1.Parameters.AddWithValue("@nWord", DEcodeMark(nWord.Trim, iType))

                    cmdInsert1.ExecuteNonQuery()
                    cmdInsert1.Dispose()
                End If
                ' The command, adapter and data set are disposed before the connection handle is
                ' closed.
                cmd4.Dispose()
                da4.Dispose()
                ds4.Dispose()
                UserCloseHandle()
            End If
        Catch ex As Exception
            UserCloseHandle()
        End Try

    End Sub
    ''' <summary>
    ''' Fills lis with the tblWords rows of category iState whose first language is nlang, most used
    ''' first. It returns the row count followed by a fixed text, e.g. "5 Result on here...". The
    ''' list is cleared even when nothing matches, which leaves it empty with "0 Result on here...".
    ''' There is no Catch, so a database error reaches the caller.
    ''' </summary>
    Public Function getHistoryFind(ByVal lis As ListView, ByVal iState As String, ByVal nlang As nlanguages, ByVal nimgid As Integer) As String
        Dim MyRows As Integer

        UserLoadDataBase()
        Dim cmd4 As System.Data.SQLite.SQLiteCommand
        Dim da4 As System.Data.SQLite.SQLiteDataAdapter
        cmd4 = New System.Data.SQLite.SQLiteCommand
        da4 = New System.Data.SQLite.SQLiteDataAdapter
        Dim ds4 As New DataSet
        Dim sSQLCMD As String
        ' The language filter is compared as the enum's integer text; for example, a member with
        ' value 3 becomes nFistLan='3'.
        sSQLCMD = "SELECT * FROM tblWords WHERE nCategory=@nCategory AND nFistLan='" & CType(nlang, Integer) & "' ORDER BY nCount DESC;"

        cmd4.CommandText = sSQLCMD
        cmd4.Parameters.AddWithValue("@nCategory", iState)
        cmd4.Connection = CNu
        da4.SelectCommand = cmd4
        ds4.Clear()
        da4.Fill(ds4)

        MyRows = ds4.Tables(0).Rows.Count
        lis.Items.Clear()
        If MyRows > 0 Then
            For loop1 = 0 To MyRows - 1
                ' Each row's stored first language chooses the ENcodeMark conversion for that
                ' row's word, not the nlang argument.
                Dim nlangfirst As nlanguages = CType(ds4.Tables(0).Rows(loop1)("nFistLan"), nlanguages)
                Dim nlangSecond As nlanguages = CType(ds4.Tables(0).Rows(loop1)("nSecondLan"), nlanguages)
                With ds4.Tables(0)
                    Dim nword As String = ENcodeMark(.Rows(loop1)("nWord"), nlangfirst)
                    ' Every item uses the same image index nimgid from the list's ImageList,
                    ' whatever its language.
                    Dim MyRow1 As ListViewItem = lis.Items.Add(nword, nimgid)
                    ' Subitems must follow the ListView column order: first language, second
                    ' language, time, then count.
                    MyRow1.SubItems.Add(CType(nlangfirst, String))
                    MyRow1.SubItems.Add(CType(nlangSecond, String))
                    MyRow1.SubItems.Add(.Rows(loop1)("nTime"))
                    MyRow1.SubItems.Add(.Rows(loop1)("nCount"))
                End With
            Next loop1
        End If
        cmd4.Dispose()
        da4.Dispose()
        ds4.Dispose()
        UserCloseHandle()
        Return MyRows & " Result on here..."
    End Function
    ''' <summary>
    ''' Fills a grid with every tblWords row of category iState. The "history" category is ordered
    ''' by use count, and any other category by wID, highest first. The grid is cleared only when
    ''' rows are found, so an empty result leaves the previous rows in place. Errors are swallowed
    ''' silently.
    ''' </summary>
    Public Sub getFind(ByVal lis As DataGridView, ByVal iState As String)
        Try
            UserLoadDataBase()
            Dim cmd4 As System.Data.SQLite.SQLiteCommand
            Dim da4 As System.Data.SQLite.SQLiteDataAdapter
            cmd4 = New System.Data.SQLite.SQLiteCommand
            da4 = New System.Data.SQLite.SQLiteDataAdapter
            Dim ds4 As New DataSet

            Dim sSQLCMD As String

            ' The category text must match "history" exactly, including case, to get ordering by
            ' use count.
            If iState = "history" Then
                sSQLCMD = "SELECT * FROM tblWords WHERE nCategory=@nCategory ORDER BY nCount DESC;"
            Else
                sSQLCMD = "SELECT * FROM tblWords WHERE nCategory=@nCategory ORDER BY wID DESC;"
            End If
            cmd4.CommandText = sSQLCMD
            cmd4.Parameters.AddWithValue("@nCategory", iState)
            cmd4.Connection = CNu
            da4.SelectCommand = cmd4
            ds4.Clear()
            da4.Fill(ds4)

            Dim MyRows As Integer
            MyRows = ds4.Tables(0).Rows.Count
            If MyRows > 0 Then
                lis.Rows.Clear()
                For loop1 = 0 To MyRows - 1
                    Dim nlangfirst As nlanguages = CType(ds4.Tables(0).Rows(loop1)("nFistLan"), nlanguages)
                    Dim nlangSecond As nlanguages = CType(ds4.Tables(0).Rows(loop1)("nSecondLan"), nlanguages)
                    Dim mybk As New PictureBox
                    mybk.ImageLocation = My.Application.Info.DirectoryPath & "\Skin\Flags\SL.png"
                    With ds4.Tables(0)

                        ' Values go in grid column order: the stored image blob, the displayed
                        ' word, both languages, time and count.
                        lis.Rows.Add(.Rows(loop1)("Image"), ENcodeMark(.Rows(loop1)("nWord"), nlangfirst), nlangfirst, nlangSecond, .Rows(loop1)("nTime"), .Rows(loop1)("nCount"))

                    End With
                Next
            End If
            cmd4.Dispose()
            da4.Dispose()
            ds4.Dispose()
            UserCloseHandle()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Looks up one English word in the dictionary table picked by nSearchLayers and lists every
    ''' translation found in that row. Nothing runs when the word is empty or when SqlError returns
    ''' True for the trimmed word. This path uses LoadDataBase and CN, not the user database.
    ''' </summary>
    Public Sub EditSearchText(ByVal Word As String, ByVal Lis1 As DataGridView, ByVal nSearchLayers As nlanguages)
        If Word <> "" And SqlError(Word.Trim) = False Then
            Word = DEcodeMark(Word.Trim, nSearchLayers)
            RamClear()
            Dim cmd As System.Data.SQLite.SQLiteCommand
            Dim da As System.Data.SQLite.SQLiteDataAdapter
            cmd = New System.Data.SQLite.SQLiteCommand
            da = New System.Data.SQLite.SQLiteDataAdapter
            Dim ds1 As New DataSet
            Dim sql As String
            Dim tmpword As String
            sql = ""
            LoadDataBase()
            ' English selects English_Sinhala, the same table as Sinhala. A language the Select
            ' Case does not cover leaves sql empty.
            Select Case nSearchLayers
                Case nlanguages.Arabic
                    sql = "SELECT * FROM (English_Arabic) Where (English) =@Word;"
                Case nlanguages.Chinese
                    sql = "SELECT * FROM (English_Chinese) Where (English) =@Word;"
                Case nlanguages.English
                    sql = "SELECT * FROM (English_Sinhala) Where (English) =@Word;"
                Case nlanguages.French
                    sql = "SELECT * FROM (English_French) Where (English) =@Word;"
                Case nlanguages.German
                    sql = "SELECT * FROM (English_German) Where (English) =@Word;"
                Case nlanguages.Hindi
                    sql = "SELECT * FROM (English_Hindi) Where (English) =@Word;"
                Case nlanguages.Indonesian
                    sql = "SELECT * FROM (English_Indonesian) Where (English) =@Word;"
                Case nlanguages.Italian
                    sql = "SELECT * FROM (English_Italian) Where (English) =@Word;"
                Case nlanguages.Japanese
                    sql = "SELECT * FROM (English_Japanese) Where (English) =@Word;"
                Case nlanguages.Korean
                    sql = "SELECT * FROM (English_Korean) Where (English) =@Word;"
                Case nlanguages.Sinhala
                    sql = "SELECT * FROM (English_Sinhala) Where (English) =@Word;"
                Case nlanguages.Spanish
                    sql = "SELECT * FROM (English_Spanish) Where (English) =@Word;"
                Case nlanguages.Tamil
                    sql = "SELECT * FROM (English_Tamil) Where (English) =@Word;"
                Case nlanguages.Telugu
                    sql = "SELECT * FROM (English_Telugu) Where (English) =@Word;"
                Case nlanguages.Urdu
                    sql = "SELECT * FROM (English_Urdu) Where (English) =@Word;"
            End Select

            cmd.CommandText = sql
            cmd.Parameters.AddWithValue("@Word", Word.Trim)
            cmd.Connection = CN
            da.SelectCommand = cmd
            ds1.Clear()
            da.Fill(ds1)
            Dim MyRows As Integer
            Dim myword() As String
            MyRows = ds1.Tables(0).Rows.Count
            If MyRows > 0 Then
                ' The grid is cleared only when the word was found, so a miss keeps the previous
                ' results.
                Lis1.Rows.Clear()
                For loop1 = 0 To MyRows - 1
                    tmpword = ""
                    Dim loop2 As Integer = 0
                    ' UBound(DicTable) is the upper bound of the array's first dimension, so loop2
                    ' visits each DicTable row. Column 0 names the result field to read, and
                    ' DicTableDefini at the same index supplies the label shown in the second and
                    ' third grid columns.
                    For loop2 = 0 To UBound(DicTable)
                        Dim langfield As String = DicTable(loop2, 0)
                        Dim langField_type As String = DicTable(loop2, 1)
                        Dim Defini As String = DicTableDefini(loop2, 0)

                        ' A field can hold several translations separated by " | ". For example,
                        ' "a | b" splits into two pieces and gives two grid rows with the same
                        ' label. Appending "" keeps the Split input a string.
                        myword = Split(ENcodeMark(ds1.Tables(0).Rows(loop1)(langfield).ToString(), nSearchLayers) & "", " | ", -1, CompareMethod.Text)
                        ' A single empty piece adds nothing, so fields with no translation produce
                        ' no row. When there are two or more pieces, every piece is added, even an
                        ' empty one.
                        If UBound(myword) = 0 And myword(0) <> "" Then
                            Lis1.Rows.Add(myword(0), Defini, Defini)
                        ElseIf UBound(myword) > 0 Then
                            For loop3 As Int16 = 0 To UBound(myword)
                                Lis1.Rows.Add(myword(loop3), Defini, Defini)
                            Next
                        End If

                    Next loop2

                Next loop1
            End If
            cmd.Dispose()
            da.Dispose()
            ds1.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Saves a word in tblWords under category iState, keyed by the pair of word and category, so
    ''' the same word can sit in several categories. The flag image follows iFirstLan. Unlike
    ''' setFind, there is no elevation check and no Catch, so errors reach the caller.
    ''' </summary>
    Public Sub setUserDB(ByVal nWord As String, ByVal iFirstLan As nlanguages, ByVal iSecondLan As nlanguages, ByVal iState As String, ByVal nMeaning As String)
        If nWord <> "" Then
            ' Here DEcodeMark sees the untrimmed word, and trimming happens only when the
            ' parameters are bound.
            nWord = DEcodeMark(nWord, iFirstLan)
            'Load DB
            UserLoadDataBase()
            Dim cmd4 As System.Data.SQLite.SQLiteCommand
            Dim da4 As System.Data.SQLite.SQLiteDataAdapter
            cmd4 = New System.Data.SQLite.SQLiteCommand
            da4 = New System.Data.SQLite.SQLiteDataAdapter
            Dim ds4 As New DataSet

            Dim tmplogo As String
            tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\SL.png"

            Select Case iFirstLan
                Case nlanguages.Arabic
                    tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\Saudi_Arabia.png"
                Case nlanguages.Chinese
                    tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\China.png"
                Case nlanguages.English
                    tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\USA.png"
                Case nlanguages.French
                    tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\France.png"
                Case nlanguages.German
                    tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\Germany.png"
                Case nlanguages.Hindi
                    tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\India.png"
                Case nlanguages.Indonesian
                    tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\Indonezia.png"
                Case nlanguages.Italian
                    tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\Italy.png"
                Case nlanguages.Japanese
                    tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\Japan.png"
                Case nlanguages.Korean
                    tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\South_Korea.png"
                Case nlanguages.Sinhala
                    tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\SL.png"
                Case nlanguages.Spanish
                    tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\Spain.png"
                Case nlanguages.Tamil
                    tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\India.png"
                Case nlanguages.Telugu
                    tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\India.png"
                Case nlanguages.Urdu
                    tmplogo = My.Application.Info.DirectoryPath & "\Skin\Flags\India.png"
            End Select
            Dim fs As FileStream = New FileStream(tmplogo, FileMode.Open, FileAccess.Read)
            Dim Img1(fs.Length - 1) As Byte
            fs.Read(Img1, 0, Convert.ToInt32(fs.Length))
            fs.Close()

            ' Both the word and the category must match for the UPDATE branch to run.
            cmd4.CommandText = "SELECT * FROM tblWords WHERE nWord =@nWord AND nCategory=@nCategory;"
            cmd4.Parameters.AddWithValue("@nWord", nWord.Trim)
            cmd4.Parameters.AddWithValue("@nCategory", iState)
            cmd4.Connection = CNu
            da4.SelectCommand = cmd4
            ds4.Clear()
            da4.Fill(ds4)
            Dim MyRows1 As Integer
            MyRows1 = ds4.Tables(0).Rows.Count
            If MyRows1 > 0 Then
                Dim sInsert1 As String
                ' The UPDATE rewrites both languages, the image and the time, and adds 1 to
                ' nCount. nWord and nCategory are set to the same values they are matched on.
                sInsert1 = "UPDATE tblWords SET nWord=@nWord,nFistLan='" & CType(iFirstLan, Integer) & "',nSecondLan='" & CType(iSecondLan, Integer) & "',[Image]=@Img,nTime='" & Now.ToLongDateString & "',nCount= nCount+1,nCategory=@nCategory WHERE nWord=@nWord AND nCategory=@nCategory;"
                Dim dbparam1 As New SQLiteParameter
                dbparam1.DbType = DbType.Binary
                dbparam1.ParameterName = "Img"
                dbparam1.Value = Img1

                Dim cmdInsert1 As SQLiteCommand
                cmdInsert1 = New SQLiteCommand(sInsert1, CNu)
                cmdInsert1.Parameters.Add(dbparam1)
                cmdInsert1.Parameters.AddWithValue("@nWord", nWord.Trim)
                cmdInsert1.Parameters.AddWithValue("@nCategory", iState)

                cmdInsert1.ExecuteNonQuery()
                cmdInsert1.Dispose()
            Else
                Dim sInsert1 As String
                ' A new pair of word and category starts with nCount 1.
                sInsert1 = "Insert Into tblWords(nWord,nFistLan,nSecondLan,[Image],nTime,nCount,nCategory) Values(@nWord,'" & CType(iFirstLan, Integer) & "','" & CType(iSecondLan, Integer) & "',@Img,'" & Now.ToLongDateString & "',1,@nCategory);"
                Dim dbparam1 As New SQLiteParameter
                dbparam1.DbType = DbType.Binary
                dbparam1.ParameterName = "Img"
                dbparam1.Value = Img1

                Dim cmdInsert1 As SQLiteCommand
                cmdInsert1 = New SQLiteCommand(sInsert1, CNu)
                cmdInsert1.Parameters.Add(dbparam1)
                cmdInsert1.Parameters.AddWithValue("@nWord", nWord.Trim)
                cmdInsert1.Parameters.AddWithValue("@nCategory", iState)

                cmdInsert1.ExecuteNonQuery()
                cmdInsert1.Dispose()
            End If
            cmd4.Dispose()
            da4.Dispose()
            ds4.Dispose()
            UserCloseHandle()
        End If
    End Sub
    ''' <summary>
    ''' Appends the trimmed word to tblGadget on every call, with no existence check, so repeated
    ''' calls add repeated rows. UserCloseHandle runs even for an empty word, and any error is
    ''' swallowed.
    ''' </summary>
    Public Sub setUserGadget(ByVal nWord As String)
        Try

            If nWord <> "" Then
                'Load DB
                UserLoadDataBase()
                Dim cmd4 As System.Data.SQLite.SQLiteCommand
                Dim da4 As System.Data.SQLite.SQLiteDataAdapter
                cmd4 = New System.Data.SQLite.SQLiteCommand
                da4 = New System.Data.SQLite.SQLiteDataAdapter
                Dim ds4 As New DataSet
                Dim sInsert1 As String
                sInsert1 = "Insert Into tblGadget(Gadget) Values(@Gadget);"
                Dim cmdInsert1 As SQLiteCommand
                cmdInsert1 = New SQLiteCommand(sInsert1, CNu)
                cmdInsert1.Parameters.AddWithValue("@Gadget", nWord.Trim)
                cmdInsert1.ExecuteNonQuery()
                cmdInsert1.Dispose()
            End If
            UserCloseHandle()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reads the word from the GadgetWord value under the current user's registry key, in a subkey
    ''' named by OSName, not from tblGadget. If the value is absent, the empty default leads to "",
    ''' and otherwise the trimmed text is returned.
    ''' </summary>
    Public Function getUserGadget() As String
        Dim nGadget As String
        nGadget = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Dorrator Soft Solution\" & OSName, "GadgetWord", ""))
        If nGadget = "" Then
            Return ""
        Else
            Return nGadget.Trim
        End If
    End Function


End Class
