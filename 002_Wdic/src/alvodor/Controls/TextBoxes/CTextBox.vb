' Shows a hint label inside the text box while its text is empty and disposes it once text
' appears. The Enter, Leave and TextChanged handlers and OnPaint decide when the label is built or
' removed. The panel field marks whether a label currently exists, so repeated build calls add at
' most one label. Focus switches the hint between the active and inactive colours, and a click on
' the label or panel moves focus back to the box.
Imports System.ComponentModel

Namespace alvodor.Controls.TextBoxes
    ''' <summary>
    ''' Text box that lays a hint label over itself while empty. The hint colours and font are read
    ''' only when the label is built; a new hint text also reaches a label already shown.
    ''' </summary>
    Public Class CTextBox
        Inherits System.Windows.Forms.TextBox

        ''' <summary>
        ''' A new label is created on every rebuild, so this field always refers to the one built
        ''' most recently.
        ''' </summary>
        Friend WithEvents Label1 As System.Windows.Forms.Label

        Protected _waterMarkText As String = ""
        Protected _waterMarkColor As Color
        Protected _waterMarkActiveColor As Color
        ''' <summary>
        ''' The panel is only a marker: Nothing means no hint label is in Controls, anything else
        ''' means Label1 is live.
        ''' </summary>
        Private waterMarkContainer As Panel

        Private m_waterMarkFont As Font
        Private waterMarkBrush As SolidBrush

        Public Sub New()
            Initialize()
        End Sub

        Private Sub Initialize()

            _waterMarkColor = Color.LightGray
            _waterMarkActiveColor = Color.DarkGray
            ' The font is captured once, so a later change to the box's Font reaches the hint only
            ' if WaterMarkFont is set.
            m_waterMarkFont = Me.Font
            waterMarkBrush = New SolidBrush(_waterMarkActiveColor)
            waterMarkContainer = Nothing

            ' A new box has no text, so this builds the label at once, still carrying the empty
            ' hint text.
            DrawWaterMark()
            AddHandler Me.Enter, AddressOf ThisHasFocus
            AddHandler Me.Leave, AddressOf ThisWasLeaved
            AddHandler Me.TextChanged, AddressOf ThisTextChanged

        End Sub

        Private Sub RemoveWaterMark()

            If waterMarkContainer IsNot Nothing Then
                ' The label is taken out of Controls before it is disposed, and the marker is
                ' cleared so the next DrawWaterMark can build a fresh one.
                Me.Controls.Remove(Label1)
                Label1.Dispose()
                waterMarkContainer = Nothing
            End If

        End Sub

        Private Sub DrawWaterMark()

            ' Building only when no label exists and the box is empty lets OnPaint and the event
            ' handlers call this freely.
            If waterMarkContainer Is Nothing AndAlso Me.TextLength <= 0 Then
                waterMarkContainer = New Panel
                waterMarkContainer.Margin = New Padding(10)
                arrangeLabel()
                waterMarkContainer.Invalidate()
                AddHandler waterMarkContainer.Click, AddressOf waterMarkContainer_Click
                AddHandler Label1.Enter, AddressOf waterMarkContainer_Click
                AddHandler Label1.Click, AddressOf waterMarkContainer_Click
            End If

        End Sub

        Private Sub waterMarkContainer_Click(ByVal sender As Object, ByVal e As EventArgs)
            Me.Focus()
        End Sub

        Private Sub arrangeLabel()
            Me.Label1 = New System.Windows.Forms.Label
            Me.Label1.Location = New System.Drawing.Point(5, 5)
            Me.Label1.Name = "Label1"
            ' The label starts at (5, 5) and is as large as the whole control, so it covers the
            ' text area and its far edges fall outside the box.
            Me.Label1.Size = New System.Drawing.Size(Me.Width, Me.Height)
            Me.Label1.TabIndex = 0
            Me.Label1.Font = m_waterMarkFont
            ' The colour is chosen only here; after that, only ThisWasLeaved changes the colour of
            ' an existing label.
            If Me.ContainsFocus Then
                Me.Label1.ForeColor = _waterMarkActiveColor
            Else
                Me.Label1.ForeColor = _waterMarkColor
            End If
            Me.Label1.Text = _waterMarkText
            Me.Controls.Add(Label1)

        End Sub

        Private Sub ThisHasFocus(ByVal sender As Object, ByVal e As EventArgs)
            ' Rebuilding on entry gives the label the active colour, because ContainsFocus is now
            ' true, and picks up any new colours or font.
            If Me.TextLength <= 0 Then
                RemoveWaterMark()
                DrawWaterMark()
            End If
        End Sub

        Private Sub ThisWasLeaved(ByVal sender As Object, ByVal e As EventArgs)
            If Me.TextLength > 0 Then
                RemoveWaterMark()
            Else
                ' Leaving while empty keeps the label and only switches it to the inactive colour.
                Label1.ForeColor = _waterMarkColor
                Me.Invalidate()
            End If

        End Sub

        Private Sub ThisTextChanged(ByVal sender As Object, ByVal e As EventArgs)
            ' Typing the first character removes the hint, and clearing the box brings it back.
            If Me.TextLength > 0 Then
                RemoveWaterMark()
            Else
                DrawWaterMark()
            End If
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            ' If painting runs while the box is empty and has no label, the label is rebuilt here.
            DrawWaterMark()
        End Sub

        Protected Overrides Sub OnInvalidated(ByVal e As InvalidateEventArgs)

            MyBase.OnInvalidated(e)
            ' Only the panel is invalidated. Colour and font changes reach the label when it is next
            ' rebuilt.
            If waterMarkContainer IsNot Nothing Then
                waterMarkContainer.Invalidate()
            End If

        End Sub

        <Description("Sets the text of the watermark"), _
        Category("Watermark attribtues")> _
        Public Property WaterMark() As String
            Get
                Return _waterMarkText
            End Get
            Set(ByVal value As String)
                _waterMarkText = value
                ' An existing label takes the new text at once.
                If waterMarkContainer IsNot Nothing Then Label1.Text = value
                Me.Invalidate()
            End Set
        End Property

        <Description("When the control gaines focus, this color will be used as the watermark's forecolor"), _
        Category("Watermark attribtues")> _
        Public Property WaterMarkActiveForeColor() As Color
            Get
                Return _waterMarkActiveColor
            End Get
            Set(ByVal value As Color)
                _waterMarkActiveColor = value
                ' The new colour reaches the label on its next rebuild, for example the next time
                ' the box is entered while empty.
                Me.Invalidate()
            End Set
        End Property

        <Description("When the control looses focus, this color will be used as the watermark's forecolor"), _
         Category("Watermark attribtues")> _
        Public Property WaterMarkForeColor() As Color
            Get
                Return _waterMarkColor
            End Get
            Set(ByVal value As Color)
                _waterMarkColor = value
                Me.Invalidate()
            End Set
        End Property

        <Description("The font used on the watermark. Default is the same as the control"), _
        Category("Watermark attribtues")> _
         Public Property WaterMarkFont() As Font
            Get
                Return m_waterMarkFont
            End Get
            Set(ByVal value As Font)
                m_waterMarkFont = value
                Me.Invalidate()
            End Set
        End Property


    End Class
End Namespace
