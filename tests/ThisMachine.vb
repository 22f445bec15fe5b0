' Helpers of the tests that start the program's windows.
Module ThisMachine
    ' The main window asks the update server at start: every test points that setting at this machine.
    Function MainWindow() As Wdic.frmAmain
        Wdic.My.MySettings.Default("UpdateURL") = "http://127.0.0.1:9/Update.xml"
        Return Wdic.My.MyProject.Forms.frmAmain
    End Function

    ' Runs the message loop until Done or the seconds are over.
    Sub Pump(ByVal Done As Func(Of Boolean), ByVal Seconds As Double)
        Dim t = Date.Now.AddSeconds(Seconds)
        Do Until Done() OrElse Date.Now > t
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub
End Module
