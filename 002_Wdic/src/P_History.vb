' Shows four kinds of dictionary history in DataGridView controls: searches, dictations, edits and
' added words. Each time the control loads or its visibility changes, mAlvodor.CHistory.getFind
' fills each grid from its history kind, and the first row of any non-empty grid is selected and
' shown. Showing a row reads its word and language cells and asks mAlvodor.WEng.FindSelectedWord
' to list matches in the result list paired with that grid. It then writes the word and a detail
' line to two labels. Clicking a data row calls the same show method with that row's index.
Imports System.Data.OleDb
Public Class P_History

    '==============Global Defin=============================================
    Private Addon As Boolean = False

    Private rc As Integer = Nothing
    Private rc2 As Integer = Nothing
    Private cmd As System.Data.OleDb.OleDbCommand
    Private adp As OleDbDataAdapter
    Private dts As New DataSet

    Private TextSearchin As Boolean
    Private RowText As String

    Private rcU As Integer = Nothing
    Private rc2U As Integer = Nothing
    Private cmdU As System.Data.OleDb.OleDbCommand
    Private adpU As OleDbDataAdapter

    Private rcU2 As Integer = Nothing
    Private rc2U2 As Integer = Nothing
    Private cmdU2 As System.Data.OleDb.OleDbCommand
    Private adpU2 As OleDbDataAdapter

    Private rcU3 As Integer = Nothing
    Private rc2U3 As Integer = Nothing
    Private cmdU3 As System.Data.OleDb.OleDbCommand
    Private adpU3 As OleDbDataAdapter
    Private dtsU As New DataSet
    Private dtsU2 As New DataSet
    Private dtsU3 As New DataSet
    Private RecordCU As Integer
    Private Update_Date As Date
    Private UpdateID As Integer
    Private UpCount As Integer

    '==============End of Global Defin=============================================


    Private Sub P_History_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Fires on Load and when the page is shown or hidden, so all four grids are refilled each
    ''' time. Nothing happens until mAlvodor.LodingCompleted is set.
    ''' </summary>
    Private Sub P_History_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged, Me.Load
        ' When the flag is false the grids keep whatever they last held and no history is queried.
        If mAlvodor.LodingCompleted Then
            'FILL History
            mAlvodor.CHistory.getFind(lisFind, "history")
            ' Setting Selected from code does not raise CellClick, so the details are shown by a
            ' direct call; an empty grid leaves its labels unchanged.
            If lisFind.Rows.Count > 0 Then
                lisFind.Rows(0).Selected = True
                showselectHistory(0)
            End If


            'FILL Dictation History
            mAlvodor.CHistory.getFind(lisDictations, "dic")
            If lisDictations.Rows.Count > 0 Then
                lisDictations.Rows(0).Selected = True
                showselectDictation(0)
            End If

            'FILL EDIT HISTORY
            mAlvodor.CHistory.getFind(lisEdit, "edit")
            If lisEdit.Rows.Count > 0 Then
                lisEdit.Rows(0).Selected = True
                showselectEdit(0)
            End If

            'FILL ADD HISTORY
            mAlvodor.CHistory.getFind(lisAdd, "new")
            If lisAdd.Rows.Count > 0 Then
                lisAdd.Rows(0).Selected = True
                showselectNew(0)
            End If
        End If

    End Sub

    Private Sub lisFind_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles lisFind.CellClick
        ' RowIndex is -1 for a click on the column header, which has no data row to read, so the
        ' click is ignored.
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        showselectHistory(e.RowIndex)
    End Sub
    ''' <summary>
    ''' Reads the Word, Language and seclanguage cells of row idx; the language cells are assigned
    ''' to the search engine's nlanguages type, so they must hold values that convert to it. The
    ''' Count check only guards an empty grid, so idx must still be a valid row index.
    ''' </summary>
    Sub showselectHistory(ByVal idx As Integer)
        If lisFind.Rows.Count > 0 Then
            Dim ResSearch As String
            Dim nTXT As String = lisFind.Rows(idx).Cells("Word").Value
            Dim nLang As BrineRix.SearchEngine.nlanguages = lisFind.Rows(idx).Cells("Language").Value
            Dim nseclanguage As BrineRix.SearchEngine.nlanguages = lisFind.Rows(idx).Cells("seclanguage").Value

            mAlvodor.WEng.FindSelectedWord(nTXT, listHistory, nLang, nseclanguage)
            lblTxt.Text = nTXT

            ' With Time 10:15 and Count 3 the label reads "* last search on 10:15 and [ 3 ] time
            ' searching".
            ResSearch = "* last search on " & lisFind.Rows(idx).Cells("Time").Value & " and [ " & lisFind.Rows(idx).Cells("Count").Value & " ] time searching"
            lblDet.Text = ResSearch
        End If

    End Sub

    Private Sub lisDictations_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles lisDictations.CellClick
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        showselectDictation(e.RowIndex)
    End Sub
    ''' <summary>
    ''' Same steps as showselectHistory over the dictation grid, whose columns carry a 2 suffix; the
    ''' detail line has only the time and no count.
    ''' </summary>
    Sub showselectDictation(ByVal idx As Integer)

        If lisDictations.Rows.Count > 0 Then
            Dim ResSearch As String
            Dim nTXT As String = lisDictations.Rows(idx).Cells("Word2").Value
            Dim nLang As BrineRix.SearchEngine.nlanguages = lisDictations.Rows(idx).Cells("Language2").Value
            Dim nseclanguage As BrineRix.SearchEngine.nlanguages = lisDictations.Rows(idx).Cells("seclanguage2").Value

            ' Each show method passes its own result list, so the four grids never share one
            ' result view.
            mAlvodor.WEng.FindSelectedWord(nTXT, listDictation, nLang, nseclanguage)
            lblDictation.Text = nTXT

            ResSearch = "* dictation word in " & lisDictations.Rows(idx).Cells("Time2").Value
            lblDicDetails.Text = ResSearch
        End If

    End Sub

    ''' <summary>
    ''' Works on the columns with suffix 3; unlike the other show methods it passes the row's second
    ''' language before its first language to FindSelectedWord, and its detail line adds the edit
    ''' count.
    ''' </summary>
    Sub showselectEdit(ByVal idx As Integer)


        If lisEdit.Rows.Count > 0 Then
            Dim ResSearch As String
            Dim nTXT As String = lisEdit.Rows(idx).Cells("word3").Value
            Dim nLang As BrineRix.SearchEngine.nlanguages = lisEdit.Rows(idx).Cells("language3").Value
            Dim nseclanguage As BrineRix.SearchEngine.nlanguages = lisEdit.Rows(idx).Cells("seclanguage3").Value

            mAlvodor.WEng.FindSelectedWord(nTXT, listEdit, nseclanguage, nLang)
            lbledit.Text = nTXT

            ResSearch = "* edit word in " & lisEdit.Rows(idx).Cells("time3").Value & " and [ " & lisEdit.Rows(idx).Cells("count3").Value & " ] time editing"
            lbleditdetails.Text = ResSearch
        End If


    End Sub
    ''' <summary>
    ''' Works on the columns with suffix 4; language4 is still read and must convert to nlanguages,
    ''' but FindSelectedWord always gets English as the first language and seclanguage4 as the
    ''' second.
    ''' </summary>
    Sub showselectNew(ByVal idx As Integer)
        If lisAdd.Rows.Count > 0 Then
            Dim ResSearch As String
            Dim nTXT As String = lisAdd.Rows(idx).Cells("word4").Value
            Dim nLang As BrineRix.SearchEngine.nlanguages = lisAdd.Rows(idx).Cells("language4").Value
            Dim nseclanguage As BrineRix.SearchEngine.nlanguages = lisAdd.Rows(idx).Cells("seclanguage4").Value

            mAlvodor.WEng.FindSelectedWord(nTXT, listNew, BrineRix.SearchEngine.nlanguages.English, nseclanguage)
            lblAdd.Text = nTXT

            ResSearch = "* add new word in " & lisAdd.Rows(idx).Cells("time4").Value
            lblAddDetails.Text = ResSearch
        End If


    End Sub

    ''' <summary>
    ''' Same header-row guard as lisFind_CellClick, then shows the clicked edit row.
    ''' </summary>
    Private Sub lisEdit_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles lisEdit.CellClick
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        showselectEdit(e.RowIndex)
    End Sub

    Private Sub lisEdit_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles lisEdit.CellContentClick

    End Sub

    ''' <summary>
    ''' Same header-row guard, then shows the clicked added-word row.
    ''' </summary>
    Private Sub lisAdd_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles lisAdd.CellClick
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        showselectNew(e.RowIndex)
    End Sub

    Private Sub lisAdd_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles lisAdd.CellContentClick

    End Sub

    ''' <summary>
    ''' The flag cells hold the image file's bytes; they are drawn as the image.
    ''' </summary>
    Private Sub lis_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles lisFind.CellFormatting, lisDictations.CellFormatting, lisEdit.CellFormatting, lisAdd.CellFormatting
        ' Any cell value that is a Byte array is turned into an image by ImageConverter; setting
        ' FormattingApplied stops the grid from formatting the value again, and values of other
        ' types pass through unchanged.
        If TypeOf e.Value Is Byte() Then e.Value = New ImageConverter().ConvertFrom(e.Value) : e.FormattingApplied = True
    End Sub

    Private Sub lisFind_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles lisFind.CellContentClick

    End Sub
End Class
