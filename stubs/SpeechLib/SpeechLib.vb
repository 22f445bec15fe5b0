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

    Public Class SpVoice
        Public Event StartStream(ByVal StreamNumber As Integer, ByVal StreamPosition As Object)
        Public Event EndStream(ByVal StreamNumber As Integer, ByVal StreamPosition As Object)
        Public Event Word(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal CharacterPosition As Integer, ByVal Length As Integer)
        Public Property Voice As ISpeechObjectToken
        Public Property Rate As Integer
        Public Property Volume As Integer = 100
        Public Property AudioOutput As Object
        Public Property AudioOutputStream As Object
        Public Property AllowAudioOutputFormatChangesOnNextSet As Boolean = True
        Public Property AlertBoundary As SpeechVoiceEvents
        Public Function GetVoices(Optional ByVal RequiredAttributes As String = "", Optional ByVal OptionalAttributes As String = "") As Object
            Return Nothing
        End Function
        Public Function GetAudioOutputs(Optional ByVal RequiredAttributes As String = "", Optional ByVal OptionalAttributes As String = "") As Object
            Return Nothing
        End Function
        Public Function Speak(ByVal Text As String, Optional ByVal Flags As SpeechVoiceSpeakFlags = SpeechVoiceSpeakFlags.SVSFDefault) As Integer
            Return 0
        End Function
        Public Sub Pause()
        End Sub
    End Class

    Public Class SpVoiceClass
        Inherits SpVoice
    End Class

End Namespace
