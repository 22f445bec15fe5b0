' Paints a skinned push button from bitmaps loaded from the Skin\Buttons folder under the startup
' path, with a bold title, a details line and a status line drawn over them. Mouse, keyboard and
' focus overrides record whether the button is pressed or hovered and where the pointer is, then
' repaint. DrawButton turns that state into one of three image layouts. A pulse timer, running
' only while the control is focused and Pulse is on, swings the gamma of iaDefault up and down, so
' every image drawn with it brightens and dims. The images exist only after OnCreateControl has
' run, so width fitting and drawing both depend on it.
Imports System.ComponentModel.Design
Imports System.Drawing.Imaging

Namespace Lantavia.Glass.Controls

  Partial Public Class DetailsButton
    Inherits System.Windows.Forms.Button

#Region "Fields"

    ''' <summary>
    ''' Default size is 80x30, returned by DefaultSize.
    ''' </summary>
    Protected Shared ButtonDefaultWidth As Integer = 80
    Protected Shared ButtonHeight As Integer = 30
    Protected Shared ButtonShadowOffset As Integer = 5

    'Interval of the highlight pulse timer (higher = slower)
    Protected Shared PulseInterval As Integer = 70

    ''' <summary>
    ''' Gamma swings between these limits, moving 0.2 per tick in the middle of the range and half
    ''' that (0.1) within 0.2 of either limit, so starting at 1.8 it goes about 1.8, 1.7, 1.6, 1.4
    ''' and so on.
    ''' </summary>
    Protected Shared PulseGammaMax As Single = 1.8F
    Protected Shared PulseGammaMin As Single = 0.7F
    Protected Shared PulseGammaShift As Single = 0.2F

    Protected Shared PulseGammaReductionThreshold As Single = 0.2F
    Protected Shared PulseGammaShiftReduction As Single = 0.5F

    'Buttons text to display based on button status
    Protected Dtxt As String, STtxt As String

    'Timer for the pulsing
    Protected Timr As System.Windows.Forms.Timer

    'Vars
    Protected pulsing As Boolean = False
    ''' <summary>
    ''' Current gamma applied to iaDefault on each tick.
    ''' </summary>
    Protected gamma As Single
    ''' <summary>
    ''' Signed step added per tick; its sign flips at each limit.
    ''' </summary>
    Protected gammaShift As Single

    ''' <summary>
    ''' Set only through Press, together with LastPressing; DrawButton treats it like a held mouse
    ''' button.
    ''' </summary>
    Protected Pressing As Boolean = False

    ''' <summary>
    ''' While True, DrawButton never shows the hover look.
    ''' </summary>
    Protected LastPressing As Boolean = False


    ''' <summary>
    ''' Client coordinates of the pointer, recorded on press, on drag while pressed and on hover;
    ''' DrawButton tests it against ClientRectangle.
    ''' </summary>
    Protected ptMousePosition As Point
    Protected mousePressed, mouseOn As Boolean

    'Image resources
    Protected imgn As Image
    Protected imgh As Image
    Protected imgd As Image
    ''' <summary>
    ''' Loaded by LoadImages; OnTextChanged and every draw method need them, so they stay Nothing
    ''' until the control is created.
    ''' </summary>
    Protected imgLeft As Image, imgFill As Image, imgRight As Image, imgICO As Image

    'Control's Layout
    Protected rcLeft As Rectangle, rcRight As Rectangle, rcIcon As Rectangle
    ''' <summary>
    ''' Layout rectangles read by DrawText; DrawButton keeps rcRight.X at the right edge, for
    ''' example 80 - 12 = 68 for an 80-pixel button and a 12-pixel end image.
    ''' </summary>
    Protected rcTopText As Rectangle, rcSubText As Rectangle, rcStateText As Rectangle

    ''' <summary>
    ''' When True, OnTextChanged resizes the width to fit Text.
    ''' </summary>
    Protected sizedToLabel As Boolean = True

    ''' <summary>
    ''' iaDefault carries the pulsing gamma, so only layouts drawn with it pulse; iaNormal draws
    ''' without the pulse.
    ''' </summary>
    Protected iaDefault As ImageAttributes, iaNormal As ImageAttributes
    Protected cmDefault As ColorMatrix, cmNormal As ColorMatrix

    Protected ButArrangement As String


    Protected StateColors As Color = Color.DarkGray
    Protected DetailsColors As Color = Color.SeaGreen

