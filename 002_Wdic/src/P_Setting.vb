''' <summary>
''' A settings page that keeps its checkboxes, numeric spinners and combo boxes in step with the
''' shared settings held in mAlvodor. Load fills the language and voice lists, and VisibleChanged
''' calls ReloadSetting to copy mAlvodor into the controls. Each change handler then writes its
''' control straight back into mAlvodor. Apply runs fnSave, which adds the search pattern, persists
''' through SaveReg, redisplays the values and sets frmSetting's DialogResult. Setting a control
''' raises its handler, so loading relies on each handler writing back the value it was just given.
''' </summary>
Public Class P_Setting
    ''' <summary>
    ''' The designer's first values raise the change handlers (Mono even inside BeginInit), which
    ''' would overwrite these settings before ReloadSetting shows them; they are put back.
    ''' </summary>
    Public Sub New()
        ' Only these four are captured and restored; they are the fields that the designer values
        ' of NUp1, NUp3, numResult and cmb2 would reach through their handlers.
        Dim vol As Integer = mAlvodor.nSPvol, time As Integer = mAlvodor.nDisplayTime, count As Integer = mAlvodor.WEng.nViewCount, effect As Boolean = mAlvodor.nDisplayEffect
        InitializeComponent()
        mAlvodor.nSPvol = vol : mAlvodor.nDisplayTime = time : mAlvodor.WEng.nViewCount = count : mAlvodor.nDisplayEffect = effect
    End Sub

    '/-----------------form  settings-----------------
    Private Sub Page04_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Each item's text must match what getLanguageCode accepts and what nMotherTongue.ToString
        ' gives, because ReloadSetting selects the language by setting cmb_Lan.Text to that
        ' string.
        cmb_Lan.Items.Add(New ComboxExtended.ComboBoxItem("Sinhala", mAlvodor.BmpSinhala))
        cmb_Lan.Items.Add(New ComboxExtended.ComboBoxItem("Hindi", mAlvodor.BmpHindi))
        cmb_Lan.Items.Add(New ComboxExtended.ComboBoxItem("Korean", mAlvodor.BmpKorean))
        cmb_Lan.Items.Add(New ComboxExtended.ComboBoxItem("Tamil", mAlvodor.BmpTamil))
        cmb_Lan.Items.Add(New ComboxExtended.ComboBoxItem("Indonesian", mAlvodor.BmpIndonesian))
        cmb_Lan.Items.Add(New ComboxExtended.ComboBoxItem("Chinese", mAlvodor.BmpChinese))
        cmb_Lan.Items.Add(New ComboxExtended.ComboBoxItem("French", mAlvodor.BmpFrench))
        cmb_Lan.Items.Add(New ComboxExtended.ComboBoxItem("Japanese", mAlvodor.BmpJapanese))
        cmb_Lan.Items.Add(New ComboxExtended.ComboBoxItem("German", mAlvodor.BmpGerman))
        cmb_Lan.Items.Add(New ComboxExtended.ComboBoxItem("Arabic", mAlvodor.BmpArabic))
        cmb_Lan.Items.Add(New ComboxExtended.ComboBoxItem("Telugu", mAlvodor.BmpTelugu))
        cmb_Lan.Items.Add(New ComboxExtended.ComboBoxItem("Urdu", mAlvodor.BmpUrdu))
        cmb_Lan.Items.Add(New ComboxExtended.ComboBoxItem("Spanish", mAlvodor.BmpSpanish))

        ' Clearing leaves no selection, which cmbVoice_SelectedIndexChanged skips. The positions
        ' LoadVoiceListCMB gives the voices are the indexes later passed to SetVoiceList.
        cmbVoice.Items.Clear()
        mAlvodor.WEngReader.LoadVoiceListCMB(cmbVoice)
    End Sub
    ''' <summary>
    ''' Setting each control here fires its change handler, which writes the same value back to
    ''' mAlvodor. NumericUpDown throws if the stored volume, rate, display time or result count
    ''' falls outside its Minimum..Maximum (0-99, 0-10, 1-60, 0-50000).
    ''' </summary>
    Public Sub ReloadSetting()
        ch1.Checked = mAlvodor.nStartup
        ch2.Checked = mAlvodor.nClipRead
        ch3.Checked = mAlvodor.nShowError
        ch4.Checked = mAlvodor.nShowDictation


        chWeb.Checked = mAlvodor.nWebWordRead
        chGadget.Checked = mAlvodor.nGadgetWordRead

        NUp1.Value = mAlvodor.nSPvol
        NUp2.Value = mAlvodor.nSPrate
        NUp3.Value = mAlvodor.nDisplayTime


        ' Only two effects exist. True shows Popup and False shows Scroll, mirroring
        ' cmb2_SelectedIndexChanged, which treats any text other than Popup as False.
        If mAlvodor.nDisplayEffect = True Then
            cmb2.Text = "Popup"
        Else
            cmb2.Text = "Scroll"
        End If


        cmb_Lan.Text = mAlvodor.nMotherTongue.ToString
        numResult.Value = mAlvodor.WEng.nViewCount


        chMouse.Checked = mAlvodor.nFocusMouseSearch
        cmbVoice.Text = mAlvodor.nVoicelist
        chSuggest.Checked = mAlvodor.AutomaticSuggest

        ' The four strings, spelled as here, must match the ones fnSave writes. Any other stored
        ' value leaves every chPatt control as it was. These controls have no change handler, so
        ' the pattern reaches mAlvodor only through fnSave.
        If mAlvodor.nSearchPattern = "First" Then
            chPatt01.Checked = True
        ElseIf mAlvodor.nSearchPattern = "Content" Then
            chPatt02.Checked = True
        ElseIf mAlvodor.nSearchPattern = "Last" Then
            chPatt03.Checked = True
        ElseIf mAlvodor.nSearchPattern = "Equel" Then
            chPatt04.Checked = True
        End If
    End Sub

    Private Sub ch1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch1.CheckedChanged
        mAlvodor.nStartup = ch1.Checked
    End Sub

    Private Sub ch2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch2.CheckedChanged
        mAlvodor.nClipRead = ch2.Checked
    End Sub

    Private Sub NUp1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUp1.ValueChanged
        mAlvodor.nSPvol = NUp1.Value

    End Sub
    Private Sub NUp2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUp2.ValueChanged
        mAlvodor.nSPrate = NUp2.Value
    End Sub

    Private Sub ch3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch3.CheckedChanged
        mAlvodor.nShowError = ch3.Checked
    End Sub


    Private Sub NUp3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUp3.ValueChanged
        mAlvodor.nDisplayTime = NUp3.Value
    End Sub

    Private Sub cmb2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb2.SelectedIndexChanged
        If cmb2.Text = "Popup" Then
            mAlvodor.nDisplayEffect = True
        Else
            mAlvodor.nDisplayEffect = False
        End If
    End Sub

    Private Sub ch4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch4.CheckedChanged
        mAlvodor.nShowDictation = ch4.Checked
    End Sub

    Private Sub cmb_Lan_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Lan.SelectedIndexChanged
        ' The item name, such as French, is converted by getLanguageCode into the value kept in
        ' nMotherTongue. ReloadSetting relies on ToString turning that value back into the same
        ' name.
        mAlvodor.nMotherTongue = mAlvodor.getLanguageCode(cmb_Lan.Text)
    End Sub

    Private Sub chGadget_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chGadget.CheckedChanged
        mAlvodor.nGadgetWordRead = chGadget.Checked
    End Sub

    Private Sub chWeb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chWeb.CheckedChanged
        mAlvodor.nWebWordRead = chWeb.Checked
    End Sub

    ''' <summary>
    ''' VisibleChanged fires on both show and hide, so the controls are reloaded from mAlvodor each
    ''' time.
    ''' </summary>
    Private Sub P_Setting_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ReloadSetting()
    End Sub

    Private Sub numResult_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numResult.ValueChanged
        ' Val turns the Decimal into a Double, and CInt rounds it to the nearest integer with ties
        ' to even, so 2.5 would give 2. Whole-number values such as 20 pass through unchanged.
        mAlvodor.WEng.nViewCount = CInt(Val(numResult.Value))
    End Sub

    Private Sub chMouse_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chMouse.CheckedChanged
        mAlvodor.nFocusMouseSearch = chMouse.Checked
    End Sub

    Private Sub cmbVoice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVoice.SelectedIndexChanged
        ' Index -1 happens after Items.Clear or when Text matches no item; skipping it keeps an
        ' invalid index from reaching SetVoiceList.
        If cmbVoice.SelectedIndex > -1 Then
            mAlvodor.nVoicelist = cmbVoice.Text
            ' nVoicelist keeps the display name, which ReloadSetting uses to reselect the voice.
            ' SetVoiceList gets the index into the list that LoadVoiceListCMB built.
            mAlvodor.WEngReader.SetVoiceList(cmbVoice.SelectedIndex)
        End If
    End Sub

    Private Sub chSuggest_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chSuggest.CheckedChanged
        mAlvodor.AutomaticSuggest = chSuggest.Checked
    End Sub


    ''' <summary>
    ''' The search pattern is the only setting copied into mAlvodor here; every other control writes
    ''' to mAlvodor as soon as it changes.
    ''' </summary>
    Public Sub fnSave()

        ' If none of the four is checked, nSearchPattern keeps its earlier value.
        If chPatt01.Checked = True Then
            mAlvodor.nSearchPattern = "First"
        ElseIf chPatt02.Checked = True Then
            mAlvodor.nSearchPattern = "Content"
        ElseIf chPatt03.Checked = True Then
            mAlvodor.nSearchPattern = "Last"
        ElseIf chPatt04.Checked = True Then
            mAlvodor.nSearchPattern = "Equel"
        End If

        ' SaveReg comes after the pattern is copied so that the persisted settings include it.
        ' ReloadSetting then redisplays mAlvodor, which fires the handlers again with the same
        ' values.
        mAlvodor.SaveReg()
        ReloadSetting()
        ' Sets DialogResult on the default frmSetting instance; when that form is shown modally,
        ' this closes it with OK.
        My.Forms.frmSetting.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub


    Private Sub butApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butApply.Click
        ' Apply has no logic of its own, so saving from here behaves exactly like any other call
        ' to fnSave.
        fnSave()
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes without calling SaveReg; values the handlers already wrote stay in mAlvodor.
        My.Forms.frmSetting.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
