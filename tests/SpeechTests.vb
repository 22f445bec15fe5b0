Imports BrineRix

' Reading aloud through EnglishReader as a screen does: voices loaded first, events pumped on the screen's thread.
Public Class SpeechTests
    Implements IDisposable

    ''' <summary>
    ''' The constructor swaps in a Windows Forms context, and Dispose restores this one.
    ''' </summary>
    Private ReadOnly Saved As Threading.SynchronizationContext = Threading.SynchronizationContext.Current
    Private ReadOnly Reader As New EnglishReader

    Public Sub New()
        ' With this context on the test thread, the reader's events are expected back on this
        ' thread while Pump runs DoEvents.
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
        Reader.LoadVoice()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Threading.SynchronizationContext.SetSynchronizationContext(Saved)
    End Sub

    <Fact>
    Public Sub ReadEnglishRaisesEachWordThenStop()
        Const text = "Read these four words."
        Dim words As New List(Of String), stopped = False, onCaller = True, caller = Threading.Thread.CurrentThread
        AddHandler Reader.onSpeechWord, Sub(ByRef p As Integer, n As Integer)
                                            ' p and n are the word's start and length within the
                                            ' text, so Substring yields the word itself.
                                            words.Add(text.Substring(p, n))
                                            ' onCaller stays True only if every word event ran on
                                            ' the test thread.
                                            onCaller = onCaller And Threading.Thread.CurrentThread Is caller
                                        End Sub
        AddHandler Reader.onSpeechStop, Sub() stopped = True
        Assert.True(Reader.ReadEnglish(text, 100, 0))
        ' Pump returns once onSpeechStop has fired, or after 20 seconds.
        Pump(Function() stopped, 20)
        Assert.Equal({"Read", "these", "four", "words"}, words)
        Assert.True(onCaller)
    End Sub

    <Fact>
    Public Sub StopReadingEndsAtTheNextWord()
        Dim count = 0, stopped = False
        AddHandler Reader.onSpeechWord, Sub(ByRef p As Integer, n As Integer)
                                            count += 1
                                            Reader.StopReading()
                                        End Sub
        AddHandler Reader.onSpeechStop, Sub() stopped = True
        Assert.True(Reader.ReadEnglish("one two three four five six", 100, 0))
        ' The first word event stops the reader; once Voice is Nothing, one more second of pumping
        ' gives any late word event time to raise count.
        Pump(Function() Reader.Voice Is Nothing, 20)
        Pump(Function() False, 1)
        Assert.Equal(1, count)
        Assert.Null(Reader.Voice)
        ' Ending through StopReading raises no onSpeechStop.
        Assert.False(stopped)
    End Sub

End Class
