''' <summary>
''' Hosts a single edit-word panel inside MainPanel, raising a shared flag while the form is open
''' and clearing it on close. Load creates and shows the panel through the property, then seeds its
''' word text box. Alt+R and Alt+S go to the panel's reset and update methods, and Escape ends the
''' dialog with an OK result. The backing field is public, so outside code can read it before the
''' property has created the panel.
''' </summary>
Public Class frmEditWord

    Friend ReadOnly Property m_Page7Show() As P_EditWord
        Get
            If m_Page7 Is Nothing Then
                m_Page7 = New P_EditWord
                MainPanel.Controls.Add(m_Page7)
                m_Page7.Dock = DockStyle.Fill
            End If
            Return m_Page7
        End Get
    End Property
    Public m_Page7 As P_EditWord

    Private Sub frmEditWord_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        aEditWord = False
    End Sub
    Public Sub setText(ByVal n As String)
        MsgBox(n)
    End Sub

    Private Sub frmEditWord_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim alt As Boolean = My.Computer.Keyboard.AltKeyDown

        Select Case e.KeyCode
            Case Keys.R
                If alt Then
                    m_Page7Show.fnReset()
                End If
            Case Keys.S
                If alt Then
                    m_Page7Show.fnUpdate()
                End If
            Case Keys.Escape
                Me.DialogResult = Windows.Forms.DialogResult.OK
        End Select
    End Sub

    Private Sub frmEditWord_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_Page7Show.Visible = True
        aEditWord = True
        m_Page7Show.txtWord.Text = "ddd"

    End Sub
End Class
