' Shows a small notice in the lower right of the screen's working area. The notice slides up or
' fades in, stays for a set time, then slides down or fades out and closes. Notices stack through
' the bit mask m_iActiveAlertWindows: Load claims the lowest free bit as this window's slot,
' FormClosed gives it back, and slot times window height sets how far above the bottom the notice
' rests. DisplayMessage fills the labels, picks timing and speed, shows the form and starts
' Timer1, whose ticks drive all movement, opacity and countdown. The title link hands the word to
' the main dictionary form, and the speaker button reads the stored text aloud.
Imports BrineRix.SearchEngine

Partial Friend Class frmAlertWindow
    Inherits System.Windows.Forms.Form

    Private Const SPI_GETWORKAREA As Integer = 48

    'ab_getWorkArea
    Private Declare Function SystemParametersInfo Lib "user32" _
    Alias "SystemParametersInfoA" _
    (ByVal uAction As Integer, _
    ByVal uParam As Integer, _
    ByRef lpvParam As Integer, _
    ByVal fuWinIni As Integer) As Integer

    'ab_setWindowPos
    Private Declare Function SetWindowPos Lib "user32" _
    (ByVal hWnd As Integer, _
    ByVal hWndInsertAfter As Integer, _
    ByVal X As Integer, _
    ByVal Y As Integer, _
    ByVal cX As Integer, _
    ByVal cY As Integer, _
    ByVal wFlags As Integer) As Integer


    ''' <summary>
    ''' In slide mode this is pixels moved per tick; in fade mode it is a tick count, run down from
    ''' 100 while fading in and back up past 100 while fading out.
    ''' </summary>
    Private m_lChangeSpeed As Integer
    ''' <summary>
    ''' Ticks left before the notice leaves, 100 per requested second; 0 starts the exit path on the
    ''' next tick.
    ''' </summary>
    Private m_lCounter As Integer
    ''' <summary>
    ''' Resting baseline for stacking: working-area bottom minus 10 pixels, so slot n rests at this
    ''' value minus n window heights.
    ''' </summary>
    Private m_lScrnBottom As Integer

    ''' <summary>
    ''' Set once the sliding notice has been snapped to its slot, so the snap and TopMost happen
    ''' only one time.
    ''' </summary>
    Private m_bOnTop As Boolean

    'track pos
    Private m_lWindowCount As Integer

    ''' <summary>
    ''' When True the countdown never runs, so only a click or CloseActivate can end the notice.
    ''' </summary>
    Private m_bManualClose As Boolean

    ''' <summary>
    ''' When True the exit1 click is ignored, leaving CloseActivate as the only way to close.
    ''' </summary>
    Private m_bCodeClose As Boolean 'For Link Label

    Private m_bFade As Boolean
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or &H20000 ' Turn on shadow
            Return cp
        End Get
    End Property
    Private Sub frmAlertWindow_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        exit1 = New JalbeRel.Aqua.Controls.TopControls
        PanelTop.Controls.Add(exit1)
        With exit1
            .Location = New Point(272, 2)
            .Name = "Exit1"
            .Size = New Size(16, 16)
            .TabIndex = 7
            .Cursor = System.Windows.Forms.Cursors.Hand
            .Image = New Bitmap(My.Resources.power_32, 16, 16)
        End With

        ' Right edge of the working area, with the top 10 pixels above its bottom, so the window
        ' starts almost fully below view and the timer lifts it.
        m_lScrnBottom = My.Computer.Screen.WorkingArea.Bottom - 10
        Dim m_lScrnRight As Integer
        m_lScrnRight = My.Computer.Screen.WorkingArea.Right - mmWidht
        Me.SetBounds(m_lScrnRight, m_lScrnBottom, mmWidht, mmHigth)

        'track pos
        GetDisplayPosition(True)
        m_lWindowCount += 0
    End Sub
    Public Sub DisplayMessage(ByVal sTitle As String, _
      ByVal SMessage As String, ByVal sAction As String, ByVal sReadText As String, Optional ByVal DisplaySeconds As Integer = 4, _
       Optional ByVal bFade As Boolean = False, Optional ByVal sEnglishTo As Boolean = False, Optional ByVal sDicLanguage As nlanguages = nlanguages.English)

        lblNT.Text = OSName
        exit2 = New JalbeRel.Aqua.Controls.TopControls
        pnlSpk.Controls.Add(exit2)
        With exit2
            .Location = New Point(2, 2)
            .Name = "Exit2"
            .Size = New Size(16, 16)
            .TabIndex = 8
            .Cursor = System.Windows.Forms.Cursors.Hand
            .Image = New Bitmap(My.Resources.speaker_16bl, 16, 16)
        End With

        nEnglishTo = sEnglishTo
        nDicLanguage = sDicLanguage
        nReadText = sReadText

        ' Example cases: 0 keeps the notice until exit1 or CloseActivate; a negative value also
        ' blocks exit1; 4 gives 400 ticks.
        If DisplaySeconds < 1 Then
            m_bManualClose = True
            m_lCounter = 1
            If DisplaySeconds = 0 Then
            Else
                m_bCodeClose = True
            End If
        Else
            m_lCounter = (DisplaySeconds * 100)
        End If

        If m_lCounter = 1 Then
        Else
        End If

        lblTitle.Text = sTitle
        lblReson.Text = SMessage
        lblAction.Text = sAction

        m_bFade = bFade
        If m_bFade Then

            ' Fade-in lasts while this drops from 100 to 0 by 2 per tick, i.e. 50 ticks.
            m_lChangeSpeed = 100

            ' Fade ticks recompute Top in pixels from the slot, so this starting value holds only
            ' until the first tick.
            Me.Top = Microsoft.VisualBasic.Compatibility.VB6.TwipsToPixelsY(m_lScrnBottom - _
                Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(Me.Height) * m_lWindowCount)

            If Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(Me.Top) < 0 Then
                Me.Top = 0
            End If

            'Make Sure no one covers us
            Me.TopMost = True
        Else
            'Display Normal ie: up from bottom of screen
            ' The slot is taken in Load, at Show below: with slot 1 taken this notice goes above it.
            If (m_iActiveAlertWindows And 1) <> 0 Then
                'Since we are not starting at the bottom - speed the message up 
                m_lChangeSpeed = 100
            Else
                m_lChangeSpeed = 50
            End If
        End If

        Me.Show()
        Timer1.Enabled = True

    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim i As Integer
        Dim lSec As Integer
        ' Assigning the quotient to an Integer rounds half to even: 250 shows 2 seconds, 350 shows
        ' 4.
        lSec = m_lCounter / 100
        lblDown.Text = "i will down on " & CStr(lSec) & " sec."

        If m_bFade Then
            If m_lCounter > 0 Then
                'display the window for a few seconds
                If m_lChangeSpeed > 0 Then
                    'if we arent full - fade in 10x
                    m_lChangeSpeed -= 2
                    ' Top is reset to the slot's position every fade-in tick, so the notice stays
                    ' put even if the slot value changes.
                    Me.Top = m_lScrnBottom - Me.Height * m_lWindowCount
                    ' The ten-step fade-in runs only while opacity differs from 0.99, the value
                    ' set right after it.
                    If Me.Opacity <> 0.99 Then
                        For i = 1 To 10
                            Me.Opacity = i / 10
                            ' Each sleep blocks the UI thread, so a full fade step holds the form
                            ' and other ticks for about one second.
                            System.Threading.Thread.Sleep(100)
                        Next i
                    End If
                    Me.Opacity = 0.99
                    'Make Sure no one covers us
                    Me.TopMost = True
                Else
                    'display window for a few seconds
                    If m_bManualClose = False Then
                        m_lCounter -= 1
                    End If
                End If
            Else
                'fade the window out
                If m_lChangeSpeed <= 100 Then
                    ' Fade-out counts from wherever fade-in stopped up past 100: from 0 that is 51
                    ' ticks, most of them idle after the first.
                    m_lChangeSpeed += 2
                    If Me.Opacity = 0.99 Then
                        For i = 9 To 1 Step -1
                            Me.Opacity = i / 10
                            System.Threading.Thread.Sleep(100)
                        Next i
                        ' Opacity 0 keeps the fade-out loop from running again on the idle ticks
                        ' before Close.
                        Me.Opacity = 0
                    End If
                Else
                    'finished minimise window
                    Me.Close()
                End If
            End If
        Else
            'display the window for a few seconds
            If m_lCounter > 0 Then
                ' Slides up while above the slot target; e.g. baseline 1030, height 100, slot 2
                ' gives target 830, reached from 1030 in two steps of 100.
                If Me.Top > 0 And Me.Top > m_lScrnBottom - Me.Height * m_lWindowCount Then
                    Me.Top = Me.Top - m_lChangeSpeed

                    'Make Sure no one covers us
                    Me.TopMost = True
                Else
                    'once we are on the top
                    If m_bOnTop = False Then
                        ' A step can overshoot the target, so the window is snapped to it exactly
                        ' and clamped at the screen top when many slots push it above 0.
                        Me.Top = m_lScrnBottom - Me.Height * m_lWindowCount
                        If Me.Top < 0 Then Me.Top = 0
                        m_bOnTop = True
                        Me.TopMost = True
                    End If
                    If m_bManualClose = False Then
                        m_lCounter -= 1
                    End If
                End If
            Else
                'move the window out
                If Me.Top <= Screen.PrimaryScreen.Bounds.Height Then
                    If m_bOnTop = True Then
                        m_bOnTop = False
                        Me.TopMost = False
                    End If
                    Me.Top = Me.Top + m_lChangeSpeed
                Else
                    'finished minimise window
                    Me.Close()
                End If
            End If
        End If
    End Sub
    Private Sub frmAlertWindow_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'track pos
        GetDisplayPosition(False)
        ' The slot bit is released before disposal, so a new notice can take this position.
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Claims (True) or releases (False) a stacking slot in the shared mask, storing the 1-based
    ''' slot in m_lWindowCount; bit 1 is slot 1, bit 2 slot 2, up to bit 128 for slot 8.
    ''' </summary>
    Private Sub GetDisplayPosition(ByVal SetPosition As Boolean)

        If SetPosition Then
            If (m_iActiveAlertWindows And 1) = 0 Then
                m_lWindowCount = 1
                m_iActiveAlertWindows = m_iActiveAlertWindows Or 1
            ElseIf (m_iActiveAlertWindows And 2) = 0 Then
                m_lWindowCount = 2
                m_iActiveAlertWindows = m_iActiveAlertWindows Or 2
            ElseIf (m_iActiveAlertWindows And 4) = 0 Then
                m_lWindowCount = 3
                m_iActiveAlertWindows = m_iActiveAlertWindows Or 4
            ElseIf (m_iActiveAlertWindows And 8) = 0 Then
                m_lWindowCount = 4
                m_iActiveAlertWindows = m_iActiveAlertWindows Or 8
            ElseIf (m_iActiveAlertWindows And 16) = 0 Then
                m_lWindowCount = 5
                m_iActiveAlertWindows = m_iActiveAlertWindows Or 16
            ElseIf (m_iActiveAlertWindows And 32) = 0 Then
                m_lWindowCount = 6
                m_iActiveAlertWindows = m_iActiveAlertWindows Or 32
            ElseIf (m_iActiveAlertWindows And 64) = 0 Then
                m_lWindowCount = 7
                m_iActiveAlertWindows = m_iActiveAlertWindows Or 64
            Else
                ' With bits 1 to 64 all taken, every further notice gets slot 8, so several can
                ' share the top position.
                m_lWindowCount = 8
                m_iActiveAlertWindows = m_iActiveAlertWindows Or 128
            End If
        Else

            ' Xor flips the bit of the slot this window took in Load, marking it free again.
            Select Case m_lWindowCount
                Case 1 : m_iActiveAlertWindows = m_iActiveAlertWindows Xor 1
                Case 2 : m_iActiveAlertWindows = m_iActiveAlertWindows Xor 2
                Case 3 : m_iActiveAlertWindows = m_iActiveAlertWindows Xor 4
                Case 4 : m_iActiveAlertWindows = m_iActiveAlertWindows Xor 8
                Case 5 : m_iActiveAlertWindows = m_iActiveAlertWindows Xor 16
                Case 6 : m_iActiveAlertWindows = m_iActiveAlertWindows Xor 32
                Case 7 : m_iActiveAlertWindows = m_iActiveAlertWindows Xor 64
                Case Else
                    m_iActiveAlertWindows = m_iActiveAlertWindows Xor 128
            End Select


        End If

    End Sub
    ''' <summary>
    ''' Reading always gives False; setting True zeroes the counter, so the next tick starts the
    ''' exit even for manual-close or code-close notices.
    ''' </summary>
    Public Property CloseActivate() As Boolean

        Get
            Return False
        End Get
        Set(ByVal bManualClose As Boolean)
            If bManualClose Then
                m_lCounter = 0
            End If
        End Set
    End Property
    Friend WithEvents exit1 As JalbeRel.Aqua.Controls.TopControls
    Private Sub exit1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles exit1.Click
        ' Zeroing the counter lets the timer run the normal slide-out or fade-out instead of
        ' closing at once.
        If m_bCodeClose = False Then m_lCounter = 0
    End Sub
    Friend WithEvents exit2 As JalbeRel.Aqua.Controls.TopControls
    Private nEnglishTo As Boolean = False
    Private nDicLanguage As nlanguages = nlanguages.English
    Private nReadText As String = ""
    Private Sub exit2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles exit2.Click
        ' An empty title means no message was shown, so there is nothing to read.
        If lblTitle.Text = "" Then Exit Sub
        'Speak English
        WEngReader.ReadEnglish(nReadText, mAlvodor.nSPvol, mAlvodor.nSPrate)
    End Sub
    ''' <summary>
    ''' Opens the main form on page 2 with the alert's word, searching from the alert's dictionary
    ''' language.
    ''' </summary>
    Private Sub lblTitle_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblTitle.LinkClicked
        If lblTitle.Text = "" Then Exit Sub
        BrineRix.SearchEngine.nMiniWindow = True
        'Avoid The Same Language
        MyFirstLanguage1 = nDicLanguage
        MySecondLanguage2 = nMotherTongue
        ' The two languages must differ, so English replaces the mother tongue when they match.
        If nDicLanguage = nMotherTongue Then MySecondLanguage2 = nlanguages.English
        frmAmain.Show()
        frmAmain.WindowState = FormWindowState.Maximized
        frmAmain.cmd_lanMy.Text = MyFirstLanguage1.ToString
        frmAmain.cmb_Lan.Text = MySecondLanguage2.ToString
        frmAmain.ShowPage02()
        ' The word is placed before Arrangements and enterPress run, since they act on the page's
        ' current input.
        frmAmain.m_Page2Show.txtWord.Text = lblTitle.Text
        frmAmain.Focus()
        frmAmain.m_Page2Show.Arrangements()
        frmAmain.m_Page2Show.enterPress()
    End Sub
End Class
