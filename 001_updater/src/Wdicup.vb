''' <summary>
''' Shows the update as it runs: a window holds a list box, each step UpdateMe reports is added as
''' count, percent sign and text, and the window closes on completion.
''' </summary>
Module Wdicup

    'Wdicup.exe: puts the downloaded update in place, showing each step
    Sub Main()
        Dim f As New Form With {.Text = "Wdicup", .Width = 500}
        Dim l As New ListBox With {.Dock = DockStyle.Fill}
        Dim u As New UpdateMe With {.urlfile = Command()}
        f.Controls.Add(l)
        AddHandler u.onStartUpdate, Sub(ByRef n As String, t As String)
                                        l.Items.Add(n & "% " & t)
                                        l.Refresh()
                                    End Sub
        AddHandler u.onCompleteUpdate, Sub(ok As Boolean) f.Close()
        ' The update starts only once the window is on screen.
        AddHandler f.Shown, Sub() u.SubRunUpdate(Application.StartupPath, "Wdic", "Wdic")
        Application.Run(f)
    End Sub

End Module
