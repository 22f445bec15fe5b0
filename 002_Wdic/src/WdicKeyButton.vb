' A Button that shows its text through a child label, Label1, and recolours that label on each
' paint. Text reads and writes the label. The Paint handler clears to white and picks the label's
' font and colour from the hover, pushed and default state. Clicks on the label are re-raised
' through this class's own Click event. In persistent mode a focused button pulses: StartPulsing
' starts a timer whose ticks move a gamma value between two bounds and apply it to iaDefault.
' InitializeGraphics runs when the control is created and must have built iaDefault before
' StopPulsing or a tick uses it.
Imports System.ComponentModel
Imports System.Drawing.Imaging

Partial Public Class WdicKeyButton
    Inherits Button


#Region "Variables"
    ' Control default size
    Protected Shared ButtonDefaultWidth As Integer = 30
    Protected Shared ButtonHeight As Integer = 30
    Protected Shared ButtonShadowOffset As Integer = 5

    ' Glowing constants
    Protected Shared PulseInterval As Integer = 70
    ''' <summary>
    ''' Gamma moves between 0.7 and 1.8, by 0.2 per tick. The step is halved to 0.1 when gamma is
    ''' within 0.2 of either bound.
    ''' </summary>
    Protected Shared PulseGammaMax As Single = 1.8F
    Protected Shared PulseGammaMin As Single = 0.7F
    Protected Shared PulseGammaShift As Single = 0.2F
    Protected Shared PulseGammaReductionThreshold As Single = 0.2F
    Protected Shared PulseGammaShiftReduction As Single = 0.5F

    Public m_textAlign As ContentAlignment = ContentAlignment.MiddleCenter
    ' define rectangle for body and icon
    Protected rcBody As Rectangle
    Protected rcIcon As Rectangle


    Protected sizedToLabel As Boolean = True

    ' Glow control
    Protected Timr As Timer

    ''' <summary>
    ''' StartPulsing resets both fields: gamma to the upper bound, and the step to move downward.
    ''' </summary>
    Protected gamma As Single
    Protected gammaShift As Single

    ''' <summary>
    ''' iaDefault receives the pulsing gamma. Both attribute sets start from identity matrices.
    ''' </summary>
    Protected iaDefault As ImageAttributes
    Protected iaNormal As ImageAttributes

    Protected cmDefault As ColorMatrix
    Protected cmNormal As ColorMatrix

    ' Mouse Position
    Protected ptMousePosition As Point

    Friend ImagetoHover As Image
#End Region

#Region "Properties"
    Public Overrides Property Text As String

        Get
            ' The text is stored on the label, not on the base button, and each set repaints the
            ' button.
            Return Label1.Text
        End Get
        Set(value As String)
            Label1.Text = value
            Me.Invalidate()
        End Set
    End Property


    ''' <summary>
    ''' Used when the button is disabled, and also by DrawButton's last branch for any button that
    ''' is not hovered, pushed or default.
    ''' </summary>
    Private m_disabledForeColor As Color = Color.Gray
    Private m_pushed As Boolean = False
    Private hover As Boolean = False
    Private m_persistantMode As Boolean = False


    Protected Overrides ReadOnly Property DefaultSize() As Size
        Get
            Return New Size(ButtonDefaultWidth, ButtonHeight)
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
            Return MyBase.Height()
        End Get
    End Property

    Public Property ImagetoDesable As Image

    '
    ' Inform the user that how the button has been presed
    '
    Private User_press As Boolean = False

    ''' <summary>
    ''' Label1_Click and ReSetting clear this flag. While it is True, Label1_MouseEnter does
    ''' nothing.
    ''' </summary>
    Public Property Press As Boolean
        Get
            Return User_press
        End Get

        Set(value As Boolean)
            User_press = value
        End Set
    End Property

    <Description("Defines the text color when the button is disabled")>
    <Category("Appearance")> _
    Public Property DisabledForeColor() As Color
        Get
            Return m_disabledForeColor
        End Get
        Set(value As Color)
            m_disabledForeColor = value
            RefreshLabelColor()
        End Set
    End Property

    <DefaultValue(False)> _
    <Description("Defines if the button remains clicked after mouse button is released")> _
    <Category("Behavior")> _
    Public Property PersistantMode() As Boolean
        Get
            Return m_persistantMode
        End Get
        Set(value As Boolean)
            m_persistantMode = value
            Invalidate()
        End Set
    End Property

    <Browsable(True)>
    <Description("Defines if button appears as pushed")> _
    <Category("Behavior")> _
    Public Property Pushed() As Boolean
        Get
            Return m_pushed
        End Get
        Set(value As Boolean)
            'non-persistent should NOT support a Pushed value, selected will do
            If Not m_persistantMode Then
            Else
                m_pushed = value
                Invalidate()
                Update()
            End If
        End Set
    End Property

    Public Property ReSetting As Boolean
        Get
            ' Reads always return True. Any assignment, whatever its value, clears hover and
            ' User_press, restarts pulsing when allowed, and repaints at once.
            Return True
        End Get
        Set(value As Boolean)
            hover = False
            User_press = False
            StartPulsing()
            Invalidate()
            Update()
        End Set
    End Property

