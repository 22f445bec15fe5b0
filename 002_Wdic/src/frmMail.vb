' Collects a user's name, email address and mother tongue, and saves them as three string values
' in the current user's registry before closing. On load the language combo box is filled with
' named, image-bearing items and preset to Sinhala. Submit checks that all three fields are
' filled, writes them under one registry key and then closes the form.
Imports BrineRix.SearchEngine

Public Class frmMail
    Dim AppDataPAth As String

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' OR-ing &H20000 (CS_DROPSHADOW) into the inherited class style makes Windows draw a
            ' drop shadow around the form while keeping the base parameters.
            cp.ClassStyle = cp.ClassStyle Or &H20000
            Return cp
        End Get
    End Property

    Private Sub btn_Submit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Submit.Click
        ' If any one of the three fields is empty, nothing is saved, so the registry only receives
        ' a complete set of values.
        If (TB_Name.Text = "" Or TB_Subject.Text = "" Or cmb_Lan.Text = "") Then
            MsgBox("Your Name Or Email Address Error", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        ' All three values share one key whose name ends with OSName; SetValue creates the key if
        ' it does not exist yet.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Contoso Labs\" + OSName, "userName", TB_Name.Text, Microsoft.Win32.RegistryValueKind.String)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Contoso Labs\" + OSName, "EmailAddress", TB_Subject.Text, Microsoft.Win32.RegistryValueKind.String)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Contoso Labs\" + OSName, "MotherTongue", cmb_Lan.Text, Microsoft.Win32.RegistryValueKind.String)
        Me.Close()
    End Sub

    Private Sub frmMail_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub frmMail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each item pairs a display name with a bitmap from mAlvodor; the name is what
        ' cmb_Lan.Text yields when saving.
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

        ' Presetting the text means the language field starts non-empty and passes the Submit
        ' check unless cleared.
        cmb_Lan.Text = "Sinhala"
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub
End Class
