''' <summary>
''' Shows a single update panel filling MainPanel and keeps a shared flag set while the form is
''' open. Alt+U starts the panel's update, Alt+X stops it, and Escape ends the dialog with an OK
''' result.
''' </summary>
Public Class frmUpdate

    Friend ReadOnly Property m_Page1Show() As P_Update
        Get
            If m_Page1 Is Nothing Then
                m_Page1 = New P_Update
                MainPanel.Controls.Add(m_Page1)
                m_Page1.Dock = DockStyle.Fill
            End If
            Return m_Page1
        End Get
    End Property
    Private m_Page1 As P_Update

    Private Sub frmUpdate_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        aUpdate = False
    End Sub

    Private Sub frmUpdate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The Alt state is read from the live keyboard when the event is handled, not from the
        ' event's modifier flags.
        Dim alt As Boolean = My.Computer.Keyboard.AltKeyDown

        Select Case e.KeyCode
            Case Keys.X
                If alt Then
                    ' This reaches the panel through its field, so Load must already have created
                    ' it via the property.
                    m_Page1.fnStopUpdate()
                End If
            Case Keys.U
                If alt Then
                    m_Page1.fnUpdate()
                End If
            Case Keys.Escape
                Me.DialogResult = Windows.Forms.DialogResult.OK
        End Select
    End Sub

    Private Sub frmUpdate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_Page1Show.Visible = True
        aUpdate = True
    End Sub
End Class
