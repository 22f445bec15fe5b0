' A popup on-screen keyboard whose buttons type into another window of the same program. Each
' character button finds the target window by the title in ONScrLanguage.WdicActiveFormWindow,
' brings it to the front and passes its label to the nested SendKeys class, which puts the text
' into the focused control there. Modifier buttons go through KeyCommand instead. KeyCommand asks
' ONScrLanguage.LanguageKeyLayout for the layout of the chosen mode and keyboard type, SetKeybord
' copies ONScrLanguage.nkey onto the labels, and GuiActiveBut shows the modifier flags. The window
' never takes activation, so the target keeps focus while keys are clicked. Showing the popup
' refills the keyboard-type list and resets to the normal layout, and RbNone decides whether the
' popup agrees to close.
Imports System.Runtime.InteropServices
Imports Popup
Partial Public Class OnScrKey
    Implements Popup.IPopupUserControl

    ''' <summary>
    ''' Set when the user clicks or opens ComboBox1, and cleared by the next SelectedIndexChanged.
    ''' Only a user's choice therefore resets the layout and is saved in ONScrLanguage.lastIndex;
    ''' selections made in code in VisibleChanged find it False and are ignored.
    ''' </summary>
    Private miClick As Boolean = False

    ''' <summary>
    ''' Modifier state that GuiActiveBut shows on the buttons. Each KeyCommand branch clears the
    ''' other flags, so KeyCommand leaves at most one of Shift, Caps Lock, AltGR and CtrlGR on.
    ''' key54 is the exception: it toggles nKeyCtrlGROn on its own, without touching the other flags
    ''' or the layout.
    ''' </summary>
    Private nKeyShiftOn As Boolean = False
    Private nKeyCapsLock As Boolean = False
    Private nKeyAltGROn As Boolean = False
    Private nKeyCtrlGROn As Boolean = False
    Private nKeyJapanKb2On As Boolean = False

    ''' <summary>
    ''' Win32 values. The extended style keeps the window from becoming the foreground window when
    ''' clicked. Answering WM_MOUSEACTIVATE with MA_NOACTIVATE tells Windows not to activate the
    ''' window while still delivering the mouse message, so button clicks still arrive.
    ''' </summary>
    Private Const WS_EX_NOACTIVATE As Integer = &H8000000
    Private Const WM_MOUSEACTIVATE As Integer = &H21
    Private Const MA_NOACTIVATE As Integer = 3

    ''' <summary>
    ''' Looks up a top-level window by its title alone; passing vbNullString as the class name lets
    ''' a window of any class match. It returns IntPtr.Zero when no window has that title, and every
    ''' key handler checks for that before sending.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="FindWindow", SetLastError:=True)> _
    Private Shared Function FindWindow(ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    End Function

    ''' <summary>
    ''' Brings the target form to the front before a key is sent. The callers do not check its
    ''' Boolean result.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="SetForegroundWindow", SetLastError:=True)> _
    Private Shared Function SetForegroundWindow(ByVal hWnd As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Window styles are read from these creation parameters when the handle is created.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or &H20000
            ' Without this bit, clicking a key would activate the keyboard and take the focus from
            ' the form being typed into.
            cp.ExStyle = cp.ExStyle Or WS_EX_NOACTIVATE
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Handles mouse activation here. With MA_NOACTIVATE as the result and the base WndProc
    ''' skipped, a click leaves the target form active. Every other message goes to the base handler
    ''' unchanged.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = WM_MOUSEACTIVATE Then
            m.Result = MA_NOACTIVATE
        Else
            MyBase.WndProc(m)
        End If
    End Sub


    ''' <summary>
    ''' The popup host asks this through IPopupUserControl when it wants to close the popup. While
    ''' RbNone is checked the answer is False and the keyboard stays open. ShowCh sets that radio
    ''' button, and the Enter key (key29) clears it.
    ''' </summary>
    Public Function AcceptPopupClosing() As Boolean Implements IPopupUserControl.AcceptPopupClosing
        If RbNone.Checked = True Then
            Return False
        End If
        Return True

    End Function
    ''' <summary>
    ''' Most character keys below follow this pattern. Read the label, find the target window by
    ''' title, do nothing if it is not found, otherwise bring it forward and send the label.
    ''' SendKeys here resolves to the nested class at the end of this file, not to the Windows Forms
    ''' class.
    ''' </summary>
    Private Sub key1_Click(sender As System.Object, e As System.EventArgs) Handles key1.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key1.Text
        ' The title is read again on every click, so a change to
        ' ONScrLanguage.WdicActiveFormWindow takes effect with the next key.
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then
            ' The target form is put in front first; the nested Send then works from
            ' Form.ActiveForm.
            SetForegroundWindow(formWindowActive)
            ' In SendKeys syntax "~" stands for Enter, so the label is wrapped in braces. The
            ' nested Send sees a three-character "{x}" escape and types just "~" into a text box.
            If key1.Text = "~" Then
                SendKeys.Send("{~}")
            Else
                SendKeys.Send(mt)
            End If
        End If
    End Sub
    Private Sub OnScrKey_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

    End Sub


    ''' <summary>
    ''' Starts with the normal layout for the keyboard type in ComboBox1, which fills the key labels
    ''' from ONScrLanguage.nkey.
    ''' </summary>
    Private Sub OnScrKey_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Call KeyCommand("Normal")
    End Sub

    ''' <summary>
    ''' Same pattern as key1 but without escaping. A one-character label such as "+" still types as
    ''' itself, because the nested Send puts any text that is not a long "{name}" into the text box
    ''' unchanged.
    ''' </summary>
    Private Sub key2_Click(sender As System.Object, e As System.EventArgs) Handles key2.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key2.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then

            SetForegroundWindow(formWindowActive)
            SendKeys.Send(mt)
        End If
    End Sub

    ''' <summary>
    ''' "{Backspace}" is longer than three characters and starts with "{", so the nested Send
    ''' forwards it to Windows Forms SendKeys as a key name instead of inserting it as text.
    ''' </summary>
    Private Sub key14_Click(sender As System.Object, e As System.EventArgs) Handles key14.Click
        Dim formWindowActive As IntPtr
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then

            SetForegroundWindow(formWindowActive)
            SendKeys.Send("{Backspace}")
        End If
    End Sub
    ''' <summary>
    ''' The space is plain text for the nested Send and goes into the focused text box as typed. The
    ''' label of key58 is not read here.
    ''' </summary>
    Private Sub key58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key58.Click
        Dim formWindowActive As IntPtr
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then

            SetForegroundWindow(formWindowActive)
            SendKeys.Send(" ")
        End If
    End Sub

    Private Sub key3_Click(sender As System.Object, e As System.EventArgs) Handles key3.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key3.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then

            SetForegroundWindow(formWindowActive)
            SendKeys.Send(mt)
        End If
    End Sub
    Private Sub key4_Click(sender As System.Object, e As System.EventArgs) Handles key4.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key4.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then

            SetForegroundWindow(formWindowActive)
            SendKeys.Send(mt)
        End If
    End Sub


    Private Sub key5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key5.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key5.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then

            SetForegroundWindow(formWindowActive)
            SendKeys.Send(mt)
        End If
    End Sub
    Private Sub key6_Click(sender As System.Object, e As System.EventArgs) Handles key6.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key6.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then
            SetForegroundWindow(formWindowActive)
            ' In SendKeys syntax "%" means Alt. Braced as "{%}" it has length 3, so the nested
            ' Send takes Substring(1, 1) and types "%".
            If key6.Text = "%" Then
                SendKeys.Send("{%}")
            Else
                SendKeys.Send(mt)
            End If
        End If
    End Sub

    Private Sub key7_Click(sender As System.Object, e As System.EventArgs) Handles key7.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key7.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then

            SetForegroundWindow(formWindowActive)
            ' In SendKeys syntax "^" means Ctrl, so it is escaped the same way and reaches the
            ' text box as "^".
            If key7.Text = "^" Then
                SendKeys.Send("{^}")
            Else
                SendKeys.Send(mt)
            End If
        End If
    End Sub
    Private Sub key8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key8.Click
        Dim mt As String
        Dim WdicActiveFormWindowHandle As IntPtr
        ' A label written "&&" is turned into a single "&", so the click types one ampersand, not
        ' two.
        If key8.Text = "&&" Then
            mt = "&"

        Else
            mt = key8.Text
        End If
        WdicActiveFormWindowHandle = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If WdicActiveFormWindowHandle <> IntPtr.Zero Then

            SetForegroundWindow(WdicActiveFormWindowHandle)

            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key9.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key9.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then

            SetForegroundWindow(formWindowActive)
            SendKeys.Send(mt)
        End If
    End Sub
    Private Sub key10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key10.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key10.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then

            SetForegroundWindow(formWindowActive)
            ' Parentheses group keys in SendKeys syntax; "{(}" reaches the text box as "(".
            If key10.Text = "(" Then
                SendKeys.Send("{(}")
            Else
                SendKeys.Send(mt)
            End If
        End If
    End Sub

    Private Sub key11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key11.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key11.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then

            SetForegroundWindow(formWindowActive)
            ' Escaped like key10's label; "{)}" gives ")".
            If key11.Text = ")" Then
                SendKeys.Send("{)}")
            Else
                SendKeys.Send(mt)
            End If
        End If
    End Sub

    Private Sub key12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key12.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key12.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then

            SetForegroundWindow(formWindowActive)


            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key13.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then

            SetForegroundWindow(formWindowActive)
            ' In SendKeys syntax "+" means Shift; "{+}" becomes "+" in the text box. mt is only
            ' filled in the Else branch, where it is sent.
            If key13.Text = "+" Then
                SendKeys.Send("{+}")

            Else
                mt = key13.Text

                SendKeys.Send(mt)
            End If
        End If
    End Sub

    Private Sub key15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key15.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key15.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then

            SetForegroundWindow(formWindowActive)


            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key16.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key16.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then
            SetForegroundWindow(formWindowActive)
            ' "{}}" is the escape for a closing brace, and the nested Send takes its middle
            ' character, "}".
            If key16.Text = "}" Then
                SendKeys.Send("{}}")

            Else
                SendKeys.Send(mt)
            End If
        End If
    End Sub

    Private Sub key17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key17.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key17.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then
            SetForegroundWindow(formWindowActive)
            ' "{{}" gives "{" in the same way.
            If key17.Text = "{" Then
                SendKeys.Send("{{}")

            Else
                SendKeys.Send(mt)
            End If
        End If
    End Sub


    Private Sub key18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key18.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key18.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then

            SetForegroundWindow(formWindowActive)
            SendKeys.Send(mt)
        End If
    End Sub
    Private Sub key19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key19.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key19.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then
            SetForegroundWindow(formWindowActive)


            SendKeys.Send(mt)
        End If
    End Sub


    Private Sub key20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key20.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key20.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then
            SetForegroundWindow(formWindowActive)


            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key21.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key21.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then
            SetForegroundWindow(formWindowActive)


            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key22.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key22.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then
            SetForegroundWindow(formWindowActive)


            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key23.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key23.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then
            SetForegroundWindow(formWindowActive)


            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key24.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key24.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then

            SetForegroundWindow(formWindowActive)

            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key25.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key25.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then
            SetForegroundWindow(formWindowActive)


            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key26.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key26.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then
            SetForegroundWindow(formWindowActive)


            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key27.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key27.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then
            SetForegroundWindow(formWindowActive)


            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key28.Click
        Dim formWindowActive As IntPtr
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then

            SetForegroundWindow(formWindowActive)


            ' Sent as a key name, so the target form handles Tab itself rather than having a tab
            ' character inserted into a text box.
            SendKeys.Send("{Tab}")
        End If
    End Sub
    ''' <summary>
    ''' Sends Enter to the target form. Then it unchecks RbNone whether or not the form was found,
    ''' so the next AcceptPopupClosing returns True.
    ''' </summary>
    Private Sub key29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key29.Click

        Dim formWindowActive As IntPtr
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)

        If formWindowActive <> IntPtr.Zero Then

            SetForegroundWindow(formWindowActive)

            SendKeys.Send("{Enter}")

        End If
        RbNone.Checked = False

    End Sub

    ''' <summary>
    ''' Plain character key with the same steps as key2.
    ''' </summary>
    Private Sub key30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key30.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key30.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then
            SetForegroundWindow(formWindowActive)


            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key31.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key31.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then
            SetForegroundWindow(formWindowActive)
            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key32.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key32.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then
            SetForegroundWindow(formWindowActive)

            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key33.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key33.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then
            SetForegroundWindow(formWindowActive)

            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key34.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key34.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then
            SetForegroundWindow(formWindowActive)


            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key35.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key35.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then
            SetForegroundWindow(formWindowActive)
            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key36.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key36.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then

            SetForegroundWindow(formWindowActive)
            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key37.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key37.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then
            SetForegroundWindow(formWindowActive)
            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key38.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key38.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then
            SetForegroundWindow(formWindowActive)
            SendKeys.Send(mt)
        End If
    End Sub


    Private Sub key39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key39.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key39.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then
            SetForegroundWindow(formWindowActive)
            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key40.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key40.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then
            SetForegroundWindow(formWindowActive)
            SendKeys.Send(mt)
        End If
    End Sub

    ''' <summary>
    ''' Modifier key: its label, from ONScrLanguage.nkey(40), goes to KeyCommand unchanged as the
    ''' command. It must equal one of KeyCommand's Case strings to have any effect, and nothing is
    ''' typed.
    ''' </summary>
    Private Sub key41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key41.Click
        Dim mt As String
        mt = key41.Text

        Call KeyCommand(mt)
    End Sub

    ''' <summary>
    ''' key42's label from nkey(41) is passed the same way. GuiActiveBut treats key42 and key53 as
    ''' the two Shift buttons.
    ''' </summary>
    Private Sub key42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key42.Click
        Dim mt As String
        mt = key42.Text

        Call KeyCommand(mt)
    End Sub

    ''' <summary>
    ''' Ordinary character key again, same steps as key2.
    ''' </summary>
    Private Sub key43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key43.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key43.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then


            SetForegroundWindow(formWindowActive)
            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key44.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key44.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then


            SetForegroundWindow(formWindowActive)
            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key45.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key45.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then

            SetForegroundWindow(formWindowActive)
            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key46.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key46.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then
            SetForegroundWindow(formWindowActive)


            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key47.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key47.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then

            SetForegroundWindow(formWindowActive)


            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key48.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key48.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then


            SetForegroundWindow(formWindowActive)
            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key49.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key49.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then

            SetForegroundWindow(formWindowActive)
            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key50.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key50.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then


            SetForegroundWindow(formWindowActive)
            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key51.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key51.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then

            SetForegroundWindow(formWindowActive)
            SendKeys.Send(mt)
        End If
    End Sub

    Private Sub key52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key52.Click
        Dim mt As String
        Dim formWindowActive As IntPtr
        mt = key52.Text
        formWindowActive = FindWindow(vbNullString, ONScrLanguage.WdicActiveFormWindow)
        If formWindowActive <> IntPtr.Zero Then
            SetForegroundWindow(formWindowActive)

            SendKeys.Send(mt)
        End If
    End Sub

    ''' <summary>
    ''' key53 shows the same Shift state as key42 and sends its label to KeyCommand in the same way.
    ''' </summary>
    Private Sub key53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key53.Click
        Dim mt As String

        mt = Me.key53.Text

        Call KeyCommand(mt)
    End Sub

    ''' <summary>
    ''' Toggles CtrlGR by itself: no layout is loaded and no other flag changes, only the button's
    ''' look through GuiActiveBut. Any later KeyCommand call clears it again.
    ''' </summary>
    Private Sub key54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key54.Click

        If nKeyCtrlGROn = True Then
            nKeyCtrlGROn = False
        Else : nKeyCtrlGROn = True
        End If

        Call GuiActiveBut()
    End Sub


    ''' <summary>
    ''' Appends "GR" to the label; for example, a label "Alt" yields "AltGR", the one suffixed
    ''' command that KeyCommand handles.
    ''' </summary>
    Private Sub key57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key57.Click
        Dim mt As String
        mt = Me.key57.Text


        Call KeyCommand((mt & "GR"))
    End Sub


    ''' <summary>
    ''' Appends "GL" to the label. KeyCommand acts only on "Shift", "Caps Lock", "Normal" and
    ''' "AltGR", and any other string passes through its Select with no change.
    ''' </summary>
    Private Sub key59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key59.Click
        Dim mt As String
        mt = Me.key59.Text
        Call KeyCommand((mt & "GL"))
    End Sub

    ''' <summary>
    ''' Same as key59, for key61's label.
    ''' </summary>
    Private Sub key61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles key61.Click
        Dim mt As String
        mt = Me.key61.Text
        Call KeyCommand((mt & "GL"))
    End Sub

    ''' <summary>
    ''' Copies the four modifier flags onto their buttons. Press and Pushed follow the flag, and the
    ''' label turns red while the flag is on and black while it is off. The Refresh calls at the end
    ''' repaint the five buttons immediately instead of at the next paint.
    ''' </summary>
    Private Sub GuiActiveBut()

        Me.key41.Press = nKeyCapsLock
        Me.key41.Pushed = nKeyCapsLock

        Me.key42.Press = nKeyShiftOn
        Me.key42.Pushed = nKeyShiftOn
        Me.key53.Press = nKeyShiftOn
        Me.key53.Pushed = nKeyShiftOn

        Me.key54.Press = nKeyCtrlGROn
        Me.key54.Pushed = nKeyCtrlGROn

        Me.key57.Press = nKeyAltGROn
        Me.key57.Pushed = nKeyAltGROn

        ' Both Shift buttons change colour together because both follow nKeyShiftOn.
        If nKeyShiftOn = True Then
            Me.key42.ForeColor = Color.Red
            Me.key53.ForeColor = Color.Red

        Else
            Me.key42.ForeColor = Color.Black
            Me.key53.ForeColor = Color.Black

        End If

        If nKeyCapsLock = True Then
            Me.key41.ForeColor = Color.Red
        Else
            Me.key41.ForeColor = Color.Black

        End If
        If nKeyAltGROn = True Then
            Me.key57.ForeColor = Color.Red
        Else
            Me.key57.ForeColor = Color.Black

        End If
        If nKeyCtrlGROn = True Then
            Me.key54.ForeColor = Color.Red
        Else
            Me.key54.ForeColor = Color.Black

        End If
        Me.key41.Refresh()
        Me.key42.Refresh()
        Me.key53.Refresh()
        Me.key54.Refresh()
        Me.key57.Refresh()

    End Sub
    ''' <summary>
    ''' Switches the keyboard mode; "Shift", "Caps Lock" and "AltGR" toggle. Example: Shift pressed
    ''' while off loads the "Shift" layout and sets only nKeyShiftOn. Pressed again, it loads
    ''' "Normal" and clears every flag. SetKeybord copies ONScrLanguage.nkey onto the labels, so
    ''' each branch calls it after LanguageKeyLayout for the chosen mode, and calls GuiActiveBut
    ''' after the flags are set. A string that matches no Case changes nothing.
    ''' </summary>
    Private Sub KeyCommand(ByVal commStr As String)
        Select Case commStr
            Case "Shift"
                If nKeyShiftOn = False Then
                    ' The layout is chosen by the keyboard type shown in ComboBox1 and by
                    ' mAlvodor.MyFirstLanguage1.
                    ONScrLanguage.LanguageKeyLayout(ComboBox1.Text, mAlvodor.MyFirstLanguage1, "Shift")
                    Call SetKeybord()

                    Me.nKeyShiftOn = True
                    Me.nKeyCapsLock = False
                    Me.nKeyAltGROn = False
                    Me.nKeyCtrlGROn = False
                    Call GuiActiveBut()
                Else
                    ONScrLanguage.LanguageKeyLayout(ComboBox1.Text, mAlvodor.MyFirstLanguage1, "Normal")
                    Call SetKeybord()

                    Me.nKeyShiftOn = False
                    Me.nKeyCapsLock = False
                    Me.nKeyAltGROn = False
                    Me.nKeyCtrlGROn = False
                    Call GuiActiveBut()

                End If
            ' Turning Caps Lock on clears Shift, so the two are never shown together. Turning it
            ' off returns to "Normal", not to an earlier Shift state.
            Case "Caps Lock"
                If nKeyCapsLock = False Then
                    ONScrLanguage.LanguageKeyLayout(ComboBox1.Text, mAlvodor.MyFirstLanguage1, "Caps Lock")
                    Me.nKeyCapsLock = True
                    Me.nKeyShiftOn = False
                    Me.nKeyAltGROn = False
                    Me.nKeyCtrlGROn = False
                    Call SetKeybord()
                    Call GuiActiveBut()

                Else
                    Me.nKeyCapsLock = False
                    Me.nKeyShiftOn = False
                    Me.nKeyAltGROn = False
                    Me.nKeyCtrlGROn = False
                    ONScrLanguage.LanguageKeyLayout(ComboBox1.Text, mAlvodor.MyFirstLanguage1, "Normal")
                    Call SetKeybord()
                    Call GuiActiveBut()
                End If
            ' Called from Load, from VisibleChanged and after a user's keyboard-type change.
            ' Unlike the other cases it has no toggle and always leaves every flag False.
            Case "Normal"
                Me.nKeyShiftOn = False
                Me.nKeyCapsLock = False
                Me.nKeyAltGROn = False
                Me.nKeyCtrlGROn = False
                ONScrLanguage.LanguageKeyLayout(ComboBox1.Text, mAlvodor.MyFirstLanguage1, "Normal")
                Call SetKeybord()
                Call GuiActiveBut()

            ' Reached from key57, whose label gets "GR" appended. On turns off Shift, Caps Lock
            ' and CtrlGR; off returns to "Normal".
            Case "AltGR"
                If nKeyAltGROn = False Then
                    Me.nKeyAltGROn = True
                    Me.nKeyShiftOn = False
                    Me.nKeyCapsLock = False
                    Me.nKeyCtrlGROn = False
                    ONScrLanguage.LanguageKeyLayout(ComboBox1.Text, mAlvodor.MyFirstLanguage1, "AltGR")
                    Call SetKeybord()
                    Call GuiActiveBut()

                Else
                    ONScrLanguage.LanguageKeyLayout(ComboBox1.Text, mAlvodor.MyFirstLanguage1, "Normal")
                    Call SetKeybord()

                    Me.nKeyCtrlGROn = False
                    Me.nKeyAltGROn = False
                    Me.nKeyShiftOn = False
                    Me.nKeyCapsLock = False
                    Call GuiActiveBut()

                End If
        End Select
    End Sub

    ''' <summary>
    ''' Relabels every key from ONScrLanguage.nkey, whose index is the key number minus one: key1
    ''' gets nkey(0) and key57 gets nkey(56). There are no keys 55, 56 or 60, so nkey(54), nkey(55)
    ''' and nkey(59) are never read.
    ''' </summary>
    Private Sub SetKeybord()

        ' Before relabelling, the four modifier buttons are repainted and their ReSetting property
        ' is set.
        Me.key41.Refresh()
        Me.key42.Refresh()
        Me.key53.Refresh()
        Me.key57.Refresh()
        Me.key41.ReSetting = True
        Me.key42.ReSetting = True
        Me.key53.ReSetting = True
        Me.key57.ReSetting = True

        ' All labels are emptied first, then each is assigned from ONScrLanguage.nkey below in the
        ' same key order.
        Me.key1.Text = ""
        Me.key2.Text = ""
        Me.key3.Text = ""
        Me.key4.Text = ""
        Me.key5.Text = ""
        Me.key6.Text = ""
        Me.key7.Text = ""
        Me.key8.Text = ""
        Me.key9.Text = ""
        Me.key10.Text = ""
        Me.key11.Text = ""
        Me.key12.Text = ""
        Me.key13.Text = ""
        Me.key14.Text = ""

        Me.key15.Text = ""
        Me.key16.Text = ""
        Me.key17.Text = ""
        Me.key18.Text = ""
        Me.key19.Text = ""
        Me.key20.Text = ""
        Me.key21.Text = ""
        Me.key22.Text = ""
        Me.key23.Text = ""
        Me.key24.Text = ""
        Me.key25.Text = ""
        Me.key26.Text = ""
        Me.key27.Text = ""
        Me.key28.Text = ""

        Me.key29.Text = ""
        Me.key30.Text = ""
        Me.key31.Text = ""
        Me.key32.Text = ""
        Me.key33.Text = ""
        Me.key34.Text = ""
        Me.key35.Text = ""
        Me.key36.Text = ""
        Me.key37.Text = ""
        Me.key38.Text = ""
        Me.key39.Text = ""
        Me.key40.Text = ""
        Me.key41.Text = ""
        Me.key42.Text = ""

        Me.key43.Text = ""
        Me.key44.Text = ""
        Me.key45.Text = ""
        Me.key46.Text = ""
        Me.key47.Text = ""
        Me.key48.Text = ""
        Me.key49.Text = ""
        Me.key50.Text = ""
        Me.key51.Text = ""
        Me.key52.Text = ""
        Me.key53.Text = ""
        Me.key54.Text = ""
        Me.key57.Text = ""
        Me.key58.Text = ""
        Me.key59.Text = ""
        Me.key61.Text = ""

        ' Character handlers send these labels, so what is assigned here is exactly what a click
        ' types, apart from the escapes added in the key handlers.
        Me.key1.Text = ONScrLanguage.nkey(0)
        Me.key2.Text = ONScrLanguage.nkey(1)
        Me.key3.Text = ONScrLanguage.nkey(2)
        Me.key4.Text = ONScrLanguage.nkey(3)
        Me.key5.Text = ONScrLanguage.nkey(4)
        Me.key6.Text = ONScrLanguage.nkey(5)
        Me.key7.Text = ONScrLanguage.nkey(6)
        Me.key8.Text = ONScrLanguage.nkey(7)
        Me.key9.Text = ONScrLanguage.nkey(8)
        Me.key10.Text = ONScrLanguage.nkey(9)
        Me.key11.Text = ONScrLanguage.nkey(10)
        Me.key12.Text = ONScrLanguage.nkey(11)
        Me.key13.Text = ONScrLanguage.nkey(12)
        Me.key14.Text = ONScrLanguage.nkey(13)

        Me.key15.Text = ONScrLanguage.nkey(14)
        Me.key16.Text = ONScrLanguage.nkey(15)
        Me.key17.Text = ONScrLanguage.nkey(16)
        Me.key18.Text = ONScrLanguage.nkey(17)
        Me.key19.Text = ONScrLanguage.nkey(18)
        Me.key20.Text = ONScrLanguage.nkey(19)
        Me.key21.Text = ONScrLanguage.nkey(20)
        Me.key22.Text = ONScrLanguage.nkey(21)
        Me.key23.Text = ONScrLanguage.nkey(22)
        Me.key24.Text = ONScrLanguage.nkey(23)
        Me.key25.Text = ONScrLanguage.nkey(24)
        Me.key26.Text = ONScrLanguage.nkey(25)
        Me.key27.Text = ONScrLanguage.nkey(26)
        Me.key28.Text = ONScrLanguage.nkey(27)

        Me.key29.Text = ONScrLanguage.nkey(28)
        Me.key30.Text = ONScrLanguage.nkey(29)
        Me.key31.Text = ONScrLanguage.nkey(30)
        Me.key32.Text = ONScrLanguage.nkey(31)
        Me.key33.Text = ONScrLanguage.nkey(32)
        Me.key34.Text = ONScrLanguage.nkey(33)
        Me.key35.Text = ONScrLanguage.nkey(34)
        Me.key36.Text = ONScrLanguage.nkey(35)
        Me.key37.Text = ONScrLanguage.nkey(36)
        Me.key38.Text = ONScrLanguage.nkey(37)
        Me.key39.Text = ONScrLanguage.nkey(38)
        Me.key40.Text = ONScrLanguage.nkey(39)
        Me.key41.Text = ONScrLanguage.nkey(40)
        Me.key42.Text = ONScrLanguage.nkey(41)

        Me.key43.Text = ONScrLanguage.nkey(42)
        Me.key44.Text = ONScrLanguage.nkey(43)
        Me.key45.Text = ONScrLanguage.nkey(44)
        Me.key46.Text = ONScrLanguage.nkey(45)
        Me.key47.Text = ONScrLanguage.nkey(46)
        Me.key48.Text = ONScrLanguage.nkey(47)
        Me.key49.Text = ONScrLanguage.nkey(48)
        Me.key50.Text = ONScrLanguage.nkey(49)
        Me.key51.Text = ONScrLanguage.nkey(50)
        Me.key52.Text = ONScrLanguage.nkey(51)
        Me.key53.Text = ONScrLanguage.nkey(52)
        Me.key54.Text = ONScrLanguage.nkey(53)
        Me.key57.Text = ONScrLanguage.nkey(56)
        Me.key58.Text = ONScrLanguage.nkey(57)
        Me.key59.Text = ONScrLanguage.nkey(58)
        Me.key61.Text = ONScrLanguage.nkey(60)

    End Sub
    ''' <summary>
    ''' Runs each time the popup is shown or hidden. It resets to the normal layout, rebuilds
    ''' ComboBox1 from ONScrLanguage.nkeyBoardType, restores the last chosen type, reports it in
    ''' ONScrLanguage.SelKeyBoardType, then resets once more.
    ''' </summary>
    Private Sub OnScrKey_VisibleChanged(sender As Object, e As System.EventArgs) Handles MyBase.VisibleChanged
        Dim K As Integer
        ' Reset first so that no modifier stays on across hiding and showing.
        Call KeyCommand("Normal")
        ' Cleared before refilling, so the list never keeps types from an earlier showing.
        ComboBox1.Items.Clear()
        K = 0
        For K = 0 To (ONScrLanguage.nkeyBoardType.Length - 1)
            ' Nothing entries are skipped, so a combo index need not equal the array index: with
            ' entries A, Nothing, B, the type B becomes item 1.
            If ONScrLanguage.nkeyBoardType(K) Is Nothing Then
            Else
                ComboBox1.Items.Add(ONScrLanguage.nkeyBoardType(K).ToString)
            End If
        Next K
        ' With a single keyboard type there is nothing to choose, so the list is hidden; it is
        ' still filled and selected below.
        If ComboBox1.Items.Count = 1 Then
            ComboBox1.Visible = False
        Else
            ComboBox1.Visible = True
        End If
        ' Restores the saved choice only if it is in range. With 3 items and lastIndex 2, item 2
        ' is selected; with lastIndex 5, item 0 is. miClick is False during these assignments, so
        ' SelectedIndexChanged ignores them and lastIndex is not rewritten.
        If (ComboBox1.Items.Count > 0) And ((ComboBox1.Items.Count - 1) >= ONScrLanguage.lastIndex) Then
            ComboBox1.SelectedIndex = ONScrLanguage.lastIndex
            ' SelKeyBoardType receives the item itself, which is the string added above.
            ONScrLanguage.SelKeyBoardType = ComboBox1.Items(ONScrLanguage.lastIndex)
        Else
            ComboBox1.SelectedIndex = 0
            ONScrLanguage.SelKeyBoardType = ComboBox1.Items(0)

        End If
        ' The reset above found no type in a new keyboard's empty list: load the one now selected.
        Call KeyCommand("Normal")

    End Sub


    ''' <summary>
    ''' Marks the next selection change as coming from the user, as opposed to the code in
    ''' VisibleChanged. Mono's ComboBox raises no MouseClick: there the user's opening of the list
    ''' marks it.
    ''' </summary>
    Private Sub ComboBox1_MouseClick(sender As Object, e As System.EventArgs) Handles ComboBox1.MouseClick, ComboBox1.DropDown
        miClick = True
    End Sub
    ''' <summary>
    ''' Acts only on a change that follows a user interaction flagged in miClick. It clears the flag
    ''' so that later selections made in code are ignored again.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If miClick = True Then
            miClick = False
            ' KeyCommand reads ComboBox1.Text, which already holds the new selection, so the
            ' normal layout of the newly chosen type is loaded.
            Call KeyCommand("Normal")


            ' Stored in shared ONScrLanguage state, so the next VisibleChanged selects this type
            ' again.
            ONScrLanguage.lastIndex = ComboBox1.SelectedIndex

        End If
    End Sub

    Private Sub RbNone_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RbNone.CheckedChanged

    End Sub
    ''' <summary>
    ''' Sets RbNone, which AcceptPopupClosing reads: True keeps the popup from closing, False lets
    ''' it close.
    ''' </summary>
    Public Sub ShowCh(ByVal isOn As Boolean)
        RbNone.Checked = isOn
    End Sub

    ''' <summary>
    ''' Stands for Windows Forms' SendKeys in this keyboard. Mono's SendKeys types only keys of the X
    ''' keyboard map (a Sinhala letter, "\" or "[" gives nothing or an exception), into whichever
    ''' control has the focus: a key of this keyboard once the mouse has passed over it. As Windows
    ''' does on activating a window, the focus goes back to the active window's own control; key
    ''' names such as {Enter} go on to SendKeys, other text (a "{x}" escape as x) goes into a text
    ''' box as typed.
    ''' </summary>
    Private NotInheritable Class SendKeys
        Public Shared Sub Send(ByVal keys As String)
            ' Starts at the application's active form and follows ActiveControl down through
            ' nested containers to the innermost focused control. This window does not take
            ' activation, so that form is the one being typed into.
            Dim c As Control = Form.ActiveForm
            While TypeOf c Is ContainerControl AndAlso CType(c, ContainerControl).ActiveControl IsNot Nothing
                c = CType(c, ContainerControl).ActiveControl
            End While
            ' With no active form there is nowhere to type, so the key is dropped.
            If c Is Nothing Then Exit Sub
            c.Focus()
            ' Dispatch rule. "{Enter}" (7 characters, starting with "{") goes to Windows Forms
            ' SendKeys. "{~}" (3 characters), "a" or "&" go into a TextBoxBase as text. Any such
            ' text is dropped when the focused control is not a TextBoxBase.
            If keys.Length > 3 AndAlso keys.StartsWith("{") Then
                System.Windows.Forms.SendKeys.Send(keys)
            ElseIf TypeOf c Is TextBoxBase Then
                ' Assigning SelectedText replaces the selection, or inserts at the caret when
                ' nothing is selected. A three-character escape contributes only its middle
                ' character; for example, "{+}" gives "+".
                CType(c, TextBoxBase).SelectedText = If(keys.Length = 3 AndAlso keys.StartsWith("{"), keys.Substring(1, 1), keys)
            End If
        End Sub
    End Class
End Class
