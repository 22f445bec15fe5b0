''' <summary>
''' Reads text aloud through SAPI's SpVoice and exports it to WAV files. LoadVoice, called by
''' LoadVoiceList or LoadVoiceListCMB, must run first: it fills VoiceCB with voice descriptions,
''' whose positions are the indices that SelectVoice and SetVoiceList use. ReadEnglish hands text to
''' SpeakBtn, which builds a fresh voice for each reading and speaks asynchronously; the voice's
''' stream and word events are passed on as onSpeechStart, onSpeechWord and onSpeechStop. Stopping
''' is deferred: StopReading only sets the ineedstop flag, and the next word event pauses the voice
''' and releases it.
''' </summary>
Public Class EnglishReader
    Public Event onSpeechWord(ByRef nCount As Integer, ByVal nWords As Integer)
    Public Event onSpeechStop()
    Public Event onSpeechStart()
    Public m_bSpeaking, m_bPaused As Boolean
    Public VoiceCB, FormatCB As ArrayList
    Public iMainTxtBox As String
    Public SelectVoice As Integer = 0
    ''' <summary>
    ''' Deferred stop request read by Voice_Word; EndStream also sets it, and ReadEnglish clears it
    ''' before each new reading.
    ''' </summary>
    Public ineedstop As Boolean = False
    Public WithEvents Voice As New SpeechLib.SpVoice
    Private Sub Voice_EndStream(ByVal StreamNumber As Integer, ByVal StreamPosition As Object) Handles Voice.EndStream
        ineedstop = True
        m_bSpeaking = False
        RaiseEvent onSpeechStop()
    End Sub


    Private Sub Voice_StartStream(ByVal StreamNumber As Integer, ByVal StreamPosition As Object) Handles Voice.StartStream
        RaiseEvent onSpeechStart()
    End Sub

    Private Sub Voice_Word(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal CharacterPosition As Integer, ByVal Length As Integer) Handles Voice.Word
        ' Because Voice is declared WithEvents, setting it to Nothing also detaches these handlers
        ' from the voice being dropped.
        If ineedstop = True Then
            Voice.Pause()
            Voice = Nothing
            ineedstop = False
        Else
            ' CharacterPosition and Length locate the word being spoken within the text given to
            ' Speak.
            RaiseEvent onSpeechWord(CharacterPosition, Length)
        End If
    End Sub
    Public ispVol As Integer
    Public ispRate As Integer
    Public Sub LoadVoice()
        Voice = New SpeechLib.SpVoiceClass
        Dim _voicedesc As SpeechLib.ISpeechObjectToken
        VoiceCB = New ArrayList
        ' Descriptions are stored in enumeration order, so an index into VoiceCB is also an index
        ' into GetVoices, which SpeakBtn and ExportSpeakBtn rely on.
        For Each _voicedesc In Voice.GetVoices("", "")
            VoiceCB.Add(_voicedesc.GetDescription(0))
        Next
        ' The last installed voice becomes this object's default, but SelectVoice is not changed,
        ' and SpeakBtn creates a new voice anyway.
        If Voice.GetVoices("", "").Count > 0 Then
            Voice.Voice = Voice.GetVoices("", "").Item(Voice.GetVoices("", "").Count - 1)
        End If

    End Sub
    Public Sub VoiceChangeBox(ByVal VoiceCB As Integer)
        SelectVoice = VoiceCB
    End Sub
    Public Sub StopReading()
        If m_bSpeaking = True Then
            ineedstop = True
            m_bSpeaking = False
        End If
    End Sub

    Public Function SpeakBtn(ByVal MainTxtBox As String, ByVal nVolume As Integer, ByVal nRate As Integer) As Boolean
        Try
            ' Empty text leaves without assigning a result, so the function returns False.
            If MainTxtBox = "" Then Exit Function
            iMainTxtBox = MainTxtBox
            ' The previous voice is paused before being replaced, so two readings do not play at
            ' once.
            If Voice IsNot Nothing Then Voice.Pause()
            Voice = New SpeechLib.SpVoiceClass
            ' Needs LoadVoice to have run and SelectVoice to lie within VoiceCB; otherwise the
            ' exception is caught below and the call returns False with m_bSpeaking cleared.
            ' Voices whose description carries this marker are slowed by 4 steps, e.g. a requested
            ' rate of 3 becomes -1, and ispRate keeps the adjusted value.
            If VoiceCB(SelectVoice).ToString.Contains("Alvodor Speak") = True Then
                Voice.Rate = nRate - 4
                ispRate = nRate - 4
            Else
                Voice.Rate = nRate
                ispRate = nRate
            End If
            Voice.Volume = nVolume
            ispVol = nVolume
            Voice.Voice = Voice.GetVoices("", "").Item(SelectVoice)
            ' SVSFlagsAsync makes Speak return at once; the end of the reading is reported later
            ' through EndStream.
            Voice.Speak(MainTxtBox, SpeechLib.SpeechVoiceSpeakFlags.SVSFlagsAsync)
            Voice.AlertBoundary = SpeechLib.SpeechVoiceEvents.SVEWordBoundary
            m_bSpeaking = True
            Return True
        Catch ex As Exception
            m_bSpeaking = False
        End Try
    End Function

    ''' <summary>
    ''' Speak blocks until the whole text is written to the file. Cancelling or empty text returns
    ''' False; an exception closes the file and goes on to the caller. The rate is not adjusted per
    ''' voice here.
    ''' </summary>
    Public Function ExportSpeakBtn(ByVal MainTxtBox As String, ByVal nVolume As Integer, ByVal nRate As Integer) As Boolean
        Dim nFileStream, nFileVoice As Object
        Try
            If MainTxtBox = "" Then Exit Function
            Dim SFD As New SaveFileDialog
            SFD.Title = "Export Reading"
            SFD.Filter = "windows audio files (*.wav)|*.wav"
            SFD.FilterIndex = 2
            SFD.RestoreDirectory = True
            If SFD.ShowDialog = Windows.Forms.DialogResult.OK Then
                nFileStream = CreateObject("SAPI.SpFileStream")
                nFileStream.Format.Type = SpeechLib.SpeechAudioFormatType.SAFT48kHz16BitStereo
                nFileStream.Open(SFD.FileName, 3)

                nFileVoice = CreateObject("SAPI.SpVoice")
                nFileVoice.Volume = nVolume
                nFileVoice.Rate = nRate
                ' Picks the voice by the same SelectVoice index used for live reading.
                nFileVoice.Voice = nFileVoice.GetVoices.Item(SelectVoice)
                nFileVoice.AudioOutputStream = nFileStream
                nFileVoice.Speak(MainTxtBox)
                nFileStream.Close()
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            If nFileStream IsNot Nothing Then nFileStream.Close()
            Throw
        End Try
    End Function
    Public Function ReadEnglish(ByVal str As String, ByVal nvol As Integer, ByVal nRate As Integer) As Boolean
        ineedstop = False
        ' Clearing ineedstop first keeps a leftover request from halting the new reading at its
        ' first word. m_bSpeaking is set before SpeakBtn runs so StopReading can already act;
        ' SpeakBtn sets it again on success and clears it on failure.
        If str <> "" Then m_bSpeaking = True
        Return SpeakBtn(str, nvol, nRate)
    End Function

    Public Function ExportReadEnglish(ByVal nstr As String, ByVal nvol As Integer, ByVal nRate As Integer) As Boolean
        Return ExportSpeakBtn(nstr, nvol, nRate)
    End Function
    Public Sub LoadVoiceList(ByVal cb As System.Windows.Forms.ToolStripSplitButton)
        Dim i As Integer
        LoadVoice()
        For i = 0 To VoiceCB.Count - 1
            ' Each menu item's Tag holds its index in VoiceCB, ready to pass to SetVoiceList.
            cb.DropDown.Items.Add(VoiceCB(i).ToString).Tag = i
        Next
    End Sub
    Public Sub LoadVoiceListCMB(ByVal cb As System.Windows.Forms.ComboBox)
        Dim i As Integer
        LoadVoice()
        For i = 0 To VoiceCB.Count - 1
            ' Items are added in VoiceCB order, so the combo box's SelectedIndex is a valid voice
            ' index.
            cb.Items.Add(VoiceCB(i).ToString)
        Next
    End Sub
    Public Sub SetVoiceList(ByVal voiceIndex As Integer)
        VoiceChangeBox(voiceIndex)
    End Sub
End Class
