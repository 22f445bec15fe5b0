' Wraps one SAPI SpVoice, held in a module field, for text-to-speech. LoadVoice must run first: it
' creates the voice, fills VoiceCB with voice descriptions in the order SAPI lists them, and
' selects the last one, so later index-based calls such as VoiceChangeBox line up with that list.
' SpeakBtn sets volume and rate, then queues text asynchronously and reports success as a Boolean.
' AudioOutputCB switches the output device and then reapplies a format through FormatCB_Click,
' which reads the list that AddItemToFmtCB builds. GetDirectory separately reads the SAPI SDK path
' from the registry and returns a samples folder under it.
Option Strict Off
Option Explicit On
Module mVoice

    ' Get System Color
    Public Declare Function GetSysColor Lib "user32" (ByVal index As Integer) As Integer
    ' The constant to pass to the GetSysColor API call
    Public Const COLOR_BTNFACE As Integer = 15
    ''' <summary>
    ''' Same value as COLOR_BTNFACE; either can be passed as the index to GetSysColor.
    ''' </summary>
    Public Const COLOR_3DFACE As Integer = 15

    Private WithEvents Voice As SpeechLib.SpVoice

    ''' <summary>
    ''' Name under which AddItemToFmtCB registers the 22 kHz 16-bit mono entry.
    ''' </summary>
    Private Const DefaultFmt As String = "SAFT22kHz16BitMono"
    Private Const NoAudioOutput As String = "No audio ouput object available"
    Private m_speakFlags As SpeechLib.SpeechVoiceSpeakFlags = SpeechLib.SpeechVoiceSpeakFlags.SVSFDefault
    Private m_bSpeaking As Boolean
    Private m_bPaused As Boolean
    Public VoiceCB As ArrayList
    Public FormatCB As ArrayList

    ''' <summary>
    ''' Keeps the last non-empty text handed to SpeakBtn.
    ''' </summary>
    Dim iMainTxtBox As String '@doc

    ' -----------------------------------------------------
    '   Load voices
    ' -----------------------------------------------------
    Public Sub LoadVoice()
        ' Every other member that touches Voice depends on this assignment having run.
        Voice = New SpeechLib.SpVoiceClass

        VoiceCB = New ArrayList()

        ' Entries in VoiceCB sit at the same positions as in GetVoices, so an index taken from
        ' VoiceCB can be passed straight to VoiceChangeBox.
        For Each voiceToken As SpeechLib.ISpeechObjectToken In Voice.GetVoices("", "")
            VoiceCB.Add(voiceToken.GetDescription(0))
        Next

        ' With no voices installed nothing is selected and the engine keeps its default. Otherwise
        ' Count - 1 picks the last token: with three voices, the one at index 2.
        If Voice.GetVoices("", "").Count > 0 Then
            Voice.Voice = Voice.GetVoices("", "").Item(Voice.GetVoices("", "").Count - 1) ' select the most recent engine
        End If
    End Sub

    ''' <summary>
    ''' Once the reference is dropped, any later call that uses Voice needs LoadVoice to run again.
    ''' </summary>
    Private Sub VoiceUnload()
        'clean up every object to prevent a mem leak
        Voice = Nothing
    End Sub

    Private Sub AudioOutputCB(ByVal AudioOutputCB As Integer)
        ' The index is a position in the list that GetAudioOutputs returns; after the device
        ' changes, the format is reapplied.
        Voice.AudioOutput = Voice.GetAudioOutputs("", "").Item(AudioOutputCB)
        Call FormatCB_Click()
    End Sub

    Private Sub FormatCB_Click()
        ' By default, anytime the Voice gets a format, if the format does not match
        ' the output device it will set to a format that does.  This is friendly, but in
        ' order to test the accuracy of the SaveToMemorys and SaveToFiles, we dont want
        ' this friendliness, so allowing format changes to occur has been turned off.
        Voice.AllowAudioOutputFormatChangesOnNextSet = False
        ' Reads the last entry of FormatCB; after AddItemToFmtCB that is SAFT48kHz16BitStereo, the
        ' 36th entry.
        Voice.AudioOutputStream.Format.Type = CType(FormatCB(FormatCB.Count - 1), SpeechLib.SpeechAudioFormatType)
        ' Assigning the stream back to the voice is what makes the edited format take effect.
        Voice.AudioOutputStream = Voice.AudioOutputStream
    End Sub

    Function SpeakBtn(ByVal MainTxtBox As String, ByVal nVolume As Integer, ByVal nRate As Integer) As Boolean
        Try
            ' Empty text leaves the result at its default of False without touching the voice.
            If MainTxtBox = "" Then Exit Try 'Make sure there is text to speak
            iMainTxtBox = MainTxtBox

            Voice.Volume = nVolume
            Voice.Rate = nRate

            ' The async flag makes the call return at once while speech goes on, so True means the
            ' text was queued, not that it was spoken. Any exception here or above is swallowed
            ' and the function returns False.
            Voice.Speak(MainTxtBox, SpeechLib.SpeechVoiceSpeakFlags.SVSFlagsAsync)
            SpeakBtn = True
        Catch ex As Exception
        End Try
    End Function

    Sub VoiceChangeBox(ByVal VoiceCB As Integer)
        ' Expects a position from VoiceCB, which matches the order of GetVoices.
        Voice.Voice = Voice.GetVoices("", "").Item(VoiceCB)
    End Sub

    Private Sub AddFmts(ByRef name As String, ByVal fmt As SpeechLib.SpeechAudioFormatType)
        Dim s As String
        s = CStr(FormatCB.Count)
        FormatCB.Add(name)
        ' With Option Strict Off the string index converts to the position just filled, so the
        ' enum value overwrites the name. When Count is 0, s is "0", the name goes in at 0 and is
        ' then replaced by fmt. Each slot therefore ends up holding a format type, which
        ' FormatCB_Click casts back.
        FormatCB.Item(s) = fmt  'fill in the fmt enum in the data portion of the item
    End Sub

    ''' <summary>
    ''' Adds 36 formats, rising by sample rate from 8 to 48 kHz. Within each rate 8-bit comes before
    ''' 16-bit and mono before stereo, so the default 22 kHz 16-bit mono lands at index 18.
    ''' </summary>
    Private Sub AddItemToFmtCB()

        Dim name As String

        name = "SAFT8kHz8BitMono"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT8kHz8BitMono)
        name = "SAFT8kHz8BitStereo"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT8kHz8BitStereo)
        name = "SAFT8kHz16BitMono"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT8kHz16BitMono)
        name = "SAFT8kHz16BitStereo"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT8kHz16BitStereo)
        name = "SAFT11kHz8BitMono"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT11kHz8BitMono)
        name = "SAFT11kHz8BitStereo"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT11kHz8BitStereo)
        name = "SAFT11kHz16BitMono"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT11kHz16BitMono)
        name = "SAFT11kHz16BitStereo"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT11kHz16BitStereo)
        name = "SAFT12kHz8BitMono"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT12kHz8BitMono)
        name = "SAFT12kHz8BitStereo"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT12kHz8BitStereo)
        name = "SAFT12kHz16BitMono"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT12kHz16BitMono)
        name = "SAFT12kHz16BitStereo"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT12kHz16BitStereo)
        name = "SAFT16kHz8BitMono"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT16kHz8BitMono)
        name = "SAFT16kHz8BitStereo"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT16kHz8BitStereo)
        name = "SAFT16kHz16BitMono"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT16kHz16BitMono)
        name = "SAFT16kHz16BitStereo"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT16kHz16BitStereo)
        name = "SAFT22kHz8BitMono"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT22kHz8BitMono)
        name = "SAFT22kHz8BitStereo"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT22kHz8BitStereo)
        name = DefaultFmt 'this is the Microsoft recommended default
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT22kHz16BitMono)
        name = "SAFT22kHz16BitStereo"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT22kHz16BitStereo)
        name = "SAFT24kHz8BitMono"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT24kHz8BitMono)
        name = "SAFT24kHz8BitStereo"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT24kHz8BitStereo)
        name = "SAFT24kHz16BitMono"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT24kHz16BitMono)
        name = "SAFT24kHz16BitStereo"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT24kHz16BitStereo)
        name = "SAFT32kHz8BitMono"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT32kHz8BitMono)
        name = "SAFT32kHz8BitStereo"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT32kHz8BitStereo)
        name = "SAFT32kHz16BitMono"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT32kHz16BitMono)
        name = "SAFT32kHz16BitStereo"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT32kHz16BitStereo)
        name = "SAFT44kHz8BitMono"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT44kHz8BitMono)
        name = "SAFT44kHz8BitStereo"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT44kHz8BitStereo)
        name = "SAFT44kHz16BitMono"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT44kHz16BitMono)
        name = "SAFT44kHz16BitStereo"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT44kHz16BitStereo)
        name = "SAFT48kHz8BitMono"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT48kHz8BitMono)
        name = "SAFT48kHz8BitStereo"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT48kHz8BitStereo)
        name = "SAFT48kHz16BitMono"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT48kHz16BitMono)
        name = "SAFT48kHz16BitStereo"
        AddFmts(name, SpeechLib.SpeechAudioFormatType.SAFT48kHz16BitStereo)

    End Sub

    ''' <summary>
    ''' A zero cond clears flag from base, and any other value sets it. With base 3 and flag 2, cond
    ''' 0 gives 1 and cond 1 gives 3.
    ''' </summary>
    Private Function SetOrClearFlag(ByVal cond As Long, ByVal base As Long, ByVal flag As Long) As Long
        If cond = FALSE Then
            SetOrClearFlag = base And Not flag
        Else
            SetOrClearFlag = base Or flag
        End If
    End Function

    Function GetDirectory() As String

        ' Any error jumps straight to the label below and skips the remaining steps.
        On Error GoTo _made_it_easy
        Dim Category As SpeechLib.SpObjectTokenCategory
        Dim catstring As String
        Dim objdir As SpeechLib.ISpeechDataKey
        Dim fulldir As String
        'first get the string of the object tokens
        Category = New SpeechLib.SpObjectTokenCategoryClass()
        ' The category id is the HKEY_LOCAL_MACHINE root name followed by the Speech key path.
        catstring = My.Computer.Registry.LocalMachine.Name & "\SOFTWARE\Microsoft\Speech"
        Category.SetId(catstring)
        'now get the key that holds the path
        objdir = Category.GetDataKey(SpeechLib.SpeechDataKeyLocation.SDKLDefaultLocation)
        'and the path that the SAPI
        'is using
        fulldir = objdir.GetStringValue("SDKPath")
        ' The suffix is appended with no separator inserted, so the result depends on how SDKPath
        ' ends.
        fulldir = fulldir & "samples\common"
_made_it_easy:
        ' Every failure, whether in SetId, GetDataKey or a missing SDKPath, is reported the same
        ' way, as an empty string.
        If Err.Number Then fulldir = ""
        ' On success, execution falls through the label with Err.Number at 0, so the full path is
        ' returned.
        GetDirectory = fulldir

    End Function

End Module