#End Region


    Public Sub New()
      MyBase.New()

      InitializeComponent()
      Me.SetStyle(ControlStyles.StandardClick, False)
    End Sub

#Region "Properties"
    'Button skin: Normal, Hot and Depressed background images

    Public Property nImage() As Bitmap

      Get
        Return CType(Me.imgn, Bitmap)
      End Get
      Set(ByVal Value As Bitmap)
        Me.imgn = Value
      End Set
    End Property

    Public Property hImage() As Bitmap
      Get
        Return CType(Me.imgh, Bitmap)
      End Get
      Set(ByVal Value As Bitmap)
        Me.imgh = Value
      End Set
    End Property

    Public Property dImage() As Bitmap
      Get
        Return CType(Me.imgd, Bitmap)
      End Get
      Set(ByVal Value As Bitmap)
        Me.imgd = Value
      End Set
    End Property

    ''' <summary>
    ''' Sets both flags, so a button pressed in code also loses its hover look until Press is
    ''' cleared.
    ''' </summary>
    Public Property Press()
      Get
        Return Me.Pressing
      End Get
      Set(ByVal Value)
        Me.Pressing = Value
        Me.LastPressing = Value

      End Set
    End Property

    Public Property AllArrangement() As String
      Get
        Return Me.ButArrangement
      End Get
      Set(ByVal value As String)
        Me.ButArrangement = value
      End Set
    End Property

    Public Property DetailsText()
      Get
        Return Me.Dtxt
      End Get
      Set(ByVal Value)
        Me.Dtxt = Value
      End Set
    End Property

    Public Property StatusText()
      Get
        Return Me.STtxt
      End Get
      Set(ByVal Value)
        Me.STtxt = Value
      End Set
    End Property

    Public Property StatusTextColor() As Color
      Get
        Return Me.StateColors
      End Get
      Set(ByVal value As Color)
        Me.StateColors = value
      End Set
    End Property

    Public Property DetailsTextColor() As Color
      Get
        Return Me.DetailsColors
      End Get
      Set(ByVal value As Color)
        Me.DetailsColors = value
      End Set
    End Property

    ''' <summary>
    ''' Only sets the flag; pulsing begins at the next StartPulsing call, such as focus gain, hover,
    ''' leave or mouse release.
    ''' </summary>
    Public Property Pulse()
      Get
        Return Me.pulsing
      End Get
      Set(ByVal Value)
        Me.pulsing = Value
      End Set
    End Property

    Public Property SizeToLabel()
      Get
        Return Me.sizedToLabel
      End Get
      Set(ByVal Value)
        Me.sizedToLabel = Value
        ' The width is refitted straight away. This needs imgLeft and imgRight, which are loaded
        ' only when the control is created; before that, OnCreateControl refits it.
        Me.OnTextChanged(EventArgs.Empty)
      End Set
    End Property


    Protected Overrides ReadOnly Property DefaultSize() As Size
      Get
        Return New Size(ButtonDefaultWidth, ButtonHeight)
      End Get
    End Property


    Public Overloads Property Width As Integer
      Get
        Return MyBase.Width
      End Get
      Set(ByVal Value As Integer)
        MyBase.Width = Value
      End Set
    End Property

    Public ReadOnly Property ButtonsHeight() As Integer
      Get
        Return MyBase.Height
      End Get
    End Property

#End Region