#End Region


    Public Sub New()
        MyBase.new()
        Call InitializeComponent()

        ' Double buffering limits flicker from the repaints the timer forces on every tick.
        Me.DoubleBuffered = True
    End Sub

    Private Sub WdicKeyButton_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        With e.Graphics
            ' The surface is cleared to white on every paint before the label is adjusted, so
            ' BackColor does not show.
            .Clear(Color.White)
            Draw(e.Graphics)
        End With
    End Sub


    ''' <summary>
    ''' Label1_Click raises this event, so a click on the label that covers the button reaches its
    ''' handlers with the button as sender.
    ''' </summary>
    Public Event Click As EventHandler(Of EventArgs)


    Protected Overrides Sub OnCreateControl()
        ' The image attributes are created when the control is created. StopPulsing and
        ' TimerOnTick both read iaDefault.
        InitializeGraphics()
    End Sub

    ''' <summary>
    ''' Builds the image attributes the pulsing reads, once, with identity colour matrices.
    ''' </summary>
    Protected Sub InitializeGraphics()
        cmDefault = New ColorMatrix()
        cmNormal = New ColorMatrix()
        iaDefault = New ImageAttributes()
        iaDefault.SetColorMatrix(cmDefault)
        iaNormal = New ImageAttributes()
        iaNormal.SetColorMatrix(cmNormal)
    End Sub
    Protected Sub StartPulsing()
        ' Only a focused button in persistent mode pulses. Otherwise the call does nothing, and a
        ' timer that is already running keeps its state.
        If (Me.Focused And PersistantMode) Then
            ' The old timer is stopped and disposed first, so only one timer ever ticks.
            If Timr IsNot Nothing Then
                Timr.Stop()
                Timr.Dispose()
            End If
            Timr = New Timer()
            Timr.Interval = PulseInterval
            AddHandler Timr.Tick, AddressOf TimerOnTick
            ' Each start resets the pulse to the bright bound, heading downward.
            gamma = PulseGammaMax
            gammaShift = -PulseGammaShift
            Timr.Start()
        End If
    End Sub


    Protected Sub StopPulsing()
        If (Timr Is Nothing) Then
            Return
        End If

        ' Gamma 1 leaves bitmap colours unchanged. The timer is stopped but kept, and the next
        ' StartPulsing disposes it.
        iaDefault.SetGamma(1.0F, ColorAdjustType.Bitmap)

        Timr.Stop()
    End Sub


    Protected Sub TimerOnTick(obj As Object, e As EventArgs)
        ' Example: from 1.8 with a step of -0.2, gamma is within 0.2 of the top, so it drops by
        ' half steps to about 1.7 and then 1.6. Away from either bound it moves 0.2 per tick.
        If (gamma - PulseGammaMin < PulseGammaReductionThreshold Or PulseGammaMax - gamma < PulseGammaReductionThreshold) Then
            gamma = gamma + gammaShift * PulseGammaShiftReduction
        Else
            gamma = gamma + gammaShift
        End If

        ' When gamma reaches or passes either bound, the step changes sign, so the next tick heads
        ' back.
        If (gamma <= PulseGammaMin Or gamma >= PulseGammaMax) Then
            gammaShift = -gammaShift
        End If
        iaDefault.SetGamma(gamma, ColorAdjustType.Bitmap)

        ' Invalidate plus Update repaints synchronously every 70 ms while the timer runs.
        Invalidate()
        Update()
    End Sub


    Protected Sub Draw(g As Graphics)
        DrawButton(g)
    End Sub


    Protected Sub DrawButton(g As Graphics)
        Label1.BackColor = Color.Transparent
        ' The label font is rebuilt from the button's Font when it differs. This replaces the
        ' larger designer font the first time the button paints; setting it on every paint made the
        ' transparent label repaint the button without end.
        Dim f As New System.Drawing.Font(Font.Name, Font.Size, Font.Style, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' An unused new font is disposed so that each paint does not leave one behind.
        If Not f.Equals(Label1.Font) Then Label1.Font = f Else f.Dispose()

        ' When the button is hovered or pushed, the label takes ForeColor only if the last mouse
        ' position lies inside the client area.
        If hover Or m_pushed Then
            'appearance for Button in specific situations
            If ClientRectangle.Contains(ptMousePosition.X, ptMousePosition.Y) Then
                Label1.ForeColor = Me.ForeColor
            End If
        ElseIf m_pushed And Not m_persistantMode Then
            If ClientRectangle.Contains(ptMousePosition.X, ptMousePosition.Y) Then

            End If
        ElseIf Me.IsDefault Then
            Label1.ForeColor = Me.ForeColor
        Else
            Label1.ForeColor = m_disabledForeColor
        End If

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        ' Clearing the flag lets the next mouse entry on the label restart pulsing.
        User_press = False
        RaiseEvent Click(Me, e)

    End Sub

    ''' <summary>
    ''' Called by the DisabledForeColor setter so a new colour shows at once on a disabled button.
    ''' </summary>
    Private Sub RefreshLabelColor()
        If Not Me.Enabled Then
            Label1.ForeColor = m_disabledForeColor

        Else
            Label1.ForeColor = ForeColor
        End If
    End Sub

    Private Sub Label1_MouseEnter(ByVal sender As [Object], ByVal e As EventArgs) Handles Label1.MouseEnter
        ' StartPulsing runs before Me.Select, so a button that is not yet focused does not start
        ' pulsing on this entry.
        If Not (User_press) Then
            m_pushed = False
            StartPulsing()
            Invalidate()
            Update()
            Me.Select()
        End If

    End Sub

End Class
