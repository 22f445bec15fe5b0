' The program's own controls: the watermark text boxes and the on-screen keyboard's key button.
Public Class ControlsTests

    ' A key button that shows its pulse timer.
    Private Class KeyButton
        Inherits Wdic.WdicKeyButton
        ''' <summary>
        ''' Exposes the base class's Timr so the test can check which pulse timer is running.
        ''' </summary>
        Public ReadOnly Property PulseTimer As Timer
            Get
                Return Timr
            End Get
        End Property
    End Class

    <Fact>
    Public Sub WaterMarkSetAfterConstructionShowsAtOnce()
        Dim box As New Wdic.ModernTextBoxe.CTextBox With {.WaterMark = "Meaning"}
        Dim hint As New Wdic.alvodor.Controls.TextBoxes.CTextBox With {.WaterMark = "Meaning"}
        ' Both kinds of text box copy the watermark into Label1 as soon as the property is set,
        ' with no focus change or redraw.
        Assert.Equal({"Meaning", "Meaning"}, {box.Label1.Text, hint.Label1.Text})
    End Sub

    <Fact>
    Public Sub WaterMarkLabelTakenOffIsDisposed()
        ' The labels are kept now because typing takes them off the boxes, and their disposal is
        ' checked afterwards.
        Dim box As New Wdic.ModernTextBoxe.CTextBox, label = box.Label1
        Dim hint As New Wdic.alvodor.Controls.TextBoxes.CTextBox, hintLabel = hint.Label1
        box.Text = "a"
        hint.Text = "a"
        Assert.Equal({True, True}, {label.IsDisposed, hintLabel.IsDisposed})
    End Sub

    <Fact>
    Public Sub KeyButtonResetAgainKeepsOnePulseTimer()
        Dim host As New Form
        Dim key As New KeyButton With {.PersistantMode = True}
        host.Controls.Add(key)
        host.Show()
        key.Focus()
        Application.DoEvents()
        ' In persistent mode, a focused key pulses. Each reset may create a timer, and the timer
        ' from the first reset must be stopped by the second, so no earlier timer keeps running
        ' beside the current one.
        key.ReSetting = True
        Dim first = key.PulseTimer
        key.ReSetting = True
        key.PulseTimer.Stop()
        host.Close()
        Assert.False(first.Enabled)
    End Sub

End Class
