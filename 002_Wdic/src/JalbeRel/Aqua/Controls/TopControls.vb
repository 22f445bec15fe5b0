' A PictureBox-based control that draws an icon beside three stacked lines of text: a bold title
' from Text, a details line and a coloured status line. When the control is created it loads the
' icon from the application's Skin folder and then builds its colour matrices and layout
' rectangles, so the drawing code depends on that order. Focus, mouse, key and Refresh handlers
' set the shared mousePressed flag and the last pointer position, then repaint. DrawButton reads
' those values to pick the plain or the brightened icon. The Press property makes several of these
' handlers keep the pressed look instead of clearing it.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.ComponentModel
Imports Accessibility
Imports System.Threading


Namespace JalbeRel.Aqua.Controls

Public Class TopControls
    Inherits PictureBox

#Region "Declarations"

    Protected Shared ButtonDefaultWidth As Integer = 80
    Protected Shared ButtonHeight As Integer = 30
    Protected Shared ButtonShadowOffset As Integer = 5
    Protected Shared PulseInterval As Integer = 70
    Protected Shared PulseGammaMax As Single = 1.8F
    Protected Shared PulseGammaMin As Single = 0.7F
    Protected Shared PulseGammaShift As Single = 0.2F
    Protected Shared PulseGammaReductionThreshold As Single = 0.2F
    Protected Shared PulseGammaShiftReduction As Single = 0.5F
    Protected pulsing As Boolean
    Protected Pressing As Boolean
    Protected sizedToLabel As Boolean
    Protected Timr As System.Windows.Forms.Timer
    Protected gamma As Single
    Protected gammaShift As Single
    ''' <summary>
    ''' Last pointer position in client coordinates. DrawButton brightens the icon only while this
    ''' point lies inside the control.
    ''' </summary>
    Protected ptMousePosition As Point
    ''' <summary>
    ''' Pressed-look flag shared by the event handlers and DrawButton.
    ''' </summary>
    Protected mousePressed As Boolean
    Protected IsDefault As Boolean
    Protected imgFill As Image
    Protected imgICO As Image
    Protected rcLeft As Rectangle
    Protected rcRight As Rectangle
    Protected rcIcon As Rectangle
    ''' <summary>
    ''' The brightened and plain attribute pairs are built once in InitializeGraphics and reused on
    ''' every draw.
    ''' </summary>
    Protected iaDefault As ImageAttributes
    Protected iaNormal As ImageAttributes
    Protected cmDefault As ColorMatrix
    Protected cmNormal As ColorMatrix
    Protected StateColors As Color
    Protected rcTopText As Rectangle
    Protected rcSubText As Rectangle
    Protected rcStateText As Rectangle
    Protected Dtxt As String
    Protected STtxt As String
    Protected sIcoSize As Size

#End Region

#Region "Public Methods"

#Region "Properties"

    Public Property DetailsText As Object
        Get
            Return Dtxt
        End Get
        Set(value As Object)
            ' CStr converts whatever is assigned, so numbers and other values are stored as their
            ' string form.
            Dtxt = CStr(value)
        End Set
    End Property


    Public Property IconSize As Size
        Get
            Return sIcoSize
        End Get
        Set(value As Size)
            sIcoSize = value
        End Set
    End Property

    Public Property StatusText As Object
        Get
            Return STtxt
        End Get
        Set(value As Object)
            STtxt = value
        End Set
    End Property

    Public Property StatusTextColor As Color
        Get
            Return StateColors
        End Get
        Set(value As Color)
            StateColors = value
        End Set
    End Property

    ''' <summary>
    ''' Typed Object, so the value is implicitly converted to Boolean on assignment. A value that
    ''' cannot be converted throws InvalidCastException.
    ''' </summary>
    Public Property Press As Object
        Get
            Return Pressing
        End Get
        Set(value As Object)
            Pressing = value
        End Set
    End Property

    Public Property Pulse As Object
        Get
            Return pulsing
        End Get
        Set(value As Object)
            pulsing = value
        End Set
    End Property

    Public Property SizeToLabel As Object
        Get
            Return sizedToLabel
        End Get
        Set(value As Object)
            sizedToLabel = value
            ' Raises TextChanged so that handlers listening for text changes react to the new
            ' sizing choice.
            Me.OnTextChanged(EventArgs.Empty)
        End Set
    End Property

    Protected Overrides ReadOnly Property DefaultSize As Size
        Get
            ' A new control starts at 80 by 30 pixels.
            Dim sButton = New Size(ButtonDefaultWidth, ButtonHeight)
            Return sButton
        End Get
    End Property

    Public Shadows Property Width As Integer
        Get
            Return MyBase.Width
        End Get
        Set(value As Integer)
            MyBase.Width = value
        End Set
    End Property

    Public ReadOnly Property ButtonsHeight As Integer
        Get
            Return MyBase.Height
        End Get
    End Property

#End Region

#End Region

#Region "Creation and Selection"

    Protected Overrides Sub OnCreateControl()
        ' LoadImages must run first because InitializeGraphics reads imgICO's size.
        LoadImages()
        InitializeGraphics()
    End Sub

    Protected Overrides Sub [Select](directed As Boolean, forward As Boolean)
        MyBase.Select(directed, forward)
        ' Selecting the control by keyboard or code shows it pressed, just as a click does.
        mousePressed = True
        StopPulsing()
    End Sub

#End Region

#Region "Addon"

    Public Overrides Sub Refresh()
        MyBase.Refresh()
        ' Keeps the pressed look in line with Press after the repaint.
        If Pressing Then
            mousePressed = True
            StopPulsing()
        Else
            mousePressed = False
            StartPulsing()
        End If
    End Sub

#Region "Focus, Mouse and Keys"

    Protected Overrides Sub OnGotFocus(e As EventArgs)
        MyBase.OnGotFocus(e)
        If pulsing Then
            StartPulsing()
        End If
        ' The Press setting decides the pressed look whenever focus arrives.
        If Pressing Then
            mousePressed = True
            StopPulsing()
        Else
            mousePressed = False
            StartPulsing()
        End If
    End Sub

    Protected Overrides Sub OnLostFocus(e As EventArgs)
        MyBase.OnLostFocus(e)
        If pulsing Then
            StopPulsing()
        End If
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        ' Only the left button starts a press; its position is kept for the hit test in
        ' DrawButton.
        If e.Button = MouseButtons.Left Then
            mousePressed = True
            ptMousePosition.X = e.X
            ptMousePosition.Y = e.Y
            StopPulsing()
        End If
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        If mousePressed And (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            ptMousePosition.X = e.X
            ptMousePosition.Y = e.Y
        End If

        ' This branch runs on every move. As a result, mousePressed follows Press rather than the
        ' held button, and the position is always refreshed.
        If Pressing Then
            mousePressed = True
            ptMousePosition.X = e.X
            ptMousePosition.Y = e.Y
            StopPulsing()
        Else
            mousePressed = False
            ptMousePosition.X = e.X
            ptMousePosition.Y = e.Y
            StartPulsing()
        End If
    End Sub

    Protected Overrides Sub OnMouseHover(e As EventArgs)
        MyBase.OnMouseHover(e)
        mousePressed = True
        ' Invalidate followed by Update repaints at once instead of waiting for the next paint
        ' cycle.
        Me.Invalidate()
        Me.Update()
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        MyBase.OnMouseLeave(e)
        mousePressed = False
        Me.Invalidate()
        Me.Update()
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        ' Acts only if a press is showing. With Press set, the pressed look stays after release.
        If mousePressed Then
            If Pressing = False Then
                mousePressed = False
                StartPulsing()
                Me.Invalidate()
                Me.Update()
            Else
                mousePressed = True
                StopPulsing()
                Me.Invalidate()
                Me.Update()
            End If
        End If
    End Sub

    Protected Overrides Sub OnKeyPress(e As System.Windows.Forms.KeyPressEventArgs)
        MyBase.OnKeyPress(e)
        ' Character 27 is Escape, which cancels a press that is showing.
        If mousePressed And e.KeyChar = ChrW(27) Then
            mousePressed = False
            StartPulsing()
            Me.Invalidate()
            Me.Update()
        End If
    End Sub

#End Region

#End Region

#Region "Images and Graphics"

    Protected Sub LoadImages()
        ' Builds the icon path under the application's startup folder using forward slashes. A
        ' missing file makes the Bitmap constructor throw, which stops control creation.
        imgICO = New Bitmap((Application.StartupPath + "\Skin\Buttons\ico.png").Replace("\", "/"))
    End Sub

    ''' <summary>
    ''' Builds what the drawing code reads: the plain and the brightened image attributes, and the
    ''' areas of the icon and of the title, details and status lines.
    ''' </summary>
    Protected Sub InitializeGraphics()
        ' An IconSize that was never set falls back to the icon's own size.
        If sIcoSize.IsEmpty Then sIcoSize = imgICO.Size
        cmNormal = New ColorMatrix()
        iaNormal = New ImageAttributes()
        iaNormal.SetColorMatrix(cmNormal)
        cmDefault = New ColorMatrix()
        ' Row 4 of a colour matrix is the translation row, so this adds 0.15 to red, green and
        ' blue, which brightens the icon. cmNormal stays the identity matrix.
        cmDefault.Matrix40 = 0.15F
        cmDefault.Matrix41 = 0.15F
        cmDefault.Matrix42 = 0.15F
        iaDefault = New ImageAttributes()
        iaDefault.SetColorMatrix(cmDefault)
        ' The icon is a square no taller than the control. For example, Height 30 with a 48×48
        ' icon gives side 30, lineH 10, and with Width 80 a title box of (34, 0, 46, 10), with the
        ' details and status boxes at y 10 and y 20.
        Dim side As Integer = Math.Min(Height, sIcoSize.Height)
        rcIcon = New Rectangle(0, 0, side, side)
        Dim lineH As Integer = Math.Max(1, Height \ 3)
        rcTopText = New Rectangle(side + 4, 0, Math.Max(1, Width - side - 4), lineH)
        rcSubText = New Rectangle(rcTopText.X, lineH, rcTopText.Width, lineH)
        rcStateText = New Rectangle(rcTopText.X, lineH * 2, rcTopText.Width, lineH)
    End Sub

#End Region

#Region "Pulsing"

    Protected Sub StartPulsing()
    End Sub

    Protected Sub StopPulsing()
    End Sub

#End Region

#Region "Creating Objects"

    Protected Sub Draw(g As Graphics)
        ' The icon is drawn before the text so that the text lies on top.
        Me.DrawButton(g)
        Me.DrawText(g)
    End Sub

    Protected Sub DrawButton(g As Graphics)
        ' While pressed, the icon is brightened only if the pointer is still inside the control.
        ' Otherwise IsDefault decides.
        If mousePressed Then
            If Me.ClientRectangle.Contains(ptMousePosition.X, ptMousePosition.Y) Then
                Me.DrawButtonState(g, iaDefault)
            Else
                Me.DrawButtonState(g, iaNormal)
            End If
        Else
            If IsDefault Then
                Me.DrawButtonState(g, iaDefault)
            Else
                Me.DrawButtonState(g, iaNormal)
            End If

        End If
    End Sub

    Protected Sub DrawButtonState(g As Graphics, ia As ImageAttributes)
        ' Draws the whole source icon (0, 0 to sIcoSize) scaled into rcIcon through the chosen
        ' colour matrix.
        g.DrawImage(imgICO, rcIcon, 0, 0, sIcoSize.Width, sIcoSize.Height, GraphicsUnit.Pixel, ia)
    End Sub

    Protected Sub DrawText(g As Graphics)
        Dim rcText As RectangleF = rcTopText
        Dim rcMean As RectangleF = rcSubText
        Dim stat As RectangleF = rcStateText
        Dim offset As Integer = 1
        Dim fontBlack As New System.Drawing.Font(Font.FontFamily, Font.Size + 6, FontStyle.Bold, GraphicsUnit.Pixel)
        Dim fontMean As New System.Drawing.Font(Font.FontFamily, Font.Size + 1, FontStyle.Regular, GraphicsUnit.Pixel)
        Dim sf As New StringFormat()
        Dim sfm As New StringFormat()
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Near
        sfm.Alignment = StringAlignment.Near
        sfm.LineAlignment = StringAlignment.Near

        ' Draws a gray copy of the title one pixel lower, then moves back up so the coloured title
        ' sits over it as a shadow.
        rcText.Offset(0, offset)
        Dim br2 As New SolidBrush(Color.Gray)
        g.DrawString(Text, fontBlack, br2, rcText, sf)
        br2.Dispose()

        rcText.Offset(0, -offset)
        Dim br3 As New SolidBrush(StateColors)
        Dim br4 As New SolidBrush(StateColors)

        g.DrawString(Text, fontBlack, br3, rcText, sf)
        ' The details line uses the control's own Font, unlike the title and the status line.
        g.DrawString(Dtxt, Font, br3, rcMean, sfm)
        g.DrawString(STtxt, fontMean, br4, stat, sfm)
        br3.Dispose()
        br4.Dispose()
        fontBlack.Dispose()
        fontMean.Dispose()
        sf.Dispose()
        sfm.Dispose()
    End Sub

    Protected Sub TimerOnTick(obj As Object, e As EventArgs)
    End Sub

#End Region

End Class


End Namespace
