''' <summary>
''' The update notice: an alert window with nothing to read aloud.
''' </summary>
Friend Class frmUpdateWindow
    Inherits frmAlertWindow

    Public Overloads Sub DisplayMessage(ByVal sTitle As String, ByVal SMessage As String, ByVal sAction As String, Optional ByVal DisplaySeconds As Integer = 4,
       Optional ByVal bFade As Boolean = False, Optional ByVal sEnglishTo As Boolean = False, Optional ByVal sDicLanguage As BrineRix.SearchEngine.nlanguages = BrineRix.SearchEngine.nlanguages.English)
        DisplayMessage(sTitle, SMessage, sAction, "", DisplaySeconds, bFade, sEnglishTo, sDicLanguage)
    End Sub
End Class
