''' <summary>
''' Shows a single settings panel filling MainPanel and sets a shared flag while the form is open.
''' Each time the form loads, the panel's settings are reloaded. Alt+S asks the panel to save, and
''' Escape ends the dialog with an OK result.
''' </summary>
Public Class frmSetting
    Friend ReadOnly Property m_Page4Show() As P_Setting
        Get
            If m_Page4 Is Nothing Then
                m_Page4 = New P_Setting
                MainPanel.Controls.Add(m_Page4)
                m_Page4.Dock = DockStyle.Fill
            End If
            Return m_Page4
        End Get
    End Property
    Private m_Page4 As P_Setting

    Private Sub frmSetting_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        aSetting = False
    End Sub

    Private Sub frmSetting_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim alt As Boolean = My.Computer.Keyboard.AltKeyDown

        Select Case e.KeyCode
            Case Keys.S
                If alt Then
                    ' This goes through the backing field rather than the property, so it relies
                    ' on Load having already created the panel.
                    m_Page4.fnSave()
                End If
            Case Keys.Escape
                Me.DialogResult = Windows.Forms.DialogResult.OK
        End Select
    End Sub

    Private Sub frmSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_Page4Show.Visible = True
        aSetting = True
        m_Page4Show.ReloadSetting()
    End Sub
End Class