#Region "Overidden Events"

    Protected Overrides Sub OnCreateControl()
      ' Images load before InitializeGraphics and before the width refit below, which both read
      ' them; a missing skin file makes the Bitmap constructor throw here.
      LoadImages()
      InitializeGraphics()
      ' A Text or SizeToLabel set before creation is fitted now that the end images are loaded.
      Me.OnTextChanged(EventArgs.Empty)

    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
      ' The imgLeft test skips fitting before creation; imgRight is loaded in the same call, so it
      ' is set whenever imgLeft is.
      If Me.sizedToLabel AndAlso Me.imgLeft IsNot Nothing Then
        Dim g As Graphics
        g = Me.CreateGraphics
        Dim size As SizeF
        size = g.MeasureString(Me.Text, Me.Font)
        ' Width is the two end images plus the measured text: 10 + 57.6 + 12 becomes 10 + 58 + 12
        ' = 80 after CInt rounds to the nearest integer.
        Me.Width = Me.imgLeft.Width + CInt(size.Width) + Me.imgRight.Width
        g.Dispose()
        Me.Invalidate()
        Me.Update()

      End If
      MyBase.OnTextChanged(e)
    End Sub


    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
      MyBase.OnMouseLeave(e)
      Me.mouseOn = False
      ' StartPulsing does nothing unless the button is focused and Pulse is on; otherwise it
      ' restarts the swing from the top gamma.
      StartPulsing()
      Me.Invalidate()
      Me.Update()
    End Sub

    Protected Overrides Sub OnMouseHover(ByVal e As EventArgs)
      MyBase.OnMouseHover(e)
      Me.mouseOn = True
      ' The hover look tests this position, which a press dragged outside may have left there.
      ptMousePosition = Me.PointToClient(Control.MousePosition)
      StartPulsing()
      Me.Invalidate()
      Me.Update()
    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
      MyBase.OnGotFocus(e)
      If Me.pulsing Then StartPulsing()
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
      MyBase.OnLostFocus(e)
      If Me.pulsing Then StopPulsing()
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
      MyBase.OnMouseDown(e)

      ' Only the left button presses; StopPulsing resets gamma to 1.0, so the pressed look shows
      ' without pulsing.
      If e.Button = MouseButtons.Left Then
        Me.mousePressed = True
        ptMousePosition.X = e.X
        ptMousePosition.Y = e.Y
        StopPulsing()
      End If
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
      MyBase.OnMouseMove(e)
      ' e.Button is a bit mask, so the And test still matches when other buttons are also held.
      If (Me.mousePressed And (e.Button And MouseButtons.Left) = MouseButtons.Left) Then
        ptMousePosition.X = e.X
        ptMousePosition.Y = e.Y
      End If
    End Sub
    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
      MyBase.OnMouseUp(e)
      If (Me.mousePressed = True) Then
        Me.mousePressed = False
        StartPulsing()
        Me.Invalidate()
        Me.Update()
      End If
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
      MyBase.OnKeyPress(e)
      ' Escape (&H1B) cancels a mouse press in progress without waiting for the release.
      If (Me.mousePressed And e.KeyChar = ChrW(&H1B)) Then
        Me.mousePressed = False
        StartPulsing()
        Me.Invalidate()
        Me.Update()
      End If
    End Sub

#End Region

