Imports System.IO
Imports System.Xml
Imports System.Net

''' <summary>
''' Downloads an update manifest, compares its version with the running one, fetches the listed
''' files into an "update" folder and later copies them over the application. The public fields are
''' shared state: the entry methods set urlfile, XLocalLocation and varFileExist, and later calls on
''' the same instance read them. SubUpdate downloads the files and hands off to SubGetNewUpdate,
''' which starts an external updater. SubRunUpdate installs from the update folder.
''' </summary>
Public Class UpdateMe

    ''' <summary>
    ''' Manifest URL from the last entry method that took one. SubRunUpdate's missing-manifest
    ''' branch and SubGetNewUpdate reuse it, so another entry method must have set it on this
    ''' instance first; otherwise New Uri("") throws.
    ''' </summary>
    Public urlfile As String = ""

    Public XLocalLocation As String = ""
    Public xmlsettingslocation As String = ""

    ''' <summary>
    ''' Becomes True only after the manifest is downloaded or found, and it gates every manifest
    ''' parse.
    ''' </summary>
    Public varFileExist As Boolean = False

    ''' <summary>
    ''' Callers pass integer literals (0 to 100 in this class), which VB converts to the String
    ''' parameter. The second argument carries the status text.
    ''' </summary>
    Public Delegate Sub onStartUpdateEventHandler(ByRef nCount As String, ByVal nTitle As String)

    Public Event onStartUpdate As onStartUpdateEventHandler

    ''' <summary>
    ''' Raised only by SubRunUpdate, always with True, after the copy and restart steps.
    ''' </summary>
    Public Delegate Sub onCompleteUpdateEventHandler(ByVal onok As Boolean)

    Public Event onCompleteUpdate As onCompleteUpdateEventHandler


    'Subpop checks for updated version

    Public Function SubPOPUpdate(ByVal UpdXmlURL As String, ByVal AppLoca As String, ByVal AppExeName As String, ByVal AppVer As String) As Boolean

        'Updating XML Path
        urlfile = UpdXmlURL

        'Determining Each Path
        XLocalLocation = AppLoca & "\update\Update.xml"
        xmlsettingslocation = AppLoca & "\update\Settings.xml"

        ' Reset first so that success from an earlier call is never carried into this attempt.
        varFileExist = False

        'Connecting To The Server
        Dim Request As WebRequest
        ' The Uri is built before the Try, so a malformed URL reaches the caller as an exception
        ' rather than as an onStartUpdate message.
        Dim myUri As New Uri(urlfile)


        'web page request
        Request = WebRequest.Create(myUri)
        Dim Response As WebResponse = Nothing

        Try
            RaiseEvent onStartUpdate(2, "System: Update XML Path; " & urlfile)

            ' GetResponse serves only as a reachability probe: an HTTP error status or a failed
            ' connection throws into the Catch before the old manifest is deleted. The response
            ' body is discarded, and DownloadFile fetches the content again.
            Response = Request.GetResponse

            '' went OK
            '' nothing went wrong, we received a response

            ' The Response Is Complete

            Response.Close()
            Request = Nothing

            '' Delete the old Update.xml file
            If System.IO.File.Exists(XLocalLocation) Then System.IO.File.Delete(XLocalLocation)

            'Downloading New Update.xml file

            My.Computer.Network.DownloadFile(urlfile, XLocalLocation)

            ' Callers learn the outcome from this field and the events, because the function
            ' returns False on both paths.
            varFileExist = True

            RaiseEvent onStartUpdate(2, "System: Connected To Update Server")
            Return False

        Catch ex As Exception

            Request = Nothing
            varFileExist = False

            RaiseEvent onStartUpdate(2, "Could Not Connect To Update Server, Path May Not Exist, Error: " & ex.Message)

            Return False
        End Try


    End Function

    ''' <summary>
    ''' Performs the whole client-side check: download the manifest, compare versions, ask the user,
    ''' download every listed file, then call SubGetNewUpdate to launch the updater. Nothing is
    ''' copied into the application here; that is left to SubRunUpdate.
    ''' </summary>
    Public Sub SubUpdate(ByVal UpdXmlURL As String, ByVal AppLoca As String, ByVal AppExeName As String, ByVal AppVer As String)

        urlfile = UpdXmlURL

        'Determining Each Path
        XLocalLocation = AppLoca & "\update\Update.xml"
        xmlsettingslocation = AppLoca & "\update\Settings.xml"

        ' Cleared so that only a download made during this call lets the parsing block run.
        varFileExist = False

        'Connecting To The Server
        Dim Request As WebRequest
        ' Built outside the Try, so an invalid URL throws to the caller. SubGetNewUpdate wraps its
        ' call to this method in its own Try.
        Dim myUri As New Uri(urlfile)

        'web page request
        Request = WebRequest.Create(myUri)
        Dim Response As WebResponse = Nothing

        Try

            RaiseEvent onStartUpdate(2, "System: Update XML Path; " & urlfile)

            ' Probe only: it fails fast on a missing path or server error before the local
            ' manifest is touched.
            Response = Request.GetResponse
            '' nothing went wrong, we received a response

            ' The Response Is Complete

            Response.Close()
            Request = Nothing

            '' Delete the old Update.xml file
            If System.IO.File.Exists(XLocalLocation) Then System.IO.File.Delete(XLocalLocation)

            'Downloading New Update.xml file (into update\, made here if missing)
            System.IO.Directory.CreateDirectory(AppLoca & "\update")
            ' The old manifest is deleted first because the two-argument DownloadFile does not
            ' overwrite an existing file. The folder is created first so that the destination
            ' directory exists.
            My.Computer.Network.DownloadFile(urlfile, XLocalLocation)

            varFileExist = True

            RaiseEvent onStartUpdate(2, "System: Connected To Update Server")
        Catch ex As Exception

            Request = Nothing

            varFileExist = False

            RaiseEvent onStartUpdate(2, "Could Not Connect To Update Server, Path May Not Exist, Error: " & ex.Message)

        End Try

        'If Update File Was Not Downloaded Then
        If Not varFileExist Then

            RaiseEvent onStartUpdate(2, "System: Proceed With Download Error!")

        Else

            RaiseEvent onStartUpdate(2, "System: Proceed With Download Complete...")

        End If

        ' The two events above only report the outcome; this test decides whether the manifest is
        ' parsed.
        If varFileExist = True Then
            'Initializing 
            Dim objCurFile As FileStream = Nothing

            'Requesting The Update File
            Dim MyXmlFileUpdate As String

            'Establishing Connection To MyXml File
            objCurFile = New FileStream(XLocalLocation, FileMode.Open, FileAccess.Read)

            Dim doc As New System.Xml.XmlDataDocument
            doc.XmlResolver = Nothing
            ' XmlResolver is Nothing, so no external DTD or entity is fetched. The reads that
            ' follow assume the first <Update> element has at least four children: child 1 holds
            ' the version text, child 2 the base URL for the files, and child 3 a " | "-separated
            ' file list. These reads sit outside the Try, so a manifest without them throws out of
            ' the method.
            doc.Load(objCurFile)

            'Reading XML File
            Dim xmlnode As System.Xml.XmlNodeList = doc.GetElementsByTagName("Update")

            'Reading Server Version
            Dim ServerVer As String = xmlnode(0).ChildNodes.Item(1).InnerText.Trim

            'Searchin For New MyXml File
            MyXmlFileUpdate = xmlnode(0).ChildNodes.Item(2).InnerText.Trim

            'Update Information
            Dim mUpdateInfo As String = xmlnode(0).ChildNodes.Item(3).InnerText.Trim

            'Closing File
            objCurFile.Close()

            ' Covers the version parse as well. If VersionOf finds no usable number, its exception
            ' lands here and is reported as "Could Not Download Update".
            Try
                'Searching For Possibly New Updates
                RaiseEvent onStartUpdate(2, "Searching For Updates")

                'Comparing Versions

                Select Case VersionOf(ServerVer).CompareTo(VersionOf(AppVer))

                    ' CompareTo returns zero, negative or positive. For example, server "2.1"
                    ' against local "2.1.0" is negative, because Version treats the missing build
                    ' part as -1.
                    Case 0

                        'Alerting The User
                        RaiseEvent onStartUpdate(2, "Server Version Is Equal Newer Local Version.")

                    Case Is < 0

                        RaiseEvent onStartUpdate(2, "Server Version Is Not Newer Local Version.")

                    ' Only a strictly newer server version asks the user. Equal or older versions
                    ' just report and fall through to the end of the method.
                    Case Is > 0

                        'Alerting The User
                        Dim result = MsgBox("ALVODOR Dictionary " & ServerVer & " New Version Available Update now?", vbOKCancel, "Update Pro")

                        If result = MsgBoxResult.Ok Then
                            ' The user should be informed why
                            ' the new version is available here

                            Try
                                'Alerting The User
                                RaiseEvent onStartUpdate(25, "Downloading Newer Version.")

                                'Creating Update Folder If One Does Not Exist
                                If Not System.IO.Directory.Exists(AppLoca & "\update") Then System.IO.Directory.CreateDirectory(AppLoca & "\update")

                                ' The separator is exactly space, bar, space. "a.dat | b.dat"
                                ' gives two names, while "a.dat|b.dat" stays one name.
                                Dim mList() As String = Split(mUpdateInfo, " | ", -1, CompareMethod.Text)

                                Dim i As Short

                                ' The Short counter limits the list to 32767 entries.
                                For i = 0 To UBound(mList) Step 1

                                    ' ResolveUnder throws for a name that would escape the update
                                    ' folder. The Catch below then ends the whole download and
                                    ' SubGetNewUpdate is not called.
                                    Dim mTarget As String = ResolveUnder(AppLoca & "\update", mList(i))

                                    'Deleting Old Update File
                                    If System.IO.File.Exists(mTarget) Then System.IO.File.Delete(mTarget)

                                    'Downloading New MyXml Update

                                    RaiseEvent onStartUpdate(25, mList(i) & " step 1")
                                    ' The URL is built by plain concatenation, so the base URL
                                    ' needs its trailing slash: ".../files/" plus "a.dat" gives
                                    ' ".../files/a.dat".
                                    My.Computer.Network.DownloadFile(MyXmlFileUpdate & mList(i), mTarget)

                                Next

                                'Requesting The Update File
                                Dim objCurFile1 As FileStream = Nothing

                                'Establishing Connection To MyXml File
                                objCurFile1 = New FileStream(XLocalLocation, FileMode.Open, FileAccess.Read)

                                Dim doc1 As New System.Xml.XmlDataDocument
                                doc1.XmlResolver = Nothing
                                ' The same local manifest is read again, this time for its
                                ' <Release> elements. Each one holds the source URL as child 0, a
                                ' directory as child 1, the download names as child 2 and the
                                ' install names as child 3.
                                doc1.Load(objCurFile1)

                                'Reading XML File
                                Dim xmlnode1 As System.Xml.XmlNodeList = doc1.GetElementsByTagName("Release")

                                'Downloading Updated Files
                                RaiseEvent onStartUpdate(25, xmlnode1.Count & " total file updating...")

                                ' With no <Release> elements the total is -1 and the loop below
                                ' does not run.
                                Dim total As Integer = xmlnode1.Count - 1
                                Dim i1 As Integer = 0

                                'Downloading Updates

                                Dim mUpdateURL As String = ""
                                Dim mUpdateDir As String = ""
                                Dim mUpdateList As String = ""
                                Dim mUpdateFiles As String = ""


                                For i1 = 0 To total
                                    ' Progress text such as "step 2.0" numbers the release being
                                    ' fetched.
                                    RaiseEvent onStartUpdate(25, "step 2." & i1)
                                    mUpdateURL = xmlnode1(i1).ChildNodes.Item(0).InnerText.Trim
                                    mUpdateDir = xmlnode1(i1).ChildNodes.Item(1).InnerText.Trim
                                    mUpdateList = xmlnode1(i1).ChildNodes.Item(2).InnerText.Trim
                                    mUpdateFiles = xmlnode1(i1).ChildNodes.Item(3).InnerText.Trim

                                    Dim mList1() As String = Split(mUpdateList, " | ", -1, CompareMethod.Text)
                                    Dim e As Short

                                    For e = 0 To UBound(mList1) Step 1
                                        ' Files from every release go flat into the same update
                                        ' folder, so two releases that list the same name
                                        ' overwrite one another.
                                        Dim mTarget1 As String = ResolveUnder(AppLoca & "\update", mList1(e))
                                        'Deleting Old Update File
                                        If System.IO.File.Exists(mTarget1) Then System.IO.File.Delete(mTarget1)
                                        'Downloading New MyXml Update

                                        RaiseEvent onStartUpdate(25, mList1(e) & " step 2" & i1)

                                        Try
                                            ' Each file comes from its own release's URL plus the
                                            ' listed name.
                                            My.Computer.Network.DownloadFile(mUpdateURL & mList1(e), mTarget1)

                                        Catch ex As Exception

                                            RaiseEvent onStartUpdate(25, "Error : " & ex.Message)
                                            'An incomplete file set is not installed
                                            objCurFile1.Close()
                                            ' Rethrowing leaves this loop and jumps to the Catch
                                            ' below, so a partial download never reaches
                                            ' SubGetNewUpdate and the updater is not started.
                                            Throw

                                        End Try

                                    Next

                                Next

                                ' Reached only when every file in every release downloaded.
                                objCurFile1.Close()

                                RaiseEvent onStartUpdate(25, "System: Download Complete.")

                                ' Hands over the manifest path and the updater executable beside
                                ' the application. AppExeName goes in as the AppName parameter,
                                ' which SubGetNewUpdate uses as a message box title.
                                SubGetNewUpdate(XLocalLocation, AppLoca & "\Wdicup.exe", AppExeName, AppVer)

                            Catch ex As Exception

                                ' Any failure in the download phase, including an unreadable
                                ' manifest, ends here without starting the updater.
                                RaiseEvent onStartUpdate(25, "Could Not Download Update")

                            End Try

                        Else

                            ' The user should be informed the application will
                            ' continue but they will not receive the update

                            If System.IO.File.Exists(XLocalLocation) Then System.IO.File.Delete(XLocalLocation)

                            ' After Cancel the manifest is removed, so a later SubRunUpdate takes
                            ' its missing-manifest branch instead of installing.
                            Return

                        End If

                End Select

            Catch ex As Exception

                ' Reached when a version string cannot be parsed.
                RaiseEvent onStartUpdate(25, "Could Not Download Update")

            End Try


        End If

    End Sub

    ''' <summary>
    ''' Installs a download that SubUpdate left behind. It ends the running application, copies each
    ''' file from the update folder to its place under AppLoca, removes the update folder and
    ''' restarts the application. Without a manifest it offers to download one instead.
    ''' </summary>
    Public Sub SubRunUpdate(ByVal AppLoca As String, ByVal AppName As String, ByVal AppExeName As String)

        'Determining Each Path
        XLocalLocation = AppLoca & "\update\Update.xml"

        ' The manifest's presence alone decides between installing and offering a download.
        Dim varFileExist1 As Boolean = File.Exists(XLocalLocation)

        ' Used only at the end to restart the application.
        Dim AppExeLoca As String = IO.Path.Combine(AppLoca, AppExeName & ".exe")

        If varFileExist1 = True Then

            'Alerting User
            RaiseEvent onStartUpdate(0, "Start Update")

            'Terminating the running program
            Dim AppProcesses() As Process

            'Under Mono a program runs as "mono Name.exe": look for it in the command line
            AppProcesses = Process.GetProcesses.Where(Function(p)
                                                          Try
                                                              ' AndAlso binds tighter than OrElse, so a process
                                                              ' matches on its own name, or when its name starts
                                                              ' with "mono" and its Linux /proc command line
                                                              ' contains "Name.exe". Where /proc cannot be read,
                                                              ' the Catch returns False.
                                                              Return p.ProcessName = AppExeName OrElse p.ProcessName.StartsWith("mono") AndAlso File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains(AppExeName & ".exe")
                                                          Catch ex As Exception
                                                              ' Also covers a process that ended between listing
                                                              ' and inspection.
                                                              Return False 'it has ended meanwhile
                                                          End Try
                                                      End Function).ToArray

            Dim AppProcess As Process

            'Closing each of its processes
            For Each AppProcess In AppProcesses

                'Alerting User
                RaiseEvent onStartUpdate(2, "Terminate " & AppProcess.ProcessName)

                ' Ending these processes releases their files before copying. Kill is not wrapped,
                ' so a process that cannot be ended stops the method before any file is copied.
                AppProcess.Kill()

            Next

            Dim objCurFile As FileStream = Nothing

            Dim xmlnode1 As System.Xml.XmlNodeList

            'Establishing Connection To MyXml File
            objCurFile = New FileStream(XLocalLocation, FileMode.Open, FileAccess.Read)

            Dim doc As New System.Xml.XmlDataDocument
            doc.XmlResolver = Nothing
            ' Same loading as in SubUpdate, but this method reads only the <Release> elements.
            doc.Load(objCurFile)

            'Reading XML File
            xmlnode1 = doc.GetElementsByTagName("Release")

            'Alerting The User
            RaiseEvent onStartUpdate(5, "Found New " & xmlnode1.Count & " updates")

            'Getting Data
            Dim total As Integer = xmlnode1.Count - 1
            Dim i As Integer = 0
            Dim mUpdateURL As String = ""
            Dim mUpdateDir As String = ""
            Dim mUpdateList As String = ""
            Dim mUpdateFiles As String = ""

            ' Releases are applied in document order, so a later release's file replaces an
            ' earlier one's at the same destination.
            For i = 0 To total

                mUpdateURL = xmlnode1(i).ChildNodes.Item(0).InnerText.Trim
                mUpdateDir = xmlnode1(i).ChildNodes.Item(1).InnerText.Trim
                mUpdateList = xmlnode1(i).ChildNodes.Item(2).InnerText.Trim
                mUpdateFiles = xmlnode1(i).ChildNodes.Item(3).InnerText.Trim

                Dim mListFiles() As String = Split(mUpdateList, " | ", -1, CompareMethod.Text)
                ' The two lists pair up by position: download name e is copied to install name e.
                ' For example, "a.dat | b.dat" with "data\a.dat | b.dat" puts update\a.dat at
                ' AppLoca\data\a.dat. The install list needs at least as many entries, because
                ' mFiles(e) is read below before the Try.
                Dim mFiles() As String = Split(mUpdateFiles, " | ", -1, CompareMethod.Text)


                ' The Int16 counter limits each list to 32767 entries.
                For e As Int16 = 0 To UBound(mListFiles) Step 1


                    RaiseEvent onStartUpdate(50, "\" & mFiles(e))

                    Dim getPathLocation As String

                    Try
                        Dim mSource As String = ResolveUnder(AppLoca & "\update", mListFiles(e))
                        ' Both paths are checked to stay inside their folder. A name with ".."
                        ' that escapes throws and is reported by the Catch below for that file
                        ' only.
                        Dim mTarget As String = ResolveUnder(AppLoca, mFiles(e))

                        ' Creates the parent folder so that nested destinations such as data\a.dat
                        ' can be written.
                        getPathLocation = Directory.GetParent(mTarget).ToString
                        If Not System.IO.Directory.Exists(getPathLocation) Then System.IO.Directory.CreateDirectory(getPathLocation)

                        ' The target is deleted only when a source exists. A missing source leaves
                        ' the old file in place, and File.Copy then throws into the Catch.
                        If System.IO.File.Exists(mSource) Then System.IO.File.Delete(mTarget)


                        System.IO.File.Copy(mSource, mTarget, True)

                        ' Pause between copies, matching the one after the completion message.
                        System.Threading.Thread.Sleep(200)

                    Catch ex As Exception

                        ' Copy errors are reported and the loop moves on, unlike the download
                        ' phase, which stops at the first error.
                        RaiseEvent onStartUpdate(25, "Error : " & ex.Message)

                    End Try

                Next

            Next

            'Closing File
            objCurFile.Close()

            'Alerting The User
            RaiseEvent onStartUpdate(100, " Update Complete")

            System.Threading.Thread.Sleep(200)

            ' The manifest is deleted first. If that fails the method returns before the restart
            ' and onCompleteUpdate. A failure removing the folder is ignored.
            Try
                'Delete the update file
                System.IO.File.Delete(XLocalLocation)

                Try
                    ' Recursive, so every downloaded file goes with the folder.
                    System.IO.Directory.Delete(AppLoca & "\update", True)

                Catch ex As Exception

                End Try

            Catch ex As Exception
                Return

            End Try

            ' Restarts the application only if its executable exists after the copy.
            If System.IO.File.Exists(AppExeLoca) Then
                Try
                    System.Diagnostics.Process.Start(AppExeLoca)
                Catch ex As Exception

                    RaiseEvent onStartUpdate(25, "Error : " & ex.Message)

                End Try
            End If

            ' Raised even when some copies or the restart failed; only the early return above
            ' skips it.
            RaiseEvent onCompleteUpdate(True)
        Else
            ' No manifest to install from, so the user is asked whether to fetch one.
            Dim result = MsgBox("ALVODOR Dictionary Some component missing, Download now?", vbOKCancel, "Update Pro")

            If result = MsgBoxResult.Ok Then

                ' The user should be informed why
                ' the new version is available here

                RaiseEvent onStartUpdate(8, "Main component find")

                ' This branch writes the manifest to AppLoca\Update.xml, outside the update
                ' folder, and only downloads it. Nothing is installed here.
                XLocalLocation = AppLoca & "\Update.xml"

                varFileExist = False

                'Connecting To The Server
                Dim Request As WebRequest
                ' Depends on urlfile from an earlier call on this instance, and sits outside the
                ' Try.
                Dim myUri As New Uri(urlfile)

                'web page request
                Request = WebRequest.Create(myUri)
                Dim Response As WebResponse = Nothing

                Try

                    Response = Request.GetResponse
                    '' nothing went wrong, we received a response

                    ' The Response Is Complete

                    Response.Close()
                    Request = Nothing

                    ' This branch does not delete an existing file at the destination first.
                    My.Computer.Network.DownloadFile(urlfile, XLocalLocation)

                    varFileExist = True

                    RaiseEvent onStartUpdate(8, "Connected To Update Server")
                Catch ex As Exception

                    Request = Nothing
                    varFileExist = False

                    RaiseEvent onStartUpdate(8, "Could Not Connect To Update Server")

                End Try


            Else

                ' Cancel leaves everything as it was.
                Return

            End If


        End If


    End Sub

    ''' <summary>
    ''' Reads a local manifest. When the server version is newer, it tells the user and starts the
    ''' updater executable with urlfile as its command-line argument. When the manifest is missing,
    ''' it falls back to SubUpdate, with the updater's folder as the application folder. That call
    ''' can come back here once the manifest exists.
    ''' </summary>
    Public Sub SubGetNewUpdate(ByVal UpdXmlFile As String, ByVal UpdaterExe As String, ByVal AppName As String, ByVal AppVer As String)

        RaiseEvent onStartUpdate(0, "Connect To Update Server")
        'Initializing 

        varFileExist = File.Exists(UpdXmlFile)

        ' Existence of the local manifest picks between parsing it and running the full SubUpdate
        ' download.
        If varFileExist = True Then

            RaiseEvent onStartUpdate(0, "Recive Update...")

            Dim objCurFile As FileStream = Nothing

            'Requesting The Update File
            Dim MyXmlFileUpdate As String

            'Establishing Connection To MyXml File
            objCurFile = New FileStream(UpdXmlFile, FileMode.Open, FileAccess.Read)

            Dim doc As New System.Xml.XmlDataDocument
            doc.XmlResolver = Nothing
            ' Same layout as in SubUpdate: child 1 holds the version, and these reads are outside
            ' the Try.
            doc.Load(objCurFile)

            'Reading XML File
            Dim xmlnode As System.Xml.XmlNodeList = doc.GetElementsByTagName("Update")

            'Reading Server Version
            Dim ServerVer As String = xmlnode(0).ChildNodes.Item(1).InnerText.Trim

            'Searchin For New MyXml File
            MyXmlFileUpdate = xmlnode(0).ChildNodes.Item(2).InnerText.Trim

            'Update Information
            Dim mUpdateInfo As String = xmlnode(0).ChildNodes.Item(3).InnerText.Trim

            'Closing File
            objCurFile.Close()

            ' A version string VersionOf cannot parse is reported by this Catch.
            Try
                'Searching For Possibly New Updates
                RaiseEvent onStartUpdate(15, "Searching For Updates")

                'Comparing Versions

                Select Case VersionOf(ServerVer).CompareTo(VersionOf(AppVer))

                    Case 0

                        'Alerting The User
                        RaiseEvent onStartUpdate(25, "Server Version Is Equal Newer Local Version.")

                    Case Is < 0

                        'Alerting The User
                        RaiseEvent onStartUpdate(25, "Server Version Is Not Newer Local Version.")

                    ' Only a strictly newer version starts the updater. Equal or older versions
                    ' end after their message.
                    Case Is > 0

                        'Alerting The User
                        RaiseEvent onStartUpdate(25, "New Version found, need restart applicaton.")

                        ' Informational only: the updater starts whatever the user clicks.
                        MsgBox("System: New Version found, need restart applicaton.", MsgBoxStyle.Information, AppName)

                        'checking if file exists
                        If System.IO.File.Exists(UpdaterExe) Then


                            Try
                                ' The updater receives the manifest URL as its only argument. If
                                ' the executable is missing, nothing is started and no message is
                                ' raised.
                                System.Diagnostics.Process.Start(UpdaterExe, urlfile)
                            Catch ex As Exception

                                RaiseEvent onStartUpdate(25, "Error : " & ex.Message)

                            End Try

                        End If

                End Select

            Catch ex As Exception

                'Alerting The User
                RaiseEvent onStartUpdate(25, "Could Not Complete Updates, Error : " & ex.Message)

            End Try

        Else

            Try

                'Alerting The User
                RaiseEvent onStartUpdate(25, "try Find main update file...")

                Dim getPathLocation As String

                ' The updater's folder stands in as the application folder for SubUpdate.
                getPathLocation = Directory.GetParent(UpdaterExe).ToString

                ' Errors from SubUpdate, including an invalid urlfile, are caught here.
                SubUpdate(urlfile, getPathLocation, AppName, AppVer)

            Catch ex As Exception

                RaiseEvent onStartUpdate(25, "Main update file Server Error!")

            End Try
        End If

    End Sub

    'Versions compare by number, part by part ("Build. 1.0.10.0" is newer than "Build. 1.0.9.0")
    Private Shared Function VersionOf(ByVal text As String) As Version
        Return New Version(System.Text.RegularExpressions.Regex.Match(text, "\d+(\.\d+)+").Value)
    End Function

    Private Shared Function ResolveUnder(ByVal baseDir As String, ByVal name As String) As String
        Dim root As String = Path.GetFullPath(baseDir & "\")
        If Not root.EndsWith(Path.DirectorySeparatorChar.ToString()) Then root &= Path.DirectorySeparatorChar
        Dim full As String = Path.GetFullPath(baseDir & "\" & name)
        ' Compared without regard to case, so a difference only in letter case still counts as
        ' inside.
        If Not full.StartsWith(root, StringComparison.OrdinalIgnoreCase) Then
            Throw New IOException("Path leaves the target folder: " & name)
        End If
        Return full
    End Function

    ''' <summary>
    ''' Check-only variant: it downloads the manifest to AppLoca\Update.xml, compares versions and
    ''' returns True only when the server version is strictly newer. It downloads no files and
    ''' starts nothing, and returns False on any failure it catches.
    ''' </summary>
    Public Function SubGetNewUpdatePop(ByVal UpdXmlURL As String, ByVal AppLoca As String, ByVal AppVer As String) As Boolean

        'Determining each file path
        XLocalLocation = AppLoca & "\Update.xml"

        ' Reset before the attempt; urlfile is stored for later SubRunUpdate or SubGetNewUpdate
        ' calls.
        varFileExist = False
        urlfile = UpdXmlURL

        'Connecting To The Server
        Dim Request As WebRequest
        ' Built before the Try, so a malformed URL throws to the caller instead of returning
        ' False.
        Dim myUri As New Uri(urlfile)

        'web page request
        Request = WebRequest.Create(myUri)
        Dim Response As WebResponse = Nothing

        Try

            ' Reachability probe. Its failure returns False at the end of the method through
            ' varFileExist.
            Response = Request.GetResponse

            '' nothing went wrong, we received a response

            ' The Response Is Complete

            Response.Close()
            Request = Nothing

            '' Delete the old Update.xml file
            If System.IO.File.Exists(XLocalLocation) Then System.IO.File.Delete(XLocalLocation)

            ' The earlier delete is needed because this DownloadFile overload does not overwrite
            ' an existing file.
            My.Computer.Network.DownloadFile(urlfile, XLocalLocation)

            varFileExist = True

            'Alerting User
            RaiseEvent onStartUpdate(8, "Connected To Update Server")

        Catch ex As Exception

            Request = Nothing
            varFileExist = False

            'Alerting User
            RaiseEvent onStartUpdate(8, "Could Not Connect To Update Server")

        End Try

        If varFileExist = True Then

            Dim objCurFile As FileStream = Nothing

            'Requesting The Update File
            Dim MyXmlFileUpdate As String

            'Establishing Connection To MyXml File
            objCurFile = New FileStream(XLocalLocation, FileMode.Open, FileAccess.Read)

            Dim doc As New System.Xml.XmlDataDocument
            doc.XmlResolver = Nothing
            ' Manifest reads sit outside the Try, so a manifest without an <Update> element or its
            ' children throws to the caller rather than returning False.
            doc.Load(objCurFile)

            'Reading XML File
            Dim xmlnode As System.Xml.XmlNodeList = doc.GetElementsByTagName("Update")

            'Reading Server Version
            Dim ServerVer As String = xmlnode(0).ChildNodes.Item(1).InnerText.Trim

            'Searchin For New MyXml File
            MyXmlFileUpdate = xmlnode(0).ChildNodes.Item(2).InnerText.Trim

            'Update Information
            Dim mUpdateInfo As String = xmlnode(0).ChildNodes.Item(3).InnerText.Trim

            'Closing File
            objCurFile.Close()

            ' Covers version parsing, so unparsable version text returns False.
            Try
                'Searching For Possibly New Updates
                RaiseEvent onStartUpdate(15, "Searching For Updates")

                'Comparing Versions

                Select Case VersionOf(ServerVer).CompareTo(VersionOf(AppVer))

                    Case 0

                        'Alerting The User
                        RaiseEvent onStartUpdate(25, "Server Version Is Equal Newer Local Version.")
                        ' Equal versions count as no update.
                        Return False
                    Case Is < 0

                        'Alerting The User
                        RaiseEvent onStartUpdate(25, "Server Version Is Not Newer Local Version.")
                        Return False
                    Case Is > 0

                        'Alerting The User
                        RaiseEvent onStartUpdate(25, "New Version found, need restart applicaton.")
                        ' The only path that returns True.
                        Return True

                End Select

            Catch ex As Exception

                'Alerting The User
                RaiseEvent onStartUpdate(25, "Could Not Complete Updates, Error : " & ex.Message)
                ' A version string that cannot be parsed lands here.
                Return False

            End Try

        Else

            ' No manifest could be downloaded.
            Return False

        End If

    End Function

End Class
