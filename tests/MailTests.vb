Imports BrineRix

''' <summary>
''' Sends problem reports through UploadEngine to local HTTP and SMTP servers. Each test instance
''' gets its own mail directory.
''' </summary>
Public Class MailTests
    Implements IDisposable

    ''' <summary>
    ''' The server script writes received mail under this directory, and Received reads it from
    ''' mail/new.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly eng As New UploadEngine
    Private ReadOnly servers As Process

    ' Starts tests/mailservers.py (HTTP probe and STARTTLS SMTP on 127.0.0.1) and points the engine at it.
    Public Sub New()
        Directory.CreateDirectory(dir)
        ' The script sits three directory levels above the test binary folder.
        Dim script = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "mailservers.py")
        Dim info As New ProcessStartInfo("/usr/bin/python3", String.Format("""{0}"" ""{1}""", script, dir))
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        servers = Process.Start(info)
        ' ReadLine blocks until the script prints its first line, which names two ports separated
        ' by a space: HTTP first, SMTP second.
        Dim ports = servers.StandardOutput.ReadLine().Split(" "c)
        eng.OSweb = "http://127.0.0.1:" & ports(0) & "/"
        eng.SmtpHost = "127.0.0.1"
        eng.SmtpPort = CInt(ports(1))
        ' Accepts any certificate so the STARTTLS handshake with the local server succeeds.
        ' Dispose puts back the default check.
        Net.ServicePointManager.ServerCertificateValidationCallback = Function(s, c, ch, e) True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Net.ServicePointManager.ServerCertificateValidationCallback = Nothing
        servers.Kill()
        ' Waiting for the process to exit before the delete leaves the directory no longer in use
        ' by the servers.
        servers.WaitForExit()
        Directory.Delete(dir, True)
    End Sub

    Private Function Received() As String()
        Return Directory.GetFiles(Path.Combine(dir, "mail", "new"))
    End Function

    <Fact>
    Public Sub ReportArrivesAtMailServer()
        ' sendmail returns True once the report has been handed to the SMTP server.
        Assert.True(eng.sendmail("user@home.example", "Debian 12", "word missing", "Wdic"))
        Dim mail = File.ReadAllText(Received().Single())
        Assert.Contains("Subject: Wdic - Problem ", mail)
        Assert.Matches("Version :\d+\.\d+\.\d+\.\d+", mail)
        Assert.Contains("OS :Debian 12", mail)
        Assert.Contains("Problem is :word missing", mail)
        ' The report is also copied, in the Cc header, to the reports address.
        Assert.Matches("(?m)^Cc: .*reports@tests\.example", mail)
    End Sub

    <Fact>
    Public Sub NoMailWhenSiteIsDown()
        ' Port 0 lets the system pick a free port. Stopping the listener leaves nothing on that
        ' port, so the probe of OSweb fails.
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        eng.OSweb = "http://127.0.0.1:" & CType(l.LocalEndpoint, Net.IPEndPoint).Port & "/"
        l.Stop()
        ' A failed probe makes sendmail return False, and no mail is sent.
        Assert.False(eng.sendmail("user@home.example", "Debian 12", "word missing", "Wdic"))
        Assert.Empty(Received())
    End Sub

    <Fact>
    Public Sub MalformedSenderFails()
        ' A malformed sender also makes sendmail return False.
        Assert.False(eng.sendmail("not an address", "Debian 12", "word missing", "Wdic"))
    End Sub

    <Fact>
    Public Sub EmailFormatRule()
        Assert.True(eng.IsValidEmailFormat("a@b.example"))
        ' The empty string is rejected like any other malformed address.
        Assert.False(eng.IsValidEmailFormat(""))
        Assert.False(eng.IsValidEmailFormat("not an address"))
    End Sub

End Class
