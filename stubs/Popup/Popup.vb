' Stand-in for an outside popup component ("Popup"), which cannot be had. Only what the program
' calls: a UserControl shown in a borderless window under a control, closed by a mouse press
' elsewhere in the program unless the UserControl refuses through AcceptPopupClosing.
Namespace Popup

    Public Interface IPopupUserControl
        Function AcceptPopupClosing() As Boolean
    End Interface

    Public Class Popup
        Inherits Form
        Implements IMessageFilter

        Private ReadOnly content As Control

        Private Sub New(ByVal content As Control)
            Me.content = content
            FormBorderStyle = FormBorderStyle.None
            ShowInTaskbar = False
            StartPosition = FormStartPosition.Manual
            ClientSize = content.Size
            Controls.Add(content)
        End Sub

        ''' <summary>Shows content in a popup under control.</summary>
        Public Overloads Shared Function Show(ByVal content As Control, ByVal control As Control) As Popup
            Dim p As New Popup(content)
            p.Location = control.PointToScreen(New Point(0, control.Height))
            p.Show(control.FindForm())
            Application.AddMessageFilter(p)
            Return p
        End Function

        Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
            Get
                Return True
            End Get
        End Property

        Private Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            ' WM_LBUTTONDOWN, WM_RBUTTONDOWN, WM_NCLBUTTONDOWN outside this window.
            If m.Msg = &H201 OrElse m.Msg = &H204 OrElse m.Msg = &HA1 Then
                Dim c As Control = Control.FromChildHandle(m.HWnd)
                ' Mono shows a ComboBox's drop-down list as a window of no form: a press inside the list
                ' of a dropped ComboBox of the content is a press inside.
                Dim inOwnList As Boolean = c IsNot Nothing AndAlso c.FindForm() Is Nothing AndAlso
                    c.ClientRectangle.Contains(m.LParam.ToInt32() And &HFFFF, m.LParam.ToInt32() >> 16) AndAlso
                    content.Controls.OfType(Of ComboBox)().Any(Function(b) b.DroppedDown)
                If (c Is Nothing OrElse c.FindForm() IsNot Me AndAlso Not inOwnList) AndAlso
                   (Not TypeOf content Is IPopupUserControl OrElse CType(content, IPopupUserControl).AcceptPopupClosing()) Then Close()
            End If
            Return False
        End Function

        Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
            Application.RemoveMessageFilter(Me)
            MyBase.OnFormClosed(e)
        End Sub
    End Class

End Namespace