#Region "CallBacks"

    Protected Sub LoadImages()
      ' The file names map as follows: imgLeft from but.png, imgRight from but_d.png and imgFill
      ' from but_h.png, all resolved under Application.StartupPath.
      imgLeft = New Bitmap(Application.StartupPath & "\Skin\Buttons\but.png")
      imgRight = New Bitmap(Application.StartupPath & "\Skin\Buttons\but_d.png")
      imgFill = New Bitmap(Application.StartupPath & "\Skin\Buttons\but_h.png")
      imgICO = New Bitmap(Application.StartupPath & "\Skin\Buttons\03.png")
    End Sub

    Protected Sub StartPulsing()
      ' The old timer is stopped and disposed before a new one is made, so at most one timer
      ' ticks; each start resets gamma to the top limit, heading down.
      If Me.Focused And pulsing Then
        If Timr IsNot Nothing Then
          Timr.Stop()
          Timr.Dispose()
        End If
        Timr = New Timer()
        Timr.Interval = PulseInterval
        AddHandler Timr.Tick, New System.EventHandler(AddressOf TimerOnTick)
        gamma = PulseGammaMax
        gammaShift = -PulseGammaShift
        Timr.Start()
      End If
    End Sub

    Protected Sub StopPulsing()
      ' Before the first StartPulsing, Timr is Nothing and there is nothing to stop.
      If Timr Is Nothing Then
        Exit Sub 'Prevent from pulsing after disposing has been requested
      End If

      ' Gamma 1.0 leaves the images unchanged; the timer is stopped but kept, and the next
      ' StartPulsing disposes it.
      iaDefault.SetGamma(1.0F, ColorAdjustType.Bitmap)
      Timr.[Stop]()
    End Sub

    Protected Sub Draw(ByVal g As Graphics)
      ' Images first, then text, so the text stays on top.
      DrawButton(g)
      DrawText(g)
    End Sub

    Protected Sub DrawButton(ByVal g As Graphics)

      Me.rcRight.X = Me.Width - Me.imgRight.Width

      ' Priority order: a press (mouse or Press) shows imgLeft, with the pulse attributes only
      ' while the pointer is inside; else hover without LastPressing draws only while the pointer
      ' is inside; else the default button shows imgLeft and any other shows imgRight.
      If Me.mousePressed Or Me.Pressing Then
        If Me.ClientRectangle.Contains(ptMousePosition.X, ptMousePosition.Y) Then
          DrawButtonState(g, iaDefault)
        Else
          DrawButtonState(g, iaNormal)
        End If

      ElseIf Me.mouseOn And Not Me.LastPressing Then
        If Me.ClientRectangle.Contains(ptMousePosition.X, ptMousePosition.Y) Then
          DrawButtonState3(g, iaDefault)
        End If
      Else
        If IsDefault() Then
          DrawButtonState(g, iaDefault)
        Else
          DrawButtonState2(g, iaNormal)
        End If

      End If
    End Sub

    ''' <summary>
    ''' Each layout draws into rcLeft plus the icon in rcIcon, scaling the whole source image into
    ''' the rectangle.
    ''' </summary>
    Protected Sub DrawButtonState(ByVal g As Graphics, ByVal ia As ImageAttributes)
      g.DrawImage(Me.imgLeft, rcLeft, 0, 0, imgLeft.Width, imgLeft.Height, GraphicsUnit.Pixel, ia)
      g.DrawImage(Me.imgICO, rcIcon, 0, 0, imgIco.Width, imgIco.Height, GraphicsUnit.Pixel, ia)

    End Sub

    Protected Sub DrawButtonState2(ByVal g As Graphics, ByVal ia As ImageAttributes)
      g.DrawImage(Me.imgRight, rcLeft, 0, 0, imgRight.Width, imgRight.Height, GraphicsUnit.Pixel, ia)
      g.DrawImage(Me.imgICO, rcIcon, 0, 0, imgIco.Width, imgIco.Height, GraphicsUnit.Pixel, ia)
    End Sub

    Protected Sub DrawButtonState3(ByVal g As Graphics, ByVal ia As ImageAttributes)
      ' On hover, a focused button shows imgLeft and an unfocused one shows imgFill.
      If Me.Focused Then
        g.DrawImage(Me.imgLeft, rcLeft, 0, 0, imgLeft.Width, imgLeft.Height, GraphicsUnit.Pixel, ia)

      Else
        g.DrawImage(Me.imgFill, rcLeft, 0, 0, imgRight.Width, imgRight.Height, GraphicsUnit.Pixel, ia)
      End If
      g.DrawImage(Me.imgICO, rcIcon, 0, 0, imgIco.Width, imgIco.Height, GraphicsUnit.Pixel, ia)

    End Sub

    Protected Sub DrawText(ByVal g As Graphics)

      'These objects are set up so that the codes would be cleaner, and so that 
      'Title and subtitle text (Details) can share the same FontFamily object to avoid 
      'eating up GDI+ resources
      Dim rfTopText, rfSubText, rfStateText As RectangleF
      rfTopText = Me.rcTopText
      rfSubText = Me.rcSubText
      rfStateText = Me.rcStateText

      Dim brBlack As SolidBrush
      Dim brSubText As SolidBrush
      Dim brState As SolidBrush

      Dim bfDisabled As Font
      Dim bfNormal As Font
      Dim subFont As Font

      Dim defaultAdj As Integer = 1


      ' Sizes are in pixels: the bold title uses Font.Size and the other two lines use one less.
      bfDisabled = New Font(Me.Font.FontFamily, Me.Font.Size, FontStyle.Bold, GraphicsUnit.Pixel)
      bfNormal = New Font(Me.Font.FontFamily, Me.Font.Size - 1, FontStyle.Regular, GraphicsUnit.Pixel)
      subFont = New Font(Me.Font.FontFamily, Me.Font.Size - 1, FontStyle.Regular, GraphicsUnit.Pixel)

      Dim sf As New StringFormat
      sf.Alignment = StringAlignment.Near
      sf.LineAlignment = StringAlignment.Near

      Dim sf2 As New StringFormat
      sf2.Alignment = StringAlignment.Near
      sf2.LineAlignment = StringAlignment.Near


      ' The gray copy is drawn one pixel lower, then the rectangle is moved back so the black
      ' title sits on top of it as a shadow.
      rfTopText.Offset(0, defaultAdj)

      'TitleText disabled shadow
      Dim brDisabled As New SolidBrush(Color.Gray)
      g.DrawString(Me.Text, bfDisabled, brDisabled, rfTopText, sf)

      brDisabled.Dispose()


      rfTopText.Offset(0, -(defaultAdj))

      brBlack = New SolidBrush(Color.Black)
      brSubText = New SolidBrush(Me.DetailsColors)
      brState = New SolidBrush(Me.StateColors)
      g.DrawString(Me.Text, bfDisabled, brBlack, rfTopText, sf)
      g.DrawString(Me.Dtxt, bfNormal, brSubText, rfSubText, sf2)
      g.DrawString(Me.STtxt, subFont, brState, rfStateText, sf2)

      ' Every brush, font and format is created and disposed on each call, so nothing is kept
      ' between paints.
      brBlack.Dispose()
      brSubText.Dispose()
      brState.Dispose()
      bfDisabled.Dispose()
      bfNormal.Dispose()
      subFont.Dispose()
      sf.Dispose()
      sf2.Dispose()

    End Sub

    Protected Shadows Sub TimerOnTick(ByVal obj As [Object], ByVal e As EventArgs)
      ' Near either limit (closer than 0.2) the step is halved, so the swing slows as it turns:
      ' from 1.8 with step -0.2, gamma goes 1.7, then 1.6.
      If (gamma - PulseGammaMin < PulseGammaReductionThreshold) Or (PulseGammaMax - gamma < PulseGammaReductionThreshold) Then
        Me.gamma += Me.gammaShift * PulseGammaShiftReduction
      Else
        Me.gamma += Me.gammaShift
      End If

      ' At or past a limit the step reverses; the value may overshoot slightly before turning
      ' back.
      If Me.gamma <= PulseGammaMin Or Me.gamma >= PulseGammaMax Then
        Me.gammaShift = -(Me.gammaShift)
      End If

      ' Updating iaDefault and repainting makes every image drawn with it show the new brightness.
      iaDefault.SetGamma(Me.gamma, ColorAdjustType.Bitmap)


      Me.Invalidate()
      Me.Update()
    End Sub

    Protected Function DesignModeDetected() As Boolean
      Dim host As IDesignerHost = Nothing
      If Host Is Nothing Then
        Return False
      Else
        Return True
      End If
    End Function

#End Region

  End Class
End Namespace
