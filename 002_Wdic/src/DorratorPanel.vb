' A black panel with white text that draws its own background and an optional two-colour side
' border. Each property setter stores its value and calls Invalidate, so the change shows on the
' next repaint. On every Paint, the panel passes its back colour, size and shadow flag to
' PaintingEngine.PaintGlassEffect, then passes the border settings to
' PaintingEngine.PaintGradientBorders.
Imports Wdic.Zalvinia.Controls

Public Class DorratorPanel
    Inherits Panel


    ''' <summary>
    ''' Starts True and is passed on unchanged as the shadow argument of the glass effect call.
    ''' </summary>
    Private m_Shadow As Boolean = True
    Private m_sideBorder As SideBorder
    Private m_sideBorderBottomColor As Color = Color.Transparent
    Private m_sideBorderTopColor As Color = Color.White
    Private m_sideBorderWidth As Integer = 1

#Region "SIDE BORDER"
    <ComponentModel.DefaultValue("None"), _
      ComponentModel.Category("Side Border"), _
      ComponentModel.Description("Defines if a special side border should be displayed")> _
    Public Property SideBorder() As SideBorder
        Get
            Return m_sideBorder
        End Get
        Set(ByVal value As SideBorder)
            m_sideBorder = value
            ' Invalidate only schedules a repaint, so several property changes in a row cost one
            ' redraw.
            Invalidate()
        End Set
    End Property
    <ComponentModel.Category("Side Border"), _
      ComponentModel.Description("Defines the width of the side border")> _
    Public Property SideBorderWidth() As Integer
        Get
            Return m_sideBorderWidth
        End Get
        Set(ByVal value As Integer)
            ' Zero and negative widths are rejected before the field changes, so the border width
            ' stays at least 1; there is no upper limit.
            If value < 1 Then Throw New ArgumentException("The border width must be positive")
            m_sideBorderWidth = value
            Invalidate()
        End Set
    End Property
    <ComponentModel.Category("Side Border"), _
      ComponentModel.Description("Defines the top color of the side border")> _
    Public Property SideBorderTopColor() As Color
        Get
            Return m_sideBorderTopColor
        End Get
        Set(ByVal value As Color)
            m_sideBorderTopColor = value
            Invalidate()
        End Set
    End Property
    <ComponentModel.Category("Side Border"), _
      ComponentModel.Description("Defines the bottom color of the side border")> _
    Public Property SideBorderBottomColor() As Color
        Get
            Return m_sideBorderBottomColor
        End Get
        Set(ByVal value As Color)
            m_sideBorderBottomColor = value
            Invalidate()
        End Set
    End Property
#End Region


    Public Property ShadowsON As Boolean
        Get
            Return m_Shadow
        End Get
        Set(ByVal value As Boolean)
            m_Shadow = value
            Invalidate()
        End Set
    End Property

    Public Sub New()
        ' Double buffering avoids visible flicker, because each repaint redraws the whole surface.
        DoubleBuffered = True
        BackColor = Color.Black
        ForeColor = Color.White
    End Sub

    Private Sub Panel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        PaintingEngine.PaintGlassEffect(e.Graphics, BackColor, Width, Height, m_Shadow)
        ' The border call comes second, so it draws on top of the background drawn just before.
        PaintingEngine.PaintGradientBorders(e.Graphics, m_sideBorderTopColor, m_sideBorderBottomColor, Width, Height, m_sideBorderWidth, m_sideBorder)
    End Sub

End Class
