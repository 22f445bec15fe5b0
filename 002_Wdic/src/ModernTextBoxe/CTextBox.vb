' Shows a placeholder label inside a TextBox while the box is empty. The Panel field is never
' added to the control; it only records that a label exists. DrawWaterMark builds the label
' through arrangeLabel only when that record is empty and the box has no text, and RemoveWaterMark
' disposes the label and clears the record. The Enter, Leave and TextChanged handlers and OnPaint
' keep the label in step with text length and focus, and a new label reads the current watermark
' properties.
Imports System.ComponentModel
Namespace ModernTextBoxe
Public Class CTextBox
    Inherits TextBox

    Friend WithEvents Label1 As System.Windows.Forms.Label

    ''' <summary>
    ''' Empty by default, so the label shows no text until WaterMark is set.
    ''' </summary>
    Protected _waterMarkText As String = ""
    Protected _waterMarkColor As Color
    Protected _waterMarkActiveColor As Color

    ''' <summary>
    ''' Used only as a flag: it is not Nothing while a label is on the control, and DrawWaterMark
    ''' and RemoveWaterMark test it.
    ''' </summary>
    Private waterMarkContainer As Panel
    Private m_waterMarkFont As Font
    Private waterMarkBrush As SolidBrush

    Public Sub New()
        MyBase.New()
        Initialize()
    End Sub

    Private Sub Initialize()
        _waterMarkColor = Color.LightGray
        _waterMarkActiveColor = Color.DarkGray
        ' The font is captured when the constructor runs, so later changes to Font do not reach
        ' the watermark unless WaterMarkFont is set.
        m_waterMarkFont = Me.Font
        waterMarkBrush = New SolidBrush(_waterMarkActiveColor)
        waterMarkContainer = Nothing

        ' TextLength is 0 here, so a label is built at once. ContainsFocus is false at this point,
        ' so it takes the inactive colour.
        DrawWaterMark()

        AddHandler Me.Enter, New EventHandler(AddressOf ThisHasFocus)
        AddHandler Me.Leave, New EventHandler(AddressOf ThisWasLeaved)
        AddHandler Me.TextChanged, New EventHandler(AddressOf ThisTextChanged)
    End Sub

    Private Sub RemoveWaterMark()
        If waterMarkContainer IsNot Nothing Then
            Me.Controls.Remove(Label1)
            Label1.Dispose()

            ' Clearing the flag lets the next DrawWaterMark build a new label.
            waterMarkContainer = Nothing
        End If
    End Sub

    Private Sub DrawWaterMark()

        ' The flag stops OnPaint from adding another label on each paint, and the length check
        ' keeps a label off a box that holds text.
        If waterMarkContainer Is Nothing AndAlso MyBase.TextLength <= 0 Then
            waterMarkContainer = New Panel()
            waterMarkContainer.Margin = New Padding(10)

            arrangeLabel()

            waterMarkContainer.Invalidate()

            ' Clicks on the panel or the label, and focus on the label, call Me.Focus, so clicking
            ' the placeholder puts focus in the box.
            AddHandler waterMarkContainer.Click, New EventHandler(AddressOf waterMarkContainer_Click)

            AddHandler Label1.Enter, New EventHandler(AddressOf waterMarkContainer_Click)

            AddHandler Label1.Click, New EventHandler(AddressOf waterMarkContainer_Click)



        End If
    End Sub

    Private Sub waterMarkContainer_Click(sender As Object, e As EventArgs)
        Me.Focus()
    End Sub

    Private Sub arrangeLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        ' 
        ' Label1
        ' 
        Label1.Location = New System.Drawing.Point(5, 5)
        Label1.Name = "Label1"
        ' The label is sized to the whole control and placed 5 pixels in, so it covers the text
        ' area as a child of the box.
        Label1.Size = New System.Drawing.Size(Me.Width, Me.Height)
        Label1.TabIndex = 0
        Label1.Font = m_waterMarkFont
        ' The active colour is used when focus is in the box, and the inactive colour otherwise.
        If Me.ContainsFocus Then
            Label1.ForeColor = _waterMarkActiveColor
        Else
            Label1.ForeColor = _waterMarkColor
        End If

        Label1.Text = _waterMarkText

        Me.Controls.Add(Me.Label1)
    End Sub

    Private Sub ThisHasFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The label is rebuilt rather than recoloured, so arrangeLabel picks the active colour,
        ' the current text and the current font.
        If MyBase.TextLength <= 0 Then
            RemoveWaterMark()
            DrawWaterMark()
        End If
    End Sub

    Private Sub ThisWasLeaved(ByVal sender As Object, ByVal e As System.EventArgs)
        If MyBase.TextLength > 0 Then
            RemoveWaterMark()
        Else
            label1.ForeColor = _waterMarkColor
            Me.Invalidate()
        End If
    End Sub

    Private Sub ThisTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The first typed character removes the label. Deleting all text builds it again.
        If MyBase.TextLength > 0 Then
            RemoveWaterMark()
        Else
            DrawWaterMark()
        End If
    End Sub
 
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
         MyBase.OnPaint(e)

        ' DrawWaterMark only builds a label when none exists and the box is empty, so repeated
        ' paints add at most one label.
        DrawWaterMark()
    End Sub

    Protected Overrides Sub OnInvalidated(ByVal e As System.Windows.Forms.InvalidateEventArgs)
        MyBase.OnInvalidated(e)

        ' Passes the invalidation on to the flag panel when a label exists.
        If waterMarkContainer IsNot Nothing Then
            waterMarkContainer.Invalidate()
        End If
    End Sub

    <CategoryAttribute("Watermark attribtues"), DescriptionAttribute("Sets the text of the watermark")>
    Public Property WaterMark() As String
        Get
            Return _waterMarkText
        End Get
        Set(value As String)
            ' An existing label takes the new text at once. The other setters only invalidate: an
            ' existing label keeps its colour and font until it is rebuilt, for example on Enter
            ' while the box is empty.
            _waterMarkText = value
            If waterMarkContainer IsNot Nothing Then Label1.Text = value

            Me.Invalidate()
        End Set
    End Property

    <CategoryAttribute("Watermark attribtues"), DescriptionAttribute("When the control gaines focus, this color will be used as the watermark's forecolor")>
    Public Property WaterMarkActiveForeColor() As Color
        Get
            Return _waterMarkActiveColor
        End Get
        Set(value As Color)
            _waterMarkActiveColor = value

            Me.Invalidate()
        End Set
    End Property

    <CategoryAttribute("Watermark attribtues"), DescriptionAttribute("When the control looses focus, this color will be used as the watermark's forecolor")>
    Public Property WaterMarkForeColor() As Color
        Get
            Return _waterMarkColor
        End Get
        Set(value As Color)
            _waterMarkColor = value

            Me.Invalidate()
        End Set
    End Property

    <CategoryAttribute("Watermark attribtues"), DescriptionAttribute("The font used on the watermark. Default is the same as the control")>
    Public Property WaterMarkFont() As Font
        Get
            Return m_waterMarkFont
        End Get
        Set(value As Font)
            m_waterMarkFont = value

            Me.Invalidate()
        End Set
    End Property
End Class
End Namespace
