' The main window asks the update server at start: every test points that setting at this machine.
Module ThisMachine
    Function MainWindow() As Wdic.frmAmain
        Wdic.My.MySettings.Default("UpdateURL") = "http://127.0.0.1:9/Update.xml"
        Return Wdic.My.MyProject.Forms.frmAmain
    End Function
End Module
