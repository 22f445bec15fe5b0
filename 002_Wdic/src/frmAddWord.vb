''' <summary>
''' Hosts a single add-word panel inside MainPanel and routes Alt-key shortcuts to it, while a
''' shared flag records that the form is open. Load sets that flag and shows the panel, creating it
''' on first access. Closing the form clears the flag. Alt+R, Alt+W and Alt+S call the panel's
''' reset, add and update methods, and Escape ends the dialog with an OK result.
''' </summary>
Public Class frmAddWord

    Friend ReadOnly Property m_Page3Show() As P_AddWord
        Get
            ' The panel is created only on the first read and docked to fill MainPanel, so every
            ' later read returns that same instance.
            If m_Page3 Is Nothing Then
                m_Page3 = New P_AddWord
                MainPanel.Controls.Add(m_Page3)
                m_Page3.Dock = DockStyle.Fill
            End If
            Return m_Page3
        End Get
    End Property
    Private m_Page3 As P_AddWord

    Private Sub frmAddWord_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        aAddWord = False
    End Sub

    Private Sub frmAddWord_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim alt As Boolean = My.Computer.Keyboard.AltKeyDown

        Select Case e.KeyCode
            Case Keys.R
                If alt Then
                    m_Page3Show.fnReset()
                End If
            Case Keys.W
                If alt Then
                    m_Page3Show.fnAddWord()
                End If
            Case Keys.S
                If alt Then
                    m_Page3Show.fnUpdate()
                End If
            Case Keys.Escape
                Me.DialogResult = Windows.Forms.DialogResult.OK
        End Select

    End Sub

    Private Sub frmAddWord_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        aAddWord = True
        m_Page3Show.Visible = True
    End Sub
End Class
