' Stand-in for Windows' speech API (SAPI 5, the "SpeechLib" interop library), which does not
' exist off Windows. Only what the engine calls is here; speech is handed on to espeak-ng.
Namespace SpeechLib

    Public Enum SpeechVoiceSpeakFlags
        SVSFDefault = 0
        SVSFlagsAsync = 1
        SVSFPurgeBeforeSpeak = 2
    End Enum

    Public Enum SpeechVoiceEvents
        SVEStartInputStream = 2
        SVEEndInputStream = 4
        SVEWordBoundary = 32
    End Enum

    Public Enum SpeechDataKeyLocation
        SDKLDefaultLocation = 0
    End Enum

    Public Enum SpeechAudioFormatType
        SAFT8kHz8BitMono = 4
        SAFT8kHz8BitStereo = 5
        SAFT8kHz16BitMono = 6
        SAFT8kHz16BitStereo = 7
        SAFT11kHz8BitMono = 8
        SAFT11kHz8BitStereo = 9
        SAFT11kHz16BitMono = 10
        SAFT11kHz16BitStereo = 11
        SAFT12kHz8BitMono = 12
        SAFT12kHz8BitStereo = 13
        SAFT12kHz16BitMono = 14
        SAFT12kHz16BitStereo = 15
        SAFT16kHz8BitMono = 16
        SAFT16kHz8BitStereo = 17
        SAFT16kHz16BitMono = 18
        SAFT16kHz16BitStereo = 19
        SAFT22kHz8BitMono = 20
        SAFT22kHz8BitStereo = 21
        SAFT22kHz16BitMono = 22
        SAFT22kHz16BitStereo = 23
        SAFT24kHz8BitMono = 24
        SAFT24kHz8BitStereo = 25
        SAFT24kHz16BitMono = 26
        SAFT24kHz16BitStereo = 27
        SAFT32kHz8BitMono = 28
        SAFT32kHz8BitStereo = 29
        SAFT32kHz16BitMono = 30
        SAFT32kHz16BitStereo = 31
        SAFT44kHz8BitMono = 32
        SAFT44kHz8BitStereo = 33
        SAFT44kHz16BitMono = 34
        SAFT44kHz16BitStereo = 35
        SAFT48kHz8BitMono = 36
        SAFT48kHz8BitStereo = 37
        SAFT48kHz16BitMono = 38
        SAFT48kHz16BitStereo = 39
    End Enum

    Public Interface ISpeechObjectToken
        Function GetDescription(Optional ByVal Locale As Integer = 0) As String
    End Interface

    Public Interface ISpeechDataKey
        Function GetStringValue(ByVal ValueName As String) As String
    End Interface

    Public Class SpObjectTokenCategory
        ''' <summary>
        ''' SAPI's SetId selects a token category; this stub always throws NotSupportedException, as
        ''' GetDataKey does.
        ''' </summary>
        Public Sub SetId(ByVal Id As String, Optional ByVal CreateIfNotExist As Boolean = False)
            Throw New NotSupportedException("no SAPI token categories here")
        End Sub
        Public Function GetDataKey(Optional ByVal Location As SpeechDataKeyLocation = SpeechDataKeyLocation.SDKLDefaultLocation) As ISpeechDataKey
            Throw New NotSupportedException("no SAPI token categories here")
        End Function
    End Class

    Public Class SpObjectTokenCategoryClass
        Inherits SpObjectTokenCategory
    End Class

    ' A voice or an audio output: Name is what GetDescription gives, Id what espeak-ng's -v takes.
    Public Class SpObjectToken
        Implements ISpeechObjectToken
        Public Name, Id As String
        Public Function GetDescription(Optional ByVal Locale As Integer = 0) As String Implements ISpeechObjectToken.GetDescription
            Return Name
        End Function
    End Class

    Public Class SpAudioFormat
        Public Property Type As SpeechAudioFormatType = SpeechAudioFormatType.SAFT22kHz16BitMono
    End Class

    ' The default audio device.
    Public Class SpMMAudioOut
        Public Property Format As New SpAudioFormat
    End Class

    ' A WAV file to speak into; espeak-ng writes its own format (22 kHz 16-bit mono), Format.Type is kept only.
    <ProgId("SAPI.SpFileStream")>
    Public Class SpFileStream
        Public Property Format As New SpAudioFormat
        Public FileName As String
        ''' <summary>
        ''' FileMode and DoEvents are ignored and no file is opened here, unlike SAPI; the name is
        ''' only kept for Speak's -w option.
        ''' </summary>
        Public Sub Open(ByVal FileName As String, Optional ByVal FileMode As Integer = 0, Optional ByVal DoEvents As Boolean = False)
            Me.FileName = FileName
        End Sub
        Public Sub Close()
        End Sub
    End Class

    <ProgId("SAPI.SpVoice")>
    Public Class SpVoice
        Public Event StartStream(ByVal StreamNumber As Integer, ByVal StreamPosition As Object)
        Public Event EndStream(ByVal StreamNumber As Integer, ByVal StreamPosition As Object)
        Public Event Word(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal CharacterPosition As Integer, ByVal Length As Integer)
        Public Property Voice As ISpeechObjectToken
        Public Property Rate As Integer
        Public Property Volume As Integer = 100
        Public Property AudioOutput As Object
        Public Property AudioOutputStream As Object = New SpMMAudioOut
        Public Property AllowAudioOutputFormatChangesOnNextSet As Boolean = True
        Public Property AlertBoundary As SpeechVoiceEvents

        Private Shared Voices As List(Of ISpeechObjectToken), HasDevice As Boolean?
        Private Queue As New Object, Generation, Streams As Integer, Proc As Process

        Private Shared Function Run(ByVal Args As String, ByVal Input As String) As Process
            Dim p = Process.Start(New ProcessStartInfo("espeak-ng", Args) With {.UseShellExecute = False,
                .RedirectStandardInput = True, .RedirectStandardOutput = True, .RedirectStandardError = True})
            Dim b = System.Text.Encoding.UTF8.GetBytes(Input)
            p.StandardInput.BaseStream.Write(b, 0, b.Length)
            p.StandardInput.Close()
            Return p
        End Function

        ' espeak-ng's own voice list, read once per process. Its English voices come first, its preferred
        ' ones (priority 2) ahead, so that voice 0 reads English text as on an English Windows.
        Public Function GetVoices(Optional ByVal RequiredAttributes As String = "", Optional ByVal OptionalAttributes As String = "") As List(Of ISpeechObjectToken)
            ' Both attribute arguments are ignored, whereas SAPI filters voices by them; every
            ' espeak-ng voice is returned.
            If Voices Is Nothing Then
                Dim l As New List(Of ISpeechObjectToken)
                Dim rows = Run("--voices", "").StandardOutput.ReadToEnd.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Skip(1).Select(Function(line) line.Split({" "c}, StringSplitOptions.RemoveEmptyEntries))
                For Each f In rows.OrderBy(Function(r) If(r(1).StartsWith("en"), If(r(0) = "2", 0, 1), 2))
                    l.Add(New SpObjectToken With {.Name = f(3).Replace("_", " "), .Id = f(4)})
                Next
                Voices = l
            End If
            Return New List(Of ISpeechObjectToken)(Voices)
        End Function

        Public Function GetAudioOutputs(Optional ByVal RequiredAttributes As String = "", Optional ByVal OptionalAttributes As String = "") As List(Of ISpeechObjectToken)
            Return New List(Of ISpeechObjectToken) From {New SpObjectToken With {.Name = "Default audio device"}}
        End Function

        ' Speaks through espeak-ng (into a temporary WAV file when there is no audio device). An
        ' asynchronous call raises the events on the caller's SynchronizationContext when it has one.
        ' Word events follow espeak-ng's run, one word's time apart at the spoken rate (also without a
        ' device, where espeak-ng writes its file at once).
        Public Function Speak(ByVal Text As String, Optional ByVal Flags As SpeechVoiceSpeakFlags = SpeechVoiceSpeakFlags.SVSFDefault) As Integer
            Streams += 1
            Dim n = Streams, g = Generation, async = (Flags And SpeechVoiceSpeakFlags.SVSFlagsAsync) <> 0
            Dim ctx = If(async, SynchronizationContext.Current, Nothing)
            ' SAPI's Rate runs from -10 to 10; here it becomes espeak-ng words per minute, clamped
            ' to 80 to 450: Rate 0 gives 175, Rate 10 gives 525, cut to 450, and Rate -10 gives
            ' about 58, raised to 80.
            Dim wpm = CInt(Math.Min(450, Math.Max(80, 175 * 3 ^ (Rate / 10))))
            Dim args = String.Format("-s {0} -a {1} -b 1 --stdin", wpm, Math.Min(100, Math.Max(0, Volume)))
            If TypeOf Voice Is SpObjectToken Then args &= " -v " & CType(Voice, SpObjectToken).Id
            Dim work = Sub()
                           SyncLock Queue
                               If g <> Generation Then Return
                               If HasDevice Is Nothing Then HasDevice = Run("--stdin", " ").StandardError.ReadToEnd = ""
                               Dim fs = TryCast(AudioOutputStream, SpFileStream), tmp = ""
                               If fs IsNot Nothing AndAlso fs.FileName <> "" Then
                                   args &= " -w """ & fs.FileName & """"
                               ElseIf Not HasDevice.Value Then
                                   tmp = IO.Path.GetTempFileName()
                                   args &= " -w """ & tmp & """"
                               End If
                               Raise(ctx, g, Sub() RaiseEvent StartStream(n, 0))
                               Proc = Run(args, Text)
                               For Each m As Match In Regex.Matches(Text, "[\w\p{M}']+")
                                   Dim pos = m.Index, len = m.Length
                                   Raise(ctx, g, Sub() RaiseEvent Word(n, 0, pos, len))
                                   If tmp <> "" And g = Generation Then Thread.Sleep(60000 \ wpm) Else Proc.WaitForExit(60000 \ wpm)
                               Next
                               Proc.WaitForExit()
                               If tmp <> "" Then IO.File.Delete(tmp)
                               Raise(ctx, g, Sub() RaiseEvent EndStream(n, 0))
                           End SyncLock
                       End Sub
            If async Then ThreadPool.QueueUserWorkItem(Sub(o) work()) Else work()
            Return n
        End Function

        ' Raises an event unless Pause came first.
        Private Sub Raise(ByVal ctx As SynchronizationContext, ByVal g As Integer, ByVal e As Action)
            Dim r As SendOrPostCallback = Sub(o) If g = Generation Then e()
            If ctx Is Nothing Then r(Nothing) Else ctx.Post(r, Nothing)
        End Sub

        ' Stops the speech: espeak-ng is ended and nothing more is raised for what was queued so far.
        Public Sub Pause()
            ' Unlike SAPI, where Pause halts output until Resume, this ends the espeak-ng process
            ' and bumps Generation, so every event and queued Speak issued before it is dropped;
            ' this stub has no Resume.
            Generation += 1
            Try
                Proc.Kill()
            Catch
            End Try
        End Sub
    End Class

    Public Class SpVoiceClass
        Inherits SpVoice
    End Class

End Namespace
