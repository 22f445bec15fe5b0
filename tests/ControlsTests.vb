' The program's own controls: the watermark text boxes.
Public Class ControlsTests

    <Fact>
    Public Sub WaterMarkSetAfterConstructionShowsAtOnce()
        Dim box As New Wdic.ModernTextBoxe.CTextBox With {.WaterMark = "Meaning"}
        Dim hint As New Wdic.alvodor.Controls.TextBoxes.CTextBox With {.WaterMark = "Meaning"}
        Assert.Equal({"Meaning", "Meaning"}, {box.Label1.Text, hint.Label1.Text})
    End Sub

    <Fact>
    Public Sub WaterMarkLabelTakenOffIsDisposed()
        Dim box As New Wdic.ModernTextBoxe.CTextBox, label = box.Label1
        Dim hint As New Wdic.alvodor.Controls.TextBoxes.CTextBox, hintLabel = hint.Label1
        box.Text = "a"
        hint.Text = "a"
        Assert.Equal({True, True}, {label.IsDisposed, hintLabel.IsDisposed})
    End Sub

End Class
