Imports System.Threading

''' <summary>
''' The update page: runs UpdateMe in the background and shows its steps.
''' </summary>
Public Class P_Update

    ''' <summary>
    ''' WithEvents lets the Handles clauses below receive the updater's events; these fire on the
    ''' worker thread that runs SubUpdate, so each handler posts its UI work with BeginInvoke.
    ''' </summary>
    Private WithEvents Updater As New updater.UpdateMe
    Private UpdateThread As Thread

    Public Sub fnUpdate()
        ' A click while a run is still alive is ignored, so at most one update thread exists at a
        ' time.
        If UpdateThread IsNot Nothing AndAlso UpdateThread.IsAlive Then Exit Sub
        lstInfo.Items.Clear()
        ProgressBar1.Value = 0
        UpdateThread = New Thread(Sub() Updater.SubUpdate(My.Settings.UpdateURL, Application.StartupPath, "Wdic", SystemVersion))
        ' A background thread does not keep the application alive when it closes.
        UpdateThread.IsBackground = True
        UpdateThread.Start()
    End Sub

    Public Sub fnStopUpdate()
        If UpdateThread IsNot Nothing AndAlso UpdateThread.IsAlive Then
            UpdateThread.Abort()
            lstInfo.Items.Add("Update stopped")
        End If
    End Sub

    Private Sub Updater_onStartUpdate(ByRef nCount As String, ByVal nTitle As String) Handles Updater.onStartUpdate
        ' Val reads the leading number of the count text, for example "45%" gives 45, and Min caps
        ' it, so "130" becomes 100; the value is taken here, before BeginInvoke.
        Dim nStep As Integer = Math.Min(100, CInt(Val(nCount)))
        BeginInvoke(Sub()
                        ProgressBar1.Value = nStep
                        lstInfo.Items.Add(nTitle)
                    End Sub)
    End Sub

    Private Sub Updater_onCompleteUpdate(ByVal onok As Boolean) Handles Updater.onCompleteUpdate
        BeginInvoke(Sub() lstInfo.Items.Add(If(onok, "Update complete", "Update not complete")))
    End Sub

    Private Sub butUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butUpdate.Click
        fnUpdate()
    End Sub

    Private Sub butStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butStop.Click
        fnStopUpdate()
    End Sub

End Class
