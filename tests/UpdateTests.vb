Imports System.Diagnostics
Imports updater

'Runs UpdateMe against a local update server (python3 -m http.server on 127.0.0.1) serving tests/update
Public Class UpdateTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance works in its own temporary program folder, which Dispose deletes.
    ''' </summary>
    Private ReadOnly app As String = Path.Combine(Path.GetTempPath(), "wdic-upd-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly log As New List(Of String)
    ''' <summary>
    ''' Message boxes shown by the update steps are closed by this timer, so those steps do not wait
    ''' on a user.
    ''' </summary>
    Private ReadOnly answer As New Timer With {.Interval = 200}
    Private server As Process

    'Answers every message box with OK
    Public Sub New()
        AddHandler answer.Tick, Sub()
                                    For Each f In Application.OpenForms.Cast(Of Form).ToList
                                        ' f.Invoke runs the assignment on the form's own thread;
                                        ' setting DialogResult closes the modal box with OK.
                                        If f.GetType.Name = "MessageBoxForm" Then f.Invoke(Sub() f.DialogResult = DialogResult.OK)
                                    Next
                                End Sub
        answer.Start()
        Directory.CreateDirectory(Path.Combine(app, "data"))
        ' A known old data file lets the tests see whether an update replaced it.
        File.WriteAllText(Path.Combine(app, "data", "words.txt"), "old words")
    End Sub

    Private Shared Function FreePort() As Integer
        ' Port 0 makes the system choose a free port; the listener stops at once, so the port is
        ' free for the server but not reserved.
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        FreePort = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
    End Function

    'Starts the server on a free port with the port written into its Update.xml; returns its address
    Private Function Serve() As String
        Dim port = FreePort().ToString, root = Path.Combine(app, "srv")
        Directory.CreateDirectory(root)
        For Each f In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "update"))
            ' Every PORT in the served files becomes the chosen port, so Update.xml points back at
            ' this same server.
            File.WriteAllText(Path.Combine(root, Path.GetFileName(f)), File.ReadAllText(f).Replace("PORT", port))
        Next
        server = Process.Start(New ProcessStartInfo("python3", "-m http.server " & port & " --bind 127.0.0.1 --directory " & root) With {.UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True})
        ' Up to 50 connection tries, 100 ms apart (about five seconds), wait for the server to
        ' listen; if it never does, the address is still returned.
        For i = 1 To 50
            Try
                Using c As New Net.Sockets.TcpClient("127.0.0.1", CInt(port))
                End Using
                Exit For
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Return "http://127.0.0.1:" & port & "/Update.xml"
    End Function

    'An UpdateMe that logs its progress
    Private Function Updater() As UpdateMe
        Dim u As New UpdateMe
        ' Each progress text goes into log, which the tests search.
        AddHandler u.onStartUpdate, Sub(ByRef n As String, t As String) log.Add(t)
        Return u
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        answer.Dispose()
        ' Only Serve sets server, so a test that never served has no process to kill.
        If server IsNot Nothing Then server.Kill()
        Directory.Delete(app, True)
    End Sub

    <Fact>
    Public Sub NewerVersionIsPutInPlaceThroughTheUpdatePage()
        'The program folder is the tests' own: Wdic.exe and Wdicup.exe sit there
        Dim prog = Application.StartupPath, url = Serve()
        Dim config = Path.Combine(prog, "Wdic.exe.config")
        Dim shipped = File.ReadAllText(config)
        ' The program's config is pointed at the local server, so that program asks this machine
        ' too; Finally writes the shipped text back.
        File.WriteAllText(config, shipped.Replace("http://updates.example/update/dictionary/Update.xml", url))
        Wdic.My.MySettings.Default("UpdateURL") = url
        Dim f As New Form, page As New Wdic.P_Update
        f.Controls.Add(page)
        'Its handle, unshown: only the updater's message box paints meanwhile (libgdiplus takes one painting thread)
        Dim handle = page.Handle
        Try
            page.fnUpdate()
            ' Done once the new data file exists and the update folder is gone, waiting at most 60
            ' seconds.
            Pump(Function() File.Exists(Path.Combine(prog, "data", "words.txt")) AndAlso Not Directory.Exists(Path.Combine(prog, "update")), 60)
            Assert.Equal("new words" & vbLf, File.ReadAllText(Path.Combine(prog, "data", "words.txt")))
            Assert.Contains("Downloading Newer Version.", page.lstInfo.Items.Cast(Of String))
        Finally
            'Wdicup starts the program again: close it
            Threading.Thread.Sleep(2000)
            ' Every process directory under /proc whose command line mentions Wdic.exe is killed;
            ' entries that cannot be read or killed are skipped by the empty Catch.
            For Each d In Directory.GetDirectories("/proc")
                Try
                    If File.ReadAllText(Path.Combine(d, "cmdline")).Contains("Wdic.exe") Then Process.GetProcessById(CInt(Path.GetFileName(d))).Kill()
                Catch ex As Exception
                End Try
            Next
            File.WriteAllText(config, shipped)
            ' The data folder written by the update is removed, so the program folder is left as
            ' it was before the test.
            If Directory.Exists(Path.Combine(prog, "data")) Then Directory.Delete(Path.Combine(prog, "data"), True)
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SameOrOlderVersionChangesNothing()
        Dim url = Serve()
        Updater().SubUpdate(url, app, "Wdic", "Build. 1.0.6.2")
        Assert.Contains("Server Version Is Equal Newer Local Version.", log)
        'Versions compare by number: the server's 1.0.6.2 is older than 1.0.10.0
        Updater().SubUpdate(url, app, "Wdic", "Build. 1.0.10.0")
        Assert.Contains("Server Version Is Not Newer Local Version.", log)
        ' Neither call downloads: no file appears in an update folder and the old data is
        ' untouched.
        Assert.False(File.Exists(Path.Combine(app, "update", "words.txt")))
        Assert.Equal("old words", File.ReadAllText(Path.Combine(app, "data", "words.txt")))
    End Sub

    <Fact>
    Public Sub NoServerReportsNoConnection()
        ' FreePort gives a port that nothing listens on, so the connection fails.
        Updater().SubUpdate("http://127.0.0.1:" & FreePort() & "/Update.xml", app, "Wdic", "Build. 1.0.6.1")
        Assert.Contains(log, Function(s) s.StartsWith("Could Not Connect To Update Server"))
    End Sub

End Class
